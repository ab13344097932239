' Runs the form's automatic process management (APM) and its helper controls. These cover sampling
' one process's CPU use, locking or deleting a blacklisted executable, killing blacklisted and
' unrecognized processes, and showing queued notices as tray balloons. performapm runs the
' blacklist sweep (cleanBL) and then the unrecognized-process sweep (cleanEX), which hands each
' target to killEX through the EXtargetp field. option102 (prompt) or option103 (automatic) picks
' the mode, and option104 (log) or option105 (message box) picks how the user is told. Notices are
' queued in logs1, and Timer6 and Timer1 show them one at a time, using Icon1.Tag as the marker of
' a balloon in progress.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    '''<summary>
    ''' Timer Used to Extract The Cpu Usage
    ''' </summary>
    Private Sub Timer11_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer11.Tick
        Try
            ' ComboBox1.Tag is used as the PID of the watched process. Any failure, such as a
            ' process that has exited, is swallowed, and the tick does nothing.
            Dim proc As Process = Process.GetProcessById(ComboBox1.Tag)
            Dim final As Long = proc.TotalProcessorTime.TotalMilliseconds
            If ComboBox1.Tag <> Nothing Then
                ' Timer11.Tag keeps the processor time read on the previous tick. The first tick
                ' only stores it, so nothing is shown until the second tick.
                If Timer11.Tag = Nothing Then
                    Timer11.Tag = final
                Else

                    ' Processor time used since the last tick, in milliseconds, divided by 10. For
                    ' example, 700 ms used between ticks gives a difference of 70.
                    Dim difference As Decimal = (final - Timer11.Tag) / 10
                    ' More than one core can give over 100; the bar then stays full.
                    Me.cpubar1.Value = Math.Min(Convert.ToInt32(difference), cpubar1.Maximum)
                    Me.cpuusage1.Text = Decimal.Truncate(difference) & "%"
                    ' Colour bands: above 66 is red, between 33 and 66 is yellow, and below 33 is
                    ' green.
                    If difference > 66 Then cpubar2.BackColor = Color.Red
                    If difference < 66 And difference > 33 Then cpubar2.BackColor = Color.Yellow
                    If difference < 33 Then cpubar2.BackColor = Color.Green
                    ' Storing the new total makes each reading cover only one tick.
                    Timer11.Tag = final
                    Dim lin As String = ""
                    ' Builds a bar with one pipe per two units, rounded the way Math.Round does by
                    ' default (to even). A value of 70 gives 35 pipes, while 5 gives 2.5, which
                    ' rounds to 2.
                    Do Until lin.Length = Math.Round(difference * 0.5)
                        lin &= "|"
                    Loop
                    ' The newest sample goes to the top of the history list.
                    cpuhis1.Items.Insert(0, lin)
                End If

            End If
        Catch ex As Exception

        End Try
    End Sub


    Private Sub unlock1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles unlock1.Click
        ' The caption sets the direction: "Unlock" closes the held file, and any other caption
        ' opens and locks it.
        If unlock1.Text = "Unlock" Then
            Try
                ' Both branches act on the first selected row. With nothing selected, Item(0)
                ' throws and the error box is shown.
                Dim index As Integer = Blacklist1.SelectedIndices.Item(0)
                ' The file number comes from unlock1's Tag. Closing it releases the hold on the
                ' executable.
                Dim filenumber As Integer = unlock1.Tag
                FileSystem.FileClose(filenumber)
                ' A "-" in filenumber1 marks the row as no longer holding a file.
                filenumber1.Items(index) = "-"
                ' Removes the (LOCKED) suffix from the status column. The two checks cover enabled
                ' and disabled rows, and at most one can match.
                If Blacklist1.Items(index).SubItems(2).Text = "Enabled (LOCKED)" Then Blacklist1.Items(index).SubItems(2).Text = "Enabled"
                If Blacklist1.Items(index).SubItems(2).Text = "Disabled (LOCKED)" Then Blacklist1.Items(index).SubItems(2).Text = "Disabled"
            Catch ex As Exception
                MsgBox("The Following Error occurred while trying to Unlock the Process ..." & vbCr & vbCr & ex.Message, MsgBoxStyle.Critical, "Error !")
            End Try
        Else
            Try
                Dim index As Integer = Blacklist1.SelectedIndices.Item(0)
                ' FreeFile gives the next unused VB file number. Opening the path in column 1 with
                ' LockReadWrite stops other processes from reading or writing the executable while
                ' the file stays open.
                Dim filen As Integer = FileSystem.FreeFile
                FileSystem.FileOpen(filen, Blacklist1.Items(index).SubItems(1).Text, OpenMode.Random, OpenAccess.ReadWrite, OpenShare.LockReadWrite)
                ' The entry's own row of filenumber1 holds the open file number, or "-" after unlocking.
                filenumber1.Items(index) = filen
                ' Adds the (LOCKED) suffix for whichever status the row had.
                If Blacklist1.Items(index).SubItems(2).Text = "Enabled" Then Blacklist1.Items(index).SubItems(2).Text = "Enabled (LOCKED)"
                If Blacklist1.Items(index).SubItems(2).Text = "Disabled" Then Blacklist1.Items(index).SubItems(2).Text = "Disabled (LOCKED)"
            Catch ex As Exception
                MsgBox("The Following Error occurred while trying to Lock the Process ..." & vbCr & vbCr & ex.Message, MsgBoxStyle.Critical, "Error !")
            End Try
        End If
        ' Runs the list's selection handler after either branch, so it sees the updated status
        ' text.
        Blacklist1_SelectedIndexChanged(sender, e)
    End Sub

    ''' <summary>
    ''' A checked option gets a white background and an unchecked one gets LightSteelBlue, which
    ''' shows its state at a glance.
    ''' </summary>
    Private Sub optlock1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optlock1.CheckedChanged
        If optlock1.Checked = True Then
            optlock1.BackColor = Color.White
        Else
            optlock1.BackColor = Color.LightSteelBlue
        End If
    End Sub

    ''' <summary>
    ''' Uses the same white and LightSteelBlue scheme as optlock1.
    ''' </summary>
    Private Sub optdel1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optdel1.CheckedChanged
        If optdel1.Checked = True Then
            optdel1.BackColor = Color.White
        Else
            optdel1.BackColor = Color.LightSteelBlue
        End If
    End Sub

    Private Sub MenuItem21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem21.Click
        Try
            ' Deletes the executable at the path in column 1 of the first selected blacklist row.
            ' If that fails, for example because nothing is selected, the error is shown.
            FileSystem.Kill(Blacklist1.SelectedItems(0).SubItems(1).Text)
        Catch ex As Exception
            MsgBox("The Following Error occurred while trying to Remove the process EXE File ..." & vbCr & vbCr & ex.Message, MsgBoxStyle.Critical, "Error !")
        End Try
    End Sub

    Private Sub MenuItem20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem20.Click
        ' Errors here are ignored, since the shared handler reports its own failures in message
        ' boxes.
        On Error Resume Next
        unlock1_Click(sender, e)
    End Sub

    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click
        ' Settings are saved first. Hiding the tray icon before End stops the application keeps
        ' the icon from staying in the tray.
        savesettings()
        Icon1.Visible = False
        End
    End Sub

    Private Sub option10_CheckChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles option10.CheckedChanged
        Try
            ' Master switch: it enables or disables every APM menu item together. The APM timer
            ' stops with it, and runs again only while option100 is checked.
            If option10.Checked = False Then
                option100.Enabled = False
                option102.Enabled = False
                option101.Enabled = False
                apmnotificationsettings1.Enabled = False
                apmlistdropdown1.Enabled = False
                apmlistdropdown2.Enabled = False
                option106.Enabled = False
                option1060.Enabled = False
                Timer10.Enabled = False
                apmindicator1.Hide()
                PerformAutomaticProcessManagementToolStripMenuItem.Enabled = False
            Else
                option100.Enabled = True
                option102.Enabled = True
                option101.Enabled = True
                apmnotificationsettings1.Enabled = True
                apmlistdropdown1.Enabled = True
                apmlistdropdown2.Enabled = True
                option106.Enabled = True
                option1060.Enabled = True
                Timer10.Enabled = option100.Checked
                apmindicator1.Show()
                PerformAutomaticProcessManagementToolStripMenuItem.Enabled = True
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' One APM pass in two stages. When neither option102 nor option103 is checked, both sweeps are
    ''' called with no prompt or notice.
    ''' </summary>
    Private Sub performapm()
        Try
            ' Timer10 is off during the pass and is set from option100 at the end. A Cancel answer
            ' returns before that step, which leaves Timer10 off.
            Timer10.Enabled = False
            '#########################################################################################################################################################
            '######################################################################## Clean all black Processes ####################################################
            '#########################################################################################################################################################

            If Blacklist1.Items.Count <> 0 Then
                Try
                    If option102.Checked = True Then
                        If option105.Checked = True Then


                            Dim asn As MsgBoxResult = MsgBox("Process Manager is Scheduled To Perform an Automatic Process Management" & Chr(13) & Chr(13) & "Do You want Process Manager to Clean Out All The Black Processes including the Disabled Ones ?", MsgBoxStyle.YesNoCancel + MsgBoxStyle.Question, "Confirm !")
                            If asn = MsgBoxResult.Cancel Then
                                ' Cancel ends the whole pass, extra processes included. No,
                                ' through Exit Try, skips only the blacklist stage.
                                Exit Sub
                            ElseIf asn = MsgBoxResult.No Then
                                Exit Try
                            ElseIf asn = MsgBoxResult.Yes Then
                                cleanBL()
                            End If
                        Else
                            ' In prompt mode without message boxes, the request is queued in
                            ' logs1. Its third column, APMBL, becomes Icon1.Tag when its balloon
                            ' is shown.
                            logs1.Items.Add("Automatic Process Management")
                            logs1.Items(logs1.Items.Count - 1).SubItems.Add("To Terminate All The Black Processes Including The Disabled Ones ..." & vbCr & "- Click Here")
                            logs1.Items(logs1.Items.Count - 1).SubItems.Add("APMBL")
                        End If
                    Else
                        If option103.Checked = True Then
                            If option105.Checked = True Then
                                Dim ask As MsgBoxResult = MsgBox("Process Manager is Scheduled To Perform an Automatic Process Management", MsgBoxStyle.OkOnly + MsgBoxStyle.Question, "Information !")
                                If ask = MsgBoxResult.Ok Then cleanBL()
                            Else
                                ' In automatic mode with logging, a notice tagged "0" is queued
                                ' and the sweep runs at once.
                                logs1.Items.Add("Automatic Process Management")
                                logs1.Items(logs1.Items.Count - 1).SubItems.Add("APM Will Now Terminate All The Black Processes Including The Disabled Ones")
                                logs1.Items(logs1.Items.Count - 1).SubItems.Add("0")
                                cleanBL()
                            End If

                        Else
                            cleanBL()


                        End If
                    End If

                Catch ex As Exception
                    MsgBox("The Following Error Occurred When Trying To Perform an APM ..." & Chr(13) & Chr(13) & ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Error !")
                End Try
            End If

            Try
                ' The second stage follows the same mode logic as the first. Here, No just moves
                ' on to restoring Timer10.
                If option102.Checked = True Then
                    If option105.Checked = True Then


                        Dim asn As MsgBoxResult = MsgBox("Process Manager is Scheduled To Perform an Automatic Process Management" & Chr(13) & Chr(13) & "Do You want Process Manager to Clean Out All The Extra Processes ?", MsgBoxStyle.YesNoCancel + MsgBoxStyle.Question, "Confirm !")
                        If asn = MsgBoxResult.Cancel Then
                            Exit Sub
                        ElseIf asn = MsgBoxResult.No Then
                        ElseIf asn = MsgBoxResult.Yes Then
                            cleanEX()
                        End If
                    Else
                        logs1.Items.Add("Automatic Process Management")
                        logs1.Items(logs1.Items.Count - 1).SubItems.Add("To Terminate All The Excessive Processes ..." & vbCr & "- Click Here")
                        ' Prompt-mode requests for this stage carry the tag APMEX.
                        logs1.Items(logs1.Items.Count - 1).SubItems.Add("APMEX")
                    End If
                Else
                    If option103.Checked = True Then
                        If option105.Checked = True Then
                            Dim ask As MsgBoxResult = MsgBox("Process Manager is Scheduled To Perform an Automatic Process Management", MsgBoxStyle.OkOnly + MsgBoxStyle.Question, "Information !")
                            If ask = MsgBoxResult.Ok Then cleanEX()
                        Else
                            logs1.Items.Add("Automatic Process Management")
                            logs1.Items(logs1.Items.Count - 1).SubItems.Add("APM is Terminating All The Excessive Processes")
                            logs1.Items(logs1.Items.Count - 1).SubItems.Add("0")
                            cleanEX()
                        End If

                    Else
                        cleanEX()
                    End If
                End If
                If option100.Checked = True Then
                    Timer10.Enabled = True
                Else
                    Timer10.Enabled = False
                End If
            Catch ex As Exception
            End Try
        Catch ex As Exception
            MsgBox("The Following Error Occurred When Trying To Perform an APM ..." & Chr(13) & Chr(13) & ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Error !")
        End Try
    End Sub

    Private Sub cleanEX()
        Try

            ' Scans every running process and passes each unrecognized one to killEX. PIDs 0 and 4
            ' and processes named csrss or winlogon are never checked. A process whose main
            ' module's company is "Microsoft Corporation" is kept.
            Dim processes As Array = Process.GetProcesses
            Dim count As Long = processes.LongLength
            Dim index As Integer
            For index = 0 To count - 1
                ' A process that cannot be read, for example one whose MainModule this one cannot
                ' open, is skipped and the scan goes on with the next one.
                Try
                    Dim proc As Process = processes.GetValue(index)
                    Dim pid As Integer = proc.Id

                    If pid <> 4 And pid <> 0 And proc.ProcessName <> "csrss" And proc.ProcessName <> "winlogon" Then
                        If proc.MainModule.FileVersionInfo.CompanyName <> "Microsoft Corporation" Then
                            ' VB string comparison treats Nothing as empty, so a missing company
                            ' name also goes to the Else branch and makes the process a target.
                            If proc.MainModule.FileVersionInfo.CompanyName <> "" Then
                                ' A process with a company name is kept only when Comments,
                                ' FileDescription, LegalCopyright and LegalTrademarks are all
                                ' non-empty. One empty field is enough to make it a target.
                                If proc.MainModule.FileVersionInfo.Comments <> "" And proc.MainModule.FileVersionInfo.FileDescription <> "" And proc.MainModule.FileVersionInfo.LegalCopyright <> "" And proc.MainModule.FileVersionInfo.LegalTrademarks <> "" Then
                                Else
                                    ' killEX reads its target only from EXtargetp, so the field is
                                    ' set right before each call.
                                    EXtargetp = proc
                                    killEX()
                                End If
                            Else
                                EXtargetp = proc
                                killEX()
                            End If


                        End If
                    Else
                    End If
                Catch ex2 As Exception
                End Try
            Next

            ' The completion notice follows the same mode choices. With neither mode checked, no
            ' notice is given.
            If option102.Checked = True Then
                If option105.Checked = True Then
                    MsgBox("Congratulations !" & Chr(13) & Chr(13) & "Process Manager Has Completed Automatic Process Management", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "Information !")
                Else
                    logs1.Items.Add("Automatic Process Management")
                    logs1.Items(logs1.Items.Count - 1).SubItems.Add("Congratulations !" & vbCr & "- APM is Complete")
                    logs1.Items(logs1.Items.Count - 1).SubItems.Add("0")
                End If
            Else
                If option103.Checked = True Then
                    If option105.Checked = True Then
                        MsgBox("Congratulations !" & Chr(13) & Chr(13) & "Process Manager Has Completed Automatic Process Management", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "Information !")
                    Else
                        logs1.Items.Add("Automatic Process Management")
                        logs1.Items(logs1.Items.Count - 1).SubItems.Add("Congratulations !" & vbCr & "- APM is Complete")
                        logs1.Items(logs1.Items.Count - 1).SubItems.Add("0")
                    End If
                End If
            End If


        Catch ex As Exception
            MsgBox("The Following Error Occurred When Trying To Clean Excessive List ..." & Chr(13) & Chr(13) & ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Error !")
        End Try

    End Sub

    Private Sub killEX()
        Try
            ' Acts on EXtargetp by mode. Prompt mode only asks or queues, while automatic mode
            ' kills, either after logging or once the message box is closed. With neither mode
            ' checked, nothing is done to the process.
            If option102.Checked = True Then
                If option104.Checked = True Then
                    logs1.Items.Add(EXtargetp.ProcessName)
                    logs1.Items(logs1.Items.Count - 1).SubItems.Add("- Unrecognized Process" & vbCr & "Click Here To Terminate This Process")
                    ' The PID in the third column becomes Icon1.Tag when this entry's balloon is
                    ' shown.
                    logs1.Items(logs1.Items.Count - 1).SubItems.Add(EXtargetp.Id)
                Else
                    Dim answer As MsgBoxResult = MsgBox(EXtargetp.ProcessName & Chr(13) & "- Unrecognized Process" & Chr(13) & Chr(13) & "Do You Want To Terminate This Process ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Confirm !")
                    If answer = MsgBoxResult.Yes Then
                        EXtargetp.Kill()
                    ElseIf answer = MsgBoxResult.No Then
                        ' No leaves the process running, and cleanEX goes on to the next one.
                        Exit Sub
                    End If
                End If
            Else
                If option103.Checked = True Then
                    If option104.Checked = True Then
                        logs1.Items.Add(EXtargetp.ProcessName)
                        logs1.Items(logs1.Items.Count - 1).SubItems.Add("- Unrecognized Process" & vbCr & "Terminating This Process ...")
                        logs1.Items(logs1.Items.Count - 1).SubItems.Add("0")
                        EXtargetp.Kill()
                    Else
                        ' The box reports the termination before Kill runs, and the process is
                        ' killed once the box is closed.
                        Dim answer As MsgBoxResult = MsgBox(EXtargetp.ProcessName & Chr(13) & Chr(13) & "- Unrecognized Process was Terminated", MsgBoxStyle.OkOnly + MsgBoxStyle.Question, "Information !")
                        If answer = MsgBoxResult.Ok Then EXtargetp.Kill()
                    End If
                End If
            End If
        Catch ex As Exception
            MsgBox("The Following Error Occurred When Trying To Terminate a Process ..." & Chr(13) & Chr(13) & ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Error !")
        End Try

    End Sub

    Private Sub cleanBL()
        Try
            ' Kills every running process whose name matches the text of each blacklist row.
            ' Disabled rows are included, since the status column is not read. Any exception, such
            ' as a process exiting before Kill, ends the whole sweep with one error box. An empty
            ' list throws on row 0.
            Dim index As Integer = 0
            Dim subindex As Integer = 0
            Dim name As String = Nothing
            Dim processes As Array
            Dim count As Long
            Dim proc As Process
            Do
                name = Blacklist1.Items(index).Text()
                processes = Process.GetProcessesByName(name)
                count = processes.LongLength
                subindex = 0
                If Not count = 0 Then
                    Do
                        proc = processes.GetValue(subindex)
                        proc.Kill()
                        ' Steps through the matches and stops after the last one. With 3 matches,
                        ' subindex takes 0, 1 and 2 and leaves when it equals count - 1.
                        If Not subindex = count - 1 Then subindex += 1 Else Exit Do
                    Loop
                End If
                ' The outer loop moves through the rows the same way, stopping at index
                ' Items.Count - 1.
                If Not index = Blacklist1.Items.Count - 1 Then index += 1 Else Exit Do
            Loop
        Catch ex As Exception
            MsgBox("The Following Error Occurred When Trying To Clean Black List ..." & Chr(13) & Chr(13) & ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Error !")
        End Try
    End Sub


    Private Sub PerformAutomaticProcessManagementToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PerformAutomaticProcessManagementToolStripMenuItem.Click
        performapm()
    End Sub

    Private Sub option104_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles option104.Click
        Try
            ' option104 (log) and option105 (message box) work as a pair. Each click on either one
            ' flips both, so exactly one is checked afterwards.
            If option104.Checked = True Then
                option104.Checked = False
                option105.Checked = True
            Else
                option104.Checked = True
                option105.Checked = False
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub option105_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles option105.Click
        Try
            ' Mirror of option104_Click, seen from option105's side.
            If option105.Checked = False Then
                option104.Checked = False
                option105.Checked = True
            Else
                option104.Checked = True
                option105.Checked = False
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub Timer6_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer6.Tick
        ' Shows the oldest queued entry only while Icon1.Tag is empty. The entry's third column
        ' then becomes the Tag, which blocks further balloons from this timer until Timer1
        ' replaces or clears it.
        If Icon1.Tag = "" Then
            If logs1.Items.Count = 0 Then
            Else
                Dim itm As ListViewItem = logs1.Items(0)
                Icon1.ShowBalloonTip(3000, itm.Text, itm.SubItems(1).Text, ToolTipIcon.Info)
                Icon1.Tag = itm.SubItems(2).Text
            End If
        Else
        End If
    End Sub

    Private Sub option102_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles option102.Click
        ' option102 and option103 exclude each other. Checking one unchecks the other, and
        ' unchecking leaves both off, which is the silent case in performapm.
        If option102.Checked = True Then
            option102.Checked = False
        Else
            option102.Checked = True
            option103.Checked = False
        End If
    End Sub

    Private Sub option103_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles option103.Click
        ' Same rule as option102_Click, with the roles swapped.
        If option103.Checked = True Then
            option103.Checked = False
        Else
            option103.Checked = True
            option102.Checked = False
        End If
    End Sub


    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Hiding and re-showing the tray icon removes the balloon on screen before the next one is
        ' shown.
        Icon1.Visible = False
        Icon1.Visible = True
        Try
            ' Icon1_BalloonTipShown dropped the entry on screen, so index 0 is the next one.
            If logs1.Items.Count > 0 Then
                Dim itm As ListViewItem = logs1.Items(0)
                Icon1.ShowBalloonTip(3000, itm.Text, itm.SubItems(1).Text, ToolTipIcon.Info)
                Icon1.Tag = itm.SubItems(2).Text
            Else
                ' With the queue empty, the tag is cleared so that Timer6 shows the next entry.
                Icon1.Tag = ""
            End If
        Catch ex As Exception
        End Try
        ' Timer1 is one-shot: it turns itself off after each run.
        Timer1.Enabled = False
    End Sub

    Private Sub balloontimeout1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles balloontimeout1.TextChanged
        Try
            Dim valu As String = balloontimeout1.Text
            ' Only the first character is tested, because a String passed as a Char becomes its
            ' first character. "250" passes and sets Timer1 to 250 ms. If the assignment throws,
            ' for example because the text is not a whole number, the error is swallowed.
            If Char.IsNumber(valu) = True Then
                Timer1.Interval = valu
            Else
                MsgBox("Please Select a Number That is Above Zero", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Error !")
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub balloontimeout1_SelectedIndexchanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles balloontimeout1.SelectedIndexChanged
        Try
            Dim valu As String = balloontimeout1.Text
            ' Same check as the TextChanged handler, so a value picked from the list takes effect
            ' as well as a typed one.
            If Char.IsNumber(valu) = True Then
                Timer1.Interval = valu
            Else
                MsgBox("Please Select a Number That is Above Zero", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Error !")
            End If
        Catch ex As Exception
        End Try
    End Sub
End Class
