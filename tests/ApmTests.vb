''' <summary>
''' Tests the form's automatic process management features by clicking its controls directly. Each
''' test gets a fresh form from Start and a sleeping pmchild process, and pmchild is already added
''' to the black list through the add panel. Start stops every timer, so the tests run scans and
''' notice queues by calling Tick on a timer, and they raise tray icon events with Raise. Message
''' boxes are answered by Answer's timer, and Boxes counts those shown since the last Answer call.
''' </summary>
<TestFixture>
Public Class ApmTests
    Private f As Form1
    Private p As Process

    <SetUp>
    Public Sub Open()
        p = Child()
        f = Start()
        f.Tab1.SelectedIndex = 5
        f.addblack1.PerformClick()
        f.addprcsname1.Text = "pmchild"
        f.adddone1.PerformClick()
        ' Answer resets Boxes and keeps replying Ok, so tests count only the boxes raised after
        ' setup.
        Answer(MsgBoxResult.Ok)
    End Sub

    <TearDown>
    Public Sub Close()
        f.Close()
        ' Some tests end p themselves, so Kill runs only when the test left it running.
        If Not p.HasExited Then p.Kill()
    End Sub

    <Test>
    Public Sub PerformNowEndsBlackProcess()
        f.option102.PerformClick()
        ' A fresh form has option102 checked, so this click clears it and leaves neither option102
        ' nor option103 set, and the menu command then ends the process at once.
        Assert.IsFalse(f.option102.Checked Or f.option103.Checked)
        f.PerformAutomaticProcessManagementToolStripMenuItem.PerformClick()
        Assert.IsTrue(p.WaitForExit(5000))
    End Sub

    <Test>
    Public Sub NotifyModeQueuesNoticesInsteadOfEnding()
        Assert.IsTrue(f.option102.Checked And f.option104.Checked)
        f.PerformAutomaticProcessManagementToolStripMenuItem.PerformClick()
        ' A 300 ms wait that times out shows the process was left running.
        Assert.IsFalse(p.WaitForExit(300))
        ' Column 2 of each logs1 row holds an action tag, and the run queues APMBL and then APMEX.
        Assert.AreEqual({"APMBL", "APMEX"}, f.logs1.Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems(2).Text).ToArray())
        ' Timer6 shows the first queued notice and stores its tag in Icon1.Tag, which the balloon
        ' click then acts on.
        Tick(f.Timer6)
        Assert.AreEqual("APMBL", f.Icon1.Tag, "the first notice is shown with its action")
        Raise(f.Icon1, "BalloonTipClicked")
        Assert.IsTrue(p.WaitForExit(5000), "clicking it cleans the black list")
    End Sub

    <Test>
    Public Sub ContinuousApmSparesExcludedAndEndsIncluded()
        ' This second child is killed in Finally, so a failed assertion leaves no stray process.
        Dim q = Child("pmvictim")
        Try
            ' Every running name except pmvictim goes into apmlist1, including pmchild and the
            ' test host, so the scan may end only pmvictim.
            For Each name In Process.GetProcesses().Select(Function(x) x.ProcessName).Distinct()
                If name <> "pmvictim" Then f.apmlist1.Items.Add(name)
            Next
            f.apmlist2.Items.Add("pmvictim")
            ' Start stopped every timer, so option100 is toggled off and back on to let its
            ' handler enable Timer10 again.
            f.option100.PerformClick() : f.option100.PerformClick()
            Assert.IsTrue(f.Timer10.Enabled)
            Tick(f.Timer10) : Tick(f.Timer10) : Tick(f.Timer10)
            Assert.IsTrue(q.WaitForExit(5000), "the inclusion list ends it at once")
            Assert.IsFalse(p.HasExited, "the exclusion list spares it")
            ' A third click switches continuous mode off, which must stop Timer10.
            f.option100.PerformClick()
            Assert.IsFalse(f.Timer10.Enabled)
        Finally
            If Not q.HasExited Then q.Kill()
        End Try
    End Sub

    <Test>
    Public Sub HighCpuPausesScanUntilTargetCalms()
        ' A copy of sh gives the busy loop a process name that no other process has.
        If Not IO.File.Exists("/tmp/pmbusy") Then IO.File.Copy("/bin/sh", "/tmp/pmbusy")
        ' Started through sh, since Mono reads no CPU time for a child of its own.
        Process.Start("/bin/sh", "-c ""/tmp/pmbusy -c 'while :; do :; done' & sleep 0.5""").WaitForExit()
        ' Single fails at once if the loop did not start or if an older pmbusy is still running.
        Dim q = Process.GetProcessesByName("pmbusy").Single()
        Try
            For Each name In Process.GetProcesses().Select(Function(x) x.ProcessName).Distinct()
                If name <> "pmbusy" Then f.apmlist1.Items.Add(name)
            Next
            f.option102.PerformClick()
            f.option107.Checked = True
            ' Two ticks, a 1.5 s gap in which the loop keeps spinning, and then a third tick let
            ' the scan measure CPU time over a real interval.
            Tick(f.Timer10) : Tick(f.Timer10)
            Threading.Thread.Sleep(1500)
            Tick(f.Timer10)
            Assert.IsNotNull(f.Timer10.Tag, "a process using a whole core pauses the scan")
            ' A non-null Timer10.Tag marks a paused scan, and the very next tick must clear it.
            Tick(f.Timer10)
            Assert.IsNull(f.Timer10.Tag, "a short burst ends the pause")
            Tick(f.Timer10)
            Assert.AreEqual("Continuous APM is Enabled", f.apmcondition1.Text)
        Finally
            q.Kill()
        End Try
    End Sub

    <Test>
    Public Sub ConfirmAnsweredNoKeepsContinuousApm()
        f.option105.PerformClick()
        Assert.IsTrue(f.option100.Checked And f.option102.Checked)
        ' Answering No resets Boxes, so the expected 2 counts only the boxes raised by the menu
        ' command.
        Answer(MsgBoxResult.No)
        f.PerformAutomaticProcessManagementToolStripMenuItem.PerformClick()
        Assert.AreEqual(2, Boxes)
        Assert.IsTrue(f.Timer10.Enabled)
        Assert.IsFalse(p.HasExited)
    End Sub

    <Test>
    Public Sub ListAddRemoveClearAndEmptyRefusal()
        f.apmlist3.Text = ""
        f.apmlistadd3.PerformClick()
        ' Pump lets the answerer timer run before Boxes is read.
        Pump(500)
        Assert.AreEqual(1, Boxes)
        For Each name In {"one", "two", "three"}
            f.apmlist3.Text = name
            f.apmlistadd3.PerformClick()
        Next
        ' Index 1 is "two", so removing it leaves "one" and "three" in order.
        f.apmlist3.SelectedIndex = 1
        f.apmlistremove3.PerformClick()
        Assert.AreEqual({"one", "three"}, f.apmlist3.Items.Cast(Of Object).ToArray())
        f.apmlistclear3.PerformClick()
        Assert.AreEqual(0, f.apmlist3.Items.Count)
        f.Tab1.SelectedIndex = 1
        ' Row finds p by its PID in column 1 of prcs1, and MenuItem30 then copies that process's
        ' name into apmlist2.
        Choose(f.prcs1, Row(f.prcs1, p))
        f.MenuItem30.PerformClick()
        Assert.AreEqual("pmchild", f.apmlist2.Items(0))
    End Sub

    <Test>
    Public Sub SwitchesStayOppositeAndExclusive()
        f.option100.PerformClick()
        f.disableapm1.PerformClick()
        Assert.IsFalse(f.option10.Checked)
        Assert.IsFalse(f.option100.Enabled)
        Assert.AreEqual("APM is Disabled", f.apmcondition1.Text)
        f.option10.PerformClick()
        Assert.IsFalse(f.disableapm1.Checked)
        Assert.IsTrue(f.option100.Enabled)
        Assert.IsFalse(f.Timer10.Enabled, "continuous APM stays off as option100 says")
        f.option105.PerformClick()
        Assert.IsTrue(f.option105.Checked And Not f.option104.Checked)
        f.option104.PerformClick()
        Assert.IsTrue(f.option104.Checked And Not f.option105.Checked)
        f.option106.PerformClick()
        Assert.IsTrue(f.option1060.Enabled)
    End Sub

    <Test>
    Public Sub QueuedNoticesShowOnceInOrder()
        For Each n In {"A", "B", "C"}
            f.logs1.Items.Add(n).SubItems.AddRange({"notice " & n, "tag" & n})
        Next
        Dim shown = 0, tags As New List(Of Object)
        AddHandler f.Icon1.BalloonTipShown, Sub() shown += 1
        Tick(f.Timer6) : tags.Add(f.Icon1.Tag)
        Tick(f.Timer1) : tags.Add(f.Icon1.Tag)
        Raise(f.Icon1, "BalloonTipClosed") : tags.Add(f.Icon1.Tag)
        Tick(f.Timer1) : tags.Add(f.Icon1.Tag)
        ' Timer6 shows A, a Timer1 tick moves on to B, closing the balloon moves on to C, and a
        ' Timer1 tick on the empty queue sets Tag to an empty string.
        Assert.AreEqual({"tagA", "tagB", "tagC", ""}, tags.ToArray())
        ' Three shown events for three notices prove that no notice is shown twice.
        Assert.AreEqual(3, shown)
    End Sub

    <Test>
    Public Sub BalloonClickEndsTaggedProcess()
        f.apmlist1.Items.Add("pmchild")
        ' A tag of (%) followed by p's PID makes the click end p and drop its name from apmlist1.
        f.Icon1.Tag = "(%)" & p.Id
        Raise(f.Icon1, "BalloonTipClicked")
        Assert.IsTrue(p.WaitForExit(5000))
        Assert.AreEqual(0, f.apmlist1.Items.Count, "(%) drops the name from the exclusion list")
        Assert.AreEqual("", f.Icon1.Tag)
        ' Index 3 of balloontimeout1 sets Timer1 to a 5000 ms interval.
        f.balloontimeout1.SelectedIndex = 3
        Assert.AreEqual(5000, f.Timer1.Interval)
    End Sub
End Class
