Imports System.Management ' Needed for CPU info

Public Class Form1

    Public forceToggle As Integer ' Counts the BruteForce 
    Public top_Bol As Boolean = True 'Keep always on top bool

    ''' <summary>
    ''' Also overwritten by stopNow, which changes the target of a running brute force.
    ''' </summary>
    Public forceTarget As String ' Bruteforce target

    Public str_Status As String = "Status: OK!"
    Public vCPU_cur As Integer = 0

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If TextBox1.Text <> "" Then 'If there IS something to end
            Dim found As Boolean = False
            ' ProcessName has no ".exe", so the typed name must not include it.
            For Each p As Process In Process.GetProcesses() ' Kill Process with name
                Try
                    If p.ProcessName = TextBox1.Text Then ' Process name is what you typed
                        found = True
                        Try
                            p.Kill()
                            ' When several processes share the name, the status shows only the last
                            ' result.
                            StatusOKToolStripMenuItem.Text = TextBox1.Text & " - Stopped!"
                        Catch ex As Exception
                            StatusOKToolStripMenuItem.Text = TextBox1.Text & " - no permission."
                        End Try
                    End If
                Catch ex As Exception
                End Try
            Next
            If found = False Then
                StatusOKToolStripMenuItem.Text = TextBox1.Text & " - not found."
            End If
        End If
    End Sub

    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Seeding ListBox1 stops the first Timer2 tick from logging every running process as
        ' started.
        For Each p As Process In Process.GetProcesses() ' Update running process list
            Try
                ListBox1.Items.Add(p.ProcessName)
                TabPage1.Text = "Running: (" & ListBox1.Items.Count & ")" ' Amount of running procecces
            Catch ex As Exception
            End Try
        Next
        ' ListBox2 is seeded so the brute force check works before Timer2 first rebuilds it.
        For Each p As Process In Process.GetProcesses() ' Create list of current process run
            Try
                ListBox2.Items.Add(p.ProcessName)
            Catch ex As Exception
            End Try
        Next
        Me.Text = "Talbetor - " & Me.ProductName & " v" & Me.ProductVersion
        ' Mono raises Load again when it recreates the window (Show in Taskbar, restoring a minimised
        ' window); the worker is running by then, and an error here would close the form.
        Try
            BackgroundWorker1.RunWorkerAsync()
        Catch ex As Exception
        End Try
    End Sub

    Sub stopNow()
        ' A missing selection also compares equal to "" here.
        If ListBox1.SelectedItem <> "" Then 'Kill the selected item
            forceTarget = ListBox1.SelectedItem
            For Each p As Process In Process.GetProcesses()
                Try
                    If p.ProcessName = forceTarget Then
                        Try
                            p.Kill()
                            StatusOKToolStripMenuItem.Text = forceTarget & " - Stopped!"
                        Catch ex As Exception
                            StatusOKToolStripMenuItem.Text = forceTarget & " - no permission."
                        End Try
                    End If
                Catch ex As Exception
                End Try
            Next
            ' Kill does not wait for the process to exit, so the refreshed list may still show it.
            update_Process_List1()
        End If
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        stopNow()
    End Sub

    Dim forceBlinkStep As Integer
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' Nothing to hunt, so the timer switches itself off.
        If forceTarget = "" Then
            Timer1.Enabled = False
            Exit Sub
        End If

        StatusOKToolStripMenuItem.Text = "BruteForce: Active!"
        StatusOKToolStripMenuItem.BackColor = Drawing.Color.Orange

        ' forceBlinkStep alternates between 1 and 2 so Button4 blinks once per pair of ticks.
        forceBlinkStep += 1
        Select Case forceBlinkStep

            Case 1

                Button4.BackColor = Color.Gray

            Case 2

                Button4.BackColor = Color.LightGray
                forceBlinkStep = 0

        End Select

        ' The first kill attempt on a match ends the brute force, whether it succeeds or fails.
        For Each p As Process In Process.GetProcesses()
            Try
                If p.ProcessName = forceTarget Then
                    Try
                        p.Kill()
                        p.Dispose()
                        StatusOKToolStripMenuItem.Text = "BruteForce: Done!"
                        StatusOKToolStripMenuItem.BackColor = Drawing.Color.PaleGreen
                        Timer1.Enabled = False
                        Button4.Text = "Close with BruteForce!"
                        Button4.BackColor = Color.LightGray
                        ' Resetting forceToggle means the next Button4 click starts a new run
                        ' instead of stopping.
                        forceToggle = 0
                    Catch ex As Exception
                        StatusOKToolStripMenuItem.Text = "BruteForce: Ended (no permission)"
                        StatusOKToolStripMenuItem.BackColor = Drawing.Color.Red
                        Timer1.Enabled = False
                        Button4.Text = "Close with BruteForce!"
                        Button4.BackColor = Color.LightGray
                        forceToggle = 0
                    End Try
                End If
            Catch ex As Exception
            End Try
        Next
        ' ListBox2 is rebuilt only by Timer2, so this stop condition needs Timer2 running.
        If ListBox2.Items.Contains(forceTarget) = False Then
            Timer1.Enabled = False
            update_Process_List1()
            Button4.BackColor = Color.LightGray
            Button4.Text = "Close with BruteForce!"
            forceToggle = 0
            StatusOKToolStripMenuItem.Text = "Stopped " & forceTarget
        End If
    End Sub

    Sub update_Process_List1()
        ListBox1.Items.Clear()
        For Each p As Process In Process.GetProcesses()
            Try
                ListBox1.Items.Add(p.ProcessName)
                TabPage1.Text = "Running: (" & ListBox1.Items.Count & ")"
            Catch ex As Exception
            End Try
        Next
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click

        ' forceToggle counts clicks: 1 starts the brute force and 2 stops it, then it resets to 0.
        forceToggle += 1
        Select Case forceToggle

            Case 1

                ' A missing selection compares equal to "", so the counter resets and nothing
                ' starts.
                If ListBox1.SelectedItem = "" Then
                    forceToggle = 0
                    Button4.Text = "Close with BruteForce!"
                    Button4.BackColor = Color.LightGray
                    Timer1.Enabled = False
                    Exit Sub
                End If

                Button4.Text = "BruteForce (Running)"
                forceTarget = ListBox1.SelectedItem
                Timer1.Enabled = True

            Case 2

                Button4.Text = "Close with BruteForce!"
                Button4.BackColor = Color.LightGray
                Timer1.Enabled = False
                forceToggle = 0

        End Select
    End Sub

    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        ListBox2.Items.Clear()
        Dim listChanged As Boolean = False

        ' ListBox2 becomes the current snapshot and ListBox1 is the previous one. Names are
        ' compared, not IDs, so a second copy of a name already listed is never logged as started.
        For Each p As Process In Process.GetProcesses()
            Try
                If ListBox1.Items.Contains(p.ProcessName) = False Then
                    listChanged = True
                    ListBox3.Items.Add(p.ProcessName & " (" & TimeOfDay.ToString("hh\:mm\:ss") & ")")
                    ToolStripStatusLabel3.Text = "Started: " & p.ProcessName
                    TabPage2.Text = "Started: (" & ListBox3.Items.Count & ")"
                    Try
                        ListBox3.SelectedIndex = ListBox3.Items.Count - 1
                    Catch ex As Exception

                    End Try
                End If
                ListBox2.Items.Add(p.ProcessName) ' Adds all the items to a List
            Catch ex As Exception
            End Try
        Next

        ' A name is logged as stopped only once no process of that name remains.
        For Each item In ListBox1.Items

            If ListBox2.Items.Contains(item) = False Then
                listChanged = True
                ListBox5.Items.Add(item & " (" & TimeOfDay.ToString("hh\:mm\:ss") & ")")
                ToolStripStatusLabel4.Text = "Stopped: " & item
                TabPage3.Text = "Stopped: (" & ListBox5.Items.Count & ")"
                Try
                    ListBox5.SelectedIndex = ListBox5.Items.Count - 1
                Catch ex As Exception

                End Try
            End If
        Next

        ' ListBox1 still holds the previous snapshot until here, so the started and stopped checks
        ' above must run first. It is rebuilt from ListBox2 when they logged a start or stop or the
        ' process count changes, and the current selection is restored by name.
        If listChanged Or ListBox2.Items.Count <> ListBox1.Items.Count Then 'Replaces listbox if something changes on the amount of processes
            Dim listSel As String = ListBox1.SelectedItem
            ListBox1.Items.Clear()
            ListBox1.Items.AddRange(ListBox2.Items)
            TabPage1.Text = "Running: (" & ListBox1.Items.Count & ")"
            Try
                ListBox1.SelectedItem = listSel
            Catch ex As Exception

            End Try

        End If

        ' While always on top is on, this runs every tick, so the window cannot stay minimised.
        If top_Bol = True Then
            Me.WindowState = FormWindowState.Normal
            Me.TopMost = True
        End If

        ' Matching is by name against the whole list. A process gets one kill attempt per list
        ' entry, and failures are ignored, so it is tried again on the next tick.
        ' A process that has ended meanwhile is passed over.
        For Each p As Process In Process.GetProcesses()
            For Each item In ListBox4.Items
                Try
                    If ListBox4.Items.Contains(p.ProcessName) = True Then ' Keep Closed!
                        p.Kill()
                    End If
                Catch ex As Exception

                End Try
            Next
        Next
    End Sub

    Private Sub ExitToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExitToolStripMenuItem.Click
        Timer1.Enabled = False
        Timer2.Enabled = False
        End
    End Sub

    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click ' Clear started list
        ListBox3.Items.Clear()
        TabPage2.Text = "Started: (" & ListBox3.Items.Count & ")"
    End Sub

    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click
        ListBox4.Items.Clear()
        TabPage4.Text = "Keep closed: (" & ListBox4.Items.Count & ")"
    End Sub

    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        If ListBox1.SelectedItem IsNot Nothing Then
            ' The list is sorted and allows duplicate names.
            ListBox4.Items.Add(ListBox1.SelectedItem)
        End If
        TabPage4.Text = "Keep closed: (" & ListBox4.Items.Count & ")"
    End Sub

    Private Sub HIGHToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HIGHToolStripMenuItem.Click
        ' Intervals are in milliseconds and set how often a kill is retried.
        Timer1.Interval = 10
        HIGHToolStripMenuItem.Checked = True
        MEDIUMToolStripMenuItem.Checked = False
        LOWToolStripMenuItem.Checked = False
    End Sub

    Private Sub MEDIUMToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MEDIUMToolStripMenuItem.Click
        Timer1.Interval = 100
        HIGHToolStripMenuItem.Checked = False
        MEDIUMToolStripMenuItem.Checked = True
        LOWToolStripMenuItem.Checked = False
    End Sub

    Private Sub LOWToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LOWToolStripMenuItem.Click
        Timer1.Interval = 1000
        HIGHToolStripMenuItem.Checked = False
        MEDIUMToolStripMenuItem.Checked = False
        LOWToolStripMenuItem.Checked = True
    End Sub

    Private Sub ULTRA1msToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ULTRA1msToolStripMenuItem.Click
        ' WinForms timers cannot really tick every 1 ms, so this only means as fast as possible.
        Timer2.Interval = 1
        ULTRA1msToolStripMenuItem.Checked = True
        HIGHToolStripMenuItem1.Checked = False
        NORMALToolStripMenuItem.Checked = False
        LOWToolStripMenuItem1.Checked = False
    End Sub

    Private Sub HIGHToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles HIGHToolStripMenuItem1.Click
        Timer2.Interval = 10
        HIGHToolStripMenuItem1.Checked = True
        NORMALToolStripMenuItem.Checked = False
        LOWToolStripMenuItem1.Checked = False
        ULTRA1msToolStripMenuItem.Checked = False
    End Sub

    Private Sub NORMALToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NORMALToolStripMenuItem.Click
        Timer2.Interval = 100
        HIGHToolStripMenuItem1.Checked = False
        NORMALToolStripMenuItem.Checked = True
        LOWToolStripMenuItem1.Checked = False
        ULTRA1msToolStripMenuItem.Checked = False
    End Sub

    Private Sub LOWToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles LOWToolStripMenuItem1.Click
        Timer2.Interval = 1000
        HIGHToolStripMenuItem1.Checked = False
        NORMALToolStripMenuItem.Checked = False
        LOWToolStripMenuItem1.Checked = True
        ULTRA1msToolStripMenuItem.Checked = False
    End Sub

    Dim topMostToggle As Integer
    ''' <summary>
    ''' This starts checked, so topMostToggle = 1 turns it off and topMostToggle = 2 turns it back
    ''' on and resets.
    ''' </summary>
    Private Sub AlwaysOnTopToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AlwaysOnTopToolStripMenuItem.Click
        topMostToggle += 1
        Select Case topMostToggle
            Case 1
                AlwaysOnTopToolStripMenuItem.Checked = False
                top_Bol = False
                Me.TopMost = False
            Case 2
                AlwaysOnTopToolStripMenuItem.Checked = True
                top_Bol = True
                Me.TopMost = True
                topMostToggle = 0
        End Select
    End Sub


    Dim taskbarToggle As Integer
    ''' <summary>
    ''' This starts checked, so taskbarToggle = 1 hides the taskbar button and taskbarToggle = 2
    ''' shows it and resets.
    ''' </summary>
    Private Sub ShowInTaskbarToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ShowInTaskbarToolStripMenuItem.Click
        taskbarToggle += 1
        Select Case taskbarToggle
            Case 1
                ShowInTaskbarToolStripMenuItem.Checked = False
                Me.ShowInTaskbar = False
            Case 2
                ShowInTaskbarToolStripMenuItem.Checked = True
                Me.ShowInTaskbar = True
                taskbarToggle = 0
        End Select
    End Sub

#Region "ListBoxes index"
    ''' <summary>
    ''' This forces the selection to the newest entry, so the latest start stays highlighted.
    ''' </summary>
    Private Sub ListBox3_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListBox3.SelectedIndexChanged
        Try
            ListBox3.SelectedIndex = ListBox3.Items.Count - 1
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' This forces the selection to the newest entry, so the latest stop stays highlighted.
    ''' </summary>
    Private Sub ListBox5_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListBox5.SelectedIndexChanged
        Try
            ListBox5.SelectedIndex = ListBox5.Items.Count - 1
        Catch ex As Exception

        End Try
    End Sub

#End Region

    Private Sub Button10_Click(sender As Object, e As EventArgs) Handles Button10.Click
        If TextBox1.Text <> "" Then
            ListBox4.Items.Add(TextBox1.Text)
            TabPage4.Text = "Keep closed: (" & ListBox4.Items.Count & ")"
        End If
    End Sub

    Private Sub Button9_Click(sender As Object, e As EventArgs) Handles Button9.Click
        ListBox5.Items.Clear()
        TabPage3.Text = "Stopped: (" & ListBox5.Items.Count & ")"
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Dim listSel As String = ListBox1.SelectedItem
        update_Process_List1()
        Try
            ListBox1.SelectedItem = listSel
        Catch ex As Exception

        End Try
    End Sub

    Private Sub HttpswwwtalbetorsoftwarenlToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HttpswwwtalbetorsoftwarenlToolStripMenuItem.Click
        Try
            System.Diagnostics.Process.Start("explorer.exe", "https://www.dev-website.example/")
        Catch ex As Exception

        End Try

    End Sub

    Private Sub DonateToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DonateToolStripMenuItem.Click
        Try
            System.Diagnostics.Process.Start("explorer.exe", "https://www.paypal.com/pools/c/YOUR_POOL_ID")
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Every 5000 ms the status goes back to str_Status, so other messages last at most 5 s. A
    ''' running brute force rewrites it on each Timer1 tick.
    ''' </summary>
    Private Sub tmr_statuscheck_Tick(sender As Object, e As EventArgs) Handles tmr_statuscheck.Tick
        StatusOKToolStripMenuItem.Text = str_Status
        StatusOKToolStripMenuItem.BackColor = Drawing.Color.PaleGreen
    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        Try
            ' With no selection the index is -1 and RemoveAt throws, so this does nothing.
            ListBox4.Items.RemoveAt(ListBox4.SelectedIndex)
            TabPage4.Text = "Keep closed: (" & ListBox4.Items.Count & ")"
        Catch ex As Exception

        End Try
    End Sub

#Region "CPU Check"

    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click
        stopNow()
    End Sub

    Private Sub PictureBox1_MouseEnter(sender As Object, e As EventArgs) Handles PictureBox1.MouseEnter
        PictureBox1.BackgroundImage = q1.BackgroundImage
        aniButSTOP.Enabled = True
    End Sub

    Private Sub PictureBox1_MouseLeave(sender As Object, e As EventArgs) Handles PictureBox1.MouseLeave
        aniButSTOP.Enabled = False
        PictureBox1.BackgroundImage = q2.BackgroundImage
    End Sub

    ''' <summary>
    ''' stopAnimStep alternates 1 and 2 so the stop image swaps every 250 ms while hovered.
    ''' </summary>
    Dim stopAnimStep As Integer
    Private Sub aniButSTOP_Tick(sender As Object, e As EventArgs) Handles aniButSTOP.Tick
        stopAnimStep += 1
        Select Case stopAnimStep
            Case 1
                PictureBox1.BackgroundImage = q1.BackgroundImage
            Case 2

                PictureBox1.BackgroundImage = q3.BackgroundImage
                stopAnimStep = 0
        End Select

    End Sub

    ''' <summary>
    ''' With several instances, as with one per CPU, the value of the last one wins. Any failure
    ''' returns 0.
    ''' </summary>
    Public Function getInfo(ByVal win32_class As String, ByVal keyword As String)
        Dim result As Integer = 0
        Try
            Dim oWMI As ManagementClass = New ManagementClass(win32_class)
            Dim oMObjects As ManagementObjectCollection = oWMI.GetInstances
            Dim oWproperties As PropertyDataCollection = oWMI.Properties
            For Each objectMO As ManagementObject In oMObjects

                For Each moProperty As PropertyData In oWproperties
                    If moProperty.Name = keyword Then
                        result = objectMO.Properties.Item(moProperty.Name).Value
                    End If
                Next
                objectMO.Dispose()

            Next
            oMObjects.Dispose()
            oWMI.Dispose()

        Catch

        End Try
        Return result
    End Function

    Sub trace_CPU_Load()
        ' This pause sets the pace of the WMI query loop, about one query every 400 ms plus the
        ' query time.
        Threading.Thread.Sleep(400)
        ' LoadPercentage 0 to 100 maps to 0 to 50 pixels, which fits Panel2 at 52 wide. For
        ' example, 71% gives 35.5, which rounds to 36.
        Label5.Invoke(Sub()
                          Label5.Width = vCPU_cur / 2
                          Label5.BackColor = Drawing.Color.Gainsboro
                      End Sub)
    End Sub


    Private Sub BackgroundWorker1_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        ' The loop runs until cancelled.
        Do Until BackgroundWorker1.CancellationPending
            vCPU_cur = getInfo("Win32_Processor", "LoadPercentage")
            Label5.Invoke(Sub() Label5.Width = vCPU_cur / 2)
            trace_CPU_Load()
        Loop

    End Sub

#End Region

    Private Sub Button11_Click(sender As Object, e As EventArgs) Handles Button11.Click
        If TextBox1.Text <> "" Then
            Try
                ' The name is logged only if Start does not throw.
                Process.Start(TextBox1.Text)
                ListBox3.Items.Add(TextBox1.Text & " (" & TimeOfDay.ToString("hh\:mm\:ss") & ")")
                ToolStripStatusLabel3.Text = "Started: " & TextBox1.Text
                TabPage2.Text = "Started: (" & ListBox3.Items.Count & ")"
            Catch ex As Exception

            End Try
        End If
    End Sub
End Class
