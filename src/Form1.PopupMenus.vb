' Keeps a process manager form's Applications list (app1) and Processes list (prcs1) up to date
' and handles their menu and double-click actions. On each tick, Timer2_Tick walks prcs1 and
' refreshes each row's status, memory and CPU-time columns, then updates the total process count
' and RAM figure. For each process it puts the PID in app1.Tag and calls apprefresh or appremove,
' depending on whether the process has a main window title; appremove then rebuilds every icon
' through appimgrefresh. app1.Tag and ComboBox1.Tag are shared slots holding the PID that helpers
' and detail-panel buttons act on, while prcs1 column 1 and app1 column 3 hold the PID the menu
' handlers read.
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Security.Permissions

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Resets every label of tree1 to its bare caption, so later code can append values after the
    ''' colon; it relies on the tree already having seven top-level groups with the child indexes
    ''' used below.
    ''' </summary>
    Private Sub cleartree()
        ' With On Error Resume Next, a missing node only skips that one assignment and the
        ' remaining labels are still reset.
        On Error Resume Next
        'Clear All Labels
        tree1.Nodes.Item(0).Nodes.Item(0).Text = "Process Name : "
        tree1.Nodes.Item(0).Nodes.Item(1).Text = "Process ID : "
        tree1.Nodes.Item(0).Nodes.Item(2).Text = "Module Path : "

        tree1.Nodes.Item(1).Nodes.Item(0).Text = "File Version : "
        tree1.Nodes.Item(1).Nodes.Item(0).Nodes.Item(0).Text = "Major : "
        tree1.Nodes.Item(1).Nodes.Item(0).Nodes.Item(1).Text = "Minor : "
        tree1.Nodes.Item(1).Nodes.Item(0).Nodes.Item(2).Text = "Special Version : "
        tree1.Nodes.Item(1).Nodes.Item(0).Nodes.Item(3).Text = "Pre-Release Version : "
        tree1.Nodes.Item(1).Nodes.Item(0).Nodes.Item(4).Text = "Debug Version : "
        tree1.Nodes.Item(1).Nodes.Item(0).Nodes.Item(5).Text = "Private Version : "
        tree1.Nodes.Item(1).Nodes.Item(1).Text = "File Name : "
        tree1.Nodes.Item(1).Nodes.Item(2).Text = "File Size : "
        tree1.Nodes.Item(1).Nodes.Item(3).Text = "File Attributes : "

        ' Child 1 of group 2 is not touched here; only the two start fields under child 0 and
        ' children 2 to 4 are reset.
        tree1.Nodes.Item(2).Nodes.Item(0).Nodes.Item(0).Text = "Start Time : "
        tree1.Nodes.Item(2).Nodes.Item(0).Nodes.Item(1).Text = "Start Date : "
        tree1.Nodes.Item(2).Nodes.Item(2).Text = "Window Style : "
        tree1.Nodes.Item(2).Nodes.Item(3).Text = "Verb Used : "
        tree1.Nodes.Item(2).Nodes.Item(4).Text = "Working Directory : "

        tree1.Nodes.Item(3).Nodes.Item(0).Text = "Discription : "
        tree1.Nodes.Item(3).Nodes.Item(1).Text = "Copy-Rights : "
        tree1.Nodes.Item(3).Nodes.Item(2).Text = "Trade Marks : "
        tree1.Nodes.Item(3).Nodes.Item(3).Text = "Comments : "
        tree1.Nodes.Item(3).Nodes.Item(4).Text = "Company : "

        tree1.Nodes.Item(4).Nodes.Item(0).Nodes.Item(0).Text = "Current : "
        tree1.Nodes.Item(4).Nodes.Item(0).Nodes.Item(1).Text = "Peak : "
        tree1.Nodes.Item(4).Nodes.Item(0).Nodes.Item(2).Text = "Maximum : "
        tree1.Nodes.Item(4).Nodes.Item(0).Nodes.Item(3).Text = "Minimum : "
        tree1.Nodes.Item(4).Nodes.Item(1).Nodes.Item(0).Text = "Current : "
        tree1.Nodes.Item(4).Nodes.Item(1).Nodes.Item(1).Text = "Peak : "
        tree1.Nodes.Item(4).Nodes.Item(1).Nodes.Item(2).Text = "System : "
        tree1.Nodes.Item(4).Nodes.Item(1).Nodes.Item(3).Text = "Non-Paged System : "
        tree1.Nodes.Item(4).Nodes.Item(2).Text = "Private Space : "
        tree1.Nodes.Item(4).Nodes.Item(3).Text = "Virtual Space : "

        tree1.Nodes.Item(5).Nodes.Item(0).Text = "Occupied For : "
        tree1.Nodes.Item(5).Nodes.Item(1).Text = "Accessed For : "
        tree1.Nodes.Item(5).Nodes.Item(2).Text = "Total Used For : "
        tree1.Nodes.Item(5).Nodes.Item(3).Text = "Processor Affinity : "

        tree1.Nodes.Item(6).Nodes.Item(0).Text = "Basic Priority : "
        tree1.Nodes.Item(6).Nodes.Item(1).Text = "Priority Level : "
    End Sub

#Region "Double Click Events and Popup Menus in the Process Manager !"
    ''' <summary>
    ''' Brings the selected application's window forward with AppActivate, using the PID read from
    ''' column 3 of the selected app1 row.
    ''' </summary>
    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        Dim pid, row, rowpid As Integer
        Try
            ' The cell text is converted to Integer implicitly; with no selection or non-numeric
            ' text an exception is thrown, and the Catch shows the error box.
            pid = app1.SelectedItems(0).SubItems(3).Text
            If pid.ToString <> "|1" Then
                'indicates that there is an active process on the machine and its id shall be found in pid
                AppActivate(pid)
            Else
                row = 0
                ' This scan has no end test of its own; running past the last prcs1 row throws,
                ' which also lands in the Catch and its message.
                Do
                    rowpid = prcs1.Items(row).SubItems(1).Text
                    If rowpid = pid Then
                        System.Diagnostics.Process.Start(prcs1.Items(row).SubItems(3).Text)
                        Exit Do
                    End If
                    row = row + 1
                Loop
            End If
        Catch ex As Exception
            MsgBox("Process Manager could not activate the process" & Chr(13) & _
                   Chr(13) & _
                   "May be the process is not activable or it activation is restricted", MsgBoxStyle.Critical, "Error !")
        End Try
    End Sub

    ''' <summary>
    ''' Terminates the process whose PID is in column 3 of the selected app1 row.
    ''' </summary>
    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        Try
            Dim processid As Integer
            ' With nothing selected, the outer Catch swallows the error silently; only a failing
            ' Kill reaches the inner message box.
            processid = app1.SelectedItems(0).SubItems(3).Text
            Try
                Process.GetProcessById(processid).Kill()
            Catch ex2 As Exception
                MsgBox("There was an error while trying to terminate a process", MsgBoxStyle.Critical, "Error !")
            End Try
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Runs only while tab 0 or 1 is showing, walking prcs1 from row 0 until its last row has been
    ''' handled.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        Dim row, pid, memorykb As Integer
        Dim proc As Process
        Try
            If Tab1.SelectedIndex = 1 Or Tab1.SelectedIndex = 0 Then
                row = 0
                Do
                    pid = prcs1.Items(row).SubItems(1).Text
                    ' PIDs 0 and 4 (the processes elsewhere called Idle and System) take the
                    ' reduced branch further down, which never touches app1.
                    If pid <> 0 And pid <> 4 Then
                        Try
                            ' When the PID no longer exists, its row is dropped, the same PID is
                            ' passed through app1.Tag to appremove, and the tick ends; the
                            ' remaining rows are handled on a later tick.
                            proc = Process.GetProcessById(pid)
                        Catch ex3 As Exception
                            app1.Tag = prcs1.Items(row).SubItems(1).Text
                            prcs1.Items(row).Remove()
                            appremove()
                            Exit Sub
                        End Try
                        If proc.HasExited = False Then
                            ' Integer division turns bytes into KB. For example, 52,428,800 bytes
                            ' gives 51200 KB, which is above 49999, so the row turns MistyRose;
                            ' 20,000 KB falls in the 10000 to 49999 band and turns Ivory. Rows
                            ' under 10000 KB keep their current colour.
                            memorykb = proc.WorkingSet64 \ 1024
                            If memorykb > 49999 Then
                                prcs1.Items(row).BackColor = Color.MistyRose
                            End If
                            If memorykb < 50000 And memorykb > 9999 Then
                                prcs1.Items(row).BackColor = Color.Ivory
                            End If
                            ' A non-empty main window title makes the process count as an
                            ' application, which apprefresh adds to app1 if it is absent;
                            ' otherwise appremove drops any app1 row for it.
                            If proc.MainWindowTitle <> "" Then
                                app1.Tag = proc.Id
                                apprefresh()
                            Else
                                app1.Tag = proc.Id
                                appremove()
                            End If
                            Dim totaltime As TimeSpan
                            totaltime = proc.TotalProcessorTime
                            Dim totaltimems As Integer
                            totaltimems = Math.Round(totaltime.TotalMilliseconds)
                            Dim cpuchange As Integer
                            cpuchange = 0
                            ' Column 4 stores the last seen total processor time in ms, and column
                            ' 6 shows the change divided by 10 and rounded. For example, 1530 ms
                            ' now against 1200 stored gives 33. When the time has not changed,
                            ' column 6 shows "--".
                            If Not prcs1.Items(row).SubItems(4).Text = totaltimems Then
                                cpuchange = Math.Round((totaltimems - prcs1.Items(row).SubItems(4).Text) / 10)
                                prcs1.Items(row).SubItems(6).Text = cpuchange
                                prcs1.Items(row).SubItems(4).Text = totaltimems
                            Else
                                prcs1.Items(row).SubItems(6).Text = "--"
                            End If
                            ' Column 5 is rewritten only when the formatted KB text differs from
                            ' what it already shows.
                            If prcs1.Items(row).SubItems(5).Text <> memorykb & " KB" Then
                                prcs1.Items(row).SubItems(5).Text = memorykb & " KB"
                            End If

                            ' Column 2 mirrors Process.Responding as "Responding" or "Busy",
                            ' writing only on a change.
                            If proc.Responding = True Then
                                If prcs1.Items(row).SubItems(2).Text <> "Responding" Then
                                    prcs1.Items(row).SubItems(2).Text = "Responding"
                                End If
                            Else
                                If prcs1.Items(row).SubItems(2).Text <> "Busy" Then
                                    prcs1.Items(row).SubItems(2).Text = "Busy"
                                End If
                            End If

                            ' After the last row, the count label gets the row total, and a second
                            ' pass sums WorkingSet64 over every listed PID. For example,
                            ' 314,572,800 bytes in all becomes 314572800 / 1024 / 1024 = 300,
                            ' shown as "300 MB". A PID that fails in this pass throws to the outer
                            ' Catch, so the total is not updated that tick.
                            If row = prcs1.Items.Count - 1 Then
                                prcscount1.Text = prcs1.Items.Count
                                Dim ppo As Integer
                                Dim toram, vars As Long
                                ppo = 0
                                toram = 0
                                Do
                                    vars = Process.GetProcessById(prcs1.Items(ppo).SubItems(1).Text).WorkingSet64
                                    toram = toram + vars
                                    If ppo = prcs1.Items.Count - 1 Then
                                        toram = Math.Round(toram / 1024 / 1024)
                                        ramusg1.Text = toram & " MB"
                                        Exit Do
                                    End If
                                    ppo = ppo + 1
                                Loop
                                ' Ends the walk once the totals are written.
                                Exit Do
                            Else
                                row = row + 1
                            End If
                        End If
                    Else
                        ' For PIDs 0 and 4 only memory is refreshed; the CPU-time and status
                        ' columns are set to "-".
                        proc = Process.GetProcessById(pid)
                        memorykb = proc.WorkingSet64 \ 1024
                        prcs1.Items(row).SubItems(4).Text = "-"
                        If prcs1.Items(row).SubItems(5).Text <> memorykb & " KB" Then
                            prcs1.Items(row).SubItems(5).Text = memorykb & " KB"
                        End If
                        prcs1.Items(row).SubItems(2).Text = "-"
                        ' If such a row is last, the walk ends here without the count and RAM
                        ' totals being updated that tick.
                        If row = prcs1.Items.Count - 1 Then
                            Exit Do
                        End If
                        row = row + 1
                    End If
                Loop
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Adds the process whose PID is in app1.Tag to app1, unless a row with that PID in column 3
    ''' already exists.
    ''' </summary>
    Private Sub apprefresh()
        Dim uname As Process
        ' This lookup sits outside the Try, so a PID that has vanished raises to the caller, where
        ' Timer2_Tick's Catch ends the tick.
        uname = Process.GetProcessById(app1.Tag)
        Dim conter As Integer
        conter = 0
        Try
            Dim tcsid, tpr As Integer
            Dim appicon As Icon
            tcsid = uname.Id
            ' Scans column 3 row by row. A match means the application is already listed and the
            ' method returns; reaching the last row without a match appends a new row.
            Do
                If app1.Items.Count <> 0 Then
                    tpr = app1.Items(conter).SubItems(3).Text
                    If tcsid <> tpr Then
                        If conter = app1.Items.Count - 1 Then
                            ' Columns are added in this order: module name, window title, process
                            ' name, then PID. This puts the PID at index 3, which the app1
                            ' handlers and appremove read.
                            app1.Items.Add(uname.MainModule.ModuleName)
                            app1.Items(app1.Items.Count - 1).SubItems.Add(uname.MainWindowTitle)
                            app1.Items(app1.Items.Count - 1).SubItems.Add(uname.ProcessName)
                            app1.Items(app1.Items.Count - 1).SubItems.Add(uname.Id)
                            Try
                                ' The icon is appended to appimg1 and the row points to the last
                                ' index, so image indexes follow the order of addition. If
                                ' extraction fails, the row is kept without an image.
                                appicon = Icon.ExtractAssociatedIcon(uname.MainModule.FileName)
                                appimg1.Images.Add(appicon.ToBitmap)
                                app1.Items(app1.Items.Count - 1).ImageIndex = appimg1.Images.Count - 1
                            Catch ex As Exception
                            End Try
                            Exit Do
                        Else
                            conter = conter + 1
                        End If
                    Else
                        'application is running
                        Exit Sub
                    End If
                Else
                    ' When app1 is empty, the first row is built the same way without scanning.
                    app1.Items.Add(uname.MainModule.ModuleName)
                    app1.Items(app1.Items.Count - 1).SubItems.Add(uname.MainWindowTitle)
                    app1.Items(app1.Items.Count - 1).SubItems.Add(uname.ProcessName)
                    app1.Items(app1.Items.Count - 1).SubItems.Add(uname.Id)
                    Try
                        appicon = Icon.ExtractAssociatedIcon(uname.MainModule.FileName)
                        appimg1.Images.Add(appicon.ToBitmap)
                        app1.Items(app1.Items.Count - 1).ImageIndex = appimg1.Images.Count - 1
                    Catch ex As Exception
                    End Try
                    Exit Do
                End If
            Loop
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Removes the first app1 row whose column 3 equals app1.Tag. It then clears appimg1 and
    ''' rebuilds every icon through appimgrefresh, so each remaining row gets a fresh index into the
    ''' rebuilt list.
    ''' </summary>
    Private Sub appremove()
        Dim conter As Integer
        conter = 0
        Try
            Dim tcsid, tpr As Integer
            ' The PID is taken from the Tag itself, so the rows of a process that is already gone
            ' are removed too.
            tcsid = app1.Tag
            Do
                If app1.Items.Count <> 0 Then
                    tpr = app1.Items(conter).SubItems(3).Text
                    If tcsid = tpr Then
                        app1.Items.RemoveAt(conter)
                        appimg1.Images.Clear()
                        appimgrefresh()
                        Exit Do
                    Else
                        ' Reaching the last row without a match returns with app1 unchanged.
                        If Not conter = app1.Items.Count - 1 Then
                            conter = conter + 1
                        Else
                            Exit Sub
                        End If
                    End If
                Else
                    'no application is on the system
                    Exit Sub
                End If
            Loop
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Walks app1 from row 0, re-extracting each row's icon from its process's main module and
    ''' setting ImageIndex to the image just appended.
    ''' </summary>
    Private Sub appimgrefresh()
        Dim conter2, tpr As Integer
        conter2 = 0
        Try
            Do
                Dim uname As Process
                Dim appicon As Icon
                uname = Process.GetProcessById(app1.Items.Item(conter2).SubItems.Item(3).Text)
                appicon = Icon.ExtractAssociatedIcon(uname.MainModule.FileName)
                appimg1.Images.Add(appicon.ToBitmap)
                tpr = appimg1.Images.Count - 1
                app1.Items(conter2).ImageIndex = tpr
                If conter2 <> app1.Items.Count - 1 Then
                    conter2 = conter2 + 1
                Else
                    Exit Do
                End If
            Loop
        Catch ex As Exception
            ' If a row's process is gone or its module cannot be read, that row is removed and the
            ' rebuild starts again from row 0 by recursion, now with one row fewer.
            app1.Items(conter2).Remove()
            appimgrefresh()
        End Try
    End Sub

    ''' <summary>
    ''' Jumps from the selected application to its process: it switches to tab 1, then selects the
    ''' first prcs1 row whose text equals the process name in app1 column 2 and scrolls that row to
    ''' the top.
    ''' </summary>
    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem4.Click
        On Error Resume Next
        Dim name As String
        Dim index As Integer
        name = app1.SelectedItems(0).SubItems(2).Text
        index = 0
        Do
            If prcs1.Items(index).Text = name Then
                Tab1.SelectedIndex = 1
                prcs1.Items(index).Selected = True
                prcs1.TopItem = prcs1.Items(index)
                Exit Sub
            Else
                'extra error check
                If index = prcs1.Items.Count - 1 Then
                    ' Shown only after the last prcs1 row has been compared without a match.
                    MsgBox("Could Not Find the Process associated with this application", MsgBoxStyle.Critical)
                    Exit Sub
                Else
                    index = index + 1
                    Continue Do
                End If
            End If
        Loop
    End Sub

    ''' <summary>
    ''' Opens Explorer on the folder of the process whose PID is held in ComboBox1.Tag.
    ''' </summary>
    Private Sub exe1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles exe1.Click
        On Error Resume Next
        ' PIDs 0 and 4 are refused with a message, because no module path is read for them here.
        If ComboBox1.Tag <> 0 And ComboBox1.Tag <> 4 Then
            'checking for "not not" processes
            Dim ipr As Process
            ipr = Process.GetProcessById(ComboBox1.Tag)
            Dim iprfn As String
            iprfn = ipr.MainModule.FileName

            Dim diff As Integer
            ' The scan walks back from the end of the path to the last directory separator ("\" on Windows).
            diff = iprfn.Length - 1
            Dim tprics As String
            ' Loop Until diff < 0 ends the scan once the start is passed, so a path with no
            ' separator opens nothing.
            Do
                If Not ipr.ProcessName = "csrss" And Not ipr.ProcessName = "winlogon" Then
                    tprics = iprfn(diff)
                    If tprics = IO.Path.DirectorySeparatorChar Then
                        ' Everything after the separator is cut and the separator itself is kept,
                        ' so "C:\Apps\tool.exe" becomes "C:\Apps\".
                        iprfn = iprfn.Remove(diff + 1, iprfn.Length - 1 - diff)
                        Shell("explorer " & iprfn, AppWinStyle.NormalFocus)
                        Exit Do
                    Else
                        diff = diff - 1
                        Continue Do
                    End If
                Else
                    tprics = iprfn(diff)
                    If tprics = IO.Path.DirectorySeparatorChar Then
                        iprfn = iprfn.Remove(diff + 1, iprfn.Length - 1 - diff)
                        ' For csrss and winlogon the first four characters of the path are also
                        ' dropped before Explorer is opened.
                        iprfn = iprfn.Remove(0, 4)
                        Shell("explorer " & iprfn, AppWinStyle.NormalFocus)
                        Exit Do
                    Else
                        diff = diff - 1
                        Continue Do
                    End If
                End If
            Loop Until diff < 0
        Else
            'cannot open its location
            MsgBox("This option is not available for processes 'Idle' and 'System'", MsgBoxStyle.Information, "Error !")
        End If
    End Sub

    ''' <summary>
    ''' Terminates the process whose PID is in ComboBox1.Tag, refusing processes named Idle or
    ''' System; any failure beeps and reports the text held in Label1.Tag.
    ''' </summary>
    Private Sub kill1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles kill1.Click
        Dim proc As Diagnostics.Process
        Try
            proc = Process.GetProcessById(ComboBox1.Tag)
            If Not proc.ProcessName = "Idle" And Not proc.ProcessName = "System" Then
                proc.Kill()
            Else
                Beep()
                MsgBox("Telvebex Process Manager cannot terminate this process", MsgBoxStyle.Critical)
            End If
        Catch ex As Exception
            Beep()
            MsgBox("There was an error while trying to terminate [" & Label1.Tag & "]", MsgBoxStyle.Critical)
        End Try
    End Sub
#End Region

#Region "Popu-Menu Events in the Process Manager !"
    ''' <summary>
    ''' The menu entry reuses the prcs1 double-click handler, passing the same sender and arguments.
    ''' </summary>
    Private Sub MenuItem11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem11.Click
        On Error Resume Next
        prcs1_DoubleClick(sender, e)
    End Sub

    ''' <summary>
    ''' Works like kill1_Click, but takes the PID from column 1 of the selected prcs1 row.
    ''' </summary>
    Private Sub MenuItem7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem7.Click
        Dim proc As Diagnostics.Process
        Try
            proc = Process.GetProcessById(prcs1.SelectedItems(0).SubItems(1).Text)
            If Not proc.ProcessName = "Idle" And Not proc.ProcessName = "System" Then
                proc.Kill()
            Else
                Beep()
                MsgBox("Telvebex Process Manager cannot terminate this process", MsgBoxStyle.Critical)
            End If
        Catch ex As Exception
            Beep()
            MsgBox("There was an error while trying to terminate the process", MsgBoxStyle.Critical)
        End Try
    End Sub
    ''' <summary>
    ''' Opens Explorer on the folder part of the path in column 1 of the selected List1 row, cutting
    ''' after the last separator the same way as exe1_Click.
    ''' </summary>
    Private Sub MenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem6.Click
        On Error Resume Next
        Dim idy As String
        idy = List1.SelectedItems(0).SubItems(1).Text

        Dim diff As Integer
        diff = idy.Length - 1
        Dim tprics As String
        Do
            tprics = idy(diff)
            If tprics = IO.Path.DirectorySeparatorChar Then
                idy = idy.Remove(diff + 1, idy.Length - 1 - diff)
                Shell("explorer " & idy, AppWinStyle.NormalFocus)
                Exit Do
            Else
                diff = diff - 1
                Continue Do
            End If
        Loop Until diff < 0
    End Sub
    ''' <summary>
    ''' Double-clicking an application runs the same activate logic as its menu entry.
    ''' </summary>
    Private Sub app1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles app1.DoubleClick
        On Error Resume Next
        MenuItem1_Click(sender, e)
    End Sub
    ''' <summary>
    ''' Tries AppActivate with the selected row's PID first. If that throws, it falls back to
    ''' starting the file named in column 3 of that row, and only when both fail does it show the
    ''' error.
    ''' </summary>
    Private Sub MenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem8.Click
        Dim processid As Integer
        Try
            processid = prcs1.SelectedItems(0).SubItems(1).Text
            AppActivate(processid)
        Catch ex As Exception
            Try
                System.Diagnostics.Process.Start(prcs1.SelectedItems.Item(0).SubItems(3).Text)
            Catch ex2 As Exception
                MsgBox("Process Manager could not activate the process" & Chr(13) & _
                       Chr(13) & _
                       "May be the process is not activable or it activation is restricted", MsgBoxStyle.Critical, "Error !")
            End Try
        End Try
    End Sub
    ''' <summary>
    ''' Same folder-opening logic as exe1_Click, but with the PID from column 1 of the selected
    ''' prcs1 row; the text is compared with 0 and 4 as a number.
    ''' </summary>
    Private Sub MenuItem9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem9.Click
        On Error Resume Next
        If prcs1.SelectedItems(0).SubItems(1).Text <> 0 And prcs1.SelectedItems(0).SubItems(1).Text <> 4 Then
            'checking for "not not" processes
            Dim ipr As Process
            ipr = Process.GetProcessById(prcs1.SelectedItems(0).SubItems(1).Text)
            Dim iprfn As String
            iprfn = ipr.MainModule.FileName

            Dim diff As Integer
            diff = iprfn.Length - 1
            Dim tprics As String
            Do
                If Not ipr.ProcessName = "csrss" And Not ipr.ProcessName = "winlogon" Then
                    tprics = iprfn(diff)
                    If tprics = IO.Path.DirectorySeparatorChar Then
                        iprfn = iprfn.Remove(diff + 1, iprfn.Length - 1 - diff)
                        Shell("explorer " & iprfn, AppWinStyle.NormalFocus)
                        Exit Do
                    Else
                        diff = diff - 1
                        Continue Do
                    End If
                Else
                    tprics = iprfn(diff)
                    If tprics = IO.Path.DirectorySeparatorChar Then
                        iprfn = iprfn.Remove(diff + 1, iprfn.Length - 1 - diff)
                        iprfn = iprfn.Remove(0, 4)
                        Shell("explorer " & iprfn, AppWinStyle.NormalFocus)
                        Exit Do
                    Else
                        diff = diff - 1
                        Continue Do
                    End If
                End If
            Loop Until diff < 0
        Else
            'cannot open its location
            MsgBox("This option is not available for processes 'Idle' and 'System'", MsgBoxStyle.Information, "Error !")
        End If
    End Sub
    ''' <summary>
    ''' Any column click sorts once, ascending by item text. Sorting is then set back to None, so
    ''' rows added later are not placed automatically.
    ''' </summary>
    Private Sub prcs1_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles prcs1.ColumnClick
        On Error Resume Next
        prcs1.Sorting = SortOrder.Ascending
        prcs1.Sort()
        prcs1.Sorting = SortOrder.None
    End Sub
    ''' <summary>
    ''' Checks whether the PID in ComboBox1.Tag still exists. If it does, it hides the exited1
    ''' notice and enables the detail controls.
    ''' </summary>
    Private Sub checkpresence()
        Try
            Dim tprv As Process
            tprv = Process.GetProcessById(ComboBox1.Tag)
            exited1.Hide()
            ComboBox2.Enabled = True
            boost1.Enabled = True
            kill1.Enabled = True
            exe1.Enabled = True
        Catch ef As Exception
            ' GetProcessById throws for a PID that has exited, so the notice is brought to the
            ' front, the four action controls are disabled and list2 is emptied.
            exited1.Show()
            exited1.BringToFront()
            ComboBox2.Enabled = False
            boost1.Enabled = False
            kill1.Enabled = False
            exe1.Enabled = False
            list2.Items.Clear()
        End Try
    End Sub

#End Region

End Class
