''' <summary>
''' The child process of the Exit job's test: it shows the real Form1 and clicks Menu > Exit. Exit
''' ends the whole process; were it not to, the form would stay open and the test would see that.
''' </summary>
Module ExitChild
    Sub Main()
        Dim form As New Form1()
        AddHandler form.Shown, Sub() form.ExitToolStripMenuItem.PerformClick()
        Application.Run(form)
    End Sub
End Module
