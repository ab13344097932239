' Keeps the form's process views current and enforces a blacklist of process names. Timer3
' refreshes the details tree, priority box and gauges for the one process picked on the details
' tab. Timer4 drops at most one exited row from prcs1, with its app1 rows, on each tick, and calls
' refreshprocesses whenever the row count differs from the system's process count. The add panel
' can be opened from the blacklist button or from the prcs1 and app1 menus; it appends Blacklist1
' rows, and addpanel1.Tag records which tab to go back to. Blacklist1 and filenumber1 are kept in
' step row by row, and Timer5 kills running processes whose name matches an enabled entry,
' counting each kill.
Imports System.Environment
Imports System.security
Imports System.Security.Permissions
Imports Microsoft.Win32
Imports System.io
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rewrites every node of tree1 and the priority, boost, responding and gauge controls for the
    ''' chosen process, then calls checkpresence.
    ''' </summary>
    Private Sub Timer3_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer3.Tick
        ' Any statement that fails is skipped, such as one reading MainModule when access is
        ' refused. That node keeps its old text while the later lines still run.
        On Error Resume Next
        ' Only the tab at index 2 gets the details refresh; on any other tab the tick goes
        ' straight to checkpresence.
        If Tab1.SelectedIndex = 2 Then
            Dim allprcs As Array
            If Label1.Tag <> "-" Then
                ' Only the process with the Id in ComboBox1.Tag, the one shown, is kept.
                allprcs = Array.FindAll(Process.GetProcessesByName(Label1.Tag), AddressOf shownprocess)
            Else
                ' Leaving here also skips the checkpresence call at the end, so it only runs when
                ' a process name has been chosen or another tab is showing.
                Exit Sub
            End If
            ' Nothing compares as 0 for an Integer, so an empty result (the process has gone)
            ' leaves every node with its previous text.
            If allprcs.Length <> Nothing Then
                ' Rank is 1 here, so this is the array length; the array holds only the process
                ' shown.
                Dim rankallprcs As Integer = allprcs.Rank
                ' For the one-dimensional result this is GetLongLength(0). With one match it is 1,
                ' so the next line reads the element at index 0.
                Dim lenallprcs As Integer = allprcs.GetLongLength(rankallprcs - 1)
                Dim knprcs As Process = allprcs.GetValue(lenallprcs - 1)
                ComboBox1.Tag = knprcs.Id
                tree1.Nodes(0).Nodes(0).Text = "Process Name : " & knprcs.ProcessName
                tree1.Nodes(0).Nodes(1).Text = "Process ID : " & knprcs.Id
                tree1.Nodes(0).Nodes(2).Text = "Module Path : " & knprcs.MainModule.FileName
                tree1.Nodes(1).Nodes(0).Text = "File Version : " & knprcs.MainModule.FileVersionInfo.FileVersion
                tree1.Nodes(1).Nodes(0).Nodes(0).Text = "Major : " & knprcs.MainModule.FileVersionInfo.FileMajorPart
                tree1.Nodes(1).Nodes(0).Nodes(1).Text = "Minor : " & knprcs.MainModule.FileVersionInfo.FileMinorPart
                tree1.Nodes(1).Nodes(0).Nodes(2).Text = "Special Version : " & knprcs.MainModule.FileVersionInfo.IsSpecialBuild.ToString
                tree1.Nodes(1).Nodes(0).Nodes(3).Text = "Pre-Release Version : " & knprcs.MainModule.FileVersionInfo.IsPreRelease.ToString
                tree1.Nodes(1).Nodes(0).Nodes(4).Text = "Debug Version : " & knprcs.MainModule.FileVersionInfo.IsDebug.ToString
                tree1.Nodes(1).Nodes(0).Nodes(5).Text = "Private Version : " & knprcs.MainModule.FileVersionInfo.IsPrivateBuild.ToString
                tree1.Nodes(1).Nodes(1).Text = "File Name : " & knprcs.MainModule.FileVersionInfo.FileName
                tree1.Nodes(1).Nodes(2).Text = "Created At : " & File.GetCreationTime(knprcs.MainModule.FileName).ToLongTimeString & " On " & File.GetCreationTime(knprcs.MainModule.FileName).ToLongDateString
                tree1.Nodes(1).Nodes(3).Text = "File Attributes : " & File.GetAttributes(knprcs.MainModule.FileName).ToString
                ' The parts are not zero-padded, so a start at 9:05:03 shows as "9 : 5 : 3".
                tree1.Nodes(2).Nodes(0).Nodes(0).Text = "Start Time : " & knprcs.StartTime.Hour & " : " & knprcs.StartTime.Minute & " : " & knprcs.StartTime.Second
                tree1.Nodes(2).Nodes(0).Nodes(1).Text = "Start Date : " & knprcs.StartTime.Day & " / " & knprcs.StartTime.Month.ToString & " / " & knprcs.StartTime.Year
                tree1.Nodes(2).Nodes(1).Text = "Command Argument : " & knprcs.StartInfo.Arguments
                tree1.Nodes(2).Nodes(2).Text = "Window Style : " & knprcs.StartInfo.WindowStyle.ToString
                tree1.Nodes(2).Nodes(3).Text = "Verb Used : " & knprcs.StartInfo.Verb
                tree1.Nodes(2).Nodes(4).Text = "Working Directory : " & knprcs.StartInfo.WorkingDirectory
                tree1.Nodes(3).Nodes(0).Text = "Discription : " & knprcs.MainModule.FileVersionInfo.FileDescription
                tree1.Nodes(3).Nodes(1).Text = "Copy-Rights : " & knprcs.MainModule.FileVersionInfo.LegalCopyright
                tree1.Nodes(3).Nodes(2).Text = "Trade Marks : " & knprcs.MainModule.FileVersionInfo.LegalTrademarks
                tree1.Nodes(3).Nodes(3).Text = "Comments : " & knprcs.MainModule.FileVersionInfo.Comments
                tree1.Nodes(3).Nodes(4).Text = "Company : " & knprcs.MainModule.FileVersionInfo.CompanyName
                ' Integer division by 1048576 gives whole megabytes with the remainder dropped:
                ' 5,500,000 bytes shows as "5 MB | (5500000 Bytes )".
                tree1.Nodes(4).Nodes(0).Nodes(0).Text = "Current : " & (knprcs.WorkingSet64 \ 1048576) & " MB | (" & knprcs.WorkingSet64 & " Bytes )"
                tree1.Nodes(4).Nodes(0).Nodes(1).Text = "Peak : " & (knprcs.PeakWorkingSet64 \ 1048576) & " MB | (" & knprcs.PeakWorkingSet64 & " Bytes )"
                ' MaxWorkingSet is an IntPtr, so its text is converted back to a number for the \
                ' division. MinWorkingSet on the next line works the same way.
                tree1.Nodes(4).Nodes(0).Nodes(2).Text = "Maximum : " & (knprcs.MaxWorkingSet.ToString \ 1048576) & " MB | (" & knprcs.MaxWorkingSet.ToString & " Bytes )"
                tree1.Nodes(4).Nodes(0).Nodes(3).Text = "Minimum : " & (knprcs.MinWorkingSet.ToString \ 1048576) & " MB | (" & knprcs.MinWorkingSet.ToString & " Bytes )"
                tree1.Nodes(4).Nodes(1).Nodes(0).Text = "Current : " & (knprcs.PagedMemorySize64 \ 1048576) & " MB | (" & knprcs.PagedMemorySize64 & " Bytes )"
                tree1.Nodes(4).Nodes(1).Nodes(1).Text = "Peak : " & (knprcs.PeakPagedMemorySize64 \ 1048576) & " MB | (" & knprcs.PeakPagedMemorySize64 & " Bytes )"
                tree1.Nodes(4).Nodes(1).Nodes(2).Text = "System : " & (knprcs.PagedSystemMemorySize64 \ 1048576) & " MB | (" & knprcs.PagedSystemMemorySize64 & " Bytes )"
                tree1.Nodes(4).Nodes(1).Nodes(3).Text = "Non-Paged System : " & (knprcs.NonpagedSystemMemorySize64 \ 1048576) & " MB | (" & knprcs.NonpagedSystemMemorySize64 & " Bytes )"
                tree1.Nodes(4).Nodes(2).Text = "Private Space : " & (knprcs.PrivateMemorySize64 \ 1048576) & " MB | (" & knprcs.PrivateMemorySize64 & " Bytes )"
                tree1.Nodes(4).Nodes(3).Text = "Virtual Space : " & (knprcs.VirtualMemorySize64 \ 1048576) & " MB | (" & knprcs.VirtualMemorySize64 & " Bytes )"
                ' Minutes, Seconds and Milliseconds are the TimeSpan components, not totals: 1 h 2
                ' min 3.5 s shows as "2 Minutes | 3 Seconds | 500 MilliSeconds".
                tree1.Nodes(5).Nodes(0).Text = "Occupied For : " & knprcs.PrivilegedProcessorTime.Minutes & " Minutes | " & knprcs.PrivilegedProcessorTime.Seconds & " Seconds | " & knprcs.PrivilegedProcessorTime.Milliseconds & " MilliSeconds"
                tree1.Nodes(5).Nodes(1).Text = "Accessed For : " & knprcs.UserProcessorTime.Minutes & " Minutes | " & knprcs.UserProcessorTime.Seconds & " Seconds | " & knprcs.UserProcessorTime.Milliseconds & " MilliSeconds"
                tree1.Nodes(5).Nodes(2).Text = "Total Used For : " & knprcs.TotalProcessorTime.Minutes & " Minutes | " & knprcs.TotalProcessorTime.Seconds & " Seconds | " & knprcs.TotalProcessorTime.Milliseconds & " MilliSeconds"
                tree1.Nodes(5).Nodes(3).Text = "Processor Affinity : " & knprcs.ProcessorAffinity.ToString
                ' BasePriority is shown as a share of 24 with floating division: a base of 8 gives
                ' 33.33...%, and a base of 13 gives 54.16...%.
                tree1.Nodes(6).Nodes(0).Text = "Basic Priority : " & (knprcs.BasePriority / 24) * 100 & " %"
                tree1.Nodes(6).Nodes(1).Text = "Priority Level : " & knprcs.PriorityClass.ToString
                ' The combo is only synced while it lacks focus, so a user picking a new priority
                ' is not overwritten by the next tick. Indexes 0 to 5 map Idle, BelowNormal,
                ' Normal, AboveNormal, High and RealTime in that order.
                If ComboBox2.Focused = False Then
                    If knprcs.PriorityClass = ProcessPriorityClass.Idle Then
                        ComboBox2.SelectedIndex = 0
                    End If
                    If knprcs.PriorityClass = ProcessPriorityClass.BelowNormal Then
                        ComboBox2.SelectedIndex = 1
                    End If
                    If knprcs.PriorityClass = ProcessPriorityClass.Normal Then
                        ComboBox2.SelectedIndex = 2
                    End If
                    If knprcs.PriorityClass = ProcessPriorityClass.AboveNormal Then
                        ComboBox2.SelectedIndex = 3
                    End If
                    If knprcs.PriorityClass = ProcessPriorityClass.High Then
                        ComboBox2.SelectedIndex = 4
                    End If
                    If knprcs.PriorityClass = ProcessPriorityClass.RealTime Then
                        ComboBox2.SelectedIndex = 5
                    End If
                End If

                ' The node text and the boost1 check box both mirror PriorityBoostEnabled on every
                ' tick, so a change made in the box is replaced by the process's actual setting.
                tree1.Nodes(6).Nodes(2).Text = "Priority Boost : " & knprcs.PriorityBoostEnabled.ToString
                If knprcs.PriorityBoostEnabled = True Then
                    boost1.Checked = True
                Else
                    boost1.Checked = False
                End If
                ' A responding process hides exited1 and enables responding1. A non-responding one
                ' only disables responding1, and exited1 is left as it was.
                If knprcs.Responding = True Then
                    exited1.Hide()
                    responding1.Enabled = True
                Else
                    responding1.Enabled = False
                End If

                ' Working set in KB. For example, 50,000,000 bytes gives 48828.125, which sets the
                ' bar to 48828 and paints it yellow, being between 33000 and 66000.
                Dim mema As Decimal = knprcs.WorkingSet64 / 1024
                If mema < 100000 Then
                    If mema > 66000 Then
                        membar1.Value = Convert.ToInt32(mema)
                        membar2.BackColor = Color.Red
                    End If
                    If mema < 66000 And mema > 33000 Then
                        membar1.Value = Convert.ToInt32(mema)
                        membar2.BackColor = Color.Yellow
                    End If
                    If mema < 33000 Then
                        membar1.Value = Convert.ToInt32(mema)
                        membar2.BackColor = Color.Green
                    End If
                Else
                    membar1.Value = 100000
                    membar2.BackColor = Color.Red
                End If

                ' Same scheme for virtual size, with a cap of 200000 KB and colour bands split at
                ' 66000 and 137000.
                Dim vmema As Decimal = knprcs.VirtualMemorySize64 / 1024
                If knprcs.VirtualMemorySize64 / 1024 < 200000 Then
                    If vmema > 137000 Then
                        vmembar1.Value = Convert.ToInt32(vmema)
                        vmembar2.BackColor = Color.Red
                    End If
                    If vmema < 137000 And vmema > 66000 Then
                        vmembar1.Value = Convert.ToInt32(vmema)
                        vmembar2.BackColor = Color.Yellow
                    End If
                    If vmema < 66000 Then
                        vmembar1.Value = Convert.ToInt32(vmema)
                        vmembar2.BackColor = Color.Green
                    End If
                Else
                    vmembar1.Value = 200000
                    vmembar2.BackColor = Color.Red
                End If

                ' BasePriority 13 gives 0.5416..., which sets the bar to 54 and paints it yellow.
                ' A base of 4 gives 17 and green.
                Dim prta As Decimal = knprcs.BasePriority / 24
                prtbar1.Value = Convert.ToInt32(prta * 100)
                If prtbar1.Value > 66 Then
                    prtbar2.BackColor = Color.Red
                End If
                If prtbar1.Value < 66 And prtbar1.Value > 33 Then
                    prtbar2.BackColor = Color.Yellow
                End If
                If prtbar1.Value < 33 Then
                    prtbar2.BackColor = Color.Green
                End If
            End If
        End If
        ' Runs on every tick whatever tab is selected, except when the exit above was taken.
        Call checkpresence()
    End Sub

#Region "Checking For Coherency Between Both Of the Lists."
    ''' <summary>
    ''' Prunes one exited process per tick from prcs1 and app1, then adds a missing one if the row
    ''' count no longer matches the system.
    ''' </summary>
    Private Sub Timer4_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Timer4.Tick
        Dim approw As Integer
        Try
            Dim row As Integer = 0
            Dim pid As Integer
            ' Walks every prcs1 row from the top. The walk only ends normally at the last row, or
            ' early through an exception.
            While True
                pid = prcs1.Items(row).SubItems(1).Text
                ' The row and PID are noted before the lookup, so the handler drops the ended one.
                index1.Text = row
                app1.Tag = pid
                ' GetProcessById throws when no process has that PID, and that throw is what sends
                ' the code to the removal below. A row whose PID text is not a number also throws
                ' here. With an empty list, Items(0) throws before index1 is set.
                Process.GetProcessById(pid)
                If row = prcs1.Items.Count - 1 Then
                    Exit While
                End If
                row = row + 1
            End While
        Catch exx As Exception
            Try
                ' Only the row at the index reached before the failing lookup is removed, so at
                ' most one exited process is dropped per tick. The text is made an Integer, since a
                ' String would look the row up by its key instead of its index.
                prcs1.Items(CInt(index1.Text)).Remove()
                ' Removes every app1 row whose PID in column 3 equals the ended PID held in
                ' app1.Tag.
                approw = 0
                While True
                    Dim apppid As Integer = app1.Items(approw).SubItems(3).Text
                    If apppid = app1.Tag Then
                        ' approw is not advanced after a removal, because the next row slides into
                        ' the same index. Removing the last row makes the next lookup throw, and
                        ' the empty Catch ends the loop.
                        app1.Items(approw).Remove()
                    Else
                        If Not approw = app1.Items.Count - 1 Then
                            approw = approw + 1
                        Else
                            Exit While
                        End If
                    End If
                End While
            Catch exxx As Exception
            End Try
        End Try
        ' Checking for New Processes....
        Dim count As Long
        ' The compare is by count only, so one process ending while another starts in the same
        ' interval leaves the counts equal and no refresh runs.
        Dim processes As Array
        processes = Process.GetProcesses()
        count = processes.LongLength
        Try
            If prcs1.Items.Count <> count Then
                Call refreshprocesses()
            Else
                Exit Sub
            End If
        Catch exxx As Exception
        End Try
    End Sub
#End Region

#Region "Adding Process to Both of the Lists"
    ''' <summary>
    ''' Adds to prcs1 the first process, in GetProcesses order, whose PID matches no row, then
    ''' returns, so each call adds at most one. For example, three new processes take three Timer4
    ''' ticks to appear.
    ''' </summary>
    Private Sub refreshprocesses()
        Dim temprcs As Array = Process.GetProcesses
        Dim temprcsint1 As Integer = 0
        Dim temprcsint2 As Integer = 0
        Dim temprcsint3 As Integer
        Dim temprcs2 As Long = temprcs.LongLength
        Dim temprcs1 As Process
        Dim temprcsfin1 As Integer
        Try
            While True
                temprcsint2 = 0
                ' temprcsint1 walks the process snapshot, and temprcsint2 restarts at row 0 for
                ' each process.
                temprcs1 = temprcs.GetValue(temprcsint1)
                temprcsint3 = temprcs1.Id
                While True
                    ' When prcs1 has no rows this lookup throws and nothing is added, so the list
                    ' must already hold at least one row for this method to fill it.
                    temprcsfin1 = prcs1.Items(temprcsint2).SubItems(1).Text
                    If temprcsfin1 <> temprcsint3 Then
                        If temprcsint2 <> prcs1.Items.Count - 1 Then
                            temprcsint2 = temprcsint2 + 1
                        Else
                            ' The new row has seven columns: 0 name, 1 PID, 2 "-", 3 module path,
                            ' 4 total CPU milliseconds, 5 working set in KB, 6 "-". Each column
                            ' starts as "-" so that later lines can write by index.
                            prcs1.Items.Add(temprcs1.ProcessName)
                            prcs1.Items(prcs1.Items.Count - 1).SubItems.Add("-")
                            prcs1.Items(prcs1.Items.Count - 1).SubItems.Add("-")
                            prcs1.Items(prcs1.Items.Count - 1).SubItems.Add("-")
                            prcs1.Items(prcs1.Items.Count - 1).SubItems.Add("-")
                            prcs1.Items(prcs1.Items.Count - 1).SubItems.Add("-")
                            prcs1.Items(prcs1.Items.Count - 1).SubItems.Add("-")
                            prcs1.Items(prcs1.Items.Count - 1).SubItems(1).Text = temprcs1.Id
                            ' If MainModule throws here, as it can for processes whose module is
                            ' not readable, the Catch leaves the row with only its name and PID
                            ' filled and no icon set.
                            prcs1.Items(prcs1.Items.Count - 1).SubItems(3).Text = temprcs1.MainModule.FileName
                            prcs1.Items(prcs1.Items.Count - 1).SubItems(4).Text = temprcs1.TotalProcessorTime.TotalMilliseconds
                            prcs1.Items(prcs1.Items.Count - 1).SubItems(5).Text = temprcs1.WorkingSet64 \ 1024 & " KB"
                            ' Image 0 is used when the file's CompanyName is exactly "Microsoft
                            ' Corporation" and image 1 for any other value.
                            If temprcs1.MainModule.FileVersionInfo.CompanyName = "Microsoft Corporation" Then
                                prcs1.Items(prcs1.Items.Count - 1).ImageIndex = 0
                            Else
                                prcs1.Items(prcs1.Items.Count - 1).ImageIndex = 1
                            End If
                            Exit Sub
                        End If
                    Else
                        ' A matching row means this process is listed, so the outer loop moves to
                        ' the next one. Reaching the last process with every one matched returns
                        ' without adding anything.
                        If temprcsint1 <> temprcs2 - 1 Then
                            temprcsint1 = temprcsint1 + 1
                            Exit While
                        Else
                            Exit Sub
                        End If
                    End If
                End While
            End While
        Catch ex7 As Exception
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Shows the add panel over disabled tabs. Tag 0 records that it was opened from the blacklist
    ''' tab.
    ''' </summary>
    Private Sub addblack1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles addblack1.Click
        On Error Resume Next
        Tab1.Enabled = False
        TabPage6.Enabled = False
        addpanel1.Show()
        addpanel1.BringToFront()
        addpanel1.Tag = 0
    End Sub

    ''' <summary>
    ''' Closes the panel and returns to the tab that opened it: Tag 0 goes to tab 5, 1 goes to tab 1
    ''' and 2 goes to tab 0. Only addprcsname1 is cleared; the other boxes keep their text.
    ''' </summary>
    Private Sub addcancel1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles addcancel1.Click
        On Error Resume Next
        addprcsname1.Text = Nothing
        addpanel1.Hide()
        TabPage6.Enabled = True
        Tab1.Enabled = True
        If addpanel1.Tag = 0 Then
            Tab1.SelectedIndex = 5
        End If
        If addpanel1.Tag = 1 Then
            Tab1.SelectedIndex = 1
        End If
        If addpanel1.Tag = 2 Then
            Tab1.SelectedIndex = 0
        End If
    End Sub

    ''' <summary>
    ''' Appends one Blacklist1 row from the panel's boxes. At least one of name, title, state or
    ''' company must be filled in; a path alone is refused.
    ''' </summary>
    Private Sub adddone1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles adddone1.Click
        Try
            ' Blank boxes are set to "-" before use. The boxes themselves keep that "-", and apart
            ' from the name they still show it when the panel next opens.
            If addprcsname1.Text <> "" Or blkprcstitle1.Text <> "" Or blkprcsstate1.Text <> "" Or blkprcscompany1.Text <> "" Then
                If addprcsname1.Text = Nothing Then
                    addprcsname1.Text = "-"
                End If
                ' Column layout: 0 name, 1 path, 2 status, 3 kill count starting at "0", 4 last
                ' kill time starting at "-", 5 title, 6 company, 7 state. Timer5 reads columns 2,
                ' 3 and 4 by these indexes.
                Blacklist1.Items.Add(addprcsname1.Text)
                If addprcspath1.Text = Nothing Then
                    addprcspath1.Text = "-"
                End If
                Blacklist1.Items(Blacklist1.Items.Count - 1).SubItems.Add(addprcspath1.Text)
                Blacklist1.Items(Blacklist1.Items.Count - 1).SubItems.Add("")
                Blacklist1.Items(Blacklist1.Items.Count - 1).SubItems.Add("0")
                Blacklist1.Items(Blacklist1.Items.Count - 1).SubItems.Add("-")
                If blkprcstitle1.Text = Nothing Then
                    blkprcstitle1.Text = "-"
                End If
                Blacklist1.Items(Blacklist1.Items.Count - 1).SubItems.Add(blkprcstitle1.Text)
                If blkprcscompany1.Text = Nothing Then
                    blkprcscompany1.Text = "-"
                End If
                Blacklist1.Items(Blacklist1.Items.Count - 1).SubItems.Add(blkprcscompany1.Text)
                If blkprcsstate1.Text = Nothing Then
                    blkprcsstate1.Text = "-"
                End If
                Blacklist1.Items(Blacklist1.Items.Count - 1).SubItems.Add(blkprcsstate1.Text)
                ' addopt2 decides whether the new entry starts as "Enabled", which Timer5 acts on,
                ' or "Disabled".
                If addopt2.Checked = True Then
                    Blacklist1.Items(Blacklist1.Items.Count - 1).SubItems(2).Text = "Enabled"
                Else
                    Blacklist1.Items(Blacklist1.Items.Count - 1).SubItems(2).Text = "Disabled"
                End If
                ' A "-" in filenumber1 at the same index as the new row marks that no file number
                ' is held for it, which keeps the two lists aligned by row.
                filenumber1.Items.Add("-")
                addprcsname2.Tag = ""
                ' Reuses the cancel handler to hide the panel and switch tabs according to
                ' addpanel1.Tag.
                Call addcancel1_Click(sender, e)
            Else
                MsgBox("Please Fill in Atleast one Information about the process and Try Again.", MsgBoxStyle.Critical, "Error !")
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Prefills the add panel with the selected prcs1 row's name and path, from column 3.
    ''' </summary>
    Private Sub MenuItem13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem13.Click
        On Error Resume Next
        addprcsname1.Text = prcs1.SelectedItems(0).Text
        addprcspath1.Text = prcs1.SelectedItems(0).SubItems(3).Text
        Call addblack1_Click(sender, e)
        ' Set after the addblack1_Click call, because that call resets the Tag to 0. Tag 1 sends
        ' the user back to tab 1 on close.
        addpanel1.Tag = 1
        Tab1.SelectedIndex = 5
    End Sub

    Private Sub MenuItem14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem14.Click
        On Error Resume Next
        ' The PID comes from column 3 of the selected app1 row, and the path is read from the live
        ' process. If the process has ended, the failing lines are skipped and addprcspath1 keeps
        ' its previous text.
        Dim appmen2 As Process = Process.GetProcessById(app1.Items(app1.SelectedIndices(0)).SubItems(3).Text)
        addprcsname1.Text = app1.SelectedItems(0).SubItems(2).Text
        addprcspath1.Text = appmen2.MainModule.FileName
        Call addblack1_Click(sender, e)
        ' Set after addblack1_Click for the same reason; Tag 2 returns to tab 0 on close.
        addpanel1.Tag = 2
        Tab1.SelectedIndex = 5
    End Sub

    Private Sub rem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rem1.Click, MenuItem15.Click
        Try
            ' The entry goes with its filenumber1 row, and a lock it holds is closed first.
            Dim index As Integer = Blacklist1.SelectedIndices.Item(0)
            If filenumber1.Items(index).ToString <> "-" Then FileSystem.FileClose(filenumber1.Items(index))
            filenumber1.Items.RemoveAt(index)
            Blacklist1.Items.RemoveAt(index)
        Catch ex As Exception
            ' Any failure lands here, including no selection. A FileClose that throws also leaves
            ' both rows in place.
            MsgBox("Please Select a Black Process From The List and Try Again.", MsgBoxStyle.Critical, "Error !")
        End Try
    End Sub

    ''' <summary>
    ''' Each file number held is closed before the lists are emptied, since the numbers are lost
    ''' once filenumber1 is cleared.
    ''' </summary>
    Private Sub clear1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles clear1.Click, MenuItem16.Click
        On Error Resume Next
        For Each filenumber As Object In filenumber1.Items
            If filenumber.ToString <> "-" Then FileSystem.FileClose(filenumber)
        Next
        filenumber1.Items.Clear()
        Blacklist1.Items.Clear()
    End Sub

    Private Sub Blacklist1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Blacklist1.SelectedIndexChanged
        ' unlock1_Click takes its mode from the caption and the open file number from the Tag.
        If Blacklist1.SelectedIndices.Count <> 0 Then
            Dim index As Integer = Blacklist1.SelectedIndices.Item(0)
            If Blacklist1.Items(index).SubItems(2).Text.EndsWith("(LOCKED)") Then unlock1.Text = "Unlock" Else unlock1.Text = "Lock"
            unlock1.Tag = filenumber1.Items(index)
        End If
    End Sub

    Private Sub Timer5_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer5.Tick
        ' Ends the running processes of every enabled entry. Disabled entries are left alone.
        For Each blackitem As ListViewItem In Blacklist1.Items
            ' The status text must match exactly, so any other wording in column 2 is skipped the
            ' same way as "Disabled".
            If blackitem.SubItems(2).Text = "Enabled" Or blackitem.SubItems(2).Text = "Enabled (LOCKED)" Then
                ' Matching is by process name only, for every running process with that name,
                ' whatever its path.
                For Each blackprocess As Process In Process.GetProcessesByName(blackitem.Text)
                    Try
                        If optnotter1.Checked Then
                            ' The log row is added before Kill, so an attempt is logged even when
                            ' Kill then fails.
                            logs1.Items.Add(blackprocess.ProcessName)
                            logs1.Items(logs1.Items.Count - 1).SubItems.Add("- Black Process" & vbCr & "Terminating This Process ...")
                            logs1.Items(logs1.Items.Count - 1).SubItems.Add("0")
                        End If
                        blackprocess.Kill()
                        ' The count and the time are updated only after Kill returns. A failed
                        ' Kill jumps to the empty Catch and leaves both unchanged.
                        blackitem.SubItems(3).Text = CInt(blackitem.SubItems(3).Text) + 1
                        blackitem.SubItems(4).Text = Now.ToLongTimeString
                    Catch ex As Exception
                    End Try
                Next
            End If
        Next
    End Sub

    Private Sub disall1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles disall1.Click
        On Error Resume Next
        ' Every entry becomes "Disabled". Replacing the word keeps a " (LOCKED)" mark in place.
        For Each blackitem As ListViewItem In Blacklist1.Items
            ' Running it again changes nothing, because "Disabled" does not contain "Enabled".
            blackitem.SubItems(2).Text = blackitem.SubItems(2).Text.Replace("Enabled", "Disabled")
        Next
    End Sub

End Class
