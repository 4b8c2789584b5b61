Partial Class S8_ADJ
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(S8_ADJ))
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.pnlMe = New System.Windows.Forms.Panel
        Me.cmdHelp = New System.Windows.Forms.Button
        Me.cmdExit = New System.Windows.Forms.Button
        Me.ImageList_Exit = New System.Windows.Forms.ImageList(Me.components)
        Me.Trigger = New System.Windows.Forms.Label
        Me.lbFontText = New System.Windows.Forms.Label
        Me.lbFontColor = New System.Windows.Forms.Label
        Me.lbMe = New System.Windows.Forms.Label
        Me.pnlCaliTK = New System.Windows.Forms.Panel
        Me.pnlCaliTK1 = New System.Windows.Forms.Panel
        Me.lbInstr_4 = New System.Windows.Forms.Label
        Me.lbInstr_3 = New System.Windows.Forms.Label
        Me.lbInstr_2 = New System.Windows.Forms.Label
        Me.PrgBarTK = New System.Windows.Forms.ProgressBar
        Me.txt_Final = New System.Windows.Forms.TextBox
        Me.lbInstr_1 = New System.Windows.Forms.Label
        Me.pnlCmdTK = New System.Windows.Forms.Panel
        Me.cmdCancelTK = New System.Windows.Forms.Button
        Me.cmdOkTK = New System.Windows.Forms.Button
        Me.pnlTKtop = New System.Windows.Forms.Panel
        Me.lbCaliTK = New System.Windows.Forms.Label
        Me.fgTable = New System.Windows.Forms.DataGridView
        Me.colNo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colSensor = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colActual = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colOffset = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colGain = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.MenuCali = New System.Windows.Forms.MenuStrip
        Me.MnuCali = New System.Windows.Forms.ToolStripMenuItem
        Me.MnuOffset = New System.Windows.Forms.ToolStripMenuItem
        Me.MnuFeCuNi = New System.Windows.Forms.ToolStripMenuItem
        Me.MnuNiCrNi = New System.Windows.Forms.ToolStripMenuItem
        Me.MnuPressure = New System.Windows.Forms.ToolStripMenuItem
        Me.pnlCmd = New System.Windows.Forms.Panel
        Me.pnlBottom = New System.Windows.Forms.Panel
        Me.pnlCaliPress = New System.Windows.Forms.Panel
        Me.pnlCaliPress1 = New System.Windows.Forms.Panel
        Me.lbPrInstr_4 = New System.Windows.Forms.Label
        Me.chk20mA = New System.Windows.Forms.CheckBox
        Me.pnlSensor = New System.Windows.Forms.Panel
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.opt_4mA = New System.Windows.Forms.RadioButton
        Me.opt_0mA = New System.Windows.Forms.RadioButton
        Me.lbPr_FS = New System.Windows.Forms.Label
        Me.lbU_FS = New System.Windows.Forms.Label
        Me.lbU_BS = New System.Windows.Forms.Label
        Me.txt_BS = New System.Windows.Forms.TextBox
        Me.lbPr_BS = New System.Windows.Forms.Label
        Me.txt_FS = New System.Windows.Forms.TextBox
        Me.lbPrInstr_3 = New System.Windows.Forms.Label
        Me.lbPrInstr_2 = New System.Windows.Forms.Label
        Me.prgBarPr = New System.Windows.Forms.ProgressBar
        Me.lbPrInstr_1 = New System.Windows.Forms.Label
        Me.pnlCmdPr = New System.Windows.Forms.Panel
        Me.cmdCancelPr = New System.Windows.Forms.Button
        Me.cmdOkPr = New System.Windows.Forms.Button
        Me.pnlPrTop = New System.Windows.Forms.Panel
        Me.lbCaliPress = New System.Windows.Forms.Label
        Me.pnlOffset = New System.Windows.Forms.Panel
        Me.pnlOffset1 = New System.Windows.Forms.Panel
        Me.lbInstr_3o = New System.Windows.Forms.Label
        Me.lbInstr_2o = New System.Windows.Forms.Label
        Me.lbInstr_1o = New System.Windows.Forms.Label
        Me.PrgBarOffset = New System.Windows.Forms.ProgressBar
        Me.lbNote = New System.Windows.Forms.Label
        Me.pnlCmdOffset = New System.Windows.Forms.Panel
        Me.cmdCancelOffset = New System.Windows.Forms.Button
        Me.cmdOkOffset = New System.Windows.Forms.Button
        Me.pnlOffsetTop = New System.Windows.Forms.Panel
        Me.lbOffset = New System.Windows.Forms.Label
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.pnlMe.SuspendLayout()
        Me.pnlCaliTK.SuspendLayout()
        Me.pnlCaliTK1.SuspendLayout()
        Me.pnlCmdTK.SuspendLayout()
        Me.pnlTKtop.SuspendLayout()
        CType(Me.fgTable, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuCali.SuspendLayout()
        Me.pnlCaliPress.SuspendLayout()
        Me.pnlCaliPress1.SuspendLayout()
        Me.pnlSensor.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.pnlCmdPr.SuspendLayout()
        Me.pnlPrTop.SuspendLayout()
        Me.pnlOffset.SuspendLayout()
        Me.pnlOffset1.SuspendLayout()
        Me.pnlCmdOffset.SuspendLayout()
        Me.pnlOffsetTop.SuspendLayout()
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
        Me.pnlMe.Size = New System.Drawing.Size(539, get_cali)
        Me.pnlMe.TabIndex = 217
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
        Me.cmdHelp.Location = New System.Drawing.Point(415, 4)
        Me.cmdHelp.Name = "cmdHelp"
        Me.cmdHelp.Size = New System.Drawing.Size(32, 32)
        Me.cmdHelp.TabIndex = 217
        Me.cmdHelp.TabStop = False
        Me.cmdHelp.TextAlign = System.Drawing.ContentAlignment.BottomCenter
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
        Me.cmdExit.Location = New System.Drawing.Point(486, 4)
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
        Me.Trigger.Location = New System.Drawing.Point(257, 17)
        Me.Trigger.Name = "Trigger"
        Me.Trigger.Size = New System.Drawing.Size(10, 13)
        Me.Trigger.TabIndex = 215
        Me.Trigger.Visible = False
        '
        'lbFontText
        '
        Me.lbFontText.AutoSize = True
        Me.lbFontText.BackColor = System.Drawing.Color.Transparent
        Me.lbFontText.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbFontText.Location = New System.Drawing.Point(206, 12)
        Me.lbFontText.Name = "lbFontText"
        Me.lbFontText.Size = New System.Drawing.Size(14, 17)
        Me.lbFontText.TabIndex = 167
        Me.lbFontText.Text = "F"
        Me.lbFontText.Visible = False
        '
        'lbFontColor
        '
        Me.lbFontColor.AutoSize = True
        Me.lbFontColor.BackColor = System.Drawing.Color.Transparent
        Me.lbFontColor.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbFontColor.Location = New System.Drawing.Point(159, 12)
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
        Me.lbMe.Size = New System.Drawing.Size(71, 17)
        Me.lbMe.TabIndex = 157
        Me.lbMe.Text = "Calibration"
        Me.lbMe.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnlCaliTK
        '
        Me.pnlCaliTK.BackColor = System.Drawing.Color.White
        Me.pnlCaliTK.Controls.Add(Me.pnlCaliTK1)
        Me.pnlCaliTK.Location = New System.Drawing.Point(151, show_sens)
        Me.pnlCaliTK.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlCaliTK.Name = "pnlCaliTK"
        Me.pnlCaliTK.Padding = New System.Windows.Forms.Padding(1)
        Me.pnlCaliTK.Size = New System.Drawing.Size(375, 244)
        Me.pnlCaliTK.TabIndex = 225
        Me.pnlCaliTK.Visible = False
        '
        'pnlCaliTK1
        '
        Me.pnlCaliTK1.BackColor = System.Drawing.Color.FromArgb(CType(CType(201, Byte), Integer), CType(CType(211, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.pnlCaliTK1.Controls.Add(Me.lbInstr_4)
        Me.pnlCaliTK1.Controls.Add(Me.lbInstr_3)
        Me.pnlCaliTK1.Controls.Add(Me.lbInstr_2)
        Me.pnlCaliTK1.Controls.Add(Me.PrgBarTK)
        Me.pnlCaliTK1.Controls.Add(Me.txt_Final)
        Me.pnlCaliTK1.Controls.Add(Me.lbInstr_1)
        Me.pnlCaliTK1.Controls.Add(Me.pnlCmdTK)
        Me.pnlCaliTK1.Controls.Add(Me.pnlTKtop)
        Me.pnlCaliTK1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlCaliTK1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlCaliTK1.Location = New System.Drawing.Point(1, 1)
        Me.pnlCaliTK1.Name = "pnlCaliTK1"
        Me.pnlCaliTK1.Size = New System.Drawing.Size(373, 242)
        Me.pnlCaliTK1.TabIndex = 0
        '
        'lbInstr_4
        '
        Me.lbInstr_4.BackColor = System.Drawing.Color.Transparent
        Me.lbInstr_4.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbInstr_4.Location = New System.Drawing.Point(12, show_gain)
        Me.lbInstr_4.Margin = New System.Windows.Forms.Padding(3)
        Me.lbInstr_4.Name = "lbInstr_4"
        Me.lbInstr_4.Size = New System.Drawing.Size(185, 25)
        Me.lbInstr_4.TabIndex = 229
        Me.lbInstr_4.Text = "  4.   Enter the final value [°C]"
        Me.lbInstr_4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbInstr_3
        '
        Me.lbInstr_3.BackColor = System.Drawing.Color.Transparent
        Me.lbInstr_3.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbInstr_3.Location = New System.Drawing.Point(12, 129)
        Me.lbInstr_3.Margin = New System.Windows.Forms.Padding(3)
        Me.lbInstr_3.Name = "lbInstr_3"
        Me.lbInstr_3.Size = New System.Drawing.Size(offset_start, 25)
        Me.lbInstr_3.TabIndex = 228
        Me.lbInstr_3.Text = "  3.   Collecting data ..."
        Me.lbInstr_3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbInstr_2
        '
        Me.lbInstr_2.BackColor = System.Drawing.Color.Transparent
        Me.lbInstr_2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbInstr_2.Location = New System.Drawing.Point(12, 97)
        Me.lbInstr_2.Margin = New System.Windows.Forms.Padding(3)
        Me.lbInstr_2.Name = "lbInstr_2"
        Me.lbInstr_2.Size = New System.Drawing.Size(offset_start, 25)
        Me.lbInstr_2.TabIndex = 227
        Me.lbInstr_2.Text = "  2.   Raise thermocouple(s) to a known temperature"
        Me.lbInstr_2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PrgBarTK
        '
        Me.PrgBarTK.BackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.PrgBarTK.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PrgBarTK.Location = New System.Drawing.Point(0, 226)
        Me.PrgBarTK.Name = "PrgBarTK"
        Me.PrgBarTK.Size = New System.Drawing.Size(317, 16)
        Me.PrgBarTK.TabIndex = 226
        '
        'txt_Final
        '
        Me.txt_Final.BackColor = System.Drawing.Color.White
        Me.txt_Final.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Final.ForeColor = System.Drawing.Color.Black
        Me.txt_Final.Location = New System.Drawing.Point(203, show_gain)
        Me.txt_Final.Name = "txt_Final"
        Me.txt_Final.Size = New System.Drawing.Size(84, 25)
        Me.txt_Final.TabIndex = 224
        Me.txt_Final.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txt_Final.Visible = False
        '
        'lbInstr_1
        '
        Me.lbInstr_1.BackColor = System.Drawing.Color.Transparent
        Me.lbInstr_1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbInstr_1.Location = New System.Drawing.Point(12, 66)
        Me.lbInstr_1.Margin = New System.Windows.Forms.Padding(3)
        Me.lbInstr_1.Name = "lbInstr_1"
        Me.lbInstr_1.Size = New System.Drawing.Size(offset_start, 25)
        Me.lbInstr_1.TabIndex = 222
        Me.lbInstr_1.Text = "  1.   Select channel(s):   click on sensor-field"
        Me.lbInstr_1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnlCmdTK
        '
        Me.pnlCmdTK.BackColor = System.Drawing.Color.FromArgb(CType(CType(147, Byte), Integer), CType(CType(180, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.pnlCmdTK.Controls.Add(Me.cmdCancelTK)
        Me.pnlCmdTK.Controls.Add(Me.cmdOkTK)
        Me.pnlCmdTK.Cursor = System.Windows.Forms.Cursors.Default
        Me.pnlCmdTK.Dock = System.Windows.Forms.DockStyle.Right
        Me.pnlCmdTK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.pnlCmdTK.Location = New System.Drawing.Point(317, get_cali)
        Me.pnlCmdTK.Name = "pnlCmdTK"
        Me.pnlCmdTK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.pnlCmdTK.Size = New System.Drawing.Size(56, 202)
        Me.pnlCmdTK.TabIndex = 221
        Me.pnlCmdTK.TabStop = True
        '
        'cmdCancelTK
        '
        Me.cmdCancelTK.BackColor = System.Drawing.Color.Transparent
        Me.cmdCancelTK.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCancelTK.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.cmdCancelTK.FlatAppearance.CheckedBackColor = System.Drawing.Color.Transparent
        Me.cmdCancelTK.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdCancelTK.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdCancelTK.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdCancelTK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCancelTK.Image = CType(resources.GetObject("cmdCancelTK.Image"), System.Drawing.Image)
        Me.cmdCancelTK.Location = New System.Drawing.Point(8, 9)
        Me.cmdCancelTK.Name = "cmdCancelTK"
        Me.cmdCancelTK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCancelTK.Size = New System.Drawing.Size(42, 42)
        Me.cmdCancelTK.TabIndex = 173
        Me.cmdCancelTK.TabStop = False
        Me.cmdCancelTK.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.cmdCancelTK, " cancel ")
        Me.cmdCancelTK.UseVisualStyleBackColor = False
        '
        'cmdOkTK
        '
        Me.cmdOkTK.BackColor = System.Drawing.Color.Transparent
        Me.cmdOkTK.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdOkTK.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.cmdOkTK.FlatAppearance.CheckedBackColor = System.Drawing.Color.Transparent
        Me.cmdOkTK.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdOkTK.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdOkTK.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdOkTK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOkTK.Image = CType(resources.GetObject("cmdOkTK.Image"), System.Drawing.Image)
        Me.cmdOkTK.Location = New System.Drawing.Point(8, 57)
        Me.cmdOkTK.Name = "cmdOkTK"
        Me.cmdOkTK.Size = New System.Drawing.Size(42, 42)
        Me.cmdOkTK.TabIndex = 1
        Me.cmdOkTK.TabStop = False
        Me.cmdOkTK.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.cmdOkTK, " next step ")
        Me.cmdOkTK.UseVisualStyleBackColor = False
        Me.cmdOkTK.Visible = False
        '
        'pnlTKtop
        '
        Me.pnlTKtop.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(90, Byte), Integer), CType(CType(158, Byte), Integer))
        Me.pnlTKtop.Controls.Add(Me.lbCaliTK)
        Me.pnlTKtop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTKtop.Location = New System.Drawing.Point(0, 0)
        Me.pnlTKtop.Name = "pnlTKtop"
        Me.pnlTKtop.Size = New System.Drawing.Size(373, get_cali)
        Me.pnlTKtop.TabIndex = 218
        '
        'lbCaliTK
        '
        Me.lbCaliTK.AutoSize = True
        Me.lbCaliTK.BackColor = System.Drawing.Color.Transparent
        Me.lbCaliTK.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbCaliTK.ForeColor = System.Drawing.Color.White
        Me.lbCaliTK.Location = New System.Drawing.Point(18, 12)
        Me.lbCaliTK.Name = "lbCaliTK"
        Me.lbCaliTK.Size = New System.Drawing.Size(131, 17)
        Me.lbCaliTK.TabIndex = 157
        Me.lbCaliTK.Text = "FeCuNi  -  calibration"
        Me.lbCaliTK.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'fgTable
        '
        Me.fgTable.AllowUserToAddRows = False
        Me.fgTable.AllowUserToDeleteRows = False
        Me.fgTable.AllowUserToResizeColumns = False
        Me.fgTable.AllowUserToResizeRows = False
        Me.fgTable.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(206, Byte), Integer), CType(CType(211, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.fgTable.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.fgTable.CausesValidation = False
        Me.fgTable.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        Me.fgTable.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(206, Byte), Integer), CType(CType(211, Byte), Integer), CType(CType(216, Byte), Integer))
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(206, Byte), Integer), CType(CType(211, Byte), Integer), CType(CType(216, Byte), Integer))
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Black
        Me.fgTable.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.fgTable.ColumnHeadersHeight = 25
        Me.fgTable.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.fgTable.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colNo, Me.colSensor, Me.colActual, Me.colOffset, Me.colGain})
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(239, Byte), Integer))
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(239, Byte), Integer))
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.fgTable.DefaultCellStyle = DataGridViewCellStyle8
        Me.fgTable.Dock = System.Windows.Forms.DockStyle.Fill
        Me.fgTable.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.fgTable.EnableHeadersVisualStyles = False
        Me.fgTable.GridColor = System.Drawing.Color.Silver
        Me.fgTable.Location = New System.Drawing.Point(0, 80)
        Me.fgTable.MultiSelect = False
        Me.fgTable.Name = "fgTable"
        Me.fgTable.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.fgTable.RowHeadersDefaultCellStyle = DataGridViewCellStyle9
        Me.fgTable.RowHeadersVisible = False
        Me.fgTable.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.fgTable.RowTemplate.Height = get_def
        Me.fgTable.RowTemplate.ReadOnly = True
        Me.fgTable.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.fgTable.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.fgTable.ShowCellErrors = False
        Me.fgTable.ShowCellToolTips = False
        Me.fgTable.ShowEditingIcon = False
        Me.fgTable.ShowRowErrors = False
        Me.fgTable.Size = New System.Drawing.Size(483, 623)
        Me.fgTable.TabIndex = 218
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
        'colSensor
        '
        Me.colSensor.Frozen = True
        Me.colSensor.HeaderText = "sensor"
        Me.colSensor.Name = "colSensor"
        Me.colSensor.ReadOnly = True
        Me.colSensor.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colSensor.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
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
        'colOffset
        '
        Me.colOffset.Frozen = True
        Me.colOffset.HeaderText = "offset"
        Me.colOffset.Name = "colOffset"
        Me.colOffset.ReadOnly = True
        Me.colOffset.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colOffset.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colOffset.Width = 60
        '
        'colGain
        '
        Me.colGain.Frozen = True
        Me.colGain.HeaderText = "gain"
        Me.colGain.Name = "colGain"
        Me.colGain.ReadOnly = True
        Me.colGain.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colGain.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colGain.Width = 60
        '
        'MenuCali
        '
        Me.MenuCali.AutoSize = False
        Me.MenuCali.BackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.MenuCali.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MnuCali})
        Me.MenuCali.Location = New System.Drawing.Point(0, get_cali)
        Me.MenuCali.Name = "MenuCali"
        Me.MenuCali.Padding = New System.Windows.Forms.Padding(7, 2, 0, 2)
        Me.MenuCali.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.MenuCali.Size = New System.Drawing.Size(539, get_cali)
        Me.MenuCali.TabIndex = 219
        '
        'MnuCali
        '
        Me.MnuCali.AutoSize = False
        Me.MnuCali.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MnuOffset, Me.MnuFeCuNi, Me.MnuNiCrNi, Me.MnuPressure})
        Me.MnuCali.Name = "MnuCali"
        Me.MnuCali.Size = New System.Drawing.Size(94, 36)
        Me.MnuCali.Text = "Calibrate"
        '
        'MnuOffset
        '
        Me.MnuOffset.AutoSize = False
        Me.MnuOffset.BackColor = System.Drawing.Color.White
        Me.MnuOffset.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.MnuOffset.ForeColor = System.Drawing.Color.Black
        Me.MnuOffset.Name = "MnuOffset"
        Me.MnuOffset.Size = New System.Drawing.Size(210, 30)
        Me.MnuOffset.Text = "Thermocouple  -  Offset"
        '
        'MnuFeCuNi
        '
        Me.MnuFeCuNi.AutoSize = False
        Me.MnuFeCuNi.BackColor = System.Drawing.Color.White
        Me.MnuFeCuNi.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.MnuFeCuNi.ForeColor = System.Drawing.Color.Black
        Me.MnuFeCuNi.Name = "MnuFeCuNi"
        Me.MnuFeCuNi.Size = New System.Drawing.Size(210, 30)
        Me.MnuFeCuNi.Text = "Thermocouple  -  FeCuNi"
        '
        'MnuNiCrNi
        '
        Me.MnuNiCrNi.AutoSize = False
        Me.MnuNiCrNi.BackColor = System.Drawing.Color.White
        Me.MnuNiCrNi.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.MnuNiCrNi.ForeColor = System.Drawing.Color.Black
        Me.MnuNiCrNi.Name = "MnuNiCrNi"
        Me.MnuNiCrNi.Size = New System.Drawing.Size(210, 30)
        Me.MnuNiCrNi.Text = "Thermocouple  -  NiCrNi"
        '
        'MnuPressure
        '
        Me.MnuPressure.AutoSize = False
        Me.MnuPressure.BackColor = System.Drawing.Color.White
        Me.MnuPressure.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.MnuPressure.ForeColor = System.Drawing.Color.Black
        Me.MnuPressure.Name = "MnuPressure"
        Me.MnuPressure.Size = New System.Drawing.Size(210, 30)
        Me.MnuPressure.Text = "Pressure - sensor"
        '
        'pnlCmd
        '
        Me.pnlCmd.BackColor = System.Drawing.Color.FromArgb(CType(CType(147, Byte), Integer), CType(CType(180, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.pnlCmd.Cursor = System.Windows.Forms.Cursors.Default
        Me.pnlCmd.Dock = System.Windows.Forms.DockStyle.Right
        Me.pnlCmd.ForeColor = System.Drawing.SystemColors.ControlText
        Me.pnlCmd.Location = New System.Drawing.Point(483, 80)
        Me.pnlCmd.Name = "pnlCmd"
        Me.pnlCmd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.pnlCmd.Size = New System.Drawing.Size(56, 648)
        Me.pnlCmd.TabIndex = 226
        Me.pnlCmd.TabStop = True
        '
        'pnlBottom
        '
        Me.pnlBottom.BackColor = System.Drawing.Color.FromArgb(CType(CType(206, Byte), Integer), CType(CType(211, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.pnlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlBottom.Location = New System.Drawing.Point(0, 703)
        Me.pnlBottom.Name = "pnlBottom"
        Me.pnlBottom.Size = New System.Drawing.Size(483, 25)
        Me.pnlBottom.TabIndex = 227
        '
        'pnlCaliPress
        '
        Me.pnlCaliPress.BackColor = System.Drawing.Color.White
        Me.pnlCaliPress.Controls.Add(Me.pnlCaliPress1)
        Me.pnlCaliPress.Location = New System.Drawing.Point(0, 285)
        Me.pnlCaliPress.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlCaliPress.Name = "pnlCaliPress"
        Me.pnlCaliPress.Padding = New System.Windows.Forms.Padding(1)
        Me.pnlCaliPress.Size = New System.Drawing.Size(540, 385)
        Me.pnlCaliPress.TabIndex = 228
        Me.pnlCaliPress.Visible = False
        '
        'pnlCaliPress1
        '
        Me.pnlCaliPress1.BackColor = System.Drawing.Color.FromArgb(CType(CType(201, Byte), Integer), CType(CType(211, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.pnlCaliPress1.Controls.Add(Me.lbPrInstr_4)
        Me.pnlCaliPress1.Controls.Add(Me.chk20mA)
        Me.pnlCaliPress1.Controls.Add(Me.pnlSensor)
        Me.pnlCaliPress1.Controls.Add(Me.lbPrInstr_3)
        Me.pnlCaliPress1.Controls.Add(Me.lbPrInstr_2)
        Me.pnlCaliPress1.Controls.Add(Me.prgBarPr)
        Me.pnlCaliPress1.Controls.Add(Me.lbPrInstr_1)
        Me.pnlCaliPress1.Controls.Add(Me.pnlCmdPr)
        Me.pnlCaliPress1.Controls.Add(Me.pnlPrTop)
        Me.pnlCaliPress1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlCaliPress1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlCaliPress1.Location = New System.Drawing.Point(1, 1)
        Me.pnlCaliPress1.Name = "pnlCaliPress1"
        Me.pnlCaliPress1.Size = New System.Drawing.Size(538, 383)
        Me.pnlCaliPress1.TabIndex = 0
        '
        'lbPrInstr_4
        '
        Me.lbPrInstr_4.BackColor = System.Drawing.Color.Transparent
        Me.lbPrInstr_4.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbPrInstr_4.Location = New System.Drawing.Point(24, 325)
        Me.lbPrInstr_4.Margin = New System.Windows.Forms.Padding(3)
        Me.lbPrInstr_4.Name = "lbPrInstr_4"
        Me.lbPrInstr_4.Size = New System.Drawing.Size(434, 25)
        Me.lbPrInstr_4.TabIndex = 247
        Me.lbPrInstr_4.Text = "  4.   Collecting data ..."
        Me.lbPrInstr_4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chk20mA
        '
        Me.chk20mA.BackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.chk20mA.Location = New System.Drawing.Point(24, 263)
        Me.chk20mA.Name = "chk20mA"
        Me.chk20mA.Size = New System.Drawing.Size(434, 25)
        Me.chk20mA.TabIndex = 246
        Me.chk20mA.Text = "  Calibration of 20mA:     do this once on a new Torrirel !"
        Me.chk20mA.UseVisualStyleBackColor = False
        '
        'pnlSensor
        '
        Me.pnlSensor.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(227, Byte), Integer), CType(CType(236, Byte), Integer))
        Me.pnlSensor.Controls.Add(Me.Panel1)
        Me.pnlSensor.Controls.Add(Me.lbPr_FS)
        Me.pnlSensor.Controls.Add(Me.lbU_FS)
        Me.pnlSensor.Controls.Add(Me.lbU_BS)
        Me.pnlSensor.Controls.Add(Me.txt_BS)
        Me.pnlSensor.Controls.Add(Me.lbPr_BS)
        Me.pnlSensor.Controls.Add(Me.txt_FS)
        Me.pnlSensor.Location = New System.Drawing.Point(var_save, 108)
        Me.pnlSensor.Name = "pnlSensor"
        Me.pnlSensor.Size = New System.Drawing.Size(408, 131)
        Me.pnlSensor.TabIndex = 244
        Me.pnlSensor.Visible = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.Panel1.Controls.Add(Me.opt_4mA)
        Me.Panel1.Controls.Add(Me.opt_0mA)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(408, get_cali)
        Me.Panel1.TabIndex = 243
        '
        'opt_4mA
        '
        Me.opt_4mA.Checked = True
        Me.opt_4mA.Location = New System.Drawing.Point(264, 8)
        Me.opt_4mA.Name = "opt_4mA"
        Me.opt_4mA.Size = New System.Drawing.Size(91, 25)
        Me.opt_4mA.TabIndex = 232
        Me.opt_4mA.TabStop = True
        Me.opt_4mA.Text = "4 ... 20 mA"
        Me.opt_4mA.UseVisualStyleBackColor = True
        '
        'opt_0mA
        '
        Me.opt_0mA.Location = New System.Drawing.Point(162, 8)
        Me.opt_0mA.Name = "opt_0mA"
        Me.opt_0mA.Size = New System.Drawing.Size(91, 25)
        Me.opt_0mA.TabIndex = 233
        Me.opt_0mA.Text = "0 ... 20 mA"
        Me.opt_0mA.UseVisualStyleBackColor = True
        '
        'lbPr_FS
        '
        Me.lbPr_FS.BackColor = System.Drawing.Color.Transparent
        Me.lbPr_FS.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbPr_FS.Location = New System.Drawing.Point(get_def, 85)
        Me.lbPr_FS.Margin = New System.Windows.Forms.Padding(3)
        Me.lbPr_FS.Name = "lbPr_FS"
        Me.lbPr_FS.Size = New System.Drawing.Size(238, 25)
        Me.lbPr_FS.TabIndex = 228
        Me.lbPr_FS.Text = "full scale  (20mA) ="
        Me.lbPr_FS.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbU_FS
        '
        Me.lbU_FS.BackColor = System.Drawing.Color.Transparent
        Me.lbU_FS.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbU_FS.Location = New System.Drawing.Point(345, 86)
        Me.lbU_FS.Margin = New System.Windows.Forms.Padding(3)
        Me.lbU_FS.Name = "lbU_FS"
        Me.lbU_FS.Size = New System.Drawing.Size(var_load, 25)
        Me.lbU_FS.TabIndex = 242
        Me.lbU_FS.Text = "[bar]"
        Me.lbU_FS.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbU_BS
        '
        Me.lbU_BS.BackColor = System.Drawing.Color.Transparent
        Me.lbU_BS.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbU_BS.Location = New System.Drawing.Point(345, 55)
        Me.lbU_BS.Margin = New System.Windows.Forms.Padding(3)
        Me.lbU_BS.Name = "lbU_BS"
        Me.lbU_BS.Size = New System.Drawing.Size(var_load, 25)
        Me.lbU_BS.TabIndex = 241
        Me.lbU_BS.Text = "[bar]"
        Me.lbU_BS.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_BS
        '
        Me.txt_BS.BackColor = System.Drawing.Color.White
        Me.txt_BS.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_BS.ForeColor = System.Drawing.Color.Black
        Me.txt_BS.Location = New System.Drawing.Point(264, 55)
        Me.txt_BS.Name = "txt_BS"
        Me.txt_BS.Size = New System.Drawing.Size(75, 25)
        Me.txt_BS.TabIndex = 234
        Me.txt_BS.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txt_BS, " calibration data of sensor ")
        '
        'lbPr_BS
        '
        Me.lbPr_BS.BackColor = System.Drawing.Color.Transparent
        Me.lbPr_BS.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbPr_BS.Location = New System.Drawing.Point(get_def, 55)
        Me.lbPr_BS.Margin = New System.Windows.Forms.Padding(3)
        Me.lbPr_BS.Name = "lbPr_BS"
        Me.lbPr_BS.Size = New System.Drawing.Size(238, 25)
        Me.lbPr_BS.TabIndex = 239
        Me.lbPr_BS.Text = "lower reading   (0 or 4mA) ="
        Me.lbPr_BS.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_FS
        '
        Me.txt_FS.BackColor = System.Drawing.Color.White
        Me.txt_FS.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_FS.ForeColor = System.Drawing.Color.Black
        Me.txt_FS.Location = New System.Drawing.Point(264, 86)
        Me.txt_FS.Name = "txt_FS"
        Me.txt_FS.Size = New System.Drawing.Size(75, 25)
        Me.txt_FS.TabIndex = 224
        Me.txt_FS.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txt_FS, " calibration data of sensor ")
        '
        'lbPrInstr_3
        '
        Me.lbPrInstr_3.BackColor = System.Drawing.Color.Transparent
        Me.lbPrInstr_3.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbPrInstr_3.Location = New System.Drawing.Point(24, 294)
        Me.lbPrInstr_3.Margin = New System.Windows.Forms.Padding(3)
        Me.lbPrInstr_3.Name = "lbPrInstr_3"
        Me.lbPrInstr_3.Size = New System.Drawing.Size(434, 25)
        Me.lbPrInstr_3.TabIndex = 230
        Me.lbPrInstr_3.Text = "  3.   Connect a current source with 20mA"
        Me.lbPrInstr_3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbPrInstr_2
        '
        Me.lbPrInstr_2.BackColor = System.Drawing.Color.Transparent
        Me.lbPrInstr_2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbPrInstr_2.Location = New System.Drawing.Point(24, 80)
        Me.lbPrInstr_2.Margin = New System.Windows.Forms.Padding(3)
        Me.lbPrInstr_2.Name = "lbPrInstr_2"
        Me.lbPrInstr_2.Size = New System.Drawing.Size(434, 25)
        Me.lbPrInstr_2.TabIndex = 227
        Me.lbPrInstr_2.Text = "  2.   Select type of sensor:"
        Me.lbPrInstr_2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'prgBarPr
        '
        Me.prgBarPr.BackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.prgBarPr.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.prgBarPr.Location = New System.Drawing.Point(0, 367)
        Me.prgBarPr.Name = "prgBarPr"
        Me.prgBarPr.Size = New System.Drawing.Size(482, 16)
        Me.prgBarPr.TabIndex = 226
        '
        'lbPrInstr_1
        '
        Me.lbPrInstr_1.BackColor = System.Drawing.Color.Transparent
        Me.lbPrInstr_1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbPrInstr_1.Location = New System.Drawing.Point(24, 49)
        Me.lbPrInstr_1.Margin = New System.Windows.Forms.Padding(3)
        Me.lbPrInstr_1.Name = "lbPrInstr_1"
        Me.lbPrInstr_1.Size = New System.Drawing.Size(434, 25)
        Me.lbPrInstr_1.TabIndex = 222
        Me.lbPrInstr_1.Text = "  1.   Select channel:   click on sensor-field"
        Me.lbPrInstr_1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnlCmdPr
        '
        Me.pnlCmdPr.BackColor = System.Drawing.Color.FromArgb(CType(CType(147, Byte), Integer), CType(CType(180, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.pnlCmdPr.Controls.Add(Me.cmdCancelPr)
        Me.pnlCmdPr.Controls.Add(Me.cmdOkPr)
        Me.pnlCmdPr.Cursor = System.Windows.Forms.Cursors.Default
        Me.pnlCmdPr.Dock = System.Windows.Forms.DockStyle.Right
        Me.pnlCmdPr.ForeColor = System.Drawing.SystemColors.ControlText
        Me.pnlCmdPr.Location = New System.Drawing.Point(482, get_cali)
        Me.pnlCmdPr.Name = "pnlCmdPr"
        Me.pnlCmdPr.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.pnlCmdPr.Size = New System.Drawing.Size(56, 343)
        Me.pnlCmdPr.TabIndex = 221
        Me.pnlCmdPr.TabStop = True
        '
        'cmdCancelPr
        '
        Me.cmdCancelPr.BackColor = System.Drawing.Color.Transparent
        Me.cmdCancelPr.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCancelPr.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.cmdCancelPr.FlatAppearance.CheckedBackColor = System.Drawing.Color.Transparent
        Me.cmdCancelPr.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdCancelPr.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdCancelPr.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdCancelPr.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCancelPr.Image = CType(resources.GetObject("cmdCancelPr.Image"), System.Drawing.Image)
        Me.cmdCancelPr.Location = New System.Drawing.Point(8, 9)
        Me.cmdCancelPr.Name = "cmdCancelPr"
        Me.cmdCancelPr.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCancelPr.Size = New System.Drawing.Size(42, 42)
        Me.cmdCancelPr.TabIndex = 173
        Me.cmdCancelPr.TabStop = False
        Me.cmdCancelPr.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.cmdCancelPr, " cancel ")
        Me.cmdCancelPr.UseVisualStyleBackColor = False
        '
        'cmdOkPr
        '
        Me.cmdOkPr.BackColor = System.Drawing.Color.Transparent
        Me.cmdOkPr.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdOkPr.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.cmdOkPr.FlatAppearance.CheckedBackColor = System.Drawing.Color.Transparent
        Me.cmdOkPr.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdOkPr.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdOkPr.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdOkPr.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOkPr.Image = CType(resources.GetObject("cmdOkPr.Image"), System.Drawing.Image)
        Me.cmdOkPr.Location = New System.Drawing.Point(8, 57)
        Me.cmdOkPr.Name = "cmdOkPr"
        Me.cmdOkPr.Size = New System.Drawing.Size(42, 42)
        Me.cmdOkPr.TabIndex = 1
        Me.cmdOkPr.TabStop = False
        Me.cmdOkPr.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.cmdOkPr, " next step ")
        Me.cmdOkPr.UseVisualStyleBackColor = False
        Me.cmdOkPr.Visible = False
        '
        'pnlPrTop
        '
        Me.pnlPrTop.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(90, Byte), Integer), CType(CType(158, Byte), Integer))
        Me.pnlPrTop.Controls.Add(Me.lbCaliPress)
        Me.pnlPrTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlPrTop.Location = New System.Drawing.Point(0, 0)
        Me.pnlPrTop.Name = "pnlPrTop"
        Me.pnlPrTop.Size = New System.Drawing.Size(538, get_cali)
        Me.pnlPrTop.TabIndex = 218
        '
        'lbCaliPress
        '
        Me.lbCaliPress.AutoSize = True
        Me.lbCaliPress.BackColor = System.Drawing.Color.Transparent
        Me.lbCaliPress.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbCaliPress.ForeColor = System.Drawing.Color.White
        Me.lbCaliPress.Location = New System.Drawing.Point(18, 12)
        Me.lbCaliPress.Name = "lbCaliPress"
        Me.lbCaliPress.Size = New System.Drawing.Size(101, 17)
        Me.lbCaliPress.TabIndex = 157
        Me.lbCaliPress.Text = "Pressure sensor"
        Me.lbCaliPress.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnlOffset
        '
        Me.pnlOffset.BackColor = System.Drawing.Color.White
        Me.pnlOffset.Controls.Add(Me.pnlOffset1)
        Me.pnlOffset.Location = New System.Drawing.Point(21, 129)
        Me.pnlOffset.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlOffset.Name = "pnlOffset"
        Me.pnlOffset.Padding = New System.Windows.Forms.Padding(1)
        Me.pnlOffset.Size = New System.Drawing.Size(375, 230)
        Me.pnlOffset.TabIndex = 229
        Me.pnlOffset.Visible = False
        '
        'pnlOffset1
        '
        Me.pnlOffset1.BackColor = System.Drawing.Color.FromArgb(CType(CType(201, Byte), Integer), CType(CType(211, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.pnlOffset1.Controls.Add(Me.lbInstr_3o)
        Me.pnlOffset1.Controls.Add(Me.lbInstr_2o)
        Me.pnlOffset1.Controls.Add(Me.lbInstr_1o)
        Me.pnlOffset1.Controls.Add(Me.PrgBarOffset)
        Me.pnlOffset1.Controls.Add(Me.lbNote)
        Me.pnlOffset1.Controls.Add(Me.pnlCmdOffset)
        Me.pnlOffset1.Controls.Add(Me.pnlOffsetTop)
        Me.pnlOffset1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlOffset1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlOffset1.Location = New System.Drawing.Point(1, 1)
        Me.pnlOffset1.Name = "pnlOffset1"
        Me.pnlOffset1.Size = New System.Drawing.Size(373, 228)
        Me.pnlOffset1.TabIndex = 0
        '
        'lbInstr_3o
        '
        Me.lbInstr_3o.BackColor = System.Drawing.Color.Transparent
        Me.lbInstr_3o.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbInstr_3o.Location = New System.Drawing.Point(12, show_gain)
        Me.lbInstr_3o.Margin = New System.Windows.Forms.Padding(3)
        Me.lbInstr_3o.Name = "lbInstr_3o"
        Me.lbInstr_3o.Size = New System.Drawing.Size(295, 25)
        Me.lbInstr_3o.TabIndex = 231
        Me.lbInstr_3o.Text = "  3.   Save data ..."
        Me.lbInstr_3o.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbInstr_2o
        '
        Me.lbInstr_2o.BackColor = System.Drawing.Color.Transparent
        Me.lbInstr_2o.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbInstr_2o.Location = New System.Drawing.Point(12, 129)
        Me.lbInstr_2o.Margin = New System.Windows.Forms.Padding(3)
        Me.lbInstr_2o.Name = "lbInstr_2o"
        Me.lbInstr_2o.Size = New System.Drawing.Size(295, 25)
        Me.lbInstr_2o.TabIndex = 228
        Me.lbInstr_2o.Text = "  2.   Collecting data ..."
        Me.lbInstr_2o.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbInstr_1o
        '
        Me.lbInstr_1o.BackColor = System.Drawing.Color.Transparent
        Me.lbInstr_1o.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbInstr_1o.Location = New System.Drawing.Point(12, 97)
        Me.lbInstr_1o.Margin = New System.Windows.Forms.Padding(3)
        Me.lbInstr_1o.Name = "lbInstr_1o"
        Me.lbInstr_1o.Size = New System.Drawing.Size(295, 25)
        Me.lbInstr_1o.TabIndex = 227
        Me.lbInstr_1o.Text = "  1.   Short inputs using shorting jumpers"
        Me.lbInstr_1o.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PrgBarOffset
        '
        Me.PrgBarOffset.BackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.PrgBarOffset.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PrgBarOffset.Location = New System.Drawing.Point(0, 212)
        Me.PrgBarOffset.Name = "PrgBarOffset"
        Me.PrgBarOffset.Size = New System.Drawing.Size(317, 16)
        Me.PrgBarOffset.TabIndex = 226
        '
        'lbNote
        '
        Me.lbNote.BackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.lbNote.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbNote.Location = New System.Drawing.Point(12, 66)
        Me.lbNote.Margin = New System.Windows.Forms.Padding(3)
        Me.lbNote.Name = "lbNote"
        Me.lbNote.Size = New System.Drawing.Size(295, 25)
        Me.lbNote.TabIndex = 222
        Me.lbNote.Text = "       Note:   do this once on a new Torrirel !"
        Me.lbNote.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnlCmdOffset
        '
        Me.pnlCmdOffset.BackColor = System.Drawing.Color.FromArgb(CType(CType(147, Byte), Integer), CType(CType(180, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.pnlCmdOffset.Controls.Add(Me.cmdCancelOffset)
        Me.pnlCmdOffset.Controls.Add(Me.cmdOkOffset)
        Me.pnlCmdOffset.Cursor = System.Windows.Forms.Cursors.Default
        Me.pnlCmdOffset.Dock = System.Windows.Forms.DockStyle.Right
        Me.pnlCmdOffset.ForeColor = System.Drawing.SystemColors.ControlText
        Me.pnlCmdOffset.Location = New System.Drawing.Point(317, get_cali)
        Me.pnlCmdOffset.Name = "pnlCmdOffset"
        Me.pnlCmdOffset.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.pnlCmdOffset.Size = New System.Drawing.Size(56, 188)
        Me.pnlCmdOffset.TabIndex = 221
        Me.pnlCmdOffset.TabStop = True
        '
        'cmdCancelOffset
        '
        Me.cmdCancelOffset.BackColor = System.Drawing.Color.Transparent
        Me.cmdCancelOffset.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCancelOffset.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.cmdCancelOffset.FlatAppearance.CheckedBackColor = System.Drawing.Color.Transparent
        Me.cmdCancelOffset.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdCancelOffset.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdCancelOffset.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdCancelOffset.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCancelOffset.Image = CType(resources.GetObject("cmdCancelOffset.Image"), System.Drawing.Image)
        Me.cmdCancelOffset.Location = New System.Drawing.Point(8, 9)
        Me.cmdCancelOffset.Name = "cmdCancelOffset"
        Me.cmdCancelOffset.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCancelOffset.Size = New System.Drawing.Size(42, 42)
        Me.cmdCancelOffset.TabIndex = 173
        Me.cmdCancelOffset.TabStop = False
        Me.cmdCancelOffset.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.cmdCancelOffset, " cancel ")
        Me.cmdCancelOffset.UseVisualStyleBackColor = False
        '
        'cmdOkOffset
        '
        Me.cmdOkOffset.BackColor = System.Drawing.Color.Transparent
        Me.cmdOkOffset.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdOkOffset.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.cmdOkOffset.FlatAppearance.CheckedBackColor = System.Drawing.Color.Transparent
        Me.cmdOkOffset.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdOkOffset.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdOkOffset.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdOkOffset.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOkOffset.Image = CType(resources.GetObject("cmdOkOffset.Image"), System.Drawing.Image)
        Me.cmdOkOffset.Location = New System.Drawing.Point(8, 57)
        Me.cmdOkOffset.Name = "cmdOkOffset"
        Me.cmdOkOffset.Size = New System.Drawing.Size(42, 42)
        Me.cmdOkOffset.TabIndex = 1
        Me.cmdOkOffset.TabStop = False
        Me.cmdOkOffset.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.cmdOkOffset, " next step ")
        Me.cmdOkOffset.UseVisualStyleBackColor = False
        Me.cmdOkOffset.Visible = False
        '
        'pnlOffsetTop
        '
        Me.pnlOffsetTop.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(90, Byte), Integer), CType(CType(158, Byte), Integer))
        Me.pnlOffsetTop.Controls.Add(Me.lbOffset)
        Me.pnlOffsetTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlOffsetTop.Location = New System.Drawing.Point(0, 0)
        Me.pnlOffsetTop.Name = "pnlOffsetTop"
        Me.pnlOffsetTop.Size = New System.Drawing.Size(373, get_cali)
        Me.pnlOffsetTop.TabIndex = 218
        '
        'lbOffset
        '
        Me.lbOffset.AutoSize = True
        Me.lbOffset.BackColor = System.Drawing.Color.Transparent
        Me.lbOffset.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbOffset.ForeColor = System.Drawing.Color.White
        Me.lbOffset.Location = New System.Drawing.Point(18, 12)
        Me.lbOffset.Name = "lbOffset"
        Me.lbOffset.Size = New System.Drawing.Size(146, 17)
        Me.lbOffset.TabIndex = 157
        Me.lbOffset.Text = "Thermocouples - Offset"
        Me.lbOffset.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'S8_ADJ
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(201, Byte), Integer), CType(CType(211, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(539, 728)
        Me.ControlBox = False
        Me.Controls.Add(Me.pnlCaliPress)
        Me.Controls.Add(Me.pnlOffset)
        Me.Controls.Add(Me.pnlCaliTK)
        Me.Controls.Add(Me.fgTable)
        Me.Controls.Add(Me.pnlBottom)
        Me.Controls.Add(Me.pnlCmd)
        Me.Controls.Add(Me.MenuCali)
        Me.Controls.Add(Me.pnlMe)
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "S8_ADJ"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.pnlMe.ResumeLayout(False)
        Me.pnlMe.PerformLayout()
        Me.pnlCaliTK.ResumeLayout(False)
        Me.pnlCaliTK1.ResumeLayout(False)
        Me.pnlCaliTK1.PerformLayout()
        Me.pnlCmdTK.ResumeLayout(False)
        Me.pnlTKtop.ResumeLayout(False)
        Me.pnlTKtop.PerformLayout()
        CType(Me.fgTable, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuCali.ResumeLayout(False)
        Me.MenuCali.PerformLayout()
        Me.pnlCaliPress.ResumeLayout(False)
        Me.pnlCaliPress1.ResumeLayout(False)
        Me.pnlSensor.ResumeLayout(False)
        Me.pnlSensor.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.pnlCmdPr.ResumeLayout(False)
        Me.pnlPrTop.ResumeLayout(False)
        Me.pnlPrTop.PerformLayout()
        Me.pnlOffset.ResumeLayout(False)
        Me.pnlOffset1.ResumeLayout(False)
        Me.pnlCmdOffset.ResumeLayout(False)
        Me.pnlOffsetTop.ResumeLayout(False)
        Me.pnlOffsetTop.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
