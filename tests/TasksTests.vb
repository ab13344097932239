''' <summary>
''' Drives the Tasks page through taskdomain1, timedomain and addtask1, then fires Timer7 by hand to
''' run due tasks. Add fills the fields and returns the last Tasklist1 row, and tests then edit that
''' row's columns directly to change its time or state. Each test opens a fresh form on tab 3, and
''' the persistence test reopens it with keep.
''' </summary>
<TestFixture>
Public Class TasksTests
    Private f As Form1

    <SetUp>
    Public Sub Open()
        f = Start()
        f.Tab1.SelectedIndex = 3
    End Sub

    <TearDown>
    Public Sub Close()
        f.Close()
    End Sub

    ''' <summary>
    ''' The process name is typed only when its box is enabled, and minutes defaults to -1, so the
    ''' task is already due unless told otherwise.
    ''' </summary>
    Private Function Add(task As String, Optional process As String = "pmchild", Optional minutes As Integer = -1) As ListViewItem
        f.taskdomain1.Text = task
        If f.addprcsname2.Enabled Then f.addprcsname2.Text = process
        f.timedomain.Value = Now.AddMinutes(minutes)
        f.addtask1.PerformClick()
        ' Returns the last row, which relies on addtask1 appending the new task at the end.
        Return f.Tasklist1.Items(f.Tasklist1.Items.Count - 1)
    End Function

    <Test>
    Public Sub AddRefuseRemoveClearAndToggle()
        ' Clicking add before a task type is chosen must raise one box and add nothing.
        f.addtask1.PerformClick()
        Pump(500)
        Assert.AreEqual(1, Boxes, "no type is refused")
        ' Entry 2 of taskdomain1 is a divider, so the selection must snap back to 0.
        f.taskdomain1.SelectedIndex = 2
        Assert.AreEqual(0, f.taskdomain1.SelectedIndex, "a divider is refused")
        Dim item = Add("Shutdown System")
        ' A Shutdown task shows "-" in columns 2 and 3, and rem2 stays off until a row is chosen.
        Assert.AreEqual({"Shutdown System", "-", "-", "Enabled"}, {item.Text, item.SubItems(2).Text, item.SubItems(3).Text, item.SubItems(4).Text})
        Assert.IsFalse(f.rem2.Enabled)
        Add("End Process")
        Choose(f.Tasklist1, item)
        Assert.IsTrue(f.endis2.Enabled)
        f.endis2.PerformClick()
        Assert.AreEqual("Disabled", item.SubItems(4).Text)
        f.rem2.PerformClick()
        Assert.AreEqual(1, f.Tasklist1.Items.Count)
        f.clear2.PerformClick()
        Assert.AreEqual(0, f.Tasklist1.Items.Count)
    End Sub

    <Test>
    Public Sub DueTaskEndsProcessOnceAndDisabledOneWaits()
        Dim p = Child(), q = Child()
        Try
            ' The first task is disabled by writing its state column directly, so Timer7 must skip
            ' it.
            Add("End Process").SubItems(4).Text = "Disabled"
            Tick(f.Timer7)
            Assert.IsFalse(p.WaitForExit(300), "a disabled task waits")
            Dim item = Add("End Process", minutes:=1)
            Tick(f.Timer7)
            Assert.IsFalse(p.WaitForExit(300), "a task not yet due waits")
            ' Writing column 1 in yyyy-MM-dd HH:mm one minute back makes the task due on the next
            ' tick.
            item.SubItems(1).Text = Now.AddMinutes(-1).ToString("yyyy-MM-dd HH:mm")
            Tick(f.Timer7)
            ' Both p and q are named pmchild, so one due End Process task must end both, and And
            ' waits on each of them.
            Assert.IsTrue(p.WaitForExit(5000) And q.WaitForExit(5000))
            Assert.AreEqual("Done", item.SubItems(4).Text)
        Finally
            If Not p.HasExited Then p.Kill()
            If Not q.HasExited Then q.Kill()
        End Try
    End Sub

    <Test>
    Public Sub ConfirmAnsweredNoSkipsTask()
        Dim p = Child()
        Try
            ' The menu item must check taskcon1, which makes Timer7 ask before it runs a task.
            f.ConfirmBeforePerformingTasksToolStripMenuItem.PerformClick()
            Assert.IsTrue(f.taskcon1.Checked)
            Add("End Process")
            Answer(MsgBoxResult.No)
            Tick(f.Timer7)
            Assert.AreEqual(1, Boxes)
            Assert.IsFalse(p.WaitForExit(300))
            ' The second tick has no answer set, and the box count staying at 1 shows the skipped
            ' task is no longer pending.
            Tick(f.Timer7)
            Assert.AreEqual(1, Boxes, "a skipped task is not asked again")
        Finally
            p.Kill()
        End Try
    End Sub

    <Test>
    Public Sub DueShutdownReachesStandInAndQueuesAbort()
        Dim log = StubLog()
        Add("Shutdown System")
        Tick(f.Timer7)
        Pump(1000)
        ' The StubLog file must begin with "shutdown -s", and the first logs1 row must read
        ' SHUTDOWN in its third column.
        StringAssert.StartsWith("shutdown -s", IO.File.ReadAllText(log))
        Assert.AreEqual("SHUTDOWN", f.logs1.Items(0).SubItems(2).Text)
    End Sub

    <Test>
    Public Sub TasksAreListedAgainOnNextStart()
        ' Due in 5 minutes, so the task cannot run before the form is reopened.
        Add("Start Process", "pmchild", 5)
        f.Close()
        f = Start(keep:=True)
        Assert.AreEqual(1, f.Tasklist1.Items.Count)
        Assert.AreEqual({"Start Process", "pmchild", "-", "Enabled"}, {f.Tasklist1.Items(0).Text, f.Tasklist1.Items(0).SubItems(2).Text, f.Tasklist1.Items(0).SubItems(3).Text, f.Tasklist1.Items(0).SubItems(4).Text})
    End Sub
End Class
