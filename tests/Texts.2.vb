''' <summary>The texts that the build from Form1.2.vb shows.</summary>
Module Texts
    ''' <summary>
    ''' Running and KeepClosed end in "(" so the count and ")" follow. NameGone comes before the
    ''' name in the status. Website and Donate must equal each line the fake explorer.exe writes.
    ''' </summary>
    Public Const Running = "Running: ("
    Public Const Started = "Started: "
    Public Const Stopped = "Stopped: "
    Public Const KeepClosed = "Keep closed: ("
    Public Const EndStopped = " - Stopped!"
    Public Const NotFound = " - not found."
    Public Const BruteForce = "Close with BruteForce!"
    Public Const BruteForceRunning = "BruteForce (Running)"
    Public Const NameGone = "Stopped "
    Public Const StatusOK = "Status: OK!"
    Public Const Website = "https://www.dev-website.example/"
    Public Const Donate = "https://www.paypal.com/pools/c/YOUR_POOL_ID"
End Module
