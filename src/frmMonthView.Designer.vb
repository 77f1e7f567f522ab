<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmMonthView
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
		lblDay = New System.Windows.Forms.Label(){_lblDay_0, _lblDay_1, _lblDay_2, _lblDay_3, _lblDay_4, _lblDay_5, _lblDay_6}
		calBox = New System.Windows.Forms.Label(){_Calbox_0, _Calbox_1, _Calbox_2, _Calbox_3, _Calbox_4, _Calbox_5, _Calbox_6, _Calbox_7, _Calbox_8, _Calbox_9, _Calbox_10, _Calbox_11, _Calbox_12, _Calbox_13, _Calbox_14, _Calbox_15, _Calbox_16, _Calbox_17, _Calbox_18, _Calbox_19, _Calbox_20, _Calbox_21, _Calbox_22, _Calbox_23, _Calbox_24, _Calbox_25, _Calbox_26, _Calbox_27, _Calbox_28, _Calbox_29, _Calbox_30, _Calbox_31, _Calbox_32, _Calbox_33, _Calbox_34, _Calbox_35, _Calbox_36, _Calbox_37, _Calbox_38, _Calbox_39, _Calbox_40, _Calbox_41}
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
    Public WithEvents cmd_prevyear As System.Windows.Forms.Button
    Public WithEvents cmd_prevmonth As System.Windows.Forms.Button
    Public WithEvents cmd_nextmonth As System.Windows.Forms.Button
    Public WithEvents cmd_nextyear As System.Windows.Forms.Button
    Public WithEvents cmbCategories As System.Windows.Forms.ComboBox
    Public WithEvents cmdNow As System.Windows.Forms.Button
	Public WithEvents Frame1 As System.Windows.Forms.GroupBox
	Public WithEvents _Calbox_41 As System.Windows.Forms.Label
	Public WithEvents _Calbox_40 As System.Windows.Forms.Label
	Public WithEvents _Calbox_39 As System.Windows.Forms.Label
	Public WithEvents _Calbox_38 As System.Windows.Forms.Label
	Public WithEvents _Calbox_37 As System.Windows.Forms.Label
	Public WithEvents _Calbox_36 As System.Windows.Forms.Label
	Public WithEvents _Calbox_35 As System.Windows.Forms.Label
	Public WithEvents _Calbox_34 As System.Windows.Forms.Label
	Public WithEvents _Calbox_33 As System.Windows.Forms.Label
	Public WithEvents _Calbox_32 As System.Windows.Forms.Label
	Public WithEvents _Calbox_31 As System.Windows.Forms.Label
	Public WithEvents _Calbox_30 As System.Windows.Forms.Label
	Public WithEvents _Calbox_29 As System.Windows.Forms.Label
	Public WithEvents _Calbox_28 As System.Windows.Forms.Label
	Public WithEvents _Calbox_27 As System.Windows.Forms.Label
	Public WithEvents _Calbox_26 As System.Windows.Forms.Label
	Public WithEvents _Calbox_25 As System.Windows.Forms.Label
	Public WithEvents _Calbox_24 As System.Windows.Forms.Label
	Public WithEvents _Calbox_23 As System.Windows.Forms.Label
	Public WithEvents _Calbox_22 As System.Windows.Forms.Label
	Public WithEvents _Calbox_21 As System.Windows.Forms.Label
	Public WithEvents _Calbox_20 As System.Windows.Forms.Label
	Public WithEvents _Calbox_19 As System.Windows.Forms.Label
	Public WithEvents _Calbox_18 As System.Windows.Forms.Label
	Public WithEvents _Calbox_17 As System.Windows.Forms.Label
	Public WithEvents _Calbox_16 As System.Windows.Forms.Label
	Public WithEvents _Calbox_15 As System.Windows.Forms.Label
	Public WithEvents _Calbox_14 As System.Windows.Forms.Label
	Public WithEvents _Calbox_13 As System.Windows.Forms.Label
	Public WithEvents _Calbox_12 As System.Windows.Forms.Label
	Public WithEvents _Calbox_11 As System.Windows.Forms.Label
	Public WithEvents _Calbox_10 As System.Windows.Forms.Label
	Public WithEvents _Calbox_9 As System.Windows.Forms.Label
	Public WithEvents _Calbox_8 As System.Windows.Forms.Label
	Public WithEvents _Calbox_7 As System.Windows.Forms.Label
	Public WithEvents _Calbox_6 As System.Windows.Forms.Label
	Public WithEvents _Calbox_5 As System.Windows.Forms.Label
	Public WithEvents _Calbox_4 As System.Windows.Forms.Label
	Public WithEvents _Calbox_3 As System.Windows.Forms.Label
	Public WithEvents _Calbox_2 As System.Windows.Forms.Label
	Public WithEvents _Calbox_1 As System.Windows.Forms.Label
	Public WithEvents _Calbox_0 As System.Windows.Forms.Label
	Public WithEvents _lblDay_6 As System.Windows.Forms.Label
	Public WithEvents _lblDay_5 As System.Windows.Forms.Label
	Public WithEvents _lblDay_4 As System.Windows.Forms.Label
	Public WithEvents _lblDay_3 As System.Windows.Forms.Label
	Public WithEvents _lblDay_2 As System.Windows.Forms.Label
	Public WithEvents _lblDay_1 As System.Windows.Forms.Label
	Public WithEvents _lblDay_0 As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMonthView))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmd_prevyear = New System.Windows.Forms.Button()
        Me.cmd_prevmonth = New System.Windows.Forms.Button()
        Me.cmd_nextmonth = New System.Windows.Forms.Button()
        Me.cmd_nextyear = New System.Windows.Forms.Button()
        Me.cmdNow = New System.Windows.Forms.Button()
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.cmdExit = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmbCategories = New System.Windows.Forms.ComboBox()
        Me._Calbox_41 = New System.Windows.Forms.Label()
        Me._Calbox_40 = New System.Windows.Forms.Label()
        Me._Calbox_39 = New System.Windows.Forms.Label()
        Me._Calbox_38 = New System.Windows.Forms.Label()
        Me._Calbox_37 = New System.Windows.Forms.Label()
        Me._Calbox_36 = New System.Windows.Forms.Label()
        Me._Calbox_35 = New System.Windows.Forms.Label()
        Me._Calbox_34 = New System.Windows.Forms.Label()
        Me._Calbox_33 = New System.Windows.Forms.Label()
        Me._Calbox_32 = New System.Windows.Forms.Label()
        Me._Calbox_31 = New System.Windows.Forms.Label()
        Me._Calbox_30 = New System.Windows.Forms.Label()
        Me._Calbox_29 = New System.Windows.Forms.Label()
        Me._Calbox_28 = New System.Windows.Forms.Label()
        Me._Calbox_27 = New System.Windows.Forms.Label()
        Me._Calbox_26 = New System.Windows.Forms.Label()
        Me._Calbox_25 = New System.Windows.Forms.Label()
        Me._Calbox_24 = New System.Windows.Forms.Label()
        Me._Calbox_23 = New System.Windows.Forms.Label()
        Me._Calbox_22 = New System.Windows.Forms.Label()
        Me._Calbox_21 = New System.Windows.Forms.Label()
        Me._Calbox_20 = New System.Windows.Forms.Label()
        Me._Calbox_19 = New System.Windows.Forms.Label()
        Me._Calbox_18 = New System.Windows.Forms.Label()
        Me._Calbox_17 = New System.Windows.Forms.Label()
        Me._Calbox_16 = New System.Windows.Forms.Label()
        Me._Calbox_15 = New System.Windows.Forms.Label()
        Me._Calbox_14 = New System.Windows.Forms.Label()
        Me._Calbox_13 = New System.Windows.Forms.Label()
        Me._Calbox_12 = New System.Windows.Forms.Label()
        Me._Calbox_11 = New System.Windows.Forms.Label()
        Me._Calbox_10 = New System.Windows.Forms.Label()
        Me._Calbox_9 = New System.Windows.Forms.Label()
        Me._Calbox_8 = New System.Windows.Forms.Label()
        Me._Calbox_7 = New System.Windows.Forms.Label()
        Me._Calbox_6 = New System.Windows.Forms.Label()
        Me._Calbox_5 = New System.Windows.Forms.Label()
        Me._Calbox_4 = New System.Windows.Forms.Label()
        Me._Calbox_3 = New System.Windows.Forms.Label()
        Me._Calbox_2 = New System.Windows.Forms.Label()
        Me._Calbox_1 = New System.Windows.Forms.Label()
        Me._Calbox_0 = New System.Windows.Forms.Label()
        Me._lblDay_6 = New System.Windows.Forms.Label()
        Me._lblDay_5 = New System.Windows.Forms.Label()
        Me._lblDay_4 = New System.Windows.Forms.Label()
        Me._lblDay_3 = New System.Windows.Forms.Label()
        Me._lblDay_2 = New System.Windows.Forms.Label()
        Me._lblDay_1 = New System.Windows.Forms.Label()
        Me._lblDay_0 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.PrintToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EventListToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintWeeklyCalendarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CalendarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SeveralMonthsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ViewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ViewEventListToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.WindowToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CloseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Frame1.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmd_prevyear
        '
        Me.cmd_prevyear.AutoSize = True
        Me.cmd_prevyear.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_prevyear.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmd_prevyear.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cmd_prevyear.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_prevyear.Location = New System.Drawing.Point(20, 22)
        Me.cmd_prevyear.Name = "cmd_prevyear"
        Me.cmd_prevyear.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_prevyear.Size = New System.Drawing.Size(39, 31)
        Me.cmd_prevyear.TabIndex = 57
        Me.cmd_prevyear.Text = "<<"
        Me.ToolTip1.SetToolTip(Me.cmd_prevyear, "Previous Year")
        Me.cmd_prevyear.UseVisualStyleBackColor = True
        '
        'cmd_prevmonth
        '
        Me.cmd_prevmonth.AutoSize = True
        Me.cmd_prevmonth.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_prevmonth.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmd_prevmonth.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cmd_prevmonth.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_prevmonth.Location = New System.Drawing.Point(57, 22)
        Me.cmd_prevmonth.Name = "cmd_prevmonth"
        Me.cmd_prevmonth.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_prevmonth.Size = New System.Drawing.Size(34, 31)
        Me.cmd_prevmonth.TabIndex = 56
        Me.cmd_prevmonth.Text = "&<"
        Me.ToolTip1.SetToolTip(Me.cmd_prevmonth, "Previous Month")
        Me.cmd_prevmonth.UseVisualStyleBackColor = True
        '
        'cmd_nextmonth
        '
        Me.cmd_nextmonth.AutoSize = True
        Me.cmd_nextmonth.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_nextmonth.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmd_nextmonth.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cmd_nextmonth.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_nextmonth.Location = New System.Drawing.Point(147, 23)
        Me.cmd_nextmonth.Name = "cmd_nextmonth"
        Me.cmd_nextmonth.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_nextmonth.Size = New System.Drawing.Size(34, 31)
        Me.cmd_nextmonth.TabIndex = 55
        Me.cmd_nextmonth.Text = "&>"
        Me.ToolTip1.SetToolTip(Me.cmd_nextmonth, "Next Month")
        Me.cmd_nextmonth.UseVisualStyleBackColor = True
        '
        'cmd_nextyear
        '
        Me.cmd_nextyear.AutoSize = True
        Me.cmd_nextyear.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_nextyear.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmd_nextyear.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cmd_nextyear.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_nextyear.Location = New System.Drawing.Point(185, 23)
        Me.cmd_nextyear.Name = "cmd_nextyear"
        Me.cmd_nextyear.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_nextyear.Size = New System.Drawing.Size(39, 31)
        Me.cmd_nextyear.TabIndex = 54
        Me.cmd_nextyear.Text = ">>"
        Me.ToolTip1.SetToolTip(Me.cmd_nextyear, "Next Year")
        Me.cmd_nextyear.UseVisualStyleBackColor = True
        '
        'cmdNow
        '
        Me.cmdNow.AutoSize = True
        Me.cmdNow.BackColor = System.Drawing.SystemColors.Control
        Me.cmdNow.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdNow.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cmdNow.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdNow.Location = New System.Drawing.Point(99, 23)
        Me.cmdNow.Name = "cmdNow"
        Me.cmdNow.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdNow.Size = New System.Drawing.Size(43, 31)
        Me.cmdNow.TabIndex = 51
        Me.cmdNow.Text = "< >"
        Me.ToolTip1.SetToolTip(Me.cmdNow, "Return to current month and year")
        Me.cmdNow.UseVisualStyleBackColor = True
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.cmdExit)
        Me.Frame1.Controls.Add(Me.Label1)
        Me.Frame1.Controls.Add(Me.cmd_prevyear)
        Me.Frame1.Controls.Add(Me.cmd_prevmonth)
        Me.Frame1.Controls.Add(Me.cmd_nextmonth)
        Me.Frame1.Controls.Add(Me.cmd_nextyear)
        Me.Frame1.Controls.Add(Me.cmbCategories)
        Me.Frame1.Controls.Add(Me.cmdNow)
        Me.Frame1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Frame1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(0, 586)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(706, 66)
        Me.Frame1.TabIndex = 50
        Me.Frame1.TabStop = False
        '
        'cmdExit
        '
        Me.cmdExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdExit.AutoSize = True
        Me.cmdExit.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cmdExit.Location = New System.Drawing.Point(610, 22)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.Size = New System.Drawing.Size(90, 34)
        Me.cmdExit.TabIndex = 59
        Me.cmdExit.Text = "Exit"
        Me.cmdExit.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Label1.Location = New System.Drawing.Point(232, 28)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(68, 19)
        Me.Label1.TabIndex = 58
        Me.Label1.Text = "Category:"
        '
        'cmbCategories
        '
        Me.cmbCategories.BackColor = System.Drawing.SystemColors.Window
        Me.cmbCategories.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbCategories.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCategories.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cmbCategories.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbCategories.Location = New System.Drawing.Point(308, 25)
        Me.cmbCategories.Name = "cmbCategories"
        Me.cmbCategories.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbCategories.Size = New System.Drawing.Size(200, 25)
        Me.cmbCategories.TabIndex = 52
        '
        '_Calbox_41
        '
        Me._Calbox_41.BackColor = System.Drawing.SystemColors.Window
        Me._Calbox_41.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._Calbox_41.Cursor = System.Windows.Forms.Cursors.Default
        Me._Calbox_41.Dock = System.Windows.Forms.DockStyle.Fill
        Me._Calbox_41.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Calbox_41.ForeColor = System.Drawing.SystemColors.WindowText
        Me._Calbox_41.Location = New System.Drawing.Point(601, 463)
        Me._Calbox_41.Margin = New System.Windows.Forms.Padding(1, 2, 1, 2)
        Me._Calbox_41.Name = "_Calbox_41"
        Me._Calbox_41.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Calbox_41.Size = New System.Drawing.Size(98, 84)
        Me._Calbox_41.TabIndex = 48
        Me._Calbox_41.UseMnemonic = False
        '
        '_Calbox_40
        '
        Me._Calbox_40.BackColor = System.Drawing.SystemColors.Window
        Me._Calbox_40.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._Calbox_40.Cursor = System.Windows.Forms.Cursors.Default
        Me._Calbox_40.Dock = System.Windows.Forms.DockStyle.Fill
        Me._Calbox_40.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Calbox_40.ForeColor = System.Drawing.SystemColors.WindowText
        Me._Calbox_40.Location = New System.Drawing.Point(502, 463)
        Me._Calbox_40.Margin = New System.Windows.Forms.Padding(1, 2, 1, 2)
        Me._Calbox_40.Name = "_Calbox_40"
        Me._Calbox_40.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Calbox_40.Size = New System.Drawing.Size(97, 84)
        Me._Calbox_40.TabIndex = 47
        Me._Calbox_40.UseMnemonic = False
        '
        '_Calbox_39
        '
        Me._Calbox_39.BackColor = System.Drawing.SystemColors.Window
        Me._Calbox_39.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._Calbox_39.Cursor = System.Windows.Forms.Cursors.Default
        Me._Calbox_39.Dock = System.Windows.Forms.DockStyle.Fill
        Me._Calbox_39.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Calbox_39.ForeColor = System.Drawing.SystemColors.WindowText
        Me._Calbox_39.Location = New System.Drawing.Point(403, 463)
        Me._Calbox_39.Margin = New System.Windows.Forms.Padding(1, 2, 1, 2)
        Me._Calbox_39.Name = "_Calbox_39"
        Me._Calbox_39.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Calbox_39.Size = New System.Drawing.Size(97, 84)
        Me._Calbox_39.TabIndex = 46
        Me._Calbox_39.UseMnemonic = False
        '
        '_Calbox_38
        '
        Me._Calbox_38.BackColor = System.Drawing.SystemColors.Window
        Me._Calbox_38.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._Calbox_38.Cursor = System.Windows.Forms.Cursors.Default
        Me._Calbox_38.Dock = System.Windows.Forms.DockStyle.Fill
        Me._Calbox_38.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Calbox_38.ForeColor = System.Drawing.SystemColors.WindowText
        Me._Calbox_38.Location = New System.Drawing.Point(304, 463)
        Me._Calbox_38.Margin = New System.Windows.Forms.Padding(1, 2, 1, 2)
        Me._Calbox_38.Name = "_Calbox_38"
        Me._Calbox_38.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Calbox_38.Size = New System.Drawing.Size(97, 84)
        Me._Calbox_38.TabIndex = 45
        Me._Calbox_38.UseMnemonic = False
        '
        '_Calbox_37
        '
        Me._Calbox_37.BackColor = System.Drawing.SystemColors.Window
        Me._Calbox_37.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._Calbox_37.Cursor = System.Windows.Forms.Cursors.Default
        Me._Calbox_37.Dock = System.Windows.Forms.DockStyle.Fill
        Me._Calbox_37.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Calbox_37.ForeColor = System.Drawing.SystemColors.WindowText
        Me._Calbox_37.Location = New System.Drawing.Point(205, 463)
        Me._Calbox_37.Margin = New System.Windows.Forms.Padding(1, 2, 1, 2)
        Me._Calbox_37.Name = "_Calbox_37"
        Me._Calbox_37.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Calbox_37.Size = New System.Drawing.Size(97, 84)
        Me._Calbox_37.TabIndex = 44
        Me._Calbox_37.UseMnemonic = False
        '
        '_Calbox_36
        '
        Me._Calbox_36.BackColor = System.Drawing.SystemColors.Window
        Me._Calbox_36.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._Calbox_36.Cursor = System.Windows.Forms.Cursors.Default
        Me._Calbox_36.Dock = System.Windows.Forms.DockStyle.Fill
        Me._Calbox_36.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Calbox_36.ForeColor = System.Drawing.SystemColors.WindowText
        Me._Calbox_36.Location = New System.Drawing.Point(106, 463)
        Me._Calbox_36.Margin = New System.Windows.Forms.Padding(1, 2, 1, 2)
        Me._Calbox_36.Name = "_Calbox_36"
        Me._Calbox_36.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Calbox_36.Size = New System.Drawing.Size(97, 84)
        Me._Calbox_36.TabIndex = 43
        Me._Calbox_36.UseMnemonic = False
        '
        '_Calbox_35
        '
        Me._Calbox_35.BackColor = System.Drawing.SystemColors.Window
        Me._Calbox_35.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._Calbox_35.Cursor = System.Windows.Forms.Cursors.Default
        Me._Calbox_35.Dock = System.Windows.Forms.DockStyle.Fill
        Me._Calbox_35.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Calbox_35.ForeColor = System.Drawing.SystemColors.WindowText
        Me._Calbox_35.Location = New System.Drawing.Point(7, 463)
        Me._Calbox_35.Margin = New System.Windows.Forms.Padding(1, 2, 1, 2)
        Me._Calbox_35.Name = "_Calbox_35"
        Me._Calbox_35.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Calbox_35.Size = New System.Drawing.Size(97, 84)
        Me._Calbox_35.TabIndex = 42
        Me._Calbox_35.UseMnemonic = False
        '
        '_Calbox_34
        '
        Me._Calbox_34.BackColor = System.Drawing.SystemColors.Window
        Me._Calbox_34.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._Calbox_34.Cursor = System.Windows.Forms.Cursors.Default
        Me._Calbox_34.Dock = System.Windows.Forms.DockStyle.Fill
        Me._Calbox_34.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Calbox_34.ForeColor = System.Drawing.SystemColors.WindowText
        Me._Calbox_34.Location = New System.Drawing.Point(601, 376)
        Me._Calbox_34.Margin = New System.Windows.Forms.Padding(1, 2, 1, 2)
        Me._Calbox_34.Name = "_Calbox_34"
        Me._Calbox_34.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Calbox_34.Size = New System.Drawing.Size(98, 83)
        Me._Calbox_34.TabIndex = 41
        Me._Calbox_34.UseMnemonic = False
        '
        '_Calbox_33
        '
        Me._Calbox_33.BackColor = System.Drawing.SystemColors.Window
        Me._Calbox_33.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._Calbox_33.Cursor = System.Windows.Forms.Cursors.Default
        Me._Calbox_33.Dock = System.Windows.Forms.DockStyle.Fill
        Me._Calbox_33.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Calbox_33.ForeColor = System.Drawing.SystemColors.WindowText
        Me._Calbox_33.Location = New System.Drawing.Point(502, 376)
        Me._Calbox_33.Margin = New System.Windows.Forms.Padding(1, 2, 1, 2)
        Me._Calbox_33.Name = "_Calbox_33"
        Me._Calbox_33.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Calbox_33.Size = New System.Drawing.Size(97, 83)
        Me._Calbox_33.TabIndex = 40
        Me._Calbox_33.UseMnemonic = False
        '
        '_Calbox_32
        '
        Me._Calbox_32.BackColor = System.Drawing.SystemColors.Window
        Me._Calbox_32.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._Calbox_32.Cursor = System.Windows.Forms.Cursors.Default
        Me._Calbox_32.Dock = System.Windows.Forms.DockStyle.Fill
        Me._Calbox_32.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Calbox_32.ForeColor = System.Drawing.SystemColors.WindowText
        Me._Calbox_32.Location = New System.Drawing.Point(403, 376)
        Me._Calbox_32.Margin = New System.Windows.Forms.Padding(1, 2, 1, 2)
        Me._Calbox_32.Name = "_Calbox_32"
        Me._Calbox_32.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Calbox_32.Size = New System.Drawing.Size(97, 83)
        Me._Calbox_32.TabIndex = 39
        Me._Calbox_32.UseMnemonic = False
        '
        '_Calbox_31
        '
        Me._Calbox_31.BackColor = System.Drawing.SystemColors.Window
        Me._Calbox_31.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._Calbox_31.Cursor = System.Windows.Forms.Cursors.Default
        Me._Calbox_31.Dock = System.Windows.Forms.DockStyle.Fill
        Me._Calbox_31.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Calbox_31.ForeColor = System.Drawing.SystemColors.WindowText
        Me._Calbox_31.Location = New System.Drawing.Point(304, 376)
        Me._Calbox_31.Margin = New System.Windows.Forms.Padding(1, 2, 1, 2)
        Me._Calbox_31.Name = "_Calbox_31"
        Me._Calbox_31.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Calbox_31.Size = New System.Drawing.Size(97, 83)
        Me._Calbox_31.TabIndex = 38
        Me._Calbox_31.UseMnemonic = False
        '
        '_Calbox_30
        '
        Me._Calbox_30.BackColor = System.Drawing.SystemColors.Window
        Me._Calbox_30.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._Calbox_30.Cursor = System.Windows.Forms.Cursors.Default
        Me._Calbox_30.Dock = System.Windows.Forms.DockStyle.Fill
        Me._Calbox_30.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Calbox_30.ForeColor = System.Drawing.SystemColors.WindowText
        Me._Calbox_30.Location = New System.Drawing.Point(205, 376)
        Me._Calbox_30.Margin = New System.Windows.Forms.Padding(1, 2, 1, 2)
        Me._Calbox_30.Name = "_Calbox_30"
        Me._Calbox_30.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Calbox_30.Size = New System.Drawing.Size(97, 83)
        Me._Calbox_30.TabIndex = 37
        Me._Calbox_30.UseMnemonic = False
        '
        '_Calbox_29
        '
        Me._Calbox_29.BackColor = System.Drawing.SystemColors.Window
        Me._Calbox_29.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._Calbox_29.Cursor = System.Windows.Forms.Cursors.Default
        Me._Calbox_29.Dock = System.Windows.Forms.DockStyle.Fill
        Me._Calbox_29.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Calbox_29.ForeColor = System.Drawing.SystemColors.WindowText
        Me._Calbox_29.Location = New System.Drawing.Point(106, 376)
        Me._Calbox_29.Margin = New System.Windows.Forms.Padding(1, 2, 1, 2)
        Me._Calbox_29.Name = "_Calbox_29"
        Me._Calbox_29.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Calbox_29.Size = New System.Drawing.Size(97, 83)
        Me._Calbox_29.TabIndex = 36
        Me._Calbox_29.UseMnemonic = False
        '
        '_Calbox_28
        '
        Me._Calbox_28.BackColor = System.Drawing.SystemColors.Window
        Me._Calbox_28.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._Calbox_28.Cursor = System.Windows.Forms.Cursors.Default
        Me._Calbox_28.Dock = System.Windows.Forms.DockStyle.Fill
        Me._Calbox_28.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Calbox_28.ForeColor = System.Drawing.SystemColors.WindowText
        Me._Calbox_28.Location = New System.Drawing.Point(7, 376)
        Me._Calbox_28.Margin = New System.Windows.Forms.Padding(1, 2, 1, 2)
        Me._Calbox_28.Name = "_Calbox_28"
        Me._Calbox_28.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Calbox_28.Size = New System.Drawing.Size(97, 83)
        Me._Calbox_28.TabIndex = 35
        Me._Calbox_28.UseMnemonic = False
        '
        '_Calbox_27
        '
        Me._Calbox_27.BackColor = System.Drawing.SystemColors.Window
        Me._Calbox_27.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._Calbox_27.Cursor = System.Windows.Forms.Cursors.Default
        Me._Calbox_27.Dock = System.Windows.Forms.DockStyle.Fill
        Me._Calbox_27.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Calbox_27.ForeColor = System.Drawing.SystemColors.WindowText
        Me._Calbox_27.Location = New System.Drawing.Point(601, 289)
        Me._Calbox_27.Margin = New System.Windows.Forms.Padding(1, 2, 1, 2)
        Me._Calbox_27.Name = "_Calbox_27"
        Me._Calbox_27.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Calbox_27.Size = New System.Drawing.Size(98, 83)
        Me._Calbox_27.TabIndex = 34
        Me._Calbox_27.UseMnemonic = False
        '
        '_Calbox_26
        '
        Me._Calbox_26.BackColor = System.Drawing.SystemColors.Window
        Me._Calbox_26.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._Calbox_26.Cursor = System.Windows.Forms.Cursors.Default
        Me._Calbox_26.Dock = System.Windows.Forms.DockStyle.Fill
        Me._Calbox_26.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Calbox_26.ForeColor = System.Drawing.SystemColors.WindowText
        Me._Calbox_26.Location = New System.Drawing.Point(502, 289)
        Me._Calbox_26.Margin = New System.Windows.Forms.Padding(1, 2, 1, 2)
        Me._Calbox_26.Name = "_Calbox_26"
        Me._Calbox_26.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Calbox_26.Size = New System.Drawing.Size(97, 83)
        Me._Calbox_26.TabIndex = 33
        Me._Calbox_26.UseMnemonic = False
        '
        '_Calbox_25
        '
        Me._Calbox_25.BackColor = System.Drawing.SystemColors.Window
        Me._Calbox_25.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._Calbox_25.Cursor = System.Windows.Forms.Cursors.Default
        Me._Calbox_25.Dock = System.Windows.Forms.DockStyle.Fill
        Me._Calbox_25.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Calbox_25.ForeColor = System.Drawing.SystemColors.WindowText
        Me._Calbox_25.Location = New System.Drawing.Point(403, 289)
        Me._Calbox_25.Margin = New System.Windows.Forms.Padding(1, 2, 1, 2)
        Me._Calbox_25.Name = "_Calbox_25"
        Me._Calbox_25.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Calbox_25.Size = New System.Drawing.Size(97, 83)
        Me._Calbox_25.TabIndex = 32
        Me._Calbox_25.UseMnemonic = False
        '
        '_Calbox_24
        '
        Me._Calbox_24.BackColor = System.Drawing.SystemColors.Window
        Me._Calbox_24.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._Calbox_24.Cursor = System.Windows.Forms.Cursors.Default
        Me._Calbox_24.Dock = System.Windows.Forms.DockStyle.Fill
        Me._Calbox_24.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Calbox_24.ForeColor = System.Drawing.SystemColors.WindowText
        Me._Calbox_24.Location = New System.Drawing.Point(304, 289)
        Me._Calbox_24.Margin = New System.Windows.Forms.Padding(1, 2, 1, 2)
        Me._Calbox_24.Name = "_Calbox_24"
        Me._Calbox_24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Calbox_24.Size = New System.Drawing.Size(97, 83)
        Me._Calbox_24.TabIndex = 31
        Me._Calbox_24.UseMnemonic = False
        '
        '_Calbox_23
        '
        Me._Calbox_23.BackColor = System.Drawing.SystemColors.Window
        Me._Calbox_23.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._Calbox_23.Cursor = System.Windows.Forms.Cursors.Default
        Me._Calbox_23.Dock = System.Windows.Forms.DockStyle.Fill
        Me._Calbox_23.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Calbox_23.ForeColor = System.Drawing.SystemColors.WindowText
        Me._Calbox_23.Location = New System.Drawing.Point(205, 289)
        Me._Calbox_23.Margin = New System.Windows.Forms.Padding(1, 2, 1, 2)
        Me._Calbox_23.Name = "_Calbox_23"
        Me._Calbox_23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Calbox_23.Size = New System.Drawing.Size(97, 83)
        Me._Calbox_23.TabIndex = 30
        Me._Calbox_23.UseMnemonic = False
        '
        '_Calbox_22
        '
        Me._Calbox_22.BackColor = System.Drawing.SystemColors.Window
        Me._Calbox_22.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._Calbox_22.Cursor = System.Windows.Forms.Cursors.Default
        Me._Calbox_22.Dock = System.Windows.Forms.DockStyle.Fill
        Me._Calbox_22.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Calbox_22.ForeColor = System.Drawing.SystemColors.WindowText
        Me._Calbox_22.Location = New System.Drawing.Point(106, 289)
        Me._Calbox_22.Margin = New System.Windows.Forms.Padding(1, 2, 1, 2)
        Me._Calbox_22.Name = "_Calbox_22"
        Me._Calbox_22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Calbox_22.Size = New System.Drawing.Size(97, 83)
        Me._Calbox_22.TabIndex = 29
        Me._Calbox_22.UseMnemonic = False
        '
        '_Calbox_21
        '
        Me._Calbox_21.BackColor = System.Drawing.SystemColors.Window
        Me._Calbox_21.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._Calbox_21.Cursor = System.Windows.Forms.Cursors.Default
        Me._Calbox_21.Dock = System.Windows.Forms.DockStyle.Fill
        Me._Calbox_21.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Calbox_21.ForeColor = System.Drawing.SystemColors.WindowText
        Me._Calbox_21.Location = New System.Drawing.Point(7, 289)
        Me._Calbox_21.Margin = New System.Windows.Forms.Padding(1, 2, 1, 2)
        Me._Calbox_21.Name = "_Calbox_21"
        Me._Calbox_21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Calbox_21.Size = New System.Drawing.Size(97, 83)
        Me._Calbox_21.TabIndex = 28
        Me._Calbox_21.UseMnemonic = False
        '
        '_Calbox_20
        '
        Me._Calbox_20.BackColor = System.Drawing.SystemColors.Window
        Me._Calbox_20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._Calbox_20.Cursor = System.Windows.Forms.Cursors.Default
        Me._Calbox_20.Dock = System.Windows.Forms.DockStyle.Fill
        Me._Calbox_20.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Calbox_20.ForeColor = System.Drawing.SystemColors.WindowText
        Me._Calbox_20.Location = New System.Drawing.Point(601, 202)
        Me._Calbox_20.Margin = New System.Windows.Forms.Padding(1, 2, 1, 2)
        Me._Calbox_20.Name = "_Calbox_20"
        Me._Calbox_20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Calbox_20.Size = New System.Drawing.Size(98, 83)
        Me._Calbox_20.TabIndex = 27
        Me._Calbox_20.UseMnemonic = False
        '
        '_Calbox_19
        '
        Me._Calbox_19.BackColor = System.Drawing.SystemColors.Window
        Me._Calbox_19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._Calbox_19.Cursor = System.Windows.Forms.Cursors.Default
        Me._Calbox_19.Dock = System.Windows.Forms.DockStyle.Fill
        Me._Calbox_19.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Calbox_19.ForeColor = System.Drawing.SystemColors.WindowText
        Me._Calbox_19.Location = New System.Drawing.Point(502, 202)
        Me._Calbox_19.Margin = New System.Windows.Forms.Padding(1, 2, 1, 2)
        Me._Calbox_19.Name = "_Calbox_19"
        Me._Calbox_19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Calbox_19.Size = New System.Drawing.Size(97, 83)
        Me._Calbox_19.TabIndex = 26
        Me._Calbox_19.UseMnemonic = False
        '
        '_Calbox_18
        '
        Me._Calbox_18.BackColor = System.Drawing.SystemColors.Window
        Me._Calbox_18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._Calbox_18.Cursor = System.Windows.Forms.Cursors.Default
        Me._Calbox_18.Dock = System.Windows.Forms.DockStyle.Fill
        Me._Calbox_18.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Calbox_18.ForeColor = System.Drawing.SystemColors.WindowText
        Me._Calbox_18.Location = New System.Drawing.Point(403, 202)
        Me._Calbox_18.Margin = New System.Windows.Forms.Padding(1, 2, 1, 2)
        Me._Calbox_18.Name = "_Calbox_18"
        Me._Calbox_18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Calbox_18.Size = New System.Drawing.Size(97, 83)
        Me._Calbox_18.TabIndex = 25
        Me._Calbox_18.UseMnemonic = False
        '
        '_Calbox_17
        '
        Me._Calbox_17.BackColor = System.Drawing.SystemColors.Window
        Me._Calbox_17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._Calbox_17.Cursor = System.Windows.Forms.Cursors.Default
        Me._Calbox_17.Dock = System.Windows.Forms.DockStyle.Fill
        Me._Calbox_17.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Calbox_17.ForeColor = System.Drawing.SystemColors.WindowText
        Me._Calbox_17.Location = New System.Drawing.Point(304, 202)
        Me._Calbox_17.Margin = New System.Windows.Forms.Padding(1, 2, 1, 2)
        Me._Calbox_17.Name = "_Calbox_17"
        Me._Calbox_17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Calbox_17.Size = New System.Drawing.Size(97, 83)
        Me._Calbox_17.TabIndex = 24
        Me._Calbox_17.UseMnemonic = False
        '
        '_Calbox_16
        '
        Me._Calbox_16.BackColor = System.Drawing.SystemColors.Window
        Me._Calbox_16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._Calbox_16.Cursor = System.Windows.Forms.Cursors.Default
        Me._Calbox_16.Dock = System.Windows.Forms.DockStyle.Fill
        Me._Calbox_16.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Calbox_16.ForeColor = System.Drawing.SystemColors.WindowText
        Me._Calbox_16.Location = New System.Drawing.Point(205, 202)
        Me._Calbox_16.Margin = New System.Windows.Forms.Padding(1, 2, 1, 2)
        Me._Calbox_16.Name = "_Calbox_16"
        Me._Calbox_16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Calbox_16.Size = New System.Drawing.Size(97, 83)
        Me._Calbox_16.TabIndex = 23
        Me._Calbox_16.UseMnemonic = False
        '
        '_Calbox_15
        '
        Me._Calbox_15.BackColor = System.Drawing.SystemColors.Window
        Me._Calbox_15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._Calbox_15.Cursor = System.Windows.Forms.Cursors.Default
        Me._Calbox_15.Dock = System.Windows.Forms.DockStyle.Fill
        Me._Calbox_15.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Calbox_15.ForeColor = System.Drawing.SystemColors.WindowText
        Me._Calbox_15.Location = New System.Drawing.Point(106, 202)
        Me._Calbox_15.Margin = New System.Windows.Forms.Padding(1, 2, 1, 2)
        Me._Calbox_15.Name = "_Calbox_15"
        Me._Calbox_15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Calbox_15.Size = New System.Drawing.Size(97, 83)
        Me._Calbox_15.TabIndex = 22
        Me._Calbox_15.UseMnemonic = False
        '
        '_Calbox_14
        '
        Me._Calbox_14.BackColor = System.Drawing.SystemColors.Window
        Me._Calbox_14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._Calbox_14.Cursor = System.Windows.Forms.Cursors.Default
        Me._Calbox_14.Dock = System.Windows.Forms.DockStyle.Fill
        Me._Calbox_14.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Calbox_14.ForeColor = System.Drawing.SystemColors.WindowText
        Me._Calbox_14.Location = New System.Drawing.Point(7, 202)
        Me._Calbox_14.Margin = New System.Windows.Forms.Padding(1, 2, 1, 2)
        Me._Calbox_14.Name = "_Calbox_14"
        Me._Calbox_14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Calbox_14.Size = New System.Drawing.Size(97, 83)
        Me._Calbox_14.TabIndex = 21
        Me._Calbox_14.UseMnemonic = False
        '
        '_Calbox_13
        '
        Me._Calbox_13.BackColor = System.Drawing.SystemColors.Window
        Me._Calbox_13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._Calbox_13.Cursor = System.Windows.Forms.Cursors.Default
        Me._Calbox_13.Dock = System.Windows.Forms.DockStyle.Fill
        Me._Calbox_13.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Calbox_13.ForeColor = System.Drawing.SystemColors.WindowText
        Me._Calbox_13.Location = New System.Drawing.Point(601, 115)
        Me._Calbox_13.Margin = New System.Windows.Forms.Padding(1, 2, 1, 2)
        Me._Calbox_13.Name = "_Calbox_13"
        Me._Calbox_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Calbox_13.Size = New System.Drawing.Size(98, 83)
        Me._Calbox_13.TabIndex = 20
        Me._Calbox_13.UseMnemonic = False
        '
        '_Calbox_12
        '
        Me._Calbox_12.BackColor = System.Drawing.SystemColors.Window
        Me._Calbox_12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._Calbox_12.Cursor = System.Windows.Forms.Cursors.Default
        Me._Calbox_12.Dock = System.Windows.Forms.DockStyle.Fill
        Me._Calbox_12.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Calbox_12.ForeColor = System.Drawing.SystemColors.WindowText
        Me._Calbox_12.Location = New System.Drawing.Point(502, 115)
        Me._Calbox_12.Margin = New System.Windows.Forms.Padding(1, 2, 1, 2)
        Me._Calbox_12.Name = "_Calbox_12"
        Me._Calbox_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Calbox_12.Size = New System.Drawing.Size(97, 83)
        Me._Calbox_12.TabIndex = 19
        Me._Calbox_12.UseMnemonic = False
        '
        '_Calbox_11
        '
        Me._Calbox_11.BackColor = System.Drawing.SystemColors.Window
        Me._Calbox_11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._Calbox_11.Cursor = System.Windows.Forms.Cursors.Default
        Me._Calbox_11.Dock = System.Windows.Forms.DockStyle.Fill
        Me._Calbox_11.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Calbox_11.ForeColor = System.Drawing.SystemColors.WindowText
        Me._Calbox_11.Location = New System.Drawing.Point(403, 115)
        Me._Calbox_11.Margin = New System.Windows.Forms.Padding(1, 2, 1, 2)
        Me._Calbox_11.Name = "_Calbox_11"
        Me._Calbox_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Calbox_11.Size = New System.Drawing.Size(97, 83)
        Me._Calbox_11.TabIndex = 18
        Me._Calbox_11.UseMnemonic = False
        '
        '_Calbox_10
        '
        Me._Calbox_10.BackColor = System.Drawing.SystemColors.Window
        Me._Calbox_10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._Calbox_10.Cursor = System.Windows.Forms.Cursors.Default
        Me._Calbox_10.Dock = System.Windows.Forms.DockStyle.Fill
        Me._Calbox_10.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Calbox_10.ForeColor = System.Drawing.SystemColors.WindowText
        Me._Calbox_10.Location = New System.Drawing.Point(304, 115)
        Me._Calbox_10.Margin = New System.Windows.Forms.Padding(1, 2, 1, 2)
        Me._Calbox_10.Name = "_Calbox_10"
        Me._Calbox_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Calbox_10.Size = New System.Drawing.Size(97, 83)
        Me._Calbox_10.TabIndex = 17
        Me._Calbox_10.UseMnemonic = False
        '
        '_Calbox_9
        '
        Me._Calbox_9.BackColor = System.Drawing.SystemColors.Window
        Me._Calbox_9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._Calbox_9.Cursor = System.Windows.Forms.Cursors.Default
        Me._Calbox_9.Dock = System.Windows.Forms.DockStyle.Fill
        Me._Calbox_9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Calbox_9.ForeColor = System.Drawing.SystemColors.WindowText
        Me._Calbox_9.Location = New System.Drawing.Point(205, 115)
        Me._Calbox_9.Margin = New System.Windows.Forms.Padding(1, 2, 1, 2)
        Me._Calbox_9.Name = "_Calbox_9"
        Me._Calbox_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Calbox_9.Size = New System.Drawing.Size(97, 83)
        Me._Calbox_9.TabIndex = 16
        Me._Calbox_9.UseMnemonic = False
        '
        '_Calbox_8
        '
        Me._Calbox_8.BackColor = System.Drawing.SystemColors.Window
        Me._Calbox_8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._Calbox_8.Cursor = System.Windows.Forms.Cursors.Default
        Me._Calbox_8.Dock = System.Windows.Forms.DockStyle.Fill
        Me._Calbox_8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Calbox_8.ForeColor = System.Drawing.SystemColors.WindowText
        Me._Calbox_8.Location = New System.Drawing.Point(106, 115)
        Me._Calbox_8.Margin = New System.Windows.Forms.Padding(1, 2, 1, 2)
        Me._Calbox_8.Name = "_Calbox_8"
        Me._Calbox_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Calbox_8.Size = New System.Drawing.Size(97, 83)
        Me._Calbox_8.TabIndex = 15
        Me._Calbox_8.UseMnemonic = False
        '
        '_Calbox_7
        '
        Me._Calbox_7.BackColor = System.Drawing.SystemColors.Window
        Me._Calbox_7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._Calbox_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._Calbox_7.Dock = System.Windows.Forms.DockStyle.Fill
        Me._Calbox_7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Calbox_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me._Calbox_7.Location = New System.Drawing.Point(7, 115)
        Me._Calbox_7.Margin = New System.Windows.Forms.Padding(1, 2, 1, 2)
        Me._Calbox_7.Name = "_Calbox_7"
        Me._Calbox_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Calbox_7.Size = New System.Drawing.Size(97, 83)
        Me._Calbox_7.TabIndex = 14
        Me._Calbox_7.UseMnemonic = False
        '
        '_Calbox_6
        '
        Me._Calbox_6.BackColor = System.Drawing.SystemColors.Window
        Me._Calbox_6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._Calbox_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._Calbox_6.Dock = System.Windows.Forms.DockStyle.Fill
        Me._Calbox_6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Calbox_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me._Calbox_6.Location = New System.Drawing.Point(601, 28)
        Me._Calbox_6.Margin = New System.Windows.Forms.Padding(1, 2, 1, 2)
        Me._Calbox_6.Name = "_Calbox_6"
        Me._Calbox_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Calbox_6.Size = New System.Drawing.Size(98, 83)
        Me._Calbox_6.TabIndex = 13
        Me._Calbox_6.UseMnemonic = False
        '
        '_Calbox_5
        '
        Me._Calbox_5.BackColor = System.Drawing.SystemColors.Window
        Me._Calbox_5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._Calbox_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._Calbox_5.Dock = System.Windows.Forms.DockStyle.Fill
        Me._Calbox_5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Calbox_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me._Calbox_5.Location = New System.Drawing.Point(502, 28)
        Me._Calbox_5.Margin = New System.Windows.Forms.Padding(1, 2, 1, 2)
        Me._Calbox_5.Name = "_Calbox_5"
        Me._Calbox_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Calbox_5.Size = New System.Drawing.Size(97, 83)
        Me._Calbox_5.TabIndex = 12
        Me._Calbox_5.UseMnemonic = False
        '
        '_Calbox_4
        '
        Me._Calbox_4.BackColor = System.Drawing.SystemColors.Window
        Me._Calbox_4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._Calbox_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._Calbox_4.Dock = System.Windows.Forms.DockStyle.Fill
        Me._Calbox_4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Calbox_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me._Calbox_4.Location = New System.Drawing.Point(403, 28)
        Me._Calbox_4.Margin = New System.Windows.Forms.Padding(1, 2, 1, 2)
        Me._Calbox_4.Name = "_Calbox_4"
        Me._Calbox_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Calbox_4.Size = New System.Drawing.Size(97, 83)
        Me._Calbox_4.TabIndex = 11
        Me._Calbox_4.UseMnemonic = False
        '
        '_Calbox_3
        '
        Me._Calbox_3.BackColor = System.Drawing.SystemColors.Window
        Me._Calbox_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._Calbox_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._Calbox_3.Dock = System.Windows.Forms.DockStyle.Fill
        Me._Calbox_3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Calbox_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me._Calbox_3.Location = New System.Drawing.Point(304, 28)
        Me._Calbox_3.Margin = New System.Windows.Forms.Padding(1, 2, 1, 2)
        Me._Calbox_3.Name = "_Calbox_3"
        Me._Calbox_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Calbox_3.Size = New System.Drawing.Size(97, 83)
        Me._Calbox_3.TabIndex = 10
        Me._Calbox_3.UseMnemonic = False
        '
        '_Calbox_2
        '
        Me._Calbox_2.BackColor = System.Drawing.SystemColors.Window
        Me._Calbox_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._Calbox_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._Calbox_2.Dock = System.Windows.Forms.DockStyle.Fill
        Me._Calbox_2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Calbox_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me._Calbox_2.Location = New System.Drawing.Point(205, 28)
        Me._Calbox_2.Margin = New System.Windows.Forms.Padding(1, 2, 1, 2)
        Me._Calbox_2.Name = "_Calbox_2"
        Me._Calbox_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Calbox_2.Size = New System.Drawing.Size(97, 83)
        Me._Calbox_2.TabIndex = 9
        Me._Calbox_2.UseMnemonic = False
        '
        '_Calbox_1
        '
        Me._Calbox_1.BackColor = System.Drawing.SystemColors.Window
        Me._Calbox_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._Calbox_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Calbox_1.Dock = System.Windows.Forms.DockStyle.Fill
        Me._Calbox_1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Calbox_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me._Calbox_1.Location = New System.Drawing.Point(106, 28)
        Me._Calbox_1.Margin = New System.Windows.Forms.Padding(1, 2, 1, 2)
        Me._Calbox_1.Name = "_Calbox_1"
        Me._Calbox_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Calbox_1.Size = New System.Drawing.Size(97, 83)
        Me._Calbox_1.TabIndex = 8
        Me._Calbox_1.UseMnemonic = False
        '
        '_Calbox_0
        '
        Me._Calbox_0.BackColor = System.Drawing.SystemColors.Window
        Me._Calbox_0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._Calbox_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Calbox_0.Dock = System.Windows.Forms.DockStyle.Fill
        Me._Calbox_0.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Calbox_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me._Calbox_0.Location = New System.Drawing.Point(7, 28)
        Me._Calbox_0.Margin = New System.Windows.Forms.Padding(1, 2, 1, 2)
        Me._Calbox_0.Name = "_Calbox_0"
        Me._Calbox_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Calbox_0.Size = New System.Drawing.Size(97, 83)
        Me._Calbox_0.TabIndex = 7
        Me._Calbox_0.UseMnemonic = False
        '
        '_lblDay_6
        '
        Me._lblDay_6.BackColor = System.Drawing.SystemColors.Control
        Me._lblDay_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblDay_6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblDay_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblDay_6.Location = New System.Drawing.Point(603, 6)
        Me._lblDay_6.Name = "_lblDay_6"
        Me._lblDay_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblDay_6.Size = New System.Drawing.Size(49, 20)
        Me._lblDay_6.TabIndex = 6
        Me._lblDay_6.Text = "SAT"
        Me._lblDay_6.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_lblDay_5
        '
        Me._lblDay_5.BackColor = System.Drawing.SystemColors.Control
        Me._lblDay_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblDay_5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblDay_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblDay_5.Location = New System.Drawing.Point(504, 6)
        Me._lblDay_5.Name = "_lblDay_5"
        Me._lblDay_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblDay_5.Size = New System.Drawing.Size(49, 20)
        Me._lblDay_5.TabIndex = 5
        Me._lblDay_5.Text = "FRI"
        Me._lblDay_5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_lblDay_4
        '
        Me._lblDay_4.BackColor = System.Drawing.SystemColors.Control
        Me._lblDay_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblDay_4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblDay_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblDay_4.Location = New System.Drawing.Point(405, 6)
        Me._lblDay_4.Name = "_lblDay_4"
        Me._lblDay_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblDay_4.Size = New System.Drawing.Size(55, 20)
        Me._lblDay_4.TabIndex = 4
        Me._lblDay_4.Text = "THU"
        Me._lblDay_4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_lblDay_3
        '
        Me._lblDay_3.BackColor = System.Drawing.SystemColors.Control
        Me._lblDay_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblDay_3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblDay_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblDay_3.Location = New System.Drawing.Point(306, 6)
        Me._lblDay_3.Name = "_lblDay_3"
        Me._lblDay_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblDay_3.Size = New System.Drawing.Size(55, 20)
        Me._lblDay_3.TabIndex = 3
        Me._lblDay_3.Text = "WED"
        Me._lblDay_3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_lblDay_2
        '
        Me._lblDay_2.BackColor = System.Drawing.SystemColors.Control
        Me._lblDay_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblDay_2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblDay_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblDay_2.Location = New System.Drawing.Point(207, 6)
        Me._lblDay_2.Name = "_lblDay_2"
        Me._lblDay_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblDay_2.Size = New System.Drawing.Size(55, 20)
        Me._lblDay_2.TabIndex = 2
        Me._lblDay_2.Text = "TUE"
        Me._lblDay_2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_lblDay_1
        '
        Me._lblDay_1.BackColor = System.Drawing.SystemColors.Control
        Me._lblDay_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblDay_1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblDay_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblDay_1.Location = New System.Drawing.Point(108, 6)
        Me._lblDay_1.Name = "_lblDay_1"
        Me._lblDay_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblDay_1.Size = New System.Drawing.Size(55, 20)
        Me._lblDay_1.TabIndex = 1
        Me._lblDay_1.Text = "MON"
        Me._lblDay_1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_lblDay_0
        '
        Me._lblDay_0.BackColor = System.Drawing.SystemColors.Control
        Me._lblDay_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblDay_0.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblDay_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblDay_0.Location = New System.Drawing.Point(9, 6)
        Me._lblDay_0.Name = "_lblDay_0"
        Me._lblDay_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblDay_0.Size = New System.Drawing.Size(56, 20)
        Me._lblDay_0.TabIndex = 0
        Me._lblDay_0.Text = "SUN"
        Me._lblDay_0.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 7
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 14.28571!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 14.28572!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 14.28572!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 14.28572!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 14.28572!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 14.28572!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 14.28572!))
        Me.TableLayoutPanel1.Controls.Add(Me._lblDay_1, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me._lblDay_0, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me._lblDay_2, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me._Calbox_41, 6, 6)
        Me.TableLayoutPanel1.Controls.Add(Me._lblDay_3, 3, 0)
        Me.TableLayoutPanel1.Controls.Add(Me._Calbox_40, 5, 6)
        Me.TableLayoutPanel1.Controls.Add(Me._lblDay_4, 4, 0)
        Me.TableLayoutPanel1.Controls.Add(Me._Calbox_39, 4, 6)
        Me.TableLayoutPanel1.Controls.Add(Me._lblDay_5, 5, 0)
        Me.TableLayoutPanel1.Controls.Add(Me._Calbox_38, 3, 6)
        Me.TableLayoutPanel1.Controls.Add(Me._lblDay_6, 6, 0)
        Me.TableLayoutPanel1.Controls.Add(Me._Calbox_37, 2, 6)
        Me.TableLayoutPanel1.Controls.Add(Me._Calbox_0, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me._Calbox_36, 1, 6)
        Me.TableLayoutPanel1.Controls.Add(Me._Calbox_1, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me._Calbox_35, 0, 6)
        Me.TableLayoutPanel1.Controls.Add(Me._Calbox_2, 2, 1)
        Me.TableLayoutPanel1.Controls.Add(Me._Calbox_34, 6, 5)
        Me.TableLayoutPanel1.Controls.Add(Me._Calbox_3, 3, 1)
        Me.TableLayoutPanel1.Controls.Add(Me._Calbox_33, 5, 5)
        Me.TableLayoutPanel1.Controls.Add(Me._Calbox_4, 4, 1)
        Me.TableLayoutPanel1.Controls.Add(Me._Calbox_32, 4, 5)
        Me.TableLayoutPanel1.Controls.Add(Me._Calbox_5, 5, 1)
        Me.TableLayoutPanel1.Controls.Add(Me._Calbox_31, 3, 5)
        Me.TableLayoutPanel1.Controls.Add(Me._Calbox_6, 6, 1)
        Me.TableLayoutPanel1.Controls.Add(Me._Calbox_30, 2, 5)
        Me.TableLayoutPanel1.Controls.Add(Me._Calbox_7, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me._Calbox_29, 1, 5)
        Me.TableLayoutPanel1.Controls.Add(Me._Calbox_8, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me._Calbox_28, 0, 5)
        Me.TableLayoutPanel1.Controls.Add(Me._Calbox_9, 2, 2)
        Me.TableLayoutPanel1.Controls.Add(Me._Calbox_27, 6, 4)
        Me.TableLayoutPanel1.Controls.Add(Me._Calbox_10, 3, 2)
        Me.TableLayoutPanel1.Controls.Add(Me._Calbox_26, 5, 4)
        Me.TableLayoutPanel1.Controls.Add(Me._Calbox_11, 4, 2)
        Me.TableLayoutPanel1.Controls.Add(Me._Calbox_25, 4, 4)
        Me.TableLayoutPanel1.Controls.Add(Me._Calbox_12, 5, 2)
        Me.TableLayoutPanel1.Controls.Add(Me._Calbox_24, 3, 4)
        Me.TableLayoutPanel1.Controls.Add(Me._Calbox_13, 6, 2)
        Me.TableLayoutPanel1.Controls.Add(Me._Calbox_23, 2, 4)
        Me.TableLayoutPanel1.Controls.Add(Me._Calbox_14, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me._Calbox_22, 1, 4)
        Me.TableLayoutPanel1.Controls.Add(Me._Calbox_15, 1, 3)
        Me.TableLayoutPanel1.Controls.Add(Me._Calbox_21, 0, 4)
        Me.TableLayoutPanel1.Controls.Add(Me._Calbox_16, 2, 3)
        Me.TableLayoutPanel1.Controls.Add(Me._Calbox_20, 6, 3)
        Me.TableLayoutPanel1.Controls.Add(Me._Calbox_17, 3, 3)
        Me.TableLayoutPanel1.Controls.Add(Me._Calbox_19, 5, 3)
        Me.TableLayoutPanel1.Controls.Add(Me._Calbox_18, 4, 3)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 31)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.Padding = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.TableLayoutPanel1.RowCount = 7
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(706, 555)
        Me.TableLayoutPanel1.TabIndex = 51
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PrintToolStripMenuItem, Me.ViewToolStripMenuItem, Me.WindowToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Padding = New System.Windows.Forms.Padding(6, 3, 0, 3)
        Me.MenuStrip1.Size = New System.Drawing.Size(706, 31)
        Me.MenuStrip1.TabIndex = 52
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'PrintToolStripMenuItem
        '
        Me.PrintToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EventListToolStripMenuItem, Me.PrintWeeklyCalendarToolStripMenuItem, Me.CalendarToolStripMenuItem, Me.SeveralMonthsToolStripMenuItem})
        Me.PrintToolStripMenuItem.Name = "PrintToolStripMenuItem"
        Me.PrintToolStripMenuItem.Size = New System.Drawing.Size(55, 25)
        Me.PrintToolStripMenuItem.Text = "Print"
        '
        'EventListToolStripMenuItem
        '
        Me.EventListToolStripMenuItem.Name = "EventListToolStripMenuItem"
        Me.EventListToolStripMenuItem.Size = New System.Drawing.Size(228, 26)
        Me.EventListToolStripMenuItem.Text = "Print Event List"
        '
        'PrintWeeklyCalendarToolStripMenuItem
        '
        Me.PrintWeeklyCalendarToolStripMenuItem.Name = "PrintWeeklyCalendarToolStripMenuItem"
        Me.PrintWeeklyCalendarToolStripMenuItem.Size = New System.Drawing.Size(228, 26)
        Me.PrintWeeklyCalendarToolStripMenuItem.Text = "Print weekly calendar"
        '
        'CalendarToolStripMenuItem
        '
        Me.CalendarToolStripMenuItem.Name = "CalendarToolStripMenuItem"
        Me.CalendarToolStripMenuItem.Size = New System.Drawing.Size(228, 26)
        Me.CalendarToolStripMenuItem.Text = "Print this calendar"
        '
        'SeveralMonthsToolStripMenuItem
        '
        Me.SeveralMonthsToolStripMenuItem.Name = "SeveralMonthsToolStripMenuItem"
        Me.SeveralMonthsToolStripMenuItem.Size = New System.Drawing.Size(228, 26)
        Me.SeveralMonthsToolStripMenuItem.Text = "Print several months"
        '
        'ViewToolStripMenuItem
        '
        Me.ViewToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ViewEventListToolStripMenuItem})
        Me.ViewToolStripMenuItem.Name = "ViewToolStripMenuItem"
        Me.ViewToolStripMenuItem.Size = New System.Drawing.Size(56, 25)
        Me.ViewToolStripMenuItem.Text = "View"
        '
        'ViewEventListToolStripMenuItem
        '
        Me.ViewEventListToolStripMenuItem.Name = "ViewEventListToolStripMenuItem"
        Me.ViewEventListToolStripMenuItem.Size = New System.Drawing.Size(184, 26)
        Me.ViewEventListToolStripMenuItem.Text = "View Event List"
        '
        'WindowToolStripMenuItem
        '
        Me.WindowToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CloseToolStripMenuItem})
        Me.WindowToolStripMenuItem.Name = "WindowToolStripMenuItem"
        Me.WindowToolStripMenuItem.Size = New System.Drawing.Size(80, 25)
        Me.WindowToolStripMenuItem.Text = "Window"
        '
        'CloseToolStripMenuItem
        '
        Me.CloseToolStripMenuItem.Name = "CloseToolStripMenuItem"
        Me.CloseToolStripMenuItem.Size = New System.Drawing.Size(118, 26)
        Me.CloseToolStripMenuItem.Text = "Close"
        '
        'frmMonthView
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 17.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(706, 652)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(39, 21)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MinimumSize = New System.Drawing.Size(624, 569)
        Me.Name = "frmMonthView"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "RMP - Monthly View"
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents PrintToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EventListToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CalendarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SeveralMonthsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ViewToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ViewEventListToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WindowToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CloseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmdExit As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PrintWeeklyCalendarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
#End Region
End Class
