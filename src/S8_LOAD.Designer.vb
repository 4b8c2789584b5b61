Partial Class S8_LOAD
#Region "Windows Form Designer generated code "
	Public Sub New()
		MyBase.New()
		If m_vb6FormDefInstance Is Nothing Then
			If m_InitializingDefInstance Then
				m_vb6FormDefInstance = Me
			Else
				Try
					If System.Reflection.Assembly.GetExecutingAssembly.EntryPoint.DeclaringType Is Me.GetType Then
						m_vb6FormDefInstance = Me
					End If
				Catch
				End Try
			End If
		End If
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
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
	Public WithEvents TimerLoad As System.Windows.Forms.Timer
	Friend WithEvents pnlMe As System.Windows.Forms.Panel
	Public WithEvents cmdSettings As System.Windows.Forms.Button
	Friend WithEvents lbLarge As System.Windows.Forms.Label
	Friend WithEvents lbSmall As System.Windows.Forms.Label
	Friend WithEvents lbOSK_Small As System.Windows.Forms.Label
	Friend WithEvents lbOSK_Large As System.Windows.Forms.Label
	Friend WithEvents minButton As System.Windows.Forms.Button
	Friend WithEvents lbLargeSimple As System.Windows.Forms.Label
	Friend WithEvents lbSmallSimple As System.Windows.Forms.Label
	Friend WithEvents lbNormalSimple As System.Windows.Forms.Label
	Friend WithEvents lbNormal As System.Windows.Forms.Label
	Friend WithEvents ImageList_Exit As System.Windows.Forms.ImageList
	Public WithEvents cmdExit As System.Windows.Forms.Button
	Public WithEvents cmdStart As System.Windows.Forms.Button
	Friend WithEvents PnlHead As System.Windows.Forms.Panel
	Friend WithEvents Label1 As System.Windows.Forms.Label
	Friend WithEvents PicRalverio As System.Windows.Forms.PictureBox
	Friend WithEvents PicMELLALIO As System.Windows.Forms.PictureBox
	Friend WithEvents LbCourier_10 As System.Windows.Forms.Label
	Friend WithEvents PnlStart As System.Windows.Forms.Panel
	Friend WithEvents LbH4 As System.Windows.Forms.Label
	Friend WithEvents Line2 As System.Windows.Forms.Panel
	Friend WithEvents LbH3 As System.Windows.Forms.Label
	Friend WithEvents Line1 As System.Windows.Forms.Panel
	Friend WithEvents LbH1 As System.Windows.Forms.Label
	Friend WithEvents LbH2 As System.Windows.Forms.Label
	Friend WithEvents LbM1 As System.Windows.Forms.Label
	Friend WithEvents LbM2 As System.Windows.Forms.Label
	Friend WithEvents LbM3 As System.Windows.Forms.Label
	Friend WithEvents LbM4 As System.Windows.Forms.Label
	Friend WithEvents LbM10 As System.Windows.Forms.Label
	Friend WithEvents LbM5 As System.Windows.Forms.Label
	Friend WithEvents LbM8 As System.Windows.Forms.Label
	Friend WithEvents LbM6 As System.Windows.Forms.Label
	Friend WithEvents LbM7 As System.Windows.Forms.Label
	Friend WithEvents LbRelease As System.Windows.Forms.Label
	Friend WithEvents LbCourier As System.Windows.Forms.Label
	Friend WithEvents LbCnt As System.Windows.Forms.Label
	Friend WithEvents FolderBrowserDialog As System.Windows.Forms.FolderBrowserDialog
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(S8_LOAD))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.cmdExit = New System.Windows.Forms.Button
		Me.ImageList_Exit = New System.Windows.Forms.ImageList(components)
		Me.LbCnt = New System.Windows.Forms.Label
		Me.TimerLoad = New System.Windows.Forms.Timer(components)
		Me.cmdStart = New System.Windows.Forms.Button
		Me.cmdSettings = New System.Windows.Forms.Button
		Me.lbNormalSimple = New System.Windows.Forms.Label
		Me.lbNormal = New System.Windows.Forms.Label
		Me.lbSmallSimple = New System.Windows.Forms.Label
		Me.minButton = New System.Windows.Forms.Button
		Me.lbLargeSimple = New System.Windows.Forms.Label
		Me.lbOSK_Small = New System.Windows.Forms.Label
		Me.lbSmall = New System.Windows.Forms.Label
		Me.lbOSK_Large = New System.Windows.Forms.Label
		Me.lbLarge = New System.Windows.Forms.Label
		Me.pnlMe = New System.Windows.Forms.Panel
		Me.FolderBrowserDialog = New System.Windows.Forms.FolderBrowserDialog
		Me.PnlHead = New System.Windows.Forms.Panel
		Me.Label1 = New System.Windows.Forms.Label
		Me.PicRalverio = New System.Windows.Forms.PictureBox
		Me.PicMELLALIO = New System.Windows.Forms.PictureBox
		Me.LbCourier_10 = New System.Windows.Forms.Label
		Me.PnlStart = New System.Windows.Forms.Panel
		Me.LbH4 = New System.Windows.Forms.Label
		Me.Line2 = New System.Windows.Forms.Panel
		Me.LbH3 = New System.Windows.Forms.Label
		Me.Line1 = New System.Windows.Forms.Panel
		Me.LbH1 = New System.Windows.Forms.Label
		Me.LbH2 = New System.Windows.Forms.Label
		Me.LbM1 = New System.Windows.Forms.Label
		Me.LbM2 = New System.Windows.Forms.Label
		Me.LbM3 = New System.Windows.Forms.Label
		Me.LbM4 = New System.Windows.Forms.Label
		Me.LbM10 = New System.Windows.Forms.Label
		Me.LbM5 = New System.Windows.Forms.Label
		Me.LbM8 = New System.Windows.Forms.Label
		Me.LbM6 = New System.Windows.Forms.Label
		Me.LbM7 = New System.Windows.Forms.Label
		Me.LbRelease = New System.Windows.Forms.Label
		Me.LbCourier = New System.Windows.Forms.Label
		Me.pnlMe.SuspendLayout()
		Me.PnlHead.SuspendLayout()
		CType(Me.PicRalverio, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.PicMELLALIO, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.PnlStart.SuspendLayout()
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
		Me.cmdExit.Location = New System.Drawing.Point(423, 4)
		Me.cmdExit.Name = "cmdExit"
		Me.cmdExit.Size = New System.Drawing.Size(48, 32)
		Me.cmdExit.TabIndex = 159
		Me.cmdExit.TabStop = False
		Me.cmdExit.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.ToolTip1.SetToolTip(Me.cmdExit, " close ")
		Me.cmdExit.UseVisualStyleBackColor = False
		'
		'ImageList_Exit
		'
		Me.ImageList_Exit.ImageStream = CType(resources.GetObject("ImageList_Exit.ImageStream"), System.Windows.Forms.ImageListStreamer)
		Me.ImageList_Exit.TransparentColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
		Me.ImageList_Exit.Images.SetKeyName(0, "W10_Exit_0.png")
		Me.ImageList_Exit.Images.SetKeyName(1, "W10_Exit_1.png")
		'
		'LbCnt
		'
		Me.LbCnt.BackColor = System.Drawing.Color.Transparent
		Me.LbCnt.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LbCnt.Location = New System.Drawing.Point(286, 181)
		Me.LbCnt.Name = "LbCnt"
		Me.LbCnt.Size = New System.Drawing.Size(67, 40)
		Me.LbCnt.TabIndex = 21
		Me.LbCnt.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.ToolTip1.SetToolTip(Me.LbCnt, " automatic start after ... s ")
		Me.LbCnt.Visible = False
		'
		'TimerLoad
		'
		Me.TimerLoad.Interval = 20
		'
		'cmdStart
		'
		Me.cmdStart.BackColor = System.Drawing.Color.Transparent
		Me.cmdStart.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdStart.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdStart.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdStart.Location = New System.Drawing.Point(359, 181)
		Me.cmdStart.Name = "cmdStart"
		Me.cmdStart.Size = New System.Drawing.Size(96, 40)
		Me.cmdStart.TabIndex = 0
		Me.cmdStart.Text = "Start"
		Me.cmdStart.UseVisualStyleBackColor = False
		'
		'cmdSettings
		'
		Me.cmdSettings.BackColor = System.Drawing.Color.Transparent
		Me.cmdSettings.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdSettings.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdSettings.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdSettings.Location = New System.Drawing.Point(359, 50)
		Me.cmdSettings.Name = "cmdSettings"
		Me.cmdSettings.Size = New System.Drawing.Size(96, 40)
		Me.cmdSettings.TabIndex = 1
		Me.cmdSettings.Text = "Settings"
		Me.cmdSettings.UseVisualStyleBackColor = False
		'
		'lbNormalSimple
		'
		Me.lbNormalSimple.AutoSize = True
		Me.lbNormalSimple.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbNormalSimple.Location = New System.Drawing.Point(100, 176)
		Me.lbNormalSimple.Name = "lbNormalSimple"
		Me.lbNormalSimple.Size = New System.Drawing.Size(23, 21)
		Me.lbNormalSimple.TabIndex = 218
		Me.lbNormalSimple.Text = "N"
		Me.lbNormalSimple.Visible = False
		'
		'lbNormal
		'
		Me.lbNormal.AutoSize = True
		Me.lbNormal.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbNormal.Location = New System.Drawing.Point(136, 181)
		Me.lbNormal.Name = "lbNormal"
		Me.lbNormal.Size = New System.Drawing.Size(16, 15)
		Me.lbNormal.TabIndex = 217
		Me.lbNormal.Text = "N"
		Me.lbNormal.Visible = False
		'
		'lbSmallSimple
		'
		Me.lbSmallSimple.AutoSize = True
		Me.lbSmallSimple.Font = New System.Drawing.Font("Segoe UI", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbSmallSimple.Location = New System.Drawing.Point(133, 197)
		Me.lbSmallSimple.Name = "lbSmallSimple"
		Me.lbSmallSimple.Size = New System.Drawing.Size(28, 32)
		Me.lbSmallSimple.TabIndex = 216
		Me.lbSmallSimple.Text = "S"
		Me.lbSmallSimple.Visible = False
		'
		'minButton
		'
		Me.minButton.BackColor = System.Drawing.Color.Gainsboro
		Me.minButton.FlatAppearance.BorderSize = 0
		Me.minButton.FlatAppearance.CheckedBackColor = System.Drawing.Color.Transparent
		Me.minButton.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
		Me.minButton.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
		Me.minButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.minButton.ForeColor = System.Drawing.Color.Navy
		Me.minButton.Location = New System.Drawing.Point(5, 194)
		Me.minButton.Name = "minButton"
		Me.minButton.Size = New System.Drawing.Size(30, 30)
		Me.minButton.TabIndex = 178
		Me.minButton.TabStop = False
		Me.minButton.UseVisualStyleBackColor = False
		Me.minButton.Visible = False
		'
		'lbLargeSimple
		'
		Me.lbLargeSimple.AutoSize = True
		Me.lbLargeSimple.BackColor = System.Drawing.Color.Transparent
		Me.lbLargeSimple.Font = New System.Drawing.Font("Segoe UI", 36.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbLargeSimple.Location = New System.Drawing.Point(41, 171)
		Me.lbLargeSimple.Name = "lbLargeSimple"
		Me.lbLargeSimple.Size = New System.Drawing.Size(53, 65)
		Me.lbLargeSimple.TabIndex = 215
		Me.lbLargeSimple.Text = "L"
		Me.lbLargeSimple.Visible = False
		'
		'lbOSK_Small
		'
		Me.lbOSK_Small.AutoSize = True
		Me.lbOSK_Small.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbOSK_Small.Location = New System.Drawing.Point(190, 205)
		Me.lbOSK_Small.Name = "lbOSK_Small"
		Me.lbOSK_Small.Size = New System.Drawing.Size(19, 21)
		Me.lbOSK_Small.TabIndex = 177
		Me.lbOSK_Small.Text = "S"
		Me.lbOSK_Small.Visible = False
		'
		'lbSmall
		'
		Me.lbSmall.AutoSize = True
		Me.lbSmall.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbSmall.Location = New System.Drawing.Point(167, 207)
		Me.lbSmall.Name = "lbSmall"
		Me.lbSmall.Size = New System.Drawing.Size(17, 20)
		Me.lbSmall.TabIndex = 170
		Me.lbSmall.Text = "S"
		Me.lbSmall.Visible = False
		'
		'lbOSK_Large
		'
		Me.lbOSK_Large.AutoSize = True
		Me.lbOSK_Large.Font = New System.Drawing.Font("Segoe UI", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbOSK_Large.Location = New System.Drawing.Point(165, 170)
		Me.lbOSK_Large.Name = "lbOSK_Large"
		Me.lbOSK_Large.Size = New System.Drawing.Size(26, 32)
		Me.lbOSK_Large.TabIndex = 176
		Me.lbOSK_Large.Text = "L"
		Me.lbOSK_Large.Visible = False
		'
		'lbLarge
		'
		Me.lbLarge.AutoSize = True
		Me.lbLarge.Font = New System.Drawing.Font("Segoe UI", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbLarge.Location = New System.Drawing.Point(100, 197)
		Me.lbLarge.Name = "lbLarge"
		Me.lbLarge.Size = New System.Drawing.Size(27, 32)
		Me.lbLarge.TabIndex = 169
		Me.lbLarge.Text = "L"
		Me.lbLarge.Visible = False
		'
		'pnlMe
		'
		Me.pnlMe.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(147, Byte), Integer))
		Me.pnlMe.Controls.Add(Me.cmdExit)
		Me.pnlMe.Dock = System.Windows.Forms.DockStyle.Top
		Me.pnlMe.Location = New System.Drawing.Point(0, 0)
		Me.pnlMe.Name = "pnlMe"
		Me.pnlMe.Size = New System.Drawing.Size(474, 40)
		Me.pnlMe.TabIndex = 163
		'
		'PnlHead
		'
		Me.PnlHead.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(147, Byte), Integer))
		Me.PnlHead.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
		Me.PnlHead.Controls.Add(Me.Label1)
		Me.PnlHead.Controls.Add(Me.PicRalverio)
		Me.PnlHead.Controls.Add(Me.PicMELLALIO)
		Me.PnlHead.Controls.Add(Me.LbCourier_10)
		Me.PnlHead.Dock = System.Windows.Forms.DockStyle.Top
		Me.PnlHead.Location = New System.Drawing.Point(0, 40)
		Me.PnlHead.Name = "PnlHead"
		Me.PnlHead.Size = New System.Drawing.Size(474, 131)
		Me.PnlHead.TabIndex = 219
		'
		'Label1
		'
		Me.Label1.AutoSize = True
		Me.Label1.BackColor = System.Drawing.Color.Transparent
		Me.Label1.Font = New System.Drawing.Font("Segoe UI Semibold", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label1.ForeColor = System.Drawing.Color.White
		Me.Label1.Location = New System.Drawing.Point(176, 46)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(111, 30)
		Me.Label1.TabIndex = 173
		Me.Label1.Text = "TORRIREL  8"
		'
		'PicRalverio
		'
		Me.PicRalverio.BackColor = System.Drawing.Color.Transparent
		Me.PicRalverio.Image = CType(resources.GetObject("PicRalverio.Image"), System.Drawing.Image)
		Me.PicRalverio.Location = New System.Drawing.Point(355, 14)
		Me.PicRalverio.Name = "PicRalverio"
		Me.PicRalverio.Size = New System.Drawing.Size(105, 103)
		Me.PicRalverio.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.PicRalverio.TabIndex = 172
		Me.PicRalverio.TabStop = False
		Me.PicRalverio.Visible = False
		'
		'PicMELLALIO
		'
		Me.PicMELLALIO.BackColor = System.Drawing.Color.Transparent
		Me.PicMELLALIO.Image = CType(resources.GetObject("PicMELLALIO.Image"), System.Drawing.Image)
		Me.PicMELLALIO.Location = New System.Drawing.Point(15, 42)
		Me.PicMELLALIO.Name = "PicMELLALIO"
		Me.PicMELLALIO.Size = New System.Drawing.Size(105, 46)
		Me.PicMELLALIO.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.PicMELLALIO.TabIndex = 171
		Me.PicMELLALIO.TabStop = False
		Me.PicMELLALIO.Visible = False
		'
		'LbCourier_10
		'
		Me.LbCourier_10.BackColor = System.Drawing.Color.Transparent
		Me.LbCourier_10.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LbCourier_10.Location = New System.Drawing.Point(19, 97)
		Me.LbCourier_10.Name = "LbCourier_10"
		Me.LbCourier_10.Size = New System.Drawing.Size(32, 28)
		Me.LbCourier_10.TabIndex = 170
		Me.LbCourier_10.Text = "F10"
		Me.LbCourier_10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.LbCourier_10.Visible = False
		'
		'PnlStart
		'
		Me.PnlStart.BackColor = System.Drawing.Color.FromArgb(CType(CType(180, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(220, Byte), Integer))
		Me.PnlStart.Controls.Add(Me.LbH4)
		Me.PnlStart.Controls.Add(Me.Line2)
		Me.PnlStart.Controls.Add(Me.LbH3)
		Me.PnlStart.Controls.Add(Me.Line1)
		Me.PnlStart.Controls.Add(Me.LbH1)
		Me.PnlStart.Controls.Add(Me.LbH2)
		Me.PnlStart.Controls.Add(Me.LbM1)
		Me.PnlStart.Controls.Add(Me.LbM2)
		Me.PnlStart.Controls.Add(Me.LbM3)
		Me.PnlStart.Controls.Add(Me.LbM4)
		Me.PnlStart.Controls.Add(Me.LbM10)
		Me.PnlStart.Controls.Add(Me.LbM5)
		Me.PnlStart.Controls.Add(Me.LbM8)
		Me.PnlStart.Controls.Add(Me.cmdSettings)
		Me.PnlStart.Controls.Add(Me.LbM6)
		Me.PnlStart.Controls.Add(Me.LbM7)
		Me.PnlStart.Controls.Add(Me.LbRelease)
		Me.PnlStart.Controls.Add(Me.LbCourier)
		Me.PnlStart.Dock = System.Windows.Forms.DockStyle.Bottom
		Me.PnlStart.Location = New System.Drawing.Point(0, 231)
		Me.PnlStart.Name = "PnlStart"
		Me.PnlStart.Size = New System.Drawing.Size(474, 139)
		Me.PnlStart.TabIndex = 220
		'
		'LbH4
		'
		Me.LbH4.AutoSize = True
		Me.LbH4.BackColor = System.Drawing.Color.Transparent
		Me.LbH4.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LbH4.ForeColor = System.Drawing.Color.Black
		Me.LbH4.Location = New System.Drawing.Point(171, 114)
		Me.LbH4.Name = "LbH4"
		Me.LbH4.Size = New System.Drawing.Size(106, 15)
		Me.LbH4.TabIndex = 35
		Me.LbH4.Text = "www.vendor-two.example"
		'
		'Line2
		'
		Me.Line2.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(117, Byte), Integer))
		Me.Line2.ForeColor = System.Drawing.Color.Black
		Me.Line2.Location = New System.Drawing.Point(174, 89)
		Me.Line2.Name = "Line2"
		Me.Line2.Size = New System.Drawing.Size(84, 1)
		Me.Line2.TabIndex = 40
		'
		'LbH3
		'
		Me.LbH3.AutoSize = True
		Me.LbH3.BackColor = System.Drawing.Color.Transparent
		Me.LbH3.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LbH3.ForeColor = System.Drawing.Color.Black
		Me.LbH3.Location = New System.Drawing.Point(171, 96)
		Me.LbH3.Name = "LbH3"
		Me.LbH3.Size = New System.Drawing.Size(108, 15)
		Me.LbH3.TabIndex = 34
		Me.LbH3.Text = "info@vendor-two.example"
		'
		'Line1
		'
		Me.Line1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(117, Byte), Integer))
		Me.Line1.ForeColor = System.Drawing.Color.Black
		Me.Line1.Location = New System.Drawing.Point(22, 89)
		Me.Line1.Name = "Line1"
		Me.Line1.Size = New System.Drawing.Size(72, 1)
		Me.Line1.TabIndex = 39
		'
		'LbH1
		'
		Me.LbH1.AutoSize = True
		Me.LbH1.BackColor = System.Drawing.Color.Transparent
		Me.LbH1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LbH1.ForeColor = System.Drawing.Color.Black
		Me.LbH1.Location = New System.Drawing.Point(18, 96)
		Me.LbH1.Name = "LbH1"
		Me.LbH1.Size = New System.Drawing.Size(109, 15)
		Me.LbH1.TabIndex = 33
		Me.LbH1.Text = "info@vendor-one.example"
		'
		'LbH2
		'
		Me.LbH2.AutoSize = True
		Me.LbH2.BackColor = System.Drawing.Color.Transparent
		Me.LbH2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LbH2.ForeColor = System.Drawing.Color.Black
		Me.LbH2.Location = New System.Drawing.Point(19, 114)
		Me.LbH2.Name = "LbH2"
		Me.LbH2.Size = New System.Drawing.Size(107, 15)
		Me.LbH2.TabIndex = 32
		Me.LbH2.Text = "www.vendor-one.example"
		'
		'LbM1
		'
		Me.LbM1.AutoSize = True
		Me.LbM1.BackColor = System.Drawing.Color.Transparent
		Me.LbM1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LbM1.ForeColor = System.Drawing.Color.Black
		Me.LbM1.Location = New System.Drawing.Point(18, 11)
		Me.LbM1.Name = "LbM1"
		Me.LbM1.Size = New System.Drawing.Size(65, 15)
		Me.LbM1.TabIndex = 30
		Me.LbM1.Text = "Vendor One Ltd"
		'
		'LbM2
		'
		Me.LbM2.AutoSize = True
		Me.LbM2.BackColor = System.Drawing.Color.Transparent
		Me.LbM2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LbM2.ForeColor = System.Drawing.Color.Black
		Me.LbM2.Location = New System.Drawing.Point(18, 29)
		Me.LbM2.Name = "LbM2"
		Me.LbM2.Size = New System.Drawing.Size(77, 15)
		Me.LbM2.TabIndex = 31
		Me.LbM2.Text = "Sample Street 1"
		'
		'LbM3
		'
		Me.LbM3.AutoSize = True
		Me.LbM3.BackColor = System.Drawing.Color.Transparent
		Me.LbM3.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LbM3.ForeColor = System.Drawing.Color.Black
		Me.LbM3.Location = New System.Drawing.Point(18, 47)
		Me.LbM3.Name = "LbM3"
		Me.LbM3.Size = New System.Drawing.Size(110, 15)
		Me.LbM3.TabIndex = 32
		Me.LbM3.Text = "12345  Sample City"
		'
		'LbM4
		'
		Me.LbM4.AutoSize = True
		Me.LbM4.BackColor = System.Drawing.Color.Transparent
		Me.LbM4.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LbM4.ForeColor = System.Drawing.Color.Black
		Me.LbM4.Location = New System.Drawing.Point(18, 65)
		Me.LbM4.Name = "LbM4"
		Me.LbM4.Size = New System.Drawing.Size(67, 15)
		Me.LbM4.TabIndex = 33
		Me.LbM4.Text = "Exampleland"
		'
		'LbM10
		'
		Me.LbM10.AutoSize = True
		Me.LbM10.BackColor = System.Drawing.Color.Transparent
		Me.LbM10.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LbM10.ForeColor = System.Drawing.Color.Black
		Me.LbM10.Location = New System.Drawing.Point(359, 114)
		Me.LbM10.Name = "LbM10"
		Me.LbM10.Size = New System.Drawing.Size(46, 15)
		Me.LbM10.TabIndex = 38
		Me.LbM10.Text = "release:"
		'
		'LbM5
		'
		Me.LbM5.AutoSize = True
		Me.LbM5.BackColor = System.Drawing.Color.Transparent
		Me.LbM5.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LbM5.ForeColor = System.Drawing.Color.Black
		Me.LbM5.Location = New System.Drawing.Point(171, 11)
		Me.LbM5.Name = "LbM5"
		Me.LbM5.Size = New System.Drawing.Size(261, 15)
		Me.LbM5.TabIndex = 34
		Me.LbM5.Text = "Vendor Two Laboratories Ltd"
		'
		'LbM8
		'
		Me.LbM8.AutoSize = True
		Me.LbM8.BackColor = System.Drawing.Color.Transparent
		Me.LbM8.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LbM8.ForeColor = System.Drawing.Color.Black
		Me.LbM8.Location = New System.Drawing.Point(171, 65)
		Me.LbM8.Name = "LbM8"
		Me.LbM8.Size = New System.Drawing.Size(55, 15)
		Me.LbM8.TabIndex = 37
		Me.LbM8.Text = "Otherland"
		'
		'LbM6
		'
		Me.LbM6.AutoSize = True
		Me.LbM6.BackColor = System.Drawing.Color.Transparent
		Me.LbM6.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LbM6.ForeColor = System.Drawing.Color.Black
		Me.LbM6.Location = New System.Drawing.Point(171, 29)
		Me.LbM6.Name = "LbM6"
		Me.LbM6.Size = New System.Drawing.Size(74, 15)
		Me.LbM6.TabIndex = 35
		Me.LbM6.Text = "Example Road 2"
		'
		'LbM7
		'
		Me.LbM7.AutoSize = True
		Me.LbM7.BackColor = System.Drawing.Color.Transparent
		Me.LbM7.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LbM7.ForeColor = System.Drawing.Color.Black
		Me.LbM7.Location = New System.Drawing.Point(171, 47)
		Me.LbM7.Name = "LbM7"
		Me.LbM7.Size = New System.Drawing.Size(84, 15)
		Me.LbM7.TabIndex = 36
		Me.LbM7.Text = "67890 Example Town"
		'
		'LbRelease
		'
		Me.LbRelease.AutoSize = True
		Me.LbRelease.BackColor = System.Drawing.Color.Transparent
		Me.LbRelease.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LbRelease.ForeColor = System.Drawing.Color.Black
		Me.LbRelease.Location = New System.Drawing.Point(420, 114)
		Me.LbRelease.Name = "LbRelease"
		Me.LbRelease.Size = New System.Drawing.Size(31, 15)
		Me.LbRelease.TabIndex = 17
		Me.LbRelease.Text = "2501"
		'
		'LbCourier
		'
		Me.LbCourier.BackColor = System.Drawing.Color.Transparent
		Me.LbCourier.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LbCourier.ForeColor = System.Drawing.SystemColors.ControlDarkDark
		Me.LbCourier.Location = New System.Drawing.Point(359, 95)
		Me.LbCourier.Name = "LbCourier"
		Me.LbCourier.Size = New System.Drawing.Size(96, 15)
		Me.LbCourier.TabIndex = 6
		Me.LbCourier.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.LbCourier.Visible = False
		'
		'S8_LOAD
		'
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
		Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(148, Byte), Integer), CType(CType(203, Byte), Integer), CType(CType(200, Byte), Integer))
		Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
		Me.ClientSize = New System.Drawing.Size(474, 370)
		Me.ControlBox = False
		Me.Controls.Add(Me.LbCnt)
		Me.Controls.Add(Me.PnlStart)
		Me.Controls.Add(Me.cmdStart)
		Me.Controls.Add(Me.PnlHead)
		Me.Controls.Add(Me.lbNormalSimple)
		Me.Controls.Add(Me.pnlMe)
		Me.Controls.Add(Me.lbNormal)
		Me.Controls.Add(Me.lbLargeSimple)
		Me.Controls.Add(Me.lbSmallSimple)
		Me.Controls.Add(Me.lbLarge)
		Me.Controls.Add(Me.minButton)
		Me.Controls.Add(Me.lbOSK_Large)
		Me.Controls.Add(Me.lbSmall)
		Me.Controls.Add(Me.lbOSK_Small)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.ForeColor = System.Drawing.Color.Black
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.KeyPreview = True
		Me.Location = New System.Drawing.Point(23, 124)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "S8_LOAD"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.pnlMe.ResumeLayout(False)
		Me.PnlHead.ResumeLayout(False)
		Me.PnlHead.PerformLayout()
		CType(Me.PicRalverio, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.PicMELLALIO, System.ComponentModel.ISupportInitialize).EndInit()
		Me.PnlStart.ResumeLayout(False)
		Me.PnlStart.PerformLayout()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
#End Region 
End Class
