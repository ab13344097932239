''' <summary>
''' Checks window behaviour: settings surviving a restart, opacity input, tray minimizing with timer
''' pauses, tooltips, taskbar, dragging and the startup folder copy. Each test opens a fresh form
''' from Start, and the restart test replaces it with one started with keep.
''' </summary>
<TestFixture>
Public Class WindowTests
    Private f As Form1

    <SetUp>
    Public Sub Open()
        f = Start()
    End Sub

    <TearDown>
    Public Sub Close()
        f.Close()
    End Sub

    <Test>
    Public Sub SettingsAreKeptAcrossStarts()
        ' One item of each kind is set up here (a blacklist entry, a task, an apmlist2 item,
        ' option106 and opacity), and after the restart each must be read back.
        f.Tab1.SelectedIndex = 5
        f.addblack1.PerformClick()
        f.addprcsname1.Text = "blackone"
        f.adddone1.PerformClick()
        f.optlock1.Checked = True
        f.Tab1.SelectedIndex = 3
        f.taskdomain1.Text = "Logoff User"
        f.addtask1.PerformClick()
        f.apmlist2.Items.Add("included")
        f.option106.PerformClick()
        ' Typing 0.8 must set Opacity at once, compared within 0.01.
        f.combooption8.Text = "0.8"
        Assert.AreEqual(0.8, f.Opacity, 0.01)
        f.Close()
        f = Start(keep:=True)
        Assert.AreEqual("blackone", f.Blacklist1.Items(0).Text)
        Assert.IsTrue(f.optlock1.Checked)
        Assert.AreEqual("Logoff User", f.Tasklist1.Items(0).Text)
        Assert.AreEqual({"included"}, f.apmlist2.Items.Cast(Of Object).ToArray())
        ' After reloading, "included" must sit only in apmlist2 and not also in apmlist1.
        Assert.IsFalse(f.apmlist1.Items.Contains("included"))
        Assert.IsTrue(f.option106.Checked)
        Assert.AreEqual("0.8", f.combooption8.Text)
        Assert.AreEqual(0.8, f.Opacity, 0.01)
        Assert.AreEqual(0, Boxes)
        ' Show In Taskbar and minimizing re-create the window; the lists are not loaded again.
        f.option5.PerformClick()
        f.minbtn1.PerformClick()
        ' Still one entry, so re-creating the window must not duplicate list contents.
        Assert.AreEqual(1, f.Blacklist1.Items.Count)
        Assert.IsTrue(f.option5.Checked And f.ShowInTaskbar)
    End Sub

    <Test>
    Public Sub OpacityRefusesText()
        ' Text that is not a number must raise one box and leave Opacity at 1.0.
        f.combooption8.Text = "dim"
        Pump(500)
        Assert.AreEqual(1, Boxes)
        Assert.AreEqual(1.0, f.Opacity)
    End Sub

    <Test>
    Public Sub MinimizeToTrayAndRestore()
        ' option6 is on by default, so minbtn1 hides the form instead of minimizing it.
        Assert.IsTrue(f.option6.Checked)
        ' Timer2 is switched on first so that minimizing can be shown to stop it.
        f.Timer2.Enabled = True
        f.minbtn1.PerformClick()
        Assert.IsFalse(f.Visible)
        ' Hiding must stop all five timers, and restoring from the tray menu or a double click on
        ' Icon1 must start them again.
        Assert.IsFalse(f.Timer2.Enabled Or f.Timer3.Enabled Or f.Timer4.Enabled Or f.Timer8.Enabled Or f.Timer9.Enabled)
        f.ToolStripMenuItem1.PerformClick()
        Assert.IsTrue(f.Visible)
        Assert.IsTrue(f.Timer2.Enabled And f.Timer3.Enabled And f.Timer4.Enabled And f.Timer8.Enabled And f.Timer9.Enabled)
        f.minbtn1.PerformClick()
        Raise(f.Icon1, "MouseDoubleClick", New MouseEventArgs(MouseButtons.Left, 2, 0, 0, 0))
        Assert.IsTrue(f.Visible And f.Timer2.Enabled)
        f.exitbtn1.PerformClick()
        Assert.IsFalse(f.Visible, "exit minimizes when option9 is set")
    End Sub

    <Test>
    Public Sub WindowChromeAndSettingsMenu()
        f.settingsbtn1.PerformClick()
        Assert.IsTrue(f.settings1.Visible)
        f.settings1.Close()
        ' Tooltips stay inactive until option1 is clicked.
        Assert.IsFalse(f.ToolTip2.Active)
        f.option1.PerformClick()
        Assert.IsTrue(f.ToolTip2.Active)
        f.option5.PerformClick()
        Assert.IsTrue(f.ShowInTaskbar)
        Dim before = f.Location
        Raise(f.movebtn1, "MouseDown", New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))
        ' The real cursor is moved 200 by 150 away from the old location between MouseDown and
        ' MouseMove, so the drag must follow the cursor position rather than the event's
        ' coordinates.
        Cursor.Position = New Drawing.Point(before.X + 200, before.Y + 150)
        Raise(f.movebtn1, "MouseMove", New MouseEventArgs(MouseButtons.Left, 0, 5, 5, 0))
        Raise(f.movebtn1, "MouseUp", New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))
        Assert.AreNotEqual(before, f.Location)
    End Sub

    <Test>
    Public Sub IntegrateThenDisintegrate()
        ' The copy's path is the Startup folder plus this process's name lowercased with ".exe".
        Dim copy = Environment.GetFolderPath(Environment.SpecialFolder.Startup) & "\" & (Process.GetCurrentProcess.ProcessName & ".exe").ToLower
        f.Tab1.SelectedIndex = 4
        Assert.AreEqual("Integrate", f.startupintg1.Text)
        ' Integrate must create the copy and turn the button to Disintegrate; clicking again
        ' removes it and turns it back.
        f.startupintg1.PerformClick()
        Assert.IsTrue(IO.File.Exists(copy))
        Assert.AreEqual("Disintegrate", f.startupintg1.Text)
        f.startupintg1.PerformClick()
        Assert.IsFalse(IO.File.Exists(copy))
        Assert.AreEqual("Integrate", f.startupintg1.Text)
    End Sub
End Class
