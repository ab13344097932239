' Declares the form's state and no behaviour: the controls it hosts, several Windows Forms timers
' and menus, and a few fields that hold Process references, a process ID and per-process CPU times
' kept between scans. Every control field is declared WithEvents, so a method with a Handles
' clause naming one of these fields is attached to whatever instance is assigned to it. Assigning
' a new instance later moves those handlers to the new object. Every field is Nothing, or 0 for
' the Integer, until it is assigned. Option Explicit On makes each variable need a declaration, so
' a misspelled name fails to compile instead of becoming a new Object variable.
Option Explicit On
Imports System.Threading
Imports Microsoft.VisualBasic

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "CPU Priority"
    ''' <summary>
    ''' A class-level Dim is Private inside a class. This Process reference starts as Nothing, so
    ''' code that reads it has to test for Nothing first. A Process object can also outlive the
    ''' process it describes, and members such as ProcessName then throw InvalidOperationException.
    ''' </summary>
    Dim EXtargetp As Process
    ''' <summary>
    ''' A Windows Forms Timer raises Tick on the UI thread through the message loop. A Tick handler
    ''' can therefore update controls directly, but a slow handler freezes the window, and ticks
    ''' never overlap.
    ''' </summary>
    Friend WithEvents Timer10 As System.Windows.Forms.Timer
    ''' <summary>
    ''' This Integer is 0 until assigned. .NET process IDs are Integer, so the value can go straight
    ''' to Process.GetProcessById, which throws ArgumentException when no process has that ID.
    ''' </summary>
    Private KillEXTargetid As Integer
    ''' <summary>
    ''' Like EXtargetp, this Process reference starts as Nothing. Reading or setting PriorityClass
    ''' throws if the process has exited or the caller lacks the access rights.
    ''' </summary>
    Dim CPtargetp As Process
#End Region

    ''' <summary>
    ''' option106 through option1065 are ToolStripMenuItem objects. A Handles clause on the Click or
    ''' CheckedChanged event of any of them attaches through its WithEvents declaration.
    ''' </summary>
    Friend WithEvents option106 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents option1060 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents option1061 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents option1062 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents option1063 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents option1064 As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' A ToolStripSeparator only draws a divider between menu items and takes no part in selection.
    ''' </summary>
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents option1065 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents apmlistdropdown1 As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' A ToolStripComboBox hosts a ComboBox inside a menu. Its Items, SelectedIndex and Text are
    ''' reached through the item itself or through its ComboBox property.
    ''' </summary>
    Friend WithEvents apmlist1 As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents ToolStripSeparator11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents apmlistadd1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator13 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents apmlistremove1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents apmlistclear1 As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' MenuItem belongs to the older MainMenu and ContextMenu API, not to ToolStrip. A MenuItem can
    ''' only sit inside a Menu, so it cannot be placed on a ContextMenuStrip such as iconmenu1.
    ''' </summary>
    Friend WithEvents MenuItem27 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem28 As System.Windows.Forms.MenuItem
    Friend WithEvents apmlistdropdown2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents apmlistadd2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator15 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' apmlist1, apmlist2 and apmlist3 are separate ToolStripComboBox instances with separate Items
    ''' collections, so adding to or clearing one leaves the other two unchanged.
    ''' </summary>
    Friend WithEvents apmlist2 As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents ToolStripSeparator14 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents apmlistremove2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents apmlistclear2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator16 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuItem29 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem30 As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' A PictureBox shows whatever Image is assigned to it. Swapping in a new Image does not
    ''' dispose the old one.
    ''' </summary>
    Friend WithEvents apmindicator1 As System.Windows.Forms.PictureBox
    Friend WithEvents AutomaticAPMDisablingToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents option107 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents apmlistdropdown3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents apmlistadd3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents apmlist3 As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents ToolStripSeparator17 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents apmlistremove3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator18 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents apmlistclear3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cpuusage1 As System.Windows.Forms.Label
    Friend WithEvents cpuhisclose1 As System.Windows.Forms.Button
    ''' <summary>
    ''' Each Timer has its own Interval and Enabled flag. Setting Enabled to False stops further
    ''' ticks but does not interrupt a Tick handler that is already running.
    ''' </summary>
    Friend WithEvents Timer11 As System.Windows.Forms.Timer
    Friend WithEvents APMToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PerformAutomaticProcessManagementToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator19 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents disableapm1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator20 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents apmcondition1 As System.Windows.Forms.ToolStripMenuItem

#Region "Apm"
    ''' <summary>
    ''' This field is typed as the base Array class, so its elements come back as Object and need
    ''' casts or late binding. It is Nothing until assigned, so reading Length before then throws
    ''' NullReferenceException.
    ''' </summary>
    Dim CParray As Array
    ''' <summary>
    ''' Each process's CPU milliseconds at its last scan, by PID, so checkprocess measures the use
    ''' between two ticks.
    ''' </summary>
    Dim CPtimes As New Hashtable
#End Region

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Button1 As System.Windows.Forms.Button
    ''' <summary>
    ''' A TabControl shows one TabPage at a time. A TabPage field declared here appears only after
    ''' it is added to the TabPages collection, and pages are shown in that collection's order.
    ''' </summary>
    Friend WithEvents Tab1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    ''' <summary>
    ''' ColumnHeader fields only describe columns. Values go into each ListViewItem's SubItems by
    ''' position, so the order in which columns are added to a ListView decides which subitem
    ''' appears under which header.
    ''' </summary>
    Friend WithEvents List1 As System.Windows.Forms.ListView
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents id1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents CURpriority1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents BasePrio1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Priolvl1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Prioboost1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents State1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents waitreason1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ENGcpu1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents USRcpu1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents TTLcpu1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents list2 As System.Windows.Forms.ListView
    Friend WithEvents Button4 As System.Windows.Forms.Button
    ''' <summary>
    ''' An ImageList hands out images by index or key to ListView and TreeView items. An item whose
    ''' index points past the end of the list shows no image instead of failing.
    ''' </summary>
    Friend WithEvents imglist1 As System.Windows.Forms.ImageList
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents prcs1 As System.Windows.Forms.ListView
    Friend WithEvents processname1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents processid1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents prcsstate1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents prcsfile1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents app1 As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    ''' <summary>
    ''' ContextMenu is the older menu type. It appears only when assigned to a control's ContextMenu
    ''' property or shown through its Show method, and its entries are MenuItem objects.
    ''' </summary>
    Friend WithEvents appmenu1 As System.Windows.Forms.ContextMenu
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    ''' <summary>
    ''' Timer2 through Timer9 are further independent Windows Forms timers. Interval is in
    ''' milliseconds, but these timers are accurate only to tens of milliseconds, so short intervals
    ''' do not tick exactly on time.
    ''' </summary>
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem5 As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' A TreeView keeps one Nodes collection per level. Rebuilding a collection discards the
    ''' expanded and selected state of the nodes it replaces.
    ''' </summary>
    Friend WithEvents tree1 As System.Windows.Forms.TreeView
    Friend WithEvents Timer3 As System.Windows.Forms.Timer
    ''' <summary>
    ''' Despite its name, this field is a TextBox. It has no Items or SelectedIndex, and its content
    ''' is read and written only through Text.
    ''' </summary>
    Friend WithEvents ComboBox1 As System.Windows.Forms.TextBox
    Friend WithEvents MenuItem6 As System.Windows.Forms.MenuItem
    Friend WithEvents responding1 As System.Windows.Forms.PictureBox
    Friend WithEvents exe1 As System.Windows.Forms.Button
    Friend WithEvents kill1 As System.Windows.Forms.Button
    Friend WithEvents prcsMenu1 As System.Windows.Forms.ContextMenu
    Friend WithEvents MenuItem7 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem8 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem9 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem10 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem11 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem12 As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' One ToolTip component can serve many controls. Text is attached to each control with
    ''' SetToolTip and read back with GetToolTip.
    ''' </summary>
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents modulesmenu1 As System.Windows.Forms.ContextMenu
    Friend WithEvents prcsmemory1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Timer4 As System.Windows.Forms.Timer
    Friend WithEvents cpubox1 As System.Windows.Forms.TextBox
    Friend WithEvents prcsimglist1 As System.Windows.Forms.ImageList
    Friend WithEvents prcscount1 As System.Windows.Forms.Label
    Friend WithEvents ramusg1 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents index1 As System.Windows.Forms.TextBox
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader8 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader9 As System.Windows.Forms.ColumnHeader
    Friend WithEvents endis1 As System.Windows.Forms.Button
    Friend WithEvents startupintg1 As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Blacklist1 As System.Windows.Forms.ListView
    Friend WithEvents rem1 As System.Windows.Forms.Button
    Friend WithEvents clear1 As System.Windows.Forms.Button
    ''' <summary>
    ''' CheckBox.Checked is a Boolean, and CheckedChanged also fires when code changes Checked. Code
    ''' that sets these boxes while loading state therefore also runs their handlers.
    ''' </summary>
    Friend WithEvents optexit1 As System.Windows.Forms.CheckBox
    Friend WithEvents disall1 As System.Windows.Forms.Button
    Friend WithEvents optnotter1 As System.Windows.Forms.CheckBox
    Friend WithEvents optnotexit1 As System.Windows.Forms.CheckBox
    Friend WithEvents MenuItem13 As System.Windows.Forms.MenuItem
    Friend WithEvents addblack1 As System.Windows.Forms.Button
    Friend WithEvents MenuItem14 As System.Windows.Forms.MenuItem
    Friend WithEvents Blacklistmenu1 As System.Windows.Forms.ContextMenu
    Friend WithEvents MenuItem15 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem16 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem17 As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' OpenFileDialog.ShowDialog returns DialogResult.OK only when the user confirms a choice.
    ''' FileName then holds the full path of the chosen file.
    ''' </summary>
    Friend WithEvents Openprcs1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Timer5 As System.Windows.Forms.Timer
    ''' <summary>
    ''' A NotifyIcon appears in the notification area only when its Icon is set and Visible is True.
    ''' If the icon is neither hidden nor disposed when the program ends, it can linger until the
    ''' mouse passes over it.
    ''' </summary>
    Friend WithEvents Icon1 As System.Windows.Forms.NotifyIcon
    Friend WithEvents Timer6 As System.Windows.Forms.Timer
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents ColumnHeader10 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader11 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader12 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader13 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Tasklist1 As System.Windows.Forms.ListView
    Friend WithEvents addtask1 As System.Windows.Forms.Button
    Friend WithEvents endis2 As System.Windows.Forms.Button
    Friend WithEvents clear2 As System.Windows.Forms.Button
    Friend WithEvents rem2 As System.Windows.Forms.Button
    Friend WithEvents taskcon1 As System.Windows.Forms.CheckBox
    Friend WithEvents MenuItem22 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem23 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem24 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem25 As System.Windows.Forms.MenuItem
    Friend WithEvents Timer7 As System.Windows.Forms.Timer
    Friend WithEvents ColumnHeader14 As System.Windows.Forms.ColumnHeader
    Friend WithEvents tabimgList1 As System.Windows.Forms.ImageList
    Friend WithEvents Timer8 As System.Windows.Forms.Timer
    Friend WithEvents mainmodule1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents modulefile1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents fileversion1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents filesize1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents cpuperc1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents cpuusg1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Timer9 As System.Windows.Forms.Timer
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' ComboBox.SelectedIndex is -1 when nothing is selected, so indexing Items with it unchecked
    ''' throws ArgumentOutOfRangeException.
    ''' </summary>
    Friend WithEvents prioritylist2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents boost2 As System.Windows.Forms.CheckBox
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents boost1 As System.Windows.Forms.CheckBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    ''' <summary>
    ''' This field is a plain Label, not a LinkLabel, so it has no LinkClicked event. Clicks reach
    ''' code only through Click or mouse events.
    ''' </summary>
    Friend WithEvents linklabel1 As System.Windows.Forms.Label
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents info1 As System.Windows.Forms.Label
    Friend WithEvents info2 As System.Windows.Forms.Label
    Friend WithEvents icn1 As System.Windows.Forms.PictureBox
    Friend WithEvents appimg1 As System.Windows.Forms.ImageList
    Friend WithEvents moduleimg1 As System.Windows.Forms.ImageList
    Friend WithEvents MenuItem18 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem19 As System.Windows.Forms.MenuItem
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents addprcsname1 As System.Windows.Forms.TextBox
    Friend WithEvents addopt2 As System.Windows.Forms.CheckBox
    Friend WithEvents adddone1 As System.Windows.Forms.Button
    Friend WithEvents addcancel1 As System.Windows.Forms.Button
    Friend WithEvents browseblack1 As System.Windows.Forms.Button
    Friend WithEvents Label18 As System.Windows.Forms.Label
    ''' <summary>
    ''' Setting a Panel's Visible to False also hides every control placed inside it, so one
    ''' assignment shows or hides a whole group of inputs.
    ''' </summary>
    Friend WithEvents addpanel1 As System.Windows.Forms.Panel
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents addprcsname2 As System.Windows.Forms.TextBox
    Friend WithEvents adddone2 As System.Windows.Forms.Button
    Friend WithEvents addcancel2 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Label10 As System.Windows.Forms.Label
    ''' <summary>
    ''' DateTimePicker.Value is a full DateTime even when the control shows only a time. Comparing
    ''' it with the current time includes the date part unless code compares TimeOfDay values.
    ''' </summary>
    Friend WithEvents timedomain As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents taskcom1 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents taskpanel1 As System.Windows.Forms.Panel
    Friend WithEvents mainicn1 As System.Windows.Forms.PictureBox
    Friend WithEvents minbtn1 As System.Windows.Forms.Button
    Friend WithEvents exitbtn1 As System.Windows.Forms.Button
    Friend WithEvents movebtn1 As System.Windows.Forms.Button
    Friend WithEvents hider1 As System.Windows.Forms.Label
    Friend WithEvents taskdomain1 As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' ContextMenuStrip is the ToolStrip-based menu, separate from the ContextMenu fields above.
    ''' Its ToolStripMenuItem entries raise Click, and when CheckOnClick is set they toggle their
    ''' own Checked state.
    ''' </summary>
    Friend WithEvents iconmenu1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DisableBlackProcessesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NotifyBeforeTerminationBlackProcessesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ConfirmBeforePerformingTasksToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents settingsbtn1 As System.Windows.Forms.Button
    Friend WithEvents settings1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents generalsettings1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents option1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents option2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents notificationsettings1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents option3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents option4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents visualsettings1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents opacitysettings1 As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' A ToolStripComboBox's Text can hold typed input that matches no entry in Items, unless its
    ''' DropDownStyle is DropDownList.
    ''' </summary>
    Friend WithEvents combooption8 As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents option5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents option6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' A String field starts as Nothing. VB's = operator treats Nothing as equal to an empty
    ''' string, but calling a member such as Length on it throws NullReferenceException.
    ''' </summary>
    Private prcsname As String

End Class
