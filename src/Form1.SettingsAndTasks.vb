' Handlers for a process-manager form. They change the priority and boost of the chosen process
' and its threads, keep the thread list in step with the live process, save options and lists to
' the registry, run scheduled tasks, and drive the notification icon's balloon queue. The id of
' the process shown is kept in ComboBox1.Tag. Each process or thread handler reopens the process
' by that id and finds a thread by the Id text in the selected list2 row. Minimizing stops Timers
' 2, 3, 4, 8 and 9, and returning to normal restarts them. Balloons come from logs1 rows: title in
' column 0, message in 1, and in 2 an action tag that a click on the balloon carries out.
Imports System.Threading
Imports System.IO
Imports Microsoft.Win32

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Removes list2 rows whose thread Id is no longer among the process's threads. For each row
    ''' the inner loop scans the threads from index 0. A row with no match is removed and rowindex
    ''' steps back, so the row that moved up is checked next. Example: rows 10, 20, 30 and threads
    ''' 10, 30. Row 20 at index 1 is removed and rowindex drops to 0, then rises to 1, where row 30
    ''' now sits. Row 30 matches, and 1 is the last index, so the sub returns. An empty list or an
    ''' exited process throws, and the empty Catch ends the sweep.
    ''' </summary>
    Private Sub removethreads()
        Try
            ' The Tag is converted to the process id by late binding. An id whose process has
            ' exited throws here, and no row is touched.
            Dim proc As Process = Process.GetProcessById(ComboBox1.Tag)
            Dim threadindex As Integer = 0
            Dim rowindex As Integer = 0
            Dim rowid As Integer
            Dim threadid As Integer
            While True
                ' Column 0 holds the thread Id as text. A row that is not numeric throws and ends
                ' the whole sweep.
                rowid = list2.Items(rowindex).Text
                ' Each row is compared with the threads from the first one on.
                threadindex = 0
                While True
                    threadid = proc.Threads(threadindex).Id
                    If (rowid = threadid) = False Then
                        ' A row counts as gone only after the last thread has been compared
                        ' without a match.
                        If threadindex <> proc.Threads.Count - 1 Then
                            threadindex += 1
                        Else
                            list2.Items.RemoveAt(rowindex)
                            ' Label23 shows the row count and has to be updated after every
                            ' removal. The next row has moved into this position.
                            Label23.Text = list2.Items.Count
                            rowindex -= 1
                            Exit While
                        End If
                    Else
                        ' The thread still runs, so its row is kept.
                        Exit While
                    End If
                End While
                ' This runs after any removal, so removing the final row also ends the loop. With
                ' two rows, removing index 1 leaves rowindex at 0, which equals Count - 1 = 0.
                If rowindex <> list2.Items.Count - 1 Then
                    rowindex += 1
                Else
                    Exit Sub
                End If
            End While
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Indices 0 to 5 map in order to Idle, BelowNormal, Normal, AboveNormal, High and RealTime.
    ''' Any other index leaves the class unchanged. A failure, such as lacking rights to the
    ''' process, is swallowed, so the combo can show a class the process does not have.
    ''' </summary>
    Private Sub ComboBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox2.SelectedIndexChanged
        Try
            Dim proc As Process = Process.GetProcessById(ComboBox1.Tag)
            If ComboBox2.SelectedIndex = 0 Then
                proc.PriorityClass = ProcessPriorityClass.Idle
            End If
            If ComboBox2.SelectedIndex = 1 Then
                proc.PriorityClass = ProcessPriorityClass.BelowNormal
            End If
            If ComboBox2.SelectedIndex = 2 Then
                proc.PriorityClass = ProcessPriorityClass.Normal
            End If
            If ComboBox2.SelectedIndex = 3 Then
                proc.PriorityClass = ProcessPriorityClass.AboveNormal
            End If
            If ComboBox2.SelectedIndex = 4 Then
                proc.PriorityClass = ProcessPriorityClass.High
            End If
            If ComboBox2.SelectedIndex = 5 Then
                proc.PriorityClass = ProcessPriorityClass.RealTime
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Turns the process-wide priority boost on or off. The box is white when boost is on and
    ''' LightSteelBlue when it is off. If the setter throws, the Catch skips the colour change.
    ''' </summary>
    Private Sub boost1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles boost1.CheckedChanged
        Try
            Dim proc As Process = Process.GetProcessById(ComboBox1.Tag)
            If boost1.Checked = True Then
                proc.PriorityBoostEnabled = True
                boost1.BackColor = Color.White
            Else
                proc.PriorityBoostEnabled = False
                boost1.BackColor = Color.LightSteelBlue
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub boost2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles boost2.CheckedChanged
        Try
            ' While boost2.Tag is 0 the handler returns without touching any thread. This lets
            ' Checked be set for display only.
            If boost2.Tag <> 0 Then
                Dim proc As Process = Process.GetProcessById(ComboBox1.Tag)
                ' With no row selected this throws, and the empty Catch absorbs it silently.
                Dim selectedid As Integer = list2.SelectedItems(0).Text
                Dim threadindex As Integer = 0
                Dim threadid As Integer
                ' Linear scan for the selected Id. Reaching the last thread without a match shows
                ' the error box instead of changing anything.
                While True
                    threadid = proc.Threads(threadindex).Id
                    If selectedid = threadid Then
                        Dim thread As ProcessThread = proc.Threads(threadindex)
                        If boost2.Checked = True Then
                            thread.PriorityBoostEnabled = True
                            boost2.BackColor = Color.White
                        Else
                            thread.PriorityBoostEnabled = False
                            boost2.BackColor = Color.LightSteelBlue
                        End If
                        Exit While
                    Else
                        If Not threadindex = proc.Threads.Count - 1 Then
                            threadindex += 1
                        Else
                            MsgBox("There was an error while trying to modify the selected thread", MsgBoxStyle.Critical, "Error !")
                            Exit While
                        End If
                    End If
                End While
            Else
                Exit Sub
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub prioritylist2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles prioritylist2.SelectedIndexChanged
        Try
            ' The thread is found by the Id in the selected list2 row, as boost2_CheckedChanged finds it.
            Dim proc As Process = Process.GetProcessById(ComboBox1.Tag)
            Dim selectedid As Integer = list2.SelectedItems(0).Text
            For Each thread As ProcessThread In proc.Threads
                If thread.Id = selectedid Then
                    ' Enum.Parse needs the exact ThreadPriorityLevel member name, such as
                    ' "AboveNormal", and this overload is case-sensitive. Any other text throws
                    ' and falls through to the error box below.
                    thread.PriorityLevel = [Enum].Parse(GetType(ThreadPriorityLevel), prioritylist2.Text)
                    ' Column 3 is refilled from the value read back, so the row shows what the
                    ' thread reports rather than the text typed.
                    list2.SelectedItems(0).SubItems(3).Text = thread.PriorityLevel.ToString
                    ' This is the only exit that skips the error box below.
                    Exit Sub
                End If
            Next
        Catch ex As Exception
        End Try
        ' Reached when no thread has the selected Id or the change failed.
        MsgBox("There was an error while trying to modify the selected thread", MsgBoxStyle.Critical, "Error !")
    End Sub

    ''' <summary>
    ''' This also runs when the selection is cleared. The Count check then leaves the labels as they
    ''' were instead of throwing.
    ''' </summary>
    Private Sub List1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles List1.SelectedIndexChanged
        ' The labels under the module list show the selected module's file and version.
        If List1.SelectedItems.Count <> 0 Then
            ' Column 1 of a module row holds its file path and column 2 its version.
            info1.Text = List1.SelectedItems(0).SubItems(1).Text
            info2.Text = "Version : " & List1.SelectedItems(0).SubItems(2).Text
        End If
    End Sub

    Private Sub Tab1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tab1.SelectedIndexChanged
        ' The module and thread lists are reloaded when the details page is shown. Button4_Click
        ' only appends, so they are emptied first.
        If Tab1.SelectedIndex = 2 Then
            List1.Items.Clear()
            list2.Items.Clear()
            Button4_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Each tick removes rows for threads that have ended. Minimizing stops this timer.
    ''' </summary>
    Private Sub Timer8_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer8.Tick
        removethreads()
    End Sub

    ''' <summary>
    ''' Timer9 is stopped and started together with the other refresh timers, so this check pauses
    ''' while the window is minimized.
    ''' </summary>
    Private Sub Timer9_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer9.Tick
        ' Once the shown process has exited, its details are cleared from the tree.
        If exited1.Visible Then cleartree()
    End Sub

    ''' <summary>
    ''' BringToFront keeps the panel above any controls that overlap it. On Error Resume Next
    ''' ignores any failure in the toggle.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        On Error Resume Next
        If Panel1.Visible = True Then
            Panel1.Hide()
        Else
            Panel1.Show()
            Panel1.BringToFront()
        End If
    End Sub

    ''' <summary>
    ''' Fills the header with the selected application's name and the icon of its executable. Column
    ''' 3 holds the process id. The handler also fires when the selection is cleared, and MainModule
    ''' throws for processes that cannot be opened. In both cases the Catch shows "N\A" and clears
    ''' the icon.
    ''' </summary>
    Private Sub app1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles app1.SelectedIndexChanged
        Try
            Label1.Text = app1.SelectedItems(0).Text
            Dim appprocess As Process = Process.GetProcessById(app1.SelectedItems(0).SubItems(3).Text)
            Dim appicon As Icon = Icon.ExtractAssociatedIcon(appprocess.MainModule.FileName)
            icn1.Image = appicon.ToBitmap
        Catch ex As Exception
            Label1.Text = "N\A"
            icn1.Image = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Serves both the menu item and a double-click on the module list. The module path is passed
    ''' to explorer in quotes, so a path with spaces stays one argument.
    ''' </summary>
    Private Sub MenuItem18_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MenuItem18.Click, List1.DoubleClick
        ' Declared outside the Try, so the error box can show it even when no row is selected.
        Dim path As String = ""
        Try
            path = List1.SelectedItems(0).SubItems(1).Text
            ' The path comes from column 1, the same column the info label shows.
            Shell("explorer """ & path & """", AppWinStyle.NormalFocus)
        Catch ex As Exception
            MsgBox(ex.Message + " (" + path + ")", MsgBoxStyle.Critical, "Error !")
        End Try
    End Sub

    ''' <summary>
    ''' Stops the refresh timers first. Form1_Resize, ToolStripMenuItem1_Click and
    ''' Icon1_MouseDoubleClick restart them. option6 controls the tray icon and option5 the taskbar
    ''' button. With the icon on, the window is minimized to the taskbar when option5 is checked and
    ''' hidden otherwise. With both off, a prompt offers Yes (hide with the icon), No (hide with
    ''' nothing to restore from) or Cancel (leave the window as it is).
    ''' </summary>
    Private Sub minbtn1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles minbtn1.Click
        Timer2.Enabled = False
        Timer3.Enabled = False
        Timer4.Enabled = False
        Timer8.Enabled = False
        Timer9.Enabled = False
        If option6.Checked = True Then
            Icon1.Visible = True
            If option5.Checked = True Then
                Me.ShowInTaskbar = True
                Me.WindowState = FormWindowState.Minimized
            Else
                Me.ShowInTaskbar = False
                ' Once hidden, the window can only return through the tray icon's double-click or
                ' ToolStripMenuItem1.
                Me.Hide()
            End If
        Else
            Icon1.Visible = False
            If option5.Checked = True Then
                Me.ShowInTaskbar = True
                Me.WindowState = FormWindowState.Minimized
            Else
                ' Chr(13) breaks the message into lines. Mixing + and & here still concatenates,
                ' because every operand is a string.
                Dim resultt As MsgBoxResult = MsgBox("With Your Current Settings, You wont be able to restore Process Manager to Normal state after minimizing ..." & Chr(13) & "You Must Enable either Taskbar Icon or Notification Icon." + Chr(13) & Chr(13) & "Do You want to Minimize with Notification Icon Enabled?" + Chr(13) & Chr(13) & "Click YES to Minimize to Notification Bar .... NO to Continue Minimization ... CANCEL to Abort Minimization", MsgBoxStyle.YesNoCancel, "Warning !")
                If resultt = MsgBoxResult.No Then
                    Me.Hide()
                    Icon1.Visible = False
                End If
                If resultt = MsgBoxResult.Yes Then
                    Me.Hide()
                    Icon1.Visible = True
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Settings are saved on every path, including when the window is then only minimized. The icon
    ''' is hidden first, and minbtn1_Click turns it on again if the window goes to the tray. A
    ''' checked option9 means never ask: the window is minimized directly. Cancel minimizes and
    ''' checks option9. That new value is stored only by the next savesettings call, because the
    ''' save here has already run.
    ''' </summary>
    Private Sub exitbtn1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles exitbtn1.Click
        savesettings()
        Icon1.Visible = False
        If option9.Checked = False Then
            Dim resultz As MsgBoxResult = MsgBox("Do you want to close Process Manager or minimize it ?" + Chr(13) + "[YES] - Close" + Chr(13) + "[NO] - Minimize" + Chr(13) + "[CANCEL] - Minimize and Never ask again", MsgBoxStyle.Question + MsgBoxStyle.YesNoCancel, "Confirm !")
            If resultz = MsgBoxResult.Cancel Then
                minbtn1_Click(sender, e)
                option9.Checked = True
            End If
            If resultz = MsgBoxResult.No Then
                minbtn1_Click(sender, e)
            End If
            If resultz = MsgBoxResult.Yes Then
                ' End, on the next line, stops the program at once without the normal form-closing
                ' events. That is why the icon is hidden just before it.
                Icon1.Visible = False
                End
            End If
        Else
            minbtn1_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Rewrites every setting under Application.CommonAppDataRegistry. The six subkeys are deleted,
    ''' then recreated and refilled, so values for removed rows do not remain. BL holds the
    ''' blacklist options OPT1 to OPT5 and its rows. TL holds the task-confirm option and the task
    ''' rows. EX, IN and DIS hold the three apm lists by index. OPT holds the general options. Each
    ''' value is stored as a string through strsave. Any failure aborts the rest silently, so the
    ''' sections after it stay empty or missing.
    ''' </summary>
    Private Sub savesettings()
        Dim counter As Integer = 0
        Try
            Dim strsave As String
            Dim myreg As RegistryKey = Application.CommonAppDataRegistry
            Try
                ' All six deletes share one Try. The first key that does not exist ends the run,
                ' and the keys after it keep their old values, which are then overwritten wherever
                ' names coincide.
                myreg.DeleteSubKeyTree("BL")
                myreg.DeleteSubKeyTree("TL")
                myreg.DeleteSubKeyTree("OPT")
                myreg.DeleteSubKeyTree("EX")
                myreg.DeleteSubKeyTree("IN")
                myreg.DeleteSubKeyTree("DIS")
            Catch ex As Exception

            End Try
            ' CreateSubKey opens the key if it exists and creates it otherwise, so these calls
            ' succeed whether or not the deletes ran.
            myreg.CreateSubKey("BL")
            myreg.CreateSubKey("TL")
            myreg.CreateSubKey("OPT")
            ' myreg now points at BL. Each later section goes back to the root before opening its
            ' own subkey.
            myreg = myreg.CreateSubKey("BL")
            ' Each pass writes the five options again and then row counter as values "counter-0"
            ' to "counter-4", one per column. Two rows give 0-0 to 0-4 and 1-0 to 1-4. With an
            ' empty list the options are still written once and the loop exits.
            While True
                ' Assigning a Boolean to a String gives "True" or "False", and that text is what
                ' the registry keeps.
                strsave = optexit1.Checked
                myreg.SetValue("OPT1", strsave)
                strsave = optnotexit1.Checked
                myreg.SetValue("OPT2", strsave)
                strsave = optnotter1.Checked
                myreg.SetValue("OPT3", strsave)
                strsave = optlock1.Checked
                myreg.SetValue("OPT4", strsave)
                strsave = optdel1.Checked
                myreg.SetValue("OPT5", strsave)
                If Not Blacklist1.Items.Count = 0 Then
                    strsave = Blacklist1.Items(counter).Text
                    myreg.SetValue(counter & "-0", strsave)
                    strsave = Blacklist1.Items(counter).SubItems(1).Text
                    myreg.SetValue(counter & "-1", strsave)
                    strsave = Blacklist1.Items(counter).SubItems(2).Text
                    myreg.SetValue(counter & "-2", strsave)
                    strsave = Blacklist1.Items(counter).SubItems(3).Text
                    myreg.SetValue(counter & "-3", strsave)
                    strsave = Blacklist1.Items(counter).SubItems(4).Text
                    myreg.SetValue(counter & "-4", strsave)
                Else
                    Exit While
                End If
                If Not counter = Blacklist1.Items.Count - 1 Then
                    counter += 1
                Else
                    Exit While
                End If
            End While
            myreg = Application.CommonAppDataRegistry
            myreg = myreg.CreateSubKey("TL")
            counter = 0
            ' Same scheme for the task list. taskcon1 is stored as OPT1, and each row's five
            ' columns end with its Enabled, Disabled or Done state.
            While True
                strsave = taskcon1.Checked
                myreg.SetValue("OPT1", strsave)
                If Not Tasklist1.Items.Count = 0 Then
                    strsave = Tasklist1.Items(counter).Text
                    myreg.SetValue(counter & "-0", strsave)
                    strsave = Tasklist1.Items(counter).SubItems(1).Text
                    myreg.SetValue(counter & "-1", strsave)
                    strsave = Tasklist1.Items(counter).SubItems(2).Text
                    myreg.SetValue(counter & "-2", strsave)
                    strsave = Tasklist1.Items(counter).SubItems(3).Text
                    myreg.SetValue(counter & "-3", strsave)
                    strsave = Tasklist1.Items(counter).SubItems(4).Text
                    myreg.SetValue(counter & "-4", strsave)
                    If counter <> Tasklist1.Items.Count - 1 Then
                        counter += 1
                    Else
                        Exit While
                    End If
                Else
                    Exit While
                End If
            End While
            myreg = Application.CommonAppDataRegistry
            myreg = myreg.CreateSubKey("EX")
            counter = 0
            ' For an empty list the range 0 To -1 runs no pass, so the Count check inside never
            ' decides anything. The value names are the indices "0", "1" and so on.
            For counter = 0 To apmlist1.Items.Count - 1
                If Not apmlist1.Items.Count = 0 Then
                    strsave = apmlist1.Items(counter)
                    myreg.SetValue(counter, strsave)
                Else
                    Exit For
                End If
            Next
            myreg = Application.CommonAppDataRegistry
            myreg = myreg.CreateSubKey("IN")
            counter = 0
            For counter = 0 To apmlist2.Items.Count - 1
                If Not apmlist2.Items.Count = 0 Then
                    strsave = apmlist2.Items(counter)
                    myreg.SetValue(counter, strsave)
                Else
                    Exit For
                End If
            Next
            myreg = Application.CommonAppDataRegistry
            myreg = myreg.CreateSubKey("DIS")
            counter = 0
            For counter = 0 To apmlist3.Items.Count - 1
                If Not apmlist3.Items.Count = 0 Then
                    strsave = apmlist3.Items(counter)
                    myreg.SetValue(counter, strsave)
                Else
                    Exit For
                End If
            Next
            ' The OPT names mirror the control names; for example, option1061 is stored as
            ' OPT1061. OPT8 keeps the opacity text from combooption8 and OPTBLT the
            ' balloon-timeout text, both exactly as typed.
            myreg = Application.CommonAppDataRegistry
            myreg = myreg.CreateSubKey("OPT")
            strsave = option1.Checked
            myreg.SetValue("OPT1", strsave)
            strsave = option2.Checked
            myreg.SetValue("OPT2", strsave)
            strsave = option3.Checked
            myreg.SetValue("OPT3", strsave)
            strsave = option4.Checked
            myreg.SetValue("OPT4", strsave)
            strsave = option5.Checked
            myreg.SetValue("OPT5", strsave)
            strsave = option6.Checked
            myreg.SetValue("OPT6", strsave)
            strsave = option7.Checked
            myreg.SetValue("OPT7", strsave)
            strsave = combooption8.Text
            myreg.SetValue("OPT8", strsave)
            strsave = option9.Checked
            myreg.SetValue("OPT9", strsave)
            strsave = option10.Checked
            myreg.SetValue("OPT10", strsave)
            strsave = option100.Checked
            myreg.SetValue("OPT100", strsave)
            strsave = option101.Checked
            myreg.SetValue("OPT101", strsave)
            strsave = option102.Checked
            myreg.SetValue("OPT102", strsave)
            strsave = option103.Checked
            myreg.SetValue("OPT103", strsave)
            strsave = option104.Checked
            myreg.SetValue("OPT104", strsave)
            strsave = option105.Checked
            myreg.SetValue("OPT105", strsave)
            strsave = option106.Checked
            myreg.SetValue("OPT106", strsave)
            strsave = option1061.Checked
            myreg.SetValue("OPT1061", strsave)
            strsave = option1062.Checked
            myreg.SetValue("OPT1062", strsave)
            strsave = option1063.Checked
            myreg.SetValue("OPT1063", strsave)
            strsave = option1064.Checked
            myreg.SetValue("OPT1064", strsave)
            strsave = option1065.Checked
            myreg.SetValue("OPT1065", strsave)
            strsave = balloontimeout1.Text
            myreg.SetValue("OPTBLT", strsave)
            strsave = option107.Checked
            myreg.SetValue("OPT107", strsave)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' movebtn1.Tag works as a drag flag. It is "1" from MouseDown until MouseUp clears it.
    ''' </summary>
    Private Sub movebtn1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles movebtn1.MouseDown
        movebtn1.Tag = "1"
    End Sub

    Private Sub movebtn1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles movebtn1.MouseMove
        If movebtn1.Tag = "1" Then
            Dim thelocationpresets As System.Drawing.PointF
            ' Places the form so the cursor stays 10 pixels right of and below the button's
            ' top-left corner. Example: cursor at (500, 300) and button at (40, 5) put the form at
            ' (450, 285).
            Dim compx As Integer = Cursor.Position.X - (movebtn1.Location.X + 10)
            Dim compy As Integer = Cursor.Position.Y - (movebtn1.Location.Y + 10)
            thelocationpresets.X = compx
            thelocationpresets.Y = compy
            Me.Location = Point.Round(thelocationpresets)
        End If
    End Sub

    Private Sub movebtn1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles movebtn1.MouseUp
        movebtn1.Tag = ""
    End Sub

    ''' <summary>
    ''' Indices 2, 7 and 13 are pushed back to 0. Setting SelectedIndex raises this handler again,
    ''' which then runs with index 0.
    ''' </summary>
    Private Sub taskdomain1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles taskdomain1.SelectedIndexChanged
        If taskdomain1.SelectedIndex = 2 Or taskdomain1.SelectedIndex = 7 Or taskdomain1.SelectedIndex = 13 Then
            taskdomain1.SelectedIndex = 0
        End If
        ' These six task types act on the whole system or on this program. Their process and
        ' command boxes get "-" and are locked, and Button2 is disabled. These names must match
        ' the Case labels in Timer7_Tick.
        If taskdomain1.Text = "Shutdown System" Or taskdomain1.Text = "Suspend System" Or taskdomain1.Text = "Restart System" Or taskdomain1.Text = "Logoff User" Or taskdomain1.Text = "Close Process Manager" Or taskdomain1.Text = "Hibernate System" Then
            addprcsname2.Text = "-"
            addprcsname2.Enabled = False
            addprcsname2.Tag = ""
            taskcom1.Text = "-"
            taskcom1.Enabled = False
            Button2.Enabled = False
        Else
            addprcsname2.Enabled = True
            taskcom1.Enabled = True
            Button2.Enabled = True
        End If
    End Sub

    Private Sub addtask1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles addtask1.Click
        ' The system-wide types hold "-" as their process; the process types need a name.
        If taskdomain1.Text = "" Or addprcsname2.Text = "" Then
            MsgBox("Please Choose a Task and a Process and Try Again.", MsgBoxStyle.Critical, "Error !")
            Exit Sub
        End If
        ' An empty command is stored as "-". Timer7_Tick turns it back into no arguments for Start
        ' Process.
        If taskcom1.Text = Nothing Then taskcom1.Text = "-"
        ' Columns: 0 task, 1 time, 2 process, 3 command, 4 Enabled/Disabled.
        Tasklist1.Items.Add(taskdomain1.Text)
        ' The time is stored as yyyy-MM-dd HH:mm text and read back by CDate in Timer7_Tick. With
        ' no seconds, a task becomes due at the start of its minute.
        Tasklist1.Items(Tasklist1.Items.Count - 1).SubItems.Add(timedomain.Value.ToString("yyyy-MM-dd HH:mm"))
        Tasklist1.Items(Tasklist1.Items.Count - 1).SubItems.Add(addprcsname2.Text)
        Tasklist1.Items(Tasklist1.Items.Count - 1).SubItems.Add(taskcom1.Text)
        Tasklist1.Items(Tasklist1.Items.Count - 1).SubItems.Add("Enabled")
        clear2.Enabled = True
    End Sub

    ''' <summary>
    ''' Serves both the button and the menu item. With no row selected, SelectedItems(0) throws and
    ''' the box asks for a selection.
    ''' </summary>
    Private Sub rem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rem2.Click, MenuItem23.Click
        Try
            Tasklist1.SelectedItems(0).Remove()
        Catch ex As Exception
            MsgBox("Please Select a Task From The List and Try Again.", MsgBoxStyle.Critical, "Error !")
        End Try
    End Sub

    ''' <summary>
    ''' Removes every task without asking. The registry loses them at the next savesettings call.
    ''' </summary>
    Private Sub clear2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles clear2.Click, MenuItem25.Click
        Tasklist1.Items.Clear()
    End Sub

    ''' <summary>
    ''' A "Done" task is not "Enabled", so it toggles back to "Enabled". If its time has passed, it
    ''' runs again on the next Timer7 tick.
    ''' </summary>
    Private Sub endis2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles endis2.Click
        Try
            If Tasklist1.SelectedItems(0).SubItems(4).Text = "Enabled" Then
                Tasklist1.SelectedItems(0).SubItems(4).Text = "Disabled"
            Else
                Tasklist1.SelectedItems(0).SubItems(4).Text = "Enabled"
            End If
        Catch ex As Exception
            MsgBox("Please Select a Task From The List and Try Again.", MsgBoxStyle.Critical, "Error !")
        End Try
    End Sub

    ''' <summary>
    ''' This handler only enables the three buttons. rem2 and endis2 therefore keep their own error
    ''' boxes for the case of no selection.
    ''' </summary>
    Private Sub Tasklist1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tasklist1.SelectedIndexChanged
        If Tasklist1.SelectedItems.Count <> 0 Then
            rem2.Enabled = True
            clear2.Enabled = True
            endis2.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Each task is handled inside its own Try, so one failing task does not stop the rest from
    ''' running on the same tick.
    ''' </summary>
    Private Sub Timer7_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer7.Tick
        ' A due task is marked "Done" before it runs, so it is performed once, and a No skips it for good.
        For Each taskitem As ListViewItem In Tasklist1.Items
            Try
                ' AndAlso keeps CDate from running on rows that are disabled or done. A time that
                ' cannot be parsed throws, and that task is skipped on every tick.
                If taskitem.SubItems(4).Text = "Enabled" AndAlso CDate(taskitem.SubItems(1).Text) <= Now Then
                    taskitem.SubItems(4).Text = "Done"
                    If taskcon1.Checked Then
                        If MsgBox("Process Manager is Scheduled To Perform a Task ..." & Chr(13) & Chr(13) & taskitem.Text & " : " & taskitem.SubItems(2).Text & Chr(13) & Chr(13) & "Do You Want To Perform It Now ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Confirm !") = MsgBoxResult.No Then Continue For
                    End If
                    Dim taskprocess As String = taskitem.SubItems(2).Text
                    Dim taskcommand As String = taskitem.SubItems(3).Text
                    Select Case taskitem.Text
                        Case "End Process"
                            ' GetProcessesByName matches the name without its extension. Every
                            ' running process with that name is ended.
                            For Each taskp As Process In Process.GetProcessesByName(taskprocess)
                                taskp.Kill()
                            Next
                        Case "Start Process"
                            ' "-" is only the placeholder for an empty command, so the process
                            ' starts with no arguments.
                            If taskcommand = "-" Then taskcommand = ""
                            Process.Start(taskprocess, taskcommand)
                        Case "Shutdown System"
                            ' A log row tagged "SHUTDOWN" is queued. A click on its balloon runs
                            ' shutdown -a, which can cancel the shutdown within its 60-second
                            ' delay.
                            logs1.Items.Add("Shutdown System")
                            logs1.Items(logs1.Items.Count - 1).SubItems.Add("The System Will Shut Down In 60 Seconds ..." & vbCr & "- Click Here To Abort")
                            logs1.Items(logs1.Items.Count - 1).SubItems.Add("SHUTDOWN")
                            Shell("shutdown -s -t 60", AppWinStyle.Hide)
                        Case "Restart System"
                            ' Restart and logoff run at once, with no delay in which to abort.
                            Shell("shutdown -r -t 0", AppWinStyle.Hide)
                        Case "Logoff User"
                            Shell("shutdown -l", AppWinStyle.Hide)
                        Case "Close Process Manager"
                            ' The timer is passed on as sender.
                            ToolStripMenuItem3_Click(sender, e)
                        Case "Suspend System"
                            ' force is False, so running programs can block the suspend. Wake
                            ' events stay enabled.
                            Application.SetSuspendState(PowerState.Suspend, False, False)
                        Case "Hibernate System"
                            Application.SetSuspendState(PowerState.Hibernate, False, False)
                        Case Else
                            ' "Priority Idle" to "Priority High" set the priority class of the named process.
                            For Each taskp As Process In Process.GetProcessesByName(taskprocess)
                                ' Substring(9) drops the nine-character "Priority " prefix, so
                                ' "Priority High" becomes "High" and parses to
                                ' ProcessPriorityClass.High. A name that does not parse throws,
                                ' and the task is skipped.
                                taskp.PriorityClass = [Enum].Parse(GetType(ProcessPriorityClass), taskitem.Text.Substring(9))
                            Next
                    End Select
                End If
            Catch ex As Exception
            End Try
        Next
    End Sub

    ''' <summary>
    ''' Only the Normal state restarts the five timers. A maximized window leaves them as they were.
    ''' </summary>
    Private Sub Form1_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        If Me.WindowState = FormWindowState.Normal Then
            Timer2.Enabled = True
            Timer3.Enabled = True
            Timer4.Enabled = True
            Timer8.Enabled = True
            Timer9.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Applies at once. minbtn1_Click reads option6 again when minimizing.
    ''' </summary>
    Private Sub option6_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles option6.CheckedChanged
        If option6.Checked = True Then
            Icon1.Visible = True
        Else
            Icon1.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' option5 sets the taskbar button at once and also decides how minbtn1_Click minimizes.
    ''' </summary>
    Private Sub option5_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles option5.CheckedChanged
        If option5.Checked = True Then
            Me.ShowInTaskbar = True
        Else
            Me.ShowInTaskbar = False
        End If
    End Sub

    ''' <summary>
    ''' Setting WindowState before Show makes the window reappear at normal size, not minimized. The
    ''' timers stopped by minbtn1_Click are restarted.
    ''' </summary>
    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        Me.WindowState = FormWindowState.Normal
        Me.Show()
        Me.BringToFront()
        Timer2.Enabled = True
        Timer3.Enabled = True
        Timer4.Enabled = True
        Timer8.Enabled = True
        Timer9.Enabled = True
    End Sub

    ''' <summary>
    ''' A tray-menu shortcut to disall1_Click. On Error Resume Next ignores any failure.
    ''' </summary>
    Private Sub DisableBlackProcessesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DisableBlackProcessesToolStripMenuItem.Click
        On Error Resume Next
        disall1_Click(sender, e)
    End Sub

    ''' <summary>
    ''' The tray item and optnotter1 mirror each other. optnotter1_CheckedChanged writes the item
    ''' back, so the two stay in step.
    ''' </summary>
    Private Sub NotifyBeforeTerminationBlackProcessesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NotifyBeforeTerminationBlackProcessesToolStripMenuItem.Click
        If NotifyBeforeTerminationBlackProcessesToolStripMenuItem.Checked = True Then
            optnotter1.Checked = True
        Else
            optnotter1.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Same mirroring for taskcon1. taskcon1_CheckedChanged sets the menu item back.
    ''' </summary>
    Private Sub ConfirmBeforePerformingTasksToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConfirmBeforePerformingTasksToolStripMenuItem.Click
        If ConfirmBeforePerformingTasksToolStripMenuItem.Checked = True Then
            taskcon1.Checked = True
        Else
            taskcon1.Checked = False
        End If
    End Sub

    Private Sub startupintg1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles startupintg1.Click
        ' The copy in the Startup folder is named as Form1_Load looks for it.
        Dim startupfile As String = Environment.GetFolderPath(Environment.SpecialFolder.Startup) & "\" & (Process.GetCurrentProcess.ProcessName & ".exe").ToLower
        Try
            ' The button text doubles as the state. "Integrate" copies the running executable into
            ' the Startup folder, and any other text deletes that copy. On an error the text stays
            ' unchanged.
            If startupintg1.Text = "Integrate" Then
                FileSystem.FileCopy(Application.ExecutablePath, startupfile)
                startupintg1.Text = "Disintegrate"
            Else
                FileSystem.Kill(startupfile)
                startupintg1.Text = "Integrate"
            End If
        Catch ex As Exception
            MsgBox("The Following Error occurred while trying to change the Start-Up Integration ..." & vbCr & vbCr & ex.Message, MsgBoxStyle.Critical, "Error !")
        End Try
    End Sub

    ''' <summary>
    ''' Example: a form at (100, 50) and a button at (300, 4) open the menu at (400, 74), 20 pixels
    ''' below the button's top.
    ''' </summary>
    Private Sub settingsbtn1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles settingsbtn1.Click
        Dim menuposx As Integer = Me.Location.X + settingsbtn1.Location.X
        Dim menuposy As Integer = Me.Location.Y + settingsbtn1.Location.Y + 20
        settings1.Show(menuposx, menuposy)
    End Sub

    ''' <summary>
    ''' option1 turns ToolTip2 on or off as a whole.
    ''' </summary>
    Private Sub option1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles option1.CheckedChanged
        If option1.Checked = True Then
            ToolTip2.Active = True
        Else
            ToolTip2.Active = False
        End If
    End Sub

    ''' <summary>
    ''' Runs on every text change. The text converts to a Double by the current culture, and Opacity
    ''' runs from 0 to 1, so "0.8" gives 80 per cent. Text that does not convert, including an empty
    ''' box during editing, shows the message and leaves the opacity as it was.
    ''' </summary>
    Private Sub combooption8_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles combooption8.TextChanged
        Try
            Dim thevalue As Double
            thevalue = combooption8.Text
            Me.Opacity = thevalue
        Catch ex As Exception
            MsgBox("Please enter a valid Transparency Number", MsgBoxStyle.Critical, "Error !")
        End Try
    End Sub

    ''' <summary>
    ''' Icon1.Tag, copied from column 2 of the log row shown, decides what a balloon click does. "0"
    ''' does nothing. "SHUTDOWN" aborts a pending shutdown. "EX" kills EXtargetp. "APMBL" and
    ''' "APMEX" call cleanBL and cleanEX. "(%)" followed by an id removes that process's name from
    ''' apmlist1 and ends the process. Any other text is taken as a process id and that process is
    ''' ended. Every path clears the Tag at 2000, so a second click does nothing.
    ''' </summary>
    Private Sub Icon1_BalloonTipClicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles Icon1.BalloonTipClicked
        Try
            If Icon1.Tag = "0" Then
                GoTo 2000
            End If
            If Icon1.Tag = "SHUTDOWN" Then
                Shell("shutdown -a", AppWinStyle.MinimizedFocus)
                GoTo 2000
            End If
            If Icon1.Tag = "EX" Then
                EXtargetp.Kill()
                Icon1.Tag = ""
                GoTo 2000
            End If
            If Icon1.Tag = "APMBL" Then
                cleanBL()
                GoTo 2000
            End If
            If Icon1.Tag = "APMEX" Then
                cleanEX()
                GoTo 2000
            End If
            ' A tag shorter than three characters throws here, and the Catch goes straight on to
            ' clearing the Tag. Example: "(%)1234" becomes "1234".
            If Icon1.Tag.ToString.Chars(0) + Icon1.Tag.ToString.Chars(1) + Icon1.Tag.ToString.Chars(2) = "(%)" Then
                Icon1.Tag = Icon1.Tag.ToString.Remove(0, 3)
                ' The name is read while the process is still running, before the kill below.
                Dim processname As String = Process.GetProcessById(Icon1.Tag).ProcessName
                apmlist1.Items.Remove(processname)
            End If
            Dim proc As Process
            proc = Process.GetProcessById(Icon1.Tag)
            proc.Kill()
        Catch ex As Exception

        End Try
2000:
        Icon1.Tag = ""
    End Sub

    Private Sub Icon1_BalloonTipClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Icon1.BalloonTipClosed
        ' On Mono, ShowBalloonTip closes the balloon still open and so raises this event again
        ' inside the call; the flag ends that loop after one level.
        Static showing As Boolean
        If showing Then Exit Sub
        ' Timer1_Tick shows the next entry itself; on Mono its hiding of the icon raises this
        ' event, which would show a second entry at once.
        If Timer1.Enabled Then Exit Sub
        showing = True
        Try
            ' Shows the oldest log row for 3 seconds and sets its action tag. BalloonTipShown then
            ' removes that row, so each close brings up the next entry while Timer1 is off.
            If logs1.Items.Count > 0 Then
                Dim item As ListViewItem = logs1.Items(0)
                Icon1.ShowBalloonTip(3000, item.Text, item.SubItems(1).Text, ToolTipIcon.Info)
                Icon1.Tag = item.SubItems(2).Text
            Else
                Icon1.Tag = ""
            End If
        Catch ex As Exception

        End Try
        ' Reset here so the next close, outside the nested call, is handled again.
        showing = False
    End Sub

    ''' <summary>
    ''' Removes the head row of logs1, the one BalloonTipClosed just showed. Timer1 starts in both
    ''' branches, and its tick paces what follows.
    ''' </summary>
    Private Sub Icon1_BalloonTipShown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Icon1.BalloonTipShown
        If Not logs1.Items.Count = 0 Then
            logs1.Items(0).Remove()
            Timer1.Enabled = True
        Else
            Timer1.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Restores the window the same way as ToolStripMenuItem1_Click, including restarting the
    ''' timers.
    ''' </summary>
    Private Sub Icon1_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Icon1.MouseDoubleClick
        Me.WindowState = FormWindowState.Normal
        Me.Show()
        Me.BringToFront()
        Timer2.Enabled = True
        Timer3.Enabled = True
        Timer4.Enabled = True
        Timer8.Enabled = True
        Timer9.Enabled = True
    End Sub

    Private Sub taskcon1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles taskcon1.CheckedChanged
        ' Keeps the tray menu item in step. The colour follows the same white for on and
        ' LightSteelBlue for off scheme as the other option boxes.
        ConfirmBeforePerformingTasksToolStripMenuItem.Checked = taskcon1.Checked
        If taskcon1.Checked Then
            taskcon1.BackColor = Color.White
        Else
            taskcon1.BackColor = Color.LightSteelBlue
        End If
    End Sub

    Private Sub optnotter1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optnotter1.CheckedChanged
        ' Mirrors the box into the tray menu item. Together with the item's click handler, this
        ' keeps the two in step from either side.
        NotifyBeforeTerminationBlackProcessesToolStripMenuItem.Checked = optnotter1.Checked
        If optnotter1.Checked Then
            optnotter1.BackColor = Color.White
        Else
            optnotter1.BackColor = Color.LightSteelBlue
        End If
    End Sub

    Private Sub prcs1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles prcs1.KeyDown
        ' The Delete key in the process list does the same as MenuItem7, receiving the
        ' KeyEventArgs as e.
        If e.KeyCode = Keys.Delete Then
            MenuItem7_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Only the colour changes here. savesettings stores the value as OPT1 under BL.
    ''' </summary>
    Private Sub optexit1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optexit1.CheckedChanged
        If optexit1.Checked Then
            optexit1.BackColor = Color.White
        Else
            optexit1.BackColor = Color.LightSteelBlue
        End If
    End Sub

    ''' <summary>
    ''' Only the colour changes here. savesettings stores the value as OPT2 under BL.
    ''' </summary>
    Private Sub optnotexit1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optnotexit1.CheckedChanged
        If optnotexit1.Checked Then
            optnotexit1.BackColor = Color.White
        Else
            optnotexit1.BackColor = Color.LightSteelBlue
        End If
    End Sub

End Class
