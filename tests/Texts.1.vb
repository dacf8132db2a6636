''' <summary>The texts that the build from Form1.vb shows.</summary>
Module Texts
    ''' <summary>
    ''' Running and KeepClosed end in "(" so a test can add the count and ")". Started and Stopped
    ''' are followed by a name or by "(count)".
    ''' </summary>
    Public Const Running = "正在运行: ("
    Public Const Started = "启动: "
    Public Const Stopped = "停止: "
    Public Const KeepClosed = "保持关闭: ("
    Public Const EndStopped = " - 停止!"
    Public Const NotFound = " - 未找到."
    Public Const BruteForce = "强制关闭!"
    Public Const BruteForceRunning = "强制 (正在运行)"
    Public Const NameGone = "停止 "
    Public Const StatusOK = "状态: OK!"
    Public Const Website = "http://www.th-drameza.example"
    Public Const Donate = "https://www.paypal.com/pools/c/DONATION_POOL_ID"
End Module
