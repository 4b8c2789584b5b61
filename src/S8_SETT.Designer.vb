<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class S8_SETT
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
    Me.components = New System.ComponentModel.Container()
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(S8_SETT))
    Me.pnlMe = New System.Windows.Forms.Panel()
    Me.cmdExit = New System.Windows.Forms.Button()
    Me.ImageList_Exit = New System.Windows.Forms.ImageList(Me.components)
    Me.cmdHelp = New System.Windows.Forms.Button()
    Me.lbMe = New System.Windows.Forms.Label()
    Me.cmdProgr = New System.Windows.Forms.Button()
    Me.cmdCAN = New System.Windows.Forms.Button()
    Me.cmdDriver = New System.Windows.Forms.Button()
    Me.cmdTorrirel = New System.Windows.Forms.Button()
    Me.cmdSetup2 = New System.Windows.Forms.Button()
    Me.cmdSetup1 = New System.Windows.Forms.Button()
    Me.pnlCAN = New System.Windows.Forms.Panel()
    Me.pnlCAN0 = New System.Windows.Forms.Panel()
    Me.pnlCAN1 = New System.Windows.Forms.Panel()
    Me.lbCAN = New System.Windows.Forms.Label()
    Me.cmdID = New System.Windows.Forms.Button()
    Me.cboDevice = New System.Windows.Forms.ComboBox()
    Me.picCAN = New System.Windows.Forms.PictureBox()
    Me.lbDevice = New System.Windows.Forms.Label()
    Me.lbWait0 = New System.Windows.Forms.Label()
    Me.pnlDriver = New System.Windows.Forms.Panel()
    Me.pnlDriver0 = New System.Windows.Forms.Panel()
    Me.pnlDriver1 = New System.Windows.Forms.Panel()
    Me.lbWin = New System.Windows.Forms.Label()
    Me.OS32 = New System.Windows.Forms.RadioButton()
    Me.OS64 = New System.Windows.Forms.RadioButton()
    Me.lbOS = New System.Windows.Forms.Label()
    Me.cmdPeakCancel = New System.Windows.Forms.Button()
    Me.cmdPeakInstall = New System.Windows.Forms.Button()
    Me.lbC_3 = New System.Windows.Forms.Label()
    Me.lbC_2 = New System.Windows.Forms.Label()
    Me.lbC_1 = New System.Windows.Forms.Label()
    Me.pic_Peak = New System.Windows.Forms.PictureBox()
    Me.lbHeadDriver = New System.Windows.Forms.Label()
    Me.pnlPeak = New System.Windows.Forms.Panel()
    Me.pnlPeak1 = New System.Windows.Forms.Panel()
    Me.lbPeak = New System.Windows.Forms.Label()
    Me.picPeak = New System.Windows.Forms.PictureBox()
    Me.lbHeadPeak = New System.Windows.Forms.Label()
    Me.pnlProgram = New System.Windows.Forms.Panel()
    Me.pnlSettings = New System.Windows.Forms.Panel()
    Me.pnlSettings1 = New System.Windows.Forms.Panel()
    Me.cmdDefaultSettings = New System.Windows.Forms.Button()
    Me.lbHeadSett = New System.Windows.Forms.Label()
    Me.chk_advsetting = New System.Windows.Forms.CheckBox()
    Me.chk_autologin = New System.Windows.Forms.CheckBox()
    Me.pnlSetup2 = New System.Windows.Forms.Panel()
    Me.pnlRegistration = New System.Windows.Forms.Panel()
    Me.pnlRegistration1 = New System.Windows.Forms.Panel()
    Me.lbn = New System.Windows.Forms.Label()
    Me.txtName = New System.Windows.Forms.TextBox()
    Me.picRcode = New System.Windows.Forms.PictureBox()
    Me.lb1 = New System.Windows.Forms.Label()
    Me.lb2 = New System.Windows.Forms.Label()
    Me.txtPlant = New System.Windows.Forms.TextBox()
    Me.lb0 = New System.Windows.Forms.Label()
    Me.txtSite = New System.Windows.Forms.TextBox()
    Me.txtEmail = New System.Windows.Forms.TextBox()
    Me.lbHeadReg1 = New System.Windows.Forms.Label()
    Me.pnlTorrirel = New System.Windows.Forms.Panel()
    Me.pnlTorrirel0 = New System.Windows.Forms.Panel()
    Me.pnlTorrirel1 = New System.Windows.Forms.Panel()
    Me.lbI_3 = New System.Windows.Forms.Label()
    Me.lbI_1 = New System.Windows.Forms.Label()
    Me.opt_Simulated = New System.Windows.Forms.RadioButton()
    Me.opt_Torrirel3 = New System.Windows.Forms.RadioButton()
    Me.pic_Torrirel = New System.Windows.Forms.PictureBox()
    Me.lbEquipment = New System.Windows.Forms.Label()
    Me.pnlSetup1 = New System.Windows.Forms.Panel()
    Me.pnlLanguage = New System.Windows.Forms.Panel()
    Me.pnlLanguage1 = New System.Windows.Forms.Panel()
    Me.lbLanguage = New System.Windows.Forms.Label()
    Me.opt_English = New System.Windows.Forms.RadioButton()
    Me.opt_German = New System.Windows.Forms.RadioButton()
    Me.pic_German = New System.Windows.Forms.PictureBox()
    Me.pic_English = New System.Windows.Forms.PictureBox()
    Me.lbHeadLang = New System.Windows.Forms.Label()
    Me.cmdOK = New System.Windows.Forms.Button()
    Me.cmdBack = New System.Windows.Forms.Button()
    Me.lbStep = New System.Windows.Forms.Label()
    Me.cmdNext = New System.Windows.Forms.Button()
    Me.pnlInfo = New System.Windows.Forms.Panel()
    Me.lbInfo6 = New System.Windows.Forms.Label()
    Me.lbInfo5 = New System.Windows.Forms.Label()
    Me.lbInfo4 = New System.Windows.Forms.Label()
    Me.lbInfo3 = New System.Windows.Forms.Label()
    Me.lbInfo2 = New System.Windows.Forms.Label()
    Me.lbInfo1 = New System.Windows.Forms.Label()
    Me.picInfo = New System.Windows.Forms.PictureBox()
    Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
    Me.tmrDisplay = New System.Windows.Forms.Timer(Me.components)
    Me.pnlMe.SuspendLayout
    Me.pnlCAN.SuspendLayout
    Me.pnlCAN0.SuspendLayout
    Me.pnlCAN1.SuspendLayout
    CType(Me.picCAN,System.ComponentModel.ISupportInitialize).BeginInit
    Me.pnlDriver.SuspendLayout
    Me.pnlDriver0.SuspendLayout
    Me.pnlDriver1.SuspendLayout
    CType(Me.pic_Peak,System.ComponentModel.ISupportInitialize).BeginInit
    Me.pnlPeak.SuspendLayout
    Me.pnlPeak1.SuspendLayout
    CType(Me.picPeak,System.ComponentModel.ISupportInitialize).BeginInit
    Me.pnlProgram.SuspendLayout
    Me.pnlSettings.SuspendLayout
    Me.pnlSettings1.SuspendLayout
    Me.pnlSetup2.SuspendLayout
    Me.pnlRegistration.SuspendLayout
    Me.pnlRegistration1.SuspendLayout
    CType(Me.picRcode,System.ComponentModel.ISupportInitialize).BeginInit
    Me.pnlTorrirel.SuspendLayout
    Me.pnlTorrirel0.SuspendLayout
    Me.pnlTorrirel1.SuspendLayout
    CType(Me.pic_Torrirel,System.ComponentModel.ISupportInitialize).BeginInit
    Me.pnlSetup1.SuspendLayout
    Me.pnlLanguage.SuspendLayout
    Me.pnlLanguage1.SuspendLayout
    CType(Me.pic_German,System.ComponentModel.ISupportInitialize).BeginInit
    CType(Me.pic_English,System.ComponentModel.ISupportInitialize).BeginInit
    Me.pnlInfo.SuspendLayout
    CType(Me.picInfo,System.ComponentModel.ISupportInitialize).BeginInit
    Me.SuspendLayout
    '
    'pnlMe
    '
    Me.pnlMe.BackColor = System.Drawing.Color.FromArgb(CType(CType(0,Byte),Integer), CType(CType(90,Byte),Integer), CType(CType(158,Byte),Integer))
    Me.pnlMe.Controls.Add(Me.cmdExit)
    Me.pnlMe.Controls.Add(Me.cmdHelp)
    Me.pnlMe.Controls.Add(Me.lbMe)
    Me.pnlMe.Dock = System.Windows.Forms.DockStyle.Top
    Me.pnlMe.Location = New System.Drawing.Point(0, 0)
    Me.pnlMe.Name = "pnlMe"
    Me.pnlMe.Size = New System.Drawing.Size(566, 40)
    Me.pnlMe.TabIndex = 165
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
    Me.cmdExit.Location = New System.Drawing.Point(508, 4)
    Me.cmdExit.Name = "cmdExit"
    Me.cmdExit.Size = New System.Drawing.Size(48, 32)
    Me.cmdExit.TabIndex = 163
    Me.cmdExit.TabStop = false
    Me.cmdExit.TextAlign = System.Drawing.ContentAlignment.BottomCenter
    Me.cmdExit.UseVisualStyleBackColor = false
    '
    'ImageList_Exit
    '
    Me.ImageList_Exit.ImageStream = CType(resources.GetObject("ImageList_Exit.ImageStream"),System.Windows.Forms.ImageListStreamer)
    Me.ImageList_Exit.TransparentColor = System.Drawing.Color.FromArgb(CType(CType(224,Byte),Integer), CType(CType(224,Byte),Integer), CType(CType(224,Byte),Integer))
    Me.ImageList_Exit.Images.SetKeyName(0, "W10_Exit_0.png")
    Me.ImageList_Exit.Images.SetKeyName(1, "W10_Exit_1.png")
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
    Me.cmdHelp.Image = CType(resources.GetObject("cmdHelp.Image"),System.Drawing.Image)
    Me.cmdHelp.Location = New System.Drawing.Point(449, 4)
    Me.cmdHelp.Name = "cmdHelp"
    Me.cmdHelp.Size = New System.Drawing.Size(32, 32)
    Me.cmdHelp.TabIndex = 162
    Me.cmdHelp.TabStop = false
    Me.cmdHelp.TextAlign = System.Drawing.ContentAlignment.BottomCenter
    Me.cmdHelp.UseVisualStyleBackColor = false
    Me.cmdHelp.Visible = false
    '
    'lbMe
    '
    Me.lbMe.AutoSize = true
    Me.lbMe.BackColor = System.Drawing.Color.Transparent
    Me.lbMe.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
    Me.lbMe.ForeColor = System.Drawing.Color.White
    Me.lbMe.Location = New System.Drawing.Point(18, 12)
    Me.lbMe.Name = "lbMe"
    Me.lbMe.Size = New System.Drawing.Size(54, 17)
    Me.lbMe.TabIndex = 157
    Me.lbMe.Text = "Settings"
    Me.lbMe.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'cmdProgr
    '
    Me.cmdProgr.BackColor = System.Drawing.Color.Transparent
    Me.cmdProgr.FlatAppearance.BorderColor = System.Drawing.Color.White
    Me.cmdProgr.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    Me.cmdProgr.Font = New System.Drawing.Font("Segoe UI", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
    Me.cmdProgr.ForeColor = System.Drawing.Color.Black
    Me.cmdProgr.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.cmdProgr.Location = New System.Drawing.Point(460, 57)
    Me.cmdProgr.Margin = New System.Windows.Forms.Padding(2)
    Me.cmdProgr.Name = "cmdProgr"
    Me.cmdProgr.Size = New System.Drawing.Size(90, 34)
    Me.cmdProgr.TabIndex = 246
    Me.cmdProgr.Tag = "5"
    Me.cmdProgr.Text = "Program"
    Me.cmdProgr.UseVisualStyleBackColor = false
    Me.cmdProgr.Visible = false
    '
    'cmdCAN
    '
    Me.cmdCAN.BackColor = System.Drawing.Color.Transparent
    Me.cmdCAN.FlatAppearance.BorderColor = System.Drawing.Color.White
    Me.cmdCAN.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    Me.cmdCAN.Font = New System.Drawing.Font("Segoe UI", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
    Me.cmdCAN.ForeColor = System.Drawing.Color.Black
    Me.cmdCAN.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.cmdCAN.Location = New System.Drawing.Point(370, 57)
    Me.cmdCAN.Margin = New System.Windows.Forms.Padding(2)
    Me.cmdCAN.Name = "cmdCAN"
    Me.cmdCAN.Size = New System.Drawing.Size(90, 34)
    Me.cmdCAN.TabIndex = 243
    Me.cmdCAN.Tag = "5"
    Me.cmdCAN.Text = "CAN"
    Me.cmdCAN.UseVisualStyleBackColor = false
    Me.cmdCAN.Visible = false
    '
    'cmdDriver
    '
    Me.cmdDriver.BackColor = System.Drawing.Color.Transparent
    Me.cmdDriver.FlatAppearance.BorderColor = System.Drawing.Color.White
    Me.cmdDriver.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    Me.cmdDriver.Font = New System.Drawing.Font("Segoe UI", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
    Me.cmdDriver.ForeColor = System.Drawing.Color.Black
    Me.cmdDriver.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.cmdDriver.Location = New System.Drawing.Point(280, 57)
    Me.cmdDriver.Margin = New System.Windows.Forms.Padding(2)
    Me.cmdDriver.Name = "cmdDriver"
    Me.cmdDriver.Size = New System.Drawing.Size(90, 34)
    Me.cmdDriver.TabIndex = 242
    Me.cmdDriver.Tag = "4"
    Me.cmdDriver.Text = "Driver"
    Me.cmdDriver.UseVisualStyleBackColor = false
    Me.cmdDriver.Visible = false
    '
    'cmdTorrirel
    '
    Me.cmdTorrirel.BackColor = System.Drawing.Color.Transparent
    Me.cmdTorrirel.FlatAppearance.BorderColor = System.Drawing.Color.White
    Me.cmdTorrirel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    Me.cmdTorrirel.Font = New System.Drawing.Font("Segoe UI", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
    Me.cmdTorrirel.ForeColor = System.Drawing.Color.Black
    Me.cmdTorrirel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.cmdTorrirel.Location = New System.Drawing.Point(190, 57)
    Me.cmdTorrirel.Margin = New System.Windows.Forms.Padding(2)
    Me.cmdTorrirel.Name = "cmdTorrirel"
    Me.cmdTorrirel.Size = New System.Drawing.Size(90, 34)
    Me.cmdTorrirel.TabIndex = 241
    Me.cmdTorrirel.Tag = "3"
    Me.cmdTorrirel.Text = "Torrirel"
    Me.cmdTorrirel.UseVisualStyleBackColor = false
    Me.cmdTorrirel.Visible = false
    '
    'cmdSetup2
    '
    Me.cmdSetup2.BackColor = System.Drawing.Color.Transparent
    Me.cmdSetup2.FlatAppearance.BorderColor = System.Drawing.Color.White
    Me.cmdSetup2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    Me.cmdSetup2.Font = New System.Drawing.Font("Segoe UI", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
    Me.cmdSetup2.ForeColor = System.Drawing.Color.Black
    Me.cmdSetup2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.cmdSetup2.Location = New System.Drawing.Point(100, 57)
    Me.cmdSetup2.Margin = New System.Windows.Forms.Padding(2)
    Me.cmdSetup2.Name = "cmdSetup2"
    Me.cmdSetup2.Size = New System.Drawing.Size(90, 34)
    Me.cmdSetup2.TabIndex = 239
    Me.cmdSetup2.Tag = "1"
    Me.cmdSetup2.Text = "Setup 2"
    Me.cmdSetup2.UseVisualStyleBackColor = false
    Me.cmdSetup2.Visible = false
    '
    'cmdSetup1
    '
    Me.cmdSetup1.BackColor = System.Drawing.Color.Transparent
    Me.cmdSetup1.FlatAppearance.BorderColor = System.Drawing.Color.White
    Me.cmdSetup1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    Me.cmdSetup1.Font = New System.Drawing.Font("Segoe UI", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
    Me.cmdSetup1.ForeColor = System.Drawing.Color.Black
    Me.cmdSetup1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.cmdSetup1.Location = New System.Drawing.Point(10, 57)
    Me.cmdSetup1.Margin = New System.Windows.Forms.Padding(2)
    Me.cmdSetup1.Name = "cmdSetup1"
    Me.cmdSetup1.Size = New System.Drawing.Size(90, 34)
    Me.cmdSetup1.TabIndex = 238
    Me.cmdSetup1.Tag = "0"
    Me.cmdSetup1.Text = "Setup 1"
    Me.cmdSetup1.UseVisualStyleBackColor = false
    Me.cmdSetup1.Visible = false
    '
    'pnlCAN
    '
    Me.pnlCAN.BackColor = System.Drawing.Color.FromArgb(CType(CType(214,Byte),Integer), CType(CType(217,Byte),Integer), CType(CType(220,Byte),Integer))
    Me.pnlCAN.Controls.Add(Me.pnlCAN0)
    Me.pnlCAN.Controls.Add(Me.lbWait0)
    Me.pnlCAN.Font = New System.Drawing.Font("Segoe UI", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
    Me.pnlCAN.ForeColor = System.Drawing.Color.Black
    Me.pnlCAN.Location = New System.Drawing.Point(0, 92)
    Me.pnlCAN.Name = "pnlCAN"
    Me.pnlCAN.Size = New System.Drawing.Size(566, 267)
    Me.pnlCAN.TabIndex = 252
    Me.pnlCAN.Visible = false
    '
    'pnlCAN0
    '
    Me.pnlCAN0.BackColor = System.Drawing.Color.White
    Me.pnlCAN0.Controls.Add(Me.pnlCAN1)
    Me.pnlCAN0.Location = New System.Drawing.Point(28, 28)
    Me.pnlCAN0.Margin = New System.Windows.Forms.Padding(4)
    Me.pnlCAN0.Name = "pnlCAN0"
    Me.pnlCAN0.Padding = New System.Windows.Forms.Padding(1)
    Me.pnlCAN0.Size = New System.Drawing.Size(510, 125)
    Me.pnlCAN0.TabIndex = 192
    Me.pnlCAN0.Visible = false
    '
    'pnlCAN1
    '
    Me.pnlCAN1.BackColor = System.Drawing.Color.FromArgb(CType(CType(237,Byte),Integer), CType(CType(238,Byte),Integer), CType(CType(239,Byte),Integer))
    Me.pnlCAN1.Controls.Add(Me.lbCAN)
    Me.pnlCAN1.Controls.Add(Me.cmdID)
    Me.pnlCAN1.Controls.Add(Me.cboDevice)
    Me.pnlCAN1.Controls.Add(Me.picCAN)
    Me.pnlCAN1.Controls.Add(Me.lbDevice)
    Me.pnlCAN1.Dock = System.Windows.Forms.DockStyle.Fill
    Me.pnlCAN1.Location = New System.Drawing.Point(1, 1)
    Me.pnlCAN1.Name = "pnlCAN1"
    Me.pnlCAN1.Size = New System.Drawing.Size(508, 123)
    Me.pnlCAN1.TabIndex = 0
    '
    'lbCAN
    '
    Me.lbCAN.BackColor = System.Drawing.Color.Transparent
    Me.lbCAN.Cursor = System.Windows.Forms.Cursors.Default
    Me.lbCAN.Font = New System.Drawing.Font("Segoe UI", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
    Me.lbCAN.ForeColor = System.Drawing.Color.Navy
    Me.lbCAN.Location = New System.Drawing.Point(298, 55)
    Me.lbCAN.Name = "lbCAN"
    Me.lbCAN.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.lbCAN.Size = New System.Drawing.Size(166, 36)
    Me.lbCAN.TabIndex = 196
    Me.lbCAN.Text = "CAN-device connected ?"
    Me.lbCAN.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    Me.lbCAN.Visible = false
    '
    'cmdID
    '
    Me.cmdID.BackColor = System.Drawing.Color.Transparent
    Me.cmdID.Cursor = System.Windows.Forms.Cursors.Default
    Me.cmdID.Font = New System.Drawing.Font("Segoe UI", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
    Me.cmdID.ForeColor = System.Drawing.Color.Black
    Me.cmdID.Location = New System.Drawing.Point(158, 55)
    Me.cmdID.Name = "cmdID"
    Me.cmdID.Size = New System.Drawing.Size(123, 36)
    Me.cmdID.TabIndex = 195
    Me.cmdID.Text = "change ID"
    Me.cmdID.UseVisualStyleBackColor = false
    Me.cmdID.Visible = false
    '
    'cboDevice
    '
    Me.cboDevice.BackColor = System.Drawing.Color.White
    Me.cboDevice.Cursor = System.Windows.Forms.Cursors.Default
    Me.cboDevice.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawVariable
    Me.cboDevice.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.cboDevice.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    Me.cboDevice.Font = New System.Drawing.Font("Segoe UI", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
    Me.cboDevice.ForeColor = System.Drawing.Color.Black
    Me.cboDevice.ItemHeight = 30
    Me.cboDevice.Location = New System.Drawing.Point(298, 55)
    Me.cboDevice.Margin = New System.Windows.Forms.Padding(0)
    Me.cboDevice.Name = "cboDevice"
    Me.cboDevice.Size = New System.Drawing.Size(166, 36)
    Me.cboDevice.TabIndex = 147
    Me.cboDevice.Visible = false
    '
    'picCAN
    '
    Me.picCAN.Image = CType(resources.GetObject("picCAN.Image"),System.Drawing.Image)
    Me.picCAN.Location = New System.Drawing.Point(4, 44)
    Me.picCAN.Name = "picCAN"
    Me.picCAN.Size = New System.Drawing.Size(90, 64)
    Me.picCAN.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
    Me.picCAN.TabIndex = 134
    Me.picCAN.TabStop = false
    '
    'lbDevice
    '
    Me.lbDevice.BackColor = System.Drawing.Color.FromArgb(CType(CType(206,Byte),Integer), CType(CType(211,Byte),Integer), CType(CType(216,Byte),Integer))
    Me.lbDevice.Dock = System.Windows.Forms.DockStyle.Top
    Me.lbDevice.Font = New System.Drawing.Font("Segoe UI", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
    Me.lbDevice.Location = New System.Drawing.Point(0, 0)
    Me.lbDevice.Name = "lbDevice"
    Me.lbDevice.Size = New System.Drawing.Size(508, 25)
    Me.lbDevice.TabIndex = 2
    Me.lbDevice.Text = "   Device"
    Me.lbDevice.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'lbWait0
    '
    Me.lbWait0.BackColor = System.Drawing.Color.FromArgb(CType(CType(214,Byte),Integer), CType(CType(217,Byte),Integer), CType(CType(220,Byte),Integer))
    Me.lbWait0.Font = New System.Drawing.Font("Segoe UI", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
    Me.lbWait0.Location = New System.Drawing.Point(215, 159)
    Me.lbWait0.Name = "lbWait0"
    Me.lbWait0.Size = New System.Drawing.Size(128, 22)
    Me.lbWait0.TabIndex = 198
    Me.lbWait0.Text = "Please wait ..."
    Me.lbWait0.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'pnlDriver
    '
    Me.pnlDriver.BackColor = System.Drawing.Color.FromArgb(CType(CType(214,Byte),Integer), CType(CType(217,Byte),Integer), CType(CType(220,Byte),Integer))
    Me.pnlDriver.Controls.Add(Me.pnlDriver0)
    Me.pnlDriver.Controls.Add(Me.pnlPeak)
    Me.pnlDriver.Font = New System.Drawing.Font("Segoe UI", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
    Me.pnlDriver.ForeColor = System.Drawing.Color.Black
    Me.pnlDriver.Location = New System.Drawing.Point(0, 92)
    Me.pnlDriver.Name = "pnlDriver"
    Me.pnlDriver.Size = New System.Drawing.Size(566, 267)
    Me.pnlDriver.TabIndex = 251
    Me.pnlDriver.Visible = false
    '
    'pnlDriver0
    '
    Me.pnlDriver0.BackColor = System.Drawing.Color.White
    Me.pnlDriver0.Controls.Add(Me.pnlDriver1)
    Me.pnlDriver0.Location = New System.Drawing.Point(28, 28)
    Me.pnlDriver0.Margin = New System.Windows.Forms.Padding(4)
    Me.pnlDriver0.Name = "pnlDriver0"
    Me.pnlDriver0.Padding = New System.Windows.Forms.Padding(1)
    Me.pnlDriver0.Size = New System.Drawing.Size(510, 177)
    Me.pnlDriver0.TabIndex = 195
    Me.pnlDriver0.Visible = false
    '
    'pnlDriver1
    '
    Me.pnlDriver1.BackColor = System.Drawing.Color.FromArgb(CType(CType(237,Byte),Integer), CType(CType(238,Byte),Integer), CType(CType(239,Byte),Integer))
    Me.pnlDriver1.Controls.Add(Me.lbWin)
    Me.pnlDriver1.Controls.Add(Me.OS32)
    Me.pnlDriver1.Controls.Add(Me.OS64)
    Me.pnlDriver1.Controls.Add(Me.lbOS)
    Me.pnlDriver1.Controls.Add(Me.cmdPeakCancel)
    Me.pnlDriver1.Controls.Add(Me.cmdPeakInstall)
    Me.pnlDriver1.Controls.Add(Me.lbC_3)
    Me.pnlDriver1.Controls.Add(Me.lbC_2)
    Me.pnlDriver1.Controls.Add(Me.lbC_1)
    Me.pnlDriver1.Controls.Add(Me.pic_Peak)
    Me.pnlDriver1.Controls.Add(Me.lbHeadDriver)
    Me.pnlDriver1.Dock = System.Windows.Forms.DockStyle.Fill
    Me.pnlDriver1.Location = New System.Drawing.Point(1, 1)
    Me.pnlDriver1.Name = "pnlDriver1"
    Me.pnlDriver1.Size = New System.Drawing.Size(508, 175)
    Me.pnlDriver1.TabIndex = 0
    '
    'lbWin
    '
    Me.lbWin.BackColor = System.Drawing.Color.Transparent
    Me.lbWin.Cursor = System.Windows.Forms.Cursors.Default
    Me.lbWin.Font = New System.Drawing.Font("Segoe UI", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
    Me.lbWin.ForeColor = System.Drawing.Color.Navy
    Me.lbWin.Location = New System.Drawing.Point(51, 140)
    Me.lbWin.Name = "lbWin"
    Me.lbWin.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.lbWin.Size = New System.Drawing.Size(160, 26)
    Me.lbWin.TabIndex = 203
    Me.lbWin.Text = "Operating system:"
    Me.lbWin.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'OS32
    '
    Me.OS32.ForeColor = System.Drawing.Color.Navy
    Me.OS32.Location = New System.Drawing.Point(295, 140)
    Me.OS32.Name = "OS32"
    Me.OS32.Size = New System.Drawing.Size(65, 26)
    Me.OS32.TabIndex = 202
    Me.OS32.Text = "32bit"
    Me.OS32.UseVisualStyleBackColor = true
    '
    'OS64
    '
    Me.OS64.Checked = true
    Me.OS64.ForeColor = System.Drawing.Color.Navy
    Me.OS64.Location = New System.Drawing.Point(224, 140)
    Me.OS64.Name = "OS64"
    Me.OS64.Size = New System.Drawing.Size(65, 26)
    Me.OS64.TabIndex = 201
    Me.OS64.TabStop = true
    Me.OS64.Text = "64bit"
    Me.OS64.UseVisualStyleBackColor = true
    '
    'lbOS
    '
    Me.lbOS.BackColor = System.Drawing.Color.FromArgb(CType(CType(206,Byte),Integer), CType(CType(211,Byte),Integer), CType(CType(216,Byte),Integer))
    Me.lbOS.Font = New System.Drawing.Font("Segoe UI", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
    Me.lbOS.Location = New System.Drawing.Point(0, 128)
    Me.lbOS.Name = "lbOS"
    Me.lbOS.Size = New System.Drawing.Size(508, 5)
    Me.lbOS.TabIndex = 200
    Me.lbOS.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'cmdPeakCancel
    '
    Me.cmdPeakCancel.BackColor = System.Drawing.Color.Transparent
    Me.cmdPeakCancel.Cursor = System.Windows.Forms.Cursors.Default
    Me.cmdPeakCancel.Font = New System.Drawing.Font("Segoe UI", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
    Me.cmdPeakCancel.ForeColor = System.Drawing.Color.Navy
    Me.cmdPeakCancel.Location = New System.Drawing.Point(361, 60)
    Me.cmdPeakCancel.Name = "cmdPeakCancel"
    Me.cmdPeakCancel.Size = New System.Drawing.Size(94, 26)
    Me.cmdPeakCancel.TabIndex = 195
    Me.cmdPeakCancel.Text = "cancel"
    Me.cmdPeakCancel.UseVisualStyleBackColor = false
    '
    'cmdPeakInstall
    '
    Me.cmdPeakInstall.BackColor = System.Drawing.Color.Transparent
    Me.cmdPeakInstall.Cursor = System.Windows.Forms.Cursors.Default
    Me.cmdPeakInstall.Font = New System.Drawing.Font("Segoe UI", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
    Me.cmdPeakInstall.ForeColor = System.Drawing.Color.Navy
    Me.cmdPeakInstall.Location = New System.Drawing.Point(133, 60)
    Me.cmdPeakInstall.Name = "cmdPeakInstall"
    Me.cmdPeakInstall.Size = New System.Drawing.Size(210, 26)
    Me.cmdPeakInstall.TabIndex = 194
    Me.cmdPeakInstall.Text = "Install the driver now"
    Me.cmdPeakInstall.UseVisualStyleBackColor = false
    '
    'lbC_3
    '
    Me.lbC_3.BackColor = System.Drawing.Color.Transparent
    Me.lbC_3.Cursor = System.Windows.Forms.Cursors.Default
    Me.lbC_3.Font = New System.Drawing.Font("Segoe UI", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
    Me.lbC_3.ForeColor = System.Drawing.Color.Navy
    Me.lbC_3.Location = New System.Drawing.Point(107, 90)
    Me.lbC_3.Name = "lbC_3"
    Me.lbC_3.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.lbC_3.Size = New System.Drawing.Size(380, 26)
    Me.lbC_3.TabIndex = 152
    Me.lbC_3.Text = "3.     Restart computer and connect the adapter"
    Me.lbC_3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'lbC_2
    '
    Me.lbC_2.BackColor = System.Drawing.Color.Transparent
    Me.lbC_2.Cursor = System.Windows.Forms.Cursors.Default
    Me.lbC_2.Font = New System.Drawing.Font("Segoe UI", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
    Me.lbC_2.ForeColor = System.Drawing.Color.Navy
    Me.lbC_2.Location = New System.Drawing.Point(107, 60)
    Me.lbC_2.Name = "lbC_2"
    Me.lbC_2.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.lbC_2.Size = New System.Drawing.Size(24, 26)
    Me.lbC_2.TabIndex = 151
    Me.lbC_2.Text = "2. "
    Me.lbC_2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'lbC_1
    '
    Me.lbC_1.BackColor = System.Drawing.Color.Transparent
    Me.lbC_1.Cursor = System.Windows.Forms.Cursors.Default
    Me.lbC_1.Font = New System.Drawing.Font("Segoe UI", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
    Me.lbC_1.ForeColor = System.Drawing.Color.Navy
    Me.lbC_1.Location = New System.Drawing.Point(107, 30)
    Me.lbC_1.Name = "lbC_1"
    Me.lbC_1.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.lbC_1.Size = New System.Drawing.Size(380, 26)
    Me.lbC_1.TabIndex = 150
    Me.lbC_1.Text = "1.     Make sure the adapter is not connected"
    Me.lbC_1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'pic_Peak
    '
    Me.pic_Peak.Image = CType(resources.GetObject("pic_Peak.Image"),System.Drawing.Image)
    Me.pic_Peak.Location = New System.Drawing.Point(19, 41)
    Me.pic_Peak.Name = "pic_Peak"
    Me.pic_Peak.Size = New System.Drawing.Size(57, 63)
    Me.pic_Peak.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
    Me.pic_Peak.TabIndex = 134
    Me.pic_Peak.TabStop = false
    '
    'lbHeadDriver
    '
    Me.lbHeadDriver.BackColor = System.Drawing.Color.FromArgb(CType(CType(206,Byte),Integer), CType(CType(211,Byte),Integer), CType(CType(216,Byte),Integer))
    Me.lbHeadDriver.Dock = System.Windows.Forms.DockStyle.Top
    Me.lbHeadDriver.Font = New System.Drawing.Font("Segoe UI", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
    Me.lbHeadDriver.Location = New System.Drawing.Point(0, 0)
    Me.lbHeadDriver.Name = "lbHeadDriver"
    Me.lbHeadDriver.Size = New System.Drawing.Size(508, 25)
    Me.lbHeadDriver.TabIndex = 2
    Me.lbHeadDriver.Text = "   CAN driver"
    Me.lbHeadDriver.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'pnlPeak
    '
    Me.pnlPeak.BackColor = System.Drawing.Color.White
    Me.pnlPeak.Controls.Add(Me.pnlPeak1)
    Me.pnlPeak.Location = New System.Drawing.Point(28, 28)
    Me.pnlPeak.Margin = New System.Windows.Forms.Padding(4)
    Me.pnlPeak.Name = "pnlPeak"
    Me.pnlPeak.Padding = New System.Windows.Forms.Padding(1)
    Me.pnlPeak.Size = New System.Drawing.Size(510, 177)
    Me.pnlPeak.TabIndex = 196
    '
    'pnlPeak1
    '
    Me.pnlPeak1.BackColor = System.Drawing.Color.FromArgb(CType(CType(237,Byte),Integer), CType(CType(238,Byte),Integer), CType(CType(239,Byte),Integer))
    Me.pnlPeak1.Controls.Add(Me.lbPeak)
    Me.pnlPeak1.Controls.Add(Me.picPeak)
    Me.pnlPeak1.Controls.Add(Me.lbHeadPeak)
    Me.pnlPeak1.Dock = System.Windows.Forms.DockStyle.Fill
    Me.pnlPeak1.Location = New System.Drawing.Point(1, 1)
    Me.pnlPeak1.Name = "pnlPeak1"
    Me.pnlPeak1.Size = New System.Drawing.Size(508, 175)
    Me.pnlPeak1.TabIndex = 0
    '
    'lbPeak
    '
    Me.lbPeak.BackColor = System.Drawing.Color.Transparent
    Me.lbPeak.Cursor = System.Windows.Forms.Cursors.Default
    Me.lbPeak.Font = New System.Drawing.Font("Segoe UI", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
    Me.lbPeak.ForeColor = System.Drawing.Color.Navy
    Me.lbPeak.Location = New System.Drawing.Point(107, 60)
    Me.lbPeak.Name = "lbPeak"
    Me.lbPeak.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.lbPeak.Size = New System.Drawing.Size(380, 26)
    Me.lbPeak.TabIndex = 151
    Me.lbPeak.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'picPeak
    '
    Me.picPeak.Image = CType(resources.GetObject("picPeak.Image"),System.Drawing.Image)
    Me.picPeak.Location = New System.Drawing.Point(19, 41)
    Me.picPeak.Name = "picPeak"
    Me.picPeak.Size = New System.Drawing.Size(57, 63)
    Me.picPeak.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
    Me.picPeak.TabIndex = 134
    Me.picPeak.TabStop = false
    '
    'lbHeadPeak
    '
    Me.lbHeadPeak.BackColor = System.Drawing.Color.FromArgb(CType(CType(206,Byte),Integer), CType(CType(211,Byte),Integer), CType(CType(216,Byte),Integer))
    Me.lbHeadPeak.Dock = System.Windows.Forms.DockStyle.Top
    Me.lbHeadPeak.Font = New System.Drawing.Font("Segoe UI", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
    Me.lbHeadPeak.Location = New System.Drawing.Point(0, 0)
    Me.lbHeadPeak.Name = "lbHeadPeak"
    Me.lbHeadPeak.Size = New System.Drawing.Size(508, 25)
    Me.lbHeadPeak.TabIndex = 2
    Me.lbHeadPeak.Text = "   CAN driver"
    Me.lbHeadPeak.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'pnlProgram
    '
    Me.pnlProgram.BackColor = System.Drawing.Color.FromArgb(CType(CType(214,Byte),Integer), CType(CType(217,Byte),Integer), CType(CType(220,Byte),Integer))
    Me.pnlProgram.Controls.Add(Me.pnlSettings)
    Me.pnlProgram.Font = New System.Drawing.Font("Segoe UI", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
    Me.pnlProgram.ForeColor = System.Drawing.Color.Black
    Me.pnlProgram.Location = New System.Drawing.Point(0, 92)
    Me.pnlProgram.Name = "pnlProgram"
    Me.pnlProgram.Size = New System.Drawing.Size(566, 267)
    Me.pnlProgram.TabIndex = 255
    Me.pnlProgram.Visible = false
    '
    'pnlSettings
    '
    Me.pnlSettings.BackColor = System.Drawing.Color.White
    Me.pnlSettings.Controls.Add(Me.pnlSettings1)
    Me.pnlSettings.Location = New System.Drawing.Point(13, 15)
    Me.pnlSettings.Margin = New System.Windows.Forms.Padding(4)
    Me.pnlSettings.Name = "pnlSettings"
    Me.pnlSettings.Padding = New System.Windows.Forms.Padding(1)
    Me.pnlSettings.Size = New System.Drawing.Size(226, 165)
    Me.pnlSettings.TabIndex = 274
    '
    'pnlSettings1
    '
    Me.pnlSettings1.BackColor = System.Drawing.Color.FromArgb(CType(CType(237,Byte),Integer), CType(CType(238,Byte),Integer), CType(CType(239,Byte),Integer))
    Me.pnlSettings1.Controls.Add(Me.cmdDefaultSettings)
    Me.pnlSettings1.Controls.Add(Me.lbHeadSett)
    Me.pnlSettings1.Controls.Add(Me.chk_advsetting)
    Me.pnlSettings1.Controls.Add(Me.chk_autologin)
    Me.pnlSettings1.Dock = System.Windows.Forms.DockStyle.Fill
    Me.pnlSettings1.Location = New System.Drawing.Point(1, 1)
    Me.pnlSettings1.Name = "pnlSettings1"
    Me.pnlSettings1.Size = New System.Drawing.Size(224, 163)
    Me.pnlSettings1.TabIndex = 0
    '
    'cmdDefaultSettings
    '
    Me.cmdDefaultSettings.BackColor = System.Drawing.Color.Transparent
    Me.cmdDefaultSettings.Cursor = System.Windows.Forms.Cursors.Default
    Me.cmdDefaultSettings.Font = New System.Drawing.Font("Segoe UI", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
    Me.cmdDefaultSettings.ForeColor = System.Drawing.Color.Black
    Me.cmdDefaultSettings.Location = New System.Drawing.Point(16, 115)
    Me.cmdDefaultSettings.Name = "cmdDefaultSettings"
    Me.cmdDefaultSettings.Size = New System.Drawing.Size(190, 25)
    Me.cmdDefaultSettings.TabIndex = 195
    Me.cmdDefaultSettings.Text = "default settings"
    Me.cmdDefaultSettings.UseVisualStyleBackColor = false
    '
    'lbHeadSett
    '
    Me.lbHeadSett.BackColor = System.Drawing.Color.FromArgb(CType(CType(206,Byte),Integer), CType(CType(211,Byte),Integer), CType(CType(216,Byte),Integer))
    Me.lbHeadSett.Dock = System.Windows.Forms.DockStyle.Top
    Me.lbHeadSett.Location = New System.Drawing.Point(0, 0)
    Me.lbHeadSett.Name = "lbHeadSett"
    Me.lbHeadSett.Size = New System.Drawing.Size(224, 25)
    Me.lbHeadSett.TabIndex = 2
    Me.lbHeadSett.Text = "   Settings"
    Me.lbHeadSett.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'chk_advsetting
    '
    Me.chk_advsetting.BackColor = System.Drawing.Color.WhiteSmoke
    Me.chk_advsetting.Location = New System.Drawing.Point(7, 73)
    Me.chk_advsetting.Name = "chk_advsetting"
    Me.chk_advsetting.Size = New System.Drawing.Size(209, 25)
    Me.chk_advsetting.TabIndex = 5
    Me.chk_advsetting.Text = "  Advanced system settings"
    Me.chk_advsetting.UseVisualStyleBackColor = false
    '
    'chk_autologin
    '
    Me.chk_autologin.BackColor = System.Drawing.Color.WhiteSmoke
    Me.chk_autologin.Location = New System.Drawing.Point(7, 38)
    Me.chk_autologin.Name = "chk_autologin"
    Me.chk_autologin.Size = New System.Drawing.Size(209, 25)
    Me.chk_autologin.TabIndex = 2
    Me.chk_autologin.Text = "  Automatic login after 60s"
    Me.chk_autologin.UseVisualStyleBackColor = false
    '
    'pnlSetup2
    '
    Me.pnlSetup2.BackColor = System.Drawing.Color.FromArgb(CType(CType(214,Byte),Integer), CType(CType(217,Byte),Integer), CType(CType(220,Byte),Integer))
    Me.pnlSetup2.Controls.Add(Me.pnlRegistration)
    Me.pnlSetup2.Font = New System.Drawing.Font("Segoe UI", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
    Me.pnlSetup2.ForeColor = System.Drawing.Color.Black
    Me.pnlSetup2.Location = New System.Drawing.Point(0, 92)
    Me.pnlSetup2.Name = "pnlSetup2"
    Me.pnlSetup2.Size = New System.Drawing.Size(566, 267)
    Me.pnlSetup2.TabIndex = 248
    Me.pnlSetup2.Visible = false
    '
    'pnlRegistration
    '
    Me.pnlRegistration.BackColor = System.Drawing.Color.White
    Me.pnlRegistration.Controls.Add(Me.pnlRegistration1)
    Me.pnlRegistration.Location = New System.Drawing.Point(28, 28)
    Me.pnlRegistration.Margin = New System.Windows.Forms.Padding(4)
    Me.pnlRegistration.Name = "pnlRegistration"
    Me.pnlRegistration.Padding = New System.Windows.Forms.Padding(1)
    Me.pnlRegistration.Size = New System.Drawing.Size(510, 170)
    Me.pnlRegistration.TabIndex = 191
    '
    'pnlRegistration1
    '
    Me.pnlRegistration1.BackColor = System.Drawing.Color.FromArgb(CType(CType(237,Byte),Integer), CType(CType(238,Byte),Integer), CType(CType(239,Byte),Integer))
    Me.pnlRegistration1.Controls.Add(Me.lbn)
    Me.pnlRegistration1.Controls.Add(Me.txtName)
    Me.pnlRegistration1.Controls.Add(Me.picRcode)
    Me.pnlRegistration1.Controls.Add(Me.lb1)
    Me.pnlRegistration1.Controls.Add(Me.lb2)
    Me.pnlRegistration1.Controls.Add(Me.txtPlant)
    Me.pnlRegistration1.Controls.Add(Me.lb0)
    Me.pnlRegistration1.Controls.Add(Me.txtSite)
    Me.pnlRegistration1.Controls.Add(Me.txtEmail)
    Me.pnlRegistration1.Controls.Add(Me.lbHeadReg1)
    Me.pnlRegistration1.Dock = System.Windows.Forms.DockStyle.Fill
    Me.pnlRegistration1.Location = New System.Drawing.Point(1, 1)
    Me.pnlRegistration1.Name = "pnlRegistration1"
    Me.pnlRegistration1.Size = New System.Drawing.Size(508, 168)
    Me.pnlRegistration1.TabIndex = 0
    '
    'lbn
    '
    Me.lbn.BackColor = System.Drawing.Color.Transparent
    Me.lbn.Cursor = System.Windows.Forms.Cursors.Default
    Me.lbn.Font = New System.Drawing.Font("Segoe UI", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
    Me.lbn.ForeColor = System.Drawing.Color.Navy
    Me.lbn.Location = New System.Drawing.Point(20, 98)
    Me.lbn.Name = "lbn"
    Me.lbn.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.lbn.Size = New System.Drawing.Size(148, 23)
    Me.lbn.TabIndex = 197
    Me.lbn.Text = "Name"
    Me.lbn.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'txtName
    '
    Me.txtName.AcceptsReturn = true
    Me.txtName.BackColor = System.Drawing.Color.White
    Me.txtName.Cursor = System.Windows.Forms.Cursors.IBeam
    Me.txtName.Font = New System.Drawing.Font("Segoe UI", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
    Me.txtName.ForeColor = System.Drawing.Color.Black
    Me.txtName.Location = New System.Drawing.Point(182, 98)
    Me.txtName.MaxLength = 0
    Me.txtName.Name = "txtName"
    Me.txtName.Size = New System.Drawing.Size(277, 23)
    Me.txtName.TabIndex = 2
    Me.txtName.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
    Me.ToolTip1.SetToolTip(Me.txtName, "registered for ...")
    '
    'picRcode
    '
    Me.picRcode.BackColor = System.Drawing.Color.Transparent
    Me.picRcode.Image = CType(resources.GetObject("picRcode.Image"),System.Drawing.Image)
    Me.picRcode.Location = New System.Drawing.Point(20, 38)
    Me.picRcode.Name = "picRcode"
    Me.picRcode.Size = New System.Drawing.Size(44, 49)
    Me.picRcode.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
    Me.picRcode.TabIndex = 87
    Me.picRcode.TabStop = false
    '
    'lb1
    '
    Me.lb1.BackColor = System.Drawing.Color.Transparent
    Me.lb1.Font = New System.Drawing.Font("Segoe UI", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
    Me.lb1.ForeColor = System.Drawing.Color.Navy
    Me.lb1.Location = New System.Drawing.Point(70, 68)
    Me.lb1.Name = "lb1"
    Me.lb1.Size = New System.Drawing.Size(98, 23)
    Me.lb1.TabIndex = 84
    Me.lb1.Text = "my Site"
    Me.lb1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'lb2
    '
    Me.lb2.BackColor = System.Drawing.Color.Transparent
    Me.lb2.Cursor = System.Windows.Forms.Cursors.Default
    Me.lb2.Font = New System.Drawing.Font("Segoe UI", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
    Me.lb2.ForeColor = System.Drawing.Color.Navy
    Me.lb2.Location = New System.Drawing.Point(20, 128)
    Me.lb2.Name = "lb2"
    Me.lb2.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.lb2.Size = New System.Drawing.Size(148, 23)
    Me.lb2.TabIndex = 88
    Me.lb2.Text = "E-mail"
    Me.lb2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'txtPlant
    '
    Me.txtPlant.AcceptsReturn = true
    Me.txtPlant.BackColor = System.Drawing.Color.White
    Me.txtPlant.Cursor = System.Windows.Forms.Cursors.IBeam
    Me.txtPlant.Font = New System.Drawing.Font("Segoe UI", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
    Me.txtPlant.ForeColor = System.Drawing.Color.Black
    Me.txtPlant.Location = New System.Drawing.Point(182, 38)
    Me.txtPlant.MaxLength = 0
    Me.txtPlant.Name = "txtPlant"
    Me.txtPlant.Size = New System.Drawing.Size(277, 23)
    Me.txtPlant.TabIndex = 0
    Me.txtPlant.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
    Me.txtPlant.WordWrap = false
    '
    'lb0
    '
    Me.lb0.BackColor = System.Drawing.Color.Transparent
    Me.lb0.Font = New System.Drawing.Font("Segoe UI", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
    Me.lb0.ForeColor = System.Drawing.Color.Navy
    Me.lb0.Location = New System.Drawing.Point(70, 38)
    Me.lb0.Name = "lb0"
    Me.lb0.Size = New System.Drawing.Size(98, 23)
    Me.lb0.TabIndex = 80
    Me.lb0.Text = "my Plant"
    Me.lb0.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'txtSite
    '
    Me.txtSite.AcceptsReturn = true
    Me.txtSite.BackColor = System.Drawing.Color.White
    Me.txtSite.Cursor = System.Windows.Forms.Cursors.IBeam
    Me.txtSite.Font = New System.Drawing.Font("Segoe UI", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
    Me.txtSite.ForeColor = System.Drawing.Color.Black
    Me.txtSite.Location = New System.Drawing.Point(182, 68)
    Me.txtSite.MaxLength = 0
    Me.txtSite.Name = "txtSite"
    Me.txtSite.Size = New System.Drawing.Size(277, 23)
    Me.txtSite.TabIndex = 1
    Me.txtSite.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
    Me.txtSite.WordWrap = false
    '
    'txtEmail
    '
    Me.txtEmail.AcceptsReturn = true
    Me.txtEmail.BackColor = System.Drawing.Color.White
    Me.txtEmail.Cursor = System.Windows.Forms.Cursors.IBeam
    Me.txtEmail.Font = New System.Drawing.Font("Segoe UI", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
    Me.txtEmail.ForeColor = System.Drawing.Color.Black
    Me.txtEmail.Location = New System.Drawing.Point(182, 128)
    Me.txtEmail.MaxLength = 0
    Me.txtEmail.Name = "txtEmail"
    Me.txtEmail.Size = New System.Drawing.Size(277, 23)
    Me.txtEmail.TabIndex = 3
    Me.txtEmail.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
    '
    'lbHeadReg1
    '
    Me.lbHeadReg1.BackColor = System.Drawing.Color.FromArgb(CType(CType(206,Byte),Integer), CType(CType(211,Byte),Integer), CType(CType(216,Byte),Integer))
    Me.lbHeadReg1.Dock = System.Windows.Forms.DockStyle.Top
    Me.lbHeadReg1.Font = New System.Drawing.Font("Segoe UI", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
    Me.lbHeadReg1.Location = New System.Drawing.Point(0, 0)
    Me.lbHeadReg1.Name = "lbHeadReg1"
    Me.lbHeadReg1.Size = New System.Drawing.Size(508, 25)
    Me.lbHeadReg1.TabIndex = 2
    Me.lbHeadReg1.Text = "   Registration"
    Me.lbHeadReg1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'pnlTorrirel
    '
    Me.pnlTorrirel.BackColor = System.Drawing.Color.FromArgb(CType(CType(214,Byte),Integer), CType(CType(217,Byte),Integer), CType(CType(220,Byte),Integer))
    Me.pnlTorrirel.Controls.Add(Me.pnlTorrirel0)
    Me.pnlTorrirel.Font = New System.Drawing.Font("Segoe UI", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
    Me.pnlTorrirel.ForeColor = System.Drawing.Color.Black
    Me.pnlTorrirel.Location = New System.Drawing.Point(0, 92)
    Me.pnlTorrirel.Name = "pnlTorrirel"
    Me.pnlTorrirel.Size = New System.Drawing.Size(566, 267)
    Me.pnlTorrirel.TabIndex = 250
    Me.pnlTorrirel.Visible = false
    '
    'pnlTorrirel0
    '
    Me.pnlTorrirel0.BackColor = System.Drawing.Color.White
    Me.pnlTorrirel0.Controls.Add(Me.pnlTorrirel1)
    Me.pnlTorrirel0.Location = New System.Drawing.Point(28, 28)
    Me.pnlTorrirel0.Margin = New System.Windows.Forms.Padding(4)
    Me.pnlTorrirel0.Name = "pnlTorrirel0"
    Me.pnlTorrirel0.Padding = New System.Windows.Forms.Padding(1)
    Me.pnlTorrirel0.Size = New System.Drawing.Size(510, 130)
    Me.pnlTorrirel0.TabIndex = 193
    '
    'pnlTorrirel1
    '
    Me.pnlTorrirel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(237,Byte),Integer), CType(CType(238,Byte),Integer), CType(CType(239,Byte),Integer))
    Me.pnlTorrirel1.Controls.Add(Me.lbI_3)
    Me.pnlTorrirel1.Controls.Add(Me.lbI_1)
    Me.pnlTorrirel1.Controls.Add(Me.opt_Simulated)
    Me.pnlTorrirel1.Controls.Add(Me.opt_Torrirel3)
    Me.pnlTorrirel1.Controls.Add(Me.pic_Torrirel)
    Me.pnlTorrirel1.Controls.Add(Me.lbEquipment)
    Me.pnlTorrirel1.Dock = System.Windows.Forms.DockStyle.Fill
    Me.pnlTorrirel1.Location = New System.Drawing.Point(1, 1)
    Me.pnlTorrirel1.Name = "pnlTorrirel1"
    Me.pnlTorrirel1.Size = New System.Drawing.Size(508, 128)
    Me.pnlTorrirel1.TabIndex = 0
    '
    'lbI_3
    '
    Me.lbI_3.BackColor = System.Drawing.Color.Transparent
    Me.lbI_3.Cursor = System.Windows.Forms.Cursors.Default
    Me.lbI_3.Font = New System.Drawing.Font("Segoe UI", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
    Me.lbI_3.ForeColor = System.Drawing.Color.Navy
    Me.lbI_3.Location = New System.Drawing.Point(355, 78)
    Me.lbI_3.Name = "lbI_3"
    Me.lbI_3.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.lbI_3.Size = New System.Drawing.Size(127, 28)
    Me.lbI_3.TabIndex = 160
    Me.lbI_3.Text = "not connected"
    Me.lbI_3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'lbI_1
    '
    Me.lbI_1.BackColor = System.Drawing.Color.Transparent
    Me.lbI_1.Cursor = System.Windows.Forms.Cursors.Default
    Me.lbI_1.Font = New System.Drawing.Font("Segoe UI", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
    Me.lbI_1.ForeColor = System.Drawing.Color.Navy
    Me.lbI_1.Location = New System.Drawing.Point(355, 44)
    Me.lbI_1.Name = "lbI_1"
    Me.lbI_1.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.lbI_1.Size = New System.Drawing.Size(127, 28)
    Me.lbI_1.TabIndex = 159
    Me.lbI_1.Text = "CAN   -  (USB)"
    Me.lbI_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'opt_Simulated
    '
    Me.opt_Simulated.BackColor = System.Drawing.Color.WhiteSmoke
    Me.opt_Simulated.Font = New System.Drawing.Font("Segoe UI", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
    Me.opt_Simulated.ForeColor = System.Drawing.Color.Navy
    Me.opt_Simulated.Location = New System.Drawing.Point(158, 78)
    Me.opt_Simulated.Name = "opt_Simulated"
    Me.opt_Simulated.Size = New System.Drawing.Size(195, 28)
    Me.opt_Simulated.TabIndex = 158
    Me.opt_Simulated.Text = "  TORRIREL 3  is simulated"
    Me.opt_Simulated.UseVisualStyleBackColor = false
    '
    'opt_Torrirel3
    '
    Me.opt_Torrirel3.BackColor = System.Drawing.Color.WhiteSmoke
    Me.opt_Torrirel3.Checked = true
    Me.opt_Torrirel3.Font = New System.Drawing.Font("Segoe UI", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
    Me.opt_Torrirel3.ForeColor = System.Drawing.Color.Navy
    Me.opt_Torrirel3.Location = New System.Drawing.Point(158, 44)
    Me.opt_Torrirel3.Name = "opt_Torrirel3"
    Me.opt_Torrirel3.Size = New System.Drawing.Size(195, 28)
    Me.opt_Torrirel3.TabIndex = 157
    Me.opt_Torrirel3.TabStop = true
    Me.opt_Torrirel3.Text = "  TORRIREL 3"
    Me.opt_Torrirel3.UseVisualStyleBackColor = false
    '
    'pic_Torrirel
    '
    Me.pic_Torrirel.Image = CType(resources.GetObject("pic_Torrirel.Image"),System.Drawing.Image)
    Me.pic_Torrirel.Location = New System.Drawing.Point(12, 47)
    Me.pic_Torrirel.Name = "pic_Torrirel"
    Me.pic_Torrirel.Size = New System.Drawing.Size(112, 52)
    Me.pic_Torrirel.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
    Me.pic_Torrirel.TabIndex = 156
    Me.pic_Torrirel.TabStop = false
    '
    'lbEquipment
    '
    Me.lbEquipment.BackColor = System.Drawing.Color.FromArgb(CType(CType(206,Byte),Integer), CType(CType(211,Byte),Integer), CType(CType(216,Byte),Integer))
    Me.lbEquipment.Dock = System.Windows.Forms.DockStyle.Top
    Me.lbEquipment.Font = New System.Drawing.Font("Segoe UI", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
    Me.lbEquipment.Location = New System.Drawing.Point(0, 0)
    Me.lbEquipment.Name = "lbEquipment"
    Me.lbEquipment.Size = New System.Drawing.Size(508, 25)
    Me.lbEquipment.TabIndex = 2
    Me.lbEquipment.Text = "   Apparatus"
    Me.lbEquipment.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'pnlSetup1
    '
    Me.pnlSetup1.BackColor = System.Drawing.Color.FromArgb(CType(CType(214,Byte),Integer), CType(CType(217,Byte),Integer), CType(CType(220,Byte),Integer))
    Me.pnlSetup1.Controls.Add(Me.pnlLanguage)
    Me.pnlSetup1.Font = New System.Drawing.Font("Segoe UI", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
    Me.pnlSetup1.ForeColor = System.Drawing.Color.Black
    Me.pnlSetup1.Location = New System.Drawing.Point(0, 92)
    Me.pnlSetup1.Name = "pnlSetup1"
    Me.pnlSetup1.Size = New System.Drawing.Size(566, 267)
    Me.pnlSetup1.TabIndex = 247
    Me.pnlSetup1.Visible = false
    '
    'pnlLanguage
    '
    Me.pnlLanguage.BackColor = System.Drawing.Color.White
    Me.pnlLanguage.Controls.Add(Me.pnlLanguage1)
    Me.pnlLanguage.Location = New System.Drawing.Point(292, 28)
    Me.pnlLanguage.Margin = New System.Windows.Forms.Padding(4)
    Me.pnlLanguage.Name = "pnlLanguage"
    Me.pnlLanguage.Padding = New System.Windows.Forms.Padding(1)
    Me.pnlLanguage.Size = New System.Drawing.Size(246, 175)
    Me.pnlLanguage.TabIndex = 193
    '
    'pnlLanguage1
    '
    Me.pnlLanguage1.BackColor = System.Drawing.Color.FromArgb(CType(CType(237,Byte),Integer), CType(CType(238,Byte),Integer), CType(CType(239,Byte),Integer))
    Me.pnlLanguage1.Controls.Add(Me.lbLanguage)
    Me.pnlLanguage1.Controls.Add(Me.opt_English)
    Me.pnlLanguage1.Controls.Add(Me.opt_German)
    Me.pnlLanguage1.Controls.Add(Me.pic_German)
    Me.pnlLanguage1.Controls.Add(Me.pic_English)
    Me.pnlLanguage1.Controls.Add(Me.lbHeadLang)
    Me.pnlLanguage1.Dock = System.Windows.Forms.DockStyle.Fill
    Me.pnlLanguage1.Location = New System.Drawing.Point(1, 1)
    Me.pnlLanguage1.Name = "pnlLanguage1"
    Me.pnlLanguage1.Size = New System.Drawing.Size(244, 173)
    Me.pnlLanguage1.TabIndex = 0
    '
    'lbLanguage
    '
    Me.lbLanguage.BackColor = System.Drawing.Color.Transparent
    Me.lbLanguage.Cursor = System.Windows.Forms.Cursors.Default
    Me.lbLanguage.Font = New System.Drawing.Font("Segoe UI", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
    Me.lbLanguage.ForeColor = System.Drawing.Color.Navy
    Me.lbLanguage.Location = New System.Drawing.Point(9, 54)
    Me.lbLanguage.Name = "lbLanguage"
    Me.lbLanguage.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.lbLanguage.Size = New System.Drawing.Size(226, 23)
    Me.lbLanguage.TabIndex = 149
    Me.lbLanguage.Text = "language for help and manuals"
    Me.lbLanguage.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'opt_English
    '
    Me.opt_English.BackColor = System.Drawing.Color.WhiteSmoke
    Me.opt_English.Checked = true
    Me.opt_English.ForeColor = System.Drawing.Color.Navy
    Me.opt_English.Location = New System.Drawing.Point(12, 124)
    Me.opt_English.Name = "opt_English"
    Me.opt_English.Size = New System.Drawing.Size(103, 32)
    Me.opt_English.TabIndex = 148
    Me.opt_English.TabStop = true
    Me.opt_English.Text = "  English"
    Me.opt_English.UseVisualStyleBackColor = false
    '
    'opt_German
    '
    Me.opt_German.BackColor = System.Drawing.Color.WhiteSmoke
    Me.opt_German.ForeColor = System.Drawing.Color.Navy
    Me.opt_German.Location = New System.Drawing.Point(132, 124)
    Me.opt_German.Name = "opt_German"
    Me.opt_German.Size = New System.Drawing.Size(103, 32)
    Me.opt_German.TabIndex = 147
    Me.opt_German.Text = "  German"
    Me.opt_German.UseVisualStyleBackColor = false
    '
    'pic_German
    '
    Me.pic_German.Image = CType(resources.GetObject("pic_German.Image"),System.Drawing.Image)
    Me.pic_German.Location = New System.Drawing.Point(166, 91)
    Me.pic_German.Name = "pic_German"
    Me.pic_German.Size = New System.Drawing.Size(22, 16)
    Me.pic_German.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
    Me.pic_German.TabIndex = 136
    Me.pic_German.TabStop = false
    '
    'pic_English
    '
    Me.pic_English.Image = CType(resources.GetObject("pic_English.Image"),System.Drawing.Image)
    Me.pic_English.Location = New System.Drawing.Point(48, 91)
    Me.pic_English.Name = "pic_English"
    Me.pic_English.Size = New System.Drawing.Size(22, 16)
    Me.pic_English.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
    Me.pic_English.TabIndex = 134
    Me.pic_English.TabStop = false
    '
    'lbHeadLang
    '
    Me.lbHeadLang.BackColor = System.Drawing.Color.FromArgb(CType(CType(206,Byte),Integer), CType(CType(211,Byte),Integer), CType(CType(216,Byte),Integer))
    Me.lbHeadLang.Dock = System.Windows.Forms.DockStyle.Top
    Me.lbHeadLang.Font = New System.Drawing.Font("Segoe UI", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
    Me.lbHeadLang.Location = New System.Drawing.Point(0, 0)
    Me.lbHeadLang.Name = "lbHeadLang"
    Me.lbHeadLang.Size = New System.Drawing.Size(244, 25)
    Me.lbHeadLang.TabIndex = 2
    Me.lbHeadLang.Text = "   Language"
    Me.lbHeadLang.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'cmdOK
    '
    Me.cmdOK.BackColor = System.Drawing.Color.Transparent
    Me.cmdOK.Cursor = System.Windows.Forms.Cursors.Default
    Me.cmdOK.FlatAppearance.BorderColor = System.Drawing.Color.White
    Me.cmdOK.FlatAppearance.CheckedBackColor = System.Drawing.Color.Transparent
    Me.cmdOK.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
    Me.cmdOK.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
    Me.cmdOK.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    Me.cmdOK.ForeColor = System.Drawing.SystemColors.ControlText
    Me.cmdOK.Image = CType(resources.GetObject("cmdOK.Image"),System.Drawing.Image)
    Me.cmdOK.Location = New System.Drawing.Point(508, 378)
    Me.cmdOK.Name = "cmdOK"
    Me.cmdOK.Size = New System.Drawing.Size(42, 42)
    Me.cmdOK.TabIndex = 256
    Me.cmdOK.TabStop = false
    Me.cmdOK.TextAlign = System.Drawing.ContentAlignment.BottomCenter
    Me.cmdOK.UseVisualStyleBackColor = false
    Me.cmdOK.Visible = false
    '
    'cmdBack
    '
    Me.cmdBack.BackColor = System.Drawing.Color.Transparent
    Me.cmdBack.Cursor = System.Windows.Forms.Cursors.Default
    Me.cmdBack.Font = New System.Drawing.Font("Segoe UI", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
    Me.cmdBack.ForeColor = System.Drawing.Color.Black
    Me.cmdBack.Location = New System.Drawing.Point(252, 378)
    Me.cmdBack.Name = "cmdBack"
    Me.cmdBack.Size = New System.Drawing.Size(62, 44)
    Me.cmdBack.TabIndex = 259
    Me.cmdBack.Text = "<<<"
    Me.cmdBack.UseVisualStyleBackColor = false
    Me.cmdBack.Visible = false
    '
    'lbStep
    '
    Me.lbStep.BackColor = System.Drawing.Color.Transparent
    Me.lbStep.Font = New System.Drawing.Font("Segoe UI Semibold", 12!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
    Me.lbStep.ForeColor = System.Drawing.Color.Navy
    Me.lbStep.Location = New System.Drawing.Point(57, 387)
    Me.lbStep.Name = "lbStep"
    Me.lbStep.Size = New System.Drawing.Size(181, 23)
    Me.lbStep.TabIndex = 258
    Me.lbStep.Text = "Step 1 of 6"
    Me.lbStep.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.lbStep.Visible = false
    '
    'cmdNext
    '
    Me.cmdNext.BackColor = System.Drawing.Color.Transparent
    Me.cmdNext.Cursor = System.Windows.Forms.Cursors.Default
    Me.cmdNext.Font = New System.Drawing.Font("Segoe UI", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
    Me.cmdNext.ForeColor = System.Drawing.Color.Black
    Me.cmdNext.Location = New System.Drawing.Point(328, 378)
    Me.cmdNext.Name = "cmdNext"
    Me.cmdNext.Size = New System.Drawing.Size(164, 44)
    Me.cmdNext.TabIndex = 257
    Me.cmdNext.Text = "OK"
    Me.cmdNext.UseVisualStyleBackColor = false
    Me.cmdNext.Visible = false
    '
    'pnlInfo
    '
    Me.pnlInfo.BackColor = System.Drawing.Color.AliceBlue
    Me.pnlInfo.Controls.Add(Me.lbInfo6)
    Me.pnlInfo.Controls.Add(Me.lbInfo5)
    Me.pnlInfo.Controls.Add(Me.lbInfo4)
    Me.pnlInfo.Controls.Add(Me.lbInfo3)
    Me.pnlInfo.Controls.Add(Me.lbInfo2)
    Me.pnlInfo.Controls.Add(Me.lbInfo1)
    Me.pnlInfo.Controls.Add(Me.picInfo)
    Me.pnlInfo.Dock = System.Windows.Forms.DockStyle.Bottom
    Me.pnlInfo.Location = New System.Drawing.Point(0, 439)
    Me.pnlInfo.Margin = New System.Windows.Forms.Padding(4)
    Me.pnlInfo.Name = "pnlInfo"
    Me.pnlInfo.Padding = New System.Windows.Forms.Padding(1)
    Me.pnlInfo.Size = New System.Drawing.Size(566, 185)
    Me.pnlInfo.TabIndex = 260
    Me.pnlInfo.Visible = false
    '
    'lbInfo6
    '
    Me.lbInfo6.BackColor = System.Drawing.Color.Transparent
    Me.lbInfo6.Font = New System.Drawing.Font("Segoe UI", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
    Me.lbInfo6.ForeColor = System.Drawing.Color.Navy
    Me.lbInfo6.Location = New System.Drawing.Point(102, 144)
    Me.lbInfo6.Margin = New System.Windows.Forms.Padding(0)
    Me.lbInfo6.Name = "lbInfo6"
    Me.lbInfo6.Size = New System.Drawing.Size(463, 22)
    Me.lbInfo6.TabIndex = 94
    Me.lbInfo6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'lbInfo5
    '
    Me.lbInfo5.BackColor = System.Drawing.Color.Transparent
    Me.lbInfo5.Font = New System.Drawing.Font("Segoe UI", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
    Me.lbInfo5.ForeColor = System.Drawing.Color.Navy
    Me.lbInfo5.Location = New System.Drawing.Point(102, 120)
    Me.lbInfo5.Margin = New System.Windows.Forms.Padding(0)
    Me.lbInfo5.Name = "lbInfo5"
    Me.lbInfo5.Size = New System.Drawing.Size(463, 22)
    Me.lbInfo5.TabIndex = 93
    Me.lbInfo5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'lbInfo4
    '
    Me.lbInfo4.BackColor = System.Drawing.Color.Transparent
    Me.lbInfo4.Font = New System.Drawing.Font("Segoe UI", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
    Me.lbInfo4.ForeColor = System.Drawing.Color.Navy
    Me.lbInfo4.Location = New System.Drawing.Point(102, 96)
    Me.lbInfo4.Margin = New System.Windows.Forms.Padding(0)
    Me.lbInfo4.Name = "lbInfo4"
    Me.lbInfo4.Size = New System.Drawing.Size(463, 22)
    Me.lbInfo4.TabIndex = 92
    Me.lbInfo4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'lbInfo3
    '
    Me.lbInfo3.BackColor = System.Drawing.Color.Transparent
    Me.lbInfo3.Font = New System.Drawing.Font("Segoe UI", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
    Me.lbInfo3.ForeColor = System.Drawing.Color.Navy
    Me.lbInfo3.Location = New System.Drawing.Point(102, 72)
    Me.lbInfo3.Margin = New System.Windows.Forms.Padding(0)
    Me.lbInfo3.Name = "lbInfo3"
    Me.lbInfo3.Size = New System.Drawing.Size(463, 22)
    Me.lbInfo3.TabIndex = 91
    Me.lbInfo3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'lbInfo2
    '
    Me.lbInfo2.BackColor = System.Drawing.Color.Transparent
    Me.lbInfo2.Font = New System.Drawing.Font("Segoe UI", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
    Me.lbInfo2.ForeColor = System.Drawing.Color.Navy
    Me.lbInfo2.Location = New System.Drawing.Point(102, 48)
    Me.lbInfo2.Margin = New System.Windows.Forms.Padding(0)
    Me.lbInfo2.Name = "lbInfo2"
    Me.lbInfo2.Size = New System.Drawing.Size(463, 22)
    Me.lbInfo2.TabIndex = 90
    Me.lbInfo2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'lbInfo1
    '
    Me.lbInfo1.BackColor = System.Drawing.Color.Transparent
    Me.lbInfo1.Font = New System.Drawing.Font("Segoe UI", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
    Me.lbInfo1.ForeColor = System.Drawing.Color.Navy
    Me.lbInfo1.Location = New System.Drawing.Point(102, 24)
    Me.lbInfo1.Margin = New System.Windows.Forms.Padding(0)
    Me.lbInfo1.Name = "lbInfo1"
    Me.lbInfo1.Size = New System.Drawing.Size(463, 22)
    Me.lbInfo1.TabIndex = 89
    Me.lbInfo1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'picInfo
    '
    Me.picInfo.BackColor = System.Drawing.Color.Transparent
    Me.picInfo.Image = CType(resources.GetObject("picInfo.Image"),System.Drawing.Image)
    Me.picInfo.Location = New System.Drawing.Point(31, 71)
    Me.picInfo.Name = "picInfo"
    Me.picInfo.Size = New System.Drawing.Size(44, 43)
    Me.picInfo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
    Me.picInfo.TabIndex = 88
    Me.picInfo.TabStop = false
    '
    'S8_SETT
    '
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
    Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(197,Byte),Integer), CType(CType(203,Byte),Integer), CType(CType(210,Byte),Integer))
    Me.ClientSize = New System.Drawing.Size(566, 624)
    Me.ControlBox = false
    Me.Controls.Add(Me.pnlDriver)
    Me.Controls.Add(Me.pnlTorrirel)
    Me.Controls.Add(Me.pnlSetup2)
    Me.Controls.Add(Me.pnlCAN)
    Me.Controls.Add(Me.pnlSetup1)
    Me.Controls.Add(Me.pnlProgram)
    Me.Controls.Add(Me.pnlInfo)
    Me.Controls.Add(Me.cmdOK)
    Me.Controls.Add(Me.cmdBack)
    Me.Controls.Add(Me.lbStep)
    Me.Controls.Add(Me.cmdNext)
    Me.Controls.Add(Me.cmdProgr)
    Me.Controls.Add(Me.cmdCAN)
    Me.Controls.Add(Me.cmdDriver)
    Me.Controls.Add(Me.cmdTorrirel)
    Me.Controls.Add(Me.cmdSetup2)
    Me.Controls.Add(Me.cmdSetup1)
    Me.Controls.Add(Me.pnlMe)
    Me.Font = New System.Drawing.Font("Segoe UI", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
    Me.ForeColor = System.Drawing.Color.Black
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
    Me.Icon = CType(resources.GetObject("$this.Icon"),System.Drawing.Icon)
    Me.KeyPreview = true
    Me.MaximizeBox = false
    Me.MinimizeBox = false
    Me.Name = "S8_SETT"
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
    Me.pnlMe.ResumeLayout(false)
    Me.pnlMe.PerformLayout
    Me.pnlCAN.ResumeLayout(false)
    Me.pnlCAN0.ResumeLayout(false)
    Me.pnlCAN1.ResumeLayout(false)
    Me.pnlCAN1.PerformLayout
    CType(Me.picCAN,System.ComponentModel.ISupportInitialize).EndInit
    Me.pnlDriver.ResumeLayout(false)
    Me.pnlDriver0.ResumeLayout(false)
    Me.pnlDriver1.ResumeLayout(false)
    Me.pnlDriver1.PerformLayout
    CType(Me.pic_Peak,System.ComponentModel.ISupportInitialize).EndInit
    Me.pnlPeak.ResumeLayout(false)
    Me.pnlPeak1.ResumeLayout(false)
    Me.pnlPeak1.PerformLayout
    CType(Me.picPeak,System.ComponentModel.ISupportInitialize).EndInit
    Me.pnlProgram.ResumeLayout(false)
    Me.pnlSettings.ResumeLayout(false)
    Me.pnlSettings1.ResumeLayout(false)
    Me.pnlSetup2.ResumeLayout(false)
    Me.pnlRegistration.ResumeLayout(false)
    Me.pnlRegistration1.ResumeLayout(false)
    Me.pnlRegistration1.PerformLayout
    CType(Me.picRcode,System.ComponentModel.ISupportInitialize).EndInit
    Me.pnlTorrirel.ResumeLayout(false)
    Me.pnlTorrirel0.ResumeLayout(false)
    Me.pnlTorrirel1.ResumeLayout(false)
    Me.pnlTorrirel1.PerformLayout
    CType(Me.pic_Torrirel,System.ComponentModel.ISupportInitialize).EndInit
    Me.pnlSetup1.ResumeLayout(false)
    Me.pnlLanguage.ResumeLayout(false)
    Me.pnlLanguage1.ResumeLayout(false)
    Me.pnlLanguage1.PerformLayout
    CType(Me.pic_German,System.ComponentModel.ISupportInitialize).EndInit
    CType(Me.pic_English,System.ComponentModel.ISupportInitialize).EndInit
    Me.pnlInfo.ResumeLayout(false)
    Me.pnlInfo.PerformLayout
    CType(Me.picInfo,System.ComponentModel.ISupportInitialize).EndInit
    Me.ResumeLayout(false)

End Sub
    Friend WithEvents pnlMe As System.Windows.Forms.Panel
    Public WithEvents cmdExit As System.Windows.Forms.Button
    Public WithEvents cmdHelp As System.Windows.Forms.Button
    Friend WithEvents lbMe As System.Windows.Forms.Label
    Friend WithEvents cmdProgr As System.Windows.Forms.Button
    Friend WithEvents cmdCAN As System.Windows.Forms.Button
    Friend WithEvents cmdDriver As System.Windows.Forms.Button
    Friend WithEvents cmdTorrirel As System.Windows.Forms.Button
    Friend WithEvents cmdSetup2 As System.Windows.Forms.Button
    Friend WithEvents cmdSetup1 As System.Windows.Forms.Button
    Friend WithEvents pnlCAN As System.Windows.Forms.Panel
    Friend WithEvents pnlCAN0 As System.Windows.Forms.Panel
    Friend WithEvents pnlCAN1 As System.Windows.Forms.Panel
    Public WithEvents lbCAN As System.Windows.Forms.Label
    Public WithEvents cmdID As System.Windows.Forms.Button
    Public WithEvents cboDevice As System.Windows.Forms.ComboBox
    Friend WithEvents picCAN As System.Windows.Forms.PictureBox
    Friend WithEvents lbDevice As System.Windows.Forms.Label
    Friend WithEvents lbWait0 As System.Windows.Forms.Label
    Friend WithEvents pnlDriver As System.Windows.Forms.Panel
    Friend WithEvents pnlDriver0 As System.Windows.Forms.Panel
    Friend WithEvents pnlDriver1 As System.Windows.Forms.Panel
    Public WithEvents cmdPeakCancel As System.Windows.Forms.Button
    Public WithEvents cmdPeakInstall As System.Windows.Forms.Button
    Public WithEvents lbC_3 As System.Windows.Forms.Label
    Public WithEvents lbC_2 As System.Windows.Forms.Label
    Public WithEvents lbC_1 As System.Windows.Forms.Label
    Friend WithEvents pic_Peak As System.Windows.Forms.PictureBox
    Friend WithEvents lbHeadDriver As System.Windows.Forms.Label
    Friend WithEvents pnlPeak As System.Windows.Forms.Panel
    Friend WithEvents pnlPeak1 As System.Windows.Forms.Panel
    Public WithEvents lbPeak As System.Windows.Forms.Label
    Friend WithEvents picPeak As System.Windows.Forms.PictureBox
    Friend WithEvents lbHeadPeak As System.Windows.Forms.Label
    Friend WithEvents pnlProgram As System.Windows.Forms.Panel
    Friend WithEvents pnlSettings As System.Windows.Forms.Panel
    Friend WithEvents pnlSettings1 As System.Windows.Forms.Panel
    Public WithEvents cmdDefaultSettings As System.Windows.Forms.Button
    Friend WithEvents lbHeadSett As System.Windows.Forms.Label
    Friend WithEvents chk_advsetting As System.Windows.Forms.CheckBox
    Friend WithEvents chk_autologin As System.Windows.Forms.CheckBox
    Friend WithEvents pnlSetup2 As System.Windows.Forms.Panel
    Friend WithEvents pnlRegistration As System.Windows.Forms.Panel
    Friend WithEvents pnlRegistration1 As System.Windows.Forms.Panel
    Friend WithEvents picRcode As System.Windows.Forms.PictureBox
    Friend WithEvents lb1 As System.Windows.Forms.Label
    Public WithEvents lb2 As System.Windows.Forms.Label
    Public WithEvents txtPlant As System.Windows.Forms.TextBox
    Friend WithEvents lb0 As System.Windows.Forms.Label
    Public WithEvents txtSite As System.Windows.Forms.TextBox
    Public WithEvents txtEmail As System.Windows.Forms.TextBox
    Friend WithEvents lbHeadReg1 As System.Windows.Forms.Label
    Friend WithEvents pnlTorrirel As System.Windows.Forms.Panel
    Friend WithEvents pnlTorrirel0 As System.Windows.Forms.Panel
    Friend WithEvents pnlTorrirel1 As System.Windows.Forms.Panel
    Friend WithEvents lbEquipment As System.Windows.Forms.Label
    Friend WithEvents pnlSetup1 As System.Windows.Forms.Panel
    Friend WithEvents pnlLanguage As System.Windows.Forms.Panel
    Friend WithEvents pnlLanguage1 As System.Windows.Forms.Panel
    Public WithEvents lbLanguage As System.Windows.Forms.Label
    Friend WithEvents opt_English As System.Windows.Forms.RadioButton
    Friend WithEvents opt_German As System.Windows.Forms.RadioButton
    Friend WithEvents pic_German As System.Windows.Forms.PictureBox
    Friend WithEvents pic_English As System.Windows.Forms.PictureBox
    Friend WithEvents lbHeadLang As System.Windows.Forms.Label
    Public WithEvents cmdOK As System.Windows.Forms.Button
    Public WithEvents cmdBack As System.Windows.Forms.Button
    Friend WithEvents lbStep As System.Windows.Forms.Label
    Public WithEvents cmdNext As System.Windows.Forms.Button
    Friend WithEvents pnlInfo As System.Windows.Forms.Panel
    Friend WithEvents lbInfo6 As System.Windows.Forms.Label
    Friend WithEvents lbInfo5 As System.Windows.Forms.Label
    Friend WithEvents lbInfo4 As System.Windows.Forms.Label
    Friend WithEvents lbInfo3 As System.Windows.Forms.Label
    Friend WithEvents lbInfo2 As System.Windows.Forms.Label
    Friend WithEvents lbInfo1 As System.Windows.Forms.Label
    Friend WithEvents picInfo As System.Windows.Forms.PictureBox
    Public WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Private WithEvents tmrDisplay As System.Windows.Forms.Timer
    Friend WithEvents ImageList_Exit As System.Windows.Forms.ImageList
    Friend WithEvents pic_Torrirel As System.Windows.Forms.PictureBox
    Public WithEvents lbI_3 As System.Windows.Forms.Label
    Public WithEvents lbI_1 As System.Windows.Forms.Label
    Friend WithEvents opt_Simulated As System.Windows.Forms.RadioButton
    Friend WithEvents opt_Torrirel3 As System.Windows.Forms.RadioButton
    Public WithEvents lbn As System.Windows.Forms.Label
    Public WithEvents txtName As System.Windows.Forms.TextBox
    Public WithEvents lbWin As System.Windows.Forms.Label
    Friend WithEvents OS32 As System.Windows.Forms.RadioButton
    Friend WithEvents OS64 As System.Windows.Forms.RadioButton
    Friend WithEvents lbOS As System.Windows.Forms.Label
End Class
