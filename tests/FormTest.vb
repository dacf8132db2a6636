Imports System.IO
Imports System.Reflection

' Each test shows its own Form1 and runs its message loop on its own thread, one test at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The real Form1, shown on first use as the program shows it, and the processes of the test's
''' own, under names of their own; after each test the form is closed and what it started is ended.
''' </summary>
Public MustInherit Class FormTest
    Implements IDisposable

    Protected Shared ReadOnly folder As String = Path.Combine(Path.GetTempPath(), OwnName(""))
    Private ReadOnly started As New List(Of Process)
    Private shown As Form1

    Protected ReadOnly Property form As Form1
        Get
            If shown Is Nothing Then
                shown = New Form1()
                shown.Show()
            End If
            Return shown
        End Get
    End Property

    ''' <summary>A process name of this test run's own, at most 15 characters.</summary>
    Protected Shared Function OwnName(tag As String) As String
        Return "fe" & Process.GetCurrentProcess().Id & tag
    End Function

    ''' <summary>Starts a copy of /bin/sleep under the name, and waits until it runs under it.</summary>
    Protected Function StartOwn(name As String) As Process
        Dim file = Path.Combine(folder, name)
        If Not IO.File.Exists(file) Then
            Directory.CreateDirectory(folder)
            IO.File.Copy("/bin/sleep", file)
        End If
        Dim p = Process.Start(New ProcessStartInfo(file, "60") With {.UseShellExecute = False})
        started.Add(p)
        Assert.True(Pump(Function()
                             Try
                                 Return p.HasExited OrElse IO.File.ReadAllText("/proc/" & p.Id & "/comm").Trim() = name
                             Catch ex As IOException
                                 Return True ' it has ended already
                             End Try
                         End Function))
        Return p
    End Function

    ''' <summary>Writes an executable shell script of the test's own.</summary>
    Protected Shared Function WriteScript(name As String, body As String) As String
        Dim file = Path.Combine(folder, name)
        Directory.CreateDirectory(folder)
        IO.File.WriteAllText(file, "#!/bin/sh" & vbLf & body & vbLf)
        Process.Start("chmod", "+x " & file).WaitForExit()
        Return file
    End Function

    ''' <summary>
    ''' Runs the thread's message loop, so that the form's timers tick, until the condition holds or
    ''' time is up. (Application.DoEvents does not return here while Timer2 ticks as often as it can.)
    ''' </summary>
    Protected Shared Function Pump(condition As Func(Of Boolean), Optional seconds As Double = 10) As Boolean
        Dim deadline = DateTime.Now.AddSeconds(seconds)
        Dim pumping As New ApplicationContext()
        Using check As New Windows.Forms.Timer With {.Interval = 5}
            AddHandler check.Tick, Sub()
                                       If condition() OrElse DateTime.Now > deadline Then pumping.ExitThread()
                                   End Sub
            check.Start()
            Application.Run(pumping)
        End Using
        Return condition()
    End Function

    ''' <summary>Runs the message loop until the timer has ticked the given number of times.</summary>
    Protected Shared Function PumpTicks(timer As Windows.Forms.Timer, ticks As Integer) As Boolean
        Dim count = 0
        Dim counter As EventHandler = Sub() count += 1
        AddHandler timer.Tick, counter
        Try
            Return Pump(Function() count >= ticks)
        Finally
            RemoveHandler timer.Tick, counter
        End Try
    End Function

    ''' <summary>Raises a control's event as the mouse would, by its On… method (OnClick, OnMouseEnter).</summary>
    Protected Shared Sub Raise(control As Control, method As String)
        GetType(Control).GetMethod(method, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(control, {EventArgs.Empty})
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If shown IsNot Nothing Then
            shown.BackgroundWorker1.CancelAsync()
            shown.Close()
        End If
        For Each p In started
            Try
                p.Kill()
            Catch ex As Exception
            End Try
            p.WaitForExit(5000)
        Next
    End Sub
End Class
