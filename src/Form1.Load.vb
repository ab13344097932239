' Restores the form's saved state when it first loads, and saves it through savesettings whenever
' it closes. Load first checks whether other copies of the same executable are running. It then
' fills the blacklist, the task list and three further lists, plus a set of option controls, from
' subkeys of the application's common app-data registry key. Blacklist entries stored as locked
' get their file locks taken again. Last, it starts hidden or minimized when run from the Startup
' folder, labels the startup button and may run performapm.
Imports Microsoft.Win32

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Settings are written on every close so that the next Load can read them back from the same
    ''' registry keys.
    ''' </summary>
    Private Sub Form1_FormClosing1(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        savesettings()
    End Sub
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' On Mono, a change of ShowInTaskbar re-creates the window and raises Load again; the
        ' flag keeps the saved lists and options from being loaded a second time.
        Static loaded As Boolean
        If loaded Then Exit Sub
        loaded = True
        Try
            Dim allproc As Array
            Dim procresult As MsgBoxResult
            ' GetProcessesByName also returns this process, so a count above one means at least
            ' one other process with the same name is running.
            allproc = Process.GetProcessesByName(Process.GetCurrentProcess.ProcessName)
            If allproc.LongLength > 1 Then
                procresult = MsgBox("Process Manager has Found Multiple Instances of its Own Process ..." + Chr(13) + Chr(13) + _
                                    "Do You Still Want To Run a New Instance of Process Manager ?" + Chr(13) + _
                                    "(There May Occur Some Conflicts Between Different Instances)", MsgBoxStyle.YesNo + MsgBoxStyle.Critical, "Critical Error !")
                ' Yes leaves this branch empty and loading carries on; No hides the tray icon
                ' before End stops the program.
                If procresult = MsgBoxResult.Yes Then
                ElseIf procresult = MsgBoxResult.No Then
                    Icon1.Visible = False
                    End
                End If
            End If
        Catch ex As Exception
            ' A failure here only warns, and loading continues as though no other instance had
            ' been found.
            MsgBox("There was a Problem While Detecting Other Instances of Process Manager", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Error !")
        End Try

        mainicn1.Image = Me.Icon.ToBitmap
        Icon1.Icon = Me.Icon

        ' Both click handlers run during loading, before any saved settings are read.
        Button1_Click(sender, e)
        Button5_Click(sender, e)

        Dim count, ctr As Integer
        Dim get_value As String

        count = 0

        Try
            ' CreateSubKey opens the key or creates it empty, so a first run sees ValueCount 0 and
            ' the loop exits without adding anything.
            Dim rk As RegistryKey = Application.CommonAppDataRegistry
            rk = rk.CreateSubKey("BL")
            ctr = rk.ValueCount
            Do
                ctr = rk.ValueCount
                If ctr Then
                    If ctr > 5 Then
                        ' BL holds the options OPT1 to OPT5 plus five values per entry, so the
                        ' entry count is (values - 5) / 5. For example, 15 values give 2 entries,
                        ' indexes 0 and 1. The "/" yields a Double that is rounded back into the
                        ' Integer.
                        ctr = (ctr - 5) / 5
                    Else
                        ' With no entries the loop ends before the options are read, so those five
                        ' checkboxes keep the state they already had.
                        Exit Do
                    End If
                Else
                    Exit Do
                End If
                get_value = rk.GetValue(count & "-0", "")
                Blacklist1.Items.Add(get_value)
                get_value = rk.GetValue(count & "-1", "")
                Blacklist1.Items(Blacklist1.Items.Count - 1).SubItems.Add(get_value)
                get_value = rk.GetValue(count & "-2", "")
                Blacklist1.Items(Blacklist1.Items.Count - 1).SubItems.Add(get_value)
                get_value = rk.GetValue(count & "-3", "")
                Blacklist1.Items(Blacklist1.Items.Count - 1).SubItems.Add(get_value)
                get_value = rk.GetValue(count & "-4", "")
                Blacklist1.Items(Blacklist1.Items.Count - 1).SubItems.Add(get_value)
                ' filenumber1 runs parallel to Blacklist1, one row per entry; "-" marks an entry
                ' that holds no open file.
                filenumber1.Items.Add("-")
                clear1.Enabled = True
                disall1.Enabled = True

                ' SubItems(1) holds the file path and SubItems(2) the status. A locked entry is
                ' locked again by opening its file with LockReadWrite and storing the file number
                ' in filenumber1; the lock lasts while that number stays open.
                If Blacklist1.Items(Blacklist1.Items.Count - 1).SubItems(2).Text = "Enabled (LOCKED)" Then
                    Try
                        Dim ff1 As Integer
                        ff1 = FreeFile()
                        FileOpen(ff1, Blacklist1.Items(Blacklist1.Items.Count - 1).SubItems(1).Text, OpenMode.Random, OpenAccess.ReadWrite, OpenShare.LockReadWrite)
                        Blacklist1.Items(Blacklist1.Items.Count - 1).SubItems(2).Text = "Enabled (LOCKED)"
                        filenumber1.Items(filenumber1.Items.Count - 1) = ff1
                    Catch ex As Exception
                        ' If the file cannot be opened, for example because it no longer exists,
                        ' the entry falls back to plain "Enabled" and its filenumber1 row stays
                        ' "-".
                        Blacklist1.Items(Blacklist1.Items.Count - 1).SubItems(2).Text = "Enabled"
                    End Try
                End If

                ' The options are read once, on the last entry, and then the loop ends. Stored
                ' "True"/"False" strings convert implicitly to Boolean on assignment.
                If count = ctr - 1 Then
                    get_value = rk.GetValue("OPT1", "False")
                    optexit1.Checked = get_value
                    get_value = rk.GetValue("OPT2", "False")
                    optnotexit1.Checked = get_value
                    get_value = rk.GetValue("OPT3", True)
                    optnotter1.Checked = get_value
                    get_value = rk.GetValue("OPT4", "False")
                    optlock1.Checked = get_value
                    get_value = rk.GetValue("OPT5", "False")
                    optdel1.Checked = get_value
                    Exit Do
                Else
                    count += 1
                End If
            Loop

            rk = Application.CommonAppDataRegistry
            rk = rk.CreateSubKey("TL")
            ctr = rk.ValueCount
            count = 0
            Do
                ctr = rk.ValueCount
                ' OPT1 is read on every pass, before the count checks, so taskcon1 is restored
                ' even when the list is empty.
                get_value = rk.GetValue("OPT1", "False")
                taskcon1.Checked = get_value
                If ctr Then
                    If ctr > 1 Then
                        ' TL holds one option value plus five per entry, so 11 values give (11 -
                        ' 1) / 5 = 2 entries.
                        ctr = (ctr - 1) / 5
                    Else
                        Exit Do
                    End If
                Else
                    Exit Do
                End If
                get_value = rk.GetValue(count & "-0", "")
                Tasklist1.Items.Add(get_value)
                get_value = rk.GetValue(count & "-1", "")
                Tasklist1.Items(Tasklist1.Items.Count - 1).SubItems.Add(get_value)
                ' Missing later columns show "-" rather than an empty cell.
                get_value = rk.GetValue(count & "-2", "-")
                Tasklist1.Items(Tasklist1.Items.Count - 1).SubItems.Add(get_value)
                get_value = rk.GetValue(count & "-3", "-")
                Tasklist1.Items(Tasklist1.Items.Count - 1).SubItems.Add(get_value)
                get_value = rk.GetValue(count & "-4", "-")
                Tasklist1.Items(Tasklist1.Items.Count - 1).SubItems.Add(get_value)
                clear2.Enabled = True
                rem2.Enabled = True
                If count = ctr - 1 Then
                    Exit Do
                Else
                    count += 1
                End If
            Loop

            rk = Application.CommonAppDataRegistry
            rk = rk.CreateSubKey("EX")
            ctr = rk.ValueCount
            count = 0
            ' Values here are named by index, "0" to "n-1". The EX key feeds apmlist1 (exclusion)
            ' and the IN key apmlist2 (inclusion).
            For count = 0 To ctr - 1
                ' The Integer index is converted to the value name, so 0 reads the value named
                ' "0".
                get_value = rk.GetValue(count, "")
                apmlist1.Items.Add(get_value)
            Next
            rk = Application.CommonAppDataRegistry
            rk = rk.CreateSubKey("IN")
            ctr = rk.ValueCount
            count = 0
            For count = 0 To ctr - 1
                get_value = rk.GetValue(count, "")
                apmlist2.Items.Add(get_value)
            Next
            rk = Application.CommonAppDataRegistry
            rk = rk.CreateSubKey("DIS")
            ctr = rk.ValueCount
            count = 0
            ' DIS follows the same index-named layout and feeds apmlist3.
            For count = 0 To ctr - 1
                get_value = rk.GetValue(count, "")
                apmlist3.Items.Add(get_value)
            Next

            rk = Application.CommonAppDataRegistry
            rk = rk.CreateSubKey("OPT")
            ' Each OPT value falls back to its default when absent. On a first run, OPT6, OPT9,
            ' OPT10, OPT100, OPT102, OPT104 and OPT107 come up True, and the other checkboxes come
            ' up False.
            get_value = rk.GetValue("OPT1", False)
            option1.Checked = get_value
            get_value = rk.GetValue("OPT2", False)
            option2.Checked = get_value
            get_value = rk.GetValue("OPT3", False)
            option3.Checked = get_value
            get_value = rk.GetValue("OPT4", False)
            option4.Checked = get_value
            get_value = rk.GetValue("OPT5", False)
            option5.Checked = get_value
            get_value = rk.GetValue("OPT6", True)
            option6.Checked = get_value
            get_value = rk.GetValue("OPT7", False)
            option7.Checked = get_value
            get_value = rk.GetValue("OPT8", "1.0")
            ' OPT8 fills the combo's text directly, defaulting to "1.0".
            combooption8.Text = get_value
            get_value = rk.GetValue("OPT9", True)
            option9.Checked = get_value
            get_value = rk.GetValue("OPT10", True)
            option10.Checked = get_value
            get_value = rk.GetValue("OPT100", True)
            option100.Checked = get_value

            ' Timer10 is switched to match option100 as loaded.
            If option100.Checked Then
                Timer10.Enabled = True
            Else
                Timer10.Enabled = False
            End If

            get_value = rk.GetValue("OPT101", False)
            option101.Checked = get_value
            get_value = rk.GetValue("OPT102", True)
            option102.Checked = get_value
            get_value = rk.GetValue("OPT103", False)
            option103.Checked = get_value
            get_value = rk.GetValue("OPT104", True)
            option104.Checked = get_value
            get_value = rk.GetValue("OPT105", False)
            option105.Checked = get_value
            get_value = rk.GetValue("OPT106", False)
            option106.Checked = get_value
            get_value = rk.GetValue("OPT1061", False)
            option1061.Checked = get_value
            get_value = rk.GetValue("OPT1062", False)
            option1062.Checked = get_value
            get_value = rk.GetValue("OPT1063", False)
            option1063.Checked = get_value
            get_value = rk.GetValue("OPT1064", False)
            option1064.Checked = get_value
            get_value = rk.GetValue("OPT1065", False)
            option1065.Checked = get_value
            get_value = rk.GetValue("OPTBLT", "4000")
            ' OPTBLT fills the balloon timeout box as text, defaulting to "4000".
            balloontimeout1.Text = get_value
            get_value = rk.GetValue("OPT107", True)
            option107.Checked = get_value
        Catch ex As Exception
            ' Any exception ends every read still left in the block, so later lists and options
            ' keep their existing contents; this one message covers all of them.
            MsgBox("There was an error while trying to Load previous Settings", MsgBoxStyle.Critical, "Error !")
        End Try

        ' When the running executable is the copy named "Process Manager.exe" in the Startup
        ' folder, the five timers below are turned off and the window starts hidden or minimized
        ' instead of shown.
        If Process.GetCurrentProcess.MainModule.FileName = Environment.GetFolderPath(Environment.SpecialFolder.Startup) & "\Process Manager.exe" Then

            Timer2.Enabled = False
            Timer3.Enabled = False
            Timer4.Enabled = False
            Timer8.Enabled = False
            Timer9.Enabled = False

            ' option6 decides whether the tray icon shows, and option5 chooses a minimized taskbar
            ' window over a hidden one.
            If option6.Checked Then
                Icon1.Visible = True
                If option5.Checked Then
                    Me.ShowInTaskbar = True
                    Me.WindowState = FormWindowState.Minimized
                Else
                    Me.ShowInTaskbar = False
                    Me.Hide()
                End If
            Else
                Icon1.Visible = False
                If option5.Checked Then
                    Me.ShowInTaskbar = True
                    Me.WindowState = FormWindowState.Minimized
                Else
                    ' Even with the tray icon turned off, a hidden window still gets the icon, so
                    ' the program can be reached.
                    Me.Hide()
                    Icon1.Visible = True
                End If
            End If

        End If

        Me.Refresh()

        ' The button label reflects whether a file named after the process, lower-cased, with
        ' ".exe" exists in the Startup folder.
        If System.IO.File.Exists(Environment.GetFolderPath(Environment.SpecialFolder.Startup) & "\" & (System.Diagnostics.Process.GetCurrentProcess.ProcessName & ".exe").ToString.ToLower) = True Then
            startupintg1.Text = "Disintegrate"
        Else
            startupintg1.Text = "Integrate"
        End If

        ' When option101 is set, performapm runs once, after all lists and options have been
        ' filled.
        If option101.Checked Then
            performapm()
        End If

    End Sub
End Class
