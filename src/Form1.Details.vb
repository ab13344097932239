' Shows information about running processes on a form. Button5_Click lists every process in prcs1.
' Double-clicking a row stores its name in Label1.Tag and its Id in ComboBox1.Tag, then calls
' Button1_Click. Button1_Click fills tree1 and the priority and boost controls, then calls
' Button4_Click to fill the module list and the thread list. shownprocess is the filter both
' loaders use to keep only the chosen Id out of the processes with that name, so both Tags must be
' set before either loader runs.
Imports System.IO

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loads the details of the process named Label1.Tag whose Id is in ComboBox1.Tag into tree1,
    ''' the priority and boost controls and both lists. tree1 must already have every node indexed
    ''' below. The tree is cleared first, so when an exception jumps to the empty Catch the
    ''' remaining nodes stay empty instead of showing the previous process.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            Dim myp As Process()
            Dim idx As Integer
            Dim flen As Integer
            Dim thrd As Process

            ' A Tag of "-" means no process is chosen, so nothing is loaded and the tree keeps
            ' whatever cleartree left.
            If Label1.Tag <> "-" Then
                ' Only the process with the Id in ComboBox1.Tag, the row the user chose, is kept.
                myp = Array.FindAll(Process.GetProcessesByName(Label1.Tag), AddressOf shownprocess)
            Else
                Exit Sub
            End If

            If myp.Length <> 0 Then
                ' Rank is 1 here, so flen is the array length; after the filter above the array
                ' holds only the chosen process, which thrd takes.
                idx = myp.Rank
                flen = myp.GetLongLength(idx - 1)
                thrd = myp.GetValue(flen - 1)
                cleartree()

                ' Thrd.Id is stored back as an Integer, replacing the string taken from the list
                ' row. shownprocess compares either form the same way.
                ComboBox1.Tag = thrd.Id

                tree1.Nodes(0).Nodes(0).Text = "Process Name : " & thrd.ProcessName
                tree1.Nodes(0).Nodes(1).Text = "Process ID : " & thrd.Id
                tree1.Nodes(0).Nodes(2).Text = "Module Path : " & thrd.MainModule.FileName

                tree1.Nodes(1).Nodes(0).Text = "File Version : " & thrd.MainModule.FileVersionInfo.FileVersion
                tree1.Nodes(1).Nodes(0).Nodes(0).Text = "Major : " & thrd.MainModule.FileVersionInfo.FileMajorPart
                tree1.Nodes(1).Nodes(0).Nodes(1).Text = "Minor : " & thrd.MainModule.FileVersionInfo.FileMinorPart
                tree1.Nodes(1).Nodes(0).Nodes(2).Text = "Special Version : " & thrd.MainModule.FileVersionInfo.IsSpecialBuild.ToString
                tree1.Nodes(1).Nodes(0).Nodes(3).Text = "Pre-Release Version : " & thrd.MainModule.FileVersionInfo.IsPreRelease.ToString
                tree1.Nodes(1).Nodes(0).Nodes(4).Text = "Debug Version : " & thrd.MainModule.FileVersionInfo.IsDebug.ToString
                tree1.Nodes(1).Nodes(0).Nodes(5).Text = "Private Version : " & thrd.MainModule.FileVersionInfo.IsPrivateBuild.ToString
                tree1.Nodes(1).Nodes(1).Text = "File Name : " & thrd.MainModule.FileVersionInfo.FileName
                ' The file size is never read; this node always shows the fixed text "N\A".
                tree1.Nodes(1).Nodes(2).Text = "File Size : " & "N\A"
                tree1.Nodes(1).Nodes(3).Text = "File Attributes : " & File.GetAttributes(thrd.MainModule.FileName).ToString

                ' Hour, minute and second are written without zero padding, so 09:05:03 shows as
                ' "9 : 5 : 3".
                tree1.Nodes(2).Nodes(0).Nodes(0).Text = "Start Time : " & thrd.StartTime.Hour & " : " & thrd.StartTime.Minute & " : " & thrd.StartTime.Second
                tree1.Nodes(2).Nodes(0).Nodes(1).Text = "Start Date : " & thrd.StartTime.Day & " / " & thrd.StartTime.Month.ToString & " / " & thrd.StartTime.Year
                tree1.Nodes(2).Nodes(1).Text = "Command Argument : " & thrd.StartInfo.Arguments
                tree1.Nodes(2).Nodes(2).Text = "Window Style : " & thrd.StartInfo.WindowStyle.ToString
                tree1.Nodes(2).Nodes(3).Text = "Verb Used : " & thrd.StartInfo.Verb
                tree1.Nodes(2).Nodes(4).Text = "Working Directory : " & thrd.StartInfo.WorkingDirectory

                tree1.Nodes(3).Nodes(0).Text = "Discription : " & thrd.MainModule.FileVersionInfo.FileDescription
                tree1.Nodes(3).Nodes(1).Text = "Copy-Rights : " & thrd.MainModule.FileVersionInfo.LegalCopyright
                tree1.Nodes(3).Nodes(2).Text = "Trade Marks : " & thrd.MainModule.FileVersionInfo.LegalTrademarks
                tree1.Nodes(3).Nodes(3).Text = "Comments : " & thrd.MainModule.FileVersionInfo.Comments
                tree1.Nodes(3).Nodes(4).Text = "Company : " & thrd.MainModule.FileVersionInfo.CompanyName

                ' Integer division by 1048576 (2^20) truncates to whole MB. For example, 157286400
                ' bytes shows "150 MB", while anything under 1048576 bytes shows "0 MB".
                tree1.Nodes(4).Nodes(0).Nodes(0).Text = "Current : " & thrd.WorkingSet64 \ 1048576 & " MB | (" & thrd.WorkingSet64 & " Bytes )"
                tree1.Nodes(4).Nodes(0).Nodes(1).Text = "Peak : " & thrd.PeakWorkingSet64 \ 1048576 & " MB | (" & thrd.PeakWorkingSet64 & " Bytes )"
                ' MaxWorkingSet and MinWorkingSet are IntPtr values, so they are turned into text
                ' and then into Long before the integer division.
                tree1.Nodes(4).Nodes(0).Nodes(2).Text = "Maximum : " & CLng(thrd.MaxWorkingSet.ToString) \ 1048576 & " MB | (" & thrd.MaxWorkingSet.ToString & " Bytes )"
                tree1.Nodes(4).Nodes(0).Nodes(3).Text = "Minimum : " & CLng(thrd.MinWorkingSet.ToString) \ 1048576 & " MB | (" & thrd.MinWorkingSet.ToString & " Bytes )"
                tree1.Nodes(4).Nodes(1).Nodes(0).Text = "Current : " & thrd.PagedMemorySize64 \ 1048576 & " MB | (" & thrd.PagedMemorySize64 & " Bytes )"
                tree1.Nodes(4).Nodes(1).Nodes(1).Text = "Peak : " & thrd.PeakPagedMemorySize64 \ 1048576 & " MB | (" & thrd.PeakPagedMemorySize64 & " Bytes )"
                tree1.Nodes(4).Nodes(1).Nodes(2).Text = "System : " & thrd.PagedSystemMemorySize64 \ 1048576 & " MB | (" & thrd.PagedSystemMemorySize64 & " Bytes )"
                tree1.Nodes(4).Nodes(1).Nodes(3).Text = "Non-Paged System : " & thrd.NonpagedSystemMemorySize64 \ 1048576 & " MB | (" & thrd.NonpagedSystemMemorySize64 & " Bytes )"
                tree1.Nodes(4).Nodes(2).Text = "Private Space : " & thrd.PrivateMemorySize64 \ 1048576 & " MB | (" & thrd.PrivateMemorySize64 & " Bytes )"
                tree1.Nodes(4).Nodes(3).Text = "Virtual Space : " & thrd.VirtualMemorySize64 \ 1048576 & " MB | (" & thrd.VirtualMemorySize64 & " Bytes )"

                ' TimeSpan.Minutes, Seconds and Milliseconds are components, not totals. A time of
                ' 1 h 2 min 3.5 s therefore shows as "2 Minutes | 3 Seconds | 500 MilliSeconds",
                ' and hours are not shown.
                tree1.Nodes(5).Nodes(0).Text = "Occupied For : " & thrd.PrivilegedProcessorTime.Minutes & " Minutes | " & thrd.PrivilegedProcessorTime.Seconds & " Seconds | " & thrd.PrivilegedProcessorTime.Milliseconds & " MilliSeconds"
                tree1.Nodes(5).Nodes(1).Text = "Accessed For : " & thrd.UserProcessorTime.Minutes & " Minutes | " & thrd.UserProcessorTime.Seconds & " Seconds | " & thrd.UserProcessorTime.Milliseconds & " MilliSeconds"
                tree1.Nodes(5).Nodes(2).Text = "Total Used For : " & thrd.TotalProcessorTime.Minutes & " Minutes | " & thrd.TotalProcessorTime.Seconds & " Seconds | " & thrd.TotalProcessorTime.Milliseconds & " MilliSeconds"
                tree1.Nodes(5).Nodes(3).Text = "Processor Affinity : " & thrd.ProcessorAffinity.ToString

                ' The "/" operator gives a Double, so a base priority of 8 shows as 8 / 24 * 100,
                ' about 33.33 %.
                tree1.Nodes(6).Nodes(0).Text = "Basic Priority : " & CDbl(thrd.BasePriority / 24 * 100) & " %"
                tree1.Nodes(6).Nodes(1).Text = "Priority Level : " & thrd.PriorityClass.ToString

                ' ComboBox2 is only overwritten while it lacks focus, so a choice the user is
                ' making there is not replaced when the details are reloaded.
                If ComboBox2.Focused = False Then ComboBox2.Text = thrd.PriorityClass.ToString

                tree1.Nodes(6).Nodes(2).Text = "Priority Boost : " & thrd.PriorityBoostEnabled.ToString
                If thrd.PriorityBoostEnabled Then
                    boost1.Checked = True
                Else
                    boost1.Checked = False
                End If

                ' The responding1 control is enabled only while the process answers its window
                ' messages.
                If thrd.Responding Then
                    responding1.Enabled = True
                Else
                    responding1.Enabled = False
                End If

                ' Both lists and moduleimg1 are emptied together, because Button4_Click only
                ' appends and sets each row's ImageIndex to the last image added. Clearing the
                ' images with the rows keeps those indexes in step.
                List1.Items.Clear()
                moduleimg1.Images.Clear()
                list2.Items.Clear()
                Button4_Click(sender, e)
            Else
                ' No process with that name and Id was found, for example because it has exited,
                ' so the label is reset and the tree keeps its cleared nodes.
                Label1.Text = "-"
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Maps the display text to a priority class: "Very Low" to Idle, "Low" to BelowNormal,
    ''' "Normal" to Normal, "High" to AboveNormal, "Very High" to High, and "Real Time" to RealTime.
    ''' Any other text changes nothing. With On Error Resume Next, a failure such as GetProcessById
    ''' not finding the Id is skipped silently.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        On Error Resume Next
        If ComboBox1.Text = "Very Low" Then
            Process.GetProcessById(ComboBox1.Tag).PriorityClass = ProcessPriorityClass.Idle
        End If
        If ComboBox1.Text = "Low" Then
            Process.GetProcessById(ComboBox1.Tag).PriorityClass = ProcessPriorityClass.BelowNormal
        End If
        If ComboBox1.Text = "Normal" Then
            Process.GetProcessById(ComboBox1.Tag).PriorityClass = ProcessPriorityClass.Normal
        End If
        If ComboBox1.Text = "High" Then
            Process.GetProcessById(ComboBox1.Tag).PriorityClass = ProcessPriorityClass.AboveNormal
        End If
        If ComboBox1.Text = "Very High" Then
            Process.GetProcessById(ComboBox1.Tag).PriorityClass = ProcessPriorityClass.High
        End If
        If ComboBox1.Text = "Real Time" Then
            Process.GetProcessById(ComboBox1.Tag).PriorityClass = ProcessPriorityClass.RealTime
        End If
    End Sub
    ''' <summary>
    ''' Fills List1 with one row per loaded module and list2 with one row per thread of the
    ''' process whose Id is in ComboBox1.Tag. Rows are only appended, so callers clear both lists
    ''' first.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Any statement that throws is skipped and execution goes on with the next one. A module
        ' whose icon or version cannot be read still gets a row with the columns that did succeed.
        On Error Resume Next
        Dim j As Integer = 0
        Dim myp As Process()
        Dim idx As Integer
        Dim flen As Integer
        Dim prcs As Process
        Dim s As String
        Dim bmp As System.Drawing.Bitmap

        myp = Array.FindAll(Process.GetProcessesByName(Label1.Tag), AddressOf shownprocess)
        If myp.Length <> 0 Then
            ' For a one-dimensional array Rank is 1, so this reads the length of dimension 0; the
            ' array holds only the process with the shown Id.
            idx = myp.Rank
            flen = myp.GetLongLength(idx - 1)
            prcs = myp.GetValue(flen - 1)
            Do While True
                ' Each module row gets four columns in order: name, file path, file version and
                ' size in KB. Column 3 is read back below for the total.
                s = prcs.Modules(j).ModuleName
                List1.Items.Add(s)
                s = prcs.Modules(j).FileVersionInfo.FileName
                List1.Items(List1.Items.Count - 1).SubItems.Add(s)
                ' The icon associated with the module's file is converted to a bitmap and added to
                ' moduleimg1. The row's ImageIndex then points at that newly added image.
                bmp = System.Drawing.Icon.ExtractAssociatedIcon(s).ToBitmap
                moduleimg1.Images.Add(bmp)
                List1.Items(List1.Items.Count - 1).ImageIndex = moduleimg1.Images.Count - 1
                s = prcs.Modules(j).FileVersionInfo.FileVersion
                List1.Items(List1.Items.Count - 1).SubItems.Add(s)
                ' The "/" operator gives a Double that is stored as text, so a 1536-byte module
                ' shows "1.5".
                s = prcs.Modules(j).ModuleMemorySize / 1024
                List1.Items(List1.Items.Count - 1).SubItems.Add(s)
                ' Only after the last module does the total get computed. It sums column 3 of rows
                ' 0 through Modules.Count - 1, which relies on List1 holding only this process's
                ' rows, as the callers ensure by clearing it first.
                If j = prcs.Modules.Count - 1 Then
                    Dim count As Integer
                    Dim num As Integer
                    Dim total As Integer = 0
                    count = 0
                    Do While True
                        ' Assigning the KB text to an Integer rounds it to a whole number. The
                        ' total is then shown in MB by integer division, so modules summing 5000
                        ' KB show "4 MB".
                        num = List1.Items(count).SubItems(3).Text
                        total += num
                        If count = prcs.Modules.Count - 1 Then
                            Label4.Text = total \ 1024 & " MB"
                            Exit Do
                        End If
                        count += 1
                    Loop
                    ' The outer loop ends here, right after the totals, because j has reached the
                    ' last module.
                    Exit Do
                End If
                j += 1
            Loop
            'LOADING THREAD ENTRIES
            j = 0
            Do While True
                'GETTING THREAD ID
                s = prcs.Threads(j).Id
                list2.Items.Add(s)
                'GETTING THREADS CURRENT PRIORITY(LEVEL ?)
                s = prcs.Threads(j).CurrentPriority
                list2.Items(list2.Items.Count - 1).SubItems.Add(s)
                'GETTING THREADS BASIC PRIORITY(LEVEL ?) 
                s = prcs.Threads(j).BasePriority
                list2.Items(list2.Items.Count - 1).SubItems.Add(s)
                'GETTING THREADS PRIORITY
                s = prcs.Threads(j).PriorityLevel.ToString
                list2.Items(list2.Items.Count - 1).SubItems.Add(s)
                'GETTING WEATHER PRIORITY BOOST ENABLED 
                s = prcs.Threads(j).PriorityBoostEnabled.ToString
                list2.Items(list2.Items.Count - 1).SubItems.Add(s)
                'GETTING THREAD STATE
                s = prcs.Threads(j).ThreadState.ToString
                list2.Items(list2.Items.Count - 1).SubItems.Add(s)
                'GETTING THE WAIT REASON IF ANY EXISTED 
                s = prcs.Threads(j).WaitReason.ToString
                list2.Items(list2.Items.Count - 1).SubItems.Add(s)
                'GETTING HOW MANY TIME IT'S FOR 
                s = prcs.Threads(j).PrivilegedProcessorTime.Minutes & ":" & prcs.Threads(j).PrivilegedProcessorTime.Seconds & ":" & prcs.Threads(j).PrivilegedProcessorTime.Milliseconds
                list2.Items(list2.Items.Count - 1).SubItems.Add(s)
                s = prcs.Threads(j).UserProcessorTime.Minutes & ":" & prcs.Threads(j).UserProcessorTime.Seconds & ":" & prcs.Threads(j).UserProcessorTime.Milliseconds
                list2.Items(list2.Items.Count - 1).SubItems.Add(s)
                s = prcs.Threads(j).TotalProcessorTime.Minutes & ":" & prcs.Threads(j).TotalProcessorTime.Seconds & ":" & prcs.Threads(j).TotalProcessorTime.Milliseconds
                list2.Items(list2.Items.Count - 1).SubItems.Add(s)
                ' The thread count label gets the same value on every pass. Its last write holds
                ' the count of the final read.
                Label23.Text = prcs.Threads.Count
                ' The loop ends after the thread at index Threads.Count - 1, which is the last
                ' one.
                If j = prcs.Threads.Count - 1 Then
                    Exit Do
                End If
                j += 1
            Loop
        End If
    End Sub
    ''' <summary>
    ''' True for the process whose Id is in ComboBox1.Tag, the one the details show.
    ''' </summary>
    Private Function shownprocess(ByVal p As Process) As Boolean
        ' ComboBox1.Tag is an Object, so this comparison is late-bound. It matches whether Tag
        ' holds the Id text from the list row or the Integer stored by Button1_Click.
        Return p.Id = ComboBox1.Tag
    End Function
    ''' <summary>
    ''' Rebuilds the module and thread lists for the shown process by emptying both and calling
    ''' Button4_Click again.
    ''' </summary>
    Private Sub LinkLabel2_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        On Error Resume Next
        List1.Items.Clear()
        list2.Items.Clear()
        Button4_Click(sender, e)
    End Sub
    ''' <summary>
    ''' Does the same as LinkLabel2_LinkClicked: it empties both lists and reloads them through
    ''' Button4_Click.
    ''' </summary>
    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        On Error Resume Next
        List1.Items.Clear()
        list2.Items.Clear()
        Button4_Click(sender, e)
    End Sub
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        On Error Resume Next

        ' The list is rebuilt from scratch each time, with one row per process returned by
        ' GetProcesses.
        prcs1.Items.Clear()

        Dim myp As Process() = Process.GetProcesses()

        ' The array is walked backwards from its last element down to index 0. With 3 processes,
        ' the indexes read are 2, 1 and then 0.
        Dim l As Long = myp.LongLength
        Do While True

            Dim pr As Process = myp.GetValue(l - 1)
            prcs1.Items.Add(pr.ProcessName)

            'Adding Subs
            prcs1.Items.Item(prcs1.Items.Count - 1).SubItems.Add("-")
            prcs1.Items.Item(prcs1.Items.Count - 1).SubItems.Add("-")
            prcs1.Items.Item(prcs1.Items.Count - 1).SubItems.Add("-")
            prcs1.Items.Item(prcs1.Items.Count - 1).SubItems.Add("-")
            prcs1.Items.Item(prcs1.Items.Count - 1).SubItems.Add("-")
            prcs1.Items.Item(prcs1.Items.Count - 1).SubItems.Add("-")

            ' Image 0 marks processes whose main module's company name equals this exact string,
            ' and image 1 marks all others.
            If pr.MainModule.FileVersionInfo.CompanyName = "Microsoft Corporation" Then
                prcs1.Items.Item(prcs1.Items.Count - 1).ImageIndex = 0
            Else
                prcs1.Items.Item(prcs1.Items.Count - 1).ImageIndex = 1
            End If

            'Adding ID
            prcs1.Items.Item(prcs1.Items.Count - 1).SubItems.Item(1).Text = pr.Id

            'Adding Status
            Dim stt As String
            If pr.HasExited = True Then

                ' An exited process shows its exit time as hour:minute:second followed by the exit
                ' date.
                stt = "Exited At " & pr.ExitTime.Hour & ":" & pr.ExitTime.Minute & ":" & pr.ExitTime.Second & " - " & pr.ExitTime.Date

            Else

                If pr.Responding = True Then
                    stt = "Responding"
                Else
                    stt = "Not Responding"
                End If
            End If
            prcs1.Items.Item(prcs1.Items.Count - 1).SubItems.Item(2).Text = stt

            'Adding Path
            Dim path As String
            path = pr.MainModule.FileName
            If path = Nothing Then
                prcs1.Items.Item(prcs1.Items.Count - 1).SubItems.Item(3).Text = "-"
            Else
                prcs1.Items.Item(prcs1.Items.Count - 1).SubItems.Item(3).Text = pr.MainModule.FileName
            End If

            'Adding Time
            prcs1.Items.Item(prcs1.Items.Count - 1).SubItems.Item(4).Text = pr.TotalProcessorTime.TotalMilliseconds

            'Adding Memory
            prcs1.Items.Item(prcs1.Items.Count - 1).SubItems.Item(5).Text = pr.WorkingSet64 \ 1024 & " KB"

            ' Once l reaches 1, index 0 has just been handled, so the walk stops.
            If l <> 1 Then
                l -= 1
            Else
                Exit Do
            End If
        Loop

    End Sub
    ''' <summary>
    ''' The row's name and Id are put in Label1.Tag and ComboBox1.Tag before Button1_Click reads
    ''' them.
    ''' </summary>
    Private Sub prcs1_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles prcs1.DoubleClick
        Try
            ' SelectedItems.Item(0) throws when no row is selected. The empty Catch then leaves
            ' every control as it was.
            Label1.Text = "For [ " & prcs1.SelectedItems.Item(0).Text & " ]"
            Label1.Tag = prcs1.SelectedItems.Item(0).Text
            ' Column 1 of the row holds the process Id as text, which is written by Button5_Click.
            ComboBox1.Tag = prcs1.SelectedItems.Item(0).SubItems(1).Text

            Button1_Click(sender, e)
            ' Once the details are loaded, the hider1 control is hidden and the detail controls
            ' are enabled, so the user can interact with them.
            hider1.Hide()

            tree1.Enabled = True
            ComboBox2.Enabled = True
            boost1.Enabled = True
            List1.Enabled = True
            list2.Enabled = True

            ' Switches Tab1 to the tab at index 2.
            Tab1.SelectedIndex = 2

            ' The cpuhis1 list is emptied before Timer11 is started again with its Tag reset to
            ' Nothing.
            cpuhis1.Items.Clear()

            Timer11.Enabled = True
            Timer11.Tag = Nothing

            Timer3.Enabled = True
        Catch ex As Exception
        End Try
    End Sub

End Class
