' A stand-in for WMI off Windows: Mono's System.Management throws NotImplementedException, and
' WMI is a Windows service. It holds only what ForceEnd's getInfo calls, and serves the one class
' it asks for, Win32_Processor, with one instance whose LoadPercentage is read from /proc/stat.

''' <summary>A WMI class by name; any class but Win32_Processor throws, as WMI does for a class it doesn't know.</summary>
Public Class ManagementClass
    Inherits ComponentModel.Component
    Private Shared lastTotal, lastIdle As Long

    Public Sub New(className As String)
        If className <> "Win32_Processor" Then Throw New ArgumentException("Not found: " & className)
    End Sub

    Public ReadOnly Property Properties As New PropertyDataCollection(New PropertyData("LoadPercentage", Nothing))

    Public Function GetInstances() As ManagementObjectCollection
        Return New ManagementObjectCollection(New ManagementObject(New PropertyData("LoadPercentage", LoadPercentage())))
    End Function

    ''' <summary>
    ''' The percentage of CPU time that was not idle since the previous reading (the first: since
    ''' boot), from the cpu line of /proc/stat: user nice system idle iowait irq softirq steal.
    ''' </summary>
    Private Shared Function LoadPercentage() As Integer
        Dim fields = IO.File.ReadAllLines("/proc/stat")(0).Split({" "c}, StringSplitOptions.RemoveEmptyEntries)
        Dim total As Long = 0
        For i = 1 To 8
            total += CLng(fields(i))
        Next
        Dim idle As Long = CLng(fields(4)) + CLng(fields(5))
        SyncLock GetType(ManagementClass)
            Dim spent = total - lastTotal, idleSpent = idle - lastIdle
            lastTotal = total
            lastIdle = idle
            If spent <= 0 Then Return 0
            Return CInt(Math.Max(0, Math.Min(100, 100 * (spent - idleSpent) \ spent)))
        End SyncLock
    End Function
End Class

Public Class ManagementObject
    Inherits ComponentModel.Component
    Public ReadOnly Property Properties As PropertyDataCollection

    Friend Sub New(ParamArray properties As PropertyData())
        Me.Properties = New PropertyDataCollection(properties)
    End Sub
End Class

Public Class ManagementObjectCollection
    Implements IEnumerable, IDisposable
    Private ReadOnly objects As ManagementObject()

    Friend Sub New(ParamArray objects As ManagementObject())
        Me.objects = objects
    End Sub

    Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
        Return objects.GetEnumerator()
    End Function

    ''' <summary>Nothing is held here to release.</summary>
    Public Sub Dispose() Implements IDisposable.Dispose
    End Sub
End Class

Public Class PropertyDataCollection
    Implements IEnumerable
    Private ReadOnly properties As PropertyData()

    Friend Sub New(ParamArray properties As PropertyData())
        Me.properties = properties
    End Sub

    Default Public ReadOnly Property Item(propertyName As String) As PropertyData
        Get
            Return Array.Find(properties, Function(p) p.Name = propertyName)
        End Get
    End Property

    Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
        Return properties.GetEnumerator()
    End Function
End Class

Public Class PropertyData
    Public ReadOnly Property Name As String
    Public ReadOnly Property Value As Object

    Friend Sub New(name As String, value As Object)
        Me.Name = name
        Me.Value = value
    End Sub
End Class
