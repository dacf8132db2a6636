Imports System.IO
Imports System.Text.RegularExpressions

''' <summary>What a user does with the program, each through the real Form1.</summary>
Public Class Jobs
    Inherits FormTest

    ''' <summary>Whether a log list holds the line "name (hh:mm:ss)".</summary>
    Private Shared Function Logged(name As String, log As ListBox) As Boolean
        ' The pattern must match the whole line: the escaped name, one space, then a time in
        ' brackets made of three pairs of digits. For example, "fe4711w (09:05:30)" counts for
        ' fe4711w, but "fe4711w2 (09:05:30)" does not. Regex.Escape makes a dot in a script path
        ' match only a dot.
        Return log.Items.Cast(Of String).Any(Function(line) Regex.IsMatch(line, "^" & Regex.Escape(name) & " \(\d\d:\d\d:\d\d\)$"))
    End Function

    ''' <summary>The status strip shows the name on the log's last line, and the log's tab its count.</summary>
    Private Shared Sub AssertShowsLast(log As ListBox, label As ToolStripStatusLabel, tab As TabPage, prefix As String)
        Dim last = CStr(log.Items(log.Items.Count - 1))
        ' Cutting the line at its last " (" leaves only the name, so "fe4711t (09:05:30)" gives
        ' "fe4711t". Using the last one keeps a name that itself contains " (" whole.
        Assert.Equal(prefix & last.Remove(last.LastIndexOf(" (")), label.Text)
        ' The tab title is the prefix and then the item count in brackets, for example the Started
        ' text then "(3)" for three lines.
        Assert.Equal(prefix & "(" & log.Items.Count & ")", tab.Text)
    End Sub

    ''' <summary>Updates the Running list and selects a name of the test's own in it, and nothing else.</summary>
    Private Sub SelectOwn(name As String)
        ' Button3 rebuilds the list first, so a process started just before this call is listed.
        ' The assert then fails if the name was not in the rebuilt list.
        form.Button3.PerformClick()
        form.ListBox1.SelectedItem = name
        Assert.Equal(name, form.ListBox1.SelectedItem)
    End Sub

    ' Start
    <Fact>
    Sub Start_lists_the_running_processes_and_their_count()
        ' Each test passes its own tag to OwnName, so no test's processes share a name with
        ' another test's.
        Dim name = OwnName("s")
        StartOwn(name)
        Assert.Equal("Talbetor - ForceEnd v1.0.0.0", form.Text)
        Assert.Contains(name, form.ListBox1.Items.Cast(Of String))
        ' The tab title's number must equal the list's own item count, and the title ends with
        ' ")".
        Assert.Equal(Texts.Running & form.ListBox1.Items.Count & ")", form.TabPage1.Text)
    End Sub

    ' End by name
    <Fact>
    Sub End_by_name_ends_all_its_processes_or_says_not_found()
        Dim name = OwnName("e")
        ' Two processes of the same name show that Button1 ends each of them, not just the first
        ' one found.
        Dim first = StartOwn(name), second = StartOwn(name)
        StartOwn(OwnName("x")) ' listed after them: a name that differs must not turn the status to not found
        form.TextBox1.Text = name
        form.Button1.PerformClick()
        ' And, not AndAlso, so the second wait runs even when the first one fails.
        Assert.True(first.WaitForExit(5000) And second.WaitForExit(5000))
        Assert.Equal(name & Texts.EndStopped, form.StatusOKToolStripMenuItem.Text)

        ' No process is ever started under tag "n", so this name is surely absent.
        form.TextBox1.Text = OwnName("n")
        form.Button1.PerformClick()
        Assert.Equal(OwnName("n") & Texts.NotFound, form.StatusOKToolStripMenuItem.Text)
    End Sub

    ' Start by name
    <Fact>
    Sub Start_by_name_starts_and_logs_the_program_and_ignores_one_that_cannot_start()
        ' The script creates this marker file. Its existence shows the program really ran, not
        ' just that it was logged.
        Dim marker = Path.Combine(folder, "started")
        Dim script = WriteScript(OwnName("t"), "touch " & marker)
        form.TextBox1.Text = script
        form.Button11.PerformClick()
        Assert.True(Logged(script, form.ListBox3))
        AssertShowsLast(form.ListBox3, form.ToolStripStatusLabel3, form.TabPage2, Texts.Started)
        ' Pump waits because the script runs on its own after the click returns.
        Assert.True(Pump(Function() File.Exists(marker)))

        ' With a path that does not exist, the log's count must stay the same: a start that fails
        ' adds no line.
        Dim count = form.ListBox3.Items.Count
        form.TextBox1.Text = Path.Combine(folder, "missing")
        form.Button11.PerformClick()
        Assert.Equal(count, form.ListBox3.Items.Count)
    End Sub

    ' Keep closed by name; Keep closed
    <Fact>
    Sub Keep_closed_by_name_ends_the_name_whenever_it_starts_again()
        Dim name = OwnName("k")
        form.TextBox1.Text = name
        ' Button10 puts the text box's name on the Keep closed list even though no process by that
        ' name is running yet.
        form.Button10.PerformClick()
        Assert.Equal({name}, form.ListBox4.Items.Cast(Of String))
        Assert.Equal(Texts.KeepClosed & "1)", form.TabPage4.Text)
        ' Two rounds show the name is ended each time it starts, not only the first time. The
        ' string is the message shown if an assert fails.
        For Each time In {"starts", "starts again"}
            Dim run = StartOwn(name)
            Assert.True(Pump(Function() run.HasExited), time)
        Next
    End Sub

    ' Force End the selected name, by the button and by the stop picture
    <Fact>
    Sub Force_end_ends_the_selected_name_and_refreshes_the_list()
        Dim name = OwnName("f")
        Dim byButton = StartOwn(name)
        SelectOwn(name)
        form.Button2.PerformClick()
        Assert.True(byButton.WaitForExit(5000))
        Assert.Equal(name & Texts.EndStopped, form.StatusOKToolStripMenuItem.Text)

        Dim byPicture = StartOwn(name)
        SelectOwn(name)
        ' A PictureBox has no PerformClick, so Raise calls its OnClick through reflection.
        Raise(form.PictureBox1, "OnClick")
        Assert.True(byPicture.WaitForExit(5000))
        ' The list is rebuilt so that the assert checks current processes, not an old list.
        form.Button3.PerformClick()
        Assert.DoesNotContain(name, form.ListBox1.Items.Cast(Of String))
    End Sub

    ' Close with BruteForce
    <Fact>
    Sub BruteForce_ends_the_selected_name_then_resets_the_button()
        Dim name = OwnName("b")
        Dim target = StartOwn(name)
        SelectOwn(name)
        ' The first click starts a run: Timer1 turns on and the button shows the running text.
        form.Button4.PerformClick()
        Assert.True(form.Timer1.Enabled)
        Assert.Equal(Texts.BruteForceRunning, form.Button4.Text)
        ' Pump lets Timer1 tick. The condition holds once the target has exited and the run has
        ' switched its timer off.
        Assert.True(Pump(Function() target.HasExited And Not form.Timer1.Enabled))
        Assert.Equal(Texts.BruteForce, form.Button4.Text)

        ' The button's second click stops a run.
        StartOwn(name)
        SelectOwn(name)
        form.Button4.PerformClick()
        ' The second click comes before any tick, so it stops a run that has not tried anything
        ' yet.
        form.Button4.PerformClick()
        Assert.False(form.Timer1.Enabled)
        Assert.Equal(Texts.BruteForce, form.Button4.Text)
    End Sub

    <Fact>
    Sub BruteForce_stops_when_its_name_is_gone()
        Dim name = OwnName("g")
        Dim target = StartOwn(name)
        ' LOW sets Timer1 to 1000 ms, as the speed test checks. That leaves time to kill the
        ' target before the run's first tick finds the name gone.
        form.LOWToolStripMenuItem.PerformClick() ' the first try comes a second after the click
        SelectOwn(name)
        form.Button4.PerformClick()
        target.Kill()
        Assert.True(Pump(Function() Not form.Timer1.Enabled))
        ' The status shows NameGone followed by the name.
        Assert.Equal(Texts.NameGone & name, form.StatusOKToolStripMenuItem.Text)
        Assert.Equal(Texts.BruteForce, form.Button4.Text)

        ' One further click on a running name starts a new run.
        StartOwn(name)
        SelectOwn(name)
        ' After the run stopped by itself, a single click starts a new one. This shows the
        ' button's state was reset.
        form.Button4.PerformClick()
        Assert.True(form.Timer1.Enabled)
    End Sub

    ' Add the selected name to Keep Closed
    <Fact>
    Sub Add_selected_adds_the_selected_name_and_nothing_without_a_selection()
        ' An index of -1 clears the selection, so Button6 has nothing to add.
        form.ListBox1.SelectedIndex = -1
        form.Button6.PerformClick()
        Assert.Empty(form.ListBox4.Items)

        Dim name = OwnName("a")
        StartOwn(name)
        SelectOwn(name)
        form.Button6.PerformClick()
        Assert.Equal({name}, form.ListBox4.Items.Cast(Of String))
        Assert.Equal(Texts.KeepClosed & "1)", form.TabPage4.Text)
    End Sub

    ' Keep Closed list: remove the selected entry, clear it
    <Fact>
    Sub Keep_closed_list_removes_the_selected_entry_and_clears()
        ' Three names go through the text box and Button10, in the order 1, 2, 3.
        For Each name In {OwnName("1"), OwnName("2"), OwnName("3")}
            form.TextBox1.Text = name
            form.Button10.PerformClick()
        Next
        form.TabControl1.SelectedTab = form.TabPage4
        form.ListBox4.SelectedItem = OwnName("2")
        ' Removing the middle entry leaves 1 and 3 in their order, and the title shows 2.
        form.Button5.PerformClick()
        Assert.Equal({OwnName("1"), OwnName("3")}, form.ListBox4.Items.Cast(Of String))
        Assert.Equal(Texts.KeepClosed & "2)", form.TabPage4.Text)
        ' Button8 empties the list, and the title goes back to "(0)".
        form.Button8.PerformClick()
        Assert.Empty(form.ListBox4.Items)
        Assert.Equal(Texts.KeepClosed & "0)", form.TabPage4.Text)
    End Sub

    ' Update list
    <Fact>
    Sub Update_list_rebuilds_the_list_and_keeps_the_selection()
        ' The list's first entry is kept. It must still be selected after the rebuild, even though
        ' a new name has been added.
        Dim kept = form.ListBox1.Items(0)
        form.ListBox1.SelectedItem = kept
        Dim name = OwnName("u")
        StartOwn(name)
        form.Button3.PerformClick()
        Assert.Contains(name, form.ListBox1.Items.Cast(Of String))
        Assert.Equal(kept, form.ListBox1.SelectedItem)
    End Sub

    ' Watch processes
    <Fact>
    Sub Timer2_logs_what_starts_and_stops_and_the_CLR_buttons_clear_the_logs()
        Dim name = OwnName("w")
        ' One tick before the process starts lets Timer2 see the list without the name, so the
        ' start counts as a change.
        Assert.True(PumpTicks(form.Timer2, 1)) ' the form watches before the process starts
        Dim watched = StartOwn(name)
        Assert.True(Pump(Function() Logged(name, form.ListBox3)))
        AssertShowsLast(form.ListBox3, form.ToolStripStatusLabel3, form.TabPage2, Texts.Started)
        Assert.True(Pump(Function() form.ListBox1.Items.Contains(name)))

        ' After the kill, the name must be logged in the Stopped list with a time, and the status
        ' and tab must follow it.
        watched.Kill()
        Assert.True(Pump(Function() Logged(name, form.ListBox5)))
        AssertShowsLast(form.ListBox5, form.ToolStripStatusLabel4, form.TabPage3, Texts.Stopped)

        ' Button7 clears the Started log and Button9 the Stopped log, each with its tab selected.
        form.TabControl1.SelectedTab = form.TabPage2
        form.Button7.PerformClick()
        form.TabControl1.SelectedTab = form.TabPage3
        form.Button9.PerformClick()
        Assert.Empty(form.ListBox3.Items)
        Assert.Empty(form.ListBox5.Items)
        Assert.Equal(Texts.Started & "(0)", form.TabPage2.Text)
        Assert.Equal(Texts.Stopped & "(0)", form.TabPage3.Text)

        ' One process starts and another stops between two ticks, so the count stays: each is logged once.
        Dim gone = StartOwn(OwnName("v"))
        ' Waiting until "v" is listed makes sure that its end, below, is a change the form can
        ' see.
        Assert.True(Pump(Function() form.ListBox1.Items.Contains(OwnName("v"))))
        ' With Timer2 off, one process starts and one ends. The next tick then sees as many
        ' processes as before but different names, so logging must compare names, not counts.
        form.Timer2.Enabled = False
        Dim come = StartOwn(name)
        gone.Kill()
        Assert.True(gone.WaitForExit(5000))
        form.Timer2.Enabled = True
        Assert.True(PumpTicks(form.Timer2, 5))
        ' Exactly one line each: a start or stop logged on every tick would give more.
        Assert.Equal(1, form.ListBox3.Items.Cast(Of String).Count(Function(line) line.StartsWith(name & " (")))
        Assert.Equal(1, form.ListBox5.Items.Cast(Of String).Count(Function(line) line.StartsWith(OwnName("v") & " (")))

        ' A process that starts while a tick logs a stop, after the tick has read the list, is logged on the next tick.
        Dim late = OwnName("l"), lateRun As Process = Nothing, startLate As EventHandler = Nothing
        ' A copy of sleep under the late name makes /proc show that name as the process's command.
        File.Copy("/bin/sleep", Path.Combine(folder, late))
        ' The handler removes itself first, so it starts only one process. It then holds the UI
        ' thread up to 5 seconds until /proc shows the name, so the process is surely running
        ' before the tick ends.
        startLate = Sub()
                        RemoveHandler form.ListBox5.SelectedIndexChanged, startLate
                        lateRun = Process.Start(New ProcessStartInfo(Path.Combine(folder, late), "60") With {.UseShellExecute = False})
                        Threading.SpinWait.SpinUntil(Function() File.ReadAllText("/proc/" & lateRun.Id & "/comm").Trim() = late, 5000)
                    End Sub
        form.Timer2.Enabled = False
        come.Kill()
        Assert.True(come.WaitForExit(5000))
        AddHandler form.ListBox5.SelectedIndexChanged, startLate
        form.Timer2.Enabled = True
        ' The late name must be logged within 3 seconds, which takes a later tick.
        Assert.True(Pump(Function() Logged(late, form.ListBox3), 3))
        lateRun.Kill()
    End Sub

    ' Settings > BruteForce Speed; Settings > Refresh Rate
    <Fact>
    Sub Speed_menus_set_their_timer_with_one_item_checked()
        ' Each tuple holds a timer, its menu items, and the interval in ms each item sets, all in
        ' the same order.
        Dim groups = {
            (form.Timer1, {form.HIGHToolStripMenuItem, form.MEDIUMToolStripMenuItem, form.LOWToolStripMenuItem}, {10, 100, 1000}),
            (form.Timer2, {form.ULTRA1msToolStripMenuItem, form.HIGHToolStripMenuItem1, form.NORMALToolStripMenuItem, form.LOWToolStripMenuItem1}, {1, 10, 100, 1000})}
        For Each group In groups
            ' The clicks go from the last item to the first, so within the loop each click changes
            ' both the interval and the checked item.
            For i = group.Item2.Length - 1 To 0 Step -1
                group.Item2(i).PerformClick()
                Assert.Equal(group.Item3(i), group.Item1.Interval)
                ' Exactly one item is checked, and it is the one just clicked.
                Assert.Equal({group.Item2(i)}, group.Item2.Where(Function(item) item.Checked))
            Next
        Next
    End Sub

    ' Settings > Always on top
    <Fact>
    Sub Always_on_top_toggles_and_while_on_brings_a_minimised_window_back()
        ' The first click turns the option off, so the form is on top when first shown.
        form.AlwaysOnTopToolStripMenuItem.PerformClick()
        Assert.False(form.TopMost Or form.AlwaysOnTopToolStripMenuItem.Checked)
        form.AlwaysOnTopToolStripMenuItem.PerformClick()
        Assert.True(form.TopMost And form.AlwaysOnTopToolStripMenuItem.Checked)
        ' The form is minimised while on top, and one Timer2 tick must bring it back to Normal.
        form.WindowState = FormWindowState.Minimized
        Assert.True(PumpTicks(form.Timer2, 1))
        Assert.Equal(FormWindowState.Normal, form.WindowState)
    End Sub

    ' Settings > Show in Taskbar
    <Fact>
    Sub Show_in_taskbar_toggles()
        form.ShowInTaskbarToolStripMenuItem.PerformClick()
        Assert.False(form.ShowInTaskbar Or form.ShowInTaskbarToolStripMenuItem.Checked)
        form.ShowInTaskbarToolStripMenuItem.PerformClick()
        Assert.True(form.ShowInTaskbar And form.ShowInTaskbarToolStripMenuItem.Checked)
        ' One Timer2 tick after both toggles; the form must not have been disposed.
        Assert.True(PumpTicks(form.Timer2, 1)) ' the window stays open
        Assert.False(form.IsDisposed)
    End Sub

    ' About > the website item and Donate
    <Fact>
    Sub About_items_hand_their_URL_to_explorer()
        Dim asked = Path.Combine(folder, "asked")
        ' This fake explorer.exe appends its arguments to the asked file, one line per call.
        WriteScript("explorer.exe", "echo ""$*"" >> " & asked)
        Dim searchPath = Environment.GetEnvironmentVariable("PATH")
        ' The test folder goes first on the search path, so the fake is found before any other
        ' explorer.exe.
        Environment.SetEnvironmentVariable("PATH", folder & ":" & searchPath)
        Try
            form.HttpswwwtalbetorsoftwarenlToolStripMenuItem.PerformClick()
            ' Exact equality means exactly one call, with exactly the website text as its
            ' argument.
            Assert.True(Pump(Function() File.Exists(asked) AndAlso File.ReadAllText(asked) = Texts.Website & vbLf))
            form.DonateToolStripMenuItem.PerformClick()
            ' The Donate text must be added as a second line after the website line.
            Assert.True(Pump(Function() File.ReadAllText(asked) = Texts.Website & vbLf & Texts.Donate & vbLf))
        Finally
            ' The old PATH is restored and the log deleted even when an assert fails, so later
            ' tests and runs start without them.
            Environment.SetEnvironmentVariable("PATH", searchPath)
            File.Delete(asked)
        End Try
    End Sub

    ' Menu > Exit
    <Fact>
    Sub Exit_ends_the_program()
        ' LocalPath turns the assembly's CodeBase URI into a file path. Mono then runs the test
        ' assembly itself as a program, which shows Form1 and clicks Exit.
        Dim testProgram = New Uri(GetType(Jobs).Assembly.CodeBase).LocalPath ' not the runner's shadow copy
        Dim child = Process.Start(New ProcessStartInfo("mono", """" & testProgram & """") With {.UseShellExecute = False})
        ' A child still running after 30 s is killed so it does not outlive the test. Only an exit
        ' with code 0 passes.
        Dim ended = child.WaitForExit(30000)
        If Not ended Then child.Kill()
        Assert.True(ended)
        Assert.Equal(0, child.ExitCode)
    End Sub

    ' CPU load
    <Fact>
    Sub CPU_load_bar_shows_half_the_load()
        ' The spinner keeps one thread busy for 4 seconds, so the load read is above zero.
        Dim spinUntil = DateTime.Now.AddSeconds(4)
        Dim spinner As New Threading.Thread(Sub()
                                                 While DateTime.Now < spinUntil
                                                 End While
                                             End Sub)
        spinner.Start()
        ' Resetting the width to 0 means any positive width was set after this point.
        form.Label5.Width = 0
        Control.CheckForIllegalCrossThreadCalls = True ' the worker sets the bar on the UI thread, or it throws
        Try
            Assert.True(Pump(Function() form.Label5.Width > 0, 3))
            ' The bar shows half the load, so 100% load gives a width of 50; any load above zero
            ' gives 1 to 50.
            Assert.InRange(form.Label5.Width, 1, 50)
            ' A condition that is never true just runs the loop for one more second. The result is
            ' ignored.
            Pump(Function() False, 1)
            Assert.True(form.BackgroundWorker1.IsBusy) ' and goes on
        Finally
            Control.CheckForIllegalCrossThreadCalls = False
        End Try
    End Sub

    ' Stop picture
    <Fact>
    Sub Stop_picture_alternates_q1_and_q3_on_hover_and_shows_q2_on_leave()
        ' Mouse enter shows q1 at once. The aniButSTOP timer then swaps in q3 and back to q1, each
        ' within 2 seconds.
        Raise(form.PictureBox1, "OnMouseEnter")
        Assert.Same(form.q1.BackgroundImage, form.PictureBox1.BackgroundImage)
        Assert.True(Pump(Function() form.PictureBox1.BackgroundImage Is form.q3.BackgroundImage, 2))
        Assert.True(Pump(Function() form.PictureBox1.BackgroundImage Is form.q1.BackgroundImage, 2))
        ' Mouse leave shows q2 and stops the timer.
        Raise(form.PictureBox1, "OnMouseLeave")
        Assert.Same(form.q2.BackgroundImage, form.PictureBox1.BackgroundImage)
        Assert.False(form.aniButSTOP.Enabled)
    End Sub

    ' Status
    <Fact>
    Sub Status_goes_back_to_OK_in_green()
        ' Button1 with a name that has no process changes the status to not found. Red is set
        ' afterwards so the reset must also restore the colour.
        form.TextBox1.Text = OwnName("n")
        form.Button1.PerformClick()
        form.StatusOKToolStripMenuItem.BackColor = Color.Red
        ' The status must return to the OK text within 7 seconds.
        Assert.True(Pump(Function() form.StatusOKToolStripMenuItem.Text = Texts.StatusOK, 7))
        Assert.Equal(Color.PaleGreen, form.StatusOKToolStripMenuItem.BackColor)
    End Sub

    ' What the jobs rest on: each harmless mistake that the code checks for does nothing.
    <Fact>
    Sub Empty_name_box_and_no_selection_do_nothing()
        form.TextBox1.Text = ""
        form.ListBox1.SelectedIndex = -1
        Dim status = form.StatusOKToolStripMenuItem.Text, started = form.ListBox3.Items.Count
        ' With an empty text box and no selection, these five buttons are each clicked once.
        For Each button In {form.Button1, form.Button11, form.Button10, form.Button2, form.Button4}
            button.PerformClick()
        Next
        Assert.Equal(status, form.StatusOKToolStripMenuItem.Text)
        Assert.Equal(started, form.ListBox3.Items.Count)
        Assert.Empty(form.ListBox4.Items)
        ' Timer1 is still off and the button text unchanged, so Button4 started no run.
        Assert.False(form.Timer1.Enabled)
        Assert.Equal(Texts.BruteForce, form.Button4.Text)

        ' With one entry listed and none selected, Button5 must leave the entry in place.
        form.TextBox1.Text = OwnName("r")
        form.Button10.PerformClick()
        form.TabControl1.SelectedTab = form.TabPage4
        form.Button5.PerformClick()
        Assert.Single(form.ListBox4.Items)
    End Sub

    ' Processes that end while the form walks the process list are passed over.
    <Fact>
    Sub Processes_ending_during_the_list_walks_leave_the_program_running()
        ' The bash loop starts /bin/true again and again, so short-lived processes end while the
        ' form walks the list.
        Dim churn = Process.Start(New ProcessStartInfo("bash", "-c 'while :; do /bin/true; done'") With {.UseShellExecute = False})
        Try
            Dim name = OwnName("c")
            StartOwn(name)
            ' Twenty rebuilds, each followed by five Timer2 ticks, give many chances to meet a
            ' process that has just ended.
            For i = 1 To 20
                form.Button3.PerformClick()
                Assert.True(PumpTicks(form.Timer2, 5))
            Next
            ' The test's own process is still listed, so neither the rebuilds nor the ticks
            ' stopped the program.
            Assert.Contains(name, form.ListBox1.Items.Cast(Of String))
        Finally
            churn.Kill()
        End Try
    End Sub
End Class
