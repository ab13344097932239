' Watches running processes on a timer and reacts to ones that use much CPU or stop responding.
' Each Timer10 tick takes a process snapshot, skips core processes and this program, and passes
' the rest to checkprocess. checkprocess compares each process's CPU time with the reading kept in
' CPtimes from the previous tick, then either pauses scanning or hands an issue text to CPinform.
' CPinform kills processes on the apmlist2 list, or asks the user or writes a row to logs1,
' depending on option102 and option105. Timer10.Tag and CPtargetp together hold a pause: a stored
' CPU-time reading of one busy process that stops scanning until its usage drops or it exits. The
' remaining handlers edit the three apmlist lists and keep the on/off options in step.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private Sub Timer10_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer10.Tick
        ' Timer10.Tag is either Nothing, meaning normal scanning, or the TotalProcessorTime in
        ' milliseconds of CPtargetp taken when checkprocess started a pause.
        If Timer10.Tag = Nothing Then '// CPU Reset Timer is Nothing
            apmcondition1.Text = "Continuous APM is Enabled"
            ' Flipping Visible on every scanning tick makes the indicator blink while continuous
            ' APM is working; the paused branch below keeps it shown steadily.
            If apmindicator1.Visible Then
                apmindicator1.Visible = False
            Else
                apmindicator1.Visible = True
            End If
            ' Any exception during enumeration is swallowed, so the rest of that tick is skipped
            ' and the next tick starts over. If the loop is cut short, CParray keeps the older
            ' snapshot.
            Try
                Dim PArray As Array
                Dim ArraySize As Long
                Dim p As Process
                PArray = Process.GetProcesses() '//  GET PROCESSES
                ArraySize = PArray.LongLength '// GET ARRAY SIZE
                ' The first tick after CParray is Nothing only stores the snapshot. Processes are
                ' handed to checkprocess from the following tick, which keeps a first reading of
                ' each and checks it from the tick after that.
                If CParray Is Nothing Then
                    CParray = PArray
                Else
                    For index As Integer = 0 To ArraySize - 1
                        ' The test below skips process Ids 0 and 4, the winlogon and csrss
                        ' processes by name, and this program's own process, so none of them ever
                        ' reaches checkprocess.
                        p = PArray.GetValue(index) '// LOOP THROUGH PROCESSES
                        '// DETECT CORE PROCESSES
                        If p.Id = 0 Or p.Id = 4 Or p.ProcessName = "winlogon" Or p.ProcessName = "csrss" Or p.Id = Process.GetCurrentProcess.Id Then
                            '// IGNORE CORE PROCESSES
                        Else
                            ' CPtargetp is set to every process handed on, so after a full loop it
                            ' holds the last one checked unless checkprocess set it during a
                            ' pause.
                            CPtargetp = p
                            checkprocess(p) '// POINT TO CHECKPROCESS
                        End If
                    Next
                    ' In this code CParray is only tested against Nothing, so storing the new
                    ' snapshot mainly records that a first tick has already run.
                    CParray = PArray
                End If
            Catch ex As Exception
            End Try
        Else
            ' Paused state: the Tag holds a reading, and no process is scanned until the pause
            ' ends.
            apmcondition1.Text = "Continuous APM is Temporarily Disabled" '//  CPU RESET TIMER IS RUNNING
            apmindicator1.Show()
            ' When the paused process has exited, the Tag is cleared and normal scanning resumes
            ' on the next tick.
            If CPtargetp.HasExited Then
                Timer10.Tag = Nothing
            Else
                Dim TpTime As Integer
                Dim PTotalTime As Integer
                Dim TotalPercent As Integer
                TpTime = Timer10.Tag
                PTotalTime = CPtargetp.TotalProcessorTime.TotalMilliseconds
                ' The extra CPU milliseconds since the pause began, divided by 100. For example,
                ' 9,500 ms more gives 95, so the pause holds. 8,000 ms gives 80, which is under 90
                ' and clears the Tag, so full scanning resumes on the next tick.
                TotalPercent = (PTotalTime - TpTime) / 100
                ' While the result stays at 90 or more, the Tag keeps the reading from the start
                ' of the pause, so every later tick measures from that same base.
                If TotalPercent < 90 Then
                    Timer10.Tag = Nothing
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Called once per scanned process per tick. It reads and updates CPtimes by process Id and
    ''' then makes at most one of these moves: starting a pause, calling CPinform, or returning with
    ''' no action.
    ''' </summary>
    Private Sub checkprocess(ByVal p As Process)
        '// CHECK PROCESS FOR  APM PROCESSING FUNCTION
        Try
            Dim PreviousT As Integer '// Time at the previous tick
            Dim TotalT As Integer '// Used to compare new and old process time
            Dim CpuUsage As Integer '// CPU Usage Of The Process
            Dim Issue As String
            Dim IsResponding As Boolean '// Is responding or not

            PreviousT = 0
            TotalT = p.TotalProcessorTime.TotalMilliseconds
            CpuUsage = 0
            Issue = Nothing
            ' PreviousT is the reading of the previous tick. A process seen for the first time only
            ' has its reading kept, and is checked from the next tick on.
            If Not CPtimes.ContainsKey(p.Id) Then
                ' The first reading is stored, and the method leaves before any usage is worked
                ' out, because there is no earlier value to subtract.
                CPtimes(p.Id) = TotalT
                Exit Sub
            End If
            PreviousT = CPtimes(p.Id)
            ' The new reading is stored before the exclusion check, so processes on the exclusion
            ' list still get fresh readings. They are then ready to be checked at once if they are
            ' removed from the list.
            CPtimes(p.Id) = TotalT
            ' The difference in milliseconds over the one-second tick is divided by 10. VB "/"
            ' gives a Double, and assigning it to an Integer rounds half to even. For example,
            ' 955 ms gives 95.5, which becomes 96.
            CpuUsage = (TotalT - PreviousT) / 10
            ' Names are compared in lower case on both sides, so exclusion entries match whatever
            ' their case. Each entry must equal the whole process name.
            For I = 0 To apmlist1.Items.Count - 1
                '// CHECK EXCLUSION LIST
                If p.ProcessName.ToLower = apmlist1.Items(I).ToString.ToLower Then
                    Exit Sub
                End If
            Next
            ' Reading Responding can throw, for example for a process that has just exited.
            ' IsResponding then keeps its default of False, so the process is treated as not
            ' responding.
            Try
                IsResponding = p.Responding
            Catch ex As Exception
            End Try
            ' A usage of 90 or more counts as extremely high. With option107 off and the process
            ' still responding, none of the later branches apply either, because each of them
            ' needs IsResponding to be False.
            If CpuUsage > 89 Then  '// Basic cpu usage is extremely high
                ' With option107 checked, no report is made. The process's current CPU time goes
                ' into the Tag and the process becomes CPtargetp, which switches Timer10 into its
                ' paused branch from the next tick.
                If option107.Checked Then
                    Timer10.Tag = p.TotalProcessorTime.TotalMilliseconds
                    CPtargetp = p
                    apmindicator1.Show()
                    Exit Sub
                ElseIf IsResponding = False Then
                    ' MainModule can throw for processes this program cannot open; the outer Catch
                    ' then ends the method with no report. An empty CompanyName adds the
                    ' Unrecognized Process line to the issue text.
                    If p.MainModule.FileVersionInfo.CompanyName = "" Then
                        '// unrecognized process
                        Issue = "- Unrecognized Process"
                    End If
                    ' When Issue is still Nothing it joins as an empty string, so the text starts
                    ' with a carriage return.
                    CPinform(Issue & vbCr & "- Extremely High CPU Usage" & vbCr & "- Not Responding", p)
                    Exit Sub
                End If
            End If
            ' Only processes that are not responding are reported in this band and in the ones
            ' below. For example, a responding process at 70 gets no action.
            If CpuUsage > 50 Then
                If IsResponding = False Then
                    '// Basic cpu usage is high
                    If p.MainModule.FileVersionInfo.CompanyName = "" Then
                        '// unrecognized process
                        Issue = "- Unrecognized Process"
                    End If
                    CPinform(Issue & vbCr & "- High CPU Usage" & vbCr & "- Not Responding", p)
                    Exit Sub
                End If
            End If
            ' The bounds are strict, so usages of exactly 50 or exactly 20 match none of the
            ' bands. A non-responding process at those values gets no report.
            If CpuUsage < 50 And CpuUsage > 20 Then
                If IsResponding = False Then
                    '// Basic cpu usage is average
                    If p.MainModule.FileVersionInfo.CompanyName = "" Then
                        '// unrecognized process
                        Issue = "- Unrecognized Process"
                    End If
                    CPinform(Issue & vbCr & "- Average CPU Usage" & vbCr & "- Not Responding", p)
                    Exit Sub
                End If
            End If
            ' This band covers 0 to 19, and also a negative difference if a reading went down.
            If CpuUsage < 20 Then
                If IsResponding = False Then
                    '// Basic cpu usage is low
                    If p.MainModule.FileVersionInfo.CompanyName = "" Then
                        '// unrecognized process
                        Issue = "- Unrecognized Process"
                    End If
                    CPinform(Issue & vbCr & "- Low CPU Usage" & vbCr & "- Not Responding", p)
                    Exit Sub
                End If
            End If
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' s is the issue text built by checkprocess, and p is the process it describes. An empty s
    ''' skips both blocks.
    ''' </summary>
    Private Sub CPinform(ByVal s As String, ByVal p As Process)
        Try
            If s <> "" Then
                Dim ap As String
                ap = Nothing
                ' Unlike the exclusion check, names here are compared with their case. A match on
                ' the inclusion list kills the process without asking and returns before any
                ' prompt or log.
                For I = 0 To apmlist2.Items.Count - 1
                    ap = apmlist2.Items(I)
                    If p.ProcessName = ap Then
                        p.Kill()
                        Exit Sub
                    End If
                Next
            End If
        Catch ex As Exception
        End Try
        ' This block is reached when no inclusion entry matched, or when the first block threw.
        Try
            If s <> "" Then
                ' option102 and option105 choose the outcome. With both checked, the user is
                ' asked. With only option102, a row is logged. With only option105, the user is
                ' asked and a refusal is logged. With neither, nothing happens.
                If option102.Checked Then
                    If option105.Checked Then '// ask before terminating
                        Dim MB As MsgBoxResult
                        ' Yes kills the process and No returns. Cancel adds the name to apmlist1,
                        ' so checkprocess skips the process from the next tick on.
                        MB = MsgBox(p.ProcessName & vbCr & vbCr & "This Process Has The Following Issues ..." & vbCr & s & vbCr & vbCr & "Do You Want To Terminate This Process ?" & vbCr & vbCr & "[CANCEL] To Add This Process to Exclusion List Of APM", MsgBoxStyle.YesNoCancel + MsgBoxStyle.Information, "Automatic Process Management")
                        If MB = MsgBoxResult.Yes Then
                            p.Kill()
                        End If
                        If MB = MsgBoxResult.No Then
                            Exit Sub
                        End If
                        If MB = MsgBoxResult.Cancel Then
                            '// Add to exclusion list
                            apmlist1.Items.Add(p.ProcessName)
                        End If
                    Else
                        ' With an empty log, the row is added only when Icon1.Tag does not already
                        ' hold "(%)" followed by this Id. The third column stores that same marker
                        ' to tie the row to the process.
                        If logs1.Items.Count = 0 Then
                            If Icon1.Tag <> "(%)" & p.Id Then
                                logs1.Items.Add(p.ProcessName)
                                logs1.Items(logs1.Items.Count - 1).SubItems.Add(s & vbCr & vbCr & "Click Here To Terminate This Process")
                                logs1.Items(logs1.Items.Count - 1).SubItems.Add("(%)" & p.Id)
                                apmlist1.Items.Add(p.ProcessName)
                            End If
                        Else
                            ' Only the newest row is checked for a repeat. The name is also added
                            ' to apmlist1, so the same process is normally logged only once.
                            If logs1.Items(logs1.Items.Count - 1).SubItems(2).Text = "(%)" & p.Id Then
                                '// already processed !
                            Else
                                logs1.Items.Add(p.ProcessName)
                                logs1.Items(logs1.Items.Count - 1).SubItems.Add(s & vbCr & vbCr & " Click Here To Terminate This Process")
                                logs1.Items(logs1.Items.Count - 1).SubItems.Add("(%)" & p.Id)
                                apmlist1.Items.Add(p.ProcessName)
                            End If
                        End If
                    End If
                Else
                    If option105.Checked Then '//ask before terminating
                        Dim MB As MsgBoxResult
                        MB = MsgBox(p.ProcessName & vbCr & vbCr & "This Process Has The Following Issues ..." & vbCr & vbCr & s & vbCr & vbCr & "Do You Want To Terminate This Process ?" & vbCr & vbCr & "[CANCEL] To Add This Process to Exclusion List Of APM", MsgBoxStyle.YesNoCancel + MsgBoxStyle.Information, "Automatic Process Management")
                        ' In this branch both No and Cancel fall through to logging a
                        ' "Terminating" row and excluding the process.
                        If MB = MsgBoxResult.Yes Then
                            p.Kill()
                        Else
                            If logs1.Items.Count = 0 Then
                                If Icon1.Tag <> "(%)" & p.Id Then
                                    logs1.Items.Add(p.ProcessName)
                                    logs1.Items(logs1.Items.Count - 1).SubItems.Add(s & vbCr & vbCr & " Terminating This Process ...")
                                    ' Rows from this branch store "0" in the third column, so the
                                    ' newest-row test below never matches them. It is the apmlist1
                                    ' entry that stops repeats.
                                    logs1.Items(logs1.Items.Count - 1).SubItems.Add("0")
                                    apmlist1.Items.Add(p.ProcessName)
                                End If
                            Else
                                If logs1.Items(logs1.Items.Count - 1).SubItems(2).Text = "(%)" & p.Id Then
                                    '// already processed !
                                Else
                                    logs1.Items.Add(p.ProcessName)
                                    logs1.Items(logs1.Items.Count - 1).SubItems.Add(s & vbCr & vbCr & " Terminating This Process ...")
                                    logs1.Items(logs1.Items.Count - 1).SubItems.Add("0")
                                    apmlist1.Items.Add(p.ProcessName)
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        Catch ex As Exception
            ' Unlike the other handlers in this path, an error here is shown to the user.
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub option100_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles option100.CheckedChanged
        '// Enables or disables continuous APM procedures
        If option100.Checked = True Then
            ' Turning Timer10 on or off is the only switch for the whole scanning cycle. A pause
            ' stored in Timer10.Tag stays in place while the timer is off.
            Timer10.Enabled = True
            apmindicator1.Show()
        Else
            Timer10.Enabled = False
            apmindicator1.Hide()
        End If
    End Sub

    Private Sub option106_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles option106.CheckedChanged
        '// enable exclusion list subitem
        If option106.Checked = True Then
            option1060.Enabled = True
        Else
            option1060.Enabled = False
        End If
    End Sub

    Private Sub apmlistadd1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles apmlistadd1.Click
        '// CPU BOOST EXCLUDE LIST - ADD
        Try
            ' For strings, VB treats an empty Text as equal to Nothing, so a blank entry shows the
            ' error message instead of adding an item. Duplicate names are not checked.
            If apmlist1.Text <> Nothing Then
                apmlist1.Items.Add(apmlist1.Text)
                apmlist1.Text = ""
                ' The dropdown is opened again so the user sees the changed list right away.
                apmlistdropdown1.ShowDropDown()
            Else
                MsgBox("Please Fill The Entry With a Process Name And Try Again", MsgBoxStyle.Critical, "Error !")
            End If
        Catch ex As Exception
            MsgBox("An Error Occurred While Trying to Add The Process to APM Exclusion List", MsgBoxStyle.Critical, "Error !")
        End Try
    End Sub

    Private Sub apmlistremove1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles apmlistremove1.Click
        '// CPU BOOST EXCLUDE LIST - REMOVE
        Try
            ' With nothing selected, SelectedIndex is -1 and RemoveAt throws, which shows the
            ' error message.
            apmlist1.Items.RemoveAt(apmlist1.SelectedIndex)
            apmlistdropdown1.ShowDropDown()
        Catch ex As Exception
            MsgBox("An Error Occurred While Trying to Remove The Process From APM Exclusion List", MsgBoxStyle.Critical, "Error !")
        End Try
    End Sub

    Private Sub apmlistclear1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles apmlistclear1.Click
        '// CPU BOOST EXCLUDE LIST - CLEAR
        Try
            apmlist1.Items.Clear()
            apmlistdropdown1.ShowDropDown()
        Catch ex As Exception
            MsgBox("An Error Occurred While Clear APM Exclusion List", MsgBoxStyle.Critical, "Error !")
        End Try
    End Sub

    Private Sub MenuItem27_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem27.Click
        '// ADD APPLICATION TO CPU BOOST EXCLUDE LIST - APPLICATION LIST
        Try
            Dim P As String
            ' The fourth column of the selected app1 row holds a process Id as text, which VB
            ' converts for GetProcessById. No selection, or a process that has already exited,
            ' throws and shows the message.
            P = Process.GetProcessById(app1.SelectedItems(0).SubItems(3).Text).ProcessName
            apmlist1.Items.Add(P)
        Catch ex As Exception
            MsgBox("Please Ensure That You Have Selected an Application From The Applications List and Try Again", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Error !")
        End Try
    End Sub

    Private Sub MenuItem28_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem28.Click
        '// ADD PROCESS TO CPU BOOST EXCLUDE LIST - PROCESSES LIST
        Try
            Dim P As String
            ' Here the Id is read from the second column of the selected prcs1 row.
            P = Process.GetProcessById(prcs1.SelectedItems(0).SubItems(1).Text).ProcessName
            apmlist1.Items.Add(P)
        Catch ex As Exception
            MsgBox("Please Ensure That You Have Selected a Process From The Processes List and Try Again", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Error !")
        End Try
    End Sub

    Private Sub apmlistadd2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles apmlistadd2.Click
        '// CPU BOOST INCLUDE LIST - INCLUDE LIST
        Try
            ' Same pattern as the exclusion list: a blank entry is refused. Names added here are
            ' later matched with case against ProcessName in CPinform.
            If apmlist2.Text <> Nothing Then
                apmlist2.Items.Add(apmlist2.Text)
                apmlist2.Text = ""
                apmlistdropdown2.ShowDropDown()
            Else
                MsgBox("Please Fill The Entry With a Process Name And Try Again", MsgBoxStyle.Critical, "Error !")
            End If
        Catch ex As Exception
            MsgBox("An Error Occurred While Trying to Add The Process to APM Inclusion List", MsgBoxStyle.Critical, "Error !")
        End Try
    End Sub

    Private Sub apmlistremove2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles apmlistremove2.Click
        '// CPU BOOST INCLUDE LIST - REMOVE
        Try
            ' Throws, and shows the message, when no entry is selected.
            apmlist2.Items.RemoveAt(apmlist2.SelectedIndex)
            apmlistdropdown2.ShowDropDown()
        Catch ex As Exception
            MsgBox("An Error Occurred While Trying to Remove The Process From APM Inclusion List", MsgBoxStyle.Critical, "Error !")
        End Try
    End Sub

    Private Sub apmlistclear2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles apmlistclear2.Click
        '// CPU BOOST INCLUDE LIST - CLEAR
        Try
            apmlist2.Items.Clear()
            apmlistdropdown2.ShowDropDown()
        Catch ex As Exception
            MsgBox("An Error Occurred While Clear APM Inclusion List", MsgBoxStyle.Critical, "Error !")
        End Try
    End Sub

    Private Sub apmlistadd3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles apmlistadd3.Click
        '// CPU BOOST DISABLE LIST - DISABLE LIST
        Try
            ' Same add pattern, applied to apmlist3.
            If apmlist3.Text <> Nothing Then
                apmlist3.Items.Add(apmlist3.Text)
                apmlist3.Text = ""
                apmlistdropdown3.ShowDropDown()
            Else
                MsgBox("Please Fill The Entry With a Process Name And Try Again", MsgBoxStyle.Critical, "Error !")
            End If
        Catch ex As Exception
            MsgBox("An Error Occurred While Trying to Add The Process to Automatic APM Disabling List", MsgBoxStyle.Critical, "Error !")
        End Try
    End Sub

    Private Sub apmlistremove3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles apmlistremove3.Click
        '// CPU BOOST DISABLE LIST - REMOVE
        Try
            apmlist3.Items.RemoveAt(apmlist3.SelectedIndex)
            apmlistdropdown3.ShowDropDown()
        Catch ex As Exception
            MsgBox("An Error Occurred While Trying to Remove The Process From Automatic APM Disabling List", MsgBoxStyle.Critical, "Error !")
        End Try
    End Sub

    Private Sub apmlistclear3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles apmlistclear3.Click
        '// CPU BOOST DISABLE LIST - CLEAR
        Try
            apmlist3.Items.Clear()
            apmlistdropdown3.ShowDropDown()
        Catch ex As Exception
            MsgBox("An Error Occurred While Clear Automatic APM Disabling List", MsgBoxStyle.Critical, "Error !")
        End Try
    End Sub

    Private Sub MenuItem29_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem29.Click
        '// ADD APPLICATION TO CPU BOOST INCLUDE LIST - APPLICATIONS LIST
        Try
            Dim P As String
            ' The name is looked up from the live process, so the entry matches ProcessName
            ' exactly, including its case, as CPinform needs.
            P = Process.GetProcessById(app1.SelectedItems(0).SubItems(3).Text).ProcessName
            apmlist2.Items.Add(P)
        Catch ex As Exception
            MsgBox("Please Ensure That You Have Selected an Application From The Applications List and Try Again", MsgBoxStyle.Critical, "Error !")
        End Try
    End Sub

    Private Sub MenuItem30_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem30.Click
        '// ADD PROCESS TO CPU BOOST INCLUDE LIST - PROCESSES LIST
        Try
            Dim P As String
            P = Process.GetProcessById(prcs1.SelectedItems(0).SubItems(1).Text).ProcessName
            apmlist2.Items.Add(P)
        Catch ex As Exception
            MsgBox("Please Ensure That You Have Selected a Process From The Processes List and Try Again", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Error !")
        End Try
    End Sub

    Private Sub cpuhisclose1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cpuhisclose1.Click
        '// cpu boost history close button
        Try
            ' Closing the history view stops Timer11 and Timer3, clears Timer11.Tag and cpuhis1,
            ' disables the related controls, and brings hider1 to the front.
            Label1.Text = "-"
            tree1.Enabled = False
            ComboBox2.Enabled = False
            boost1.Enabled = False
            cpuhis1.Items.Clear()
            Timer11.Enabled = False
            Timer11.Tag = Nothing
            Timer3.Enabled = False
            hider1.Show()
            hider1.BringToFront()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub disableapm1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles disableapm1.Click
        '//disable the apm
        With disableapm1
            ' disableapm1 and option10 are always set to opposite states, with apmcondition1
            ' showing the result. This handler sets option10 from disableapm1's new state.
            If .Checked = True Then
                option10.Checked = False
                apmcondition1.Text = "APM is Disabled"
            Else
                option10.Checked = True
                apmcondition1.Text = "APM is Enabled"
            End If
        End With
    End Sub

    Private Sub option10_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles option10.Click
        '//enable the apm
        With option10
            ' Mirror of the disableapm1 handler: option10's new state sets disableapm1 to the
            ' opposite and updates the status text.
            If .Checked = True Then
                disableapm1.Checked = False
                apmcondition1.Text = "APM is Enabled"
            Else
                disableapm1.Checked = True
                apmcondition1.Text = "APM is Disabled"
            End If
        End With
    End Sub
End Class
