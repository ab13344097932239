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

    Function Child(Optional args As String = "300") As Process
        Return Process.Start("sleep", args)
    End Function

    Sub Pump(Optional ms As Integer = 300)
        Dim until = Now.AddMilliseconds(ms)
        Do While Now < until
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
    End Sub
End Module
