Imports System.Reflection

''' <summary>
''' Shows the form as the program does, answers message boxes and raises controls' events.
''' </summary>
Module Helper
    Public Boxes As Integer
    Private reply As MsgBoxResult
    Private WithEvents answerer As New System.Windows.Forms.Timer With {.Interval = 200}

    ''' <summary>A new Form1 on a registry emptied first (unless keep), shown, its timers stopped.</summary>
    Function Start(Optional keep As Boolean = False) As Form1
        Dim reg = Application.CommonAppDataRegistry
        If Not keep Then
            For Each k In reg.GetSubKeyNames()
                reg.DeleteSubKeyTree(k)
            Next
        End If
        Answer(MsgBoxResult.Ok)
        Dim f As New Form1()
        f.Show()
        Application.DoEvents()
        For Each t In {f.Timer1, f.Timer2, f.Timer3, f.Timer4, f.Timer5, f.Timer6, f.Timer7, f.Timer8, f.Timer9, f.Timer10, f.Timer11}
            t.Enabled = False
        Next
        Return f
    End Function

    ''' <summary>Answers every message box shown from now on with the given result.</summary>
    Sub Answer(result As MsgBoxResult)
        reply = result
        Boxes = 0
        answerer.Start()
    End Sub

    Private Sub answerer_Tick(sender As Object, e As EventArgs) Handles answerer.Tick
        For Each f As Form In Application.OpenForms
            If f.GetType().Name.Contains("MessageBox") Then
                Boxes += 1
                f.DialogResult = reply
                Exit For
            End If
        Next
    End Sub

    Sub Tick(t As System.Windows.Forms.Timer)
        GetType(System.Windows.Forms.Timer).GetMethod("OnTick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(t, {EventArgs.Empty})
    End Sub

    ''' <summary>Raises a control's protected On... event method.</summary>
    Sub Raise(c As Object, name As String, Optional e As EventArgs = Nothing)
        c.GetType().GetMethod("On" & name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {If(e, EventArgs.Empty)})
    End Sub

    ''' <summary>A process of this test run's own: a copy of sleep under a name that no other process has.</summary>
    Function Child(Optional name As String = "pmchild") As Process
        Dim path = IO.Path.Combine(IO.Path.GetTempPath(), name)
        If Not IO.File.Exists(path) Then
            IO.File.Copy("/bin/sleep", path)
            Process.Start("chmod", "+x " & path).WaitForExit()
        End If
        Return Process.Start(path, "300")
    End Function

    ''' <summary>The row of lv whose column col holds the PID, or Nothing.</summary>
    Function Row(lv As ListView, p As Process, Optional col As Integer = 1) As ListViewItem
        Return lv.Items.Cast(Of ListViewItem).FirstOrDefault(Function(i) i.SubItems.Count > col AndAlso i.SubItems(col).Text = p.Id.ToString)
    End Function

    Sub Choose(lv As ListView, item As ListViewItem)
        lv.SelectedItems.Clear()
        item.Selected = True
        Application.DoEvents()
    End Sub

    ''' <summary>Points the stand-ins' record at a new file and returns its path.</summary>
    Function StubLog() As String
        Dim path = IO.Path.GetTempFileName()
        Environment.SetEnvironmentVariable("STUBS_LOG", path)
        Return path
    End Function

    Sub Pump(Optional ms As Integer = 300)
        Dim until = Now.AddMilliseconds(ms)
        Do While Now < until
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
    End Sub
End Module
