''' <summary>
''' Drives the processes and applications pages of Form1 against real child processes. Each test
''' gets a fresh form from Start with tab 1 selected and one child in p, and teardown closes the
''' form. Timers are fired by hand with Tick instead of waiting for them, so tests loop on Timer4
''' until a row appears or vanishes. Rows are looked up per process through Row before they are
''' chosen. Several tests end p themselves, so teardown kills it only if it still runs.
''' </summary>
<TestFixture>
Public Class ProcessesTests
    Private f As Form1
    Private p As Process

    <SetUp>
    Public Sub Open()
        ' The child is started before the form, so the first listing can already hold its row and
        ' tests can choose it without ticking Timer4.
        p = Child()
        f = Start()
        f.Tab1.SelectedIndex = 1
    End Sub

    <TearDown>
    Public Sub Close()
        f.Close()
        ' Skipped for tests that have already ended p, so teardown only kills a child that is
        ' still running.
        If Not p.HasExited Then p.Kill()
    End Sub

    <Test>
    Public Sub RefreshAddsNewProcessAndDropsEndedOne()
        Dim q = Child()
        ' Up to 50 Timer4 ticks are allowed for the row to appear; the loop stops early, and the
        ' assert below reports the failure if it never shows.
        For i = 1 To 50
            Tick(f.Timer4)
            If Row(f.prcs1, q) IsNot Nothing Then Exit For
        Next
        Assert.IsNotNull(Row(f.prcs1, q), "a new process gets a row")
        ' Waiting for the exit before ticking again means the vanish check cannot run while q is
        ' still alive.
        q.Kill() : q.WaitForExit()
        For i = 1 To 50
            Tick(f.Timer4)
            If Row(f.prcs1, q) Is Nothing Then Exit For
        Next
        Assert.IsNull(Row(f.prcs1, q), "an ended process loses its row")
        f.Tab1.SelectedIndex = 1
        Tick(f.Timer2)
        ' The count label must equal the exact number of prcs1 rows after Timer2 fires, and the
        ' memory label must end in " MB".
        Assert.AreEqual(f.prcs1.Items.Count.ToString, f.prcscount1.Text)
        StringAssert.EndsWith(" MB", f.ramusg1.Text)
    End Sub

    <Test>
    Public Sub EndProcessFromMenu()
        Choose(f.prcs1, Row(f.prcs1, p))
        f.MenuItem7.PerformClick()
        ' WaitForExit with a 5000 ms limit returns False if the child survives, so a failed end
        ' fails the assert instead of hanging.
        Assert.IsTrue(p.WaitForExit(5000))
    End Sub

    <Test>
    Public Sub DeleteKeyEndsProcess()
        Choose(f.prcs1, Row(f.prcs1, p))
        Raise(f.prcs1, "KeyDown", New KeyEventArgs(Keys.Delete))
        Assert.IsTrue(p.WaitForExit(5000))
    End Sub

    <Test>
    Public Sub EndWithoutSelectionShowsError()
        ' With no row selected, ending must raise exactly one message box and leave p running;
        ' Pump(500) gives the box time to be counted.
        f.prcs1.SelectedItems.Clear()
        f.MenuItem7.PerformClick()
        Pump(500)
        Assert.AreEqual(1, Boxes)
        Assert.IsFalse(p.HasExited)
    End Sub

    <Test>
    Public Sub OpenLocationReachesExplorer()
        Dim log = StubLog()
        f.prcs1.SelectedItems.Clear()
        f.MenuItem9.PerformClick()
        Pump(1000)
        ' With no row chosen the StubLog file must stay empty; with p chosen it must hold an
        ' explorer call on the folder of p's executable followed by "/".
        Assert.AreEqual("", IO.File.ReadAllText(log), "no row, nothing opened")
        Choose(f.prcs1, Row(f.prcs1, p))
        f.MenuItem9.PerformClick()
        Pump(1000)
        StringAssert.Contains("explorer " & IO.Path.GetDirectoryName(p.MainModule.FileName) & "/", IO.File.ReadAllText(log))
    End Sub

    <Test>
    Public Sub DetailsShowProcessAndSetPriority()
        Choose(f.prcs1, Row(f.prcs1, p))
        f.MenuItem11.PerformClick()
        ' Details switch to tab 2 and fill tree1 with the name in the first child node and the ID
        ' in the second.
        Assert.AreEqual(2, f.Tab1.SelectedIndex)
        Assert.AreEqual("Process ID : " & p.Id, f.tree1.Nodes(0).Nodes(1).Text)
        Assert.AreEqual("Process Name : pmchild", f.tree1.Nodes(0).Nodes(0).Text)
        Assert.AreNotEqual(0, f.List1.Items.Count, "modules listed")
        ' Index 1 of ComboBox2 must set BelowNormal; Refresh discards p's cached information
        ' before PriorityClass is read back.
        f.ComboBox2.SelectedIndex = 1
        p.Refresh()
        Assert.AreEqual(ProcessPriorityClass.BelowNormal, p.PriorityClass)
        Dim log = StubLog()
        f.exe1.PerformClick()
        Pump(1000)
        StringAssert.Contains("explorer " & IO.Path.GetDirectoryName(p.MainModule.FileName) & "/", IO.File.ReadAllText(log))
        f.List1.SelectedItems.Clear()
        ' The OK answer is set before MenuItem18 runs with List1 cleared, which is the first of
        ' the two boxes counted below.
        Answer(MsgBoxResult.Ok)
        f.MenuItem18.PerformClick()
        f.kill1.PerformClick()
        Assert.IsTrue(p.WaitForExit(5000))
        ' Clicking kill1 again after p has exited gives the second box.
        f.kill1.PerformClick()
        Pump(500)
        Assert.AreEqual(2, Boxes, "no module chosen, and the process already gone: one box each")
        Tick(f.Timer3)
        Assert.IsFalse(f.kill1.Enabled, "the exited mark disables the actions")
        f.cpuhisclose1.PerformClick()
        Assert.IsFalse(f.tree1.Enabled)
    End Sub

    <Test>
    Public Sub DetailsShowTheChosenOfTwoSameNamedProcesses()
        Dim q = Child()
        Try
            f.Button5.PerformClick()
            ' Picks whichever of p and q is not last in GetProcessesByName, so the test cannot
            ' pass just because the form takes the last process with that name.
            Dim chosen = If(Process.GetProcessesByName("pmchild").Last().Id = p.Id, q, p)
            Choose(f.prcs1, Row(f.prcs1, chosen))
            f.MenuItem11.PerformClick()
            Assert.AreEqual("Process ID : " & chosen.Id, f.tree1.Nodes(0).Nodes(1).Text)
            ' After a Timer3 tick the tree must still show the chosen ID, not the other process
            ' with the same name.
            Tick(f.Timer3)
            Assert.AreEqual("Process ID : " & chosen.Id, f.tree1.Nodes(0).Nodes(1).Text)
            Dim self = Process.GetCurrentProcess()
            ' The tags are seeded with this test process's ID and a CPU time 2000 ms below its
            ' current total, so the first Timer11 tick sees a gap of at least 2000 ms.
            f.ComboBox1.Tag = self.Id
            f.Timer11.Tag = CLng(self.TotalProcessorTime.TotalMilliseconds) - 2000
            Tick(f.Timer11)
            Assert.AreEqual(1, f.cpuhis1.Items.Count, "over one core the history still grows")
        Finally
            ' Kills q even if an assert fails; p is left to teardown.
            q.Kill()
        End Try
    End Sub

    <Test>
    Public Sub ApplicationsListEndAndGoToProcess()
        f.Tab1.SelectedIndex = 0
        Tick(f.Timer2)
        Dim app = Row(f.app1, p, 3)
        Assert.IsNotNull(app, "Timer2 keeps the application rows")
        Choose(f.app1, app)
        ' MenuItem4 must jump to tab 1 with the pmchild row selected; after going back to tab 0,
        ' MenuItem2 ends the application.
        f.MenuItem4.PerformClick()
        Assert.AreEqual(1, f.Tab1.SelectedIndex)
        Assert.AreEqual("pmchild", f.prcs1.SelectedItems(0).Text)
        f.Tab1.SelectedIndex = 0
        Choose(f.app1, app)
        f.MenuItem2.PerformClick()
        Assert.IsTrue(p.WaitForExit(5000))
    End Sub

    <Test>
    Public Sub EndedApplicationsLeaveApplicationsPage()
        Dim q = Child(), r = Child()
        For i = 1 To 50
            Tick(f.Timer4)
            ' And evaluates both lookups on every tick, and the loop exits only once both rows
            ' exist.
            If Row(f.prcs1, q) IsNot Nothing And Row(f.prcs1, r) IsNot Nothing Then Exit For
        Next
        f.Tab1.SelectedIndex = 0
        Tick(f.Timer2)
        Assert.IsNotNull(Row(f.app1, q, 3))
        Assert.IsNotNull(Row(f.app1, r, 3))
        ' Timer4 on another page drops q; Timer2 on the Applications page drops r.
        f.Tab1.SelectedIndex = 3
        q.Kill() : q.WaitForExit()
        ' Five ticks are enough because each process has already exited before its timer is fired.
        For i = 1 To 5 : Tick(f.Timer4) : Next
        Assert.IsNull(Row(f.app1, q, 3))
        f.Tab1.SelectedIndex = 0
        r.Kill() : r.WaitForExit()
        For i = 1 To 5 : Tick(f.Timer2) : Next
        Assert.IsNull(Row(f.app1, r, 3))
        Assert.IsNotNull(Row(f.app1, p, 3), "a live application keeps its row")
    End Sub
End Class
