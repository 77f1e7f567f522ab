<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmEvent
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If components IsNot Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Public ToolTip1 As System.Windows.Forms.ToolTip

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Public WithEvents txtFrequency As System.Windows.Forms.TextBox
    Public WithEvents chkFrequency As System.Windows.Forms.CheckBox
    Public WithEvents cmbCategories As System.Windows.Forms.ComboBox
    Public WithEvents cmdSave As System.Windows.Forms.Button
    Public WithEvents cmdAbort As System.Windows.Forms.Button
    Public WithEvents chkMakeNoise As System.Windows.Forms.CheckBox
    Public WithEvents cmdPickWav As System.Windows.Forms.Button
    Public WithEvents txtEmailAlert As System.Windows.Forms.TextBox
    Public WithEvents chkEmailTo As System.Windows.Forms.CheckBox
    Public WithEvents chkRunFile As System.Windows.Forms.CheckBox
    Public WithEvents cmdPickFile As System.Windows.Forms.Button
    Public WithEvents txtTime As System.Windows.Forms.TextBox
    Public WithEvents txtMinutesWarning As System.Windows.Forms.TextBox
    Public WithEvents chkTimed As System.Windows.Forms.CheckBox
    Public WithEvents optRepeat As System.Windows.Forms.RadioButton
    Public WithEvents optShowOnce As System.Windows.Forms.RadioButton
    Public WithEvents txtDaysWarning As System.Windows.Forms.TextBox
    Public WithEvents txtDesc As System.Windows.Forms.TextBox
    Public WithEvents lblAlarmAdvice As System.Windows.Forms.Label
    Public WithEvents lblWavFile As System.Windows.Forms.Label
    Public WithEvents lblExecFile As System.Windows.Forms.Label
    Public WithEvents lblMinWarning As System.Windows.Forms.Label
    Public WithEvents lblEventTime As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    Public WithEvents txtMonthlyPeriod As System.Windows.Forms.TextBox
    Public WithEvents lblMonthlyStartDate As System.Windows.Forms.Label
    Public WithEvents Label12 As System.Windows.Forms.Label
    Public WithEvents Label10 As System.Windows.Forms.Label
    Public WithEvents Label11 As System.Windows.Forms.Label
    Public WithEvents lstMonths As System.Windows.Forms.ComboBox
    Public WithEvents lstDayName As System.Windows.Forms.ComboBox
    Public WithEvents lstDayNumber As System.Windows.Forms.ComboBox
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents _chkDay_2 As System.Windows.Forms.CheckBox
    Public WithEvents _chkDay_4 As System.Windows.Forms.CheckBox
    Public WithEvents _chkDay_5 As System.Windows.Forms.CheckBox
    Public WithEvents _chkDay_6 As System.Windows.Forms.CheckBox
    Public WithEvents _chkDay_7 As System.Windows.Forms.CheckBox
    Public WithEvents lbl_dailyhelp As System.Windows.Forms.Label
    Public WithEvents txtDayOfMonth As System.Windows.Forms.TextBox
    Public WithEvents lstMonthNames As System.Windows.Forms.ComboBox
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents lbl_normaldaylabel As System.Windows.Forms.Label
    Public WithEvents lbl_monthlabel As System.Windows.Forms.Label
    Public WithEvents txtWeeklyPeriod As System.Windows.Forms.TextBox
    Public WithEvents lblWeeklyStartDate As System.Windows.Forms.Label
    Public WithEvents Label9 As System.Windows.Forms.Label
    Public WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents chkSpecificShare As System.Windows.Forms.CheckBox
    Public WithEvents lstUsers As System.Windows.Forms.CheckedListBox
    Public WithEvents chkShared As System.Windows.Forms.CheckBox
    Public WithEvents lblMinutes As System.Windows.Forms.Label
    Public WithEvents Label13 As System.Windows.Forms.Label
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        components = New ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEvent))
        ToolTip1 = New System.Windows.Forms.ToolTip(components)
        txtEmailAlert = New System.Windows.Forms.TextBox()
        chkEmailTo = New System.Windows.Forms.CheckBox()
        txtTime = New System.Windows.Forms.TextBox()
        txtMinutesWarning = New System.Windows.Forms.TextBox()
        lstUsers = New System.Windows.Forms.CheckedListBox()
        txtFrequency = New System.Windows.Forms.TextBox()
        chkFrequency = New System.Windows.Forms.CheckBox()
        cmbCategories = New System.Windows.Forms.ComboBox()
        cmdSave = New System.Windows.Forms.Button()
        cmdAbort = New System.Windows.Forms.Button()
        Frame1 = New System.Windows.Forms.GroupBox()
        tabSettings = New System.Windows.Forms.TabControl()
        TabBasic = New System.Windows.Forms.TabPage()
        optShowOnce = New System.Windows.Forms.RadioButton()
        txtLastsDays = New System.Windows.Forms.TextBox()
        Label14 = New System.Windows.Forms.Label()
        Label5 = New System.Windows.Forms.Label()
        Label4 = New System.Windows.Forms.Label()
        lblEventTime = New System.Windows.Forms.Label()
        chkTimed = New System.Windows.Forms.CheckBox()
        lblMinWarning = New System.Windows.Forms.Label()
        optRepeat = New System.Windows.Forms.RadioButton()
        lblAlarmAdvice = New System.Windows.Forms.Label()
        txtDaysWarning = New System.Windows.Forms.TextBox()
        TabAdvanced = New System.Windows.Forms.TabPage()
        chkRunFile = New System.Windows.Forms.CheckBox()
        chkMakeNoise = New System.Windows.Forms.CheckBox()
        lblExecFile = New System.Windows.Forms.Label()
        cmdPickWav = New System.Windows.Forms.Button()
        lblWavFile = New System.Windows.Forms.Label()
        cmdPickFile = New System.Windows.Forms.Button()
        tabSharing = New System.Windows.Forms.TabPage()
        lblSharingDisabled = New System.Windows.Forms.Label()
        chkSpecificShare = New System.Windows.Forms.CheckBox()
        chkShared = New System.Windows.Forms.CheckBox()
        txtDesc = New System.Windows.Forms.TextBox()
        txtMonthlyPeriod = New System.Windows.Forms.TextBox()
        lblMonthlyStartDate = New System.Windows.Forms.Label()
        Label12 = New System.Windows.Forms.Label()
        Label10 = New System.Windows.Forms.Label()
        Label11 = New System.Windows.Forms.Label()
        lstMonths = New System.Windows.Forms.ComboBox()
        lstDayName = New System.Windows.Forms.ComboBox()
        lstDayNumber = New System.Windows.Forms.ComboBox()
        Label3 = New System.Windows.Forms.Label()
        Label2 = New System.Windows.Forms.Label()
        Label1 = New System.Windows.Forms.Label()
        _chkDay_2 = New System.Windows.Forms.CheckBox()
        _chkDay_4 = New System.Windows.Forms.CheckBox()
        _chkDay_5 = New System.Windows.Forms.CheckBox()
        _chkDay_6 = New System.Windows.Forms.CheckBox()
        _chkDay_7 = New System.Windows.Forms.CheckBox()
        lbl_dailyhelp = New System.Windows.Forms.Label()
        txtDayOfMonth = New System.Windows.Forms.TextBox()
        lstMonthNames = New System.Windows.Forms.ComboBox()
        Label6 = New System.Windows.Forms.Label()
        lbl_normaldaylabel = New System.Windows.Forms.Label()
        lbl_monthlabel = New System.Windows.Forms.Label()
        txtWeeklyPeriod = New System.Windows.Forms.TextBox()
        lblWeeklyStartDate = New System.Windows.Forms.Label()
        Label9 = New System.Windows.Forms.Label()
        Label8 = New System.Windows.Forms.Label()
        Label7 = New System.Windows.Forms.Label()
        lblMinutes = New System.Windows.Forms.Label()
        Label13 = New System.Windows.Forms.Label()
        TabControl1 = New System.Windows.Forms.TabControl()
        TabPage1 = New System.Windows.Forms.TabPage()
        TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        _chkDay_3 = New System.Windows.Forms.CheckBox()
        _chkDay_1 = New System.Windows.Forms.CheckBox()
        TabPage2 = New System.Windows.Forms.TabPage()
        TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        TabPage3 = New System.Windows.Forms.TabPage()
        TabPage4 = New System.Windows.Forms.TabPage()
        TabPage5 = New System.Windows.Forms.TabPage()
        TabPage6 = New System.Windows.Forms.TabPage()
        txtDailyPeriod = New System.Windows.Forms.TextBox()
        Label17 = New System.Windows.Forms.Label()
        Label16 = New System.Windows.Forms.Label()
        lblDailyStartDate = New System.Windows.Forms.Label()
        Label15 = New System.Windows.Forms.Label()
        Frame1.SuspendLayout()
        tabSettings.SuspendLayout()
        TabBasic.SuspendLayout()
        TabAdvanced.SuspendLayout()
        tabSharing.SuspendLayout()
        TabControl1.SuspendLayout()
        TabPage1.SuspendLayout()
        TableLayoutPanel1.SuspendLayout()
        TabPage2.SuspendLayout()
        TableLayoutPanel2.SuspendLayout()
        TabPage3.SuspendLayout()
        TabPage4.SuspendLayout()
        TabPage5.SuspendLayout()
        TabPage6.SuspendLayout()
        SuspendLayout()
        ' 
        ' txtEmailAlert
        ' 
        txtEmailAlert.AcceptsReturn = True
        txtEmailAlert.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        txtEmailAlert.BackColor = System.Drawing.SystemColors.Window
        txtEmailAlert.Cursor = System.Windows.Forms.Cursors.IBeam
        txtEmailAlert.Font = New System.Drawing.Font("Segoe UI", 12F)
        txtEmailAlert.ForeColor = System.Drawing.SystemColors.WindowText
        txtEmailAlert.Location = New System.Drawing.Point(155, 118)
        txtEmailAlert.MaxLength = 0
        txtEmailAlert.Name = "txtEmailAlert"
        txtEmailAlert.RightToLeft = System.Windows.Forms.RightToLeft.No
        txtEmailAlert.Size = New System.Drawing.Size(505, 29)
        txtEmailAlert.TabIndex = 53
        ToolTip1.SetToolTip(txtEmailAlert, "Separate emails with ;  Also, email will only be sent if you do send/receive in yMail.")
        ' 
        ' chkEmailTo
        ' 
        chkEmailTo.BackColor = System.Drawing.Color.Transparent
        chkEmailTo.Cursor = System.Windows.Forms.Cursors.Default
        chkEmailTo.Font = New System.Drawing.Font("Segoe UI", 12F)
        chkEmailTo.ForeColor = System.Drawing.SystemColors.ControlText
        chkEmailTo.Location = New System.Drawing.Point(6, 116)
        chkEmailTo.Name = "chkEmailTo"
        chkEmailTo.RightToLeft = System.Windows.Forms.RightToLeft.No
        chkEmailTo.Size = New System.Drawing.Size(130, 28)
        chkEmailTo.TabIndex = 52
        chkEmailTo.Text = "Email Alert To:"
        ToolTip1.SetToolTip(chkEmailTo, "Emailing only works when RMP is run as a part of Example Soft's yMail client")
        chkEmailTo.UseVisualStyleBackColor = False
        ' 
        ' txtTime
        ' 
        txtTime.AcceptsReturn = True
        txtTime.BackColor = System.Drawing.SystemColors.Window
        txtTime.Cursor = System.Windows.Forms.Cursors.IBeam
        txtTime.Font = New System.Drawing.Font("Segoe UI", 12F)
        txtTime.ForeColor = System.Drawing.SystemColors.WindowText
        txtTime.Location = New System.Drawing.Point(115, 46)
        txtTime.MaxLength = 5
        txtTime.Name = "txtTime"
        txtTime.ReadOnly = True
        txtTime.RightToLeft = System.Windows.Forms.RightToLeft.No
        txtTime.Size = New System.Drawing.Size(61, 29)
        txtTime.TabIndex = 46
        txtTime.Text = "HH:mm"
        txtTime.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        ToolTip1.SetToolTip(txtTime, "Event time. Please use 24-hour format, eg. 11pm is 23:00")
        ' 
        ' txtMinutesWarning
        ' 
        txtMinutesWarning.AcceptsReturn = True
        txtMinutesWarning.BackColor = System.Drawing.SystemColors.Window
        txtMinutesWarning.Cursor = System.Windows.Forms.Cursors.IBeam
        txtMinutesWarning.Font = New System.Drawing.Font("Segoe UI", 12F)
        txtMinutesWarning.ForeColor = System.Drawing.SystemColors.WindowText
        txtMinutesWarning.Location = New System.Drawing.Point(310, 46)
        txtMinutesWarning.MaxLength = 2
        txtMinutesWarning.Name = "txtMinutesWarning"
        txtMinutesWarning.RightToLeft = System.Windows.Forms.RightToLeft.No
        txtMinutesWarning.Size = New System.Drawing.Size(43, 29)
        txtMinutesWarning.TabIndex = 49
        txtMinutesWarning.Text = "30"
        txtMinutesWarning.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        ToolTip1.SetToolTip(txtMinutesWarning, "(Minutes) The alarm will be shown at event time minus this setting.")
        ' 
        ' lstUsers
        ' 
        lstUsers.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        lstUsers.BackColor = System.Drawing.SystemColors.Window
        lstUsers.CheckOnClick = True
        lstUsers.ColumnWidth = 101
        lstUsers.Cursor = System.Windows.Forms.Cursors.Default
        lstUsers.Font = New System.Drawing.Font("Segoe UI", 12F)
        lstUsers.ForeColor = System.Drawing.SystemColors.WindowText
        lstUsers.Location = New System.Drawing.Point(155, 7)
        lstUsers.MultiColumn = True
        lstUsers.Name = "lstUsers"
        lstUsers.RightToLeft = System.Windows.Forms.RightToLeft.No
        lstUsers.Size = New System.Drawing.Size(525, 52)
        lstUsers.TabIndex = 69
        ToolTip1.SetToolTip(lstUsers, "Available users")
        lstUsers.Visible = False
        ' 
        ' txtFrequency
        ' 
        txtFrequency.AcceptsReturn = True
        txtFrequency.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        txtFrequency.BackColor = System.Drawing.SystemColors.Window
        txtFrequency.Cursor = System.Windows.Forms.Cursors.IBeam
        txtFrequency.Font = New System.Drawing.Font("Segoe UI", 12F)
        txtFrequency.ForeColor = System.Drawing.SystemColors.WindowText
        txtFrequency.Location = New System.Drawing.Point(456, 539)
        txtFrequency.MaxLength = 0
        txtFrequency.Name = "txtFrequency"
        txtFrequency.RightToLeft = System.Windows.Forms.RightToLeft.No
        txtFrequency.Size = New System.Drawing.Size(34, 29)
        txtFrequency.TabIndex = 65
        txtFrequency.Text = "00"
        txtFrequency.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        txtFrequency.Visible = False
        ' 
        ' chkFrequency
        ' 
        chkFrequency.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        chkFrequency.BackColor = System.Drawing.SystemColors.Control
        chkFrequency.Cursor = System.Windows.Forms.Cursors.Default
        chkFrequency.Font = New System.Drawing.Font("Segoe UI", 12F)
        chkFrequency.ForeColor = System.Drawing.SystemColors.ControlText
        chkFrequency.Location = New System.Drawing.Point(375, 538)
        chkFrequency.Name = "chkFrequency"
        chkFrequency.RightToLeft = System.Windows.Forms.RightToLeft.No
        chkFrequency.Size = New System.Drawing.Size(73, 29)
        chkFrequency.TabIndex = 64
        chkFrequency.Text = "Every"
        chkFrequency.UseVisualStyleBackColor = False
        chkFrequency.Visible = False
        ' 
        ' cmbCategories
        ' 
        cmbCategories.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        cmbCategories.BackColor = System.Drawing.SystemColors.Window
        cmbCategories.Cursor = System.Windows.Forms.Cursors.Default
        cmbCategories.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        cmbCategories.Font = New System.Drawing.Font("Segoe UI", 12F)
        cmbCategories.ForeColor = System.Drawing.SystemColors.WindowText
        cmbCategories.Location = New System.Drawing.Point(194, 541)
        cmbCategories.MaxDropDownItems = 16
        cmbCategories.Name = "cmbCategories"
        cmbCategories.RightToLeft = System.Windows.Forms.RightToLeft.No
        cmbCategories.Size = New System.Drawing.Size(141, 29)
        cmbCategories.TabIndex = 42
        ' 
        ' cmdSave
        ' 
        cmdSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        cmdSave.BackColor = System.Drawing.SystemColors.Control
        cmdSave.Cursor = System.Windows.Forms.Cursors.Default
        cmdSave.Font = New System.Drawing.Font("Segoe UI", 12F)
        cmdSave.ForeColor = System.Drawing.SystemColors.ControlText
        cmdSave.Location = New System.Drawing.Point(633, 534)
        cmdSave.Name = "cmdSave"
        cmdSave.RightToLeft = System.Windows.Forms.RightToLeft.No
        cmdSave.Size = New System.Drawing.Size(81, 37)
        cmdSave.TabIndex = 17
        cmdSave.Text = "&Save"
        cmdSave.UseVisualStyleBackColor = True
        ' 
        ' cmdAbort
        ' 
        cmdAbort.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        cmdAbort.BackColor = System.Drawing.SystemColors.Control
        cmdAbort.Cursor = System.Windows.Forms.Cursors.Default
        cmdAbort.Font = New System.Drawing.Font("Segoe UI", 12F)
        cmdAbort.ForeColor = System.Drawing.SystemColors.ControlText
        cmdAbort.Location = New System.Drawing.Point(10, 534)
        cmdAbort.Name = "cmdAbort"
        cmdAbort.RightToLeft = System.Windows.Forms.RightToLeft.No
        cmdAbort.Size = New System.Drawing.Size(81, 37)
        cmdAbort.TabIndex = 16
        cmdAbort.Text = "&Cancel"
        cmdAbort.UseVisualStyleBackColor = True
        ' 
        ' Frame1
        ' 
        Frame1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Frame1.BackColor = System.Drawing.SystemColors.Control
        Frame1.Controls.Add(tabSettings)
        Frame1.Controls.Add(txtDesc)
        Frame1.Font = New System.Drawing.Font("Segoe UI", 12F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CByte(0))
        Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Frame1.Location = New System.Drawing.Point(10, 158)
        Frame1.Name = "Frame1"
        Frame1.Padding = New System.Windows.Forms.Padding(0)
        Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Frame1.Size = New System.Drawing.Size(706, 368)
        Frame1.TabIndex = 23
        Frame1.TabStop = False
        ' 
        ' tabSettings
        ' 
        tabSettings.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        tabSettings.Controls.Add(TabBasic)
        tabSettings.Controls.Add(TabAdvanced)
        tabSettings.Controls.Add(tabSharing)
        tabSettings.Font = New System.Drawing.Font("Segoe UI", 12F)
        tabSettings.ItemSize = New System.Drawing.Size(112, 24)
        tabSettings.Location = New System.Drawing.Point(6, 176)
        tabSettings.Name = "tabSettings"
        tabSettings.SelectedIndex = 0
        tabSettings.Size = New System.Drawing.Size(695, 185)
        tabSettings.TabIndex = 58
        ' 
        ' TabBasic
        ' 
        TabBasic.Controls.Add(optShowOnce)
        TabBasic.Controls.Add(txtLastsDays)
        TabBasic.Controls.Add(txtTime)
        TabBasic.Controls.Add(Label14)
        TabBasic.Controls.Add(Label5)
        TabBasic.Controls.Add(Label4)
        TabBasic.Controls.Add(txtMinutesWarning)
        TabBasic.Controls.Add(lblEventTime)
        TabBasic.Controls.Add(chkTimed)
        TabBasic.Controls.Add(lblMinWarning)
        TabBasic.Controls.Add(optRepeat)
        TabBasic.Controls.Add(lblAlarmAdvice)
        TabBasic.Controls.Add(txtDaysWarning)
        TabBasic.Location = New System.Drawing.Point(4, 28)
        TabBasic.Name = "TabBasic"
        TabBasic.Padding = New System.Windows.Forms.Padding(3)
        TabBasic.Size = New System.Drawing.Size(687, 153)
        TabBasic.TabIndex = 0
        TabBasic.Text = "Basic Settings"
        TabBasic.UseVisualStyleBackColor = True
        ' 
        ' optShowOnce
        ' 
        optShowOnce.BackColor = System.Drawing.Color.Transparent
        optShowOnce.Cursor = System.Windows.Forms.Cursors.Default
        optShowOnce.Font = New System.Drawing.Font("Segoe UI", 12F)
        optShowOnce.ForeColor = System.Drawing.SystemColors.ControlText
        optShowOnce.Location = New System.Drawing.Point(6, 9)
        optShowOnce.Name = "optShowOnce"
        optShowOnce.RightToLeft = System.Windows.Forms.RightToLeft.No
        optShowOnce.Size = New System.Drawing.Size(109, 35)
        optShowOnce.TabIndex = 13
        optShowOnce.TabStop = True
        optShowOnce.Text = "Show Once"
        optShowOnce.UseVisualStyleBackColor = False
        ' 
        ' txtLastsDays
        ' 
        txtLastsDays.AcceptsReturn = True
        txtLastsDays.BackColor = System.Drawing.SystemColors.Window
        txtLastsDays.Cursor = System.Windows.Forms.Cursors.IBeam
        txtLastsDays.Font = New System.Drawing.Font("Segoe UI", 12F)
        txtLastsDays.ForeColor = System.Drawing.SystemColors.WindowText
        txtLastsDays.Location = New System.Drawing.Point(115, 84)
        txtLastsDays.MaxLength = 5
        txtLastsDays.Name = "txtLastsDays"
        txtLastsDays.RightToLeft = System.Windows.Forms.RightToLeft.No
        txtLastsDays.Size = New System.Drawing.Size(61, 29)
        txtLastsDays.TabIndex = 46
        txtLastsDays.Text = "1"
        txtLastsDays.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        ' 
        ' Label14
        ' 
        Label14.BackColor = System.Drawing.Color.Transparent
        Label14.Cursor = System.Windows.Forms.Cursors.Default
        Label14.Font = New System.Drawing.Font("Segoe UI", 12F)
        Label14.ForeColor = System.Drawing.SystemColors.WindowText
        Label14.Location = New System.Drawing.Point(32, 87)
        Label14.Name = "Label14"
        Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Label14.Size = New System.Drawing.Size(77, 32)
        Label14.TabIndex = 24
        Label14.Text = "Lasts for:"
        Label14.TextAlign = System.Drawing.ContentAlignment.TopRight
        ' 
        ' Label5
        ' 
        Label5.BackColor = System.Drawing.Color.Transparent
        Label5.Cursor = System.Windows.Forms.Cursors.Default
        Label5.Font = New System.Drawing.Font("Segoe UI", 12F)
        Label5.ForeColor = System.Drawing.SystemColors.WindowText
        Label5.Location = New System.Drawing.Point(182, 87)
        Label5.Name = "Label5"
        Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Label5.Size = New System.Drawing.Size(60, 32)
        Label5.TabIndex = 24
        Label5.Text = "day(s)"
        ' 
        ' Label4
        ' 
        Label4.BackColor = System.Drawing.Color.Transparent
        Label4.Cursor = System.Windows.Forms.Cursors.Default
        Label4.Font = New System.Drawing.Font("Segoe UI", 12F)
        Label4.ForeColor = System.Drawing.SystemColors.WindowText
        Label4.Location = New System.Drawing.Point(368, 12)
        Label4.Name = "Label4"
        Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Label4.Size = New System.Drawing.Size(113, 32)
        Label4.TabIndex = 24
        Label4.Text = "Days warning"
        ' 
        ' lblEventTime
        ' 
        lblEventTime.BackColor = System.Drawing.Color.Transparent
        lblEventTime.Cursor = System.Windows.Forms.Cursors.Default
        lblEventTime.Font = New System.Drawing.Font("Segoe UI", 12F)
        lblEventTime.ForeColor = System.Drawing.SystemColors.WindowText
        lblEventTime.Location = New System.Drawing.Point(13, 46)
        lblEventTime.Name = "lblEventTime"
        lblEventTime.RightToLeft = System.Windows.Forms.RightToLeft.No
        lblEventTime.Size = New System.Drawing.Size(96, 29)
        lblEventTime.TabIndex = 30
        lblEventTime.Text = "Event Time:"
        lblEventTime.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        ' 
        ' chkTimed
        ' 
        chkTimed.BackColor = System.Drawing.Color.Transparent
        chkTimed.Cursor = System.Windows.Forms.Cursors.Default
        chkTimed.Font = New System.Drawing.Font("Segoe UI", 12F)
        chkTimed.ForeColor = System.Drawing.SystemColors.ControlText
        chkTimed.Location = New System.Drawing.Point(211, 46)
        chkTimed.Name = "chkTimed"
        chkTimed.RightToLeft = System.Windows.Forms.RightToLeft.No
        chkTimed.Size = New System.Drawing.Size(76, 33)
        chkTimed.TabIndex = 47
        chkTimed.Text = "Alarm:"
        chkTimed.UseVisualStyleBackColor = False
        ' 
        ' lblMinWarning
        ' 
        lblMinWarning.BackColor = System.Drawing.Color.Transparent
        lblMinWarning.Cursor = System.Windows.Forms.Cursors.Default
        lblMinWarning.Font = New System.Drawing.Font("Segoe UI", 12F)
        lblMinWarning.ForeColor = System.Drawing.SystemColors.WindowText
        lblMinWarning.Location = New System.Drawing.Point(368, 45)
        lblMinWarning.Name = "lblMinWarning"
        lblMinWarning.RightToLeft = System.Windows.Forms.RightToLeft.No
        lblMinWarning.Size = New System.Drawing.Size(124, 33)
        lblMinWarning.TabIndex = 29
        lblMinWarning.Text = "Minutes warning"
        lblMinWarning.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        ' 
        ' optRepeat
        ' 
        optRepeat.BackColor = System.Drawing.Color.Transparent
        optRepeat.Checked = True
        optRepeat.Cursor = System.Windows.Forms.Cursors.Default
        optRepeat.Font = New System.Drawing.Font("Segoe UI", 12F)
        optRepeat.ForeColor = System.Drawing.SystemColors.ControlText
        optRepeat.Location = New System.Drawing.Point(141, 10)
        optRepeat.Name = "optRepeat"
        optRepeat.RightToLeft = System.Windows.Forms.RightToLeft.No
        optRepeat.Size = New System.Drawing.Size(136, 32)
        optRepeat.TabIndex = 14
        optRepeat.TabStop = True
        optRepeat.Text = "Repeat Forever"
        optRepeat.UseVisualStyleBackColor = False
        ' 
        ' lblAlarmAdvice
        ' 
        lblAlarmAdvice.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        lblAlarmAdvice.BackColor = System.Drawing.Color.Transparent
        lblAlarmAdvice.Cursor = System.Windows.Forms.Cursors.Default
        lblAlarmAdvice.Font = New System.Drawing.Font("Segoe UI", 12F)
        lblAlarmAdvice.ForeColor = System.Drawing.SystemColors.Highlight
        lblAlarmAdvice.Location = New System.Drawing.Point(13, 121)
        lblAlarmAdvice.Name = "lblAlarmAdvice"
        lblAlarmAdvice.RightToLeft = System.Windows.Forms.RightToLeft.No
        lblAlarmAdvice.Size = New System.Drawing.Size(665, 29)
        lblAlarmAdvice.TabIndex = 57
        lblAlarmAdvice.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        ' 
        ' txtDaysWarning
        ' 
        txtDaysWarning.AcceptsReturn = True
        txtDaysWarning.BackColor = System.Drawing.SystemColors.Window
        txtDaysWarning.Cursor = System.Windows.Forms.Cursors.IBeam
        txtDaysWarning.Font = New System.Drawing.Font("Segoe UI", 12F)
        txtDaysWarning.ForeColor = System.Drawing.SystemColors.WindowText
        txtDaysWarning.Location = New System.Drawing.Point(310, 9)
        txtDaysWarning.MaxLength = 2
        txtDaysWarning.Name = "txtDaysWarning"
        txtDaysWarning.RightToLeft = System.Windows.Forms.RightToLeft.No
        txtDaysWarning.Size = New System.Drawing.Size(43, 29)
        txtDaysWarning.TabIndex = 15
        txtDaysWarning.Text = "3"
        txtDaysWarning.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        ' 
        ' TabAdvanced
        ' 
        TabAdvanced.Controls.Add(chkRunFile)
        TabAdvanced.Controls.Add(chkMakeNoise)
        TabAdvanced.Controls.Add(lblExecFile)
        TabAdvanced.Controls.Add(cmdPickWav)
        TabAdvanced.Controls.Add(lblWavFile)
        TabAdvanced.Controls.Add(txtEmailAlert)
        TabAdvanced.Controls.Add(cmdPickFile)
        TabAdvanced.Controls.Add(chkEmailTo)
        TabAdvanced.Location = New System.Drawing.Point(4, 26)
        TabAdvanced.Name = "TabAdvanced"
        TabAdvanced.Padding = New System.Windows.Forms.Padding(3)
        TabAdvanced.Size = New System.Drawing.Size(687, 155)
        TabAdvanced.TabIndex = 1
        TabAdvanced.Text = "Advanced Settings"
        TabAdvanced.UseVisualStyleBackColor = True
        ' 
        ' chkRunFile
        ' 
        chkRunFile.BackColor = System.Drawing.Color.Transparent
        chkRunFile.Cursor = System.Windows.Forms.Cursors.Default
        chkRunFile.Font = New System.Drawing.Font("Segoe UI", 12F)
        chkRunFile.ForeColor = System.Drawing.SystemColors.ControlText
        chkRunFile.Location = New System.Drawing.Point(6, 48)
        chkRunFile.Name = "chkRunFile"
        chkRunFile.RightToLeft = System.Windows.Forms.RightToLeft.No
        chkRunFile.Size = New System.Drawing.Size(88, 24)
        chkRunFile.TabIndex = 51
        chkRunFile.Text = "Run File:"
        chkRunFile.UseVisualStyleBackColor = False
        ' 
        ' chkMakeNoise
        ' 
        chkMakeNoise.BackColor = System.Drawing.Color.Transparent
        chkMakeNoise.Cursor = System.Windows.Forms.Cursors.Default
        chkMakeNoise.Font = New System.Drawing.Font("Segoe UI", 12F)
        chkMakeNoise.ForeColor = System.Drawing.SystemColors.ControlText
        chkMakeNoise.Location = New System.Drawing.Point(6, 78)
        chkMakeNoise.Name = "chkMakeNoise"
        chkMakeNoise.RightToLeft = System.Windows.Forms.RightToLeft.No
        chkMakeNoise.Size = New System.Drawing.Size(130, 31)
        chkMakeNoise.TabIndex = 56
        chkMakeNoise.Text = "Custom Sound:"
        chkMakeNoise.UseVisualStyleBackColor = False
        ' 
        ' lblExecFile
        ' 
        lblExecFile.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        lblExecFile.BackColor = System.Drawing.Color.Transparent
        lblExecFile.Cursor = System.Windows.Forms.Cursors.Default
        lblExecFile.Font = New System.Drawing.Font("Segoe UI", 12F)
        lblExecFile.ForeColor = System.Drawing.SystemColors.ControlText
        lblExecFile.Location = New System.Drawing.Point(115, 49)
        lblExecFile.Name = "lblExecFile"
        lblExecFile.RightToLeft = System.Windows.Forms.RightToLeft.No
        lblExecFile.Size = New System.Drawing.Size(514, 23)
        lblExecFile.TabIndex = 48
        lblExecFile.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        ' 
        ' cmdPickWav
        ' 
        cmdPickWav.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        cmdPickWav.BackColor = System.Drawing.SystemColors.Control
        cmdPickWav.Cursor = System.Windows.Forms.Cursors.Default
        cmdPickWav.Font = New System.Drawing.Font("Segoe UI", 12F)
        cmdPickWav.ForeColor = System.Drawing.SystemColors.ControlText
        cmdPickWav.Location = New System.Drawing.Point(635, 82)
        cmdPickWav.Name = "cmdPickWav"
        cmdPickWav.RightToLeft = System.Windows.Forms.RightToLeft.No
        cmdPickWav.Size = New System.Drawing.Size(43, 26)
        cmdPickWav.TabIndex = 54
        cmdPickWav.Text = ". . ."
        cmdPickWav.UseVisualStyleBackColor = True
        ' 
        ' lblWavFile
        ' 
        lblWavFile.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        lblWavFile.BackColor = System.Drawing.Color.Transparent
        lblWavFile.Cursor = System.Windows.Forms.Cursors.Default
        lblWavFile.Font = New System.Drawing.Font("Segoe UI", 12F)
        lblWavFile.ForeColor = System.Drawing.SystemColors.ControlText
        lblWavFile.Location = New System.Drawing.Point(142, 83)
        lblWavFile.Name = "lblWavFile"
        lblWavFile.RightToLeft = System.Windows.Forms.RightToLeft.No
        lblWavFile.Size = New System.Drawing.Size(487, 24)
        lblWavFile.TabIndex = 55
        lblWavFile.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        ' 
        ' cmdPickFile
        ' 
        cmdPickFile.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        cmdPickFile.BackColor = System.Drawing.SystemColors.Control
        cmdPickFile.Cursor = System.Windows.Forms.Cursors.Default
        cmdPickFile.Font = New System.Drawing.Font("Segoe UI", 12F)
        cmdPickFile.ForeColor = System.Drawing.SystemColors.ControlText
        cmdPickFile.Location = New System.Drawing.Point(635, 48)
        cmdPickFile.Name = "cmdPickFile"
        cmdPickFile.RightToLeft = System.Windows.Forms.RightToLeft.No
        cmdPickFile.Size = New System.Drawing.Size(43, 26)
        cmdPickFile.TabIndex = 50
        cmdPickFile.Text = ". . ."
        cmdPickFile.UseVisualStyleBackColor = True
        ' 
        ' tabSharing
        ' 
        tabSharing.Controls.Add(lblSharingDisabled)
        tabSharing.Controls.Add(chkSpecificShare)
        tabSharing.Controls.Add(lstUsers)
        tabSharing.Controls.Add(chkShared)
        tabSharing.Location = New System.Drawing.Point(4, 26)
        tabSharing.Name = "tabSharing"
        tabSharing.Padding = New System.Windows.Forms.Padding(3)
        tabSharing.Size = New System.Drawing.Size(687, 155)
        tabSharing.TabIndex = 2
        tabSharing.Text = "Sharing"
        tabSharing.UseVisualStyleBackColor = True
        ' 
        ' lblSharingDisabled
        ' 
        lblSharingDisabled.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        lblSharingDisabled.Font = New System.Drawing.Font("Segoe UI", 12F)
        lblSharingDisabled.Location = New System.Drawing.Point(31, 46)
        lblSharingDisabled.Name = "lblSharingDisabled"
        lblSharingDisabled.Size = New System.Drawing.Size(629, 39)
        lblSharingDisabled.TabIndex = 71
        lblSharingDisabled.Text = "To use this feature, enable sharing in the RMP options"
        lblSharingDisabled.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        lblSharingDisabled.Visible = False
        ' 
        ' chkSpecificShare
        ' 
        chkSpecificShare.BackColor = System.Drawing.Color.Transparent
        chkSpecificShare.Cursor = System.Windows.Forms.Cursors.Default
        chkSpecificShare.Font = New System.Drawing.Font("Segoe UI", 12F)
        chkSpecificShare.ForeColor = System.Drawing.SystemColors.ControlText
        chkSpecificShare.Location = New System.Drawing.Point(6, 46)
        chkSpecificShare.Name = "chkSpecificShare"
        chkSpecificShare.RightToLeft = System.Windows.Forms.RightToLeft.No
        chkSpecificShare.Size = New System.Drawing.Size(123, 39)
        chkSpecificShare.TabIndex = 70
        chkSpecificShare.Text = "Specific Users"
        chkSpecificShare.UseVisualStyleBackColor = False
        chkSpecificShare.Visible = False
        ' 
        ' chkShared
        ' 
        chkShared.BackColor = System.Drawing.Color.Transparent
        chkShared.Cursor = System.Windows.Forms.Cursors.Default
        chkShared.Font = New System.Drawing.Font("Segoe UI", 12F)
        chkShared.ForeColor = System.Drawing.SystemColors.ControlText
        chkShared.Location = New System.Drawing.Point(6, 7)
        chkShared.Name = "chkShared"
        chkShared.RightToLeft = System.Windows.Forms.RightToLeft.No
        chkShared.Size = New System.Drawing.Size(123, 36)
        chkShared.TabIndex = 68
        chkShared.Text = "Shared Event"
        chkShared.UseVisualStyleBackColor = False
        ' 
        ' txtDesc
        ' 
        txtDesc.AcceptsReturn = True
        txtDesc.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        txtDesc.BackColor = System.Drawing.SystemColors.Window
        txtDesc.Cursor = System.Windows.Forms.Cursors.IBeam
        txtDesc.Font = New System.Drawing.Font("Segoe UI", 12F)
        txtDesc.ForeColor = System.Drawing.SystemColors.WindowText
        txtDesc.Location = New System.Drawing.Point(10, 22)
        txtDesc.MaxLength = 0
        txtDesc.Multiline = True
        txtDesc.Name = "txtDesc"
        txtDesc.RightToLeft = System.Windows.Forms.RightToLeft.No
        txtDesc.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        txtDesc.Size = New System.Drawing.Size(688, 147)
        txtDesc.TabIndex = 12
        ' 
        ' txtMonthlyPeriod
        ' 
        txtMonthlyPeriod.AcceptsReturn = True
        txtMonthlyPeriod.Anchor = System.Windows.Forms.AnchorStyles.Top
        txtMonthlyPeriod.BackColor = System.Drawing.SystemColors.Window
        txtMonthlyPeriod.Cursor = System.Windows.Forms.Cursors.IBeam
        txtMonthlyPeriod.Font = New System.Drawing.Font("Segoe UI", 12F)
        txtMonthlyPeriod.ForeColor = System.Drawing.SystemColors.WindowText
        txtMonthlyPeriod.Location = New System.Drawing.Point(278, 69)
        txtMonthlyPeriod.MaxLength = 0
        txtMonthlyPeriod.Name = "txtMonthlyPeriod"
        txtMonthlyPeriod.RightToLeft = System.Windows.Forms.RightToLeft.No
        txtMonthlyPeriod.Size = New System.Drawing.Size(41, 29)
        txtMonthlyPeriod.TabIndex = 32
        txtMonthlyPeriod.Text = "2"
        txtMonthlyPeriod.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        ' 
        ' lblMonthlyStartDate
        ' 
        lblMonthlyStartDate.Anchor = System.Windows.Forms.AnchorStyles.Top
        lblMonthlyStartDate.BackColor = System.Drawing.SystemColors.Window
        lblMonthlyStartDate.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        lblMonthlyStartDate.Cursor = System.Windows.Forms.Cursors.Default
        lblMonthlyStartDate.Font = New System.Drawing.Font("Segoe UI", 12F)
        lblMonthlyStartDate.ForeColor = System.Drawing.SystemColors.ControlText
        lblMonthlyStartDate.Location = New System.Drawing.Point(437, 69)
        lblMonthlyStartDate.Name = "lblMonthlyStartDate"
        lblMonthlyStartDate.RightToLeft = System.Windows.Forms.RightToLeft.No
        lblMonthlyStartDate.Size = New System.Drawing.Size(101, 26)
        lblMonthlyStartDate.TabIndex = 44
        lblMonthlyStartDate.Text = "dd/MM/yyyy"
        lblMonthlyStartDate.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        ' 
        ' Label12
        ' 
        Label12.Anchor = System.Windows.Forms.AnchorStyles.Top
        Label12.BackColor = System.Drawing.Color.Transparent
        Label12.Cursor = System.Windows.Forms.Cursors.Default
        Label12.Font = New System.Drawing.Font("Segoe UI", 12F)
        Label12.ForeColor = System.Drawing.SystemColors.WindowText
        Label12.Location = New System.Drawing.Point(166, 70)
        Label12.Name = "Label12"
        Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Label12.Size = New System.Drawing.Size(106, 24)
        Label12.TabIndex = 35
        Label12.Text = "Repeat every "
        Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        ' 
        ' Label10
        ' 
        Label10.Anchor = System.Windows.Forms.AnchorStyles.Top
        Label10.BackColor = System.Drawing.Color.Transparent
        Label10.Cursor = System.Windows.Forms.Cursors.Default
        Label10.Font = New System.Drawing.Font("Segoe UI", 12F)
        Label10.ForeColor = System.Drawing.SystemColors.WindowText
        Label10.Location = New System.Drawing.Point(319, 70)
        Label10.Name = "Label10"
        Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Label10.Size = New System.Drawing.Size(112, 24)
        Label10.TabIndex = 33
        Label10.Text = "months from"
        Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        ' 
        ' Label11
        ' 
        Label11.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Label11.BackColor = System.Drawing.Color.Transparent
        Label11.Cursor = System.Windows.Forms.Cursors.Default
        Label11.Font = New System.Drawing.Font("Segoe UI", 12F)
        Label11.ForeColor = System.Drawing.SystemColors.WindowText
        Label11.Location = New System.Drawing.Point(8, 17)
        Label11.Name = "Label11"
        Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Label11.Size = New System.Drawing.Size(689, 33)
        Label11.TabIndex = 34
        Label11.Text = "Event that repeats every x months from a starting date. "
        Label11.TextAlign = System.Drawing.ContentAlignment.TopCenter
        ' 
        ' lstMonths
        ' 
        lstMonths.Anchor = System.Windows.Forms.AnchorStyles.Top
        lstMonths.BackColor = System.Drawing.SystemColors.Window
        lstMonths.Cursor = System.Windows.Forms.Cursors.Default
        lstMonths.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        lstMonths.Font = New System.Drawing.Font("Segoe UI", 12F)
        lstMonths.ForeColor = System.Drawing.SystemColors.WindowText
        lstMonths.Location = New System.Drawing.Point(434, 66)
        lstMonths.Name = "lstMonths"
        lstMonths.RightToLeft = System.Windows.Forms.RightToLeft.No
        lstMonths.Size = New System.Drawing.Size(133, 29)
        lstMonths.TabIndex = 45
        ' 
        ' lstDayName
        ' 
        lstDayName.Anchor = System.Windows.Forms.AnchorStyles.Top
        lstDayName.BackColor = System.Drawing.SystemColors.Window
        lstDayName.Cursor = System.Windows.Forms.Cursors.Default
        lstDayName.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        lstDayName.Font = New System.Drawing.Font("Segoe UI", 12F)
        lstDayName.ForeColor = System.Drawing.SystemColors.WindowText
        lstDayName.Location = New System.Drawing.Point(263, 66)
        lstDayName.Name = "lstDayName"
        lstDayName.RightToLeft = System.Windows.Forms.RightToLeft.No
        lstDayName.Size = New System.Drawing.Size(116, 29)
        lstDayName.TabIndex = 4
        ' 
        ' lstDayNumber
        ' 
        lstDayNumber.Anchor = System.Windows.Forms.AnchorStyles.Top
        lstDayNumber.BackColor = System.Drawing.SystemColors.Window
        lstDayNumber.Cursor = System.Windows.Forms.Cursors.Default
        lstDayNumber.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        lstDayNumber.Font = New System.Drawing.Font("Segoe UI", 12F)
        lstDayNumber.ForeColor = System.Drawing.SystemColors.WindowText
        lstDayNumber.Location = New System.Drawing.Point(165, 66)
        lstDayNumber.Name = "lstDayNumber"
        lstDayNumber.RightToLeft = System.Windows.Forms.RightToLeft.No
        lstDayNumber.Size = New System.Drawing.Size(85, 29)
        lstDayNumber.TabIndex = 3
        ' 
        ' Label3
        ' 
        Label3.Anchor = System.Windows.Forms.AnchorStyles.Top
        Label3.BackColor = System.Drawing.Color.Transparent
        Label3.Cursor = System.Windows.Forms.Cursors.Default
        Label3.Font = New System.Drawing.Font("Segoe UI", 12F)
        Label3.ForeColor = System.Drawing.SystemColors.WindowText
        Label3.Location = New System.Drawing.Point(115, 69)
        Label3.Name = "Label3"
        Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Label3.Size = New System.Drawing.Size(44, 24)
        Label3.TabIndex = 27
        Label3.Text = "The"
        Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        ' 
        ' Label2
        ' 
        Label2.Anchor = System.Windows.Forms.AnchorStyles.Top
        Label2.BackColor = System.Drawing.Color.Transparent
        Label2.Cursor = System.Windows.Forms.Cursors.Default
        Label2.Font = New System.Drawing.Font("Segoe UI", 12F)
        Label2.ForeColor = System.Drawing.SystemColors.WindowText
        Label2.Location = New System.Drawing.Point(390, 69)
        Label2.Name = "Label2"
        Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Label2.Size = New System.Drawing.Size(38, 28)
        Label2.TabIndex = 28
        Label2.Text = "in"
        Label2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        ' 
        ' Label1
        ' 
        Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Label1.BackColor = System.Drawing.Color.Transparent
        Label1.Cursor = System.Windows.Forms.Cursors.Default
        Label1.Font = New System.Drawing.Font("Segoe UI", 12F)
        Label1.ForeColor = System.Drawing.SystemColors.WindowText
        Label1.Location = New System.Drawing.Point(19, 12)
        Label1.Name = "Label1"
        Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Label1.Size = New System.Drawing.Size(682, 50)
        Label1.TabIndex = 26
        Label1.Text = "Use for 2nd Thursday/Last Sunday in month type events.  Pick the day number then the day name."
        ' 
        ' _chkDay_2
        ' 
        _chkDay_2.AutoSize = True
        _chkDay_2.BackColor = System.Drawing.Color.Transparent
        _chkDay_2.Cursor = System.Windows.Forms.Cursors.Default
        _chkDay_2.Dock = System.Windows.Forms.DockStyle.Fill
        _chkDay_2.Font = New System.Drawing.Font("Segoe UI", 12F)
        _chkDay_2.ForeColor = System.Drawing.SystemColors.ControlText
        _chkDay_2.Location = New System.Drawing.Point(3, 37)
        _chkDay_2.Name = "_chkDay_2"
        _chkDay_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        _chkDay_2.Size = New System.Drawing.Size(163, 29)
        _chkDay_2.TabIndex = 6
        _chkDay_2.Text = "Tuesday"
        _chkDay_2.UseVisualStyleBackColor = False
        ' 
        ' _chkDay_4
        ' 
        _chkDay_4.AutoSize = True
        _chkDay_4.BackColor = System.Drawing.Color.Transparent
        _chkDay_4.Cursor = System.Windows.Forms.Cursors.Default
        _chkDay_4.Dock = System.Windows.Forms.DockStyle.Fill
        _chkDay_4.Font = New System.Drawing.Font("Segoe UI", 12F)
        _chkDay_4.ForeColor = System.Drawing.SystemColors.ControlText
        _chkDay_4.Location = New System.Drawing.Point(172, 37)
        _chkDay_4.Name = "_chkDay_4"
        _chkDay_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        _chkDay_4.Size = New System.Drawing.Size(163, 29)
        _chkDay_4.TabIndex = 8
        _chkDay_4.Text = "Thursday"
        _chkDay_4.UseVisualStyleBackColor = False
        ' 
        ' _chkDay_5
        ' 
        _chkDay_5.AutoSize = True
        _chkDay_5.BackColor = System.Drawing.Color.Transparent
        _chkDay_5.Cursor = System.Windows.Forms.Cursors.Default
        _chkDay_5.Dock = System.Windows.Forms.DockStyle.Fill
        _chkDay_5.Font = New System.Drawing.Font("Segoe UI", 12F)
        _chkDay_5.ForeColor = System.Drawing.SystemColors.ControlText
        _chkDay_5.Location = New System.Drawing.Point(341, 3)
        _chkDay_5.Name = "_chkDay_5"
        _chkDay_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        _chkDay_5.Size = New System.Drawing.Size(163, 28)
        _chkDay_5.TabIndex = 9
        _chkDay_5.Text = "Friday"
        _chkDay_5.UseVisualStyleBackColor = False
        ' 
        ' _chkDay_6
        ' 
        _chkDay_6.AutoSize = True
        _chkDay_6.BackColor = System.Drawing.Color.Transparent
        _chkDay_6.Cursor = System.Windows.Forms.Cursors.Default
        _chkDay_6.Dock = System.Windows.Forms.DockStyle.Fill
        _chkDay_6.Font = New System.Drawing.Font("Segoe UI", 12F)
        _chkDay_6.ForeColor = System.Drawing.SystemColors.ControlText
        _chkDay_6.Location = New System.Drawing.Point(510, 3)
        _chkDay_6.Name = "_chkDay_6"
        _chkDay_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        _chkDay_6.Size = New System.Drawing.Size(164, 28)
        _chkDay_6.TabIndex = 10
        _chkDay_6.Text = "Saturday"
        _chkDay_6.UseVisualStyleBackColor = False
        ' 
        ' _chkDay_7
        ' 
        _chkDay_7.AutoSize = True
        _chkDay_7.BackColor = System.Drawing.Color.Transparent
        _chkDay_7.Cursor = System.Windows.Forms.Cursors.Default
        _chkDay_7.Dock = System.Windows.Forms.DockStyle.Fill
        _chkDay_7.Font = New System.Drawing.Font("Segoe UI", 12F)
        _chkDay_7.ForeColor = System.Drawing.SystemColors.ControlText
        _chkDay_7.Location = New System.Drawing.Point(510, 37)
        _chkDay_7.Name = "_chkDay_7"
        _chkDay_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        _chkDay_7.Size = New System.Drawing.Size(164, 29)
        _chkDay_7.TabIndex = 11
        _chkDay_7.Text = "Sunday"
        _chkDay_7.UseVisualStyleBackColor = False
        ' 
        ' lbl_dailyhelp
        ' 
        lbl_dailyhelp.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        lbl_dailyhelp.BackColor = System.Drawing.Color.Transparent
        lbl_dailyhelp.Cursor = System.Windows.Forms.Cursors.Default
        lbl_dailyhelp.Font = New System.Drawing.Font("Segoe UI", 12F)
        lbl_dailyhelp.ForeColor = System.Drawing.SystemColors.WindowText
        lbl_dailyhelp.Location = New System.Drawing.Point(12, 10)
        lbl_dailyhelp.Name = "lbl_dailyhelp"
        lbl_dailyhelp.RightToLeft = System.Windows.Forms.RightToLeft.No
        lbl_dailyhelp.Size = New System.Drawing.Size(685, 24)
        lbl_dailyhelp.TabIndex = 21
        lbl_dailyhelp.Text = "Select the days of the week you want the event to occur on."
        lbl_dailyhelp.TextAlign = System.Drawing.ContentAlignment.TopCenter
        ' 
        ' txtDayOfMonth
        ' 
        txtDayOfMonth.AcceptsReturn = True
        txtDayOfMonth.BackColor = System.Drawing.SystemColors.Window
        txtDayOfMonth.Cursor = System.Windows.Forms.Cursors.IBeam
        txtDayOfMonth.Dock = System.Windows.Forms.DockStyle.Fill
        txtDayOfMonth.Font = New System.Drawing.Font("Segoe UI", 12F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CByte(0))
        txtDayOfMonth.ForeColor = System.Drawing.SystemColors.WindowText
        txtDayOfMonth.Location = New System.Drawing.Point(49, 3)
        txtDayOfMonth.MaxLength = 0
        txtDayOfMonth.Name = "txtDayOfMonth"
        txtDayOfMonth.RightToLeft = System.Windows.Forms.RightToLeft.No
        txtDayOfMonth.Size = New System.Drawing.Size(54, 29)
        txtDayOfMonth.TabIndex = 1
        ' 
        ' lstMonthNames
        ' 
        lstMonthNames.BackColor = System.Drawing.SystemColors.Window
        lstMonthNames.Cursor = System.Windows.Forms.Cursors.Default
        lstMonthNames.Dock = System.Windows.Forms.DockStyle.Fill
        lstMonthNames.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        lstMonthNames.Font = New System.Drawing.Font("Segoe UI", 12F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CByte(0))
        lstMonthNames.ForeColor = System.Drawing.SystemColors.WindowText
        lstMonthNames.Location = New System.Drawing.Point(174, 3)
        lstMonthNames.MaximumSize = New System.Drawing.Size(170, 0)
        lstMonthNames.Name = "lstMonthNames"
        lstMonthNames.RightToLeft = System.Windows.Forms.RightToLeft.No
        lstMonthNames.Size = New System.Drawing.Size(170, 29)
        lstMonthNames.TabIndex = 2
        ' 
        ' Label6
        ' 
        Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Label6.BackColor = System.Drawing.Color.Transparent
        Label6.Cursor = System.Windows.Forms.Cursors.Default
        Label6.Font = New System.Drawing.Font("Segoe UI", 12F)
        Label6.ForeColor = System.Drawing.SystemColors.WindowText
        Label6.Location = New System.Drawing.Point(17, 14)
        Label6.Name = "Label6"
        Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Label6.Size = New System.Drawing.Size(680, 59)
        Label6.TabIndex = 25
        Label6.Text = "Choose day then month.  A day after the end of a month (e.g. 31) equals the last day in that month."
        ' 
        ' lbl_normaldaylabel
        ' 
        lbl_normaldaylabel.AutoSize = True
        lbl_normaldaylabel.BackColor = System.Drawing.Color.Transparent
        lbl_normaldaylabel.Cursor = System.Windows.Forms.Cursors.Default
        lbl_normaldaylabel.Dock = System.Windows.Forms.DockStyle.Fill
        lbl_normaldaylabel.Font = New System.Drawing.Font("Segoe UI", 12F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CByte(0))
        lbl_normaldaylabel.ForeColor = System.Drawing.SystemColors.WindowText
        lbl_normaldaylabel.Location = New System.Drawing.Point(3, 0)
        lbl_normaldaylabel.Name = "lbl_normaldaylabel"
        lbl_normaldaylabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        lbl_normaldaylabel.Size = New System.Drawing.Size(40, 42)
        lbl_normaldaylabel.TabIndex = 18
        lbl_normaldaylabel.Text = "Day:"
        lbl_normaldaylabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        ' 
        ' lbl_monthlabel
        ' 
        lbl_monthlabel.AutoSize = True
        lbl_monthlabel.BackColor = System.Drawing.Color.Transparent
        lbl_monthlabel.Cursor = System.Windows.Forms.Cursors.Default
        lbl_monthlabel.Dock = System.Windows.Forms.DockStyle.Fill
        lbl_monthlabel.Font = New System.Drawing.Font("Segoe UI", 12F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CByte(0))
        lbl_monthlabel.ForeColor = System.Drawing.SystemColors.WindowText
        lbl_monthlabel.Location = New System.Drawing.Point(109, 0)
        lbl_monthlabel.Name = "lbl_monthlabel"
        lbl_monthlabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        lbl_monthlabel.Size = New System.Drawing.Size(59, 42)
        lbl_monthlabel.TabIndex = 20
        lbl_monthlabel.Text = "Month:"
        lbl_monthlabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        ' 
        ' txtWeeklyPeriod
        ' 
        txtWeeklyPeriod.AcceptsReturn = True
        txtWeeklyPeriod.Anchor = System.Windows.Forms.AnchorStyles.Top
        txtWeeklyPeriod.BackColor = System.Drawing.SystemColors.Window
        txtWeeklyPeriod.Cursor = System.Windows.Forms.Cursors.IBeam
        txtWeeklyPeriod.Font = New System.Drawing.Font("Segoe UI", 12F)
        txtWeeklyPeriod.ForeColor = System.Drawing.SystemColors.WindowText
        txtWeeklyPeriod.Location = New System.Drawing.Point(282, 69)
        txtWeeklyPeriod.MaxLength = 0
        txtWeeklyPeriod.Name = "txtWeeklyPeriod"
        txtWeeklyPeriod.RightToLeft = System.Windows.Forms.RightToLeft.No
        txtWeeklyPeriod.Size = New System.Drawing.Size(41, 29)
        txtWeeklyPeriod.TabIndex = 37
        txtWeeklyPeriod.Text = "2"
        txtWeeklyPeriod.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        ' 
        ' lblWeeklyStartDate
        ' 
        lblWeeklyStartDate.Anchor = System.Windows.Forms.AnchorStyles.Top
        lblWeeklyStartDate.BackColor = System.Drawing.SystemColors.Window
        lblWeeklyStartDate.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        lblWeeklyStartDate.Cursor = System.Windows.Forms.Cursors.Default
        lblWeeklyStartDate.Font = New System.Drawing.Font("Segoe UI", 12F)
        lblWeeklyStartDate.ForeColor = System.Drawing.SystemColors.ControlText
        lblWeeklyStartDate.Location = New System.Drawing.Point(435, 68)
        lblWeeklyStartDate.Name = "lblWeeklyStartDate"
        lblWeeklyStartDate.RightToLeft = System.Windows.Forms.RightToLeft.No
        lblWeeklyStartDate.Size = New System.Drawing.Size(101, 28)
        lblWeeklyStartDate.TabIndex = 43
        lblWeeklyStartDate.Text = "dd/MM/yyyy"
        lblWeeklyStartDate.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        ' 
        ' Label9
        ' 
        Label9.Anchor = System.Windows.Forms.AnchorStyles.Top
        Label9.BackColor = System.Drawing.Color.Transparent
        Label9.Cursor = System.Windows.Forms.Cursors.Default
        Label9.Font = New System.Drawing.Font("Segoe UI", 12F)
        Label9.ForeColor = System.Drawing.SystemColors.WindowText
        Label9.Location = New System.Drawing.Point(333, 70)
        Label9.Name = "Label9"
        Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Label9.Size = New System.Drawing.Size(96, 23)
        Label9.TabIndex = 40
        Label9.Text = "weeks from"
        Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        ' 
        ' Label8
        ' 
        Label8.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Label8.BackColor = System.Drawing.Color.Transparent
        Label8.Cursor = System.Windows.Forms.Cursors.Default
        Label8.Font = New System.Drawing.Font("Segoe UI", 12F)
        Label8.ForeColor = System.Drawing.SystemColors.WindowText
        Label8.Location = New System.Drawing.Point(10, 17)
        Label8.Name = "Label8"
        Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Label8.Size = New System.Drawing.Size(687, 28)
        Label8.TabIndex = 39
        Label8.Text = "Event that repeats every x weeks from a starting date. "
        Label8.TextAlign = System.Drawing.ContentAlignment.TopCenter
        ' 
        ' Label7
        ' 
        Label7.Anchor = System.Windows.Forms.AnchorStyles.Top
        Label7.BackColor = System.Drawing.Color.Transparent
        Label7.Cursor = System.Windows.Forms.Cursors.Default
        Label7.Font = New System.Drawing.Font("Segoe UI", 12F)
        Label7.ForeColor = System.Drawing.SystemColors.WindowText
        Label7.Location = New System.Drawing.Point(154, 67)
        Label7.Name = "Label7"
        Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Label7.Size = New System.Drawing.Size(122, 31)
        Label7.TabIndex = 38
        Label7.Text = "Repeat every "
        Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        ' 
        ' lblMinutes
        ' 
        lblMinutes.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        lblMinutes.BackColor = System.Drawing.SystemColors.Control
        lblMinutes.Cursor = System.Windows.Forms.Cursors.Default
        lblMinutes.Font = New System.Drawing.Font("Segoe UI", 12F)
        lblMinutes.ForeColor = System.Drawing.SystemColors.ControlText
        lblMinutes.Location = New System.Drawing.Point(496, 543)
        lblMinutes.Name = "lblMinutes"
        lblMinutes.RightToLeft = System.Windows.Forms.RightToLeft.No
        lblMinutes.Size = New System.Drawing.Size(84, 23)
        lblMinutes.TabIndex = 66
        lblMinutes.Text = "minutes"
        lblMinutes.Visible = False
        ' 
        ' Label13
        ' 
        Label13.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Label13.BackColor = System.Drawing.SystemColors.Control
        Label13.Cursor = System.Windows.Forms.Cursors.Default
        Label13.Font = New System.Drawing.Font("Segoe UI", 12F)
        Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Label13.Location = New System.Drawing.Point(113, 541)
        Label13.Name = "Label13"
        Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Label13.Size = New System.Drawing.Size(75, 25)
        Label13.TabIndex = 41
        Label13.Text = "Category:"
        Label13.TextAlign = System.Drawing.ContentAlignment.TopRight
        ' 
        ' TabControl1
        ' 
        TabControl1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        TabControl1.Controls.Add(TabPage1)
        TabControl1.Controls.Add(TabPage2)
        TabControl1.Controls.Add(TabPage3)
        TabControl1.Controls.Add(TabPage4)
        TabControl1.Controls.Add(TabPage5)
        TabControl1.Controls.Add(TabPage6)
        TabControl1.ItemSize = New System.Drawing.Size(76, 24)
        TabControl1.Location = New System.Drawing.Point(6, 10)
        TabControl1.Name = "TabControl1"
        TabControl1.SelectedIndex = 0
        TabControl1.Size = New System.Drawing.Size(715, 148)
        TabControl1.TabIndex = 72
        ' 
        ' TabPage1
        ' 
        TabPage1.Controls.Add(TableLayoutPanel1)
        TabPage1.Controls.Add(lbl_dailyhelp)
        TabPage1.Font = New System.Drawing.Font("Segoe UI", 12F)
        TabPage1.Location = New System.Drawing.Point(4, 28)
        TabPage1.Name = "TabPage1"
        TabPage1.Padding = New System.Windows.Forms.Padding(3)
        TabPage1.Size = New System.Drawing.Size(707, 116)
        TabPage1.TabIndex = 0
        TabPage1.Text = "Day of week"
        TabPage1.UseVisualStyleBackColor = True
        ' 
        ' TableLayoutPanel1
        ' 
        TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        TableLayoutPanel1.ColumnCount = 4
        TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25F))
        TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25F))
        TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25F))
        TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25F))
        TableLayoutPanel1.Controls.Add(_chkDay_3, 1, 0)
        TableLayoutPanel1.Controls.Add(_chkDay_7, 3, 1)
        TableLayoutPanel1.Controls.Add(_chkDay_1, 0, 0)
        TableLayoutPanel1.Controls.Add(_chkDay_6, 3, 0)
        TableLayoutPanel1.Controls.Add(_chkDay_4, 1, 1)
        TableLayoutPanel1.Controls.Add(_chkDay_5, 2, 0)
        TableLayoutPanel1.Controls.Add(_chkDay_2, 0, 1)
        TableLayoutPanel1.Font = New System.Drawing.Font("Segoe UI", 12F)
        TableLayoutPanel1.Location = New System.Drawing.Point(13, 37)
        TableLayoutPanel1.Name = "TableLayoutPanel1"
        TableLayoutPanel1.RowCount = 2
        TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50F))
        TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50F))
        TableLayoutPanel1.Size = New System.Drawing.Size(677, 69)
        TableLayoutPanel1.TabIndex = 59
        ' 
        ' _chkDay_3
        ' 
        _chkDay_3.AutoSize = True
        _chkDay_3.BackColor = System.Drawing.Color.Transparent
        _chkDay_3.Cursor = System.Windows.Forms.Cursors.Default
        _chkDay_3.Dock = System.Windows.Forms.DockStyle.Fill
        _chkDay_3.Font = New System.Drawing.Font("Segoe UI", 12F)
        _chkDay_3.ForeColor = System.Drawing.SystemColors.ControlText
        _chkDay_3.Location = New System.Drawing.Point(172, 3)
        _chkDay_3.Name = "_chkDay_3"
        _chkDay_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        _chkDay_3.Size = New System.Drawing.Size(163, 28)
        _chkDay_3.TabIndex = 23
        _chkDay_3.Text = "Wednesday"
        _chkDay_3.UseVisualStyleBackColor = False
        ' 
        ' _chkDay_1
        ' 
        _chkDay_1.AutoSize = True
        _chkDay_1.BackColor = System.Drawing.Color.Transparent
        _chkDay_1.Cursor = System.Windows.Forms.Cursors.Default
        _chkDay_1.Dock = System.Windows.Forms.DockStyle.Fill
        _chkDay_1.Font = New System.Drawing.Font("Segoe UI", 12F)
        _chkDay_1.ForeColor = System.Drawing.SystemColors.ControlText
        _chkDay_1.Location = New System.Drawing.Point(3, 3)
        _chkDay_1.Name = "_chkDay_1"
        _chkDay_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        _chkDay_1.Size = New System.Drawing.Size(163, 28)
        _chkDay_1.TabIndex = 22
        _chkDay_1.Text = "Monday"
        _chkDay_1.UseVisualStyleBackColor = False
        ' 
        ' TabPage2
        ' 
        TabPage2.Controls.Add(TableLayoutPanel2)
        TabPage2.Controls.Add(Label6)
        TabPage2.Location = New System.Drawing.Point(4, 28)
        TabPage2.Name = "TabPage2"
        TabPage2.Padding = New System.Windows.Forms.Padding(3)
        TabPage2.Size = New System.Drawing.Size(707, 116)
        TabPage2.TabIndex = 1
        TabPage2.Text = "Monthly"
        TabPage2.UseVisualStyleBackColor = True
        ' 
        ' TableLayoutPanel2
        ' 
        TableLayoutPanel2.Anchor = System.Windows.Forms.AnchorStyles.Top
        TableLayoutPanel2.ColumnCount = 4
        TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 60F))
        TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 203F))
        TableLayoutPanel2.Controls.Add(lstMonthNames, 3, 0)
        TableLayoutPanel2.Controls.Add(txtDayOfMonth, 1, 0)
        TableLayoutPanel2.Controls.Add(lbl_normaldaylabel, 0, 0)
        TableLayoutPanel2.Controls.Add(lbl_monthlabel, 2, 0)
        TableLayoutPanel2.Font = New System.Drawing.Font("Segoe UI", 12F)
        TableLayoutPanel2.Location = New System.Drawing.Point(165, 62)
        TableLayoutPanel2.Name = "TableLayoutPanel2"
        TableLayoutPanel2.RowCount = 1
        TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        TableLayoutPanel2.Size = New System.Drawing.Size(351, 42)
        TableLayoutPanel2.TabIndex = 26
        ' 
        ' TabPage3
        ' 
        TabPage3.Controls.Add(txtMonthlyPeriod)
        TabPage3.Controls.Add(lblMonthlyStartDate)
        TabPage3.Controls.Add(Label12)
        TabPage3.Controls.Add(Label11)
        TabPage3.Controls.Add(Label10)
        TabPage3.Location = New System.Drawing.Point(4, 28)
        TabPage3.Name = "TabPage3"
        TabPage3.Padding = New System.Windows.Forms.Padding(3)
        TabPage3.Size = New System.Drawing.Size(707, 116)
        TabPage3.TabIndex = 2
        TabPage3.Text = "Every X months"
        TabPage3.UseVisualStyleBackColor = True
        ' 
        ' TabPage4
        ' 
        TabPage4.Controls.Add(txtWeeklyPeriod)
        TabPage4.Controls.Add(lblWeeklyStartDate)
        TabPage4.Controls.Add(Label9)
        TabPage4.Controls.Add(Label7)
        TabPage4.Controls.Add(Label8)
        TabPage4.Location = New System.Drawing.Point(4, 28)
        TabPage4.Name = "TabPage4"
        TabPage4.Padding = New System.Windows.Forms.Padding(3)
        TabPage4.Size = New System.Drawing.Size(707, 116)
        TabPage4.TabIndex = 3
        TabPage4.Text = "Weekly"
        TabPage4.UseVisualStyleBackColor = True
        ' 
        ' TabPage5
        ' 
        TabPage5.Controls.Add(lstMonths)
        TabPage5.Controls.Add(lstDayName)
        TabPage5.Controls.Add(Label1)
        TabPage5.Controls.Add(lstDayNumber)
        TabPage5.Controls.Add(Label2)
        TabPage5.Controls.Add(Label3)
        TabPage5.Location = New System.Drawing.Point(4, 28)
        TabPage5.Name = "TabPage5"
        TabPage5.Padding = New System.Windows.Forms.Padding(3)
        TabPage5.Size = New System.Drawing.Size(707, 116)
        TabPage5.TabIndex = 4
        TabPage5.Text = "Day X of month"
        TabPage5.UseVisualStyleBackColor = True
        ' 
        ' TabPage6
        ' 
        TabPage6.Controls.Add(txtDailyPeriod)
        TabPage6.Controls.Add(Label17)
        TabPage6.Controls.Add(Label16)
        TabPage6.Controls.Add(lblDailyStartDate)
        TabPage6.Controls.Add(Label15)
        TabPage6.Location = New System.Drawing.Point(4, 28)
        TabPage6.Name = "TabPage6"
        TabPage6.Padding = New System.Windows.Forms.Padding(3)
        TabPage6.Size = New System.Drawing.Size(707, 116)
        TabPage6.TabIndex = 5
        TabPage6.Text = "Every X days"
        TabPage6.UseVisualStyleBackColor = True
        ' 
        ' txtDailyPeriod
        ' 
        txtDailyPeriod.AcceptsReturn = True
        txtDailyPeriod.Anchor = System.Windows.Forms.AnchorStyles.Top
        txtDailyPeriod.BackColor = System.Drawing.SystemColors.Window
        txtDailyPeriod.Cursor = System.Windows.Forms.Cursors.IBeam
        txtDailyPeriod.Font = New System.Drawing.Font("Segoe UI", 12F)
        txtDailyPeriod.ForeColor = System.Drawing.SystemColors.WindowText
        txtDailyPeriod.Location = New System.Drawing.Point(277, 67)
        txtDailyPeriod.MaxLength = 0
        txtDailyPeriod.Name = "txtDailyPeriod"
        txtDailyPeriod.RightToLeft = System.Windows.Forms.RightToLeft.No
        txtDailyPeriod.Size = New System.Drawing.Size(41, 29)
        txtDailyPeriod.TabIndex = 64
        txtDailyPeriod.Text = "2"
        txtDailyPeriod.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        ' 
        ' Label17
        ' 
        Label17.Anchor = System.Windows.Forms.AnchorStyles.Top
        Label17.BackColor = System.Drawing.Color.Transparent
        Label17.Cursor = System.Windows.Forms.Cursors.Default
        Label17.Font = New System.Drawing.Font("Segoe UI", 12F)
        Label17.ForeColor = System.Drawing.SystemColors.WindowText
        Label17.Location = New System.Drawing.Point(161, 68)
        Label17.Name = "Label17"
        Label17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Label17.Size = New System.Drawing.Size(110, 23)
        Label17.TabIndex = 68
        Label17.Text = "Repeat every "
        Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        ' 
        ' Label16
        ' 
        Label16.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Label16.BackColor = System.Drawing.Color.Transparent
        Label16.Cursor = System.Windows.Forms.Cursors.Default
        Label16.Font = New System.Drawing.Font("Segoe UI", 12F)
        Label16.ForeColor = System.Drawing.SystemColors.WindowText
        Label16.Location = New System.Drawing.Point(6, 17)
        Label16.Name = "Label16"
        Label16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Label16.Size = New System.Drawing.Size(690, 26)
        Label16.TabIndex = 67
        Label16.Text = "Event that repeats every x days from a starting date. "
        Label16.TextAlign = System.Drawing.ContentAlignment.TopCenter
        ' 
        ' lblDailyStartDate
        ' 
        lblDailyStartDate.Anchor = System.Windows.Forms.AnchorStyles.Top
        lblDailyStartDate.BackColor = System.Drawing.SystemColors.Window
        lblDailyStartDate.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        lblDailyStartDate.Cursor = System.Windows.Forms.Cursors.Default
        lblDailyStartDate.Font = New System.Drawing.Font("Segoe UI", 12F)
        lblDailyStartDate.ForeColor = System.Drawing.SystemColors.ControlText
        lblDailyStartDate.Location = New System.Drawing.Point(424, 67)
        lblDailyStartDate.Name = "lblDailyStartDate"
        lblDailyStartDate.RightToLeft = System.Windows.Forms.RightToLeft.No
        lblDailyStartDate.Size = New System.Drawing.Size(101, 26)
        lblDailyStartDate.TabIndex = 65
        lblDailyStartDate.Text = "dd/MM/yyyy"
        lblDailyStartDate.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        ' 
        ' Label15
        ' 
        Label15.Anchor = System.Windows.Forms.AnchorStyles.Top
        Label15.BackColor = System.Drawing.Color.Transparent
        Label15.Cursor = System.Windows.Forms.Cursors.Default
        Label15.Font = New System.Drawing.Font("Segoe UI", 12F)
        Label15.ForeColor = System.Drawing.SystemColors.WindowText
        Label15.Location = New System.Drawing.Point(324, 70)
        Label15.Name = "Label15"
        Label15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Label15.Size = New System.Drawing.Size(94, 20)
        Label15.TabIndex = 66
        Label15.Text = "days from"
        Label15.TextAlign = System.Drawing.ContentAlignment.TopCenter
        ' 
        ' frmEvent
        ' 
        AutoScaleDimensions = New System.Drawing.SizeF(9F, 21F)
        AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        BackColor = System.Drawing.SystemColors.Control
        ClientSize = New System.Drawing.Size(726, 580)
        Controls.Add(TabControl1)
        Controls.Add(txtFrequency)
        Controls.Add(chkFrequency)
        Controls.Add(cmbCategories)
        Controls.Add(cmdSave)
        Controls.Add(cmdAbort)
        Controls.Add(Frame1)
        Controls.Add(lblMinutes)
        Controls.Add(Label13)
        Cursor = System.Windows.Forms.Cursors.Default
        DoubleBuffered = True
        Font = New System.Drawing.Font("Segoe UI", 12F)
        ForeColor = System.Drawing.SystemColors.WindowText
        Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Location = New System.Drawing.Point(118, 108)
        MinimumSize = New System.Drawing.Size(557, 526)
        Name = Modulename
        RightToLeft = System.Windows.Forms.RightToLeft.No
        StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Text = "RMP - Add/Edit event"
        Frame1.ResumeLayout(False)
        Frame1.PerformLayout()
        tabSettings.ResumeLayout(False)
        TabBasic.ResumeLayout(False)
        TabBasic.PerformLayout()
        TabAdvanced.ResumeLayout(False)
        TabAdvanced.PerformLayout()
        tabSharing.ResumeLayout(False)
        TabControl1.ResumeLayout(False)
        TabPage1.ResumeLayout(False)
        TableLayoutPanel1.ResumeLayout(False)
        TableLayoutPanel1.PerformLayout()
        TabPage2.ResumeLayout(False)
        TableLayoutPanel2.ResumeLayout(False)
        TableLayoutPanel2.PerformLayout()
        TabPage3.ResumeLayout(False)
        TabPage3.PerformLayout()
        TabPage4.ResumeLayout(False)
        TabPage4.PerformLayout()
        TabPage5.ResumeLayout(False)
        TabPage6.ResumeLayout(False)
        TabPage6.PerformLayout()
        ResumeLayout(False)
        PerformLayout()
    End Sub
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Public WithEvents txtDailyPeriod As System.Windows.Forms.TextBox
    Public WithEvents Label17 As System.Windows.Forms.Label
    Public WithEvents Label16 As System.Windows.Forms.Label
    Public WithEvents lblDailyStartDate As System.Windows.Forms.Label
    Public WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents tabSettings As System.Windows.Forms.TabControl
    Friend WithEvents TabBasic As System.Windows.Forms.TabPage
    Friend WithEvents TabAdvanced As System.Windows.Forms.TabPage
    Friend WithEvents tabSharing As System.Windows.Forms.TabPage
    Friend WithEvents lblSharingDisabled As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Public WithEvents _chkDay_3 As System.Windows.Forms.CheckBox
    Public WithEvents _chkDay_1 As System.Windows.Forms.CheckBox
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Public WithEvents txtLastsDays As System.Windows.Forms.TextBox
    Public WithEvents Label14 As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label
End Class
