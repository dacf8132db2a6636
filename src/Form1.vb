' A Windows Forms process monitor that lists running process names and logs starts and stops. It
' can end a process by name once, retry ending it on every tick of Timer1, or keep ending it on
' every tick of Timer2 through the ListBox4 list. Timer2 drives the main loop: it rebuilds
' ListBox2 from a fresh snapshot and compares it with ListBox1, the previous snapshot, to log new
' names to ListBox3 and missing names to ListBox5. It then refreshes ListBox1 and ends listed
' processes. Timer1 reads ListBox2 as Timer2 last left it. A BackgroundWorker polls processor load
' through WMI and sizes Label5 through Invoke on the UI thread.
Imports System.Threading
Imports System.Management
Imports System.ComponentModel
Public Class Form1

    ''' <summary>
    ''' Click counter for Button4: 0 means idle and 1 means the retry timer is running. Button4 and
    ''' Timer1 both set it back to 0.
    ''' </summary>
    Public forceToggle As Integer
    ''' <summary>
    ''' While True, every Timer2 tick restores the window to Normal and reapplies TopMost, so a
    ''' minimised window comes back on the next tick.
    ''' </summary>
    Public top_Bol As Boolean = True
    ''' <summary>
    ''' Name Timer1 keeps trying to end. stopNow and Button4 both set it, so calling stopNow
    ''' redirects a running Timer1. An empty value or Nothing makes Timer1 stop on its next tick.
    ''' </summary>
    Public forceTarget As String
    ''' <summary>
    ''' Text that tmr_statuscheck writes back each tick, replacing any kill message shown since the
    ''' last tick.
    ''' </summary>
    Public str_Status As String = "状态: OK!"
    ''' <summary>
    ''' Written on the worker thread and read inside the Invoke lambdas. Halving it turns 0 to 100
    ''' percent into 0 to 50 pixels of Label5 width.
    ''' </summary>
    Public vCPU_cur As Integer = 0

    ''' <summary>
    ''' Ends every process whose ProcessName equals the typed text exactly, without an extension
    ''' such as ".exe". With several instances, the status shows only the outcome of the last one
    ''' tried.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If Not TextBox1.Text = "" Then
            Dim found As Boolean = False
            Dim tProcess As System.Diagnostics.Process = Nothing
            For Each tProcess In System.Diagnostics.Process.GetProcesses
                Try
                    If tProcess.ProcessName = TextBox1.Text Then
                        found = True
                        Try
                            tProcess.Kill()
                            StatusOKToolStripMenuItem.Text = TextBox1.Text & " - 停止!"
                        Catch ex As Exception
                            StatusOKToolStripMenuItem.Text = TextBox1.Text & " - 无权限."
                        End Try
                    End If
                Catch ex As Exception
                End Try
            Next tProcess
            ' found becomes True on any name match, even when the kill failed, so "not found"
            ' appears only when no name matched at all.
            If found = False Then
                StatusOKToolStripMenuItem.Text = TextBox1.Text & " - 未找到."
            End If
        End If
    End Sub

    ''' <summary>
    ''' Fills ListBox1 and ListBox2 from two separate snapshots so that Timer2's first tick has a
    ''' baseline and Timer1 has names to check before Timer2 has run.
    ''' </summary>
    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        For Each tProcess In System.Diagnostics.Process.GetProcesses
            Try
                ListBox1.Items.Add(tProcess.ProcessName)
                TabPage1.Text = "正在运行: (" & ListBox1.Items.Count & ")"
            Catch ex As Exception
            End Try
        Next
        For Each tProcess In System.Diagnostics.Process.GetProcesses
            Try
                ListBox2.Items.Add(tProcess.ProcessName)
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

    ''' <summary>
    ''' In VB, Nothing = "" is True, so with no selection nothing happens. Otherwise every process
    ''' with the selected name is ended, and ListBox1 is rebuilt so that ended names drop out of it.
    ''' </summary>
    Sub stopNow()
        If Not ListBox1.SelectedItem = "" Then

            forceTarget = ListBox1.SelectedItem
            Dim tProcess As System.Diagnostics.Process = Nothing
            For Each tProcess In System.Diagnostics.Process.GetProcesses
                Try
                    If tProcess.ProcessName = forceTarget Then
                        Try
                            tProcess.Kill()
                            StatusOKToolStripMenuItem.Text = forceTarget & " - 停止!"
                        Catch ex As Exception
                            StatusOKToolStripMenuItem.Text = forceTarget & " - 无权限."
                        End Try
                    End If
                Catch ex As Exception
                End Try
            Next tProcess
            update_Process_List1()
        End If
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click '强制结束按钮
        stopNow()
    End Sub

    ''' <summary>
    ''' Counts 1, 2, then back to 0, so Button4 changes colour on each tick. At the 100 ms setting,
    ''' one full blink takes 200 ms.
    ''' </summary>
    Private forceBlinkStep As Integer
    ''' <summary>
    ''' Retries on every tick until a kill on forceTarget succeeds or fails, or the name is gone.
    ''' Timer1.Interval comes from the speed menu (10, 100 or 1000 ms).
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick '强制计时器
        ' Stops only the timer. Button4 and forceToggle keep their state.
        If forceTarget = "" Then
            Timer1.Enabled = False
        Else
            StatusOKToolStripMenuItem.Text = "强制: 主动!"
            StatusOKToolStripMenuItem.BackColor = Color.Orange
            '动画
            forceBlinkStep += 1
            Select Case forceBlinkStep
                Case 1
                    Button4.BackColor = Color.Gray
                Case 2
                    Button4.BackColor = Color.LightGray
                    forceBlinkStep = 0
            End Select
            '终止循环:
            Dim tProcess As System.Diagnostics.Process = Nothing
            ' Every instance with the target name is tried during this tick. The loop keeps going
            ' after the timer is disabled, so later instances are still ended, and the outcome of
            ' the last instance decides the status text.
            For Each tProcess In System.Diagnostics.Process.GetProcesses
                Try
                    If tProcess.ProcessName = forceTarget Then
                        Try
                            tProcess.Kill()
                            ' Releases the process handle once the kill call has returned without
                            ' error.
                            tProcess.Dispose()
                            StatusOKToolStripMenuItem.Text = "强制: 完成!"
                            StatusOKToolStripMenuItem.BackColor = Color.PaleGreen
                            Timer1.Enabled = False
                            Button4.Text = "强制关闭!"
                            Button4.BackColor = Color.LightGray
                            forceToggle = 0
                        Catch ex As Exception
                            StatusOKToolStripMenuItem.Text = "强制: 结束 (无权限)"
                            StatusOKToolStripMenuItem.BackColor = Color.Red
                            Timer1.Enabled = False
                            Button4.Text = "强制关闭!"
                            Button4.BackColor = Color.LightGray
                            forceToggle = 0
                        End Try
                    End If
                Catch ex As Exception
                End Try
            Next tProcess

            ' ListBox2 is Timer2's last snapshot, not a fresh one. A name that is missing there,
            ' because it already ended or was never listed, finishes the retry and replaces the
            ' status with the stop message.
            If ListBox2.Items.Contains(forceTarget) = False Then '找不到(最后一步)
                Timer1.Enabled = False
                update_Process_List1()
                Button4.BackColor = Color.LightGray
                Button4.Text = "强制关闭!"
                forceToggle = 0
                StatusOKToolStripMenuItem.Text = "停止 " & forceTarget
            End If
        End If
    End Sub
    ''' <summary>
    ''' Clears and refills ListBox1, so the selection is lost; Button3 saves and restores it.
    ''' Because ListBox1 is Timer2's baseline, a rebuild here changes what the next tick counts as
    ''' started or stopped.
    ''' </summary>
    Sub update_Process_List1() '更新
        ListBox1.Items.Clear()
        For Each tProcess In System.Diagnostics.Process.GetProcesses
            Try
                ListBox1.Items.Add(tProcess.ProcessName)
                TabPage1.Text = "正在运行: (" & ListBox1.Items.Count & ")"
            Catch ex As Exception
            End Try
        Next
    End Sub
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click 'BUTTON: 强制结束 所选项目 连续
        ' forceToggle counts clicks. A value of 1 starts the retry timer, and 2 stops it and returns
        ' forceToggle to 0. Timer1 also resets it when it finishes, so the next click starts again.
        forceToggle += 1
        Select Case forceToggle
            Case 1
                ' No selection puts Button4 back to idle, so the click does not leave the counter
                ' at 1.
                If ListBox1.SelectedItem = "" Then
                    forceToggle = 0
                    Button4.Text = "强制关闭!"
                    Button4.BackColor = Color.LightGray
                    Timer1.Enabled = False
                    Exit Sub
                Else
                    Button4.Text = "强制 (正在运行)"
                    ' The name is taken once, at this click, so changing the selection later does
                    ' not retarget the timer.
                    forceTarget = ListBox1.SelectedItem
                    Timer1.Enabled = True
                End If
            Case 2
                Button4.Text = "强制关闭!"
                Button4.BackColor = Color.LightGray
                Timer1.Enabled = False
                forceToggle = 0
        End Select
    End Sub

    ''' <summary>
    ''' Example: ListBox1 holds {a, b} and the running processes are {a, c}. Then c is logged as
    ''' started and b as stopped, listChanged becomes True, and ListBox1 becomes {a, c}.
    ''' </summary>
    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick  '刷新 保持关闭是通过这个定时器 (10ms)
        ListBox2.Items.Clear()
        Dim listChanged As Boolean = False
        Dim process_Timer2 As System.Diagnostics.Process = Nothing
        For Each process_Timer2 In Process.GetProcesses()
            Try
                ' Names are compared, not process IDs. A second instance of a listed name is not
                ' logged as a start, and one of two instances ending is not logged as a stop; only
                ' the count comparison below catches these cases.
                If ListBox1.Items.Contains(process_Timer2.ProcessName) = False Then
                    listChanged = True
                    ' "hh" gives a 12-hour clock without AM or PM. The colons are escaped so they
                    ' print literally.
                    ListBox3.Items.Add(process_Timer2.ProcessName & " (" & TimeOfDay.ToString("hh\:mm\:ss") & ")")
                    ToolStripStatusLabel3.Text = "启动: " & process_Timer2.ProcessName
                    TabPage2.Text = "启动: (" & ListBox3.Items.Count & ")"
                    Try
                        ' Selecting the last entry keeps the newest log line in view.
                        ListBox3.SelectedIndex = ListBox3.Items.Count - 1
                    Catch ex As Exception
                    End Try
                End If
                ListBox2.Items.Add(process_Timer2.ProcessName) '添加项到新列表
            Catch ex As Exception
            End Try
        Next
        For Each Item In ListBox1.Items
            If ListBox2.Items.Contains(Item) = False Then
                listChanged = True
                ListBox5.Items.Add(Item & " (" & TimeOfDay.ToString("hh\:mm\:ss") & ")")
                ToolStripStatusLabel4.Text = "停止: " & Item
                TabPage3.Text = "停止: (" & ListBox5.Items.Count & ")"
                Try
                    ListBox5.SelectedIndex = ListBox5.Items.Count - 1
                Catch ex As Exception
                End Try
            End If
        Next

        ' A logged start or stop, or a change in count, rebuilds ListBox1 from ListBox2, and ListBox1
        ' stays the baseline for the start and stop checks above until it is rebuilt.
        If listChanged Or ListBox2.Items.Count <> ListBox1.Items.Count Then '1数组的长度和2数组的长度是否相等
            ' SelectedItem is Nothing when nothing is selected. If the saved name is no longer in
            ' the list, restoring it leaves no selection.
            Dim listSel As String = ListBox1.SelectedItem '储存选择
            ListBox1.Items.Clear()
            ' Copies the items from ListBox2, so the two lists stay independent until the next
            ' rebuild.
            ListBox1.Items.AddRange(ListBox2.Items) '更新
            TabPage1.Text = "正在运行: (" & ListBox1.Items.Count & ")"
            Try
                ListBox1.SelectedItem = listSel '恢复选择
            Catch ex As Exception
            End Try
        End If

        ' Because this runs every tick, the window cannot stay minimised while top_Bol is True.
        If top_Bol = True Then
            WindowState = FormWindowState.Normal
            TopMost = True
        End If

        Dim process_Timer2_protect As System.Diagnostics.Process = Nothing
        For Each process_Timer2_protect In Process.GetProcesses()
            For Each protect_Item_Timer2_protect In ListBox4.Items
                ' Every tick ends each process whose name is on ListBox4, so a listed program is
                ' stopped again as soon as it reappears. Names match exactly and case-sensitively.
                ' Kill errors, and a process that has ended, are ignored so one process that cannot
                ' be ended does not stop the rest.
                Try
                    If ListBox4.Items.Contains(process_Timer2_protect.ProcessName) Then
                        process_Timer2_protect.Kill()
                    End If
                Catch ex As Exception
                End Try
            Next
        Next
    End Sub

    ''' <summary>
    ''' Stops both timers, then End halts the program at once.
    ''' </summary>
    Private Sub ExitToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExitToolStripMenuItem.Click
        Timer1.Enabled = False
        Timer2.Enabled = False
        End
    End Sub

    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        ListBox3.Items.Clear()
        TabPage2.Text = "启动: (" & ListBox3.Items.Count & ")"
    End Sub

    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click
        ListBox4.Items.Clear()
        TabPage4.Text = "保持关闭: (" & ListBox4.Items.Count & ")"
    End Sub

    ''' <summary>
    ''' The same name can be added more than once. The tab caption is refreshed even when nothing is
    ''' selected.
    ''' </summary>
    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        If ListBox1.SelectedItem IsNot Nothing Then
            ListBox4.Items.Add(ListBox1.SelectedItem)
        End If
        TabPage4.Text = "保持关闭: (" & ListBox4.Items.Count & ")"
    End Sub

    ''' <summary>
    ''' The three Timer1 speed items act as a radio group: each one sets the retry interval and
    ''' unchecks the other two.
    ''' </summary>
    Private Sub HIGHToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HIGHToolStripMenuItem.Click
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

    ''' <summary>
    ''' The four Timer2 items, from 1 ms to 1000 ms, act the same way. Every Timer2 tick enumerates
    ''' all processes twice.
    ''' </summary>
    Private Sub ULTRA1msToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ULTRA1msToolStripMenuItem.Click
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
    ''' <summary>
    ''' Counts clicks the same way as forceToggle. The first click turns always-on-top off to match
    ''' the initial top_Bol = True, and the second turns it back on and resets the count.
    ''' </summary>
    Private topMostToggle As Integer
    Private Sub AlwaysOnTopToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AlwaysOnTopToolStripMenuItem.Click
        topMostToggle += 1
        Select Case topMostToggle
            Case 1
                AlwaysOnTopToolStripMenuItem.Checked = False
                top_Bol = False
                TopMost = False
            Case 2
                AlwaysOnTopToolStripMenuItem.Checked = True
                top_Bol = True
                TopMost = True
                topMostToggle = 0
        End Select
    End Sub
    ''' <summary>
    ''' The first click hides the taskbar button and the second shows it again and resets the count.
    ''' </summary>
    Private taskbarToggle As Integer
    Private Sub ShowInTaskbarToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ShowInTaskbarToolStripMenuItem.Click
        taskbarToggle += 1
        Select Case taskbarToggle
            Case 1
                ShowInTaskbarToolStripMenuItem.Checked = False
                ShowInTaskbar = False
            Case 2
                ShowInTaskbarToolStripMenuItem.Checked = True
                ShowInTaskbar = True
                taskbarToggle = 0
        End Select
    End Sub

    ''' <summary>
    ''' Any change of selection snaps back to the last entry. Setting the same index again raises no
    ''' further event, so this does not loop. On an empty list the error is swallowed.
    ''' </summary>
    Private Sub ListBox3_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListBox3.SelectedIndexChanged
        Try
            ListBox3.SelectedIndex = ListBox3.Items.Count - 1
        Catch ex As Exception
        End Try
    End Sub

    Private Sub ListBox5_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListBox5.SelectedIndexChanged
        Try
            ListBox5.SelectedIndex = ListBox5.Items.Count - 1
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The typed name must match ProcessName exactly to be ended by Timer2.
    ''' </summary>
    Private Sub Button10_Click(sender As Object, e As EventArgs) Handles Button10.Click
        If Not TextBox1.Text = "" Then
            ListBox4.Items.Add(TextBox1.Text)
            TabPage4.Text = "保持关闭: (" & ListBox4.Items.Count & ")"
        End If
    End Sub

    Private Sub Button9_Click(sender As Object, e As EventArgs) Handles Button9.Click
        ListBox5.Items.Clear()
        TabPage3.Text = "停止: (" & ListBox5.Items.Count & ")"
    End Sub

    ''' <summary>
    ''' Rebuilds the running list but keeps the user's selection when that name still exists.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Dim listSel As String = ListBox1.SelectedItem
        update_Process_List1()
        Try
            ListBox1.SelectedItem = listSel
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Opens a web address through explorer.exe and ignores any error.
    ''' </summary>
    Private Sub HttpswwwtalbetorsoftwarenlToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HttpswwwtalbetorsoftwarenlToolStripMenuItem.Click
        Try
            System.Diagnostics.Process.Start("explorer.exe", "http://www.th-drameza.example")
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Opens a donation page in the same way, also ignoring errors.
    ''' </summary>
    Private Sub DonateToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DonateToolStripMenuItem.Click
        Try
            System.Diagnostics.Process.Start("explorer.exe", "https://www.paypal.com/pools/c/DONATION_POOL_ID")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub tmr_statuscheck_Tick(sender As Object, e As EventArgs) Handles tmr_statuscheck.Tick
        StatusOKToolStripMenuItem.Text = str_Status
        StatusOKToolStripMenuItem.BackColor = Color.PaleGreen
    End Sub
    ''' <summary>
    ''' With no selection, SelectedIndex is -1 and RemoveAt throws, so the click does nothing.
    ''' </summary>
    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        Try
            ListBox4.Items.RemoveAt(ListBox4.SelectedIndex)
            TabPage4.Text = "保持关闭: (" & ListBox4.Items.Count & ")"
        Catch ex As Exception
        End Try
    End Sub

    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click
        stopNow()
    End Sub

    ''' <summary>
    ''' While the pointer is over PictureBox1, aniButSTOP alternates its image on each tick. Leaving
    ''' stops the timer and sets a fixed image.
    ''' </summary>
    Private Sub PictureBox1_MouseEnter(sender As Object, e As EventArgs) Handles PictureBox1.MouseEnter
        PictureBox1.BackgroundImage = q1.BackgroundImage
        aniButSTOP.Enabled = True
    End Sub

    Private Sub PictureBox1_MouseLeave(sender As Object, e As EventArgs) Handles PictureBox1.MouseLeave
        aniButSTOP.Enabled = False
        PictureBox1.BackgroundImage = q2.BackgroundImage
    End Sub

    Private stopAnimStep As Integer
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
    ''' Loads every instance of the WMI class and reads the named property from each, so with
    ''' several instances the last one wins. The return type is Object; the value is converted to
    ''' Integer, and a null value becomes 0. Any error returns whatever was read before it, or 0.
    ''' </summary>
    Function getInfo(win32_class As String, keyword As String)
        Dim result As Integer = 0
        Try
            Dim mgmtC As New Management.ManagementClass(win32_class)
            Dim mgmtMC As Management.ManagementObjectCollection = mgmtC.GetInstances()
            Dim mgmtPDC As Management.PropertyDataCollection = mgmtC.Properties
            For Each mgmtMO As Management.ManagementObject In mgmtMC
                For Each mgmtPD As Management.PropertyData In mgmtPDC
                    If mgmtPD.Name = keyword Then
                        result = mgmtMO.Properties(mgmtPD.Name).Value
                    End If
                Next
                mgmtMO.Dispose()
            Next
            mgmtMC.Dispose()
            mgmtC.Dispose()
        Catch
        End Try
        Return result
    End Function

    ''' <summary>
    ''' Runs on the worker thread. The 400 ms sleep paces the polling loop, and Invoke blocks until
    ''' the UI thread has applied the width and colour.
    ''' </summary>
    Sub trace_CPU_Load()
        Thread.Sleep(400)
        Label5.Invoke(Sub()
                          Label5.Width = CInt(vCPU_cur / 2)
                          Label5.BackColor = Color.Gainsboro
                      End Sub)
    End Sub

    ''' <summary>
    ''' Each pass queries the processor, sets Label5's width, then sleeps, giving about one reading
    ''' per 400 ms plus the query time. Example: 65 percent gives CInt(32.5) = 32 pixels, because
    ''' CInt rounds halves to even.
    ''' </summary>
    Private Sub BackgroundWorker1_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        While BackgroundWorker1.CancellationPending <> True
            vCPU_cur = getInfo("Win32_Processor", "LoadPercentage")
            Label5.Invoke(Sub() Label5.Width = CInt(vCPU_cur / 2))
            trace_CPU_Load()
        End While
    End Sub

    ''' <summary>
    ''' Starts the typed program or file and logs it at once. Timer2 may log the same start again if
    ''' the name is not in its baseline.
    ''' </summary>
    Private Sub Button11_Click(sender As Object, e As EventArgs) Handles Button11.Click
        If Not TextBox1.Text = "" Then
            Try
                System.Diagnostics.Process.Start(TextBox1.Text)
                ListBox3.Items.Add(TextBox1.Text & " (" & TimeOfDay.ToString("hh\:mm\:ss") & ")")
                ToolStripStatusLabel3.Text = "启动: " & TextBox1.Text
                TabPage2.Text = "启动: (" & ListBox3.Items.Count & ")"
            Catch ex As Exception
            End Try
        End If
    End Sub
End Class
