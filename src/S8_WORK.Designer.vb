Partial Class S8_WORK
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(S8_WORK))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.pnlMe = New System.Windows.Forms.Panel
        Me.cmdHelp = New System.Windows.Forms.Button
        Me.cmdExit = New System.Windows.Forms.Button
        Me.ImageList_Exit = New System.Windows.Forms.ImageList(Me.components)
        Me.Trigger = New System.Windows.Forms.Label
        Me.lbFontText = New System.Windows.Forms.Label
        Me.lbFontColor = New System.Windows.Forms.Label
        Me.lbMe = New System.Windows.Forms.Label
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog
        Me.fgTable = New System.Windows.Forms.DataGridView
        Me.colNo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colActual = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colInput = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colColor = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.lb_Step = New System.Windows.Forms.Label
        Me.lb_Time1 = New System.Windows.Forms.Label
        Me.lbStep = New System.Windows.Forms.Label
        Me.lbTime = New System.Windows.Forms.Label
        Me.pnlRecorder1 = New System.Windows.Forms.Panel
        Me.pnlRecorder = New System.Windows.Forms.Panel
        Me.lbS1 = New System.Windows.Forms.Label
        Me.lbO1 = New System.Windows.Forms.Label
        Me.lbR1 = New System.Windows.Forms.Label
        Me.lbS = New System.Windows.Forms.Label
        Me.cboRec = New System.Windows.Forms.ComboBox
        Me.pnlStop = New System.Windows.Forms.Panel
        Me.txtStop = New System.Windows.Forms.TextBox
        Me.lbRecorded = New System.Windows.Forms.Label
        Me.lbR = New System.Windows.Forms.Label
        Me.lbOverview = New System.Windows.Forms.Label
        Me.lbO = New System.Windows.Forms.Label
        Me.pnlCmdRec = New System.Windows.Forms.Panel
        Me.cmdRecNew = New System.Windows.Forms.Button
        Me.cmdRecRun = New System.Windows.Forms.Button
        Me.cmdRecStop = New System.Windows.Forms.Button
        Me.lbRecT = New System.Windows.Forms.Label
        Me.pnlController1 = New System.Windows.Forms.Panel
        Me.pnlController = New System.Windows.Forms.Panel
        Me.pnlController2 = New System.Windows.Forms.Panel
        Me.pnlLlim = New System.Windows.Forms.Panel
        Me.txt_Llim = New System.Windows.Forms.TextBox
        Me.imgCtrl = New System.Windows.Forms.PictureBox
        Me.pnlIncr = New System.Windows.Forms.Panel
        Me.txt_Incr = New System.Windows.Forms.TextBox
        Me.lbLl = New System.Windows.Forms.Label
        Me.pnlWiso = New System.Windows.Forms.Panel
        Me.txt_Wiso = New System.Windows.Forms.TextBox
        Me._Line1_0 = New System.Windows.Forms.Label
        Me.pnlUlim = New System.Windows.Forms.Panel
        Me.txt_Ulim = New System.Windows.Forms.TextBox
        Me.lbIncr = New System.Windows.Forms.Label
        Me._Line1_1 = New System.Windows.Forms.Label
        Me.lbFin = New System.Windows.Forms.Label
        Me.lbSet = New System.Windows.Forms.Label
        Me.lbUl = New System.Windows.Forms.Label
        Me.lbSetpoint = New System.Windows.Forms.Label
        Me.pnlCmdCtrl = New System.Windows.Forms.Panel
        Me.cmdPID = New System.Windows.Forms.Button
        Me.cmdIso = New System.Windows.Forms.Button
        Me.imlButtons42x42 = New System.Windows.Forms.ImageList(Me.components)
        Me.cmdOff = New System.Windows.Forms.Button
        Me.cmdDyn = New System.Windows.Forms.Button
        Me.lbCtrl = New System.Windows.Forms.Label
        Me.imlButtons48x32 = New System.Windows.Forms.ImageList(Me.components)
        Me.pnlProgram1 = New System.Windows.Forms.Panel
        Me.pnlProgram = New System.Windows.Forms.Panel
        Me.lb_Time2 = New System.Windows.Forms.Label
        Me.cmdProgReset = New System.Windows.Forms.Button
        Me.lb_ProgStatus = New System.Windows.Forms.Label
        Me.lbProgStatus = New System.Windows.Forms.Label
        Me.lb_ProgFilename = New System.Windows.Forms.Label
        Me.lbProgFilename = New System.Windows.Forms.Label
        Me.pnlCmdProg = New System.Windows.Forms.Panel
        Me.cmdProgRun = New System.Windows.Forms.Button
        Me.cmdProgStop = New System.Windows.Forms.Button
        Me.cmdProgram = New System.Windows.Forms.Button
        Me.lbProgram = New System.Windows.Forms.Label
        Me.pnlTable = New System.Windows.Forms.Panel
        Me.pnlCmdWork = New System.Windows.Forms.Panel
        Me.cmdReport = New System.Windows.Forms.Button
        Me.cmdSave = New System.Windows.Forms.Button
        Me.TabWork = New System.Windows.Forms.TabControl
        Me.TabGraph = New System.Windows.Forms.TabPage
        Me.pnlCurve = New System.Windows.Forms.Panel
        Me.cmd_noP = New System.Windows.Forms.Button
        Me.cmd_noT = New System.Windows.Forms.Button
        Me.cmd_dTdt = New System.Windows.Forms.Button
        Me.cmd_Trel = New System.Windows.Forms.Button
        Me.cmd_DateTime = New System.Windows.Forms.Button
        Me.cmd_scale_Pmax = New System.Windows.Forms.Button
        Me.cmd_dPdt = New System.Windows.Forms.Button
        Me.cmd_Pabs = New System.Windows.Forms.Button
        Me.cmd_Tabs = New System.Windows.Forms.Button
        Me.cmd_scale_Pmin = New System.Windows.Forms.Button
        Me.cmd_scale_Tmin = New System.Windows.Forms.Button
        Me.cmd_scale_Tmax = New System.Windows.Forms.Button
        Me.txtNote = New System.Windows.Forms.TextBox
        Me.lbTool = New System.Windows.Forms.Label
        Me.lbXY = New System.Windows.Forms.Label
        Me.picSep_M1 = New System.Windows.Forms.PictureBox
        Me.picTime = New System.Windows.Forms.PictureBox
        Me.picScaleT = New System.Windows.Forms.PictureBox
        Me.picScaleP = New System.Windows.Forms.PictureBox
        Me.picCurve = New System.Windows.Forms.PictureBox
        Me.pnlCmdGraph = New System.Windows.Forms.Panel
        Me.cmdExport = New System.Windows.Forms.Button
        Me.cmdOver = New System.Windows.Forms.Button
        Me.cmdClear = New System.Windows.Forms.Button
        Me.cmdPart = New System.Windows.Forms.Button
        Me.cmdCross = New System.Windows.Forms.Button
        Me.cmdYX = New System.Windows.Forms.Button
        Me.cmdNote = New System.Windows.Forms.Button
        Me.cmdDiff = New System.Windows.Forms.Button
        Me.TabCtrl = New System.Windows.Forms.TabPage
        Me.pnlInfo1 = New System.Windows.Forms.Panel
        Me.pnlInfo = New System.Windows.Forms.Panel
        Me.lbParam = New System.Windows.Forms.Label
        Me.lbLoaded = New System.Windows.Forms.Label
        Me.cmdInfo = New System.Windows.Forms.Button
        Me.lb_torrirel = New System.Windows.Forms.Label
        Me.lbComment = New System.Windows.Forms.Label
        Me.lb_filename = New System.Windows.Forms.Label
        Me.pnl_plant = New System.Windows.Forms.Panel
        Me.txt_plant = New System.Windows.Forms.TextBox
        Me.lb_plant = New System.Windows.Forms.Label
        Me.lb_site = New System.Windows.Forms.Label
        Me.pnl_site = New System.Windows.Forms.Panel
        Me.txt_site = New System.Windows.Forms.TextBox
        Me.lb_name = New System.Windows.Forms.Label
        Me.lb_fname = New System.Windows.Forms.Label
        Me.pnl_name = New System.Windows.Forms.Panel
        Me.txt_name = New System.Windows.Forms.TextBox
        Me.pnlComment = New System.Windows.Forms.Panel
        Me.txt_comment = New System.Windows.Forms.TextBox
        Me.pnlProd_1 = New System.Windows.Forms.Panel
        Me.txt_app = New System.Windows.Forms.TextBox
        Me.ProdLabel_1 = New System.Windows.Forms.Label
        Me.ProdLabel_2 = New System.Windows.Forms.Label
        Me.pnlProd_2 = New System.Windows.Forms.Panel
        Me.txt_product = New System.Windows.Forms.TextBox
        Me.ProdLabel_3 = New System.Windows.Forms.Label
        Me.ProdLabel_4 = New System.Windows.Forms.Label
        Me.pnlProd_3 = New System.Windows.Forms.Panel
        Me.txt_customer = New System.Windows.Forms.TextBox
        Me.picTime_print = New System.Windows.Forms.PictureBox
        Me.picScaleP_print = New System.Windows.Forms.PictureBox
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.picScaleT_print = New System.Windows.Forms.PictureBox
        Me.picClip = New System.Windows.Forms.PictureBox
        Me.picCurve_print = New System.Windows.Forms.PictureBox
        Me.pnlMe.SuspendLayout()
        CType(Me.fgTable, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlRecorder1.SuspendLayout()
        Me.pnlRecorder.SuspendLayout()
        Me.pnlStop.SuspendLayout()
        Me.pnlCmdRec.SuspendLayout()
        Me.pnlController1.SuspendLayout()
        Me.pnlController.SuspendLayout()
        Me.pnlController2.SuspendLayout()
        Me.pnlLlim.SuspendLayout()
        CType(Me.imgCtrl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlIncr.SuspendLayout()
        Me.pnlWiso.SuspendLayout()
        Me.pnlUlim.SuspendLayout()
        Me.pnlCmdCtrl.SuspendLayout()
        Me.pnlProgram1.SuspendLayout()
        Me.pnlProgram.SuspendLayout()
        Me.pnlCmdProg.SuspendLayout()
        Me.pnlTable.SuspendLayout()
        Me.pnlCmdWork.SuspendLayout()
        Me.TabWork.SuspendLayout()
        Me.TabGraph.SuspendLayout()
        Me.pnlCurve.SuspendLayout()
        CType(Me.picSep_M1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picTime, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picScaleT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picScaleP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picCurve, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlCmdGraph.SuspendLayout()
        Me.TabCtrl.SuspendLayout()
        Me.pnlInfo1.SuspendLayout()
        Me.pnlInfo.SuspendLayout()
        Me.pnl_plant.SuspendLayout()
        Me.pnl_site.SuspendLayout()
        Me.pnl_name.SuspendLayout()
        Me.pnlComment.SuspendLayout()
        Me.pnlProd_1.SuspendLayout()
        Me.pnlProd_2.SuspendLayout()
        Me.pnlProd_3.SuspendLayout()
        CType(Me.picTime_print, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picScaleP_print, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picScaleT_print, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picClip, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picCurve_print, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlMe
        '
        Me.pnlMe.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(90, Byte), Integer), CType(CType(158, Byte), Integer))
        Me.pnlMe.Controls.Add(Me.cmdHelp)
        Me.pnlMe.Controls.Add(Me.cmdExit)
        Me.pnlMe.Controls.Add(Me.Trigger)
        Me.pnlMe.Controls.Add(Me.lbFontText)
        Me.pnlMe.Controls.Add(Me.lbFontColor)
        Me.pnlMe.Controls.Add(Me.lbMe)
        Me.pnlMe.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlMe.Location = New System.Drawing.Point(0, 0)
        Me.pnlMe.Name = "pnlMe"
        Me.pnlMe.Size = New System.Drawing.Size(1166, 40)
        Me.pnlMe.TabIndex = 216
        '
        'cmdHelp
        '
        Me.cmdHelp.BackColor = System.Drawing.Color.Transparent
        Me.cmdHelp.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdHelp.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.cmdHelp.FlatAppearance.BorderSize = 0
        Me.cmdHelp.FlatAppearance.CheckedBackColor = System.Drawing.Color.Transparent
        Me.cmdHelp.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdHelp.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdHelp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdHelp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdHelp.Image = CType(resources.GetObject("cmdHelp.Image"), System.Drawing.Image)
        Me.cmdHelp.Location = New System.Drawing.Point(1007, 4)
        Me.cmdHelp.Name = "cmdHelp"
        Me.cmdHelp.Size = New System.Drawing.Size(32, 32)
        Me.cmdHelp.TabIndex = 217
        Me.cmdHelp.TabStop = False
        Me.cmdHelp.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.cmdHelp, " help ")
        Me.cmdHelp.UseVisualStyleBackColor = False
        Me.cmdHelp.Visible = False
        '
        'cmdExit
        '
        Me.cmdExit.BackColor = System.Drawing.Color.Transparent
        Me.cmdExit.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdExit.FlatAppearance.BorderSize = 0
        Me.cmdExit.FlatAppearance.CheckedBackColor = System.Drawing.Color.Transparent
        Me.cmdExit.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdExit.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdExit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdExit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdExit.ImageIndex = 0
        Me.cmdExit.ImageList = Me.ImageList_Exit
        Me.cmdExit.Location = New System.Drawing.Point(1114, 4)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.Size = New System.Drawing.Size(48, 32)
        Me.cmdExit.TabIndex = 216
        Me.cmdExit.TabStop = False
        Me.cmdExit.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdExit.UseVisualStyleBackColor = False
        '
        'ImageList_Exit
        '
        Me.ImageList_Exit.ImageStream = CType(resources.GetObject("ImageList_Exit.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList_Exit.TransparentColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ImageList_Exit.Images.SetKeyName(0, "W10_Exit_0.png")
        Me.ImageList_Exit.Images.SetKeyName(1, "W10_Exit_1.png")
        '
        'Trigger
        '
        Me.Trigger.BackColor = System.Drawing.Color.Yellow
        Me.Trigger.Cursor = System.Windows.Forms.Cursors.Default
        Me.Trigger.ForeColor = System.Drawing.Color.Black
        Me.Trigger.Location = New System.Drawing.Point(430, 14)
        Me.Trigger.Name = "Trigger"
        Me.Trigger.Size = New System.Drawing.Size(13, 13)
        Me.Trigger.TabIndex = 215
        Me.Trigger.Visible = False
        '
        'lbFontText
        '
        Me.lbFontText.AutoSize = True
        Me.lbFontText.BackColor = System.Drawing.Color.Transparent
        Me.lbFontText.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbFontText.Location = New System.Drawing.Point(379, 9)
        Me.lbFontText.Name = "lbFontText"
        Me.lbFontText.Size = New System.Drawing.Size(13, 15)
        Me.lbFontText.TabIndex = 167
        Me.lbFontText.Text = "F"
        Me.lbFontText.Visible = False
        '
        'lbFontColor
        '
        Me.lbFontColor.AutoSize = True
        Me.lbFontColor.BackColor = System.Drawing.Color.Transparent
        Me.lbFontColor.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbFontColor.Location = New System.Drawing.Point(332, 9)
        Me.lbFontColor.Name = "lbFontColor"
        Me.lbFontColor.Size = New System.Drawing.Size(17, 18)
        Me.lbFontColor.TabIndex = 166
        Me.lbFontColor.Text = "F"
        Me.lbFontColor.Visible = False
        '
        'lbMe
        '
        Me.lbMe.AutoSize = True
        Me.lbMe.BackColor = System.Drawing.Color.Transparent
        Me.lbMe.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbMe.ForeColor = System.Drawing.Color.White
        Me.lbMe.Location = New System.Drawing.Point(18, 12)
        Me.lbMe.Name = "lbMe"
        Me.lbMe.Size = New System.Drawing.Size(38, 17)
        Me.lbMe.TabIndex = 157
        Me.lbMe.Text = "Work"
        Me.lbMe.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ColorDialog1
        '
        Me.ColorDialog1.AnyColor = True
        Me.ColorDialog1.FullOpen = True
        '
        'fgTable
        '
        Me.fgTable.AllowUserToAddRows = False
        Me.fgTable.AllowUserToDeleteRows = False
        Me.fgTable.AllowUserToResizeColumns = False
        Me.fgTable.AllowUserToResizeRows = False
        Me.fgTable.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.fgTable.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.fgTable.CausesValidation = False
        Me.fgTable.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        Me.fgTable.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(206, Byte), Integer), CType(CType(211, Byte), Integer), CType(CType(216, Byte), Integer))
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(206, Byte), Integer), CType(CType(211, Byte), Integer), CType(CType(216, Byte), Integer))
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.Black
        Me.fgTable.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.fgTable.ColumnHeadersHeight = 25
        Me.fgTable.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.fgTable.ColumnHeadersVisible = False
        Me.fgTable.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colNo, Me.colActual, Me.colInput, Me.colColor})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(239, Byte), Integer))
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(239, Byte), Integer))
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.fgTable.DefaultCellStyle = DataGridViewCellStyle2
        Me.fgTable.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.fgTable.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.fgTable.EnableHeadersVisualStyles = False
        Me.fgTable.GridColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.fgTable.Location = New System.Drawing.Point(1, 48)
        Me.fgTable.MultiSelect = False
        Me.fgTable.Name = "fgTable"
        Me.fgTable.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.fgTable.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.fgTable.RowHeadersVisible = False
        Me.fgTable.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.fgTable.RowTemplate.Height = 20
        Me.fgTable.RowTemplate.ReadOnly = False
        Me.fgTable.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.fgTable.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.fgTable.ShowCellErrors = False
        Me.fgTable.ShowCellToolTips = False
        Me.fgTable.ShowEditingIcon = False
        Me.fgTable.ShowRowErrors = False
        Me.fgTable.Size = New System.Drawing.Size(354, 583)
        Me.fgTable.TabIndex = 217
        Me.fgTable.TabStop = False
        Me.fgTable.Visible = False
        '
        'colNo
        '
        Me.colNo.Frozen = True
        Me.colNo.HeaderText = "no"
        Me.colNo.Name = "colNo"
        Me.colNo.ReadOnly = True
        Me.colNo.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colNo.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colNo.Width = 60
        '
        'colActual
        '
        Me.colActual.Frozen = True
        Me.colActual.HeaderText = "actual"
        Me.colActual.Name = "colActual"
        Me.colActual.ReadOnly = True
        Me.colActual.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colActual.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colActual.Width = 60
        '
        'colInput
        '
        Me.colInput.Frozen = True
        Me.colInput.HeaderText = "input"
        Me.colInput.Name = "colInput"
        Me.colInput.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colInput.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colInput.Width = 60
        '
        'colColor
        '
        Me.colColor.Frozen = True
        Me.colColor.HeaderText = "color"
        Me.colColor.Name = "colColor"
        Me.colColor.ReadOnly = True
        Me.colColor.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colColor.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colColor.Width = 60
        '
        'lb_Step
        '
        Me.lb_Step.BackColor = System.Drawing.Color.Transparent
        Me.lb_Step.Cursor = System.Windows.Forms.Cursors.Default
        Me.lb_Step.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_Step.ForeColor = System.Drawing.Color.Black
        Me.lb_Step.Location = New System.Drawing.Point(6, 92)
        Me.lb_Step.Name = "lb_Step"
        Me.lb_Step.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lb_Step.Size = New System.Drawing.Size(75, 24)
        Me.lb_Step.TabIndex = 34
        Me.lb_Step.Text = "step"
        Me.lb_Step.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lb_Time1
        '
        Me.lb_Time1.BackColor = System.Drawing.Color.Transparent
        Me.lb_Time1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lb_Time1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_Time1.ForeColor = System.Drawing.Color.Black
        Me.lb_Time1.Location = New System.Drawing.Point(6, 120)
        Me.lb_Time1.Name = "lb_Time1"
        Me.lb_Time1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lb_Time1.Size = New System.Drawing.Size(75, 24)
        Me.lb_Time1.TabIndex = 33
        Me.lb_Time1.Text = "interval"
        Me.lb_Time1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbStep
        '
        Me.lbStep.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbStep.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbStep.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lbStep.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbStep.ForeColor = System.Drawing.Color.Black
        Me.lbStep.Location = New System.Drawing.Point(89, 92)
        Me.lbStep.Margin = New System.Windows.Forms.Padding(5)
        Me.lbStep.Name = "lbStep"
        Me.lbStep.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbStep.Size = New System.Drawing.Size(73, 24)
        Me.lbStep.TabIndex = 32
        Me.lbStep.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbTime
        '
        Me.lbTime.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbTime.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbTime.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lbTime.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbTime.ForeColor = System.Drawing.Color.Black
        Me.lbTime.Location = New System.Drawing.Point(89, 120)
        Me.lbTime.Margin = New System.Windows.Forms.Padding(5)
        Me.lbTime.Name = "lbTime"
        Me.lbTime.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbTime.Size = New System.Drawing.Size(73, 24)
        Me.lbTime.TabIndex = 31
        Me.lbTime.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlRecorder1
        '
        Me.pnlRecorder1.BackColor = System.Drawing.Color.White
        Me.pnlRecorder1.Controls.Add(Me.pnlRecorder)
        Me.pnlRecorder1.Location = New System.Drawing.Point(412, 8)
        Me.pnlRecorder1.Margin = New System.Windows.Forms.Padding(8)
        Me.pnlRecorder1.Name = "pnlRecorder1"
        Me.pnlRecorder1.Padding = New System.Windows.Forms.Padding(1)
        Me.pnlRecorder1.Size = New System.Drawing.Size(362, 182)
        Me.pnlRecorder1.TabIndex = 221
        '
        'pnlRecorder
        '
        Me.pnlRecorder.BackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.pnlRecorder.Controls.Add(Me.lbS1)
        Me.pnlRecorder.Controls.Add(Me.lbO1)
        Me.pnlRecorder.Controls.Add(Me.lbR1)
        Me.pnlRecorder.Controls.Add(Me.lbS)
        Me.pnlRecorder.Controls.Add(Me.cboRec)
        Me.pnlRecorder.Controls.Add(Me.pnlStop)
        Me.pnlRecorder.Controls.Add(Me.lbRecorded)
        Me.pnlRecorder.Controls.Add(Me.lbR)
        Me.pnlRecorder.Controls.Add(Me.lbOverview)
        Me.pnlRecorder.Controls.Add(Me.lbO)
        Me.pnlRecorder.Controls.Add(Me.pnlCmdRec)
        Me.pnlRecorder.Controls.Add(Me.lbRecT)
        Me.pnlRecorder.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlRecorder.Location = New System.Drawing.Point(1, 1)
        Me.pnlRecorder.Name = "pnlRecorder"
        Me.pnlRecorder.Size = New System.Drawing.Size(360, 180)
        Me.pnlRecorder.TabIndex = 0
        '
        'lbS1
        '
        Me.lbS1.BackColor = System.Drawing.Color.Transparent
        Me.lbS1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbS1.Location = New System.Drawing.Point(260, 97)
        Me.lbS1.Name = "lbS1"
        Me.lbS1.Size = New System.Drawing.Size(40, 24)
        Me.lbS1.TabIndex = 246
        Me.lbS1.Text = "[h]"
        Me.lbS1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbO1
        '
        Me.lbO1.BackColor = System.Drawing.Color.Transparent
        Me.lbO1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbO1.Location = New System.Drawing.Point(260, 69)
        Me.lbO1.Name = "lbO1"
        Me.lbO1.Size = New System.Drawing.Size(40, 24)
        Me.lbO1.TabIndex = 245
        Me.lbO1.Text = "[h]"
        Me.lbO1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbR1
        '
        Me.lbR1.BackColor = System.Drawing.Color.Transparent
        Me.lbR1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbR1.Location = New System.Drawing.Point(260, 41)
        Me.lbR1.Name = "lbR1"
        Me.lbR1.Size = New System.Drawing.Size(40, 24)
        Me.lbR1.TabIndex = 244
        Me.lbR1.Text = "[h]"
        Me.lbR1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbS
        '
        Me.lbS.BackColor = System.Drawing.Color.Transparent
        Me.lbS.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbS.Location = New System.Drawing.Point(3, 97)
        Me.lbS.Name = "lbS"
        Me.lbS.Size = New System.Drawing.Size(138, 24)
        Me.lbS.TabIndex = 243
        Me.lbS.Text = "after recording of"
        Me.lbS.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboRec
        '
        Me.cboRec.BackColor = System.Drawing.Color.White
        Me.cboRec.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboRec.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawVariable
        Me.cboRec.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboRec.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cboRec.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboRec.ForeColor = System.Drawing.Color.Black
        Me.cboRec.ItemHeight = 30
        Me.cboRec.Location = New System.Drawing.Point(23, 130)
        Me.cboRec.Margin = New System.Windows.Forms.Padding(0)
        Me.cboRec.Name = "cboRec"
        Me.cboRec.Size = New System.Drawing.Size(266, 36)
        Me.cboRec.TabIndex = 242
        Me.ToolTip1.SetToolTip(Me.cboRec, " recording   ")
        Me.cboRec.Visible = False
        '
        'pnlStop
        '
        Me.pnlStop.BackColor = System.Drawing.Color.White
        Me.pnlStop.Controls.Add(Me.txtStop)
        Me.pnlStop.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlStop.Location = New System.Drawing.Point(153, 97)
        Me.pnlStop.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlStop.Name = "pnlStop"
        Me.pnlStop.Padding = New System.Windows.Forms.Padding(1, 4, 1, 4)
        Me.pnlStop.Size = New System.Drawing.Size(97, 24)
        Me.pnlStop.TabIndex = 238
        '
        'txtStop
        '
        Me.txtStop.AcceptsReturn = True
        Me.txtStop.BackColor = System.Drawing.Color.White
        Me.txtStop.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtStop.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtStop.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtStop.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtStop.ForeColor = System.Drawing.Color.Black
        Me.txtStop.Location = New System.Drawing.Point(1, 4)
        Me.txtStop.MaxLength = 126
        Me.txtStop.Name = "txtStop"
        Me.txtStop.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtStop.Size = New System.Drawing.Size(95, 16)
        Me.txtStop.TabIndex = 3
        Me.txtStop.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbRecorded
        '
        Me.lbRecorded.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbRecorded.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbRecorded.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lbRecorded.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbRecorded.ForeColor = System.Drawing.Color.Black
        Me.lbRecorded.Location = New System.Drawing.Point(153, 41)
        Me.lbRecorded.Margin = New System.Windows.Forms.Padding(5)
        Me.lbRecorded.Name = "lbRecorded"
        Me.lbRecorded.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbRecorded.Size = New System.Drawing.Size(97, 24)
        Me.lbRecorded.TabIndex = 184
        Me.lbRecorded.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbR
        '
        Me.lbR.BackColor = System.Drawing.Color.Transparent
        Me.lbR.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbR.Location = New System.Drawing.Point(3, 41)
        Me.lbR.Name = "lbR"
        Me.lbR.Size = New System.Drawing.Size(138, 24)
        Me.lbR.TabIndex = 183
        Me.lbR.Text = "recorded"
        Me.lbR.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbOverview
        '
        Me.lbOverview.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbOverview.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbOverview.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lbOverview.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbOverview.ForeColor = System.Drawing.Color.Black
        Me.lbOverview.Location = New System.Drawing.Point(153, 69)
        Me.lbOverview.Margin = New System.Windows.Forms.Padding(5)
        Me.lbOverview.Name = "lbOverview"
        Me.lbOverview.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbOverview.Size = New System.Drawing.Size(97, 24)
        Me.lbOverview.TabIndex = 180
        Me.lbOverview.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbO
        '
        Me.lbO.BackColor = System.Drawing.Color.Transparent
        Me.lbO.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbO.Location = New System.Drawing.Point(3, 69)
        Me.lbO.Name = "lbO"
        Me.lbO.Size = New System.Drawing.Size(138, 24)
        Me.lbO.TabIndex = 178
        Me.lbO.Text = "maximum length"
        Me.lbO.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'pnlCmdRec
        '
        Me.pnlCmdRec.BackColor = System.Drawing.Color.FromArgb(CType(CType(147, Byte), Integer), CType(CType(180, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.pnlCmdRec.Controls.Add(Me.cmdRecNew)
        Me.pnlCmdRec.Controls.Add(Me.cmdRecRun)
        Me.pnlCmdRec.Controls.Add(Me.cmdRecStop)
        Me.pnlCmdRec.Cursor = System.Windows.Forms.Cursors.Default
        Me.pnlCmdRec.Dock = System.Windows.Forms.DockStyle.Right
        Me.pnlCmdRec.ForeColor = System.Drawing.SystemColors.ControlText
        Me.pnlCmdRec.Location = New System.Drawing.Point(304, 25)
        Me.pnlCmdRec.Name = "pnlCmdRec"
        Me.pnlCmdRec.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.pnlCmdRec.Size = New System.Drawing.Size(56, 155)
        Me.pnlCmdRec.TabIndex = 224
        Me.pnlCmdRec.TabStop = True
        '
        'cmdRecNew
        '
        Me.cmdRecNew.BackColor = System.Drawing.Color.Transparent
        Me.cmdRecNew.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdRecNew.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.cmdRecNew.FlatAppearance.CheckedBackColor = System.Drawing.Color.Transparent
        Me.cmdRecNew.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdRecNew.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdRecNew.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdRecNew.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdRecNew.Image = CType(resources.GetObject("cmdRecNew.Image"), System.Drawing.Image)
        Me.cmdRecNew.Location = New System.Drawing.Point(7, 7)
        Me.cmdRecNew.Name = "cmdRecNew"
        Me.cmdRecNew.Size = New System.Drawing.Size(42, 42)
        Me.cmdRecNew.TabIndex = 175
        Me.cmdRecNew.TabStop = False
        Me.cmdRecNew.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.cmdRecNew, " create a new Torrirel-file ")
        Me.cmdRecNew.UseVisualStyleBackColor = False
        '
        'cmdRecRun
        '
        Me.cmdRecRun.BackColor = System.Drawing.Color.Transparent
        Me.cmdRecRun.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdRecRun.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.cmdRecRun.FlatAppearance.CheckedBackColor = System.Drawing.Color.Transparent
        Me.cmdRecRun.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdRecRun.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdRecRun.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdRecRun.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdRecRun.Image = CType(resources.GetObject("cmdRecRun.Image"), System.Drawing.Image)
        Me.cmdRecRun.Location = New System.Drawing.Point(7, 55)
        Me.cmdRecRun.Name = "cmdRecRun"
        Me.cmdRecRun.Size = New System.Drawing.Size(42, 42)
        Me.cmdRecRun.TabIndex = 176
        Me.cmdRecRun.TabStop = False
        Me.cmdRecRun.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.cmdRecRun, " start/resume data acquisition ")
        Me.cmdRecRun.UseVisualStyleBackColor = False
        '
        'cmdRecStop
        '
        Me.cmdRecStop.BackColor = System.Drawing.Color.Transparent
        Me.cmdRecStop.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdRecStop.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.cmdRecStop.FlatAppearance.CheckedBackColor = System.Drawing.Color.Transparent
        Me.cmdRecStop.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdRecStop.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdRecStop.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdRecStop.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdRecStop.Image = CType(resources.GetObject("cmdRecStop.Image"), System.Drawing.Image)
        Me.cmdRecStop.Location = New System.Drawing.Point(7, 55)
        Me.cmdRecStop.Name = "cmdRecStop"
        Me.cmdRecStop.Size = New System.Drawing.Size(42, 42)
        Me.cmdRecStop.TabIndex = 177
        Me.cmdRecStop.TabStop = False
        Me.cmdRecStop.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.cmdRecStop, " stop data acquisition ")
        Me.cmdRecStop.UseVisualStyleBackColor = False
        '
        'lbRecT
        '
        Me.lbRecT.BackColor = System.Drawing.Color.FromArgb(CType(CType(206, Byte), Integer), CType(CType(211, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.lbRecT.Dock = System.Windows.Forms.DockStyle.Top
        Me.lbRecT.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbRecT.Location = New System.Drawing.Point(0, 0)
        Me.lbRecT.Name = "lbRecT"
        Me.lbRecT.Size = New System.Drawing.Size(360, 25)
        Me.lbRecT.TabIndex = 2
        Me.lbRecT.Text = "  recorder "
        Me.lbRecT.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnlController1
        '
        Me.pnlController1.BackColor = System.Drawing.Color.White
        Me.pnlController1.Controls.Add(Me.pnlController)
        Me.pnlController1.Location = New System.Drawing.Point(412, 212)
        Me.pnlController1.Margin = New System.Windows.Forms.Padding(8)
        Me.pnlController1.Name = "pnlController1"
        Me.pnlController1.Padding = New System.Windows.Forms.Padding(1)
        Me.pnlController1.Size = New System.Drawing.Size(362, 229)
        Me.pnlController1.TabIndex = 222
        '
        'pnlController
        '
        Me.pnlController.BackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.pnlController.Controls.Add(Me.pnlController2)
        Me.pnlController.Controls.Add(Me.pnlCmdCtrl)
        Me.pnlController.Controls.Add(Me.lbCtrl)
        Me.pnlController.Location = New System.Drawing.Point(1, 1)
        Me.pnlController.Name = "pnlController"
        Me.pnlController.Size = New System.Drawing.Size(360, 227)
        Me.pnlController.TabIndex = 0
        '
        'pnlController2
        '
        Me.pnlController2.BackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.pnlController2.Controls.Add(Me.pnlLlim)
        Me.pnlController2.Controls.Add(Me.imgCtrl)
        Me.pnlController2.Controls.Add(Me.pnlIncr)
        Me.pnlController2.Controls.Add(Me.lbLl)
        Me.pnlController2.Controls.Add(Me.pnlWiso)
        Me.pnlController2.Controls.Add(Me._Line1_0)
        Me.pnlController2.Controls.Add(Me.pnlUlim)
        Me.pnlController2.Controls.Add(Me.lbIncr)
        Me.pnlController2.Controls.Add(Me._Line1_1)
        Me.pnlController2.Controls.Add(Me.lbFin)
        Me.pnlController2.Controls.Add(Me.lbSet)
        Me.pnlController2.Controls.Add(Me.lbUl)
        Me.pnlController2.Controls.Add(Me.lbSetpoint)
        Me.pnlController2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlController2.Location = New System.Drawing.Point(0, 25)
        Me.pnlController2.Name = "pnlController2"
        Me.pnlController2.Size = New System.Drawing.Size(304, 202)
        Me.pnlController2.TabIndex = 233
        '
        'pnlLlim
        '
        Me.pnlLlim.BackColor = System.Drawing.Color.White
        Me.pnlLlim.Controls.Add(Me.txt_Llim)
        Me.pnlLlim.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlLlim.Location = New System.Drawing.Point(89, 168)
        Me.pnlLlim.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlLlim.Name = "pnlLlim"
        Me.pnlLlim.Padding = New System.Windows.Forms.Padding(1, 4, 1, 4)
        Me.pnlLlim.Size = New System.Drawing.Size(73, 24)
        Me.pnlLlim.TabIndex = 240
        '
        'txt_Llim
        '
        Me.txt_Llim.AcceptsReturn = True
        Me.txt_Llim.BackColor = System.Drawing.Color.White
        Me.txt_Llim.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txt_Llim.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_Llim.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txt_Llim.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Llim.ForeColor = System.Drawing.Color.Black
        Me.txt_Llim.Location = New System.Drawing.Point(1, 4)
        Me.txt_Llim.MaxLength = 126
        Me.txt_Llim.Name = "txt_Llim"
        Me.txt_Llim.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_Llim.Size = New System.Drawing.Size(71, 16)
        Me.txt_Llim.TabIndex = 3
        Me.txt_Llim.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'imgCtrl
        '
        Me.imgCtrl.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgCtrl.Image = CType(resources.GetObject("imgCtrl.Image"), System.Drawing.Image)
        Me.imgCtrl.Location = New System.Drawing.Point(0, 14)
        Me.imgCtrl.Name = "imgCtrl"
        Me.imgCtrl.Size = New System.Drawing.Size(85, 179)
        Me.imgCtrl.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.imgCtrl.TabIndex = 234
        Me.imgCtrl.TabStop = False
        '
        'pnlIncr
        '
        Me.pnlIncr.BackColor = System.Drawing.Color.White
        Me.pnlIncr.Controls.Add(Me.txt_Incr)
        Me.pnlIncr.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlIncr.Location = New System.Drawing.Point(89, 124)
        Me.pnlIncr.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlIncr.Name = "pnlIncr"
        Me.pnlIncr.Padding = New System.Windows.Forms.Padding(1, 4, 1, 4)
        Me.pnlIncr.Size = New System.Drawing.Size(73, 24)
        Me.pnlIncr.TabIndex = 239
        '
        'txt_Incr
        '
        Me.txt_Incr.AcceptsReturn = True
        Me.txt_Incr.BackColor = System.Drawing.Color.White
        Me.txt_Incr.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txt_Incr.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_Incr.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txt_Incr.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Incr.ForeColor = System.Drawing.Color.Black
        Me.txt_Incr.Location = New System.Drawing.Point(1, 4)
        Me.txt_Incr.MaxLength = 126
        Me.txt_Incr.Name = "txt_Incr"
        Me.txt_Incr.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_Incr.Size = New System.Drawing.Size(71, 16)
        Me.txt_Incr.TabIndex = 3
        Me.txt_Incr.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbLl
        '
        Me.lbLl.BackColor = System.Drawing.Color.Transparent
        Me.lbLl.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbLl.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbLl.ForeColor = System.Drawing.Color.Black
        Me.lbLl.Location = New System.Drawing.Point(170, 168)
        Me.lbLl.Name = "lbLl"
        Me.lbLl.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbLl.Size = New System.Drawing.Size(133, 24)
        Me.lbLl.TabIndex = 233
        Me.lbLl.Text = "lower limit"
        Me.lbLl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnlWiso
        '
        Me.pnlWiso.BackColor = System.Drawing.Color.White
        Me.pnlWiso.Controls.Add(Me.txt_Wiso)
        Me.pnlWiso.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlWiso.Location = New System.Drawing.Point(89, 58)
        Me.pnlWiso.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlWiso.Name = "pnlWiso"
        Me.pnlWiso.Padding = New System.Windows.Forms.Padding(1, 4, 1, 4)
        Me.pnlWiso.Size = New System.Drawing.Size(73, 24)
        Me.pnlWiso.TabIndex = 238
        '
        'txt_Wiso
        '
        Me.txt_Wiso.AcceptsReturn = True
        Me.txt_Wiso.BackColor = System.Drawing.Color.White
        Me.txt_Wiso.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txt_Wiso.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_Wiso.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txt_Wiso.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Wiso.ForeColor = System.Drawing.Color.Black
        Me.txt_Wiso.Location = New System.Drawing.Point(1, 4)
        Me.txt_Wiso.MaxLength = 126
        Me.txt_Wiso.Name = "txt_Wiso"
        Me.txt_Wiso.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_Wiso.Size = New System.Drawing.Size(71, 16)
        Me.txt_Wiso.TabIndex = 3
        Me.txt_Wiso.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        '_Line1_0
        '
        Me._Line1_0.BackColor = System.Drawing.Color.Gray
        Me._Line1_0.Location = New System.Drawing.Point(87, 47)
        Me._Line1_0.Margin = New System.Windows.Forms.Padding(5)
        Me._Line1_0.Name = "_Line1_0"
        Me._Line1_0.Size = New System.Drawing.Size(200, 1)
        Me._Line1_0.TabIndex = 235
        '
        'pnlUlim
        '
        Me.pnlUlim.BackColor = System.Drawing.Color.White
        Me.pnlUlim.Controls.Add(Me.txt_Ulim)
        Me.pnlUlim.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlUlim.Location = New System.Drawing.Point(89, 14)
        Me.pnlUlim.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlUlim.Name = "pnlUlim"
        Me.pnlUlim.Padding = New System.Windows.Forms.Padding(1, 4, 1, 4)
        Me.pnlUlim.Size = New System.Drawing.Size(73, 24)
        Me.pnlUlim.TabIndex = 237
        '
        'txt_Ulim
        '
        Me.txt_Ulim.AcceptsReturn = True
        Me.txt_Ulim.BackColor = System.Drawing.Color.White
        Me.txt_Ulim.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txt_Ulim.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_Ulim.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txt_Ulim.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Ulim.ForeColor = System.Drawing.Color.Black
        Me.txt_Ulim.Location = New System.Drawing.Point(1, 4)
        Me.txt_Ulim.MaxLength = 126
        Me.txt_Ulim.Name = "txt_Ulim"
        Me.txt_Ulim.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_Ulim.Size = New System.Drawing.Size(71, 16)
        Me.txt_Ulim.TabIndex = 3
        Me.txt_Ulim.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbIncr
        '
        Me.lbIncr.BackColor = System.Drawing.Color.Transparent
        Me.lbIncr.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbIncr.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbIncr.ForeColor = System.Drawing.Color.Black
        Me.lbIncr.Location = New System.Drawing.Point(170, 124)
        Me.lbIncr.Name = "lbIncr"
        Me.lbIncr.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbIncr.Size = New System.Drawing.Size(133, 24)
        Me.lbIncr.TabIndex = 232
        Me.lbIncr.Text = "increment  [°C/min]"
        Me.lbIncr.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        '_Line1_1
        '
        Me._Line1_1.BackColor = System.Drawing.Color.Gray
        Me._Line1_1.Location = New System.Drawing.Point(87, 157)
        Me._Line1_1.Margin = New System.Windows.Forms.Padding(5)
        Me._Line1_1.Name = "_Line1_1"
        Me._Line1_1.Size = New System.Drawing.Size(200, 1)
        Me._Line1_1.TabIndex = 236
        '
        'lbFin
        '
        Me.lbFin.BackColor = System.Drawing.Color.Transparent
        Me.lbFin.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbFin.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbFin.ForeColor = System.Drawing.Color.Black
        Me.lbFin.Location = New System.Drawing.Point(170, 58)
        Me.lbFin.Name = "lbFin"
        Me.lbFin.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbFin.Size = New System.Drawing.Size(133, 24)
        Me.lbFin.TabIndex = 231
        Me.lbFin.Text = "setpoint,  final value"
        Me.lbFin.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbSet
        '
        Me.lbSet.BackColor = System.Drawing.Color.Transparent
        Me.lbSet.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbSet.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbSet.ForeColor = System.Drawing.Color.Black
        Me.lbSet.Location = New System.Drawing.Point(170, 91)
        Me.lbSet.Name = "lbSet"
        Me.lbSet.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbSet.Size = New System.Drawing.Size(133, 24)
        Me.lbSet.TabIndex = 62
        Me.lbSet.Text = "setpoint, actual  [°C]"
        Me.lbSet.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbUl
        '
        Me.lbUl.BackColor = System.Drawing.Color.Transparent
        Me.lbUl.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbUl.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbUl.ForeColor = System.Drawing.Color.Black
        Me.lbUl.Location = New System.Drawing.Point(170, 14)
        Me.lbUl.Name = "lbUl"
        Me.lbUl.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbUl.Size = New System.Drawing.Size(133, 24)
        Me.lbUl.TabIndex = 230
        Me.lbUl.Text = "upper limit "
        Me.lbUl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbSetpoint
        '
        Me.lbSetpoint.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbSetpoint.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbSetpoint.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lbSetpoint.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbSetpoint.ForeColor = System.Drawing.Color.Black
        Me.lbSetpoint.Location = New System.Drawing.Point(89, 91)
        Me.lbSetpoint.Margin = New System.Windows.Forms.Padding(5)
        Me.lbSetpoint.Name = "lbSetpoint"
        Me.lbSetpoint.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbSetpoint.Size = New System.Drawing.Size(73, 24)
        Me.lbSetpoint.TabIndex = 61
        Me.lbSetpoint.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlCmdCtrl
        '
        Me.pnlCmdCtrl.BackColor = System.Drawing.Color.FromArgb(CType(CType(147, Byte), Integer), CType(CType(180, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.pnlCmdCtrl.Controls.Add(Me.cmdPID)
        Me.pnlCmdCtrl.Controls.Add(Me.cmdIso)
        Me.pnlCmdCtrl.Controls.Add(Me.cmdOff)
        Me.pnlCmdCtrl.Controls.Add(Me.cmdDyn)
        Me.pnlCmdCtrl.Cursor = System.Windows.Forms.Cursors.Default
        Me.pnlCmdCtrl.Dock = System.Windows.Forms.DockStyle.Right
        Me.pnlCmdCtrl.ForeColor = System.Drawing.SystemColors.ControlText
        Me.pnlCmdCtrl.Location = New System.Drawing.Point(304, 25)
        Me.pnlCmdCtrl.Name = "pnlCmdCtrl"
        Me.pnlCmdCtrl.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.pnlCmdCtrl.Size = New System.Drawing.Size(56, 202)
        Me.pnlCmdCtrl.TabIndex = 224
        Me.pnlCmdCtrl.TabStop = True
        '
        'cmdPID
        '
        Me.cmdPID.BackColor = System.Drawing.Color.Transparent
        Me.cmdPID.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdPID.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.cmdPID.FlatAppearance.CheckedBackColor = System.Drawing.Color.Transparent
        Me.cmdPID.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdPID.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdPID.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdPID.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPID.ForeColor = System.Drawing.Color.Black
        Me.cmdPID.Image = CType(resources.GetObject("cmdPID.Image"), System.Drawing.Image)
        Me.cmdPID.Location = New System.Drawing.Point(7, 7)
        Me.cmdPID.Name = "cmdPID"
        Me.cmdPID.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdPID.Size = New System.Drawing.Size(42, 42)
        Me.cmdPID.TabIndex = 174
        Me.cmdPID.TabStop = False
        Me.ToolTip1.SetToolTip(Me.cmdPID, " controller PID-settings ")
        Me.cmdPID.UseVisualStyleBackColor = False
        '
        'cmdIso
        '
        Me.cmdIso.BackColor = System.Drawing.Color.Transparent
        Me.cmdIso.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdIso.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.cmdIso.FlatAppearance.CheckedBackColor = System.Drawing.Color.Transparent
        Me.cmdIso.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdIso.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdIso.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdIso.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdIso.ForeColor = System.Drawing.Color.Navy
        Me.cmdIso.ImageKey = "button_unsel"
        Me.cmdIso.ImageList = Me.imlButtons42x42
        Me.cmdIso.Location = New System.Drawing.Point(7, 55)
        Me.cmdIso.Name = "cmdIso"
        Me.cmdIso.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdIso.Size = New System.Drawing.Size(42, 42)
        Me.cmdIso.TabIndex = 65
        Me.cmdIso.TabStop = False
        Me.cmdIso.Text = "iso"
        Me.ToolTip1.SetToolTip(Me.cmdIso, " controller = isothermal ")
        Me.cmdIso.UseVisualStyleBackColor = False
        '
        'imlButtons42x42
        '
        Me.imlButtons42x42.ImageStream = CType(resources.GetObject("imlButtons42x42.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imlButtons42x42.TransparentColor = System.Drawing.Color.Magenta
        Me.imlButtons42x42.Images.SetKeyName(0, "button_sel")
        Me.imlButtons42x42.Images.SetKeyName(1, "button_unsel")
        Me.imlButtons42x42.Images.SetKeyName(2, "button_green")
        Me.imlButtons42x42.Images.SetKeyName(3, "button_cross_unsel")
        Me.imlButtons42x42.Images.SetKeyName(4, "button_cross_green")
        '
        'cmdOff
        '
        Me.cmdOff.BackColor = System.Drawing.Color.Transparent
        Me.cmdOff.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdOff.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.cmdOff.FlatAppearance.CheckedBackColor = System.Drawing.Color.Transparent
        Me.cmdOff.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdOff.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdOff.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdOff.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOff.ForeColor = System.Drawing.Color.Navy
        Me.cmdOff.ImageKey = "button_sel"
        Me.cmdOff.ImageList = Me.imlButtons42x42
        Me.cmdOff.Location = New System.Drawing.Point(7, 151)
        Me.cmdOff.Name = "cmdOff"
        Me.cmdOff.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdOff.Size = New System.Drawing.Size(42, 42)
        Me.cmdOff.TabIndex = 63
        Me.cmdOff.TabStop = False
        Me.cmdOff.Text = "off"
        Me.ToolTip1.SetToolTip(Me.cmdOff, " controller = off ")
        Me.cmdOff.UseVisualStyleBackColor = False
        '
        'cmdDyn
        '
        Me.cmdDyn.BackColor = System.Drawing.Color.Transparent
        Me.cmdDyn.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdDyn.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.cmdDyn.FlatAppearance.CheckedBackColor = System.Drawing.Color.Transparent
        Me.cmdDyn.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdDyn.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdDyn.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdDyn.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDyn.ForeColor = System.Drawing.Color.Navy
        Me.cmdDyn.ImageKey = "button_unsel"
        Me.cmdDyn.ImageList = Me.imlButtons42x42
        Me.cmdDyn.Location = New System.Drawing.Point(7, 103)
        Me.cmdDyn.Name = "cmdDyn"
        Me.cmdDyn.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdDyn.Size = New System.Drawing.Size(42, 42)
        Me.cmdDyn.TabIndex = 64
        Me.cmdDyn.TabStop = False
        Me.cmdDyn.Text = "dyn"
        Me.ToolTip1.SetToolTip(Me.cmdDyn, " controller = dynamic (ramp) ")
        Me.cmdDyn.UseVisualStyleBackColor = False
        '
        'lbCtrl
        '
        Me.lbCtrl.BackColor = System.Drawing.Color.FromArgb(CType(CType(206, Byte), Integer), CType(CType(211, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.lbCtrl.Dock = System.Windows.Forms.DockStyle.Top
        Me.lbCtrl.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbCtrl.Location = New System.Drawing.Point(0, 0)
        Me.lbCtrl.Name = "lbCtrl"
        Me.lbCtrl.Size = New System.Drawing.Size(360, 25)
        Me.lbCtrl.TabIndex = 2
        Me.lbCtrl.Text = "  controller "
        Me.lbCtrl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'imlButtons48x32
        '
        Me.imlButtons48x32.ImageStream = CType(resources.GetObject("imlButtons48x32.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imlButtons48x32.TransparentColor = System.Drawing.Color.Magenta
        Me.imlButtons48x32.Images.SetKeyName(0, "button_unsel")
        Me.imlButtons48x32.Images.SetKeyName(1, "button_green")
        Me.imlButtons48x32.Images.SetKeyName(2, "button_yellow")
        '
        'pnlProgram1
        '
        Me.pnlProgram1.BackColor = System.Drawing.Color.White
        Me.pnlProgram1.Controls.Add(Me.pnlProgram)
        Me.pnlProgram1.Location = New System.Drawing.Point(412, 461)
        Me.pnlProgram1.Margin = New System.Windows.Forms.Padding(8)
        Me.pnlProgram1.Name = "pnlProgram1"
        Me.pnlProgram1.Padding = New System.Windows.Forms.Padding(1)
        Me.pnlProgram1.Size = New System.Drawing.Size(362, 159)
        Me.pnlProgram1.TabIndex = 223
        '
        'pnlProgram
        '
        Me.pnlProgram.BackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.pnlProgram.Controls.Add(Me.lb_Time2)
        Me.pnlProgram.Controls.Add(Me.cmdProgReset)
        Me.pnlProgram.Controls.Add(Me.lb_ProgStatus)
        Me.pnlProgram.Controls.Add(Me.lbProgStatus)
        Me.pnlProgram.Controls.Add(Me.lb_ProgFilename)
        Me.pnlProgram.Controls.Add(Me.lbProgFilename)
        Me.pnlProgram.Controls.Add(Me.lb_Step)
        Me.pnlProgram.Controls.Add(Me.lb_Time1)
        Me.pnlProgram.Controls.Add(Me.lbTime)
        Me.pnlProgram.Controls.Add(Me.lbStep)
        Me.pnlProgram.Controls.Add(Me.pnlCmdProg)
        Me.pnlProgram.Controls.Add(Me.lbProgram)
        Me.pnlProgram.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlProgram.Location = New System.Drawing.Point(1, 1)
        Me.pnlProgram.Name = "pnlProgram"
        Me.pnlProgram.Size = New System.Drawing.Size(360, 157)
        Me.pnlProgram.TabIndex = 0
        '
        'lb_Time2
        '
        Me.lb_Time2.BackColor = System.Drawing.Color.Transparent
        Me.lb_Time2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lb_Time2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_Time2.ForeColor = System.Drawing.Color.Black
        Me.lb_Time2.Location = New System.Drawing.Point(170, 120)
        Me.lb_Time2.Name = "lb_Time2"
        Me.lb_Time2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lb_Time2.Size = New System.Drawing.Size(133, 24)
        Me.lb_Time2.TabIndex = 230
        Me.lb_Time2.Text = "remaining  [min]"
        Me.lb_Time2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdProgReset
        '
        Me.cmdProgReset.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cmdProgReset.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdProgReset.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.cmdProgReset.FlatAppearance.CheckedBackColor = System.Drawing.Color.Transparent
        Me.cmdProgReset.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdProgReset.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdProgReset.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdProgReset.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdProgReset.ForeColor = System.Drawing.Color.Black
        Me.cmdProgReset.Location = New System.Drawing.Point(192, 63)
        Me.cmdProgReset.Name = "cmdProgReset"
        Me.cmdProgReset.Size = New System.Drawing.Size(97, 26)
        Me.cmdProgReset.TabIndex = 229
        Me.cmdProgReset.TabStop = False
        Me.cmdProgReset.Text = "reset"
        Me.ToolTip1.SetToolTip(Me.cmdProgReset, " reset program to 1st step ")
        Me.cmdProgReset.UseVisualStyleBackColor = False
        Me.cmdProgReset.Visible = False
        '
        'lb_ProgStatus
        '
        Me.lb_ProgStatus.BackColor = System.Drawing.Color.Transparent
        Me.lb_ProgStatus.Cursor = System.Windows.Forms.Cursors.Default
        Me.lb_ProgStatus.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_ProgStatus.ForeColor = System.Drawing.Color.Black
        Me.lb_ProgStatus.Location = New System.Drawing.Point(6, 64)
        Me.lb_ProgStatus.Name = "lb_ProgStatus"
        Me.lb_ProgStatus.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lb_ProgStatus.Size = New System.Drawing.Size(75, 24)
        Me.lb_ProgStatus.TabIndex = 228
        Me.lb_ProgStatus.Text = "status"
        Me.lb_ProgStatus.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbProgStatus
        '
        Me.lbProgStatus.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbProgStatus.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbProgStatus.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lbProgStatus.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbProgStatus.ForeColor = System.Drawing.Color.Black
        Me.lbProgStatus.Location = New System.Drawing.Point(89, 64)
        Me.lbProgStatus.Margin = New System.Windows.Forms.Padding(5)
        Me.lbProgStatus.Name = "lbProgStatus"
        Me.lbProgStatus.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbProgStatus.Size = New System.Drawing.Size(73, 24)
        Me.lbProgStatus.TabIndex = 227
        Me.lbProgStatus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lb_ProgFilename
        '
        Me.lb_ProgFilename.BackColor = System.Drawing.Color.Transparent
        Me.lb_ProgFilename.Cursor = System.Windows.Forms.Cursors.Default
        Me.lb_ProgFilename.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_ProgFilename.ForeColor = System.Drawing.Color.Black
        Me.lb_ProgFilename.Location = New System.Drawing.Point(6, 36)
        Me.lb_ProgFilename.Name = "lb_ProgFilename"
        Me.lb_ProgFilename.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lb_ProgFilename.Size = New System.Drawing.Size(75, 24)
        Me.lb_ProgFilename.TabIndex = 226
        Me.lb_ProgFilename.Text = "filename"
        Me.lb_ProgFilename.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbProgFilename
        '
        Me.lbProgFilename.AutoEllipsis = True
        Me.lbProgFilename.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbProgFilename.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbProgFilename.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lbProgFilename.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbProgFilename.ForeColor = System.Drawing.Color.Black
        Me.lbProgFilename.Location = New System.Drawing.Point(89, 36)
        Me.lbProgFilename.Margin = New System.Windows.Forms.Padding(5)
        Me.lbProgFilename.Name = "lbProgFilename"
        Me.lbProgFilename.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.lbProgFilename.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbProgFilename.Size = New System.Drawing.Size(199, 24)
        Me.lbProgFilename.TabIndex = 225
        Me.lbProgFilename.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnlCmdProg
        '
        Me.pnlCmdProg.BackColor = System.Drawing.Color.FromArgb(CType(CType(147, Byte), Integer), CType(CType(180, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.pnlCmdProg.Controls.Add(Me.cmdProgRun)
        Me.pnlCmdProg.Controls.Add(Me.cmdProgStop)
        Me.pnlCmdProg.Controls.Add(Me.cmdProgram)
        Me.pnlCmdProg.Cursor = System.Windows.Forms.Cursors.Default
        Me.pnlCmdProg.Dock = System.Windows.Forms.DockStyle.Right
        Me.pnlCmdProg.ForeColor = System.Drawing.SystemColors.ControlText
        Me.pnlCmdProg.Location = New System.Drawing.Point(304, 25)
        Me.pnlCmdProg.Name = "pnlCmdProg"
        Me.pnlCmdProg.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.pnlCmdProg.Size = New System.Drawing.Size(56, 132)
        Me.pnlCmdProg.TabIndex = 224
        Me.pnlCmdProg.TabStop = True
        '
        'cmdProgRun
        '
        Me.cmdProgRun.BackColor = System.Drawing.Color.Transparent
        Me.cmdProgRun.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdProgRun.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.cmdProgRun.FlatAppearance.CheckedBackColor = System.Drawing.Color.Transparent
        Me.cmdProgRun.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdProgRun.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdProgRun.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdProgRun.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdProgRun.Image = CType(resources.GetObject("cmdProgRun.Image"), System.Drawing.Image)
        Me.cmdProgRun.Location = New System.Drawing.Point(7, 55)
        Me.cmdProgRun.Name = "cmdProgRun"
        Me.cmdProgRun.Size = New System.Drawing.Size(42, 42)
        Me.cmdProgRun.TabIndex = 178
        Me.cmdProgRun.TabStop = False
        Me.cmdProgRun.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.cmdProgRun, " start program ")
        Me.cmdProgRun.UseVisualStyleBackColor = False
        '
        'cmdProgStop
        '
        Me.cmdProgStop.BackColor = System.Drawing.Color.Transparent
        Me.cmdProgStop.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdProgStop.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.cmdProgStop.FlatAppearance.CheckedBackColor = System.Drawing.Color.Transparent
        Me.cmdProgStop.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdProgStop.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdProgStop.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdProgStop.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdProgStop.Image = CType(resources.GetObject("cmdProgStop.Image"), System.Drawing.Image)
        Me.cmdProgStop.Location = New System.Drawing.Point(7, 55)
        Me.cmdProgStop.Name = "cmdProgStop"
        Me.cmdProgStop.Size = New System.Drawing.Size(42, 42)
        Me.cmdProgStop.TabIndex = 179
        Me.cmdProgStop.TabStop = False
        Me.cmdProgStop.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.cmdProgStop, " stop program ")
        Me.cmdProgStop.UseVisualStyleBackColor = False
        '
        'cmdProgram
        '
        Me.cmdProgram.BackColor = System.Drawing.Color.Transparent
        Me.cmdProgram.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdProgram.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.cmdProgram.FlatAppearance.CheckedBackColor = System.Drawing.Color.Transparent
        Me.cmdProgram.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdProgram.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdProgram.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdProgram.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdProgram.Image = CType(resources.GetObject("cmdProgram.Image"), System.Drawing.Image)
        Me.cmdProgram.Location = New System.Drawing.Point(7, 7)
        Me.cmdProgram.Name = "cmdProgram"
        Me.cmdProgram.Size = New System.Drawing.Size(42, 42)
        Me.cmdProgram.TabIndex = 176
        Me.cmdProgram.TabStop = False
        Me.cmdProgram.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.cmdProgram, " show/edit program table ")
        Me.cmdProgram.UseVisualStyleBackColor = False
        '
        'lbProgram
        '
        Me.lbProgram.BackColor = System.Drawing.Color.FromArgb(CType(CType(206, Byte), Integer), CType(CType(211, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.lbProgram.Dock = System.Windows.Forms.DockStyle.Top
        Me.lbProgram.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbProgram.Location = New System.Drawing.Point(0, 0)
        Me.lbProgram.Name = "lbProgram"
        Me.lbProgram.Size = New System.Drawing.Size(360, 25)
        Me.lbProgram.TabIndex = 2
        Me.lbProgram.Text = "  program"
        Me.lbProgram.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnlTable
        '
        Me.pnlTable.BackColor = System.Drawing.Color.White
        Me.pnlTable.Controls.Add(Me.pnlCmdWork)
        Me.pnlTable.Controls.Add(Me.fgTable)
        Me.pnlTable.Location = New System.Drawing.Point(12, 84)
        Me.pnlTable.Name = "pnlTable"
        Me.pnlTable.Padding = New System.Windows.Forms.Padding(1)
        Me.pnlTable.Size = New System.Drawing.Size(356, 632)
        Me.pnlTable.TabIndex = 226
        '
        'pnlCmdWork
        '
        Me.pnlCmdWork.BackColor = System.Drawing.Color.FromArgb(CType(CType(201, Byte), Integer), CType(CType(211, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.pnlCmdWork.Controls.Add(Me.cmdReport)
        Me.pnlCmdWork.Controls.Add(Me.cmdSave)
        Me.pnlCmdWork.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlCmdWork.Location = New System.Drawing.Point(1, 1)
        Me.pnlCmdWork.Name = "pnlCmdWork"
        Me.pnlCmdWork.Size = New System.Drawing.Size(354, 47)
        Me.pnlCmdWork.TabIndex = 234
        '
        'cmdReport
        '
        Me.cmdReport.BackColor = System.Drawing.Color.Transparent
        Me.cmdReport.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdReport.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.cmdReport.FlatAppearance.CheckedBackColor = System.Drawing.Color.Transparent
        Me.cmdReport.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdReport.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdReport.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdReport.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdReport.Image = CType(resources.GetObject("cmdReport.Image"), System.Drawing.Image)
        Me.cmdReport.Location = New System.Drawing.Point(294, 6)
        Me.cmdReport.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdReport.Name = "cmdReport"
        Me.cmdReport.Size = New System.Drawing.Size(52, 36)
        Me.cmdReport.TabIndex = 54
        Me.cmdReport.TabStop = False
        Me.cmdReport.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.cmdReport, " show and print the report  ")
        Me.cmdReport.UseVisualStyleBackColor = False
        '
        'cmdSave
        '
        Me.cmdSave.BackColor = System.Drawing.Color.Transparent
        Me.cmdSave.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSave.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.cmdSave.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdSave.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdSave.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSave.Image = CType(resources.GetObject("cmdSave.Image"), System.Drawing.Image)
        Me.cmdSave.Location = New System.Drawing.Point(6, 6)
        Me.cmdSave.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(52, 36)
        Me.cmdSave.TabIndex = 188
        Me.cmdSave.TabStop = False
        Me.cmdSave.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.cmdSave, " save Torrirel-file as ...")
        Me.cmdSave.UseVisualStyleBackColor = False
        '
        'TabWork
        '
        Me.TabWork.Controls.Add(Me.TabGraph)
        Me.TabWork.Controls.Add(Me.TabCtrl)
        Me.TabWork.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabWork.ItemSize = New System.Drawing.Size(150, 30)
        Me.TabWork.Location = New System.Drawing.Point(368, 50)
        Me.TabWork.Name = "TabWork"
        Me.TabWork.Padding = New System.Drawing.Point(0, 0)
        Me.TabWork.SelectedIndex = 0
        Me.TabWork.Size = New System.Drawing.Size(790, 666)
        Me.TabWork.TabIndex = 227
        '
        'TabGraph
        '
        Me.TabGraph.BackColor = System.Drawing.Color.FromArgb(CType(CType(201, Byte), Integer), CType(CType(211, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.TabGraph.Controls.Add(Me.pnlCurve)
        Me.TabGraph.Controls.Add(Me.pnlCmdGraph)
        Me.TabGraph.Location = New System.Drawing.Point(4, 34)
        Me.TabGraph.Name = "TabGraph"
        Me.TabGraph.Size = New System.Drawing.Size(782, 628)
        Me.TabGraph.TabIndex = 1
        Me.TabGraph.Text = "      Graph      "
        '
        'pnlCurve
        '
        Me.pnlCurve.BackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.pnlCurve.Controls.Add(Me.cmd_noP)
        Me.pnlCurve.Controls.Add(Me.cmd_noT)
        Me.pnlCurve.Controls.Add(Me.cmd_dTdt)
        Me.pnlCurve.Controls.Add(Me.cmd_Trel)
        Me.pnlCurve.Controls.Add(Me.cmd_DateTime)
        Me.pnlCurve.Controls.Add(Me.cmd_scale_Pmax)
        Me.pnlCurve.Controls.Add(Me.cmd_dPdt)
        Me.pnlCurve.Controls.Add(Me.cmd_Pabs)
        Me.pnlCurve.Controls.Add(Me.cmd_Tabs)
        Me.pnlCurve.Controls.Add(Me.cmd_scale_Pmin)
        Me.pnlCurve.Controls.Add(Me.cmd_scale_Tmin)
        Me.pnlCurve.Controls.Add(Me.cmd_scale_Tmax)
        Me.pnlCurve.Controls.Add(Me.txtNote)
        Me.pnlCurve.Controls.Add(Me.lbTool)
        Me.pnlCurve.Controls.Add(Me.lbXY)
        Me.pnlCurve.Controls.Add(Me.picSep_M1)
        Me.pnlCurve.Controls.Add(Me.picTime)
        Me.pnlCurve.Controls.Add(Me.picScaleT)
        Me.pnlCurve.Controls.Add(Me.picScaleP)
        Me.pnlCurve.Controls.Add(Me.picCurve)
        Me.pnlCurve.Dock = System.Windows.Forms.DockStyle.Left
        Me.pnlCurve.Location = New System.Drawing.Point(0, 0)
        Me.pnlCurve.Name = "pnlCurve"
        Me.pnlCurve.Size = New System.Drawing.Size(724, 628)
        Me.pnlCurve.TabIndex = 147
        '
        'cmd_noP
        '
        Me.cmd_noP.BackColor = System.Drawing.Color.Transparent
        Me.cmd_noP.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.cmd_noP.FlatAppearance.CheckedBackColor = System.Drawing.Color.Transparent
        Me.cmd_noP.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmd_noP.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmd_noP.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd_noP.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_noP.ForeColor = System.Drawing.Color.Navy
        Me.cmd_noP.ImageKey = "button_unsel"
        Me.cmd_noP.ImageList = Me.imlButtons48x32
        Me.cmd_noP.Location = New System.Drawing.Point(567, 8)
        Me.cmd_noP.Margin = New System.Windows.Forms.Padding(2)
        Me.cmd_noP.Name = "cmd_noP"
        Me.cmd_noP.Size = New System.Drawing.Size(48, 32)
        Me.cmd_noP.TabIndex = 234
        Me.cmd_noP.TabStop = False
        Me.cmd_noP.Text = "---"
        Me.ToolTip1.SetToolTip(Me.cmd_noP, "no pressure")
        Me.cmd_noP.UseVisualStyleBackColor = False
        '
        'cmd_noT
        '
        Me.cmd_noT.BackColor = System.Drawing.Color.Transparent
        Me.cmd_noT.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.cmd_noT.FlatAppearance.CheckedBackColor = System.Drawing.Color.Transparent
        Me.cmd_noT.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmd_noT.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmd_noT.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd_noT.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_noT.ForeColor = System.Drawing.Color.Navy
        Me.cmd_noT.ImageKey = "button_unsel"
        Me.cmd_noT.ImageList = Me.imlButtons48x32
        Me.cmd_noT.Location = New System.Drawing.Point(161, 8)
        Me.cmd_noT.Margin = New System.Windows.Forms.Padding(2)
        Me.cmd_noT.Name = "cmd_noT"
        Me.cmd_noT.Size = New System.Drawing.Size(48, 32)
        Me.cmd_noT.TabIndex = 233
        Me.cmd_noT.TabStop = False
        Me.cmd_noT.Text = "---"
        Me.ToolTip1.SetToolTip(Me.cmd_noT, "no temperature")
        Me.cmd_noT.UseVisualStyleBackColor = False
        '
        'cmd_dTdt
        '
        Me.cmd_dTdt.BackColor = System.Drawing.Color.Transparent
        Me.cmd_dTdt.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.cmd_dTdt.FlatAppearance.CheckedBackColor = System.Drawing.Color.Transparent
        Me.cmd_dTdt.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmd_dTdt.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmd_dTdt.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd_dTdt.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_dTdt.ForeColor = System.Drawing.Color.Navy
        Me.cmd_dTdt.ImageKey = "button_unsel"
        Me.cmd_dTdt.ImageList = Me.imlButtons48x32
        Me.cmd_dTdt.Location = New System.Drawing.Point(109, 8)
        Me.cmd_dTdt.Margin = New System.Windows.Forms.Padding(2)
        Me.cmd_dTdt.Name = "cmd_dTdt"
        Me.cmd_dTdt.Size = New System.Drawing.Size(48, 32)
        Me.cmd_dTdt.TabIndex = 166
        Me.cmd_dTdt.TabStop = False
        Me.cmd_dTdt.Text = "°C/s"
        Me.ToolTip1.SetToolTip(Me.cmd_dTdt, "raise in temperature")
        Me.cmd_dTdt.UseVisualStyleBackColor = False
        Me.cmd_dTdt.Visible = False
        '
        'cmd_Trel
        '
        Me.cmd_Trel.BackColor = System.Drawing.Color.Transparent
        Me.cmd_Trel.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.cmd_Trel.FlatAppearance.CheckedBackColor = System.Drawing.Color.Transparent
        Me.cmd_Trel.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmd_Trel.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmd_Trel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd_Trel.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Trel.ForeColor = System.Drawing.Color.Navy
        Me.cmd_Trel.ImageKey = "button_unsel"
        Me.cmd_Trel.ImageList = Me.imlButtons48x32
        Me.cmd_Trel.Location = New System.Drawing.Point(57, 8)
        Me.cmd_Trel.Margin = New System.Windows.Forms.Padding(2)
        Me.cmd_Trel.Name = "cmd_Trel"
        Me.cmd_Trel.Size = New System.Drawing.Size(48, 32)
        Me.cmd_Trel.TabIndex = 168
        Me.cmd_Trel.TabStop = False
        Me.cmd_Trel.Text = "±°C"
        Me.ToolTip1.SetToolTip(Me.cmd_Trel, "temperature, relative to reference")
        Me.cmd_Trel.UseVisualStyleBackColor = False
        '
        'cmd_DateTime
        '
        Me.cmd_DateTime.BackColor = System.Drawing.Color.Transparent
        Me.cmd_DateTime.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmd_DateTime.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.cmd_DateTime.FlatAppearance.CheckedBackColor = System.Drawing.Color.Transparent
        Me.cmd_DateTime.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmd_DateTime.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmd_DateTime.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd_DateTime.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_DateTime.ForeColor = System.Drawing.Color.Navy
        Me.cmd_DateTime.ImageKey = "button_unsel"
        Me.cmd_DateTime.ImageList = Me.imlButtons48x32
        Me.cmd_DateTime.Location = New System.Drawing.Point(3, 593)
        Me.cmd_DateTime.Name = "cmd_DateTime"
        Me.cmd_DateTime.Size = New System.Drawing.Size(48, 32)
        Me.cmd_DateTime.TabIndex = 121
        Me.cmd_DateTime.TabStop = False
        Me.cmd_DateTime.Text = "date"
        Me.ToolTip1.SetToolTip(Me.cmd_DateTime, " X-scale ")
        Me.cmd_DateTime.UseVisualStyleBackColor = False
        '
        'cmd_scale_Pmax
        '
        Me.cmd_scale_Pmax.BackColor = System.Drawing.Color.Transparent
        Me.cmd_scale_Pmax.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.cmd_scale_Pmax.FlatAppearance.CheckedBackColor = System.Drawing.Color.Transparent
        Me.cmd_scale_Pmax.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmd_scale_Pmax.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmd_scale_Pmax.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd_scale_Pmax.ForeColor = System.Drawing.Color.Navy
        Me.cmd_scale_Pmax.Image = CType(resources.GetObject("cmd_scale_Pmax.Image"), System.Drawing.Image)
        Me.cmd_scale_Pmax.Location = New System.Drawing.Point(463, 8)
        Me.cmd_scale_Pmax.Margin = New System.Windows.Forms.Padding(2)
        Me.cmd_scale_Pmax.Name = "cmd_scale_Pmax"
        Me.cmd_scale_Pmax.Size = New System.Drawing.Size(48, 32)
        Me.cmd_scale_Pmax.TabIndex = 155
        Me.cmd_scale_Pmax.TabStop = False
        Me.ToolTip1.SetToolTip(Me.cmd_scale_Pmax, "scale maximum")
        Me.cmd_scale_Pmax.UseVisualStyleBackColor = False
        '
        'cmd_dPdt
        '
        Me.cmd_dPdt.BackColor = System.Drawing.Color.Transparent
        Me.cmd_dPdt.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.cmd_dPdt.FlatAppearance.CheckedBackColor = System.Drawing.Color.Transparent
        Me.cmd_dPdt.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmd_dPdt.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmd_dPdt.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd_dPdt.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_dPdt.ForeColor = System.Drawing.Color.Navy
        Me.cmd_dPdt.ImageKey = "button_unsel"
        Me.cmd_dPdt.ImageList = Me.imlButtons48x32
        Me.cmd_dPdt.Location = New System.Drawing.Point(619, 8)
        Me.cmd_dPdt.Margin = New System.Windows.Forms.Padding(2)
        Me.cmd_dPdt.Name = "cmd_dPdt"
        Me.cmd_dPdt.Size = New System.Drawing.Size(48, 32)
        Me.cmd_dPdt.TabIndex = 167
        Me.cmd_dPdt.TabStop = False
        Me.cmd_dPdt.Text = "bar/s"
        Me.ToolTip1.SetToolTip(Me.cmd_dPdt, "raise in pressure")
        Me.cmd_dPdt.UseVisualStyleBackColor = False
        Me.cmd_dPdt.Visible = False
        '
        'cmd_Pabs
        '
        Me.cmd_Pabs.BackColor = System.Drawing.Color.Transparent
        Me.cmd_Pabs.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.cmd_Pabs.FlatAppearance.CheckedBackColor = System.Drawing.Color.Transparent
        Me.cmd_Pabs.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmd_Pabs.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmd_Pabs.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd_Pabs.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Pabs.ForeColor = System.Drawing.Color.Navy
        Me.cmd_Pabs.ImageKey = "button_unsel"
        Me.cmd_Pabs.ImageList = Me.imlButtons48x32
        Me.cmd_Pabs.Location = New System.Drawing.Point(671, 8)
        Me.cmd_Pabs.Margin = New System.Windows.Forms.Padding(2)
        Me.cmd_Pabs.Name = "cmd_Pabs"
        Me.cmd_Pabs.Size = New System.Drawing.Size(48, 32)
        Me.cmd_Pabs.TabIndex = 161
        Me.cmd_Pabs.TabStop = False
        Me.cmd_Pabs.Text = "bar"
        Me.ToolTip1.SetToolTip(Me.cmd_Pabs, "pressure")
        Me.cmd_Pabs.UseVisualStyleBackColor = False
        Me.cmd_Pabs.Visible = False
        '
        'cmd_Tabs
        '
        Me.cmd_Tabs.BackColor = System.Drawing.Color.Transparent
        Me.cmd_Tabs.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.cmd_Tabs.FlatAppearance.CheckedBackColor = System.Drawing.Color.Transparent
        Me.cmd_Tabs.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmd_Tabs.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmd_Tabs.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd_Tabs.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Tabs.ForeColor = System.Drawing.Color.Navy
        Me.cmd_Tabs.ImageKey = "button_unsel"
        Me.cmd_Tabs.ImageList = Me.imlButtons48x32
        Me.cmd_Tabs.Location = New System.Drawing.Point(5, 8)
        Me.cmd_Tabs.Margin = New System.Windows.Forms.Padding(2)
        Me.cmd_Tabs.Name = "cmd_Tabs"
        Me.cmd_Tabs.Size = New System.Drawing.Size(48, 32)
        Me.cmd_Tabs.TabIndex = 156
        Me.cmd_Tabs.TabStop = False
        Me.cmd_Tabs.Text = "°C"
        Me.ToolTip1.SetToolTip(Me.cmd_Tabs, "temperature, absolute")
        Me.cmd_Tabs.UseVisualStyleBackColor = False
        '
        'cmd_scale_Pmin
        '
        Me.cmd_scale_Pmin.BackColor = System.Drawing.Color.Transparent
        Me.cmd_scale_Pmin.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.cmd_scale_Pmin.FlatAppearance.CheckedBackColor = System.Drawing.Color.Transparent
        Me.cmd_scale_Pmin.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmd_scale_Pmin.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmd_scale_Pmin.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd_scale_Pmin.ForeColor = System.Drawing.Color.Navy
        Me.cmd_scale_Pmin.Image = CType(resources.GetObject("cmd_scale_Pmin.Image"), System.Drawing.Image)
        Me.cmd_scale_Pmin.Location = New System.Drawing.Point(515, 8)
        Me.cmd_scale_Pmin.Margin = New System.Windows.Forms.Padding(2)
        Me.cmd_scale_Pmin.Name = "cmd_scale_Pmin"
        Me.cmd_scale_Pmin.Size = New System.Drawing.Size(48, 32)
        Me.cmd_scale_Pmin.TabIndex = 156
        Me.cmd_scale_Pmin.TabStop = False
        Me.ToolTip1.SetToolTip(Me.cmd_scale_Pmin, "scale minimum")
        Me.cmd_scale_Pmin.UseVisualStyleBackColor = False
        '
        'cmd_scale_Tmin
        '
        Me.cmd_scale_Tmin.BackColor = System.Drawing.Color.Transparent
        Me.cmd_scale_Tmin.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.cmd_scale_Tmin.FlatAppearance.CheckedBackColor = System.Drawing.Color.Transparent
        Me.cmd_scale_Tmin.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmd_scale_Tmin.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmd_scale_Tmin.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd_scale_Tmin.ForeColor = System.Drawing.Color.Navy
        Me.cmd_scale_Tmin.Image = CType(resources.GetObject("cmd_scale_Tmin.Image"), System.Drawing.Image)
        Me.cmd_scale_Tmin.Location = New System.Drawing.Point(265, 8)
        Me.cmd_scale_Tmin.Margin = New System.Windows.Forms.Padding(2)
        Me.cmd_scale_Tmin.Name = "cmd_scale_Tmin"
        Me.cmd_scale_Tmin.Size = New System.Drawing.Size(48, 32)
        Me.cmd_scale_Tmin.TabIndex = 154
        Me.cmd_scale_Tmin.TabStop = False
        Me.ToolTip1.SetToolTip(Me.cmd_scale_Tmin, "scale minimum")
        Me.cmd_scale_Tmin.UseVisualStyleBackColor = False
        '
        'cmd_scale_Tmax
        '
        Me.cmd_scale_Tmax.BackColor = System.Drawing.Color.Transparent
        Me.cmd_scale_Tmax.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.cmd_scale_Tmax.FlatAppearance.CheckedBackColor = System.Drawing.Color.Transparent
        Me.cmd_scale_Tmax.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmd_scale_Tmax.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmd_scale_Tmax.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd_scale_Tmax.ForeColor = System.Drawing.Color.Navy
        Me.cmd_scale_Tmax.Image = CType(resources.GetObject("cmd_scale_Tmax.Image"), System.Drawing.Image)
        Me.cmd_scale_Tmax.Location = New System.Drawing.Point(213, 8)
        Me.cmd_scale_Tmax.Margin = New System.Windows.Forms.Padding(2)
        Me.cmd_scale_Tmax.Name = "cmd_scale_Tmax"
        Me.cmd_scale_Tmax.Size = New System.Drawing.Size(48, 32)
        Me.cmd_scale_Tmax.TabIndex = 153
        Me.cmd_scale_Tmax.TabStop = False
        Me.ToolTip1.SetToolTip(Me.cmd_scale_Tmax, "scale maximum")
        Me.cmd_scale_Tmax.UseVisualStyleBackColor = False
        '
        'txtNote
        '
        Me.txtNote.AcceptsReturn = True
        Me.txtNote.BackColor = System.Drawing.Color.White
        Me.txtNote.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtNote.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtNote.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNote.ForeColor = System.Drawing.Color.Black
        Me.txtNote.Location = New System.Drawing.Point(200, 600)
        Me.txtNote.MaxLength = 126
        Me.txtNote.Name = "txtNote"
        Me.txtNote.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtNote.Size = New System.Drawing.Size(450, 18)
        Me.txtNote.TabIndex = 231
        Me.txtNote.Visible = False
        '
        'lbTool
        '
        Me.lbTool.BackColor = System.Drawing.Color.FromArgb(CType(CType(199, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.lbTool.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbTool.Location = New System.Drawing.Point(56, 593)
        Me.lbTool.Name = "lbTool"
        Me.lbTool.Size = New System.Drawing.Size(612, 32)
        Me.lbTool.TabIndex = 224
        Me.lbTool.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbTool.Visible = False
        '
        'lbXY
        '
        Me.lbXY.AutoSize = True
        Me.lbXY.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lbXY.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbXY.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbXY.ForeColor = System.Drawing.Color.Black
        Me.lbXY.Location = New System.Drawing.Point(200, 200)
        Me.lbXY.Name = "lbXY"
        Me.lbXY.Size = New System.Drawing.Size(15, 19)
        Me.lbXY.TabIndex = 143
        Me.lbXY.Text = "-"
        Me.lbXY.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbXY.Visible = False
        '
        'picSep_M1
        '
        Me.picSep_M1.BackColor = System.Drawing.Color.FromArgb(CType(CType(172, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(152, Byte), Integer))
        Me.picSep_M1.Location = New System.Drawing.Point(56, 588)
        Me.picSep_M1.Name = "picSep_M1"
        Me.picSep_M1.Size = New System.Drawing.Size(612, 1)
        Me.picSep_M1.TabIndex = 83
        Me.picSep_M1.TabStop = False
        '
        'picTime
        '
        Me.picTime.BackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.picTime.Location = New System.Drawing.Point(54, 589)
        Me.picTime.Name = "picTime"
        Me.picTime.Size = New System.Drawing.Size(614, 30)
        Me.picTime.TabIndex = 74
        Me.picTime.TabStop = False
        '
        'picScaleT
        '
        Me.picScaleT.BackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.picScaleT.Location = New System.Drawing.Point(0, 48)
        Me.picScaleT.Name = "picScaleT"
        Me.picScaleT.Size = New System.Drawing.Size(55, 540)
        Me.picScaleT.TabIndex = 1
        Me.picScaleT.TabStop = False
        Me.picScaleT.Visible = False
        '
        'picScaleP
        '
        Me.picScaleP.BackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.picScaleP.Location = New System.Drawing.Point(668, 48)
        Me.picScaleP.Name = "picScaleP"
        Me.picScaleP.Size = New System.Drawing.Size(55, 540)
        Me.picScaleP.TabIndex = 232
        Me.picScaleP.TabStop = False
        Me.picScaleP.Visible = False
        '
        'picCurve
        '
        Me.picCurve.BackColor = System.Drawing.Color.White
        Me.picCurve.Location = New System.Drawing.Point(56, 48)
        Me.picCurve.Name = "picCurve"
        Me.picCurve.Size = New System.Drawing.Size(612, 540)
        Me.picCurve.TabIndex = 3
        Me.picCurve.TabStop = False
        '
        'pnlCmdGraph
        '
        Me.pnlCmdGraph.BackColor = System.Drawing.Color.FromArgb(CType(CType(147, Byte), Integer), CType(CType(180, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.pnlCmdGraph.Controls.Add(Me.cmdExport)
        Me.pnlCmdGraph.Controls.Add(Me.cmdOver)
        Me.pnlCmdGraph.Controls.Add(Me.cmdClear)
        Me.pnlCmdGraph.Controls.Add(Me.cmdPart)
        Me.pnlCmdGraph.Controls.Add(Me.cmdCross)
        Me.pnlCmdGraph.Controls.Add(Me.cmdYX)
        Me.pnlCmdGraph.Controls.Add(Me.cmdNote)
        Me.pnlCmdGraph.Controls.Add(Me.cmdDiff)
        Me.pnlCmdGraph.Cursor = System.Windows.Forms.Cursors.Default
        Me.pnlCmdGraph.Dock = System.Windows.Forms.DockStyle.Right
        Me.pnlCmdGraph.ForeColor = System.Drawing.SystemColors.ControlText
        Me.pnlCmdGraph.Location = New System.Drawing.Point(724, 0)
        Me.pnlCmdGraph.Name = "pnlCmdGraph"
        Me.pnlCmdGraph.Size = New System.Drawing.Size(58, 628)
        Me.pnlCmdGraph.TabIndex = 146
        '
        'cmdExport
        '
        Me.cmdExport.BackColor = System.Drawing.Color.Transparent
        Me.cmdExport.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdExport.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.cmdExport.FlatAppearance.CheckedBackColor = System.Drawing.Color.Transparent
        Me.cmdExport.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdExport.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdExport.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdExport.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdExport.Image = CType(resources.GetObject("cmdExport.Image"), System.Drawing.Image)
        Me.cmdExport.Location = New System.Drawing.Point(8, 578)
        Me.cmdExport.Name = "cmdExport"
        Me.cmdExport.Size = New System.Drawing.Size(42, 42)
        Me.cmdExport.TabIndex = 70
        Me.cmdExport.TabStop = False
        Me.cmdExport.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.cmdExport, " export ")
        Me.cmdExport.UseVisualStyleBackColor = False
        Me.cmdExport.Visible = False
        '
        'cmdOver
        '
        Me.cmdOver.BackColor = System.Drawing.Color.Transparent
        Me.cmdOver.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdOver.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.cmdOver.FlatAppearance.CheckedBackColor = System.Drawing.Color.Transparent
        Me.cmdOver.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdOver.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdOver.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdOver.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOver.Image = CType(resources.GetObject("cmdOver.Image"), System.Drawing.Image)
        Me.cmdOver.Location = New System.Drawing.Point(8, 48)
        Me.cmdOver.Name = "cmdOver"
        Me.cmdOver.Size = New System.Drawing.Size(42, 42)
        Me.cmdOver.TabIndex = 57
        Me.cmdOver.TabStop = False
        Me.cmdOver.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.cmdOver, " show overview ")
        Me.cmdOver.UseVisualStyleBackColor = False
        Me.cmdOver.Visible = False
        '
        'cmdClear
        '
        Me.cmdClear.BackColor = System.Drawing.Color.Transparent
        Me.cmdClear.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdClear.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.cmdClear.FlatAppearance.CheckedBackColor = System.Drawing.Color.Transparent
        Me.cmdClear.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdClear.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdClear.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdClear.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdClear.Image = CType(resources.GetObject("cmdClear.Image"), System.Drawing.Image)
        Me.cmdClear.Location = New System.Drawing.Point(8, 400)
        Me.cmdClear.Name = "cmdClear"
        Me.cmdClear.Size = New System.Drawing.Size(42, 42)
        Me.cmdClear.TabIndex = 69
        Me.cmdClear.TabStop = False
        Me.cmdClear.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.cmdClear, " delete last note ")
        Me.cmdClear.UseVisualStyleBackColor = False
        '
        'cmdPart
        '
        Me.cmdPart.BackColor = System.Drawing.Color.Transparent
        Me.cmdPart.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdPart.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.cmdPart.FlatAppearance.CheckedBackColor = System.Drawing.Color.Transparent
        Me.cmdPart.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdPart.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdPart.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdPart.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPart.Image = CType(resources.GetObject("cmdPart.Image"), System.Drawing.Image)
        Me.cmdPart.Location = New System.Drawing.Point(8, 48)
        Me.cmdPart.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdPart.Name = "cmdPart"
        Me.cmdPart.Size = New System.Drawing.Size(42, 42)
        Me.cmdPart.TabIndex = 53
        Me.cmdPart.TabStop = False
        Me.cmdPart.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.cmdPart, " show part view ")
        Me.cmdPart.UseVisualStyleBackColor = False
        '
        'cmdCross
        '
        Me.cmdCross.BackColor = System.Drawing.Color.Transparent
        Me.cmdCross.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCross.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.cmdCross.FlatAppearance.CheckedBackColor = System.Drawing.Color.Transparent
        Me.cmdCross.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdCross.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdCross.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdCross.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCross.ImageKey = "button_cross_unsel"
        Me.cmdCross.ImageList = Me.imlButtons42x42
        Me.cmdCross.Location = New System.Drawing.Point(8, 208)
        Me.cmdCross.Name = "cmdCross"
        Me.cmdCross.Size = New System.Drawing.Size(42, 42)
        Me.cmdCross.TabIndex = 64
        Me.cmdCross.TabStop = False
        Me.cmdCross.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.cmdCross, " show Y/X-coordinates ")
        Me.cmdCross.UseVisualStyleBackColor = False
        Me.cmdCross.Visible = False
        '
        'cmdYX
        '
        Me.cmdYX.BackColor = System.Drawing.Color.Transparent
        Me.cmdYX.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdYX.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.cmdYX.FlatAppearance.CheckedBackColor = System.Drawing.Color.Transparent
        Me.cmdYX.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdYX.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdYX.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdYX.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdYX.ForeColor = System.Drawing.Color.Navy
        Me.cmdYX.ImageKey = "button_unsel"
        Me.cmdYX.ImageList = Me.imlButtons42x42
        Me.cmdYX.Location = New System.Drawing.Point(8, 256)
        Me.cmdYX.Name = "cmdYX"
        Me.cmdYX.Size = New System.Drawing.Size(42, 42)
        Me.cmdYX.TabIndex = 60
        Me.cmdYX.TabStop = False
        Me.cmdYX.Text = "Y/X"
        Me.ToolTip1.SetToolTip(Me.cmdYX, " add Y/X-note ")
        Me.cmdYX.UseVisualStyleBackColor = False
        Me.cmdYX.Visible = False
        '
        'cmdNote
        '
        Me.cmdNote.BackColor = System.Drawing.Color.Transparent
        Me.cmdNote.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdNote.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.cmdNote.FlatAppearance.CheckedBackColor = System.Drawing.Color.Transparent
        Me.cmdNote.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdNote.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdNote.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdNote.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdNote.ForeColor = System.Drawing.Color.Navy
        Me.cmdNote.ImageKey = "button_unsel"
        Me.cmdNote.ImageList = Me.imlButtons42x42
        Me.cmdNote.Location = New System.Drawing.Point(8, 352)
        Me.cmdNote.Name = "cmdNote"
        Me.cmdNote.Size = New System.Drawing.Size(42, 42)
        Me.cmdNote.TabIndex = 61
        Me.cmdNote.TabStop = False
        Me.cmdNote.Text = "note"
        Me.ToolTip1.SetToolTip(Me.cmdNote, " add text-note ")
        Me.cmdNote.UseVisualStyleBackColor = False
        Me.cmdNote.Visible = False
        '
        'cmdDiff
        '
        Me.cmdDiff.BackColor = System.Drawing.Color.Transparent
        Me.cmdDiff.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdDiff.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.cmdDiff.FlatAppearance.CheckedBackColor = System.Drawing.Color.Transparent
        Me.cmdDiff.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdDiff.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdDiff.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdDiff.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDiff.ForeColor = System.Drawing.Color.Navy
        Me.cmdDiff.ImageKey = "button_unsel"
        Me.cmdDiff.ImageList = Me.imlButtons42x42
        Me.cmdDiff.Location = New System.Drawing.Point(8, 304)
        Me.cmdDiff.Name = "cmdDiff"
        Me.cmdDiff.Size = New System.Drawing.Size(42, 42)
        Me.cmdDiff.TabIndex = 66
        Me.cmdDiff.TabStop = False
        Me.cmdDiff.Text = "dYX"
        Me.ToolTip1.SetToolTip(Me.cmdDiff, " add dY, dX-note ")
        Me.cmdDiff.UseVisualStyleBackColor = False
        Me.cmdDiff.Visible = False
        '
        'TabCtrl
        '
        Me.TabCtrl.BackColor = System.Drawing.Color.FromArgb(CType(CType(201, Byte), Integer), CType(CType(211, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.TabCtrl.Controls.Add(Me.pnlInfo1)
        Me.TabCtrl.Controls.Add(Me.pnlRecorder1)
        Me.TabCtrl.Controls.Add(Me.pnlController1)
        Me.TabCtrl.Controls.Add(Me.pnlProgram1)
        Me.TabCtrl.Location = New System.Drawing.Point(4, 34)
        Me.TabCtrl.Margin = New System.Windows.Forms.Padding(8)
        Me.TabCtrl.Name = "TabCtrl"
        Me.TabCtrl.Size = New System.Drawing.Size(782, 628)
        Me.TabCtrl.TabIndex = 0
        Me.TabCtrl.Text = "     Control     "
        '
        'pnlInfo1
        '
        Me.pnlInfo1.BackColor = System.Drawing.Color.White
        Me.pnlInfo1.Controls.Add(Me.pnlInfo)
        Me.pnlInfo1.Location = New System.Drawing.Point(8, 8)
        Me.pnlInfo1.Margin = New System.Windows.Forms.Padding(8)
        Me.pnlInfo1.Name = "pnlInfo1"
        Me.pnlInfo1.Padding = New System.Windows.Forms.Padding(1)
        Me.pnlInfo1.Size = New System.Drawing.Size(392, 612)
        Me.pnlInfo1.TabIndex = 224
        '
        'pnlInfo
        '
        Me.pnlInfo.BackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.pnlInfo.Controls.Add(Me.lbParam)
        Me.pnlInfo.Controls.Add(Me.lbLoaded)
        Me.pnlInfo.Controls.Add(Me.cmdInfo)
        Me.pnlInfo.Controls.Add(Me.lb_torrirel)
        Me.pnlInfo.Controls.Add(Me.lbComment)
        Me.pnlInfo.Controls.Add(Me.lb_filename)
        Me.pnlInfo.Controls.Add(Me.pnl_plant)
        Me.pnlInfo.Controls.Add(Me.lb_plant)
        Me.pnlInfo.Controls.Add(Me.lb_site)
        Me.pnlInfo.Controls.Add(Me.pnl_site)
        Me.pnlInfo.Controls.Add(Me.lb_name)
        Me.pnlInfo.Controls.Add(Me.lb_fname)
        Me.pnlInfo.Controls.Add(Me.pnl_name)
        Me.pnlInfo.Controls.Add(Me.pnlComment)
        Me.pnlInfo.Controls.Add(Me.pnlProd_1)
        Me.pnlInfo.Controls.Add(Me.ProdLabel_1)
        Me.pnlInfo.Controls.Add(Me.ProdLabel_2)
        Me.pnlInfo.Controls.Add(Me.pnlProd_2)
        Me.pnlInfo.Controls.Add(Me.ProdLabel_3)
        Me.pnlInfo.Controls.Add(Me.ProdLabel_4)
        Me.pnlInfo.Controls.Add(Me.pnlProd_3)
        Me.pnlInfo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlInfo.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlInfo.Location = New System.Drawing.Point(1, 1)
        Me.pnlInfo.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlInfo.Name = "pnlInfo"
        Me.pnlInfo.Size = New System.Drawing.Size(390, 610)
        Me.pnlInfo.TabIndex = 0
        '
        'lbParam
        '
        Me.lbParam.BackColor = System.Drawing.Color.Transparent
        Me.lbParam.Location = New System.Drawing.Point(88, 573)
        Me.lbParam.Name = "lbParam"
        Me.lbParam.Size = New System.Drawing.Size(146, 20)
        Me.lbParam.TabIndex = 213
        Me.lbParam.Text = "parameters loaded"
        Me.lbParam.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbParam.Visible = False
        '
        'lbLoaded
        '
        Me.lbLoaded.BackColor = System.Drawing.Color.Transparent
        Me.lbLoaded.Location = New System.Drawing.Point(16, 573)
        Me.lbLoaded.Name = "lbLoaded"
        Me.lbLoaded.Size = New System.Drawing.Size(66, 20)
        Me.lbLoaded.TabIndex = 212
        Me.lbLoaded.Text = "0%"
        Me.lbLoaded.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbLoaded.Visible = False
        '
        'cmdInfo
        '
        Me.cmdInfo.BackColor = System.Drawing.Color.Transparent
        Me.cmdInfo.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdInfo.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdInfo.ForeColor = System.Drawing.Color.Black
        Me.cmdInfo.Location = New System.Drawing.Point(263, 568)
        Me.cmdInfo.Name = "cmdInfo"
        Me.cmdInfo.Size = New System.Drawing.Size(118, 30)
        Me.cmdInfo.TabIndex = 195
        Me.cmdInfo.Text = "torrirel-info"
        Me.ToolTip1.SetToolTip(Me.cmdInfo, " show all Torrirel properties ")
        Me.cmdInfo.UseVisualStyleBackColor = False
        '
        'lb_torrirel
        '
        Me.lb_torrirel.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lb_torrirel.Cursor = System.Windows.Forms.Cursors.Default
        Me.lb_torrirel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lb_torrirel.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_torrirel.ForeColor = System.Drawing.Color.Black
        Me.lb_torrirel.Location = New System.Drawing.Point(86, 125)
        Me.lb_torrirel.Margin = New System.Windows.Forms.Padding(4)
        Me.lb_torrirel.Name = "lb_torrirel"
        Me.lb_torrirel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lb_torrirel.Size = New System.Drawing.Size(295, 24)
        Me.lb_torrirel.TabIndex = 165
        Me.lb_torrirel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbComment
        '
        Me.lbComment.BackColor = System.Drawing.Color.Transparent
        Me.lbComment.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbComment.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbComment.ForeColor = System.Drawing.Color.Black
        Me.lbComment.Location = New System.Drawing.Point(6, 153)
        Me.lbComment.Margin = New System.Windows.Forms.Padding(4)
        Me.lbComment.Name = "lbComment"
        Me.lbComment.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbComment.Size = New System.Drawing.Size(76, 24)
        Me.lbComment.TabIndex = 163
        Me.lbComment.Text = "comment:"
        Me.lbComment.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lb_filename
        '
        Me.lb_filename.AutoEllipsis = True
        Me.lb_filename.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lb_filename.Cursor = System.Windows.Forms.Cursors.Default
        Me.lb_filename.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lb_filename.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_filename.ForeColor = System.Drawing.Color.Black
        Me.lb_filename.Location = New System.Drawing.Point(86, 537)
        Me.lb_filename.Margin = New System.Windows.Forms.Padding(4)
        Me.lb_filename.Name = "lb_filename"
        Me.lb_filename.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lb_filename.Size = New System.Drawing.Size(295, 24)
        Me.lb_filename.TabIndex = 162
        Me.lb_filename.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnl_plant
        '
        Me.pnl_plant.BackColor = System.Drawing.Color.White
        Me.pnl_plant.Controls.Add(Me.txt_plant)
        Me.pnl_plant.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnl_plant.Location = New System.Drawing.Point(86, 453)
        Me.pnl_plant.Margin = New System.Windows.Forms.Padding(4)
        Me.pnl_plant.Name = "pnl_plant"
        Me.pnl_plant.Padding = New System.Windows.Forms.Padding(10, 4, 4, 4)
        Me.pnl_plant.Size = New System.Drawing.Size(295, 24)
        Me.pnl_plant.TabIndex = 159
        '
        'txt_plant
        '
        Me.txt_plant.AcceptsReturn = True
        Me.txt_plant.BackColor = System.Drawing.Color.White
        Me.txt_plant.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txt_plant.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_plant.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txt_plant.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_plant.ForeColor = System.Drawing.Color.Black
        Me.txt_plant.Location = New System.Drawing.Point(10, 4)
        Me.txt_plant.MaxLength = 126
        Me.txt_plant.Name = "txt_plant"
        Me.txt_plant.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_plant.Size = New System.Drawing.Size(281, 16)
        Me.txt_plant.TabIndex = 0
        '
        'lb_plant
        '
        Me.lb_plant.BackColor = System.Drawing.Color.Transparent
        Me.lb_plant.Cursor = System.Windows.Forms.Cursors.Default
        Me.lb_plant.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_plant.ForeColor = System.Drawing.Color.Black
        Me.lb_plant.Location = New System.Drawing.Point(6, 453)
        Me.lb_plant.Margin = New System.Windows.Forms.Padding(4)
        Me.lb_plant.Name = "lb_plant"
        Me.lb_plant.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lb_plant.Size = New System.Drawing.Size(76, 24)
        Me.lb_plant.TabIndex = 158
        Me.lb_plant.Text = "plant"
        Me.lb_plant.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lb_site
        '
        Me.lb_site.BackColor = System.Drawing.Color.Transparent
        Me.lb_site.Cursor = System.Windows.Forms.Cursors.Default
        Me.lb_site.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_site.ForeColor = System.Drawing.Color.Black
        Me.lb_site.Location = New System.Drawing.Point(6, 481)
        Me.lb_site.Margin = New System.Windows.Forms.Padding(4)
        Me.lb_site.Name = "lb_site"
        Me.lb_site.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lb_site.Size = New System.Drawing.Size(76, 24)
        Me.lb_site.TabIndex = 157
        Me.lb_site.Text = "site"
        Me.lb_site.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnl_site
        '
        Me.pnl_site.BackColor = System.Drawing.Color.White
        Me.pnl_site.Controls.Add(Me.txt_site)
        Me.pnl_site.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnl_site.Location = New System.Drawing.Point(86, 481)
        Me.pnl_site.Margin = New System.Windows.Forms.Padding(4)
        Me.pnl_site.Name = "pnl_site"
        Me.pnl_site.Padding = New System.Windows.Forms.Padding(10, 4, 4, 4)
        Me.pnl_site.Size = New System.Drawing.Size(295, 24)
        Me.pnl_site.TabIndex = 160
        '
        'txt_site
        '
        Me.txt_site.AcceptsReturn = True
        Me.txt_site.BackColor = System.Drawing.Color.White
        Me.txt_site.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txt_site.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_site.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txt_site.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_site.ForeColor = System.Drawing.Color.Black
        Me.txt_site.Location = New System.Drawing.Point(10, 4)
        Me.txt_site.MaxLength = 126
        Me.txt_site.Name = "txt_site"
        Me.txt_site.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_site.Size = New System.Drawing.Size(281, 16)
        Me.txt_site.TabIndex = 1
        '
        'lb_name
        '
        Me.lb_name.BackColor = System.Drawing.Color.Transparent
        Me.lb_name.Cursor = System.Windows.Forms.Cursors.Default
        Me.lb_name.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_name.ForeColor = System.Drawing.Color.Black
        Me.lb_name.Location = New System.Drawing.Point(6, 509)
        Me.lb_name.Margin = New System.Windows.Forms.Padding(4)
        Me.lb_name.Name = "lb_name"
        Me.lb_name.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lb_name.Size = New System.Drawing.Size(76, 24)
        Me.lb_name.TabIndex = 156
        Me.lb_name.Text = "name"
        Me.lb_name.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lb_fname
        '
        Me.lb_fname.BackColor = System.Drawing.Color.Transparent
        Me.lb_fname.Cursor = System.Windows.Forms.Cursors.Default
        Me.lb_fname.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_fname.ForeColor = System.Drawing.Color.Black
        Me.lb_fname.Location = New System.Drawing.Point(6, 537)
        Me.lb_fname.Margin = New System.Windows.Forms.Padding(4)
        Me.lb_fname.Name = "lb_fname"
        Me.lb_fname.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lb_fname.Size = New System.Drawing.Size(76, 24)
        Me.lb_fname.TabIndex = 155
        Me.lb_fname.Text = "filename"
        Me.lb_fname.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnl_name
        '
        Me.pnl_name.BackColor = System.Drawing.Color.White
        Me.pnl_name.Controls.Add(Me.txt_name)
        Me.pnl_name.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnl_name.Location = New System.Drawing.Point(86, 509)
        Me.pnl_name.Margin = New System.Windows.Forms.Padding(4)
        Me.pnl_name.Name = "pnl_name"
        Me.pnl_name.Padding = New System.Windows.Forms.Padding(10, 4, 4, 4)
        Me.pnl_name.Size = New System.Drawing.Size(295, 24)
        Me.pnl_name.TabIndex = 161
        '
        'txt_name
        '
        Me.txt_name.AcceptsReturn = True
        Me.txt_name.BackColor = System.Drawing.Color.White
        Me.txt_name.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txt_name.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_name.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txt_name.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_name.ForeColor = System.Drawing.Color.Black
        Me.txt_name.Location = New System.Drawing.Point(10, 4)
        Me.txt_name.MaxLength = 126
        Me.txt_name.Name = "txt_name"
        Me.txt_name.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_name.Size = New System.Drawing.Size(281, 16)
        Me.txt_name.TabIndex = 2
        '
        'pnlComment
        '
        Me.pnlComment.BackColor = System.Drawing.Color.White
        Me.pnlComment.Controls.Add(Me.txt_comment)
        Me.pnlComment.Location = New System.Drawing.Point(9, 184)
        Me.pnlComment.Name = "pnlComment"
        Me.pnlComment.Padding = New System.Windows.Forms.Padding(10, 4, 4, 4)
        Me.pnlComment.Size = New System.Drawing.Size(372, 251)
        Me.pnlComment.TabIndex = 154
        '
        'txt_comment
        '
        Me.txt_comment.AcceptsReturn = True
        Me.txt_comment.BackColor = System.Drawing.Color.White
        Me.txt_comment.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txt_comment.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_comment.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txt_comment.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_comment.ForeColor = System.Drawing.Color.Black
        Me.txt_comment.Location = New System.Drawing.Point(10, 4)
        Me.txt_comment.MaxLength = 1008
        Me.txt_comment.Multiline = True
        Me.txt_comment.Name = "txt_comment"
        Me.txt_comment.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_comment.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txt_comment.Size = New System.Drawing.Size(358, 243)
        Me.txt_comment.TabIndex = 19
        '
        'pnlProd_1
        '
        Me.pnlProd_1.BackColor = System.Drawing.Color.White
        Me.pnlProd_1.Controls.Add(Me.txt_app)
        Me.pnlProd_1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlProd_1.Location = New System.Drawing.Point(86, 97)
        Me.pnlProd_1.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlProd_1.Name = "pnlProd_1"
        Me.pnlProd_1.Padding = New System.Windows.Forms.Padding(10, 4, 4, 4)
        Me.pnlProd_1.Size = New System.Drawing.Size(295, 24)
        Me.pnlProd_1.TabIndex = 148
        '
        'txt_app
        '
        Me.txt_app.AcceptsReturn = True
        Me.txt_app.BackColor = System.Drawing.Color.White
        Me.txt_app.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txt_app.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_app.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txt_app.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_app.ForeColor = System.Drawing.Color.Black
        Me.txt_app.Location = New System.Drawing.Point(10, 4)
        Me.txt_app.MaxLength = 126
        Me.txt_app.Name = "txt_app"
        Me.txt_app.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_app.Size = New System.Drawing.Size(281, 16)
        Me.txt_app.TabIndex = 0
        '
        'ProdLabel_1
        '
        Me.ProdLabel_1.BackColor = System.Drawing.Color.Transparent
        Me.ProdLabel_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.ProdLabel_1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ProdLabel_1.ForeColor = System.Drawing.Color.Black
        Me.ProdLabel_1.Location = New System.Drawing.Point(6, 97)
        Me.ProdLabel_1.Margin = New System.Windows.Forms.Padding(4)
        Me.ProdLabel_1.Name = "ProdLabel_1"
        Me.ProdLabel_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ProdLabel_1.Size = New System.Drawing.Size(76, 24)
        Me.ProdLabel_1.TabIndex = 147
        Me.ProdLabel_1.Text = "apparatus"
        Me.ProdLabel_1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ProdLabel_2
        '
        Me.ProdLabel_2.BackColor = System.Drawing.Color.Transparent
        Me.ProdLabel_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.ProdLabel_2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ProdLabel_2.ForeColor = System.Drawing.Color.Black
        Me.ProdLabel_2.Location = New System.Drawing.Point(6, 41)
        Me.ProdLabel_2.Margin = New System.Windows.Forms.Padding(4)
        Me.ProdLabel_2.Name = "ProdLabel_2"
        Me.ProdLabel_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ProdLabel_2.Size = New System.Drawing.Size(76, 24)
        Me.ProdLabel_2.TabIndex = 146
        Me.ProdLabel_2.Text = "product"
        Me.ProdLabel_2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnlProd_2
        '
        Me.pnlProd_2.BackColor = System.Drawing.Color.White
        Me.pnlProd_2.Controls.Add(Me.txt_product)
        Me.pnlProd_2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlProd_2.Location = New System.Drawing.Point(86, 41)
        Me.pnlProd_2.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlProd_2.Name = "pnlProd_2"
        Me.pnlProd_2.Padding = New System.Windows.Forms.Padding(10, 4, 4, 4)
        Me.pnlProd_2.Size = New System.Drawing.Size(295, 24)
        Me.pnlProd_2.TabIndex = 149
        '
        'txt_product
        '
        Me.txt_product.AcceptsReturn = True
        Me.txt_product.BackColor = System.Drawing.Color.White
        Me.txt_product.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txt_product.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_product.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txt_product.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_product.ForeColor = System.Drawing.Color.Black
        Me.txt_product.Location = New System.Drawing.Point(10, 4)
        Me.txt_product.MaxLength = 126
        Me.txt_product.Name = "txt_product"
        Me.txt_product.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_product.Size = New System.Drawing.Size(281, 16)
        Me.txt_product.TabIndex = 1
        '
        'ProdLabel_3
        '
        Me.ProdLabel_3.BackColor = System.Drawing.Color.Transparent
        Me.ProdLabel_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.ProdLabel_3.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ProdLabel_3.ForeColor = System.Drawing.Color.Black
        Me.ProdLabel_3.Location = New System.Drawing.Point(6, 125)
        Me.ProdLabel_3.Margin = New System.Windows.Forms.Padding(4)
        Me.ProdLabel_3.Name = "ProdLabel_3"
        Me.ProdLabel_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ProdLabel_3.Size = New System.Drawing.Size(76, 24)
        Me.ProdLabel_3.TabIndex = 145
        Me.ProdLabel_3.Text = "system"
        Me.ProdLabel_3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ProdLabel_4
        '
        Me.ProdLabel_4.BackColor = System.Drawing.Color.Transparent
        Me.ProdLabel_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.ProdLabel_4.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ProdLabel_4.ForeColor = System.Drawing.Color.Black
        Me.ProdLabel_4.Location = New System.Drawing.Point(6, 69)
        Me.ProdLabel_4.Margin = New System.Windows.Forms.Padding(4)
        Me.ProdLabel_4.Name = "ProdLabel_4"
        Me.ProdLabel_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ProdLabel_4.Size = New System.Drawing.Size(76, 24)
        Me.ProdLabel_4.TabIndex = 144
        Me.ProdLabel_4.Text = "customer"
        Me.ProdLabel_4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnlProd_3
        '
        Me.pnlProd_3.BackColor = System.Drawing.Color.White
        Me.pnlProd_3.Controls.Add(Me.txt_customer)
        Me.pnlProd_3.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlProd_3.Location = New System.Drawing.Point(86, 69)
        Me.pnlProd_3.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlProd_3.Name = "pnlProd_3"
        Me.pnlProd_3.Padding = New System.Windows.Forms.Padding(10, 4, 4, 4)
        Me.pnlProd_3.Size = New System.Drawing.Size(295, 24)
        Me.pnlProd_3.TabIndex = 150
        '
        'txt_customer
        '
        Me.txt_customer.AcceptsReturn = True
        Me.txt_customer.BackColor = System.Drawing.Color.White
        Me.txt_customer.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txt_customer.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_customer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txt_customer.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_customer.ForeColor = System.Drawing.Color.Black
        Me.txt_customer.Location = New System.Drawing.Point(10, 4)
        Me.txt_customer.MaxLength = 126
        Me.txt_customer.Name = "txt_customer"
        Me.txt_customer.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_customer.Size = New System.Drawing.Size(281, 16)
        Me.txt_customer.TabIndex = 3
        '
        'picTime_print
        '
        Me.picTime_print.BackColor = System.Drawing.Color.White
        Me.picTime_print.Location = New System.Drawing.Point(188, 700)
        Me.picTime_print.Name = "picTime_print"
        Me.picTime_print.Size = New System.Drawing.Size(490, 30)
        Me.picTime_print.TabIndex = 228
        Me.picTime_print.TabStop = False
        Me.picTime_print.Visible = False
        '
        'picScaleP_print
        '
        Me.picScaleP_print.BackColor = System.Drawing.Color.White
        Me.picScaleP_print.Location = New System.Drawing.Point(81, 700)
        Me.picScaleP_print.Name = "picScaleP_print"
        Me.picScaleP_print.Size = New System.Drawing.Size(55, 430)
        Me.picScaleP_print.TabIndex = 229
        Me.picScaleP_print.TabStop = False
        Me.picScaleP_print.Visible = False
        '
        'picScaleT_print
        '
        Me.picScaleT_print.BackColor = System.Drawing.Color.White
        Me.picScaleT_print.Location = New System.Drawing.Point(20, 700)
        Me.picScaleT_print.Name = "picScaleT_print"
        Me.picScaleT_print.Size = New System.Drawing.Size(55, 430)
        Me.picScaleT_print.TabIndex = 230
        Me.picScaleT_print.TabStop = False
        Me.picScaleT_print.Visible = False
        '
        'picClip
        '
        Me.picClip.BackColor = System.Drawing.Color.White
        Me.picClip.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picClip.Cursor = System.Windows.Forms.Cursors.Default
        Me.picClip.ForeColor = System.Drawing.SystemColors.ControlText
        Me.picClip.Location = New System.Drawing.Point(372, 700)
        Me.picClip.Name = "picClip"
        Me.picClip.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.picClip.Size = New System.Drawing.Size(726, 628)
        Me.picClip.TabIndex = 231
        Me.picClip.TabStop = False
        Me.picClip.Visible = False
        '
        'picCurve_print
        '
        Me.picCurve_print.BackColor = System.Drawing.Color.White
        Me.picCurve_print.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picCurve_print.Location = New System.Drawing.Point(182, 426)
        Me.picCurve_print.Name = "picCurve_print"
        Me.picCurve_print.Size = New System.Drawing.Size(490, 430)
        Me.picCurve_print.TabIndex = 232
        Me.picCurve_print.TabStop = False
        Me.picCurve_print.Visible = False
        '
        'S8_WORK
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(201, Byte), Integer), CType(CType(211, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1166, 728)
        Me.ControlBox = False
        Me.Controls.Add(Me.pnlTable)
        Me.Controls.Add(Me.TabWork)
        Me.Controls.Add(Me.picClip)
        Me.Controls.Add(Me.picCurve_print)
        Me.Controls.Add(Me.picTime_print)
        Me.Controls.Add(Me.picScaleT_print)
        Me.Controls.Add(Me.picScaleP_print)
        Me.Controls.Add(Me.pnlMe)
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "S8_WORK"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.pnlMe.ResumeLayout(False)
        Me.pnlMe.PerformLayout()
        CType(Me.fgTable, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlRecorder1.ResumeLayout(False)
        Me.pnlRecorder.ResumeLayout(False)
        Me.pnlStop.ResumeLayout(False)
        Me.pnlStop.PerformLayout()
        Me.pnlCmdRec.ResumeLayout(False)
        Me.pnlController1.ResumeLayout(False)
        Me.pnlController.ResumeLayout(False)
        Me.pnlController2.ResumeLayout(False)
        Me.pnlLlim.ResumeLayout(False)
        Me.pnlLlim.PerformLayout()
        CType(Me.imgCtrl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlIncr.ResumeLayout(False)
        Me.pnlIncr.PerformLayout()
        Me.pnlWiso.ResumeLayout(False)
        Me.pnlWiso.PerformLayout()
        Me.pnlUlim.ResumeLayout(False)
        Me.pnlUlim.PerformLayout()
        Me.pnlCmdCtrl.ResumeLayout(False)
        Me.pnlProgram1.ResumeLayout(False)
        Me.pnlProgram.ResumeLayout(False)
        Me.pnlCmdProg.ResumeLayout(False)
        Me.pnlTable.ResumeLayout(False)
        Me.pnlCmdWork.ResumeLayout(False)
        Me.TabWork.ResumeLayout(False)
        Me.TabGraph.ResumeLayout(False)
        Me.pnlCurve.ResumeLayout(False)
        Me.pnlCurve.PerformLayout()
        CType(Me.picSep_M1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picTime, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picScaleT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picScaleP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picCurve, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlCmdGraph.ResumeLayout(False)
        Me.TabCtrl.ResumeLayout(False)
        Me.pnlInfo1.ResumeLayout(False)
        Me.pnlInfo.ResumeLayout(False)
        Me.pnl_plant.ResumeLayout(False)
        Me.pnl_plant.PerformLayout()
        Me.pnl_site.ResumeLayout(False)
        Me.pnl_site.PerformLayout()
        Me.pnl_name.ResumeLayout(False)
        Me.pnl_name.PerformLayout()
        Me.pnlComment.ResumeLayout(False)
        Me.pnlComment.PerformLayout()
        Me.pnlProd_1.ResumeLayout(False)
        Me.pnlProd_1.PerformLayout()
        Me.pnlProd_2.ResumeLayout(False)
        Me.pnlProd_2.PerformLayout()
        Me.pnlProd_3.ResumeLayout(False)
        Me.pnlProd_3.PerformLayout()
        CType(Me.picTime_print, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picScaleP_print, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picScaleT_print, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picClip, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picCurve_print, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
