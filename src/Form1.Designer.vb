Partial Class Form1
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim TreeNode1 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Process Name : ")
        Dim TreeNode2 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Process ID : ")
        Dim TreeNode3 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Module Path : ")
        Dim TreeNode4 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Process", New System.Windows.Forms.TreeNode() {TreeNode1, TreeNode2, TreeNode3})
        Dim TreeNode5 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Major : ")
        Dim TreeNode6 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Minor : ")
        Dim TreeNode7 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Special Version : ")
        Dim TreeNode8 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Pre-Release Version : ")
        Dim TreeNode9 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Debug Version : ")
        Dim TreeNode10 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Private Version : ")
        Dim TreeNode11 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("File Version : ", New System.Windows.Forms.TreeNode() {TreeNode5, TreeNode6, TreeNode7, TreeNode8, TreeNode9, TreeNode10})
        Dim TreeNode12 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("File Name : ")
        Dim TreeNode13 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("File Size : ")
        Dim TreeNode14 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("File Attributes : ")
        Dim TreeNode15 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("File", New System.Windows.Forms.TreeNode() {TreeNode11, TreeNode12, TreeNode13, TreeNode14})
        Dim TreeNode16 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Start Time : ")
        Dim TreeNode17 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Start Date : ")
        Dim TreeNode18 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Start", New System.Windows.Forms.TreeNode() {TreeNode16, TreeNode17})
        Dim TreeNode19 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Command Argument : ")
        Dim TreeNode20 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Window Style : ")
        Dim TreeNode21 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Verb Used : ")
        Dim TreeNode22 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Working Directory : ")
        Dim TreeNode23 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Start Information", New System.Windows.Forms.TreeNode() {TreeNode18, TreeNode19, TreeNode20, TreeNode21, TreeNode22})
        Dim TreeNode24 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Discription : ")
        Dim TreeNode25 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Copy-Rights : ")
        Dim TreeNode26 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Trade Marks : ")
        Dim TreeNode27 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Comments : ")
        Dim TreeNode28 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Company : ")
        Dim TreeNode29 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Version Information", New System.Windows.Forms.TreeNode() {TreeNode24, TreeNode25, TreeNode26, TreeNode27, TreeNode28})
        Dim TreeNode30 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Current : ")
        Dim TreeNode31 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Peak : ")
        Dim TreeNode32 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Maximum : ")
        Dim TreeNode33 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Minimum : ")
        Dim TreeNode34 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Working Set", New System.Windows.Forms.TreeNode() {TreeNode30, TreeNode31, TreeNode32, TreeNode33})
        Dim TreeNode35 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Current : ")
        Dim TreeNode36 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Peak : ")
        Dim TreeNode37 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("System : ")
        Dim TreeNode38 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Non-Paged System : ")
        Dim TreeNode39 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Paged Memory", New System.Windows.Forms.TreeNode() {TreeNode35, TreeNode36, TreeNode37, TreeNode38})
        Dim TreeNode40 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Private Space : ")
        Dim TreeNode41 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Virtual Space : ")
        Dim TreeNode42 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Memory", New System.Windows.Forms.TreeNode() {TreeNode34, TreeNode39, TreeNode40, TreeNode41})
        Dim TreeNode43 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Occupied For : ")
        Dim TreeNode44 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Accessed For : ")
        Dim TreeNode45 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Total Used For : ")
        Dim TreeNode46 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Processor Affinity : ")
        Dim TreeNode47 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Processor", New System.Windows.Forms.TreeNode() {TreeNode43, TreeNode44, TreeNode45, TreeNode46})
        Dim TreeNode48 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Basic Priority : ")
        Dim TreeNode49 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Priority Level : ")
        Dim TreeNode50 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Priority Boost : ")
        Dim TreeNode51 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Priority", New System.Windows.Forms.TreeNode() {TreeNode48, TreeNode49, TreeNode50})
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer4 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer5 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer6 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer7 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer8 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer9 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer10 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer11 = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolTip2 = New System.Windows.Forms.ToolTip(Me.components)
        Me.imglist1 = New System.Windows.Forms.ImageList(Me.components)
        Me.prcsimglist1 = New System.Windows.Forms.ImageList(Me.components)
        Me.tabimgList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.appimg1 = New System.Windows.Forms.ImageList(Me.components)
        Me.moduleimg1 = New System.Windows.Forms.ImageList(Me.components)
        Me.Openprcs1 = New System.Windows.Forms.OpenFileDialog()
        Me.Icon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.appmenu1 = New System.Windows.Forms.ContextMenu()
        Me.prcsMenu1 = New System.Windows.Forms.ContextMenu()
        Me.modulesmenu1 = New System.Windows.Forms.ContextMenu()
        Me.Blacklistmenu1 = New System.Windows.Forms.ContextMenu()
        Me.MenuItem1 = New System.Windows.Forms.MenuItem()
        Me.MenuItem2 = New System.Windows.Forms.MenuItem()
        Me.MenuItem3 = New System.Windows.Forms.MenuItem()
        Me.MenuItem4 = New System.Windows.Forms.MenuItem()
        Me.MenuItem5 = New System.Windows.Forms.MenuItem()
        Me.MenuItem14 = New System.Windows.Forms.MenuItem()
        Me.MenuItem27 = New System.Windows.Forms.MenuItem()
        Me.MenuItem29 = New System.Windows.Forms.MenuItem()
        Me.MenuItem7 = New System.Windows.Forms.MenuItem()
        Me.MenuItem8 = New System.Windows.Forms.MenuItem()
        Me.MenuItem9 = New System.Windows.Forms.MenuItem()
        Me.MenuItem10 = New System.Windows.Forms.MenuItem()
        Me.MenuItem11 = New System.Windows.Forms.MenuItem()
        Me.MenuItem12 = New System.Windows.Forms.MenuItem()
        Me.MenuItem13 = New System.Windows.Forms.MenuItem()
        Me.MenuItem28 = New System.Windows.Forms.MenuItem()
        Me.MenuItem30 = New System.Windows.Forms.MenuItem()
        Me.MenuItem6 = New System.Windows.Forms.MenuItem()
        Me.MenuItem19 = New System.Windows.Forms.MenuItem()
        Me.MenuItem18 = New System.Windows.Forms.MenuItem()
        Me.MenuItem15 = New System.Windows.Forms.MenuItem()
        Me.MenuItem16 = New System.Windows.Forms.MenuItem()
        Me.MenuItem17 = New System.Windows.Forms.MenuItem()
        Me.MenuItem20 = New System.Windows.Forms.MenuItem()
        Me.MenuItem26 = New System.Windows.Forms.MenuItem()
        Me.MenuItem21 = New System.Windows.Forms.MenuItem()
        Me.MenuItem23 = New System.Windows.Forms.MenuItem()
        Me.MenuItem24 = New System.Windows.Forms.MenuItem()
        Me.MenuItem25 = New System.Windows.Forms.MenuItem()
        Me.MenuItem22 = New System.Windows.Forms.MenuItem()
        Me.iconmenu1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.APMToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.DisableBlackProcessesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NotifyBeforeTerminationBlackProcessesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ConfirmBeforePerformingTasksToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PerformAutomaticProcessManagementToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator19 = New System.Windows.Forms.ToolStripSeparator()
        Me.disableapm1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator20 = New System.Windows.Forms.ToolStripSeparator()
        Me.apmcondition1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.settings1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.generalsettings1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.notificationsettings1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.visualsettings1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.apmsettings1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.option1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.option2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.option7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.option9 = New System.Windows.Forms.ToolStripMenuItem()
        Me.option3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.option4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.BalloonTimeoutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.balloontimeout1 = New System.Windows.Forms.ToolStripComboBox()
        Me.opacitysettings1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.option5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.option6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.combooption8 = New System.Windows.Forms.ToolStripComboBox()
        Me.option10 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.option100 = New System.Windows.Forms.ToolStripMenuItem()
        Me.option101 = New System.Windows.Forms.ToolStripMenuItem()
        Me.apmnotificationsettings1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.option106 = New System.Windows.Forms.ToolStripMenuItem()
        Me.option1060 = New System.Windows.Forms.ToolStripMenuItem()
        Me.AutomaticAPMDisablingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.apmlistdropdown1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.apmlistdropdown2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.option102 = New System.Windows.Forms.ToolStripMenuItem()
        Me.option103 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.option104 = New System.Windows.Forms.ToolStripMenuItem()
        Me.option105 = New System.Windows.Forms.ToolStripMenuItem()
        Me.option1061 = New System.Windows.Forms.ToolStripMenuItem()
        Me.option1062 = New System.Windows.Forms.ToolStripMenuItem()
        Me.option1063 = New System.Windows.Forms.ToolStripMenuItem()
        Me.option1064 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.option1065 = New System.Windows.Forms.ToolStripMenuItem()
        Me.option107 = New System.Windows.Forms.ToolStripMenuItem()
        Me.apmlistdropdown3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.apmlist1 = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.apmlistadd1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator()
        Me.apmlistremove1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
        Me.apmlistclear1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.apmlist2 = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStripSeparator15 = New System.Windows.Forms.ToolStripSeparator()
        Me.apmlistadd2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator()
        Me.apmlistremove2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator16 = New System.Windows.Forms.ToolStripSeparator()
        Me.apmlistclear2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.apmlist3 = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStripSeparator17 = New System.Windows.Forms.ToolStripSeparator()
        Me.apmlistadd3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator18 = New System.Windows.Forms.ToolStripSeparator()
        Me.apmlistremove3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.apmlistclear3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mainicn1 = New System.Windows.Forms.PictureBox()
        Me.movebtn1 = New System.Windows.Forms.Button()
        Me.apmindicator1 = New System.Windows.Forms.PictureBox()
        Me.settingsbtn1 = New System.Windows.Forms.Button()
        Me.minbtn1 = New System.Windows.Forms.Button()
        Me.exitbtn1 = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.icn1 = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Tab1 = New System.Windows.Forms.TabControl()
        Me.ComboBox1 = New System.Windows.Forms.TextBox()
        Me.index1 = New System.Windows.Forms.TextBox()
        Me.cpubox1 = New System.Windows.Forms.TextBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.filenumber1 = New System.Windows.Forms.ListBox()
        Me.logs1 = New System.Windows.Forms.ListView()
        Me.ColumnHeader16 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader17 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader19 = New System.Windows.Forms.ColumnHeader()
        Me.ListView1 = New System.Windows.Forms.ListView()
        Me.ColumnHeader5 = New System.Windows.Forms.ColumnHeader()
        Me.addpanel1 = New System.Windows.Forms.Panel()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.addprcsname1 = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.addprcspath1 = New System.Windows.Forms.TextBox()
        Me.browseblack1 = New System.Windows.Forms.Button()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.blkprcstitle1 = New System.Windows.Forms.TextBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.blkprcscompany1 = New System.Windows.Forms.TextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.blkprcsstate1 = New System.Windows.Forms.ComboBox()
        Me.addopt2 = New System.Windows.Forms.CheckBox()
        Me.adddone1 = New System.Windows.Forms.Button()
        Me.addcancel1 = New System.Windows.Forms.Button()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.app1 = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader()
        Me.prcs1 = New System.Windows.Forms.ListView()
        Me.processname1 = New System.Windows.Forms.ColumnHeader()
        Me.processid1 = New System.Windows.Forms.ColumnHeader()
        Me.prcsstate1 = New System.Windows.Forms.ColumnHeader()
        Me.prcsfile1 = New System.Windows.Forms.ColumnHeader()
        Me.cpuusg1 = New System.Windows.Forms.ColumnHeader()
        Me.prcsmemory1 = New System.Windows.Forms.ColumnHeader()
        Me.cpuperc1 = New System.Windows.Forms.ColumnHeader()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.prcscount1 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.ramusg1 = New System.Windows.Forms.Label()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.hider1 = New System.Windows.Forms.Label()
        Me.exited1 = New System.Windows.Forms.Label()
        Me.tree1 = New System.Windows.Forms.TreeView()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.boost1 = New System.Windows.Forms.CheckBox()
        Me.responding1 = New System.Windows.Forms.PictureBox()
        Me.kill1 = New System.Windows.Forms.Button()
        Me.exe1 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.cpuusage1 = New System.Windows.Forms.Label()
        Me.cpuhisclose1 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.linklabel1 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.membar1 = New System.Windows.Forms.ProgressBar()
        Me.membar2 = New System.Windows.Forms.Panel()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.vmembar1 = New System.Windows.Forms.ProgressBar()
        Me.vmembar2 = New System.Windows.Forms.Panel()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.prtbar1 = New System.Windows.Forms.ProgressBar()
        Me.prtbar2 = New System.Windows.Forms.Panel()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.cpubar1 = New System.Windows.Forms.ProgressBar()
        Me.cpubar2 = New System.Windows.Forms.Panel()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.cpuhis1 = New System.Windows.Forms.ListBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.List1 = New System.Windows.Forms.ListView()
        Me.mainmodule1 = New System.Windows.Forms.ColumnHeader()
        Me.modulefile1 = New System.Windows.Forms.ColumnHeader()
        Me.fileversion1 = New System.Windows.Forms.ColumnHeader()
        Me.filesize1 = New System.Windows.Forms.ColumnHeader()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.info1 = New System.Windows.Forms.Label()
        Me.info2 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.list2 = New System.Windows.Forms.ListView()
        Me.id1 = New System.Windows.Forms.ColumnHeader()
        Me.CURpriority1 = New System.Windows.Forms.ColumnHeader()
        Me.BasePrio1 = New System.Windows.Forms.ColumnHeader()
        Me.Priolvl1 = New System.Windows.Forms.ColumnHeader()
        Me.Prioboost1 = New System.Windows.Forms.ColumnHeader()
        Me.State1 = New System.Windows.Forms.ColumnHeader()
        Me.waitreason1 = New System.Windows.Forms.ColumnHeader()
        Me.ENGcpu1 = New System.Windows.Forms.ColumnHeader()
        Me.USRcpu1 = New System.Windows.Forms.ColumnHeader()
        Me.TTLcpu1 = New System.Windows.Forms.ColumnHeader()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.prioritylist2 = New System.Windows.Forms.ComboBox()
        Me.boost2 = New System.Windows.Forms.CheckBox()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Tasklist1 = New System.Windows.Forms.ListView()
        Me.ColumnHeader10 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader11 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader12 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader13 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader14 = New System.Windows.Forms.ColumnHeader()
        Me.taskpanel1 = New System.Windows.Forms.Panel()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.taskdomain1 = New System.Windows.Forms.ComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.timedomain = New System.Windows.Forms.DateTimePicker()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.addprcsname2 = New System.Windows.Forms.TextBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.taskcom1 = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.ComboBox3 = New System.Windows.Forms.ComboBox()
        Me.adddone2 = New System.Windows.Forms.Button()
        Me.addcancel2 = New System.Windows.Forms.Button()
        Me.addtask1 = New System.Windows.Forms.Button()
        Me.rem2 = New System.Windows.Forms.Button()
        Me.clear2 = New System.Windows.Forms.Button()
        Me.endis2 = New System.Windows.Forms.Button()
        Me.taskcon1 = New System.Windows.Forms.CheckBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.startupintg1 = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Blacklist1 = New System.Windows.Forms.ListView()
        Me.ColumnHeader6 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader7 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader8 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader9 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader15 = New System.Windows.Forms.ColumnHeader()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.addblack1 = New System.Windows.Forms.Button()
        Me.rem1 = New System.Windows.Forms.Button()
        Me.clear1 = New System.Windows.Forms.Button()
        Me.disall1 = New System.Windows.Forms.Button()
        Me.unlock1 = New System.Windows.Forms.Button()
        Me.endis1 = New System.Windows.Forms.Button()
        Me.optexit1 = New System.Windows.Forms.CheckBox()
        Me.optnotexit1 = New System.Windows.Forms.CheckBox()
        Me.optnotter1 = New System.Windows.Forms.CheckBox()
        Me.optlock1 = New System.Windows.Forms.CheckBox()
        Me.optdel1 = New System.Windows.Forms.CheckBox()
        Me.iconmenu1.SuspendLayout()
        Me.settings1.SuspendLayout()
        Me.Tab1.SuspendLayout()
        Me.addpanel1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.membar2.SuspendLayout()
        Me.vmembar2.SuspendLayout()
        Me.prtbar2.SuspendLayout()
        Me.cpubar2.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.taskpanel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.mainicn1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.apmindicator1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.icn1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.responding1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Timer1
        '
        Me.Timer1.Interval = 4000
        '
        'Timer2
        '
        Me.Timer2.Enabled = True
        Me.Timer2.Interval = 1000
        '
        'Timer3
        '
        Me.Timer3.Interval = 1000
        '
        'Timer4
        '
        Me.Timer4.Enabled = True
        Me.Timer4.Interval = 1000
        '
        'Timer5
        '
        Me.Timer5.Enabled = True
        Me.Timer5.Interval = 1000
        '
        'Timer6
        '
        Me.Timer6.Enabled = True
        Me.Timer6.Interval = 1000
        '
        'Timer7
        '
        Me.Timer7.Enabled = True
        Me.Timer7.Interval = 1000
        '
        'Timer8
        '
        Me.Timer8.Enabled = True
        Me.Timer8.Interval = 1000
        '
        'Timer9
        '
        Me.Timer9.Enabled = True
        Me.Timer9.Interval = 1000
        '
        'Timer10
        '
        Me.Timer10.Interval = 1000
        '
        'Timer11
        '
        Me.Timer11.Interval = 1000
        '
        'ToolTip1
        '
        '
        'ToolTip2
        '
        Me.ToolTip2.Active = False
        '
        'imglist1
        '
        Me.imglist1.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.imglist1.ImageSize = New System.Drawing.Size(16, 16)
        Me.imglist1.TransparentColor = System.Drawing.Color.Transparent
        '
        'prcsimglist1
        '
        Me.prcsimglist1.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.prcsimglist1.ImageSize = New System.Drawing.Size(16, 16)
        Me.prcsimglist1.TransparentColor = System.Drawing.Color.Transparent
        '
        'tabimgList1
        '
        Me.tabimgList1.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.tabimgList1.ImageSize = New System.Drawing.Size(16, 16)
        Me.tabimgList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'appimg1
        '
        Me.appimg1.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.appimg1.ImageSize = New System.Drawing.Size(16, 16)
        Me.appimg1.TransparentColor = System.Drawing.Color.Transparent
        '
        'moduleimg1
        '
        Me.moduleimg1.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.moduleimg1.ImageSize = New System.Drawing.Size(16, 16)
        Me.moduleimg1.TransparentColor = System.Drawing.Color.Transparent
        '
        'Openprcs1
        '
        Me.Openprcs1.Filter = "Programs (*.exe)|*.exe"
        '
        'Icon1
        '
        Me.Icon1.ContextMenuStrip = Me.iconmenu1
        Me.Icon1.Text = "Process Manager"
        Me.Icon1.Visible = True
        '
        'appmenu1
        '
        Me.appmenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem1, Me.MenuItem2, Me.MenuItem3, Me.MenuItem4, Me.MenuItem5, Me.MenuItem14, Me.MenuItem27, Me.MenuItem29})
        '
        'prcsMenu1
        '
        Me.prcsMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem7, Me.MenuItem8, Me.MenuItem9, Me.MenuItem10, Me.MenuItem11, Me.MenuItem12, Me.MenuItem13, Me.MenuItem28, Me.MenuItem30})
        '
        'modulesmenu1
        '
        Me.modulesmenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem6, Me.MenuItem19, Me.MenuItem18})
        '
        'Blacklistmenu1
        '
        Me.Blacklistmenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem15, Me.MenuItem16, Me.MenuItem17, Me.MenuItem20, Me.MenuItem26, Me.MenuItem21})
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 0
        Me.MenuItem1.Text = "Switch To"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 1
        Me.MenuItem2.Text = "End Task"
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 2
        Me.MenuItem3.Text = "-"
        '
        'MenuItem4
        '
        Me.MenuItem4.Index = 3
        Me.MenuItem4.Text = "Go To Process"
        '
        'MenuItem5
        '
        Me.MenuItem5.Index = 4
        Me.MenuItem5.Text = "-"
        '
        'MenuItem14
        '
        Me.MenuItem14.Index = 5
        Me.MenuItem14.Text = "Add To Black List"
        '
        'MenuItem27
        '
        Me.MenuItem27.Index = 6
        Me.MenuItem27.Text = "Add To APM Exclusion List"
        '
        'MenuItem29
        '
        Me.MenuItem29.Index = 7
        Me.MenuItem29.Text = "Add To APM Inclusion List"
        '
        'MenuItem7
        '
        Me.MenuItem7.Index = 0
        Me.MenuItem7.Text = "End Process"
        '
        'MenuItem8
        '
        Me.MenuItem8.Index = 1
        Me.MenuItem8.Text = "Activate"
        '
        'MenuItem9
        '
        Me.MenuItem9.Index = 2
        Me.MenuItem9.Text = "Open Location"
        '
        'MenuItem10
        '
        Me.MenuItem10.Index = 3
        Me.MenuItem10.Text = "-"
        '
        'MenuItem11
        '
        Me.MenuItem11.Index = 4
        Me.MenuItem11.Text = "Details"
        '
        'MenuItem12
        '
        Me.MenuItem12.Index = 5
        Me.MenuItem12.Text = "-"
        '
        'MenuItem13
        '
        Me.MenuItem13.Index = 6
        Me.MenuItem13.Text = "Add To Black List"
        '
        'MenuItem28
        '
        Me.MenuItem28.Index = 7
        Me.MenuItem28.Text = "Add To APM Exclusion List"
        '
        'MenuItem30
        '
        Me.MenuItem30.Index = 8
        Me.MenuItem30.Text = "Add To APM Inclusion List"
        '
        'MenuItem6
        '
        Me.MenuItem6.Index = 0
        Me.MenuItem6.Text = "Open Location"
        '
        'MenuItem19
        '
        Me.MenuItem19.Index = 1
        Me.MenuItem19.Text = "-"
        '
        'MenuItem18
        '
        Me.MenuItem18.Index = 2
        Me.MenuItem18.Text = "Open Module"
        '
        'MenuItem15
        '
        Me.MenuItem15.Index = 0
        Me.MenuItem15.Text = "Remove"
        '
        'MenuItem16
        '
        Me.MenuItem16.Index = 1
        Me.MenuItem16.Text = "Clear All"
        '
        'MenuItem17
        '
        Me.MenuItem17.Index = 2
        Me.MenuItem17.Text = "-"
        '
        'MenuItem20
        '
        Me.MenuItem20.Index = 3
        Me.MenuItem20.Text = "Lock / Unlock"
        '
        'MenuItem26
        '
        Me.MenuItem26.Index = 4
        Me.MenuItem26.Text = "-"
        '
        'MenuItem21
        '
        Me.MenuItem21.Index = 5
        Me.MenuItem21.Text = "Delete EXE File"
        '
        'MenuItem23
        '
        Me.MenuItem23.Index = 0
        Me.MenuItem23.Text = "Remove"
        '
        'MenuItem24
        '
        Me.MenuItem24.Index = 1
        Me.MenuItem24.Text = "-"
        '
        'MenuItem25
        '
        Me.MenuItem25.Index = 2
        Me.MenuItem25.Text = "Clear All"
        '
        'MenuItem22
        '
        Me.MenuItem22.Index = 0
        Me.MenuItem22.Text = "-"
        Me.MenuItem22.Visible = False
        '
        'iconmenu1
        '
        Me.iconmenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.ToolStripSeparator1, Me.ToolStripMenuItem4, Me.ToolStripMenuItem2, Me.APMToolStripMenuItem, Me.ToolStripSeparator2, Me.ToolStripMenuItem3, Me.ToolStripSeparator3})
        Me.iconmenu1.Name = "iconmenu1"
        Me.iconmenu1.Size = New System.Drawing.Size(240, 148)
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Text = "Restore"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DisableBlackProcessesToolStripMenuItem, Me.NotifyBeforeTerminationBlackProcessesToolStripMenuItem})
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Text = "Black Processes"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ConfirmBeforePerformingTasksToolStripMenuItem})
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Text = "Tasks"
        '
        'APMToolStripMenuItem
        '
        Me.APMToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PerformAutomaticProcessManagementToolStripMenuItem, Me.ToolStripSeparator19, Me.disableapm1, Me.ToolStripSeparator20, Me.apmcondition1})
        Me.APMToolStripMenuItem.Name = "APMToolStripMenuItem"
        Me.APMToolStripMenuItem.Text = "APM"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Text = "Exit"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        '
        'DisableBlackProcessesToolStripMenuItem
        '
        Me.DisableBlackProcessesToolStripMenuItem.Name = "DisableBlackProcessesToolStripMenuItem"
        Me.DisableBlackProcessesToolStripMenuItem.Text = "Disable Black Processes"
        '
        'NotifyBeforeTerminationBlackProcessesToolStripMenuItem
        '
        Me.NotifyBeforeTerminationBlackProcessesToolStripMenuItem.CheckOnClick = True
        Me.NotifyBeforeTerminationBlackProcessesToolStripMenuItem.Name = "NotifyBeforeTerminationBlackProcessesToolStripMenuItem"
        Me.NotifyBeforeTerminationBlackProcessesToolStripMenuItem.Text = "Notify Before Terminating Black Processes"
        '
        'ConfirmBeforePerformingTasksToolStripMenuItem
        '
        Me.ConfirmBeforePerformingTasksToolStripMenuItem.CheckOnClick = True
        Me.ConfirmBeforePerformingTasksToolStripMenuItem.Name = "ConfirmBeforePerformingTasksToolStripMenuItem"
        Me.ConfirmBeforePerformingTasksToolStripMenuItem.Text = "Confirm Before Performing Tasks"
        '
        'PerformAutomaticProcessManagementToolStripMenuItem
        '
        Me.PerformAutomaticProcessManagementToolStripMenuItem.Name = "PerformAutomaticProcessManagementToolStripMenuItem"
        Me.PerformAutomaticProcessManagementToolStripMenuItem.Text = "Perform Automatic Process Management"
        '
        'ToolStripSeparator19
        '
        Me.ToolStripSeparator19.Name = "ToolStripSeparator19"
        '
        'disableapm1
        '
        Me.disableapm1.CheckOnClick = True
        Me.disableapm1.Name = "disableapm1"
        Me.disableapm1.Text = "Disable APM"
        '
        'ToolStripSeparator20
        '
        Me.ToolStripSeparator20.Name = "ToolStripSeparator20"
        '
        'apmcondition1
        '
        Me.apmcondition1.Enabled = False
        Me.apmcondition1.Name = "apmcondition1"
        Me.apmcondition1.Text = "APM is Enabled"
        '
        'settings1
        '
        Me.settings1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.generalsettings1, Me.notificationsettings1, Me.visualsettings1, Me.apmsettings1})
        Me.settings1.Name = "settings1"
        Me.settings1.Size = New System.Drawing.Size(200, 92)
        '
        'generalsettings1
        '
        Me.generalsettings1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.option1, Me.option2, Me.ToolStripSeparator4, Me.option7, Me.ToolStripSeparator5, Me.option9})
        Me.generalsettings1.Name = "generalsettings1"
        Me.generalsettings1.Text = "General"
        '
        'notificationsettings1
        '
        Me.notificationsettings1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.option3, Me.option4, Me.ToolStripSeparator8, Me.BalloonTimeoutToolStripMenuItem})
        Me.notificationsettings1.Name = "notificationsettings1"
        Me.notificationsettings1.Text = "Notifications"
        '
        'visualsettings1
        '
        Me.visualsettings1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.opacitysettings1, Me.option5, Me.option6})
        Me.visualsettings1.Name = "visualsettings1"
        Me.visualsettings1.Text = "Visual"
        '
        'apmsettings1
        '
        Me.apmsettings1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.option10, Me.ToolStripSeparator6, Me.option100, Me.option101, Me.apmnotificationsettings1, Me.option106, Me.option1060, Me.AutomaticAPMDisablingToolStripMenuItem, Me.ToolStripSeparator10, Me.apmlistdropdown1, Me.apmlistdropdown2})
        Me.apmsettings1.Name = "apmsettings1"
        Me.apmsettings1.Text = "APM"
        '
        'option1
        '
        Me.option1.CheckOnClick = True
        Me.option1.Name = "option1"
        Me.option1.Text = "Show Tooltips"
        '
        'option2
        '
        Me.option2.CheckOnClick = True
        Me.option2.Name = "option2"
        Me.option2.Text = "Option 2"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        '
        'option7
        '
        Me.option7.CheckOnClick = True
        Me.option7.Name = "option7"
        Me.option7.Text = "Option 7"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        '
        'option9
        '
        Me.option9.CheckOnClick = True
        Me.option9.Name = "option9"
        Me.option9.Text = "Minimize Instead Of Asking On Exit"
        '
        'option3
        '
        Me.option3.CheckOnClick = True
        Me.option3.Name = "option3"
        Me.option3.Text = "Option 3"
        '
        'option4
        '
        Me.option4.CheckOnClick = True
        Me.option4.Name = "option4"
        Me.option4.Text = "Option 4"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        '
        'BalloonTimeoutToolStripMenuItem
        '
        Me.BalloonTimeoutToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.balloontimeout1})
        Me.BalloonTimeoutToolStripMenuItem.Name = "BalloonTimeoutToolStripMenuItem"
        Me.BalloonTimeoutToolStripMenuItem.Text = "Balloon Timeout (ms)"
        '
        'balloontimeout1
        '
        Me.balloontimeout1.Items.AddRange(New Object() {"2000", "3000", "4000", "5000", "7000", "10000"})
        Me.balloontimeout1.ComboBox.Text = "4000"
        Me.balloontimeout1.Name = "balloontimeout1"
        Me.balloontimeout1.Text = "4000"
        '
        'opacitysettings1
        '
        Me.opacitysettings1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.combooption8})
        Me.opacitysettings1.Name = "opacitysettings1"
        Me.opacitysettings1.Text = "Opacity"
        '
        'option5
        '
        Me.option5.CheckOnClick = True
        Me.option5.Name = "option5"
        Me.option5.Text = "Show In Taskbar"
        '
        'option6
        '
        Me.option6.CheckOnClick = True
        Me.option6.CheckState = System.Windows.Forms.CheckState.Checked
        Me.option6.Checked = True
        Me.option6.Name = "option6"
        Me.option6.Text = "Show Notification Icon"
        '
        'combooption8
        '
        Me.combooption8.Items.AddRange(New Object() {"0.3", "0.4", "0.5", "0.6", "0.7", "0.8", "0.9", "1.0"})
        Me.combooption8.ComboBox.Text = "1.0"
        Me.combooption8.Name = "combooption8"
        Me.combooption8.Text = "1.0"
        '
        'option10
        '
        Me.option10.CheckOnClick = True
        Me.option10.Name = "option10"
        Me.option10.Text = "Enable APM"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        '
        'option100
        '
        Me.option100.CheckOnClick = True
        Me.option100.Name = "option100"
        Me.option100.Text = "Continuous APM"
        '
        'option101
        '
        Me.option101.CheckOnClick = True
        Me.option101.Name = "option101"
        Me.option101.Text = "Perform APM At Start"
        '
        'apmnotificationsettings1
        '
        Me.apmnotificationsettings1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.option102, Me.option103, Me.ToolStripSeparator7, Me.option104, Me.option105})
        Me.apmnotificationsettings1.Name = "apmnotificationsettings1"
        Me.apmnotificationsettings1.Text = "Notifications"
        '
        'option106
        '
        Me.option106.CheckOnClick = True
        Me.option106.Name = "option106"
        Me.option106.Text = "Use Exclusion Options"
        '
        'option1060
        '
        Me.option1060.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.option1061, Me.option1062, Me.option1063, Me.option1064, Me.ToolStripSeparator9, Me.option1065})
        Me.option1060.Name = "option1060"
        Me.option1060.Text = "Exclusion Options"
        '
        'AutomaticAPMDisablingToolStripMenuItem
        '
        Me.AutomaticAPMDisablingToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.option107, Me.apmlistdropdown3})
        Me.AutomaticAPMDisablingToolStripMenuItem.Name = "AutomaticAPMDisablingToolStripMenuItem"
        Me.AutomaticAPMDisablingToolStripMenuItem.Text = "Automatic APM Disabling"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        '
        'apmlistdropdown1
        '
        Me.apmlistdropdown1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.apmlist1, Me.ToolStripSeparator11, Me.apmlistadd1, Me.ToolStripSeparator13, Me.apmlistremove1, Me.ToolStripSeparator12, Me.apmlistclear1})
        Me.apmlistdropdown1.Name = "apmlistdropdown1"
        Me.apmlistdropdown1.Text = "Exclusion List"
        '
        'apmlistdropdown2
        '
        Me.apmlistdropdown2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.apmlist2, Me.ToolStripSeparator15, Me.apmlistadd2, Me.ToolStripSeparator14, Me.apmlistremove2, Me.ToolStripSeparator16, Me.apmlistclear2})
        Me.apmlistdropdown2.Name = "apmlistdropdown2"
        Me.apmlistdropdown2.Text = "Inclusion List"
        '
        'option102
        '
        Me.option102.Name = "option102"
        Me.option102.Text = "Ask Or Notify Before Acting"
        '
        'option103
        '
        Me.option103.Name = "option103"
        Me.option103.Text = "Act And Inform"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        '
        'option104
        '
        Me.option104.Name = "option104"
        Me.option104.Text = "Notification Balloons"
        '
        'option105
        '
        Me.option105.Name = "option105"
        Me.option105.Text = "Message Boxes"
        '
        'option1061
        '
        Me.option1061.CheckOnClick = True
        Me.option1061.Name = "option1061"
        Me.option1061.Text = "Option 1061"
        '
        'option1062
        '
        Me.option1062.CheckOnClick = True
        Me.option1062.Name = "option1062"
        Me.option1062.Text = "Option 1062"
        '
        'option1063
        '
        Me.option1063.CheckOnClick = True
        Me.option1063.Name = "option1063"
        Me.option1063.Text = "Option 1063"
        '
        'option1064
        '
        Me.option1064.CheckOnClick = True
        Me.option1064.Name = "option1064"
        Me.option1064.Text = "Option 1064"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        '
        'option1065
        '
        Me.option1065.CheckOnClick = True
        Me.option1065.Name = "option1065"
        Me.option1065.Text = "Option 1065"
        '
        'option107
        '
        Me.option107.CheckOnClick = True
        Me.option107.Name = "option107"
        Me.option107.Text = "Pause While a Process Uses High CPU"
        '
        'apmlistdropdown3
        '
        Me.apmlistdropdown3.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.apmlist3, Me.ToolStripSeparator17, Me.apmlistadd3, Me.ToolStripSeparator18, Me.apmlistremove3, Me.apmlistclear3})
        Me.apmlistdropdown3.Name = "apmlistdropdown3"
        Me.apmlistdropdown3.Text = "Disabling List"
        '
        'apmlist1
        '
        Me.apmlist1.Name = "apmlist1"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        '
        'apmlistadd1
        '
        Me.apmlistadd1.Name = "apmlistadd1"
        Me.apmlistadd1.Text = "Add"
        '
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        '
        'apmlistremove1
        '
        Me.apmlistremove1.Name = "apmlistremove1"
        Me.apmlistremove1.Text = "Remove Selected"
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        '
        'apmlistclear1
        '
        Me.apmlistclear1.Name = "apmlistclear1"
        Me.apmlistclear1.Text = "Clear"
        '
        'apmlist2
        '
        Me.apmlist2.Name = "apmlist2"
        '
        'ToolStripSeparator15
        '
        Me.ToolStripSeparator15.Name = "ToolStripSeparator15"
        '
        'apmlistadd2
        '
        Me.apmlistadd2.Name = "apmlistadd2"
        Me.apmlistadd2.Text = "Add"
        '
        'ToolStripSeparator14
        '
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        '
        'apmlistremove2
        '
        Me.apmlistremove2.Name = "apmlistremove2"
        Me.apmlistremove2.Text = "Remove Selected"
        '
        'ToolStripSeparator16
        '
        Me.ToolStripSeparator16.Name = "ToolStripSeparator16"
        '
        'apmlistclear2
        '
        Me.apmlistclear2.Name = "apmlistclear2"
        Me.apmlistclear2.Text = "Clear"
        '
        'apmlist3
        '
        Me.apmlist3.Name = "apmlist3"
        '
        'ToolStripSeparator17
        '
        Me.ToolStripSeparator17.Name = "ToolStripSeparator17"
        '
        'apmlistadd3
        '
        Me.apmlistadd3.Name = "apmlistadd3"
        Me.apmlistadd3.Text = "Add"
        '
        'ToolStripSeparator18
        '
        Me.ToolStripSeparator18.Name = "ToolStripSeparator18"
        '
        'apmlistremove3
        '
        Me.apmlistremove3.Name = "apmlistremove3"
        Me.apmlistremove3.Text = "Remove Selected"
        '
        'apmlistclear3
        '
        Me.apmlistclear3.Name = "apmlistclear3"
        Me.apmlistclear3.Text = "Clear"
        '
        'mainicn1
        '
        Me.mainicn1.Location = New System.Drawing.Point(4, 4)
        Me.mainicn1.Name = "mainicn1"
        Me.mainicn1.Size = New System.Drawing.Size(16, 16)
        Me.mainicn1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'movebtn1
        '
        Me.movebtn1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.movebtn1.Location = New System.Drawing.Point(24, 2)
        Me.movebtn1.Name = "movebtn1"
        Me.movebtn1.Size = New System.Drawing.Size(466, 22)
        Me.movebtn1.TabIndex = 1
        Me.movebtn1.Text = "Process Manager"
        Me.movebtn1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'apmindicator1
        '
        Me.apmindicator1.BackColor = System.Drawing.Color.LimeGreen
        Me.apmindicator1.Location = New System.Drawing.Point(494, 9)
        Me.apmindicator1.Name = "apmindicator1"
        Me.apmindicator1.Size = New System.Drawing.Size(8, 8)
        '
        'settingsbtn1
        '
        Me.settingsbtn1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.settingsbtn1.Location = New System.Drawing.Point(506, 2)
        Me.settingsbtn1.Name = "settingsbtn1"
        Me.settingsbtn1.Size = New System.Drawing.Size(64, 22)
        Me.settingsbtn1.TabIndex = 3
        Me.settingsbtn1.Text = "Settings"
        '
        'minbtn1
        '
        Me.minbtn1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.minbtn1.Location = New System.Drawing.Point(572, 2)
        Me.minbtn1.Name = "minbtn1"
        Me.minbtn1.Size = New System.Drawing.Size(32, 22)
        Me.minbtn1.TabIndex = 4
        Me.minbtn1.Text = "_"
        '
        'exitbtn1
        '
        Me.exitbtn1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.exitbtn1.Location = New System.Drawing.Point(606, 2)
        Me.exitbtn1.Name = "exitbtn1"
        Me.exitbtn1.Size = New System.Drawing.Size(32, 22)
        Me.exitbtn1.TabIndex = 5
        Me.exitbtn1.Text = "X"
        '
        'PictureBox1
        '
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox1.Visible = False
        '
        'icn1
        '
        Me.icn1.Location = New System.Drawing.Point(4, 500)
        Me.icn1.Name = "icn1"
        Me.icn1.Size = New System.Drawing.Size(16, 16)
        Me.icn1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(24, 501)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(600, 16)
        Me.Label1.Tag = "-"
        Me.Label1.Text = "-"
        '
        'Tab1
        '
        Me.Tab1.Controls.Add(Me.TabPage5)
        Me.Tab1.Controls.Add(Me.TabPage4)
        Me.Tab1.Controls.Add(Me.TabPage1)
        Me.Tab1.Controls.Add(Me.TabPage2)
        Me.Tab1.Controls.Add(Me.TabPage3)
        Me.Tab1.Controls.Add(Me.TabPage6)
        Me.Tab1.ImageList = Me.tabimgList1
        Me.Tab1.Location = New System.Drawing.Point(0, 26)
        Me.Tab1.Name = "Tab1"
        Me.Tab1.SelectedIndex = 0
        Me.Tab1.Size = New System.Drawing.Size(640, 470)
        Me.Tab1.TabIndex = 9
        '
        'ComboBox1
        '
        Me.ComboBox1.Location = New System.Drawing.Point(0, 0)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(10, 20)
        Me.ComboBox1.TabIndex = 10
        Me.ComboBox1.Visible = False
        '
        'index1
        '
        Me.index1.Location = New System.Drawing.Point(0, 0)
        Me.index1.Name = "index1"
        Me.index1.Size = New System.Drawing.Size(10, 20)
        Me.index1.TabIndex = 11
        Me.index1.Visible = False
        '
        'cpubox1
        '
        Me.cpubox1.Location = New System.Drawing.Point(0, 0)
        Me.cpubox1.Name = "cpubox1"
        Me.cpubox1.Size = New System.Drawing.Size(10, 20)
        Me.cpubox1.TabIndex = 12
        Me.cpubox1.Visible = False
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(0, 0)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(10, 20)
        Me.TextBox1.TabIndex = 13
        Me.TextBox1.Visible = False
        '
        'filenumber1
        '
        Me.filenumber1.Location = New System.Drawing.Point(0, 0)
        Me.filenumber1.Name = "filenumber1"
        Me.filenumber1.Size = New System.Drawing.Size(10, 20)
        Me.filenumber1.TabIndex = 14
        Me.filenumber1.Visible = False
        '
        'logs1
        '
        Me.logs1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader16, Me.ColumnHeader17, Me.ColumnHeader19})
        Me.logs1.Location = New System.Drawing.Point(0, 0)
        Me.logs1.Name = "logs1"
        Me.logs1.Size = New System.Drawing.Size(10, 20)
        Me.logs1.TabIndex = 15
        Me.logs1.View = System.Windows.Forms.View.Details
        Me.logs1.Visible = False
        '
        'ColumnHeader16
        '
        Me.ColumnHeader16.Text = "Title"
        Me.ColumnHeader16.Width = 100
        '
        'ColumnHeader17
        '
        Me.ColumnHeader17.Text = "Text"
        Me.ColumnHeader17.Width = 200
        '
        'ColumnHeader19
        '
        Me.ColumnHeader19.Text = "Tag"
        Me.ColumnHeader19.Width = 60
        '
        'ListView1
        '
        Me.ListView1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader5})
        Me.ListView1.Location = New System.Drawing.Point(0, 0)
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(10, 20)
        Me.ListView1.TabIndex = 16
        Me.ListView1.View = System.Windows.Forms.View.Details
        Me.ListView1.Visible = False
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "Name"
        Me.ColumnHeader5.Width = 100
        '
        'addpanel1
        '
        Me.addpanel1.Controls.Add(Me.Label18)
        Me.addpanel1.Controls.Add(Me.Label5)
        Me.addpanel1.Controls.Add(Me.addprcsname1)
        Me.addpanel1.Controls.Add(Me.Label29)
        Me.addpanel1.Controls.Add(Me.addprcspath1)
        Me.addpanel1.Controls.Add(Me.browseblack1)
        Me.addpanel1.Controls.Add(Me.GroupBox3)
        Me.addpanel1.Controls.Add(Me.addopt2)
        Me.addpanel1.Controls.Add(Me.adddone1)
        Me.addpanel1.Controls.Add(Me.addcancel1)
        Me.addpanel1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.addpanel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.addpanel1.Location = New System.Drawing.Point(140, 110)
        Me.addpanel1.Name = "addpanel1"
        Me.addpanel1.Size = New System.Drawing.Size(360, 300)
        Me.addpanel1.TabIndex = 17
        Me.addpanel1.Visible = False
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label18.Location = New System.Drawing.Point(8, 8)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(340, 18)
        Me.Label18.Text = "Add a Black Process"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(8, 40)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(70, 16)
        Me.Label5.Text = "Name :"
        '
        'addprcsname1
        '
        Me.addprcsname1.Location = New System.Drawing.Point(80, 38)
        Me.addprcsname1.Name = "addprcsname1"
        Me.addprcsname1.Size = New System.Drawing.Size(266, 20)
        Me.addprcsname1.TabIndex = 2
        '
        'Label29
        '
        Me.Label29.Location = New System.Drawing.Point(8, 68)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(70, 16)
        Me.Label29.Text = "Path :"
        '
        'addprcspath1
        '
        Me.addprcspath1.Location = New System.Drawing.Point(80, 66)
        Me.addprcspath1.Name = "addprcspath1"
        Me.addprcspath1.Size = New System.Drawing.Size(236, 20)
        Me.addprcspath1.TabIndex = 4
        '
        'browseblack1
        '
        Me.browseblack1.Location = New System.Drawing.Point(320, 65)
        Me.browseblack1.Name = "browseblack1"
        Me.browseblack1.Size = New System.Drawing.Size(26, 22)
        Me.browseblack1.TabIndex = 5
        Me.browseblack1.Text = "..."
        Me.browseblack1.Visible = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label30)
        Me.GroupBox3.Controls.Add(Me.blkprcstitle1)
        Me.GroupBox3.Controls.Add(Me.Label31)
        Me.GroupBox3.Controls.Add(Me.blkprcscompany1)
        Me.GroupBox3.Controls.Add(Me.Label32)
        Me.GroupBox3.Controls.Add(Me.blkprcsstate1)
        Me.GroupBox3.Location = New System.Drawing.Point(8, 96)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(338, 110)
        Me.GroupBox3.TabIndex = 6
        Me.GroupBox3.Text = "Additional Information"
        '
        'Label30
        '
        Me.Label30.Location = New System.Drawing.Point(8, 24)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(70, 16)
        Me.Label30.Text = "Title :"
        '
        'blkprcstitle1
        '
        Me.blkprcstitle1.Location = New System.Drawing.Point(80, 22)
        Me.blkprcstitle1.Name = "blkprcstitle1"
        Me.blkprcstitle1.Size = New System.Drawing.Size(248, 20)
        Me.blkprcstitle1.TabIndex = 1
        '
        'Label31
        '
        Me.Label31.Location = New System.Drawing.Point(8, 52)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(70, 16)
        Me.Label31.Text = "Company :"
        '
        'blkprcscompany1
        '
        Me.blkprcscompany1.Location = New System.Drawing.Point(80, 50)
        Me.blkprcscompany1.Name = "blkprcscompany1"
        Me.blkprcscompany1.Size = New System.Drawing.Size(248, 20)
        Me.blkprcscompany1.TabIndex = 3
        '
        'Label32
        '
        Me.Label32.Location = New System.Drawing.Point(8, 80)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(70, 16)
        Me.Label32.Text = "State :"
        '
        'blkprcsstate1
        '
        Me.blkprcsstate1.Items.AddRange(New Object() {"Responding", "Not Responding"})
        Me.blkprcsstate1.FormattingEnabled = True
        Me.blkprcsstate1.Location = New System.Drawing.Point(80, 78)
        Me.blkprcsstate1.Name = "blkprcsstate1"
        Me.blkprcsstate1.Size = New System.Drawing.Size(248, 21)
        Me.blkprcsstate1.TabIndex = 5
        '
        'addopt2
        '
        Me.addopt2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.addopt2.Checked = True
        Me.addopt2.Location = New System.Drawing.Point(8, 216)
        Me.addopt2.Name = "addopt2"
        Me.addopt2.Size = New System.Drawing.Size(200, 20)
        Me.addopt2.TabIndex = 7
        Me.addopt2.Text = "Enabled"
        '
        'adddone1
        '
        Me.adddone1.Location = New System.Drawing.Point(178, 262)
        Me.adddone1.Name = "adddone1"
        Me.adddone1.Size = New System.Drawing.Size(80, 26)
        Me.adddone1.TabIndex = 8
        Me.adddone1.Text = "Add"
        '
        'addcancel1
        '
        Me.addcancel1.Location = New System.Drawing.Point(266, 262)
        Me.addcancel1.Name = "addcancel1"
        Me.addcancel1.Size = New System.Drawing.Size(80, 26)
        Me.addcancel1.TabIndex = 9
        Me.addcancel1.Text = "Cancel"
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.app1)
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(632, 444)
        Me.TabPage5.Text = "Applications"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.prcs1)
        Me.TabPage4.Controls.Add(Me.Label15)
        Me.TabPage4.Controls.Add(Me.prcscount1)
        Me.TabPage4.Controls.Add(Me.Label16)
        Me.TabPage4.Controls.Add(Me.ramusg1)
        Me.TabPage4.Controls.Add(Me.Button5)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(632, 444)
        Me.TabPage4.Text = "Processes"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.hider1)
        Me.TabPage1.Controls.Add(Me.exited1)
        Me.TabPage1.Controls.Add(Me.tree1)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.ComboBox2)
        Me.TabPage1.Controls.Add(Me.boost1)
        Me.TabPage1.Controls.Add(Me.responding1)
        Me.TabPage1.Controls.Add(Me.kill1)
        Me.TabPage1.Controls.Add(Me.exe1)
        Me.TabPage1.Controls.Add(Me.Button1)
        Me.TabPage1.Controls.Add(Me.Button3)
        Me.TabPage1.Controls.Add(Me.cpuusage1)
        Me.TabPage1.Controls.Add(Me.cpuhisclose1)
        Me.TabPage1.Controls.Add(Me.Button4)
        Me.TabPage1.Controls.Add(Me.linklabel1)
        Me.TabPage1.Controls.Add(Me.Panel1)
        Me.TabPage1.Controls.Add(Me.Label6)
        Me.TabPage1.Controls.Add(Me.List1)
        Me.TabPage1.Controls.Add(Me.Label21)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Controls.Add(Me.info1)
        Me.TabPage1.Controls.Add(Me.info2)
        Me.TabPage1.Controls.Add(Me.Label17)
        Me.TabPage1.Controls.Add(Me.list2)
        Me.TabPage1.Controls.Add(Me.Label22)
        Me.TabPage1.Controls.Add(Me.Label23)
        Me.TabPage1.Controls.Add(Me.GroupBox2)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(632, 444)
        Me.TabPage1.Text = "Details"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Panel3)
        Me.TabPage2.Controls.Add(Me.Tasklist1)
        Me.TabPage2.Controls.Add(Me.taskpanel1)
        Me.TabPage2.Controls.Add(Me.addtask1)
        Me.TabPage2.Controls.Add(Me.rem2)
        Me.TabPage2.Controls.Add(Me.clear2)
        Me.TabPage2.Controls.Add(Me.endis2)
        Me.TabPage2.Controls.Add(Me.taskcon1)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(632, 444)
        Me.TabPage2.Text = "Tasks"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.PictureBox2)
        Me.TabPage3.Controls.Add(Me.Label20)
        Me.TabPage3.Controls.Add(Me.Label19)
        Me.TabPage3.Controls.Add(Me.startupintg1)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(632, 444)
        Me.TabPage3.Text = "Start-Up"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.Panel2)
        Me.TabPage6.Controls.Add(Me.Blacklist1)
        Me.TabPage6.Controls.Add(Me.GroupBox1)
        Me.TabPage6.Location = New System.Drawing.Point(4, 22)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Size = New System.Drawing.Size(632, 444)
        Me.TabPage6.Text = "Black List"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'app1
        '
        Me.app1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4})
        Me.app1.ContextMenu = Me.appmenu1
        Me.app1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.app1.FullRowSelect = True
        Me.app1.MultiSelect = False
        Me.app1.Name = "app1"
        Me.app1.SmallImageList = Me.appimg1
        Me.app1.TabIndex = 0
        Me.app1.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Module"
        Me.ColumnHeader1.Width = 140
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Window Title"
        Me.ColumnHeader2.Width = 260
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Process Name"
        Me.ColumnHeader3.Width = 120
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "PID"
        Me.ColumnHeader4.Width = 80
        '
        'prcs1
        '
        Me.prcs1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.processname1, Me.processid1, Me.prcsstate1, Me.prcsfile1, Me.cpuusg1, Me.prcsmemory1, Me.cpuperc1})
        Me.prcs1.ContextMenu = Me.prcsMenu1
        Me.prcs1.FullRowSelect = True
        Me.prcs1.Location = New System.Drawing.Point(3, 3)
        Me.prcs1.MultiSelect = False
        Me.prcs1.Name = "prcs1"
        Me.prcs1.Size = New System.Drawing.Size(626, 408)
        Me.prcs1.SmallImageList = Me.prcsimglist1
        Me.prcs1.TabIndex = 0
        Me.prcs1.View = System.Windows.Forms.View.Details
        '
        'processname1
        '
        Me.processname1.Text = "Process Name"
        Me.processname1.Width = 120
        '
        'processid1
        '
        Me.processid1.Text = "PID"
        Me.processid1.Width = 60
        '
        'prcsstate1
        '
        Me.prcsstate1.Text = "Status"
        Me.prcsstate1.Width = 90
        '
        'prcsfile1
        '
        Me.prcsfile1.Text = "Path"
        Me.prcsfile1.Width = 170
        '
        'cpuusg1
        '
        Me.cpuusg1.Text = "CPU Time (ms)"
        Me.cpuusg1.Width = 80
        '
        'prcsmemory1
        '
        Me.prcsmemory1.Text = "Memory"
        Me.prcsmemory1.Width = 80
        '
        'cpuperc1
        '
        Me.cpuperc1.Text = "CPU"
        Me.cpuperc1.Width = 40
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(6, 420)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(70, 16)
        Me.Label15.Text = "Processes :"
        '
        'prcscount1
        '
        Me.prcscount1.Location = New System.Drawing.Point(78, 420)
        Me.prcscount1.Name = "prcscount1"
        Me.prcscount1.Size = New System.Drawing.Size(60, 16)
        Me.prcscount1.Text = "-"
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(150, 420)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(76, 16)
        Me.Label16.Text = "RAM Usage :"
        '
        'ramusg1
        '
        Me.ramusg1.Location = New System.Drawing.Point(228, 420)
        Me.ramusg1.Name = "ramusg1"
        Me.ramusg1.Size = New System.Drawing.Size(100, 16)
        Me.ramusg1.Text = "-"
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(543, 415)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(86, 25)
        Me.Button5.TabIndex = 5
        Me.Button5.Text = "Refresh"
        '
        'hider1
        '
        Me.hider1.BackColor = System.Drawing.Color.White
        Me.hider1.Location = New System.Drawing.Point(0, 0)
        Me.hider1.Name = "hider1"
        Me.hider1.Size = New System.Drawing.Size(632, 444)
        Me.hider1.Text = "Double-click a process in the Processes list to see its details here"
        Me.hider1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'exited1
        '
        Me.exited1.ForeColor = System.Drawing.Color.Red
        Me.exited1.Location = New System.Drawing.Point(330, 52)
        Me.exited1.Name = "exited1"
        Me.exited1.Size = New System.Drawing.Size(160, 16)
        Me.exited1.Text = "The Process Has Exited"
        Me.exited1.Visible = False
        '
        'tree1
        '
        Me.tree1.Nodes.AddRange(New System.Windows.Forms.TreeNode() {TreeNode4, TreeNode15, TreeNode23, TreeNode29, TreeNode42, TreeNode47, TreeNode51})
        Me.tree1.Enabled = False
        Me.tree1.Location = New System.Drawing.Point(3, 3)
        Me.tree1.Name = "tree1"
        Me.tree1.Size = New System.Drawing.Size(320, 240)
        Me.tree1.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(330, 6)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(100, 16)
        Me.Label2.Text = "Priority Class :"
        '
        'ComboBox2
        '
        Me.ComboBox2.Items.AddRange(New Object() {"Idle", "BelowNormal", "Normal", "AboveNormal", "High", "RealTime"})
        Me.ComboBox2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox2.Enabled = False
        Me.ComboBox2.FormattingEnabled = True
        Me.ComboBox2.Location = New System.Drawing.Point(330, 24)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox2.TabIndex = 4
        '
        'boost1
        '
        Me.boost1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.boost1.Enabled = False
        Me.boost1.Location = New System.Drawing.Point(490, 24)
        Me.boost1.Name = "boost1"
        Me.boost1.Size = New System.Drawing.Size(110, 21)
        Me.boost1.TabIndex = 5
        Me.boost1.Text = "Priority Boost"
        '
        'responding1
        '
        Me.responding1.BackColor = System.Drawing.Color.Green
        Me.responding1.Location = New System.Drawing.Point(610, 6)
        Me.responding1.Name = "responding1"
        Me.responding1.Size = New System.Drawing.Size(16, 16)
        '
        'kill1
        '
        Me.kill1.Location = New System.Drawing.Point(330, 74)
        Me.kill1.Name = "kill1"
        Me.kill1.Size = New System.Drawing.Size(96, 24)
        Me.kill1.TabIndex = 7
        Me.kill1.Text = "End Process"
        '
        'exe1
        '
        Me.exe1.Location = New System.Drawing.Point(430, 74)
        Me.exe1.Name = "exe1"
        Me.exe1.Size = New System.Drawing.Size(96, 24)
        Me.exe1.TabIndex = 8
        Me.exe1.Text = "Open Location"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(530, 74)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(96, 24)
        Me.Button1.TabIndex = 9
        Me.Button1.Text = "Refresh"
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(330, 102)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(96, 24)
        Me.Button3.TabIndex = 10
        Me.Button3.Text = "Performance"
        '
        'cpuusage1
        '
        Me.cpuusage1.Location = New System.Drawing.Point(430, 106)
        Me.cpuusage1.Name = "cpuusage1"
        Me.cpuusage1.Size = New System.Drawing.Size(96, 16)
        Me.cpuusage1.Text = "0%"
        '
        'cpuhisclose1
        '
        Me.cpuhisclose1.Location = New System.Drawing.Point(530, 102)
        Me.cpuhisclose1.Name = "cpuhisclose1"
        Me.cpuhisclose1.Size = New System.Drawing.Size(96, 24)
        Me.cpuhisclose1.TabIndex = 12
        Me.cpuhisclose1.Text = "Close"
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(0, 0)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(10, 10)
        Me.Button4.TabIndex = 13
        Me.Button4.Text = "Modules"
        Me.Button4.Visible = False
        '
        'linklabel1
        '
        Me.linklabel1.Location = New System.Drawing.Point(0, 0)
        Me.linklabel1.Name = "linklabel1"
        Me.linklabel1.Size = New System.Drawing.Size(10, 10)
        Me.linklabel1.Text = ""
        Me.linklabel1.Visible = False
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Panel4)
        Me.Panel1.Controls.Add(Me.cpuhis1)
        Me.Panel1.Location = New System.Drawing.Point(330, 130)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(296, 112)
        Me.Panel1.TabIndex = 15
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.Label24)
        Me.Panel4.Controls.Add(Me.membar1)
        Me.Panel4.Controls.Add(Me.membar2)
        Me.Panel4.Controls.Add(Me.Label25)
        Me.Panel4.Controls.Add(Me.vmembar1)
        Me.Panel4.Controls.Add(Me.vmembar2)
        Me.Panel4.Controls.Add(Me.Label26)
        Me.Panel4.Controls.Add(Me.prtbar1)
        Me.Panel4.Controls.Add(Me.prtbar2)
        Me.Panel4.Controls.Add(Me.Label27)
        Me.Panel4.Controls.Add(Me.cpubar1)
        Me.Panel4.Controls.Add(Me.cpubar2)
        Me.Panel4.Controls.Add(Me.Label28)
        Me.Panel4.Location = New System.Drawing.Point(0, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(186, 112)
        Me.Panel4.TabIndex = 0
        '
        'Label24
        '
        Me.Label24.Location = New System.Drawing.Point(0, 4)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(50, 16)
        Me.Label24.Text = "Memory"
        '
        'membar1
        '
        Me.membar1.Location = New System.Drawing.Point(52, 2)
        Me.membar1.Maximum = 100000
        Me.membar1.Name = "membar1"
        Me.membar1.Size = New System.Drawing.Size(114, 18)
        Me.membar1.TabIndex = 1
        '
        'membar2
        '
        Me.membar2.BackColor = System.Drawing.Color.Green
        Me.membar2.Location = New System.Drawing.Point(170, 6)
        Me.membar2.Name = "membar2"
        Me.membar2.Size = New System.Drawing.Size(10, 10)
        Me.membar2.TabIndex = 2
        '
        'Label25
        '
        Me.Label25.Location = New System.Drawing.Point(0, 28)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(50, 16)
        Me.Label25.Text = "Virtual"
        '
        'vmembar1
        '
        Me.vmembar1.Location = New System.Drawing.Point(52, 26)
        Me.vmembar1.Maximum = 200000
        Me.vmembar1.Name = "vmembar1"
        Me.vmembar1.Size = New System.Drawing.Size(114, 18)
        Me.vmembar1.TabIndex = 4
        '
        'vmembar2
        '
        Me.vmembar2.BackColor = System.Drawing.Color.Green
        Me.vmembar2.Location = New System.Drawing.Point(170, 30)
        Me.vmembar2.Name = "vmembar2"
        Me.vmembar2.Size = New System.Drawing.Size(10, 10)
        Me.vmembar2.TabIndex = 5
        '
        'Label26
        '
        Me.Label26.Location = New System.Drawing.Point(0, 52)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(50, 16)
        Me.Label26.Text = "Priority"
        '
        'prtbar1
        '
        Me.prtbar1.Location = New System.Drawing.Point(52, 50)
        Me.prtbar1.Name = "prtbar1"
        Me.prtbar1.Size = New System.Drawing.Size(114, 18)
        Me.prtbar1.TabIndex = 7
        '
        'prtbar2
        '
        Me.prtbar2.BackColor = System.Drawing.Color.Green
        Me.prtbar2.Location = New System.Drawing.Point(170, 54)
        Me.prtbar2.Name = "prtbar2"
        Me.prtbar2.Size = New System.Drawing.Size(10, 10)
        Me.prtbar2.TabIndex = 8
        '
        'Label27
        '
        Me.Label27.Location = New System.Drawing.Point(0, 76)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(50, 16)
        Me.Label27.Text = "CPU"
        '
        'cpubar1
        '
        Me.cpubar1.Location = New System.Drawing.Point(52, 74)
        Me.cpubar1.Name = "cpubar1"
        Me.cpubar1.Size = New System.Drawing.Size(114, 18)
        Me.cpubar1.TabIndex = 10
        '
        'cpubar2
        '
        Me.cpubar2.BackColor = System.Drawing.Color.Green
        Me.cpubar2.Location = New System.Drawing.Point(170, 78)
        Me.cpubar2.Name = "cpubar2"
        Me.cpubar2.Size = New System.Drawing.Size(10, 10)
        Me.cpubar2.TabIndex = 11
        '
        'Label28
        '
        Me.Label28.Location = New System.Drawing.Point(0, 98)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(186, 14)
        Me.Label28.Text = "CPU History :"
        '
        'cpuhis1
        '
        Me.cpuhis1.Font = New System.Drawing.Font("Courier New", 6.0!)
        Me.cpuhis1.FormattingEnabled = True
        Me.cpuhis1.Location = New System.Drawing.Point(188, 0)
        Me.cpuhis1.Name = "cpuhis1"
        Me.cpuhis1.Size = New System.Drawing.Size(108, 108)
        Me.cpuhis1.TabIndex = 1
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(3, 248)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(100, 16)
        Me.Label6.Text = "Modules"
        '
        'List1
        '
        Me.List1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.mainmodule1, Me.modulefile1, Me.fileversion1, Me.filesize1})
        Me.List1.ContextMenu = Me.modulesmenu1
        Me.List1.Enabled = False
        Me.List1.FullRowSelect = True
        Me.List1.Location = New System.Drawing.Point(3, 266)
        Me.List1.MultiSelect = False
        Me.List1.Name = "List1"
        Me.List1.Size = New System.Drawing.Size(312, 140)
        Me.List1.SmallImageList = Me.moduleimg1
        Me.List1.TabIndex = 17
        Me.List1.View = System.Windows.Forms.View.Details
        '
        'mainmodule1
        '
        Me.mainmodule1.Text = "Module"
        Me.mainmodule1.Width = 100
        '
        'modulefile1
        '
        Me.modulefile1.Text = "File"
        Me.modulefile1.Width = 120
        '
        'fileversion1
        '
        Me.fileversion1.Text = "Version"
        Me.fileversion1.Width = 50
        '
        'filesize1
        '
        Me.filesize1.Text = "Size (KB)"
        Me.filesize1.Width = 40
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(3, 408)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(70, 16)
        Me.Label21.Text = "Total Size :"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(75, 408)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(80, 16)
        Me.Label4.Text = "-"
        '
        'info1
        '
        Me.info1.Location = New System.Drawing.Point(3, 426)
        Me.info1.Name = "info1"
        Me.info1.Size = New System.Drawing.Size(150, 16)
        Me.info1.Text = "-"
        '
        'info2
        '
        Me.info2.Location = New System.Drawing.Point(155, 426)
        Me.info2.Name = "info2"
        Me.info2.Size = New System.Drawing.Size(160, 16)
        Me.info2.Text = "-"
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(319, 248)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(100, 16)
        Me.Label17.Text = "Threads"
        '
        'list2
        '
        Me.list2.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.id1, Me.CURpriority1, Me.BasePrio1, Me.Priolvl1, Me.Prioboost1, Me.State1, Me.waitreason1, Me.ENGcpu1, Me.USRcpu1, Me.TTLcpu1})
        Me.list2.Enabled = False
        Me.list2.FullRowSelect = True
        Me.list2.Location = New System.Drawing.Point(319, 266)
        Me.list2.MultiSelect = False
        Me.list2.Name = "list2"
        Me.list2.Size = New System.Drawing.Size(310, 120)
        Me.list2.TabIndex = 23
        Me.list2.View = System.Windows.Forms.View.Details
        '
        'id1
        '
        Me.id1.Text = "ID"
        Me.id1.Width = 50
        '
        'CURpriority1
        '
        Me.CURpriority1.Text = "Current"
        Me.CURpriority1.Width = 50
        '
        'BasePrio1
        '
        Me.BasePrio1.Text = "Base"
        Me.BasePrio1.Width = 40
        '
        'Priolvl1
        '
        Me.Priolvl1.Text = "Priority"
        Me.Priolvl1.Width = 70
        '
        'Prioboost1
        '
        Me.Prioboost1.Text = "Boost"
        Me.Prioboost1.Width = 40
        '
        'State1
        '
        Me.State1.Text = "State"
        Me.State1.Width = 60
        '
        'waitreason1
        '
        Me.waitreason1.Text = "Wait Reason"
        Me.waitreason1.Width = 80
        '
        'ENGcpu1
        '
        Me.ENGcpu1.Text = "Privileged"
        Me.ENGcpu1.Width = 60
        '
        'USRcpu1
        '
        Me.USRcpu1.Text = "User"
        Me.USRcpu1.Width = 60
        '
        'TTLcpu1
        '
        Me.TTLcpu1.Text = "Total"
        Me.TTLcpu1.Width = 60
        '
        'Label22
        '
        Me.Label22.Location = New System.Drawing.Point(420, 248)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(60, 16)
        Me.Label22.Text = "Count :"
        '
        'Label23
        '
        Me.Label23.Location = New System.Drawing.Point(482, 248)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(60, 16)
        Me.Label23.Text = "-"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label13)
        Me.GroupBox2.Controls.Add(Me.prioritylist2)
        Me.GroupBox2.Controls.Add(Me.boost2)
        Me.GroupBox2.Location = New System.Drawing.Point(319, 390)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(310, 52)
        Me.GroupBox2.TabIndex = 26
        Me.GroupBox2.Text = "Selected Thread"
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(6, 22)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(50, 16)
        Me.Label13.Text = "Priority :"
        '
        'prioritylist2
        '
        Me.prioritylist2.Items.AddRange(New Object() {"Idle", "Lowest", "BelowNormal", "Normal", "AboveNormal", "Highest", "TimeCritical"})
        Me.prioritylist2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.prioritylist2.FormattingEnabled = True
        Me.prioritylist2.Location = New System.Drawing.Point(58, 19)
        Me.prioritylist2.Name = "prioritylist2"
        Me.prioritylist2.Size = New System.Drawing.Size(120, 21)
        Me.prioritylist2.TabIndex = 1
        '
        'boost2
        '
        Me.boost2.BackColor = System.Drawing.Color.LightSteelBlue
        Me.boost2.Location = New System.Drawing.Point(190, 19)
        Me.boost2.Name = "boost2"
        Me.boost2.Size = New System.Drawing.Size(110, 21)
        Me.boost2.TabIndex = 2
        Me.boost2.Tag = 1
        Me.boost2.Text = "Priority Boost"
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.Label7)
        Me.Panel3.BackColor = System.Drawing.Color.SteelBlue
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(632, 24)
        Me.Panel3.TabIndex = 0
        '
        'Label7
        '
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Location = New System.Drawing.Point(6, 4)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(300, 16)
        Me.Label7.Text = "Scheduled Tasks"
        '
        'Tasklist1
        '
        Me.Tasklist1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader10, Me.ColumnHeader11, Me.ColumnHeader12, Me.ColumnHeader13, Me.ColumnHeader14})
        Me.Tasklist1.ContextMenu = New System.Windows.Forms.ContextMenu(New System.Windows.Forms.MenuItem() {Me.MenuItem23, Me.MenuItem24, Me.MenuItem25})
        Me.Tasklist1.FullRowSelect = True
        Me.Tasklist1.Location = New System.Drawing.Point(3, 28)
        Me.Tasklist1.MultiSelect = False
        Me.Tasklist1.Name = "Tasklist1"
        Me.Tasklist1.Size = New System.Drawing.Size(626, 244)
        Me.Tasklist1.TabIndex = 1
        Me.Tasklist1.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader10
        '
        Me.ColumnHeader10.Text = "Task"
        Me.ColumnHeader10.Width = 140
        '
        'ColumnHeader11
        '
        Me.ColumnHeader11.Text = "Time"
        Me.ColumnHeader11.Width = 120
        '
        'ColumnHeader12
        '
        Me.ColumnHeader12.Text = "Process"
        Me.ColumnHeader12.Width = 120
        '
        'ColumnHeader13
        '
        Me.ColumnHeader13.Text = "Command"
        Me.ColumnHeader13.Width = 160
        '
        'ColumnHeader14
        '
        Me.ColumnHeader14.Text = "State"
        Me.ColumnHeader14.Width = 70
        '
        'taskpanel1
        '
        Me.taskpanel1.Controls.Add(Me.Label14)
        Me.taskpanel1.Controls.Add(Me.Label8)
        Me.taskpanel1.Controls.Add(Me.taskdomain1)
        Me.taskpanel1.Controls.Add(Me.Label10)
        Me.taskpanel1.Controls.Add(Me.timedomain)
        Me.taskpanel1.Controls.Add(Me.Label9)
        Me.taskpanel1.Controls.Add(Me.addprcsname2)
        Me.taskpanel1.Controls.Add(Me.Button2)
        Me.taskpanel1.Controls.Add(Me.Label11)
        Me.taskpanel1.Controls.Add(Me.taskcom1)
        Me.taskpanel1.Controls.Add(Me.Label12)
        Me.taskpanel1.Controls.Add(Me.ComboBox3)
        Me.taskpanel1.Controls.Add(Me.adddone2)
        Me.taskpanel1.Controls.Add(Me.addcancel2)
        Me.taskpanel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.taskpanel1.Location = New System.Drawing.Point(3, 276)
        Me.taskpanel1.Name = "taskpanel1"
        Me.taskpanel1.Size = New System.Drawing.Size(626, 130)
        Me.taskpanel1.TabIndex = 2
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(6, 4)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(300, 16)
        Me.Label14.Text = "New Task"
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(6, 28)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(80, 16)
        Me.Label8.Text = "Task :"
        '
        'taskdomain1
        '
        Me.taskdomain1.Items.AddRange(New Object() {"End Process", "Start Process", "----------------------------", "Shutdown System", "Restart System", "Logoff User", "Close Process Manager", "----------------------------", "Priority Idle", "Priority BelowNormal", "Priority Normal", "Priority AboveNormal", "Priority High", "----------------------------", "Suspend System", "Hibernate System"})
        Me.taskdomain1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.taskdomain1.FormattingEnabled = True
        Me.taskdomain1.Location = New System.Drawing.Point(90, 26)
        Me.taskdomain1.Name = "taskdomain1"
        Me.taskdomain1.Size = New System.Drawing.Size(200, 21)
        Me.taskdomain1.TabIndex = 2
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(310, 28)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(60, 16)
        Me.Label10.Text = "Time :"
        '
        'timedomain
        '
        Me.timedomain.CustomFormat = "yyyy-MM-dd HH:mm"
        Me.timedomain.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.timedomain.Location = New System.Drawing.Point(374, 26)
        Me.timedomain.Name = "timedomain"
        Me.timedomain.ShowUpDown = True
        Me.timedomain.Size = New System.Drawing.Size(160, 20)
        Me.timedomain.TabIndex = 4
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(6, 58)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(80, 16)
        Me.Label9.Text = "Process :"
        '
        'addprcsname2
        '
        Me.addprcsname2.Location = New System.Drawing.Point(90, 56)
        Me.addprcsname2.Name = "addprcsname2"
        Me.addprcsname2.Size = New System.Drawing.Size(200, 20)
        Me.addprcsname2.TabIndex = 6
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(292, 55)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(26, 22)
        Me.Button2.TabIndex = 7
        Me.Button2.Text = "..."
        Me.Button2.Visible = False
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(310, 58)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(60, 16)
        Me.Label11.Text = "Command :"
        '
        'taskcom1
        '
        Me.taskcom1.Location = New System.Drawing.Point(374, 56)
        Me.taskcom1.Name = "taskcom1"
        Me.taskcom1.Size = New System.Drawing.Size(240, 20)
        Me.taskcom1.TabIndex = 9
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(6, 88)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(600, 16)
        Me.Label12.Text = "The command is passed to a started process as its arguments."
        '
        'ComboBox3
        '
        Me.ComboBox3.FormattingEnabled = True
        Me.ComboBox3.Location = New System.Drawing.Point(0, 0)
        Me.ComboBox3.Name = "ComboBox3"
        Me.ComboBox3.Size = New System.Drawing.Size(10, 21)
        Me.ComboBox3.TabIndex = 11
        Me.ComboBox3.Visible = False
        '
        'adddone2
        '
        Me.adddone2.Location = New System.Drawing.Point(0, 0)
        Me.adddone2.Name = "adddone2"
        Me.adddone2.Size = New System.Drawing.Size(10, 10)
        Me.adddone2.TabIndex = 12
        Me.adddone2.Text = "Add"
        Me.adddone2.Visible = False
        '
        'addcancel2
        '
        Me.addcancel2.Location = New System.Drawing.Point(0, 0)
        Me.addcancel2.Name = "addcancel2"
        Me.addcancel2.Size = New System.Drawing.Size(10, 10)
        Me.addcancel2.TabIndex = 13
        Me.addcancel2.Text = "Cancel"
        Me.addcancel2.Visible = False
        '
        'addtask1
        '
        Me.addtask1.Location = New System.Drawing.Point(3, 412)
        Me.addtask1.Name = "addtask1"
        Me.addtask1.Size = New System.Drawing.Size(90, 26)
        Me.addtask1.TabIndex = 3
        Me.addtask1.Text = "Add Task"
        '
        'rem2
        '
        Me.rem2.Enabled = False
        Me.rem2.Location = New System.Drawing.Point(97, 412)
        Me.rem2.Name = "rem2"
        Me.rem2.Size = New System.Drawing.Size(90, 26)
        Me.rem2.TabIndex = 4
        Me.rem2.Text = "Remove"
        '
        'clear2
        '
        Me.clear2.Enabled = False
        Me.clear2.Location = New System.Drawing.Point(191, 412)
        Me.clear2.Name = "clear2"
        Me.clear2.Size = New System.Drawing.Size(90, 26)
        Me.clear2.TabIndex = 5
        Me.clear2.Text = "Clear"
        '
        'endis2
        '
        Me.endis2.Enabled = False
        Me.endis2.Location = New System.Drawing.Point(285, 412)
        Me.endis2.Name = "endis2"
        Me.endis2.Size = New System.Drawing.Size(110, 26)
        Me.endis2.TabIndex = 6
        Me.endis2.Text = "Enable / Disable"
        '
        'taskcon1
        '
        Me.taskcon1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.taskcon1.Location = New System.Drawing.Point(405, 414)
        Me.taskcon1.Name = "taskcon1"
        Me.taskcon1.Size = New System.Drawing.Size(224, 22)
        Me.taskcon1.TabIndex = 7
        Me.taskcon1.Text = "Confirm Before Performing Tasks"
        '
        'PictureBox2
        '
        Me.PictureBox2.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(10, 10)
        Me.PictureBox2.Visible = False
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label20.Location = New System.Drawing.Point(12, 12)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(600, 18)
        Me.Label20.Text = "Start-Up Integration"
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(12, 40)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(600, 32)
        Me.Label19.Text = "Integrate puts a copy of Process Manager into the Start-Up folder, so that it starts at logon; Disintegrate removes it."
        '
        'startupintg1
        '
        Me.startupintg1.Location = New System.Drawing.Point(12, 80)
        Me.startupintg1.Name = "startupintg1"
        Me.startupintg1.Size = New System.Drawing.Size(110, 26)
        Me.startupintg1.TabIndex = 3
        Me.startupintg1.Text = "Integrate"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.BackColor = System.Drawing.Color.SteelBlue
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(632, 24)
        Me.Panel2.TabIndex = 0
        '
        'Label3
        '
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(6, 4)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(300, 16)
        Me.Label3.Text = "Black Processes"
        '
        'Blacklist1
        '
        Me.Blacklist1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader6, Me.ColumnHeader7, Me.ColumnHeader8, Me.ColumnHeader9, Me.ColumnHeader15})
        Me.Blacklist1.ContextMenu = Me.Blacklistmenu1
        Me.Blacklist1.FullRowSelect = True
        Me.Blacklist1.Location = New System.Drawing.Point(3, 28)
        Me.Blacklist1.MultiSelect = False
        Me.Blacklist1.Name = "Blacklist1"
        Me.Blacklist1.Size = New System.Drawing.Size(626, 300)
        Me.Blacklist1.TabIndex = 1
        Me.Blacklist1.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "Process Name"
        Me.ColumnHeader6.Width = 120
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = "Path"
        Me.ColumnHeader7.Width = 220
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = "Status"
        Me.ColumnHeader8.Width = 110
        '
        'ColumnHeader9
        '
        Me.ColumnHeader9.Text = "Count"
        Me.ColumnHeader9.Width = 50
        '
        'ColumnHeader15
        '
        Me.ColumnHeader15.Text = "Last"
        Me.ColumnHeader15.Width = 100
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.addblack1)
        Me.GroupBox1.Controls.Add(Me.rem1)
        Me.GroupBox1.Controls.Add(Me.clear1)
        Me.GroupBox1.Controls.Add(Me.disall1)
        Me.GroupBox1.Controls.Add(Me.unlock1)
        Me.GroupBox1.Controls.Add(Me.endis1)
        Me.GroupBox1.Controls.Add(Me.optexit1)
        Me.GroupBox1.Controls.Add(Me.optnotexit1)
        Me.GroupBox1.Controls.Add(Me.optnotter1)
        Me.GroupBox1.Controls.Add(Me.optlock1)
        Me.GroupBox1.Controls.Add(Me.optdel1)
        Me.GroupBox1.Location = New System.Drawing.Point(3, 332)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(626, 110)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.Text = "Black Processes"
        '
        'addblack1
        '
        Me.addblack1.Location = New System.Drawing.Point(8, 18)
        Me.addblack1.Name = "addblack1"
        Me.addblack1.Size = New System.Drawing.Size(90, 26)
        Me.addblack1.TabIndex = 0
        Me.addblack1.Text = "Add"
        '
        'rem1
        '
        Me.rem1.Location = New System.Drawing.Point(102, 18)
        Me.rem1.Name = "rem1"
        Me.rem1.Size = New System.Drawing.Size(90, 26)
        Me.rem1.TabIndex = 1
        Me.rem1.Text = "Remove"
        '
        'clear1
        '
        Me.clear1.Location = New System.Drawing.Point(196, 18)
        Me.clear1.Name = "clear1"
        Me.clear1.Size = New System.Drawing.Size(90, 26)
        Me.clear1.TabIndex = 2
        Me.clear1.Text = "Clear"
        '
        'disall1
        '
        Me.disall1.Location = New System.Drawing.Point(290, 18)
        Me.disall1.Name = "disall1"
        Me.disall1.Size = New System.Drawing.Size(90, 26)
        Me.disall1.TabIndex = 3
        Me.disall1.Text = "Disable All"
        '
        'unlock1
        '
        Me.unlock1.Location = New System.Drawing.Point(384, 18)
        Me.unlock1.Name = "unlock1"
        Me.unlock1.Size = New System.Drawing.Size(90, 26)
        Me.unlock1.TabIndex = 4
        Me.unlock1.Text = "Lock"
        '
        'endis1
        '
        Me.endis1.Location = New System.Drawing.Point(0, 0)
        Me.endis1.Name = "endis1"
        Me.endis1.Size = New System.Drawing.Size(10, 10)
        Me.endis1.TabIndex = 5
        Me.endis1.Text = "Enable / Disable"
        Me.endis1.Visible = False
        '
        'optexit1
        '
        Me.optexit1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.optexit1.Location = New System.Drawing.Point(8, 52)
        Me.optexit1.Name = "optexit1"
        Me.optexit1.Size = New System.Drawing.Size(200, 22)
        Me.optexit1.TabIndex = 6
        Me.optexit1.Text = "Terminate On Exit"
        '
        'optnotexit1
        '
        Me.optnotexit1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.optnotexit1.Location = New System.Drawing.Point(213, 52)
        Me.optnotexit1.Name = "optnotexit1"
        Me.optnotexit1.Size = New System.Drawing.Size(200, 22)
        Me.optnotexit1.TabIndex = 7
        Me.optnotexit1.Text = "Notify On Exit"
        '
        'optnotter1
        '
        Me.optnotter1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.optnotter1.Location = New System.Drawing.Point(418, 52)
        Me.optnotter1.Name = "optnotter1"
        Me.optnotter1.Size = New System.Drawing.Size(200, 22)
        Me.optnotter1.TabIndex = 8
        Me.optnotter1.Text = "Notify Before Termination"
        '
        'optlock1
        '
        Me.optlock1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.optlock1.Location = New System.Drawing.Point(8, 78)
        Me.optlock1.Name = "optlock1"
        Me.optlock1.Size = New System.Drawing.Size(200, 22)
        Me.optlock1.TabIndex = 9
        Me.optlock1.Text = "Lock Black Process Files"
        '
        'optdel1
        '
        Me.optdel1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.optdel1.Location = New System.Drawing.Point(213, 78)
        Me.optdel1.Name = "optdel1"
        Me.optdel1.Size = New System.Drawing.Size(200, 22)
        Me.optdel1.TabIndex = 10
        Me.optdel1.Text = "Delete Black Process Files"
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(640, 520)
        Me.Controls.Add(Me.addpanel1)
        Me.Controls.Add(Me.mainicn1)
        Me.Controls.Add(Me.movebtn1)
        Me.Controls.Add(Me.apmindicator1)
        Me.Controls.Add(Me.settingsbtn1)
        Me.Controls.Add(Me.minbtn1)
        Me.Controls.Add(Me.exitbtn1)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.icn1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Tab1)
        Me.Controls.Add(Me.ComboBox1)
        Me.Controls.Add(Me.index1)
        Me.Controls.Add(Me.cpubox1)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.filenumber1)
        Me.Controls.Add(Me.logs1)
        Me.Controls.Add(Me.ListView1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "Form1"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Process Manager"
        Me.ToolTip2.SetToolTip(Me.minbtn1, "Minimize")
        Me.ToolTip2.SetToolTip(Me.exitbtn1, "Exit")
        Me.ToolTip2.SetToolTip(Me.settingsbtn1, "Settings")
        Me.ToolTip2.SetToolTip(Me.movebtn1, "Drag to move the window")
        Me.iconmenu1.ResumeLayout(False)
        Me.settings1.ResumeLayout(False)
        Me.Tab1.ResumeLayout(False)
        Me.addpanel1.ResumeLayout(False)
        Me.addpanel1.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage6.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.membar2.ResumeLayout(False)
        Me.vmembar2.ResumeLayout(False)
        Me.prtbar2.ResumeLayout(False)
        Me.cpubar2.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.taskpanel1.ResumeLayout(False)
        Me.taskpanel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.mainicn1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.apmindicator1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.icn1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.responding1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents prtbar2 As System.Windows.Forms.Panel
    Friend WithEvents membar2 As System.Windows.Forms.Panel
    Friend WithEvents membar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents vmembar2 As System.Windows.Forms.Panel
    Friend WithEvents vmembar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents cpubar2 As System.Windows.Forms.Panel
    Friend WithEvents cpubar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents prtbar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents cpuhis1 As System.Windows.Forms.ListBox
    Friend WithEvents exited1 As System.Windows.Forms.Label
    Friend WithEvents optlock1 As System.Windows.Forms.CheckBox
    Friend WithEvents ColumnHeader15 As System.Windows.Forms.ColumnHeader
    Friend WithEvents addprcspath1 As System.Windows.Forms.TextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents unlock1 As System.Windows.Forms.Button
    Friend WithEvents filenumber1 As System.Windows.Forms.ListBox
    Friend WithEvents optdel1 As System.Windows.Forms.CheckBox
    Friend WithEvents MenuItem26 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem21 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem20 As System.Windows.Forms.MenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents option7 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents blkprcstitle1 As System.Windows.Forms.TextBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents blkprcsstate1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents blkprcscompany1 As System.Windows.Forms.TextBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents option9 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents apmsettings1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents option100 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents option101 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents option10 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents apmnotificationsettings1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents option102 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents option103 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents option104 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents option105 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents logs1 As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader17 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader16 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader19 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BalloonTimeoutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents balloontimeout1 As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents ToolTip2 As System.Windows.Forms.ToolTip
End Class
