''' <summary>
''' Tests the black list page: adding entries through the add panel, removing, clearing, disabling,
''' locking entries' files, and the Timer5 watcher that ends the processes of enabled entries. Add
''' fills the panel and returns the newest Blacklist1 row, so tests can check or edit its columns.
''' filenumber1 must keep one item per black-list row through adds, removals and clears. Each test
''' starts from a fresh Start form with tab 5 selected.
''' </summary>
<TestFixture>
Public Class BlacklistTests
    Private f As Form1

    <SetUp>
    Public Sub Open()
        f = Start()
        f.Tab1.SelectedIndex = 5
    End Sub

    <TearDown>
    Public Sub Close()
        f.Close()
    End Sub

    ''' <summary>
    ''' Takes the last row to be the new entry, which holds because adds append to the end; path
    ''' defaults to empty and the entry to enabled.
    ''' </summary>
    Private Function Add(name As String, Optional path As String = "", Optional enabled As Boolean = True) As ListViewItem
        f.addblack1.PerformClick()
        f.addprcsname1.Text = name
        f.addprcspath1.Text = path
        f.addopt2.Checked = enabled
        f.adddone1.PerformClick()
        Return f.Blacklist1.Items(f.Blacklist1.Items.Count - 1)
    End Function

    <Test>
    Public Sub AddThroughFormAndRefuseEmpty()
        f.addblack1.PerformClick()
        Assert.IsTrue(f.addpanel1.Visible)
        f.adddone1.PerformClick()
        Pump(500)
        Assert.AreEqual(1, Boxes, "an all-empty form is refused")
        Assert.AreEqual(0, f.Blacklist1.Items.Count)
        ' Cancel hides the panel, so the next Add opens it again from addblack1.
        f.addcancel1.PerformClick()
        Dim item = Add("pmchild", "/tmp/pmchild")
        ' The first five columns are name, path, state, a count starting at 0, and a dash that a
        ' later end replaces.
        Assert.AreEqual({"pmchild", "/tmp/pmchild", "Enabled", "0", "-"}, item.SubItems.Cast(Of ListViewItem.ListViewSubItem).Take(5).Select(Function(s) s.Text).ToArray())
        Assert.AreEqual(1, f.filenumber1.Items.Count)
        Assert.IsFalse(f.addpanel1.Visible)
        Assert.AreEqual("", f.addprcsname1.Text)
        Dim p = Child()
        Try
            f.Tab1.SelectedIndex = 1
            f.Button5.PerformClick()
            Choose(f.prcs1, Row(f.prcs1, p))
            ' MenuItem13 opens the add panel with the selected process's name already filled in.
            f.MenuItem13.PerformClick()
            Assert.AreEqual("pmchild", f.addprcsname1.Text)
            f.adddone1.PerformClick()
            Assert.AreEqual(1, f.Tab1.SelectedIndex, "the form returns to the page it came from")
        Finally
            p.Kill()
        End Try
    End Sub

    <Test>
    Public Sub RemoveAndClearKeepFileNumbersParallel()
        Add("one") : Add("two") : Add("three")
        f.Blacklist1.Items(1).Selected = True
        f.rem1.PerformClick()
        Assert.AreEqual({"one", "three"}, f.Blacklist1.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).ToArray())
        Assert.AreEqual(2, f.filenumber1.Items.Count)
        f.clear1.PerformClick()
        Assert.AreEqual(0, f.Blacklist1.Items.Count)
        Assert.AreEqual(0, f.filenumber1.Items.Count)
    End Sub

    <Test>
    Public Sub DisableAllFromButtonAndTray()
        ' The LOCKED suffix survives disall1, which changes only the Enabled part of the state.
        Add("one").SubItems(2).Text = "Enabled (LOCKED)"
        Add("two")
        f.disall1.PerformClick()
        Assert.AreEqual({"Disabled (LOCKED)", "Disabled"}, f.Blacklist1.Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems(2).Text).ToArray())
        Add("three")
        ' The tray command must also disable rows added after the first disable-all.
        f.DisableBlackProcessesToolStripMenuItem.PerformClick()
        Assert.AreEqual("Disabled", f.Blacklist1.Items(2).SubItems(2).Text)
    End Sub

    <Test>
    Public Sub LockUnlockAndDeleteTheEntrysFile()
        ' Real temp files let the lock be checked by trying to open one for writing.
        Dim first = IO.Path.GetTempFileName(), second = IO.Path.GetTempFileName()
        Add("one", first) : Add("two", second)
        Choose(f.Blacklist1, f.Blacklist1.Items(0))
        Assert.AreEqual("Lock", f.unlock1.Text)
        f.unlock1.PerformClick()
        Assert.AreEqual("Enabled (LOCKED)", f.Blacklist1.Items(0).SubItems(2).Text)
        Assert.AreEqual("Unlock", f.unlock1.Text)
        ' While the entry is locked, its file cannot be opened for writing.
        Assert.Throws(Of IO.IOException)(Sub() IO.File.OpenWrite(first).Dispose())
        ' MenuItem20 unlocks without raising any message box, and writing then succeeds again.
        f.MenuItem20.PerformClick()
        Pump(300)
        Assert.AreEqual(0, Boxes)
        Assert.AreEqual("Enabled", f.Blacklist1.Items(0).SubItems(2).Text)
        IO.File.OpenWrite(first).Dispose()
        Assert.AreEqual({"-", "-"}, f.filenumber1.Items.Cast(Of Object).Select(Function(o) o.ToString).ToArray())
        ' MenuItem21 deletes the selected entry's file from disk.
        f.MenuItem21.PerformClick()
        Assert.IsFalse(IO.File.Exists(first))
    End Sub

    <Test>
    Public Sub WatcherEndsEnabledEntriesOnly()
        Dim p = Child()
        Try
            Add("pmchild", "", False)
            Tick(f.Timer5)
            ' A disabled entry's process survives a Timer5 tick.
            Assert.IsFalse(p.WaitForExit(500), "a disabled entry's process runs on")
            f.optnotter1.Checked = True
            ' Setting the state text directly enables the entry, because the watcher reads column
            ' 2's text.
            f.Blacklist1.Items(0).SubItems(2).Text = "Enabled"
            Tick(f.Timer5)
            Assert.IsTrue(p.WaitForExit(5000))
            ' Column 3 counts the ends and column 4 loses its dash, while logs1 records the ended
            ' name.
            Assert.AreEqual("1", f.Blacklist1.Items(0).SubItems(3).Text)
            Assert.AreNotEqual("-", f.Blacklist1.Items(0).SubItems(4).Text)
            Assert.AreEqual("pmchild", f.logs1.Items(0).Text)
        Finally
            If Not p.HasExited Then p.Kill()
        End Try
    End Sub
End Class
