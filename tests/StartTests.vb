''' <summary>
''' Starts one child process before the form and checks the first listing: no message box,
''' ShowInTaskbar off, and a prcs1 row for the child.
''' </summary>
<TestFixture>
Public Class StartTests
    <Test>
    Public Sub FirstStartListsProcessesWithoutMessageBox()
        Dim p = Child()
        Dim f = Start()
        Try
            Assert.AreEqual(0, Boxes)
            Assert.IsFalse(f.ShowInTaskbar, "as option5, unchecked")
            ' The row is matched by the ID in column 1, and its name must be pmchild.
            Dim row = f.prcs1.Items.Cast(Of ListViewItem).FirstOrDefault(Function(i) i.SubItems(1).Text = p.Id.ToString)
            Assert.IsNotNull(row)
            Assert.AreEqual("pmchild", row.Text)
        Finally
            f.Close()
            p.Kill()
        End Try
    End Sub
End Class
