<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents mnuShow As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuExit As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuMain As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuSettings As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuBackup As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents pbarHelp As System.Windows.Forms.ToolStripSeparator
	Public WithEvents mnuCheckForUpdate As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuSettingMenu As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuHelp As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuAbout As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuHelpMenu As System.Windows.Forms.ToolStripMenuItem
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.  
	'Do not modify it using the code editor.
	Public WithEvents TimerRefresh As System.Windows.Forms.Timer
	Public WithEvents _ListEvents_ColumnHeader_1 As System.Windows.Forms.ColumnHeader
	Public WithEvents _ListEvents_ColumnHeader_2 As System.Windows.Forms.ColumnHeader
	Public WithEvents _ListEvents_ColumnHeader_3 As System.Windows.Forms.ColumnHeader
	Public WithEvents _ListEvents_ColumnHeader_4 As System.Windows.Forms.ColumnHeader
	Public WithEvents _ListEvents_ColumnHeader_5 As System.Windows.Forms.ColumnHeader
	Public WithEvents _ListEvents_ColumnHeader_6 As System.Windows.Forms.ColumnHeader
	Public WithEvents _ListEvents_ColumnHeader_7 As System.Windows.Forms.ColumnHeader
	Public WithEvents _ListEvents_ColumnHeader_8 As System.Windows.Forms.ColumnHeader
	Public WithEvents _ListEvents_ColumnHeader_9 As System.Windows.Forms.ColumnHeader
	Public WithEvents ListEvents As System.Windows.Forms.ListView
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me.ListEvents = New System.Windows.Forms.ListView()
		Me._ListEvents_ColumnHeader_1 = New System.Windows.Forms.ColumnHeader()
		Me._ListEvents_ColumnHeader_2 = New System.Windows.Forms.ColumnHeader()
		Me._ListEvents_ColumnHeader_3 = New System.Windows.Forms.ColumnHeader()
		Me._ListEvents_ColumnHeader_4 = New System.Windows.Forms.ColumnHeader()
		Me._ListEvents_ColumnHeader_5 = New System.Windows.Forms.ColumnHeader()
		Me._ListEvents_ColumnHeader_6 = New System.Windows.Forms.ColumnHeader()
		Me._ListEvents_ColumnHeader_7 = New System.Windows.Forms.ColumnHeader()
		Me._ListEvents_ColumnHeader_8 = New System.Windows.Forms.ColumnHeader()
		Me._ListEvents_ColumnHeader_9 = New System.Windows.Forms.ColumnHeader()
		Me.ctxRightClick = New System.Windows.Forms.ContextMenuStrip(Me.components)
		Me.FindToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.FindNextToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.pbarShareWith = New System.Windows.Forms.ToolStripSeparator()
		Me.ShareWithToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
		Me.tsmCat = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuMain = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuShow = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuExit = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuSettingMenu = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuSettings = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuBackup = New System.Windows.Forms.ToolStripMenuItem()
		Me.pbarHelp = New System.Windows.Forms.ToolStripSeparator()
		Me.mnuCheckForUpdate = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuHelpMenu = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuHelp = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuAbout = New System.Windows.Forms.ToolStripMenuItem()
		Me.TimerRefresh = New System.Windows.Forms.Timer(Me.components)
		Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
		Me.ctxTray = New System.Windows.Forms.ContextMenuStrip(Me.components)
		Me.RMP3ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
		Me.ShowToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.QuitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
		Me.tsbAdd = New System.Windows.Forms.ToolStripButton()
		Me.tsbDuplicate = New System.Windows.Forms.ToolStripButton()
		Me.tsbEdit = New System.Windows.Forms.ToolStripButton()
		Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
		Me.tsbPush = New System.Windows.Forms.ToolStripButton()
		Me.tsbDelete = New System.Windows.Forms.ToolStripButton()
		Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
		Me.tsbRefresh = New System.Windows.Forms.ToolStripButton()
		Me.tsbTasks = New System.Windows.Forms.ToolStripButton()
		Me.tsbCalendar = New System.Windows.Forms.ToolStripButton()
		Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
		Me.tsbLayers = New System.Windows.Forms.ToolStripSplitButton()
		Me.tsmShowExpired = New System.Windows.Forms.ToolStripMenuItem()
		Me.ShowSharedToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.ShowAllToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
		Me.tsmShowOnly = New System.Windows.Forms.ToolStripMenuItem()
		Me.tsbHelp = New System.Windows.Forms.ToolStripDropDownButton()
		Me.tsmHelp = New System.Windows.Forms.ToolStripMenuItem()
		Me.tsmAbout = New System.Windows.Forms.ToolStripMenuItem()
		Me.RegisterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
		Me.tsbSettings = New System.Windows.Forms.ToolStripDropDownButton()
		Me.tsmSettings = New System.Windows.Forms.ToolStripMenuItem()
		Me.tsmCheckForUpdate = New System.Windows.Forms.ToolStripMenuItem()
		Me.tsmBackup = New System.Windows.Forms.ToolStripMenuItem()
		Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
		Me.RestoreToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
		Me.UseTextLabelsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
		Me.FixerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.ImportEventsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.DebugToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.ViewLogFileToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
		Me.CheckForBetaVersionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
		Me.tsbExit = New System.Windows.Forms.ToolStripButton()
		Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
		Me.Panel1 = New System.Windows.Forms.Panel()
		Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
		Me.tssStatus = New System.Windows.Forms.ToolStripStatusLabel()
		Me.ctxRightClick.SuspendLayout()
		Me.ctxTray.SuspendLayout()
		Me.ToolStrip1.SuspendLayout()
		Me.Panel1.SuspendLayout()
		Me.StatusStrip1.SuspendLayout()
		Me.SuspendLayout()
		'
		'ListEvents
		'
		Me.ListEvents.BackColor = System.Drawing.SystemColors.Window
		Me.ListEvents.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me._ListEvents_ColumnHeader_1, Me._ListEvents_ColumnHeader_2, Me._ListEvents_ColumnHeader_3, Me._ListEvents_ColumnHeader_4, Me._ListEvents_ColumnHeader_5, Me._ListEvents_ColumnHeader_6, Me._ListEvents_ColumnHeader_7, Me._ListEvents_ColumnHeader_8, Me._ListEvents_ColumnHeader_9})
		Me.ListEvents.ContextMenuStrip = Me.ctxRightClick
		Me.ListEvents.Dock = System.Windows.Forms.DockStyle.Fill
		Me.ListEvents.Font = New System.Drawing.Font("Segoe UI", 12.0!)
		Me.ListEvents.ForeColor = System.Drawing.SystemColors.WindowText
		Me.ListEvents.FullRowSelect = True
		Me.ListEvents.GridLines = True
		Me.ListEvents.Location = New System.Drawing.Point(4, 5)
		Me.ListEvents.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
		Me.ListEvents.Name = "ListEvents"
		Me.ListEvents.Size = New System.Drawing.Size(986, 454)
		Me.ListEvents.TabIndex = 2
		Me.ToolTip1.SetToolTip(Me.ListEvents, "Remind Me Please 3")
		Me.ListEvents.UseCompatibleStateImageBehavior = False
		Me.ListEvents.View = System.Windows.Forms.View.Details
		'
		'_ListEvents_ColumnHeader_1
		'
		Me._ListEvents_ColumnHeader_1.Text = "Left"
		Me._ListEvents_ColumnHeader_1.Width = 47
		'
		'_ListEvents_ColumnHeader_2
		'
		Me._ListEvents_ColumnHeader_2.Text = "Day"
		Me._ListEvents_ColumnHeader_2.Width = 56
		'
		'_ListEvents_ColumnHeader_3
		'
		Me._ListEvents_ColumnHeader_3.Text = "Date"
		Me._ListEvents_ColumnHeader_3.Width = 70
		'
		'_ListEvents_ColumnHeader_4
		'
		Me._ListEvents_ColumnHeader_4.Text = "Year"
		Me._ListEvents_ColumnHeader_4.Width = 74
		'
		'_ListEvents_ColumnHeader_5
		'
		Me._ListEvents_ColumnHeader_5.Text = "Event"
		Me._ListEvents_ColumnHeader_5.Width = 471
		'
		'_ListEvents_ColumnHeader_6
		'
		Me._ListEvents_ColumnHeader_6.Text = "Layer"
		Me._ListEvents_ColumnHeader_6.Width = 170
		'
		'_ListEvents_ColumnHeader_7
		'
		Me._ListEvents_ColumnHeader_7.Text = "Owner"
		Me._ListEvents_ColumnHeader_7.Width = 170
		'
		'_ListEvents_ColumnHeader_8
		'
		Me._ListEvents_ColumnHeader_8.Text = "Type"
		Me._ListEvents_ColumnHeader_8.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		Me._ListEvents_ColumnHeader_8.Width = 95
		'
		'_ListEvents_ColumnHeader_9
		'
		Me._ListEvents_ColumnHeader_9.Text = "Shared With"
		Me._ListEvents_ColumnHeader_9.Width = 170
		'
		'ctxRightClick
		'
		Me.ctxRightClick.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FindToolStripMenuItem, Me.FindNextToolStripMenuItem, Me.pbarShareWith, Me.ShareWithToolStripMenuItem, Me.ToolStripSeparator8, Me.tsmCat})
		Me.ctxRightClick.Name = "ctxRightClick"
		Me.ctxRightClick.Size = New System.Drawing.Size(168, 120)
		'
		'FindToolStripMenuItem
		'
		Me.FindToolStripMenuItem.Name = "FindToolStripMenuItem"
		Me.FindToolStripMenuItem.Size = New System.Drawing.Size(167, 26)
		Me.FindToolStripMenuItem.Text = "Find"
		'
		'FindNextToolStripMenuItem
		'
		Me.FindNextToolStripMenuItem.Name = "FindNextToolStripMenuItem"
		Me.FindNextToolStripMenuItem.Size = New System.Drawing.Size(167, 26)
		Me.FindNextToolStripMenuItem.Text = "Find Next"
		'
		'pbarShareWith
		'
		Me.pbarShareWith.Name = "pbarShareWith"
		Me.pbarShareWith.Size = New System.Drawing.Size(164, 6)
		'
		'ShareWithToolStripMenuItem
		'
		Me.ShareWithToolStripMenuItem.Name = "ShareWithToolStripMenuItem"
		Me.ShareWithToolStripMenuItem.Size = New System.Drawing.Size(167, 26)
		Me.ShareWithToolStripMenuItem.Text = "Share with ..."
		'
		'ToolStripSeparator8
		'
		Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
		Me.ToolStripSeparator8.Size = New System.Drawing.Size(164, 6)
		'
		'tsmCat
		'
		Me.tsmCat.Name = "tsmCat"
		Me.tsmCat.Size = New System.Drawing.Size(167, 26)
		Me.tsmCat.Text = "Category ..."
		'
		'mnuMain
		'
		Me.mnuMain.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuShow, Me.mnuExit})
		Me.mnuMain.Name = "mnuMain"
		Me.mnuMain.Size = New System.Drawing.Size(41, 20)
		Me.mnuMain.Text = "Main"
		Me.mnuMain.Visible = False
		'
		'mnuShow
		'
		Me.mnuShow.Name = "mnuShow"
		Me.mnuShow.Size = New System.Drawing.Size(119, 26)
		Me.mnuShow.Text = "Show"
		'
		'mnuExit
		'
		Me.mnuExit.Name = "mnuExit"
		Me.mnuExit.Size = New System.Drawing.Size(119, 26)
		Me.mnuExit.Text = "Quit"
		'
		'mnuSettingMenu
		'
		Me.mnuSettingMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuSettings, Me.mnuBackup, Me.pbarHelp, Me.mnuCheckForUpdate})
		Me.mnuSettingMenu.Name = "mnuSettingMenu"
		Me.mnuSettingMenu.Size = New System.Drawing.Size(79, 20)
		Me.mnuSettingMenu.Text = "SettingMenu"
		Me.mnuSettingMenu.Visible = False
		'
		'mnuSettings
		'
		Me.mnuSettings.Name = "mnuSettings"
		Me.mnuSettings.Size = New System.Drawing.Size(200, 26)
		Me.mnuSettings.Text = "Settings"
		'
		'mnuBackup
		'
		Me.mnuBackup.Name = "mnuBackup"
		Me.mnuBackup.Size = New System.Drawing.Size(200, 26)
		Me.mnuBackup.Text = "Backup"
		'
		'pbarHelp
		'
		Me.pbarHelp.Name = "pbarHelp"
		Me.pbarHelp.Size = New System.Drawing.Size(197, 6)
		'
		'mnuCheckForUpdate
		'
		Me.mnuCheckForUpdate.Name = "mnuCheckForUpdate"
		Me.mnuCheckForUpdate.Size = New System.Drawing.Size(200, 26)
		Me.mnuCheckForUpdate.Text = "Check for Update"
		'
		'mnuHelpMenu
		'
		Me.mnuHelpMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuHelp, Me.mnuAbout})
		Me.mnuHelpMenu.Name = "mnuHelpMenu"
		Me.mnuHelpMenu.Size = New System.Drawing.Size(66, 20)
		Me.mnuHelpMenu.Text = "HelpMenu"
		Me.mnuHelpMenu.Visible = False
		'
		'mnuHelp
		'
		Me.mnuHelp.Name = "mnuHelp"
		Me.mnuHelp.Size = New System.Drawing.Size(159, 26)
		Me.mnuHelp.Text = "Help"
		'
		'mnuAbout
		'
		Me.mnuAbout.Name = "mnuAbout"
		Me.mnuAbout.Size = New System.Drawing.Size(159, 26)
		Me.mnuAbout.Text = "About RMP"
		'
		'TimerRefresh
		'
		Me.TimerRefresh.Interval = 1000
		'
		'NotifyIcon1
		'
		Me.NotifyIcon1.ContextMenuStrip = Me.ctxTray
		Me.NotifyIcon1.Icon = CType(resources.GetObject("NotifyIcon1.Icon"), System.Drawing.Icon)
		Me.NotifyIcon1.Text = "RMP3"
		Me.NotifyIcon1.Visible = True
		'
		'ctxTray
		'
		Me.ctxTray.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RMP3ToolStripMenuItem, Me.ToolStripSeparator9, Me.ShowToolStripMenuItem, Me.QuitToolStripMenuItem})
		Me.ctxTray.Name = "ctxTray"
		Me.ctxTray.Size = New System.Drawing.Size(123, 88)
		'
		'RMP3ToolStripMenuItem
		'
		Me.RMP3ToolStripMenuItem.Enabled = False
		Me.RMP3ToolStripMenuItem.Name = "RMP3ToolStripMenuItem"
		Me.RMP3ToolStripMenuItem.Size = New System.Drawing.Size(122, 26)
		Me.RMP3ToolStripMenuItem.Text = "RMP3"
		'
		'ToolStripSeparator9
		'
		Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
		Me.ToolStripSeparator9.Size = New System.Drawing.Size(119, 6)
		'
		'ShowToolStripMenuItem
		'
		Me.ShowToolStripMenuItem.Name = "ShowToolStripMenuItem"
		Me.ShowToolStripMenuItem.Size = New System.Drawing.Size(122, 26)
		Me.ShowToolStripMenuItem.Text = "Show"
		'
		'QuitToolStripMenuItem
		'
		Me.QuitToolStripMenuItem.Name = "QuitToolStripMenuItem"
		Me.QuitToolStripMenuItem.Size = New System.Drawing.Size(122, 26)
		Me.QuitToolStripMenuItem.Text = "Quit"
		'
		'ToolStrip1
		'
		Me.ToolStrip1.Font = New System.Drawing.Font("Segoe UI", 10.0!)
		Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(32, 32)
		Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbAdd, Me.tsbDuplicate, Me.tsbEdit, Me.ToolStripSeparator5, Me.tsbPush, Me.tsbDelete, Me.ToolStripSeparator2, Me.tsbRefresh, Me.tsbTasks, Me.tsbCalendar, Me.ToolStripSeparator4, Me.tsbLayers, Me.tsbHelp, Me.ToolStripSeparator3, Me.tsbSettings, Me.ToolStripSeparator1, Me.tsbExit})
		Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
		Me.ToolStrip1.Name = "ToolStrip1"
		Me.ToolStrip1.Size = New System.Drawing.Size(994, 39)
		Me.ToolStrip1.TabIndex = 9
		Me.ToolStrip1.Text = "ToolStrip1"
		'
		'tsbAdd
		'
		Me.tsbAdd.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
		Me.tsbAdd.Image = CType(resources.GetObject("tsbAdd.Image"), System.Drawing.Image)
		Me.tsbAdd.ImageTransparentColor = System.Drawing.Color.Magenta
		Me.tsbAdd.Name = "tsbAdd"
		Me.tsbAdd.Size = New System.Drawing.Size(36, 36)
		Me.tsbAdd.Text = "Add"
		Me.tsbAdd.ToolTipText = "Add new event"
		'
		'tsbDuplicate
		'
		Me.tsbDuplicate.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
		Me.tsbDuplicate.Font = New System.Drawing.Font("Segoe UI", 10.0!)
		Me.tsbDuplicate.Image = CType(resources.GetObject("tsbDuplicate.Image"), System.Drawing.Image)
		Me.tsbDuplicate.ImageTransparentColor = System.Drawing.Color.Magenta
		Me.tsbDuplicate.Name = "tsbDuplicate"
		Me.tsbDuplicate.Size = New System.Drawing.Size(36, 36)
		Me.tsbDuplicate.Text = "Dupe"
		Me.tsbDuplicate.ToolTipText = "Duplicates selected events"
		'
		'tsbEdit
		'
		Me.tsbEdit.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
		Me.tsbEdit.Font = New System.Drawing.Font("Segoe UI", 10.0!)
		Me.tsbEdit.Image = CType(resources.GetObject("tsbEdit.Image"), System.Drawing.Image)
		Me.tsbEdit.ImageTransparentColor = System.Drawing.Color.Magenta
		Me.tsbEdit.Name = "tsbEdit"
		Me.tsbEdit.Size = New System.Drawing.Size(36, 36)
		Me.tsbEdit.Text = "Edit"
		Me.tsbEdit.ToolTipText = "Edit selected event"
		'
		'ToolStripSeparator5
		'
		Me.ToolStripSeparator5.AutoSize = False
		Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
		Me.ToolStripSeparator5.Size = New System.Drawing.Size(16, 39)
		'
		'tsbPush
		'
		Me.tsbPush.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
		Me.tsbPush.Font = New System.Drawing.Font("Segoe UI", 10.0!)
		Me.tsbPush.Image = CType(resources.GetObject("tsbPush.Image"), System.Drawing.Image)
		Me.tsbPush.ImageTransparentColor = System.Drawing.Color.Magenta
		Me.tsbPush.Name = "tsbPush"
		Me.tsbPush.Size = New System.Drawing.Size(36, 36)
		Me.tsbPush.Text = "Push"
		Me.tsbPush.ToolTipText = "Push event to next occurrence"
		'
		'tsbDelete
		'
		Me.tsbDelete.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
		Me.tsbDelete.Font = New System.Drawing.Font("Segoe UI", 10.0!)
		Me.tsbDelete.Image = CType(resources.GetObject("tsbDelete.Image"), System.Drawing.Image)
		Me.tsbDelete.ImageTransparentColor = System.Drawing.Color.Magenta
		Me.tsbDelete.Name = "tsbDelete"
		Me.tsbDelete.Size = New System.Drawing.Size(36, 36)
		Me.tsbDelete.Text = "Delete"
		Me.tsbDelete.ToolTipText = "Delete selected event(s)"
		'
		'ToolStripSeparator2
		'
		Me.ToolStripSeparator2.AutoSize = False
		Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
		Me.ToolStripSeparator2.Size = New System.Drawing.Size(16, 39)
		'
		'tsbRefresh
		'
		Me.tsbRefresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
		Me.tsbRefresh.Font = New System.Drawing.Font("Segoe UI", 10.0!)
		Me.tsbRefresh.Image = CType(resources.GetObject("tsbRefresh.Image"), System.Drawing.Image)
		Me.tsbRefresh.ImageTransparentColor = System.Drawing.Color.Magenta
		Me.tsbRefresh.Name = "tsbRefresh"
		Me.tsbRefresh.Size = New System.Drawing.Size(36, 36)
		Me.tsbRefresh.Text = "Refresh"
		Me.tsbRefresh.ToolTipText = "Refresh event list"
		'
		'tsbTasks
		'
		Me.tsbTasks.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
		Me.tsbTasks.Font = New System.Drawing.Font("Segoe UI", 10.0!)
		Me.tsbTasks.Image = CType(resources.GetObject("tsbTasks.Image"), System.Drawing.Image)
		Me.tsbTasks.ImageTransparentColor = System.Drawing.Color.Magenta
		Me.tsbTasks.Name = "tsbTasks"
		Me.tsbTasks.Size = New System.Drawing.Size(36, 36)
		Me.tsbTasks.Text = "Tasks"
		Me.tsbTasks.ToolTipText = "Task list"
		'
		'tsbCalendar
		'
		Me.tsbCalendar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
		Me.tsbCalendar.Font = New System.Drawing.Font("Segoe UI", 10.0!)
		Me.tsbCalendar.Image = CType(resources.GetObject("tsbCalendar.Image"), System.Drawing.Image)
		Me.tsbCalendar.ImageTransparentColor = System.Drawing.Color.Magenta
		Me.tsbCalendar.Name = "tsbCalendar"
		Me.tsbCalendar.Size = New System.Drawing.Size(36, 36)
		Me.tsbCalendar.Text = "Calendar"
		Me.tsbCalendar.ToolTipText = "Calendar view"
		'
		'ToolStripSeparator4
		'
		Me.ToolStripSeparator4.AutoSize = False
		Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
		Me.ToolStripSeparator4.Size = New System.Drawing.Size(16, 39)
		'
		'tsbLayers
		'
		Me.tsbLayers.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
		Me.tsbLayers.DropDownButtonWidth = 15
		Me.tsbLayers.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmShowExpired, Me.ShowSharedToolStripMenuItem, Me.ShowAllToolStripMenuItem, Me.ToolStripSeparator6, Me.tsmShowOnly})
		Me.tsbLayers.Font = New System.Drawing.Font("Segoe UI", 10.0!)
		Me.tsbLayers.Image = CType(resources.GetObject("tsbLayers.Image"), System.Drawing.Image)
		Me.tsbLayers.ImageTransparentColor = System.Drawing.Color.Magenta
		Me.tsbLayers.Name = "tsbLayers"
		Me.tsbLayers.Size = New System.Drawing.Size(52, 36)
		Me.tsbLayers.Text = "Edit Categories"
		'
		'tsmShowExpired
		'
		Me.tsmShowExpired.AutoSize = False
		Me.tsmShowExpired.CheckOnClick = True
		Me.tsmShowExpired.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
		Me.tsmShowExpired.Name = "tsmShowExpired"
		Me.tsmShowExpired.Size = New System.Drawing.Size(177, 22)
		Me.tsmShowExpired.Text = "Show Expired"
		'
		'ShowSharedToolStripMenuItem
		'
		Me.ShowSharedToolStripMenuItem.Name = "ShowSharedToolStripMenuItem"
		Me.ShowSharedToolStripMenuItem.Size = New System.Drawing.Size(159, 24)
		Me.ShowSharedToolStripMenuItem.Text = "Show Shared"
		'
		'ShowAllToolStripMenuItem
		'
		Me.ShowAllToolStripMenuItem.Name = "ShowAllToolStripMenuItem"
		Me.ShowAllToolStripMenuItem.Size = New System.Drawing.Size(159, 24)
		Me.ShowAllToolStripMenuItem.Text = "Show All"
		'
		'ToolStripSeparator6
		'
		Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
		Me.ToolStripSeparator6.Size = New System.Drawing.Size(156, 6)
		'
		'tsmShowOnly
		'
		Me.tsmShowOnly.Name = "tsmShowOnly"
		Me.tsmShowOnly.Size = New System.Drawing.Size(159, 24)
		Me.tsmShowOnly.Text = "Show ..."
		'
		'tsbHelp
		'
		Me.tsbHelp.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
		Me.tsbHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmHelp, Me.tsmAbout, Me.RegisterToolStripMenuItem})
		Me.tsbHelp.Font = New System.Drawing.Font("Segoe UI", 10.0!)
		Me.tsbHelp.Image = CType(resources.GetObject("tsbHelp.Image"), System.Drawing.Image)
		Me.tsbHelp.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.tsbHelp.ImageTransparentColor = System.Drawing.Color.Magenta
		Me.tsbHelp.Name = "tsbHelp"
		Me.tsbHelp.Size = New System.Drawing.Size(45, 36)
		Me.tsbHelp.Text = "Help"
		Me.tsbHelp.ToolTipText = "Help"
		'
		'tsmHelp
		'
		Me.tsmHelp.Name = "tsmHelp"
		Me.tsmHelp.Size = New System.Drawing.Size(168, 24)
		Me.tsmHelp.Text = "Help"
		'
		'tsmAbout
		'
		Me.tsmAbout.Name = "tsmAbout"
		Me.tsmAbout.Size = New System.Drawing.Size(168, 24)
		Me.tsmAbout.Text = "About RMP3"
		'
		'RegisterToolStripMenuItem
		'
		Me.RegisterToolStripMenuItem.Name = "RegisterToolStripMenuItem"
		Me.RegisterToolStripMenuItem.Size = New System.Drawing.Size(168, 24)
		Me.RegisterToolStripMenuItem.Text = "Register RMP3"
		'
		'ToolStripSeparator3
		'
		Me.ToolStripSeparator3.AutoSize = False
		Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
		Me.ToolStripSeparator3.Size = New System.Drawing.Size(16, 39)
		'
		'tsbSettings
		'
		Me.tsbSettings.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
		Me.tsbSettings.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmSettings, Me.tsmCheckForUpdate, Me.tsmBackup, Me.ToolStripSeparator10, Me.RestoreToolStripMenuItem, Me.ToolStripSeparator11, Me.UseTextLabelsToolStripMenuItem, Me.ToolStripSeparator7, Me.FixerToolStripMenuItem, Me.ImportEventsToolStripMenuItem, Me.DebugToolStripMenuItem})
		Me.tsbSettings.Font = New System.Drawing.Font("Segoe UI", 10.0!)
		Me.tsbSettings.Image = CType(resources.GetObject("tsbSettings.Image"), System.Drawing.Image)
		Me.tsbSettings.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.tsbSettings.ImageTransparentColor = System.Drawing.Color.Magenta
		Me.tsbSettings.Name = "tsbSettings"
		Me.tsbSettings.Size = New System.Drawing.Size(45, 36)
		Me.tsbSettings.Text = "Settings"
		Me.tsbSettings.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.tsbSettings.ToolTipText = "Settings"
		'
		'tsmSettings
		'
		Me.tsmSettings.Name = "tsmSettings"
		Me.tsmSettings.Size = New System.Drawing.Size(274, 24)
		Me.tsmSettings.Text = "Settings"
		'
		'tsmCheckForUpdate
		'
		Me.tsmCheckForUpdate.Name = "tsmCheckForUpdate"
		Me.tsmCheckForUpdate.Size = New System.Drawing.Size(274, 24)
		Me.tsmCheckForUpdate.Text = "Check for Update"
		'
		'tsmBackup
		'
		Me.tsmBackup.Name = "tsmBackup"
		Me.tsmBackup.Size = New System.Drawing.Size(274, 24)
		Me.tsmBackup.Text = "Backup"
		'
		'ToolStripSeparator10
		'
		Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
		Me.ToolStripSeparator10.Size = New System.Drawing.Size(271, 6)
		'
		'RestoreToolStripMenuItem
		'
		Me.RestoreToolStripMenuItem.Name = "RestoreToolStripMenuItem"
		Me.RestoreToolStripMenuItem.Size = New System.Drawing.Size(274, 24)
		Me.RestoreToolStripMenuItem.Text = "Restore"
		'
		'ToolStripSeparator11
		'
		Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
		Me.ToolStripSeparator11.Size = New System.Drawing.Size(271, 6)
		'
		'UseTextLabelsToolStripMenuItem
		'
		Me.UseTextLabelsToolStripMenuItem.Name = "UseTextLabelsToolStripMenuItem"
		Me.UseTextLabelsToolStripMenuItem.Size = New System.Drawing.Size(274, 24)
		Me.UseTextLabelsToolStripMenuItem.Text = "Use text labels"
		'
		'ToolStripSeparator7
		'
		Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
		Me.ToolStripSeparator7.Size = New System.Drawing.Size(271, 6)
		'
		'FixerToolStripMenuItem
		'
		Me.FixerToolStripMenuItem.Name = "FixerToolStripMenuItem"
		Me.FixerToolStripMenuItem.Size = New System.Drawing.Size(274, 24)
		Me.FixerToolStripMenuItem.Text = "Read layers from RMP2 XML file"
		'
		'ImportEventsToolStripMenuItem
		'
		Me.ImportEventsToolStripMenuItem.Name = "ImportEventsToolStripMenuItem"
		Me.ImportEventsToolStripMenuItem.Size = New System.Drawing.Size(274, 24)
		Me.ImportEventsToolStripMenuItem.Text = "Import Events"
		'
		'DebugToolStripMenuItem
		'
		Me.DebugToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ViewLogFileToolStripMenuItem1, Me.CheckForBetaVersionToolStripMenuItem})
		Me.DebugToolStripMenuItem.Name = "DebugToolStripMenuItem"
		Me.DebugToolStripMenuItem.Size = New System.Drawing.Size(274, 24)
		Me.DebugToolStripMenuItem.Text = "Debug"
		'
		'ViewLogFileToolStripMenuItem1
		'
		Me.ViewLogFileToolStripMenuItem1.Name = "ViewLogFileToolStripMenuItem1"
		Me.ViewLogFileToolStripMenuItem1.Size = New System.Drawing.Size(215, 24)
		Me.ViewLogFileToolStripMenuItem1.Text = "View Log File"
		'
		'CheckForBetaVersionToolStripMenuItem
		'
		Me.CheckForBetaVersionToolStripMenuItem.Name = "CheckForBetaVersionToolStripMenuItem"
		Me.CheckForBetaVersionToolStripMenuItem.Size = New System.Drawing.Size(215, 24)
		Me.CheckForBetaVersionToolStripMenuItem.Text = "Check for Beta version"
		'
		'ToolStripSeparator1
		'
		Me.ToolStripSeparator1.AutoSize = False
		Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
		Me.ToolStripSeparator1.Size = New System.Drawing.Size(16, 39)
		'
		'tsbExit
		'
		Me.tsbExit.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
		Me.tsbExit.Image = CType(resources.GetObject("tsbExit.Image"), System.Drawing.Image)
		Me.tsbExit.ImageTransparentColor = System.Drawing.Color.Magenta
		Me.tsbExit.Name = "tsbExit"
		Me.tsbExit.Size = New System.Drawing.Size(36, 36)
		Me.tsbExit.Text = "Exit"
		Me.tsbExit.ToolTipText = "Exit RMP3 (Warning - reminders won't fire if you exit)"
		'
		'ToolStripButton1
		'
		Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
		Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
		Me.ToolStripButton1.Name = "ToolStripButton1"
		Me.ToolStripButton1.Size = New System.Drawing.Size(23, 22)
		Me.ToolStripButton1.Text = "ToolStripButton1"
		'
		'Panel1
		'
		Me.Panel1.Controls.Add(Me.ListEvents)
		Me.Panel1.Controls.Add(Me.StatusStrip1)
		Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
		Me.Panel1.Location = New System.Drawing.Point(0, 39)
		Me.Panel1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
		Me.Panel1.Name = "Panel1"
		Me.Panel1.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
		Me.Panel1.Size = New System.Drawing.Size(994, 486)
		Me.Panel1.TabIndex = 10
		'
		'StatusStrip1
		'
		Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tssStatus})
		Me.StatusStrip1.Location = New System.Drawing.Point(4, 459)
		Me.StatusStrip1.Name = "StatusStrip1"
		Me.StatusStrip1.Padding = New System.Windows.Forms.Padding(1, 0, 21, 0)
		Me.StatusStrip1.Size = New System.Drawing.Size(986, 22)
		Me.StatusStrip1.TabIndex = 3
		Me.StatusStrip1.Text = "StatusStrip1"
		'
		'tssStatus
		'
		Me.tssStatus.Name = "tssStatus"
		Me.tssStatus.Size = New System.Drawing.Size(964, 17)
		Me.tssStatus.Spring = True
		Me.tssStatus.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'frmMain
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 21.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(994, 525)
		Me.Controls.Add(Me.Panel1)
		Me.Controls.Add(Me.ToolStrip1)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.DoubleBuffered = True
		Me.Font = New System.Drawing.Font("Segoe UI", 12.0!)
		Me.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Location = New System.Drawing.Point(103, 100)
		Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
		Me.MinimumSize = New System.Drawing.Size(862, 566)
		Me.Name = "frmMain"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "Remind Me Please by Bluebird Apps"
		Me.ctxRightClick.ResumeLayout(False)
		Me.ctxTray.ResumeLayout(False)
		Me.ToolStrip1.ResumeLayout(False)
		Me.ToolStrip1.PerformLayout()
		Me.Panel1.ResumeLayout(False)
		Me.Panel1.PerformLayout()
		Me.StatusStrip1.ResumeLayout(False)
		Me.StatusStrip1.PerformLayout()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
	Friend WithEvents ctxRightClick As System.Windows.Forms.ContextMenuStrip
	Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
	Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
	Friend WithEvents tsbExit As System.Windows.Forms.ToolStripButton
	Friend WithEvents tsbAdd As System.Windows.Forms.ToolStripButton
	Friend WithEvents tsbEdit As System.Windows.Forms.ToolStripButton
	Friend WithEvents tsbPush As System.Windows.Forms.ToolStripButton
	Friend WithEvents tsbDelete As System.Windows.Forms.ToolStripButton
	Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
	Friend WithEvents tsbTasks As System.Windows.Forms.ToolStripButton
	Friend WithEvents tsbCalendar As System.Windows.Forms.ToolStripButton
	Friend WithEvents tsbRefresh As System.Windows.Forms.ToolStripButton
	Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
	Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
	Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
	Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
	Friend WithEvents tsbSettings As System.Windows.Forms.ToolStripDropDownButton
	Friend WithEvents tsmSettings As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents tsmBackup As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents tsbHelp As System.Windows.Forms.ToolStripDropDownButton
	Friend WithEvents tsmHelp As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents tsmAbout As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents RegisterToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents tsmCheckForUpdate As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents ctxTray As System.Windows.Forms.ContextMenuStrip
	Friend WithEvents ShowToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents QuitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents NotifyIcon1 As System.Windows.Forms.NotifyIcon
	Private WithEvents Panel1 As System.Windows.Forms.Panel
	Friend WithEvents tsbLayers As System.Windows.Forms.ToolStripSplitButton
	Friend WithEvents tsmShowExpired As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
	Friend WithEvents tsmShowOnly As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
	Friend WithEvents tssStatus As System.Windows.Forms.ToolStripStatusLabel
	Friend WithEvents FindToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents FindNextToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents pbarShareWith As System.Windows.Forms.ToolStripSeparator
	Friend WithEvents ShareWithToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents FixerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
	Friend WithEvents ImportEventsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
	Friend WithEvents tsmCat As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents tsbDuplicate As System.Windows.Forms.ToolStripButton
	Friend WithEvents RMP3ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
	Friend WithEvents ShowSharedToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents ShowAllToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents DebugToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents ViewLogFileToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents CheckForBetaVersionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents UseTextLabelsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
	Friend WithEvents RestoreToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents ToolStripSeparator11 As System.Windows.Forms.ToolStripSeparator
#End Region
End Class
