<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class C_SIP
#Region "Vom Windows Form-Designer generierter Code "

	'Form overrides dispose to clean up the component list.
	Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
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
	Public WithEvents Trigger As System.Windows.Forms.Label
	Friend WithEvents pnlMe As System.Windows.Forms.Panel
	Friend WithEvents pnlCali As System.Windows.Forms.Panel
	Friend WithEvents pnlCali1 As System.Windows.Forms.Panel
	Friend WithEvents lbCali As System.Windows.Forms.Label
	Public WithEvents lb_actual As System.Windows.Forms.Label
	Public WithEvents txt_A As System.Windows.Forms.TextBox
	Friend WithEvents ImageList_Exit As System.Windows.Forms.ImageList
	Public WithEvents cmdExit As System.Windows.Forms.Button
	Friend WithEvents cali_RTD As System.Windows.Forms.Button
	Public WithEvents lbC As System.Windows.Forms.Label
	Friend WithEvents pnlParam As System.Windows.Forms.Panel
	Friend WithEvents pnlParam1 As System.Windows.Forms.Panel
	Friend WithEvents lbPara As System.Windows.Forms.Label
	Public WithEvents txt_B As System.Windows.Forms.TextBox
	Public WithEvents lbB As System.Windows.Forms.Label
	Public WithEvents lbA As System.Windows.Forms.Label
	Friend WithEvents lbStatus As System.Windows.Forms.Label
	Friend WithEvents pnlParamCmds As System.Windows.Forms.Panel
	Public WithEvents cmdParamRead As System.Windows.Forms.Button
	Public WithEvents cmdParamWrite As System.Windows.Forms.Button
	Friend WithEvents pnlOutputs As System.Windows.Forms.Panel
	Friend WithEvents pnlOutputs1 As System.Windows.Forms.Panel
	Friend WithEvents lbOutputs As System.Windows.Forms.Label
	Friend WithEvents pnlSip As System.Windows.Forms.Panel
	Friend WithEvents pnlSip1 As System.Windows.Forms.Panel
	Friend WithEvents pnlSipCmds As System.Windows.Forms.Panel
	Public WithEvents cmdSetupWrite As System.Windows.Forms.Button
	Public WithEvents cmdNow As System.Windows.Forms.Button
	Public WithEvents lb_cali As System.Windows.Forms.Label
	Public WithEvents lb_serial As System.Windows.Forms.Label
	Public WithEvents txtName_cali As System.Windows.Forms.TextBox
	Public WithEvents txtDate_cali As System.Windows.Forms.TextBox
	Public WithEvents lb_setup As System.Windows.Forms.Label
	Public WithEvents lb_cali_by As System.Windows.Forms.Label
	Friend WithEvents lbSIP As System.Windows.Forms.Label
	Public WithEvents txtDate_setup As System.Windows.Forms.TextBox
	Public WithEvents txtName_setup As System.Windows.Forms.TextBox
	Public WithEvents lb_setup_by As System.Windows.Forms.Label
	Public WithEvents lb_unit As System.Windows.Forms.Label
	Public WithEvents txtSerial As System.Windows.Forms.TextBox
	Public WithEvents txtUnit As System.Windows.Forms.TextBox
	Friend WithEvents pnl1 As System.Windows.Forms.Panel
	Friend WithEvents pnl4 As System.Windows.Forms.Panel
	Friend WithEvents pnl3 As System.Windows.Forms.Panel
	Friend WithEvents pnl2 As System.Windows.Forms.Panel
	Friend WithEvents lb4 As System.Windows.Forms.Label
	Friend WithEvents Label3 As System.Windows.Forms.Label
	Friend WithEvents lb2 As System.Windows.Forms.Label
	Friend WithEvents lb1 As System.Windows.Forms.Label
	Friend WithEvents chk1S As System.Windows.Forms.CheckBox
	Friend WithEvents chk1H As System.Windows.Forms.CheckBox
	Friend WithEvents chk4S As System.Windows.Forms.CheckBox
	Friend WithEvents chk4H As System.Windows.Forms.CheckBox
	Friend WithEvents chk3S As System.Windows.Forms.CheckBox
	Friend WithEvents chk3H As System.Windows.Forms.CheckBox
	Friend WithEvents chk2S As System.Windows.Forms.CheckBox
	Friend WithEvents chk2H As System.Windows.Forms.CheckBox
	Friend WithEvents pnl0 As System.Windows.Forms.Panel
	Friend WithEvents chk0S As System.Windows.Forms.CheckBox
	Public WithEvents cmdParamfileSave As System.Windows.Forms.Button
	Public WithEvents cmdParamfileOpen As System.Windows.Forms.Button
	Public WithEvents cmdParamPrint As Button
	Public WithEvents cmdReset As Button
	Public WithEvents lbParameters As Label
	Public WithEvents lbCompany As Label
	Public WithEvents txt_company As TextBox
	Public WithEvents lbSignature As Label
	Public WithEvents txt_signature As TextBox
	Public WithEvents lbStatus1 As Label
	Friend WithEvents lbMe As Label

	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(C_SIP))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me.cmdExit = New System.Windows.Forms.Button()
		Me.ImageList_Exit = New System.Windows.Forms.ImageList(Me.components)
		Me.txt_A = New System.Windows.Forms.TextBox()
		Me.txt_B = New System.Windows.Forms.TextBox()
		Me.cmdParamWrite = New System.Windows.Forms.Button()
		Me.cmdParamRead = New System.Windows.Forms.Button()
		Me.cmdSetupWrite = New System.Windows.Forms.Button()
		Me.cmdNow = New System.Windows.Forms.Button()
		Me.cmdParamfileSave = New System.Windows.Forms.Button()
		Me.cmdParamfileOpen = New System.Windows.Forms.Button()
		Me.cmdParamPrint = New System.Windows.Forms.Button()
		Me.cmdReset = New System.Windows.Forms.Button()
		Me.Trigger = New System.Windows.Forms.Label()
		Me.pnlMe = New System.Windows.Forms.Panel()
		Me.lbMe = New System.Windows.Forms.Label()
		Me.pnlCali = New System.Windows.Forms.Panel()
		Me.pnlCali1 = New System.Windows.Forms.Panel()
		Me.lbB = New System.Windows.Forms.Label()
		Me.lbA = New System.Windows.Forms.Label()
		Me.lbC = New System.Windows.Forms.Label()
		Me.cali_RTD = New System.Windows.Forms.Button()
		Me.lb_actual = New System.Windows.Forms.Label()
		Me.lbCali = New System.Windows.Forms.Label()
		Me.pnlParam = New System.Windows.Forms.Panel()
		Me.pnlParam1 = New System.Windows.Forms.Panel()
		Me.lbParameters = New System.Windows.Forms.Label()
		Me.txt_signature = New System.Windows.Forms.TextBox()
		Me.txt_company = New System.Windows.Forms.TextBox()
		Me.pnlParamCmds = New System.Windows.Forms.Panel()
		Me.lbCompany = New System.Windows.Forms.Label()
		Me.lbPara = New System.Windows.Forms.Label()
		Me.lbSignature = New System.Windows.Forms.Label()
		Me.lbStatus1 = New System.Windows.Forms.Label()
		Me.lbStatus = New System.Windows.Forms.Label()
		Me.pnlOutputs = New System.Windows.Forms.Panel()
		Me.pnlOutputs1 = New System.Windows.Forms.Panel()
		Me.pnl0 = New System.Windows.Forms.Panel()
		Me.chk0S = New System.Windows.Forms.CheckBox()
		Me.lb4 = New System.Windows.Forms.Label()
		Me.Label3 = New System.Windows.Forms.Label()
		Me.pnl4 = New System.Windows.Forms.Panel()
		Me.chk4S = New System.Windows.Forms.CheckBox()
		Me.chk4H = New System.Windows.Forms.CheckBox()
		Me.pnl3 = New System.Windows.Forms.Panel()
		Me.chk3S = New System.Windows.Forms.CheckBox()
		Me.chk3H = New System.Windows.Forms.CheckBox()
		Me.lb2 = New System.Windows.Forms.Label()
		Me.pnl2 = New System.Windows.Forms.Panel()
		Me.chk2S = New System.Windows.Forms.CheckBox()
		Me.chk2H = New System.Windows.Forms.CheckBox()
		Me.lb1 = New System.Windows.Forms.Label()
		Me.pnl1 = New System.Windows.Forms.Panel()
		Me.chk1S = New System.Windows.Forms.CheckBox()
		Me.chk1H = New System.Windows.Forms.CheckBox()
		Me.lbOutputs = New System.Windows.Forms.Label()
		Me.pnlSip = New System.Windows.Forms.Panel()
		Me.pnlSip1 = New System.Windows.Forms.Panel()
		Me.txtSerial = New System.Windows.Forms.TextBox()
		Me.txtUnit = New System.Windows.Forms.TextBox()
		Me.pnlSipCmds = New System.Windows.Forms.Panel()
		Me.lb_cali = New System.Windows.Forms.Label()
		Me.lb_serial = New System.Windows.Forms.Label()
		Me.txtName_cali = New System.Windows.Forms.TextBox()
		Me.txtDate_cali = New System.Windows.Forms.TextBox()
		Me.lb_setup = New System.Windows.Forms.Label()
		Me.lb_cali_by = New System.Windows.Forms.Label()
		Me.lbSIP = New System.Windows.Forms.Label()
		Me.txtDate_setup = New System.Windows.Forms.TextBox()
		Me.txtName_setup = New System.Windows.Forms.TextBox()
		Me.lb_setup_by = New System.Windows.Forms.Label()
		Me.lb_unit = New System.Windows.Forms.Label()
		Me.pnlMe.SuspendLayout()
		Me.pnlCali.SuspendLayout()
		Me.pnlCali1.SuspendLayout()
		Me.pnlParam.SuspendLayout()
		Me.pnlParam1.SuspendLayout()
		Me.pnlParamCmds.SuspendLayout()
		Me.pnlOutputs.SuspendLayout()
		Me.pnlOutputs1.SuspendLayout()
		Me.pnl0.SuspendLayout()
		Me.pnl4.SuspendLayout()
		Me.pnl3.SuspendLayout()
		Me.pnl2.SuspendLayout()
		Me.pnl1.SuspendLayout()
		Me.pnlSip.SuspendLayout()
		Me.pnlSip1.SuspendLayout()
		Me.pnlSipCmds.SuspendLayout()
		Me.SuspendLayout()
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
		Me.cmdExit.Location = New System.Drawing.Point(502, 4)
		Me.cmdExit.Name = "cmdExit"
		Me.cmdExit.Size = New System.Drawing.Size(48, 32)
		Me.cmdExit.TabIndex = 162
		Me.cmdExit.TabStop = False
		Me.cmdExit.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.ToolTip1.SetToolTip(Me.cmdExit, " close ")
		Me.cmdExit.UseVisualStyleBackColor = False
		'
		'ImageList_Exit
		'
		Me.ImageList_Exit.ImageStream = CType(resources.GetObject("ImageList_Exit.ImageStream"), System.Windows.Forms.ImageListStreamer)
		Me.ImageList_Exit.TransparentColor = System.Drawing.Color.FromArgb(224, 224, 224)
		Me.ImageList_Exit.Images.SetKeyName(0, "W10_Exit_0.png")
		Me.ImageList_Exit.Images.SetKeyName(1, "W10_Exit_1.png")
		'
		'txt_A
		'
		Me.txt_A.AcceptsReturn = True
		Me.txt_A.BackColor = System.Drawing.Color.White
		Me.txt_A.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.txt_A.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt_A.Enabled = False
		Me.txt_A.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txt_A.ForeColor = System.Drawing.Color.Black
		Me.txt_A.Location = New System.Drawing.Point(62, 52)
		Me.txt_A.MaxLength = 0
		Me.txt_A.Name = "txt_A"
		Me.txt_A.Size = New System.Drawing.Size(80, 23)
		Me.txt_A.TabIndex = 151
		Me.txt_A.Text = "- - -"
		Me.txt_A.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		Me.ToolTip1.SetToolTip(Me.txt_A, " calibrate to ... ")
		'
		'txt_B
		'
		Me.txt_B.AcceptsReturn = True
		Me.txt_B.BackColor = System.Drawing.Color.White
		Me.txt_B.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.txt_B.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt_B.Enabled = False
		Me.txt_B.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txt_B.ForeColor = System.Drawing.Color.Black
		Me.txt_B.Location = New System.Drawing.Point(157, 52)
		Me.txt_B.MaxLength = 0
		Me.txt_B.Name = "txt_B"
		Me.txt_B.Size = New System.Drawing.Size(80, 23)
		Me.txt_B.TabIndex = 164
		Me.txt_B.Text = "- - -"
		Me.txt_B.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		Me.ToolTip1.SetToolTip(Me.txt_B, " calibrate to ... ")
		'
		'cmdParamWrite
		'
		Me.cmdParamWrite.BackColor = System.Drawing.Color.Transparent
		Me.cmdParamWrite.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdParamWrite.FlatAppearance.BorderColor = System.Drawing.Color.White
		Me.cmdParamWrite.FlatAppearance.CheckedBackColor = System.Drawing.Color.Transparent
		Me.cmdParamWrite.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
		Me.cmdParamWrite.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
		Me.cmdParamWrite.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.cmdParamWrite.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdParamWrite.ForeColor = System.Drawing.Color.Black
		Me.cmdParamWrite.Image = CType(resources.GetObject("cmdParamWrite.Image"), System.Drawing.Image)
		Me.cmdParamWrite.Location = New System.Drawing.Point(22, 12)
		Me.cmdParamWrite.Name = "cmdParamWrite"
		Me.cmdParamWrite.Size = New System.Drawing.Size(110, 42)
		Me.cmdParamWrite.TabIndex = 188
		Me.ToolTip1.SetToolTip(Me.cmdParamWrite, " write all parameters to Torrirel ")
		Me.cmdParamWrite.UseVisualStyleBackColor = False
		'
		'cmdParamRead
		'
		Me.cmdParamRead.BackColor = System.Drawing.Color.Transparent
		Me.cmdParamRead.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdParamRead.FlatAppearance.BorderColor = System.Drawing.Color.White
		Me.cmdParamRead.FlatAppearance.CheckedBackColor = System.Drawing.Color.Transparent
		Me.cmdParamRead.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
		Me.cmdParamRead.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
		Me.cmdParamRead.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.cmdParamRead.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdParamRead.ForeColor = System.Drawing.Color.Black
		Me.cmdParamRead.Image = CType(resources.GetObject("cmdParamRead.Image"), System.Drawing.Image)
		Me.cmdParamRead.Location = New System.Drawing.Point(144, 12)
		Me.cmdParamRead.Name = "cmdParamRead"
		Me.cmdParamRead.Size = New System.Drawing.Size(110, 42)
		Me.cmdParamRead.TabIndex = 189
		Me.ToolTip1.SetToolTip(Me.cmdParamRead, " read all parameters from Torrirel ")
		Me.cmdParamRead.UseVisualStyleBackColor = False
		'
		'cmdSetupWrite
		'
		Me.cmdSetupWrite.BackColor = System.Drawing.Color.Transparent
		Me.cmdSetupWrite.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdSetupWrite.FlatAppearance.BorderColor = System.Drawing.Color.White
		Me.cmdSetupWrite.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
		Me.cmdSetupWrite.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
		Me.cmdSetupWrite.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.cmdSetupWrite.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdSetupWrite.ForeColor = System.Drawing.Color.Black
		Me.cmdSetupWrite.Image = CType(resources.GetObject("cmdSetupWrite.Image"), System.Drawing.Image)
		Me.cmdSetupWrite.Location = New System.Drawing.Point(360, 8)
		Me.cmdSetupWrite.Name = "cmdSetupWrite"
		Me.cmdSetupWrite.Size = New System.Drawing.Size(110, 42)
		Me.cmdSetupWrite.TabIndex = 191
		Me.ToolTip1.SetToolTip(Me.cmdSetupWrite, " write to Torrirel ")
		Me.cmdSetupWrite.UseVisualStyleBackColor = False
		'
		'cmdNow
		'
		Me.cmdNow.BackColor = System.Drawing.Color.Transparent
		Me.cmdNow.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdNow.FlatAppearance.BorderColor = System.Drawing.Color.White
		Me.cmdNow.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
		Me.cmdNow.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
		Me.cmdNow.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.cmdNow.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdNow.Image = CType(resources.GetObject("cmdNow.Image"), System.Drawing.Image)
		Me.cmdNow.Location = New System.Drawing.Point(255, 8)
		Me.cmdNow.Margin = New System.Windows.Forms.Padding(4)
		Me.cmdNow.Name = "cmdNow"
		Me.cmdNow.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdNow.Size = New System.Drawing.Size(42, 42)
		Me.cmdNow.TabIndex = 24
		Me.cmdNow.TabStop = False
		Me.ToolTip1.SetToolTip(Me.cmdNow, " actual date ")
		Me.cmdNow.UseVisualStyleBackColor = False
		'
		'cmdParamfileSave
		'
		Me.cmdParamfileSave.BackColor = System.Drawing.Color.Transparent
		Me.cmdParamfileSave.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdParamfileSave.FlatAppearance.BorderColor = System.Drawing.Color.White
		Me.cmdParamfileSave.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
		Me.cmdParamfileSave.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
		Me.cmdParamfileSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.cmdParamfileSave.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdParamfileSave.Image = CType(resources.GetObject("cmdParamfileSave.Image"), System.Drawing.Image)
		Me.cmdParamfileSave.Location = New System.Drawing.Point(320, 12)
		Me.cmdParamfileSave.Name = "cmdParamfileSave"
		Me.cmdParamfileSave.Size = New System.Drawing.Size(42, 42)
		Me.cmdParamfileSave.TabIndex = 194
		Me.cmdParamfileSave.TabStop = False
		Me.cmdParamfileSave.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.ToolTip1.SetToolTip(Me.cmdParamfileSave, " save a parameter-file ")
		Me.cmdParamfileSave.UseVisualStyleBackColor = False
		'
		'cmdParamfileOpen
		'
		Me.cmdParamfileOpen.BackColor = System.Drawing.Color.Transparent
		Me.cmdParamfileOpen.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdParamfileOpen.FlatAppearance.BorderColor = System.Drawing.Color.White
		Me.cmdParamfileOpen.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
		Me.cmdParamfileOpen.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
		Me.cmdParamfileOpen.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.cmdParamfileOpen.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdParamfileOpen.Image = CType(resources.GetObject("cmdParamfileOpen.Image"), System.Drawing.Image)
		Me.cmdParamfileOpen.Location = New System.Drawing.Point(266, 12)
		Me.cmdParamfileOpen.Name = "cmdParamfileOpen"
		Me.cmdParamfileOpen.Size = New System.Drawing.Size(42, 42)
		Me.cmdParamfileOpen.TabIndex = 193
		Me.cmdParamfileOpen.TabStop = False
		Me.cmdParamfileOpen.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.ToolTip1.SetToolTip(Me.cmdParamfileOpen, " open a parameter-file ")
		Me.cmdParamfileOpen.UseVisualStyleBackColor = False
		'
		'cmdParamPrint
		'
		Me.cmdParamPrint.BackColor = System.Drawing.Color.Transparent
		Me.cmdParamPrint.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdParamPrint.FlatAppearance.BorderColor = System.Drawing.Color.White
		Me.cmdParamPrint.FlatAppearance.CheckedBackColor = System.Drawing.Color.Transparent
		Me.cmdParamPrint.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
		Me.cmdParamPrint.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
		Me.cmdParamPrint.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.cmdParamPrint.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdParamPrint.Image = CType(resources.GetObject("cmdParamPrint.Image"), System.Drawing.Image)
		Me.cmdParamPrint.Location = New System.Drawing.Point(374, 12)
		Me.cmdParamPrint.Name = "cmdParamPrint"
		Me.cmdParamPrint.Size = New System.Drawing.Size(42, 42)
		Me.cmdParamPrint.TabIndex = 195
		Me.cmdParamPrint.TabStop = False
		Me.cmdParamPrint.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.ToolTip1.SetToolTip(Me.cmdParamPrint, " print parameters ")
		Me.cmdParamPrint.UseVisualStyleBackColor = False
		'
		'cmdReset
		'
		Me.cmdReset.BackColor = System.Drawing.Color.Transparent
		Me.cmdReset.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdReset.FlatAppearance.BorderColor = System.Drawing.Color.White
		Me.cmdReset.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
		Me.cmdReset.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
		Me.cmdReset.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.cmdReset.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdReset.Image = CType(resources.GetObject("cmdReset.Image"), System.Drawing.Image)
		Me.cmdReset.Location = New System.Drawing.Point(428, 12)
		Me.cmdReset.Name = "cmdReset"
		Me.cmdReset.Size = New System.Drawing.Size(42, 42)
		Me.cmdReset.TabIndex = 196
		Me.cmdReset.TabStop = False
		Me.cmdReset.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.ToolTip1.SetToolTip(Me.cmdReset, " reset Torrirel ")
		Me.cmdReset.UseVisualStyleBackColor = False
		'
		'Trigger
		'
		Me.Trigger.BackColor = System.Drawing.Color.Yellow
		Me.Trigger.Cursor = System.Windows.Forms.Cursors.Default
		Me.Trigger.ForeColor = System.Drawing.Color.Black
		Me.Trigger.Location = New System.Drawing.Point(110, 16)
		Me.Trigger.Name = "Trigger"
		Me.Trigger.Size = New System.Drawing.Size(13, 13)
		Me.Trigger.TabIndex = 5
		Me.Trigger.Visible = False
		'
		'pnlMe
		'
		Me.pnlMe.BackColor = System.Drawing.Color.FromArgb(0, 90, 158)
		Me.pnlMe.Controls.Add(Me.cmdExit)
		Me.pnlMe.Controls.Add(Me.lbMe)
		Me.pnlMe.Controls.Add(Me.Trigger)
		Me.pnlMe.Dock = System.Windows.Forms.DockStyle.Top
		Me.pnlMe.Location = New System.Drawing.Point(0, 0)
		Me.pnlMe.Name = "pnlMe"
		Me.pnlMe.Size = New System.Drawing.Size(554, 40)
		Me.pnlMe.TabIndex = 167
		'
		'lbMe
		'
		Me.lbMe.AutoSize = True
		Me.lbMe.BackColor = System.Drawing.Color.Transparent
		Me.lbMe.Font = New System.Drawing.Font("Segoe UI", 9.75!)
		Me.lbMe.ForeColor = System.Drawing.Color.White
		Me.lbMe.Location = New System.Drawing.Point(18, 12)
		Me.lbMe.Name = "lbMe"
		Me.lbMe.Size = New System.Drawing.Size(25, 17)
		Me.lbMe.TabIndex = 157
		Me.lbMe.Text = "SIP"
		Me.lbMe.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'pnlCali
		'
		Me.pnlCali.BackColor = System.Drawing.Color.White
		Me.pnlCali.Controls.Add(Me.pnlCali1)
		Me.pnlCali.Location = New System.Drawing.Point(30, 240)
		Me.pnlCali.Margin = New System.Windows.Forms.Padding(4)
		Me.pnlCali.Name = "pnlCali"
		Me.pnlCali.Padding = New System.Windows.Forms.Padding(1)
		Me.pnlCali.Size = New System.Drawing.Size(494, 90)
		Me.pnlCali.TabIndex = 190
		'
		'pnlCali1
		'
		Me.pnlCali1.BackColor = System.Drawing.Color.FromArgb(237, 238, 239)
		Me.pnlCali1.Controls.Add(Me.lbB)
		Me.pnlCali1.Controls.Add(Me.lbA)
		Me.pnlCali1.Controls.Add(Me.txt_B)
		Me.pnlCali1.Controls.Add(Me.lbC)
		Me.pnlCali1.Controls.Add(Me.cali_RTD)
		Me.pnlCali1.Controls.Add(Me.txt_A)
		Me.pnlCali1.Controls.Add(Me.lb_actual)
		Me.pnlCali1.Controls.Add(Me.lbCali)
		Me.pnlCali1.Dock = System.Windows.Forms.DockStyle.Fill
		Me.pnlCali1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.pnlCali1.Location = New System.Drawing.Point(1, 1)
		Me.pnlCali1.Name = "pnlCali1"
		Me.pnlCali1.Size = New System.Drawing.Size(492, 88)
		Me.pnlCali1.TabIndex = 0
		'
		'lbB
		'
		Me.lbB.BackColor = System.Drawing.Color.Transparent
		Me.lbB.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbB.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbB.ForeColor = System.Drawing.Color.Black
		Me.lbB.Location = New System.Drawing.Point(157, 25)
		Me.lbB.Name = "lbB"
		Me.lbB.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbB.Size = New System.Drawing.Size(80, 23)
		Me.lbB.TabIndex = 171
		Me.lbB.Text = "point  B"
		Me.lbB.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'lbA
		'
		Me.lbA.BackColor = System.Drawing.Color.Transparent
		Me.lbA.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbA.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbA.ForeColor = System.Drawing.Color.Black
		Me.lbA.Location = New System.Drawing.Point(62, 25)
		Me.lbA.Name = "lbA"
		Me.lbA.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbA.Size = New System.Drawing.Size(80, 23)
		Me.lbA.TabIndex = 170
		Me.lbA.Text = "point  A"
		Me.lbA.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'lbC
		'
		Me.lbC.BackColor = System.Drawing.Color.Transparent
		Me.lbC.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbC.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbC.ForeColor = System.Drawing.Color.Black
		Me.lbC.Location = New System.Drawing.Point(252, 25)
		Me.lbC.Name = "lbC"
		Me.lbC.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbC.Size = New System.Drawing.Size(80, 23)
		Me.lbC.TabIndex = 160
		Me.lbC.Text = "actual"
		Me.lbC.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'cali_RTD
		'
		Me.cali_RTD.BackColor = System.Drawing.Color.Transparent
		Me.cali_RTD.Enabled = False
		Me.cali_RTD.ForeColor = System.Drawing.Color.Black
		Me.cali_RTD.Location = New System.Drawing.Point(347, 48)
		Me.cali_RTD.Name = "cali_RTD"
		Me.cali_RTD.Size = New System.Drawing.Size(123, 30)
		Me.cali_RTD.TabIndex = 157
		Me.cali_RTD.Text = "new calibration"
		Me.cali_RTD.UseVisualStyleBackColor = False
		'
		'lb_actual
		'
		Me.lb_actual.BackColor = System.Drawing.Color.FromArgb(199, 241, 235)
		Me.lb_actual.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.lb_actual.Cursor = System.Windows.Forms.Cursors.Default
		Me.lb_actual.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lb_actual.ForeColor = System.Drawing.Color.Black
		Me.lb_actual.Location = New System.Drawing.Point(252, 52)
		Me.lb_actual.Name = "lb_actual"
		Me.lb_actual.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lb_actual.Size = New System.Drawing.Size(80, 23)
		Me.lb_actual.TabIndex = 23
		Me.lb_actual.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'lbCali
		'
		Me.lbCali.BackColor = System.Drawing.Color.FromArgb(206, 211, 216)
		Me.lbCali.Dock = System.Windows.Forms.DockStyle.Top
		Me.lbCali.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbCali.ForeColor = System.Drawing.Color.Black
		Me.lbCali.Location = New System.Drawing.Point(0, 0)
		Me.lbCali.Name = "lbCali"
		Me.lbCali.Size = New System.Drawing.Size(492, 22)
		Me.lbCali.TabIndex = 2
		Me.lbCali.Text = "RTD - Calibration  [°C]"
		Me.lbCali.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'pnlParam
		'
		Me.pnlParam.BackColor = System.Drawing.Color.White
		Me.pnlParam.Controls.Add(Me.pnlParam1)
		Me.pnlParam.Location = New System.Drawing.Point(30, 535)
		Me.pnlParam.Margin = New System.Windows.Forms.Padding(4)
		Me.pnlParam.Name = "pnlParam"
		Me.pnlParam.Padding = New System.Windows.Forms.Padding(1)
		Me.pnlParam.Size = New System.Drawing.Size(494, 175)
		Me.pnlParam.TabIndex = 196
		'
		'pnlParam1
		'
		Me.pnlParam1.BackColor = System.Drawing.Color.FromArgb(237, 238, 239)
		Me.pnlParam1.Controls.Add(Me.lbParameters)
		Me.pnlParam1.Controls.Add(Me.txt_signature)
		Me.pnlParam1.Controls.Add(Me.txt_company)
		Me.pnlParam1.Controls.Add(Me.pnlParamCmds)
		Me.pnlParam1.Controls.Add(Me.lbCompany)
		Me.pnlParam1.Controls.Add(Me.lbPara)
		Me.pnlParam1.Controls.Add(Me.lbSignature)
		Me.pnlParam1.Dock = System.Windows.Forms.DockStyle.Fill
		Me.pnlParam1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.pnlParam1.Location = New System.Drawing.Point(1, 1)
		Me.pnlParam1.Name = "pnlParam1"
		Me.pnlParam1.Size = New System.Drawing.Size(492, 173)
		Me.pnlParam1.TabIndex = 0
		'
		'lbParameters
		'
		Me.lbParameters.AutoEllipsis = True
		Me.lbParameters.BackColor = System.Drawing.Color.Gainsboro
		Me.lbParameters.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.lbParameters.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbParameters.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.lbParameters.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbParameters.ForeColor = System.Drawing.Color.Black
		Me.lbParameters.Location = New System.Drawing.Point(256, 52)
		Me.lbParameters.Margin = New System.Windows.Forms.Padding(4)
		Me.lbParameters.Name = "lbParameters"
		Me.lbParameters.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbParameters.Size = New System.Drawing.Size(214, 23)
		Me.lbParameters.TabIndex = 234
		Me.lbParameters.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.lbParameters.Visible = False
		'
		'txt_signature
		'
		Me.txt_signature.AcceptsReturn = True
		Me.txt_signature.BackColor = System.Drawing.Color.White
		Me.txt_signature.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.txt_signature.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt_signature.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txt_signature.ForeColor = System.Drawing.Color.Black
		Me.txt_signature.Location = New System.Drawing.Point(75, 68)
		Me.txt_signature.MaxLength = 126
		Me.txt_signature.Name = "txt_signature"
		Me.txt_signature.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt_signature.Size = New System.Drawing.Size(135, 23)
		Me.txt_signature.TabIndex = 6
		Me.txt_signature.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'txt_company
		'
		Me.txt_company.AcceptsReturn = True
		Me.txt_company.BackColor = System.Drawing.Color.White
		Me.txt_company.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.txt_company.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt_company.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txt_company.ForeColor = System.Drawing.Color.Black
		Me.txt_company.Location = New System.Drawing.Point(75, 36)
		Me.txt_company.MaxLength = 126
		Me.txt_company.Name = "txt_company"
		Me.txt_company.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt_company.Size = New System.Drawing.Size(135, 23)
		Me.txt_company.TabIndex = 5
		Me.txt_company.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'pnlParamCmds
		'
		Me.pnlParamCmds.BackColor = System.Drawing.Color.FromArgb(206, 211, 216)
		Me.pnlParamCmds.Controls.Add(Me.cmdReset)
		Me.pnlParamCmds.Controls.Add(Me.cmdParamPrint)
		Me.pnlParamCmds.Controls.Add(Me.cmdParamfileSave)
		Me.pnlParamCmds.Controls.Add(Me.cmdParamfileOpen)
		Me.pnlParamCmds.Controls.Add(Me.cmdParamRead)
		Me.pnlParamCmds.Controls.Add(Me.cmdParamWrite)
		Me.pnlParamCmds.Dock = System.Windows.Forms.DockStyle.Bottom
		Me.pnlParamCmds.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.pnlParamCmds.Location = New System.Drawing.Point(0, 105)
		Me.pnlParamCmds.Name = "pnlParamCmds"
		Me.pnlParamCmds.Size = New System.Drawing.Size(492, 68)
		Me.pnlParamCmds.TabIndex = 162
		'
		'lbCompany
		'
		Me.lbCompany.BackColor = System.Drawing.Color.Transparent
		Me.lbCompany.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbCompany.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbCompany.ForeColor = System.Drawing.Color.Black
		Me.lbCompany.Location = New System.Drawing.Point(4, 36)
		Me.lbCompany.Margin = New System.Windows.Forms.Padding(4)
		Me.lbCompany.Name = "lbCompany"
		Me.lbCompany.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbCompany.Size = New System.Drawing.Size(65, 23)
		Me.lbCompany.TabIndex = 230
		Me.lbCompany.Text = "company"
		Me.lbCompany.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'lbPara
		'
		Me.lbPara.BackColor = System.Drawing.Color.FromArgb(206, 211, 216)
		Me.lbPara.Dock = System.Windows.Forms.DockStyle.Top
		Me.lbPara.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbPara.ForeColor = System.Drawing.Color.Black
		Me.lbPara.Location = New System.Drawing.Point(0, 0)
		Me.lbPara.Name = "lbPara"
		Me.lbPara.Size = New System.Drawing.Size(492, 22)
		Me.lbPara.TabIndex = 0
		Me.lbPara.Text = "Torrirel - Parameters"
		Me.lbPara.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'lbSignature
		'
		Me.lbSignature.BackColor = System.Drawing.Color.Transparent
		Me.lbSignature.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbSignature.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbSignature.ForeColor = System.Drawing.Color.Black
		Me.lbSignature.Location = New System.Drawing.Point(4, 68)
		Me.lbSignature.Margin = New System.Windows.Forms.Padding(4)
		Me.lbSignature.Name = "lbSignature"
		Me.lbSignature.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbSignature.Size = New System.Drawing.Size(65, 23)
		Me.lbSignature.TabIndex = 229
		Me.lbSignature.Text = "signature"
		Me.lbSignature.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'lbStatus1
		'
		Me.lbStatus1.BackColor = System.Drawing.Color.Transparent
		Me.lbStatus1.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbStatus1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbStatus1.ForeColor = System.Drawing.Color.Black
		Me.lbStatus1.Location = New System.Drawing.Point(4, 18)
		Me.lbStatus1.Margin = New System.Windows.Forms.Padding(4)
		Me.lbStatus1.Name = "lbStatus1"
		Me.lbStatus1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbStatus1.Size = New System.Drawing.Size(65, 23)
		Me.lbStatus1.TabIndex = 235
		Me.lbStatus1.Text = "status"
		Me.lbStatus1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.lbStatus1.Visible = False
		'
		'lbStatus
		'
		Me.lbStatus.BackColor = System.Drawing.Color.Gainsboro
		Me.lbStatus.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.lbStatus.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbStatus.ForeColor = System.Drawing.Color.Black
		Me.lbStatus.Location = New System.Drawing.Point(75, 18)
		Me.lbStatus.Name = "lbStatus"
		Me.lbStatus.Size = New System.Drawing.Size(92, 23)
		Me.lbStatus.TabIndex = 163
		Me.lbStatus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.lbStatus.Visible = False
		'
		'pnlOutputs
		'
		Me.pnlOutputs.BackColor = System.Drawing.Color.White
		Me.pnlOutputs.Controls.Add(Me.pnlOutputs1)
		Me.pnlOutputs.Location = New System.Drawing.Point(30, 355)
		Me.pnlOutputs.Margin = New System.Windows.Forms.Padding(4)
		Me.pnlOutputs.Name = "pnlOutputs"
		Me.pnlOutputs.Padding = New System.Windows.Forms.Padding(1)
		Me.pnlOutputs.Size = New System.Drawing.Size(494, 154)
		Me.pnlOutputs.TabIndex = 197
		'
		'pnlOutputs1
		'
		Me.pnlOutputs1.BackColor = System.Drawing.Color.FromArgb(237, 238, 239)
		Me.pnlOutputs1.Controls.Add(Me.pnl0)
		Me.pnlOutputs1.Controls.Add(Me.lb4)
		Me.pnlOutputs1.Controls.Add(Me.Label3)
		Me.pnlOutputs1.Controls.Add(Me.pnl4)
		Me.pnlOutputs1.Controls.Add(Me.pnl3)
		Me.pnlOutputs1.Controls.Add(Me.lb2)
		Me.pnlOutputs1.Controls.Add(Me.pnl2)
		Me.pnlOutputs1.Controls.Add(Me.lb1)
		Me.pnlOutputs1.Controls.Add(Me.pnl1)
		Me.pnlOutputs1.Controls.Add(Me.lbOutputs)
		Me.pnlOutputs1.Dock = System.Windows.Forms.DockStyle.Fill
		Me.pnlOutputs1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.pnlOutputs1.Location = New System.Drawing.Point(1, 1)
		Me.pnlOutputs1.Name = "pnlOutputs1"
		Me.pnlOutputs1.Size = New System.Drawing.Size(492, 152)
		Me.pnlOutputs1.TabIndex = 0
		'
		'pnl0
		'
		Me.pnl0.BackColor = System.Drawing.Color.Gainsboro
		Me.pnl0.Controls.Add(Me.chk0S)
		Me.pnl0.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.pnl0.Location = New System.Drawing.Point(22, 122)
		Me.pnl0.Name = "pnl0"
		Me.pnl0.Size = New System.Drawing.Size(448, 30)
		Me.pnl0.TabIndex = 232
		'
		'chk0S
		'
		Me.chk0S.ForeColor = System.Drawing.Color.Black
		Me.chk0S.Location = New System.Drawing.Point(12, 3)
		Me.chk0S.Name = "chk0S"
		Me.chk0S.Size = New System.Drawing.Size(431, 24)
		Me.chk0S.TabIndex = 2
		Me.chk0S.Text = "supply  (12V)"
		Me.chk0S.UseVisualStyleBackColor = True
		'
		'lb4
		'
		Me.lb4.BackColor = System.Drawing.Color.Transparent
		Me.lb4.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lb4.Location = New System.Drawing.Point(373, 28)
		Me.lb4.Name = "lb4"
		Me.lb4.Size = New System.Drawing.Size(97, 21)
		Me.lb4.TabIndex = 230
		Me.lb4.Text = "4"
		Me.lb4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'Label3
		'
		Me.Label3.BackColor = System.Drawing.Color.Transparent
		Me.Label3.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label3.Location = New System.Drawing.Point(256, 28)
		Me.Label3.Name = "Label3"
		Me.Label3.Size = New System.Drawing.Size(97, 21)
		Me.Label3.TabIndex = 231
		Me.Label3.Text = "3"
		Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'pnl4
		'
		Me.pnl4.BackColor = System.Drawing.Color.Gainsboro
		Me.pnl4.Controls.Add(Me.chk4S)
		Me.pnl4.Controls.Add(Me.chk4H)
		Me.pnl4.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.pnl4.Location = New System.Drawing.Point(373, 52)
		Me.pnl4.Name = "pnl4"
		Me.pnl4.Size = New System.Drawing.Size(97, 69)
		Me.pnl4.TabIndex = 159
		'
		'chk4S
		'
		Me.chk4S.ForeColor = System.Drawing.Color.Black
		Me.chk4S.Location = New System.Drawing.Point(12, 37)
		Me.chk4S.Name = "chk4S"
		Me.chk4S.Size = New System.Drawing.Size(80, 24)
		Me.chk4S.TabIndex = 3
		Me.chk4S.Text = "safety"
		Me.chk4S.UseVisualStyleBackColor = True
		'
		'chk4H
		'
		Me.chk4H.ForeColor = System.Drawing.Color.Black
		Me.chk4H.Location = New System.Drawing.Point(12, 7)
		Me.chk4H.Name = "chk4H"
		Me.chk4H.Size = New System.Drawing.Size(80, 24)
		Me.chk4H.TabIndex = 2
		Me.chk4H.Text = "heater"
		Me.chk4H.UseVisualStyleBackColor = True
		'
		'pnl3
		'
		Me.pnl3.BackColor = System.Drawing.Color.Gainsboro
		Me.pnl3.Controls.Add(Me.chk3S)
		Me.pnl3.Controls.Add(Me.chk3H)
		Me.pnl3.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.pnl3.Location = New System.Drawing.Point(256, 52)
		Me.pnl3.Name = "pnl3"
		Me.pnl3.Size = New System.Drawing.Size(97, 69)
		Me.pnl3.TabIndex = 158
		'
		'chk3S
		'
		Me.chk3S.ForeColor = System.Drawing.Color.Black
		Me.chk3S.Location = New System.Drawing.Point(12, 37)
		Me.chk3S.Name = "chk3S"
		Me.chk3S.Size = New System.Drawing.Size(80, 24)
		Me.chk3S.TabIndex = 3
		Me.chk3S.Text = "safety"
		Me.chk3S.UseVisualStyleBackColor = True
		'
		'chk3H
		'
		Me.chk3H.ForeColor = System.Drawing.Color.Black
		Me.chk3H.Location = New System.Drawing.Point(12, 7)
		Me.chk3H.Name = "chk3H"
		Me.chk3H.Size = New System.Drawing.Size(80, 24)
		Me.chk3H.TabIndex = 2
		Me.chk3H.Text = "heater"
		Me.chk3H.UseVisualStyleBackColor = True
		'
		'lb2
		'
		Me.lb2.BackColor = System.Drawing.Color.Transparent
		Me.lb2.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lb2.Location = New System.Drawing.Point(139, 28)
		Me.lb2.Name = "lb2"
		Me.lb2.Size = New System.Drawing.Size(97, 21)
		Me.lb2.TabIndex = 229
		Me.lb2.Text = "2"
		Me.lb2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'pnl2
		'
		Me.pnl2.BackColor = System.Drawing.Color.Gainsboro
		Me.pnl2.Controls.Add(Me.chk2S)
		Me.pnl2.Controls.Add(Me.chk2H)
		Me.pnl2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.pnl2.Location = New System.Drawing.Point(139, 52)
		Me.pnl2.Name = "pnl2"
		Me.pnl2.Size = New System.Drawing.Size(97, 69)
		Me.pnl2.TabIndex = 157
		'
		'chk2S
		'
		Me.chk2S.ForeColor = System.Drawing.Color.Black
		Me.chk2S.Location = New System.Drawing.Point(12, 37)
		Me.chk2S.Name = "chk2S"
		Me.chk2S.Size = New System.Drawing.Size(80, 24)
		Me.chk2S.TabIndex = 3
		Me.chk2S.Text = "safety"
		Me.chk2S.UseVisualStyleBackColor = True
		'
		'chk2H
		'
		Me.chk2H.ForeColor = System.Drawing.Color.Black
		Me.chk2H.Location = New System.Drawing.Point(12, 7)
		Me.chk2H.Name = "chk2H"
		Me.chk2H.Size = New System.Drawing.Size(80, 24)
		Me.chk2H.TabIndex = 2
		Me.chk2H.Text = "heater"
		Me.chk2H.UseVisualStyleBackColor = True
		'
		'lb1
		'
		Me.lb1.BackColor = System.Drawing.Color.Transparent
		Me.lb1.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lb1.Location = New System.Drawing.Point(22, 28)
		Me.lb1.Name = "lb1"
		Me.lb1.Size = New System.Drawing.Size(97, 21)
		Me.lb1.TabIndex = 228
		Me.lb1.Text = "1"
		Me.lb1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'pnl1
		'
		Me.pnl1.BackColor = System.Drawing.Color.Gainsboro
		Me.pnl1.Controls.Add(Me.chk1S)
		Me.pnl1.Controls.Add(Me.chk1H)
		Me.pnl1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.pnl1.Location = New System.Drawing.Point(22, 52)
		Me.pnl1.Name = "pnl1"
		Me.pnl1.Size = New System.Drawing.Size(97, 69)
		Me.pnl1.TabIndex = 156
		'
		'chk1S
		'
		Me.chk1S.ForeColor = System.Drawing.Color.Black
		Me.chk1S.Location = New System.Drawing.Point(12, 37)
		Me.chk1S.Name = "chk1S"
		Me.chk1S.Size = New System.Drawing.Size(80, 24)
		Me.chk1S.TabIndex = 1
		Me.chk1S.Text = "safety"
		Me.chk1S.UseVisualStyleBackColor = True
		'
		'chk1H
		'
		Me.chk1H.ForeColor = System.Drawing.Color.Black
		Me.chk1H.Location = New System.Drawing.Point(12, 7)
		Me.chk1H.Name = "chk1H"
		Me.chk1H.Size = New System.Drawing.Size(80, 24)
		Me.chk1H.TabIndex = 0
		Me.chk1H.Text = "heater"
		Me.chk1H.UseVisualStyleBackColor = True
		'
		'lbOutputs
		'
		Me.lbOutputs.BackColor = System.Drawing.Color.FromArgb(206, 211, 216)
		Me.lbOutputs.Dock = System.Windows.Forms.DockStyle.Top
		Me.lbOutputs.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbOutputs.ForeColor = System.Drawing.Color.Black
		Me.lbOutputs.Location = New System.Drawing.Point(0, 0)
		Me.lbOutputs.Name = "lbOutputs"
		Me.lbOutputs.Size = New System.Drawing.Size(492, 22)
		Me.lbOutputs.TabIndex = 1
		Me.lbOutputs.Text = "Sip - Power"
		Me.lbOutputs.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'pnlSip
		'
		Me.pnlSip.BackColor = System.Drawing.Color.White
		Me.pnlSip.Controls.Add(Me.pnlSip1)
		Me.pnlSip.Location = New System.Drawing.Point(30, 55)
		Me.pnlSip.Margin = New System.Windows.Forms.Padding(4)
		Me.pnlSip.Name = "pnlSip"
		Me.pnlSip.Padding = New System.Windows.Forms.Padding(1)
		Me.pnlSip.Size = New System.Drawing.Size(494, 160)
		Me.pnlSip.TabIndex = 198
		'
		'pnlSip1
		'
		Me.pnlSip1.BackColor = System.Drawing.Color.FromArgb(237, 238, 239)
		Me.pnlSip1.Controls.Add(Me.txtSerial)
		Me.pnlSip1.Controls.Add(Me.txtUnit)
		Me.pnlSip1.Controls.Add(Me.pnlSipCmds)
		Me.pnlSip1.Controls.Add(Me.lb_cali)
		Me.pnlSip1.Controls.Add(Me.lb_serial)
		Me.pnlSip1.Controls.Add(Me.txtName_cali)
		Me.pnlSip1.Controls.Add(Me.txtDate_cali)
		Me.pnlSip1.Controls.Add(Me.lb_setup)
		Me.pnlSip1.Controls.Add(Me.lb_cali_by)
		Me.pnlSip1.Controls.Add(Me.lbSIP)
		Me.pnlSip1.Controls.Add(Me.txtDate_setup)
		Me.pnlSip1.Controls.Add(Me.txtName_setup)
		Me.pnlSip1.Controls.Add(Me.lb_setup_by)
		Me.pnlSip1.Controls.Add(Me.lb_unit)
		Me.pnlSip1.Dock = System.Windows.Forms.DockStyle.Fill
		Me.pnlSip1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.pnlSip1.Location = New System.Drawing.Point(1, 1)
		Me.pnlSip1.Name = "pnlSip1"
		Me.pnlSip1.Size = New System.Drawing.Size(492, 158)
		Me.pnlSip1.TabIndex = 0
		'
		'txtSerial
		'
		Me.txtSerial.AcceptsReturn = True
		Me.txtSerial.BackColor = System.Drawing.Color.White
		Me.txtSerial.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.txtSerial.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtSerial.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtSerial.ForeColor = System.Drawing.Color.Black
		Me.txtSerial.Location = New System.Drawing.Point(75, 35)
		Me.txtSerial.MaxLength = 0
		Me.txtSerial.Name = "txtSerial"
		Me.txtSerial.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtSerial.Size = New System.Drawing.Size(92, 23)
		Me.txtSerial.TabIndex = 156
		Me.txtSerial.Text = "14002"
		Me.txtSerial.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'txtUnit
		'
		Me.txtUnit.AcceptsReturn = True
		Me.txtUnit.BackColor = System.Drawing.Color.White
		Me.txtUnit.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.txtUnit.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtUnit.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtUnit.ForeColor = System.Drawing.Color.Black
		Me.txtUnit.Location = New System.Drawing.Point(75, 64)
		Me.txtUnit.MaxLength = 0
		Me.txtUnit.Name = "txtUnit"
		Me.txtUnit.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtUnit.Size = New System.Drawing.Size(92, 23)
		Me.txtUnit.TabIndex = 157
		Me.txtUnit.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'pnlSipCmds
		'
		Me.pnlSipCmds.BackColor = System.Drawing.Color.FromArgb(206, 211, 216)
		Me.pnlSipCmds.Controls.Add(Me.lbStatus1)
		Me.pnlSipCmds.Controls.Add(Me.cmdSetupWrite)
		Me.pnlSipCmds.Controls.Add(Me.cmdNow)
		Me.pnlSipCmds.Controls.Add(Me.lbStatus)
		Me.pnlSipCmds.Dock = System.Windows.Forms.DockStyle.Bottom
		Me.pnlSipCmds.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.pnlSipCmds.Location = New System.Drawing.Point(0, 100)
		Me.pnlSipCmds.Name = "pnlSipCmds"
		Me.pnlSipCmds.Size = New System.Drawing.Size(492, 58)
		Me.pnlSipCmds.TabIndex = 155
		'
		'lb_cali
		'
		Me.lb_cali.BackColor = System.Drawing.Color.Transparent
		Me.lb_cali.Cursor = System.Windows.Forms.Cursors.Default
		Me.lb_cali.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lb_cali.ForeColor = System.Drawing.Color.Black
		Me.lb_cali.Location = New System.Drawing.Point(171, 65)
		Me.lb_cali.Name = "lb_cali"
		Me.lb_cali.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lb_cali.Size = New System.Drawing.Size(78, 23)
		Me.lb_cali.TabIndex = 18
		Me.lb_cali.Text = "calibrated"
		Me.lb_cali.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'lb_serial
		'
		Me.lb_serial.BackColor = System.Drawing.Color.Transparent
		Me.lb_serial.Cursor = System.Windows.Forms.Cursors.Default
		Me.lb_serial.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lb_serial.ForeColor = System.Drawing.Color.Black
		Me.lb_serial.Location = New System.Drawing.Point(4, 35)
		Me.lb_serial.Name = "lb_serial"
		Me.lb_serial.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lb_serial.Size = New System.Drawing.Size(65, 23)
		Me.lb_serial.TabIndex = 20
		Me.lb_serial.Text = "serial"
		Me.lb_serial.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'txtName_cali
		'
		Me.txtName_cali.AcceptsReturn = True
		Me.txtName_cali.BackColor = System.Drawing.Color.White
		Me.txtName_cali.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.txtName_cali.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtName_cali.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtName_cali.ForeColor = System.Drawing.Color.Black
		Me.txtName_cali.Location = New System.Drawing.Point(405, 64)
		Me.txtName_cali.MaxLength = 4
		Me.txtName_cali.Name = "txtName_cali"
		Me.txtName_cali.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtName_cali.Size = New System.Drawing.Size(66, 23)
		Me.txtName_cali.TabIndex = 5
		Me.txtName_cali.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'txtDate_cali
		'
		Me.txtDate_cali.AcceptsReturn = True
		Me.txtDate_cali.BackColor = System.Drawing.Color.White
		Me.txtDate_cali.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.txtDate_cali.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtDate_cali.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtDate_cali.ForeColor = System.Drawing.Color.Black
		Me.txtDate_cali.Location = New System.Drawing.Point(255, 64)
		Me.txtDate_cali.MaxLength = 0
		Me.txtDate_cali.Name = "txtDate_cali"
		Me.txtDate_cali.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtDate_cali.Size = New System.Drawing.Size(100, 23)
		Me.txtDate_cali.TabIndex = 4
		Me.txtDate_cali.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'lb_setup
		'
		Me.lb_setup.BackColor = System.Drawing.Color.Transparent
		Me.lb_setup.Cursor = System.Windows.Forms.Cursors.Default
		Me.lb_setup.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lb_setup.ForeColor = System.Drawing.Color.Black
		Me.lb_setup.Location = New System.Drawing.Point(173, 35)
		Me.lb_setup.Name = "lb_setup"
		Me.lb_setup.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lb_setup.Size = New System.Drawing.Size(78, 23)
		Me.lb_setup.TabIndex = 19
		Me.lb_setup.Text = "first setup"
		Me.lb_setup.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'lb_cali_by
		'
		Me.lb_cali_by.BackColor = System.Drawing.Color.Transparent
		Me.lb_cali_by.Cursor = System.Windows.Forms.Cursors.Default
		Me.lb_cali_by.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lb_cali_by.ForeColor = System.Drawing.Color.Black
		Me.lb_cali_by.Location = New System.Drawing.Point(361, 65)
		Me.lb_cali_by.Name = "lb_cali_by"
		Me.lb_cali_by.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lb_cali_by.Size = New System.Drawing.Size(38, 23)
		Me.lb_cali_by.TabIndex = 15
		Me.lb_cali_by.Text = "by"
		Me.lb_cali_by.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'lbSIP
		'
		Me.lbSIP.BackColor = System.Drawing.Color.FromArgb(206, 211, 216)
		Me.lbSIP.Dock = System.Windows.Forms.DockStyle.Top
		Me.lbSIP.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbSIP.ForeColor = System.Drawing.Color.Black
		Me.lbSIP.Location = New System.Drawing.Point(0, 0)
		Me.lbSIP.Name = "lbSIP"
		Me.lbSIP.Size = New System.Drawing.Size(492, 22)
		Me.lbSIP.TabIndex = 2
		Me.lbSIP.Text = "Torrirel - Setup"
		Me.lbSIP.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'txtDate_setup
		'
		Me.txtDate_setup.AcceptsReturn = True
		Me.txtDate_setup.BackColor = System.Drawing.Color.White
		Me.txtDate_setup.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.txtDate_setup.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtDate_setup.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtDate_setup.ForeColor = System.Drawing.Color.Black
		Me.txtDate_setup.Location = New System.Drawing.Point(255, 35)
		Me.txtDate_setup.MaxLength = 0
		Me.txtDate_setup.Name = "txtDate_setup"
		Me.txtDate_setup.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtDate_setup.Size = New System.Drawing.Size(100, 23)
		Me.txtDate_setup.TabIndex = 2
		Me.txtDate_setup.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'txtName_setup
		'
		Me.txtName_setup.AcceptsReturn = True
		Me.txtName_setup.BackColor = System.Drawing.Color.White
		Me.txtName_setup.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.txtName_setup.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtName_setup.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtName_setup.ForeColor = System.Drawing.Color.Black
		Me.txtName_setup.Location = New System.Drawing.Point(405, 35)
		Me.txtName_setup.MaxLength = 4
		Me.txtName_setup.Name = "txtName_setup"
		Me.txtName_setup.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtName_setup.Size = New System.Drawing.Size(66, 23)
		Me.txtName_setup.TabIndex = 3
		Me.txtName_setup.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'lb_setup_by
		'
		Me.lb_setup_by.BackColor = System.Drawing.Color.Transparent
		Me.lb_setup_by.Cursor = System.Windows.Forms.Cursors.Default
		Me.lb_setup_by.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lb_setup_by.ForeColor = System.Drawing.Color.Black
		Me.lb_setup_by.Location = New System.Drawing.Point(361, 35)
		Me.lb_setup_by.Name = "lb_setup_by"
		Me.lb_setup_by.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lb_setup_by.Size = New System.Drawing.Size(38, 23)
		Me.lb_setup_by.TabIndex = 16
		Me.lb_setup_by.Text = "by"
		Me.lb_setup_by.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'lb_unit
		'
		Me.lb_unit.BackColor = System.Drawing.Color.Transparent
		Me.lb_unit.Cursor = System.Windows.Forms.Cursors.Default
		Me.lb_unit.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lb_unit.ForeColor = System.Drawing.Color.Black
		Me.lb_unit.Location = New System.Drawing.Point(4, 65)
		Me.lb_unit.Name = "lb_unit"
		Me.lb_unit.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lb_unit.Size = New System.Drawing.Size(65, 23)
		Me.lb_unit.TabIndex = 17
		Me.lb_unit.Text = "unit"
		Me.lb_unit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'C_SIP
		'
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
		Me.BackColor = System.Drawing.Color.FromArgb(214, 217, 220)
		Me.ClientSize = New System.Drawing.Size(554, 724)
		Me.ControlBox = False
		Me.Controls.Add(Me.pnlParam)
		Me.Controls.Add(Me.pnlOutputs)
		Me.Controls.Add(Me.pnlCali)
		Me.Controls.Add(Me.pnlSip)
		Me.Controls.Add(Me.pnlMe)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.ForeColor = System.Drawing.SystemColors.WindowText
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.KeyPreview = True
		Me.Location = New System.Drawing.Point(151, 119)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "C_SIP"
		Me.ShowIcon = False
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.pnlMe.ResumeLayout(False)
		Me.pnlMe.PerformLayout()
		Me.pnlCali.ResumeLayout(False)
		Me.pnlCali1.ResumeLayout(False)
		Me.pnlCali1.PerformLayout()
		Me.pnlParam.ResumeLayout(False)
		Me.pnlParam1.ResumeLayout(False)
		Me.pnlParam1.PerformLayout()
		Me.pnlParamCmds.ResumeLayout(False)
		Me.pnlOutputs.ResumeLayout(False)
		Me.pnlOutputs1.ResumeLayout(False)
		Me.pnl0.ResumeLayout(False)
		Me.pnl4.ResumeLayout(False)
		Me.pnl3.ResumeLayout(False)
		Me.pnl2.ResumeLayout(False)
		Me.pnl1.ResumeLayout(False)
		Me.pnlSip.ResumeLayout(False)
		Me.pnlSip1.ResumeLayout(False)
		Me.pnlSip1.PerformLayout()
		Me.pnlSipCmds.ResumeLayout(False)
		Me.ResumeLayout(False)
	End Sub
#End Region
End Class
