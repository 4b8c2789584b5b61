<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class S8_MAIN
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(Disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(S8_MAIN))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdOpen = New System.Windows.Forms.Button
        Me.cmd_B = New System.Windows.Forms.Button
        Me.cmd_D = New System.Windows.Forms.Button
        Me.cmd_C = New System.Windows.Forms.Button
        Me.cmd_Z = New System.Windows.Forms.Button
        Me.lbRelease = New System.Windows.Forms.Label
        Me.lbInterface = New System.Windows.Forms.Label
        Me.cmd_A = New System.Windows.Forms.Button
        Me.cmdCopy = New System.Windows.Forms.Button
        Me.Timer_Main = New System.Windows.Forms.Timer(Me.components)
        Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog
        Me.ImageList_tab = New System.Windows.Forms.ImageList(Me.components)
        Me.SaveFileDialog = New System.Windows.Forms.SaveFileDialog
        Me.FolderBrowserDialog = New System.Windows.Forms.FolderBrowserDialog
        Me.MainMenu1 = New System.Windows.Forms.MenuStrip
        Me.MnuTools = New System.Windows.Forms.ToolStripMenuItem
        Me.MnuInstallation = New System.Windows.Forms.ToolStripMenuItem
        Me.MnuSep10 = New System.Windows.Forms.ToolStripSeparator
        Me.MnuAdjust = New System.Windows.Forms.ToolStripMenuItem
        Me.MnuSep11 = New System.Windows.Forms.ToolStripSeparator
        Me.MnuConvert = New System.Windows.Forms.ToolStripMenuItem
        Me.MnuCAN = New System.Windows.Forms.ToolStripMenuItem
        Me.MnuHelp = New System.Windows.Forms.ToolStripMenuItem
        Me.MnuHelp_Manual_E = New System.Windows.Forms.ToolStripMenuItem
        Me.MnuHelp_Service_E = New System.Windows.Forms.ToolStripMenuItem
        Me.MnuSep8 = New System.Windows.Forms.ToolStripSeparator
        Me.MnuHelp_Manual_D = New System.Windows.Forms.ToolStripMenuItem
        Me.MnuHelp_Service_D = New System.Windows.Forms.ToolStripMenuItem
        Me.MnuSep9 = New System.Windows.Forms.ToolStripSeparator
        Me.MnuUpdate = New System.Windows.Forms.ToolStripMenuItem
        Me.MnuInfo = New System.Windows.Forms.ToolStripMenuItem
        Me.ImageList_Exit = New System.Windows.Forms.ImageList(Me.components)
        Me.imlGridL = New System.Windows.Forms.ImageList(Me.components)
        Me.imlGrid = New System.Windows.Forms.ImageList(Me.components)
        Me.pnlSpace = New System.Windows.Forms.Panel
        Me.Label2 = New System.Windows.Forms.Label
        Me.lbRecTime = New System.Windows.Forms.Label
        Me.rep_graph_font = New System.Windows.Forms.Label
        Me.lbRecorder = New System.Windows.Forms.Label
        Me.lbFilename = New System.Windows.Forms.Label
        Me.lbRef = New System.Windows.Forms.Label
        Me.lbCtrl = New System.Windows.Forms.Label
        Me.lbApp = New System.Windows.Forms.Label
        Me.myPrintDialog = New System.Windows.Forms.PrintDialog
        Me.pnl_A = New System.Windows.Forms.Panel
        Me.pnl_Ai = New System.Windows.Forms.Panel
        Me.lb_prod_A = New System.Windows.Forms.Label
        Me.lb_des_A = New System.Windows.Forms.Label
        Me.lbRec_A = New System.Windows.Forms.Label
        Me.Rstat_A = New System.Windows.Forms.Label
        Me.filename_A = New System.Windows.Forms.Label
        Me.lbCtrl_A = New System.Windows.Forms.Label
        Me.Cstat_A = New System.Windows.Forms.Label
        Me.lbRef_A = New System.Windows.Forms.Label
        Me.pnl_B = New System.Windows.Forms.Panel
        Me.pnl_Bi = New System.Windows.Forms.Panel
        Me.lb_prod_B = New System.Windows.Forms.Label
        Me.lb_des_B = New System.Windows.Forms.Label
        Me.lbRec_B = New System.Windows.Forms.Label
        Me.Rstat_B = New System.Windows.Forms.Label
        Me.filename_B = New System.Windows.Forms.Label
        Me.lbCtrl_B = New System.Windows.Forms.Label
        Me.lbRef_B = New System.Windows.Forms.Label
        Me.Cstat_B = New System.Windows.Forms.Label
        Me.pnl_C = New System.Windows.Forms.Panel
        Me.pnl_Ci = New System.Windows.Forms.Panel
        Me.lb_prod_C = New System.Windows.Forms.Label
        Me.lb_des_C = New System.Windows.Forms.Label
        Me.lbRec_C = New System.Windows.Forms.Label
        Me.Rstat_C = New System.Windows.Forms.Label
        Me.filename_C = New System.Windows.Forms.Label
        Me.lbCtrl_C = New System.Windows.Forms.Label
        Me.lbRef_C = New System.Windows.Forms.Label
        Me.Cstat_C = New System.Windows.Forms.Label
        Me.pnl_D = New System.Windows.Forms.Panel
        Me.pnl_Di = New System.Windows.Forms.Panel
        Me.lb_prod_D = New System.Windows.Forms.Label
        Me.lb_des_D = New System.Windows.Forms.Label
        Me.lbRec_D = New System.Windows.Forms.Label
        Me.Rstat_D = New System.Windows.Forms.Label
        Me.filename_D = New System.Windows.Forms.Label
        Me.lbCtrl_D = New System.Windows.Forms.Label
        Me.lbRef_D = New System.Windows.Forms.Label
        Me.Cstat_D = New System.Windows.Forms.Label
        Me.pnl_Z = New System.Windows.Forms.Panel
        Me.pnl_Zi = New System.Windows.Forms.Panel
        Me.lb_prod_Z = New System.Windows.Forms.Label
        Me.lb_des_Z = New System.Windows.Forms.Label
        Me.lbRec_Z = New System.Windows.Forms.Label
        Me.filename_Z = New System.Windows.Forms.Label
        Me.lbLoaded = New System.Windows.Forms.Label
        Me.lbParam = New System.Windows.Forms.Label
        Me.MainMenu1.SuspendLayout()
        Me.pnlSpace.SuspendLayout()
        Me.pnl_A.SuspendLayout()
        Me.pnl_Ai.SuspendLayout()
        Me.pnl_B.SuspendLayout()
        Me.pnl_Bi.SuspendLayout()
        Me.pnl_C.SuspendLayout()
        Me.pnl_Ci.SuspendLayout()
        Me.pnl_D.SuspendLayout()
        Me.pnl_Di.SuspendLayout()
        Me.pnl_Z.SuspendLayout()
        Me.pnl_Zi.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdOpen
        '
        Me.cmdOpen.BackColor = System.Drawing.Color.WhiteSmoke
        Me.cmdOpen.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdOpen.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.cmdOpen.FlatAppearance.CheckedBackColor = System.Drawing.Color.Transparent
        Me.cmdOpen.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdOpen.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdOpen.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdOpen.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOpen.Image = CType(resources.GetObject("cmdOpen.Image"), System.Drawing.Image)
        Me.cmdOpen.Location = New System.Drawing.Point(976, 0)
        Me.cmdOpen.Name = "cmdOpen"
        Me.cmdOpen.Size = New System.Drawing.Size(80, 40)
        Me.cmdOpen.TabIndex = 142
        Me.cmdOpen.TabStop = False
        Me.cmdOpen.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.cmdOpen, " open a Torrirel-file  ")
        Me.cmdOpen.UseVisualStyleBackColor = False
        '
        'cmd_B
        '
        Me.cmd_B.BackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.cmd_B.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmd_B.Dock = System.Windows.Forms.DockStyle.Right
        Me.cmd_B.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(120, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.cmd_B.FlatAppearance.CheckedBackColor = System.Drawing.Color.Transparent
        Me.cmd_B.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmd_B.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmd_B.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd_B.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_B.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(120, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.cmd_B.Location = New System.Drawing.Point(1063, 0)
        Me.cmd_B.Margin = New System.Windows.Forms.Padding(4, 8, 8, 8)
        Me.cmd_B.Name = "cmd_B"
        Me.cmd_B.Size = New System.Drawing.Size(65, 40)
        Me.cmd_B.TabIndex = 3
        Me.cmd_B.TabStop = False
        Me.cmd_B.Text = "B"
        Me.ToolTip1.SetToolTip(Me.cmd_B, " show worksheet / graph ")
        Me.cmd_B.UseVisualStyleBackColor = False
        '
        'cmd_D
        '
        Me.cmd_D.BackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.cmd_D.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmd_D.Dock = System.Windows.Forms.DockStyle.Right
        Me.cmd_D.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(120, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.cmd_D.FlatAppearance.CheckedBackColor = System.Drawing.Color.Transparent
        Me.cmd_D.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmd_D.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmd_D.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd_D.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_D.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(120, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.cmd_D.Location = New System.Drawing.Point(1063, 0)
        Me.cmd_D.Margin = New System.Windows.Forms.Padding(4, 8, 8, 8)
        Me.cmd_D.Name = "cmd_D"
        Me.cmd_D.Size = New System.Drawing.Size(65, 40)
        Me.cmd_D.TabIndex = 5
        Me.cmd_D.TabStop = False
        Me.cmd_D.Text = "D"
        Me.ToolTip1.SetToolTip(Me.cmd_D, " show worksheet / graph ")
        Me.cmd_D.UseVisualStyleBackColor = False
        '
        'cmd_C
        '
        Me.cmd_C.BackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.cmd_C.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmd_C.Dock = System.Windows.Forms.DockStyle.Right
        Me.cmd_C.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(120, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.cmd_C.FlatAppearance.CheckedBackColor = System.Drawing.Color.Transparent
        Me.cmd_C.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmd_C.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmd_C.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd_C.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_C.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(120, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.cmd_C.Location = New System.Drawing.Point(1063, 0)
        Me.cmd_C.Margin = New System.Windows.Forms.Padding(4, 8, 8, 8)
        Me.cmd_C.Name = "cmd_C"
        Me.cmd_C.Size = New System.Drawing.Size(65, 40)
        Me.cmd_C.TabIndex = 4
        Me.cmd_C.TabStop = False
        Me.cmd_C.Text = "C"
        Me.ToolTip1.SetToolTip(Me.cmd_C, " show worksheet / graph ")
        Me.cmd_C.UseVisualStyleBackColor = False
        '
        'cmd_Z
        '
        Me.cmd_Z.BackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.cmd_Z.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmd_Z.Dock = System.Windows.Forms.DockStyle.Right
        Me.cmd_Z.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(120, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.cmd_Z.FlatAppearance.CheckedBackColor = System.Drawing.Color.Transparent
        Me.cmd_Z.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmd_Z.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmd_Z.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd_Z.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Z.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(120, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.cmd_Z.Location = New System.Drawing.Point(1063, 0)
        Me.cmd_Z.Margin = New System.Windows.Forms.Padding(4, 8, 8, 8)
        Me.cmd_Z.Name = "cmd_Z"
        Me.cmd_Z.Size = New System.Drawing.Size(65, 40)
        Me.cmd_Z.TabIndex = 15
        Me.cmd_Z.TabStop = False
        Me.cmd_Z.Text = "Z"
        Me.ToolTip1.SetToolTip(Me.cmd_Z, " show worksheet / graph ")
        Me.cmd_Z.UseVisualStyleBackColor = False
        '
        'lbRelease
        '
        Me.lbRelease.BackColor = System.Drawing.Color.Transparent
        Me.lbRelease.Location = New System.Drawing.Point(991, 380)
        Me.lbRelease.Name = "lbRelease"
        Me.lbRelease.Size = New System.Drawing.Size(141, 20)
        Me.lbRelease.TabIndex = 209
        Me.lbRelease.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lbRelease, " release ")
        '
        'lbInterface
        '
        Me.lbInterface.BackColor = System.Drawing.Color.Transparent
        Me.lbInterface.Location = New System.Drawing.Point(14, 380)
        Me.lbInterface.Name = "lbInterface"
        Me.lbInterface.Size = New System.Drawing.Size(198, 20)
        Me.lbInterface.TabIndex = 208
        Me.lbInterface.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.lbInterface, "Torrirel (CAN-ID)")
        '
        'cmd_A
        '
        Me.cmd_A.BackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.cmd_A.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmd_A.Dock = System.Windows.Forms.DockStyle.Right
        Me.cmd_A.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(120, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.cmd_A.FlatAppearance.CheckedBackColor = System.Drawing.Color.Transparent
        Me.cmd_A.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmd_A.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmd_A.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd_A.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_A.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(120, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.cmd_A.Location = New System.Drawing.Point(1063, 0)
        Me.cmd_A.Margin = New System.Windows.Forms.Padding(4, 8, 8, 8)
        Me.cmd_A.Name = "cmd_A"
        Me.cmd_A.Size = New System.Drawing.Size(65, 40)
        Me.cmd_A.TabIndex = 2
        Me.cmd_A.TabStop = False
        Me.cmd_A.Text = "A"
        Me.ToolTip1.SetToolTip(Me.cmd_A, " show worksheet / graph ")
        Me.cmd_A.UseVisualStyleBackColor = False
        '
        'cmdCopy
        '
        Me.cmdCopy.BackColor = System.Drawing.Color.WhiteSmoke
        Me.cmdCopy.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCopy.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.cmdCopy.FlatAppearance.CheckedBackColor = System.Drawing.Color.Transparent
        Me.cmdCopy.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdCopy.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdCopy.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdCopy.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCopy.Image = CType(resources.GetObject("cmdCopy.Image"), System.Drawing.Image)
        Me.cmdCopy.Location = New System.Drawing.Point(890, 0)
        Me.cmdCopy.Name = "cmdCopy"
        Me.cmdCopy.Size = New System.Drawing.Size(80, 40)
        Me.cmdCopy.TabIndex = 147
        Me.cmdCopy.TabStop = False
        Me.cmdCopy.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.cmdCopy, " copy Torrirel-file(s)  ")
        Me.cmdCopy.UseVisualStyleBackColor = False
        '
        'Timer_Main
        '
        Me.Timer_Main.Interval = 10
        '
        'ImageList_tab
        '
        Me.ImageList_tab.ImageStream = CType(resources.GetObject("ImageList_tab.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList_tab.TransparentColor = System.Drawing.Color.Fuchsia
        Me.ImageList_tab.Images.SetKeyName(0, "Information.bmp")
        '
        'MainMenu1
        '
        Me.MainMenu1.AutoSize = False
        Me.MainMenu1.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MnuTools, Me.MnuCAN, Me.MnuHelp})
        Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu1.Name = "MainMenu1"
        Me.MainMenu1.Padding = New System.Windows.Forms.Padding(7, 2, 0, 2)
        Me.MainMenu1.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.MainMenu1.Size = New System.Drawing.Size(1162, 46)
        Me.MainMenu1.TabIndex = 0
        '
        'MnuTools
        '
        Me.MnuTools.AutoSize = False
        Me.MnuTools.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MnuInstallation, Me.MnuSep10, Me.MnuAdjust, Me.MnuSep11, Me.MnuConvert})
        Me.MnuTools.Name = "MnuTools"
        Me.MnuTools.Size = New System.Drawing.Size(94, 36)
        Me.MnuTools.Text = "Tools"
        '
        'MnuInstallation
        '
        Me.MnuInstallation.AutoSize = False
        Me.MnuInstallation.Name = "MnuInstallation"
        Me.MnuInstallation.Size = New System.Drawing.Size(250, 30)
        Me.MnuInstallation.Text = "System:  Installation"
        '
        'MnuSep10
        '
        Me.MnuSep10.Name = "MnuSep10"
        Me.MnuSep10.Size = New System.Drawing.Size(176, 6)
        '
        'MnuAdjust
        '
        Me.MnuAdjust.AutoSize = False
        Me.MnuAdjust.Name = "MnuAdjust"
        Me.MnuAdjust.Size = New System.Drawing.Size(250, 30)
        Me.MnuAdjust.Text = "Torrirel:  Calibration"
        '
        'MnuSep11
        '
        Me.MnuSep11.Name = "MnuSep11"
        Me.MnuSep11.Size = New System.Drawing.Size(176, 6)
        '
        'MnuConvert
        '
        Me.MnuConvert.AutoSize = False
        Me.MnuConvert.Name = "MnuConvert"
        Me.MnuConvert.Size = New System.Drawing.Size(250, 30)
        Me.MnuConvert.Text = "Convert units"
        '
        'MnuCAN
        '
        Me.MnuCAN.AutoSize = False
        Me.MnuCAN.Name = "MnuCAN"
        Me.MnuCAN.Size = New System.Drawing.Size(94, 36)
        Me.MnuCAN.Text = "CAN"
        '
        'MnuHelp
        '
        Me.MnuHelp.AutoSize = False
        Me.MnuHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MnuHelp_Manual_E, Me.MnuHelp_Service_E, Me.MnuSep8, Me.MnuHelp_Manual_D, Me.MnuHelp_Service_D, Me.MnuSep9, Me.MnuUpdate, Me.MnuInfo})
        Me.MnuHelp.Name = "MnuHelp"
        Me.MnuHelp.Size = New System.Drawing.Size(80, 36)
        Me.MnuHelp.Text = "Help"
        '
        'MnuHelp_Manual_E
        '
        Me.MnuHelp_Manual_E.AutoSize = False
        Me.MnuHelp_Manual_E.Name = "MnuHelp_Manual_E"
        Me.MnuHelp_Manual_E.Size = New System.Drawing.Size(250, 30)
        Me.MnuHelp_Manual_E.Text = "E:  Manual"
        '
        'MnuHelp_Service_E
        '
        Me.MnuHelp_Service_E.AutoSize = False
        Me.MnuHelp_Service_E.Name = "MnuHelp_Service_E"
        Me.MnuHelp_Service_E.Size = New System.Drawing.Size(250, 30)
        Me.MnuHelp_Service_E.Text = "E:  Service"
        '
        'MnuSep8
        '
        Me.MnuSep8.Name = "MnuSep8"
        Me.MnuSep8.Size = New System.Drawing.Size(144, 6)
        '
        'MnuHelp_Manual_D
        '
        Me.MnuHelp_Manual_D.AutoSize = False
        Me.MnuHelp_Manual_D.Name = "MnuHelp_Manual_D"
        Me.MnuHelp_Manual_D.Size = New System.Drawing.Size(250, 30)
        Me.MnuHelp_Manual_D.Text = "D:  Handbuch"
        '
        'MnuHelp_Service_D
        '
        Me.MnuHelp_Service_D.AutoSize = False
        Me.MnuHelp_Service_D.Name = "MnuHelp_Service_D"
        Me.MnuHelp_Service_D.Size = New System.Drawing.Size(250, 30)
        Me.MnuHelp_Service_D.Text = "D:  Service"
        '
        'MnuSep9
        '
        Me.MnuSep9.Name = "MnuSep9"
        Me.MnuSep9.Size = New System.Drawing.Size(144, 6)
        '
        'MnuUpdate
        '
        Me.MnuUpdate.AutoSize = False
        Me.MnuUpdate.Name = "MnuUpdate"
        Me.MnuUpdate.Size = New System.Drawing.Size(250, 30)
        Me.MnuUpdate.Text = "Update"
        '
        'MnuInfo
        '
        Me.MnuInfo.AutoSize = False
        Me.MnuInfo.Name = "MnuInfo"
        Me.MnuInfo.Size = New System.Drawing.Size(250, 30)
        Me.MnuInfo.Text = "Info"
        '
        'ImageList_Exit
        '
        Me.ImageList_Exit.ImageStream = CType(resources.GetObject("ImageList_Exit.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList_Exit.TransparentColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ImageList_Exit.Images.SetKeyName(0, "W10_Exit_0.png")
        Me.ImageList_Exit.Images.SetKeyName(1, "W10_Exit_1.png")
        '
        'imlGridL
        '
        Me.imlGridL.ImageStream = CType(resources.GetObject("imlGridL.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imlGridL.TransparentColor = System.Drawing.Color.Silver
        Me.imlGridL.Images.SetKeyName(0, "iBuNoL")
        Me.imlGridL.Images.SetKeyName(1, "iBuYesL")
        '
        'imlGrid
        '
        Me.imlGrid.ImageStream = CType(resources.GetObject("imlGrid.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imlGrid.TransparentColor = System.Drawing.Color.Silver
        Me.imlGrid.Images.SetKeyName(0, "iOK")
        Me.imlGrid.Images.SetKeyName(1, "iFail")
        Me.imlGrid.Images.SetKeyName(2, "iBuNo")
        Me.imlGrid.Images.SetKeyName(3, "iBuYes")
        Me.imlGrid.Images.SetKeyName(4, "iManual")
        Me.imlGrid.Images.SetKeyName(5, "iRemote")
        Me.imlGrid.Images.SetKeyName(6, "iEmpty")
        Me.imlGrid.Images.SetKeyName(7, "iPaste")
        Me.imlGrid.Images.SetKeyName(8, "iView")
        Me.imlGrid.Images.SetKeyName(9, "iRight")
        Me.imlGrid.Images.SetKeyName(10, "iLeft")
        '
        'pnlSpace
        '
        Me.pnlSpace.BackColor = System.Drawing.Color.Transparent
        Me.pnlSpace.Controls.Add(Me.Label2)
        Me.pnlSpace.Controls.Add(Me.lbRecTime)
        Me.pnlSpace.Controls.Add(Me.rep_graph_font)
        Me.pnlSpace.Controls.Add(Me.lbRecorder)
        Me.pnlSpace.Controls.Add(Me.lbFilename)
        Me.pnlSpace.Controls.Add(Me.lbRef)
        Me.pnlSpace.Controls.Add(Me.lbCtrl)
        Me.pnlSpace.Controls.Add(Me.lbApp)
        Me.pnlSpace.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlSpace.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.pnlSpace.Location = New System.Drawing.Point(0, 46)
        Me.pnlSpace.Name = "pnlSpace"
        Me.pnlSpace.Size = New System.Drawing.Size(1162, 46)
        Me.pnlSpace.TabIndex = 153
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(239, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(196, 23)
        Me.Label2.TabIndex = 155
        Me.Label2.Text = "product"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbRecTime
        '
        Me.lbRecTime.Location = New System.Drawing.Point(647, 16)
        Me.lbRecTime.Name = "lbRecTime"
        Me.lbRecTime.Size = New System.Drawing.Size(110, 23)
        Me.lbRecTime.TabIndex = 154
        Me.lbRecTime.Text = "d. hh: mm: ss"
        Me.lbRecTime.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'rep_graph_font
        '
        Me.rep_graph_font.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rep_graph_font.Location = New System.Drawing.Point(1303, 15)
        Me.rep_graph_font.Name = "rep_graph_font"
        Me.rep_graph_font.Size = New System.Drawing.Size(41, 30)
        Me.rep_graph_font.TabIndex = 153
        Me.rep_graph_font.Text = "Font"
        Me.rep_graph_font.Visible = False
        '
        'lbRecorder
        '
        Me.lbRecorder.Location = New System.Drawing.Point(763, 16)
        Me.lbRecorder.Name = "lbRecorder"
        Me.lbRecorder.Size = New System.Drawing.Size(65, 23)
        Me.lbRecorder.TabIndex = 5
        Me.lbRecorder.Text = "recorder"
        Me.lbRecorder.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbFilename
        '
        Me.lbFilename.Location = New System.Drawing.Point(459, 16)
        Me.lbFilename.Name = "lbFilename"
        Me.lbFilename.Size = New System.Drawing.Size(182, 23)
        Me.lbFilename.TabIndex = 4
        Me.lbFilename.Text = "filename"
        Me.lbFilename.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbRef
        '
        Me.lbRef.Location = New System.Drawing.Point(991, 16)
        Me.lbRef.Name = "lbRef"
        Me.lbRef.Size = New System.Drawing.Size(80, 23)
        Me.lbRef.TabIndex = 3
        Me.lbRef.Text = "reference"
        Me.lbRef.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbCtrl
        '
        Me.lbCtrl.Location = New System.Drawing.Point(834, 16)
        Me.lbCtrl.Name = "lbCtrl"
        Me.lbCtrl.Size = New System.Drawing.Size(151, 23)
        Me.lbCtrl.TabIndex = 2
        Me.lbCtrl.Text = "controller"
        Me.lbCtrl.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbApp
        '
        Me.lbApp.Location = New System.Drawing.Point(30, 16)
        Me.lbApp.Name = "lbApp"
        Me.lbApp.Size = New System.Drawing.Size(185, 23)
        Me.lbApp.TabIndex = 1
        Me.lbApp.Text = "apparatus"
        Me.lbApp.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'myPrintDialog
        '
        Me.myPrintDialog.UseEXDialog = True
        '
        'pnl_A
        '
        Me.pnl_A.BackColor = System.Drawing.Color.White
        Me.pnl_A.Controls.Add(Me.pnl_Ai)
        Me.pnl_A.Location = New System.Drawing.Point(14, 97)
        Me.pnl_A.Margin = New System.Windows.Forms.Padding(5)
        Me.pnl_A.Name = "pnl_A"
        Me.pnl_A.Padding = New System.Windows.Forms.Padding(1)
        Me.pnl_A.Size = New System.Drawing.Size(1130, 42)
        Me.pnl_A.TabIndex = 195
        '
        'pnl_Ai
        '
        Me.pnl_Ai.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.pnl_Ai.Controls.Add(Me.lb_prod_A)
        Me.pnl_Ai.Controls.Add(Me.lb_des_A)
        Me.pnl_Ai.Controls.Add(Me.lbRec_A)
        Me.pnl_Ai.Controls.Add(Me.Rstat_A)
        Me.pnl_Ai.Controls.Add(Me.filename_A)
        Me.pnl_Ai.Controls.Add(Me.lbCtrl_A)
        Me.pnl_Ai.Controls.Add(Me.Cstat_A)
        Me.pnl_Ai.Controls.Add(Me.lbRef_A)
        Me.pnl_Ai.Controls.Add(Me.cmd_A)
        Me.pnl_Ai.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnl_Ai.Location = New System.Drawing.Point(1, 1)
        Me.pnl_Ai.Name = "pnl_Ai"
        Me.pnl_Ai.Size = New System.Drawing.Size(1128, 40)
        Me.pnl_Ai.TabIndex = 0
        '
        'lb_prod_A
        '
        Me.lb_prod_A.AutoEllipsis = True
        Me.lb_prod_A.BackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.lb_prod_A.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_prod_A.Location = New System.Drawing.Point(206, 0)
        Me.lb_prod_A.Name = "lb_prod_A"
        Me.lb_prod_A.Size = New System.Drawing.Size(214, 40)
        Me.lb_prod_A.TabIndex = 145
        Me.lb_prod_A.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lb_des_A
        '
        Me.lb_des_A.AutoEllipsis = True
        Me.lb_des_A.BackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.lb_des_A.Dock = System.Windows.Forms.DockStyle.Left
        Me.lb_des_A.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_des_A.Location = New System.Drawing.Point(0, 0)
        Me.lb_des_A.Name = "lb_des_A"
        Me.lb_des_A.Size = New System.Drawing.Size(200, 40)
        Me.lb_des_A.TabIndex = 144
        Me.lb_des_A.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbRec_A
        '
        Me.lbRec_A.BackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.lbRec_A.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbRec_A.Location = New System.Drawing.Point(632, 0)
        Me.lbRec_A.Name = "lbRec_A"
        Me.lbRec_A.Size = New System.Drawing.Size(110, 40)
        Me.lbRec_A.TabIndex = 9
        Me.lbRec_A.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Rstat_A
        '
        Me.Rstat_A.BackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.Rstat_A.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Rstat_A.Location = New System.Drawing.Point(748, 0)
        Me.Rstat_A.Name = "Rstat_A"
        Me.Rstat_A.Size = New System.Drawing.Size(65, 40)
        Me.Rstat_A.TabIndex = 8
        Me.Rstat_A.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'filename_A
        '
        Me.filename_A.AutoEllipsis = True
        Me.filename_A.BackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.filename_A.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.filename_A.Location = New System.Drawing.Point(426, 0)
        Me.filename_A.Name = "filename_A"
        Me.filename_A.Size = New System.Drawing.Size(200, 40)
        Me.filename_A.TabIndex = 7
        Me.filename_A.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbCtrl_A
        '
        Me.lbCtrl_A.BackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.lbCtrl_A.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbCtrl_A.Location = New System.Drawing.Point(890, 0)
        Me.lbCtrl_A.Name = "lbCtrl_A"
        Me.lbCtrl_A.Size = New System.Drawing.Size(80, 40)
        Me.lbCtrl_A.TabIndex = 6
        Me.lbCtrl_A.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Cstat_A
        '
        Me.Cstat_A.BackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.Cstat_A.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cstat_A.Location = New System.Drawing.Point(819, 0)
        Me.Cstat_A.Name = "Cstat_A"
        Me.Cstat_A.Size = New System.Drawing.Size(65, 40)
        Me.Cstat_A.TabIndex = 4
        Me.Cstat_A.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbRef_A
        '
        Me.lbRef_A.BackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.lbRef_A.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbRef_A.Location = New System.Drawing.Point(976, 0)
        Me.lbRef_A.Name = "lbRef_A"
        Me.lbRef_A.Size = New System.Drawing.Size(80, 40)
        Me.lbRef_A.TabIndex = 5
        Me.lbRef_A.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnl_B
        '
        Me.pnl_B.BackColor = System.Drawing.Color.White
        Me.pnl_B.Controls.Add(Me.pnl_Bi)
        Me.pnl_B.Location = New System.Drawing.Point(14, 153)
        Me.pnl_B.Margin = New System.Windows.Forms.Padding(5)
        Me.pnl_B.Name = "pnl_B"
        Me.pnl_B.Padding = New System.Windows.Forms.Padding(1)
        Me.pnl_B.Size = New System.Drawing.Size(1130, 42)
        Me.pnl_B.TabIndex = 196
        '
        'pnl_Bi
        '
        Me.pnl_Bi.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.pnl_Bi.Controls.Add(Me.lb_prod_B)
        Me.pnl_Bi.Controls.Add(Me.lb_des_B)
        Me.pnl_Bi.Controls.Add(Me.lbRec_B)
        Me.pnl_Bi.Controls.Add(Me.Rstat_B)
        Me.pnl_Bi.Controls.Add(Me.filename_B)
        Me.pnl_Bi.Controls.Add(Me.lbCtrl_B)
        Me.pnl_Bi.Controls.Add(Me.cmd_B)
        Me.pnl_Bi.Controls.Add(Me.lbRef_B)
        Me.pnl_Bi.Controls.Add(Me.Cstat_B)
        Me.pnl_Bi.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnl_Bi.Location = New System.Drawing.Point(1, 1)
        Me.pnl_Bi.Name = "pnl_Bi"
        Me.pnl_Bi.Size = New System.Drawing.Size(1128, 40)
        Me.pnl_Bi.TabIndex = 0
        '
        'lb_prod_B
        '
        Me.lb_prod_B.AutoEllipsis = True
        Me.lb_prod_B.BackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.lb_prod_B.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_prod_B.Location = New System.Drawing.Point(206, 0)
        Me.lb_prod_B.Name = "lb_prod_B"
        Me.lb_prod_B.Size = New System.Drawing.Size(214, 40)
        Me.lb_prod_B.TabIndex = 146
        Me.lb_prod_B.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lb_des_B
        '
        Me.lb_des_B.AutoEllipsis = True
        Me.lb_des_B.BackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.lb_des_B.Dock = System.Windows.Forms.DockStyle.Left
        Me.lb_des_B.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_des_B.Location = New System.Drawing.Point(0, 0)
        Me.lb_des_B.Name = "lb_des_B"
        Me.lb_des_B.Size = New System.Drawing.Size(200, 40)
        Me.lb_des_B.TabIndex = 144
        Me.lb_des_B.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbRec_B
        '
        Me.lbRec_B.BackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.lbRec_B.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbRec_B.Location = New System.Drawing.Point(632, 0)
        Me.lbRec_B.Name = "lbRec_B"
        Me.lbRec_B.Size = New System.Drawing.Size(110, 40)
        Me.lbRec_B.TabIndex = 9
        Me.lbRec_B.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Rstat_B
        '
        Me.Rstat_B.BackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.Rstat_B.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Rstat_B.Location = New System.Drawing.Point(748, 0)
        Me.Rstat_B.Name = "Rstat_B"
        Me.Rstat_B.Size = New System.Drawing.Size(65, 40)
        Me.Rstat_B.TabIndex = 8
        Me.Rstat_B.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'filename_B
        '
        Me.filename_B.AutoEllipsis = True
        Me.filename_B.BackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.filename_B.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.filename_B.Location = New System.Drawing.Point(426, 0)
        Me.filename_B.Name = "filename_B"
        Me.filename_B.Size = New System.Drawing.Size(200, 40)
        Me.filename_B.TabIndex = 7
        Me.filename_B.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbCtrl_B
        '
        Me.lbCtrl_B.BackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.lbCtrl_B.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbCtrl_B.Location = New System.Drawing.Point(890, 0)
        Me.lbCtrl_B.Name = "lbCtrl_B"
        Me.lbCtrl_B.Size = New System.Drawing.Size(80, 40)
        Me.lbCtrl_B.TabIndex = 6
        Me.lbCtrl_B.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbRef_B
        '
        Me.lbRef_B.BackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.lbRef_B.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbRef_B.Location = New System.Drawing.Point(976, 0)
        Me.lbRef_B.Name = "lbRef_B"
        Me.lbRef_B.Size = New System.Drawing.Size(80, 40)
        Me.lbRef_B.TabIndex = 5
        Me.lbRef_B.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Cstat_B
        '
        Me.Cstat_B.BackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.Cstat_B.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cstat_B.Location = New System.Drawing.Point(819, 0)
        Me.Cstat_B.Name = "Cstat_B"
        Me.Cstat_B.Size = New System.Drawing.Size(65, 40)
        Me.Cstat_B.TabIndex = 4
        Me.Cstat_B.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnl_C
        '
        Me.pnl_C.BackColor = System.Drawing.Color.White
        Me.pnl_C.Controls.Add(Me.pnl_Ci)
        Me.pnl_C.Location = New System.Drawing.Point(14, 209)
        Me.pnl_C.Margin = New System.Windows.Forms.Padding(5)
        Me.pnl_C.Name = "pnl_C"
        Me.pnl_C.Padding = New System.Windows.Forms.Padding(1)
        Me.pnl_C.Size = New System.Drawing.Size(1130, 42)
        Me.pnl_C.TabIndex = 197
        '
        'pnl_Ci
        '
        Me.pnl_Ci.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.pnl_Ci.Controls.Add(Me.lb_prod_C)
        Me.pnl_Ci.Controls.Add(Me.lb_des_C)
        Me.pnl_Ci.Controls.Add(Me.lbRec_C)
        Me.pnl_Ci.Controls.Add(Me.Rstat_C)
        Me.pnl_Ci.Controls.Add(Me.filename_C)
        Me.pnl_Ci.Controls.Add(Me.lbCtrl_C)
        Me.pnl_Ci.Controls.Add(Me.cmd_C)
        Me.pnl_Ci.Controls.Add(Me.lbRef_C)
        Me.pnl_Ci.Controls.Add(Me.Cstat_C)
        Me.pnl_Ci.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnl_Ci.Location = New System.Drawing.Point(1, 1)
        Me.pnl_Ci.Name = "pnl_Ci"
        Me.pnl_Ci.Size = New System.Drawing.Size(1128, 40)
        Me.pnl_Ci.TabIndex = 0
        '
        'lb_prod_C
        '
        Me.lb_prod_C.AutoEllipsis = True
        Me.lb_prod_C.BackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.lb_prod_C.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_prod_C.Location = New System.Drawing.Point(206, 0)
        Me.lb_prod_C.Name = "lb_prod_C"
        Me.lb_prod_C.Size = New System.Drawing.Size(214, 40)
        Me.lb_prod_C.TabIndex = 146
        Me.lb_prod_C.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lb_des_C
        '
        Me.lb_des_C.AutoEllipsis = True
        Me.lb_des_C.BackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.lb_des_C.Dock = System.Windows.Forms.DockStyle.Left
        Me.lb_des_C.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_des_C.Location = New System.Drawing.Point(0, 0)
        Me.lb_des_C.Name = "lb_des_C"
        Me.lb_des_C.Size = New System.Drawing.Size(200, 40)
        Me.lb_des_C.TabIndex = 144
        Me.lb_des_C.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbRec_C
        '
        Me.lbRec_C.BackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.lbRec_C.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbRec_C.Location = New System.Drawing.Point(632, 0)
        Me.lbRec_C.Name = "lbRec_C"
        Me.lbRec_C.Size = New System.Drawing.Size(110, 40)
        Me.lbRec_C.TabIndex = 9
        Me.lbRec_C.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Rstat_C
        '
        Me.Rstat_C.BackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.Rstat_C.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Rstat_C.Location = New System.Drawing.Point(748, 0)
        Me.Rstat_C.Name = "Rstat_C"
        Me.Rstat_C.Size = New System.Drawing.Size(65, 40)
        Me.Rstat_C.TabIndex = 8
        Me.Rstat_C.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'filename_C
        '
        Me.filename_C.AutoEllipsis = True
        Me.filename_C.BackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.filename_C.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.filename_C.Location = New System.Drawing.Point(426, 0)
        Me.filename_C.Name = "filename_C"
        Me.filename_C.Size = New System.Drawing.Size(200, 40)
        Me.filename_C.TabIndex = 7
        Me.filename_C.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbCtrl_C
        '
        Me.lbCtrl_C.BackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.lbCtrl_C.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbCtrl_C.Location = New System.Drawing.Point(890, 0)
        Me.lbCtrl_C.Name = "lbCtrl_C"
        Me.lbCtrl_C.Size = New System.Drawing.Size(80, 40)
        Me.lbCtrl_C.TabIndex = 6
        Me.lbCtrl_C.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbRef_C
        '
        Me.lbRef_C.BackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.lbRef_C.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbRef_C.Location = New System.Drawing.Point(976, 0)
        Me.lbRef_C.Name = "lbRef_C"
        Me.lbRef_C.Size = New System.Drawing.Size(80, 40)
        Me.lbRef_C.TabIndex = 5
        Me.lbRef_C.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Cstat_C
        '
        Me.Cstat_C.BackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.Cstat_C.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cstat_C.Location = New System.Drawing.Point(819, 0)
        Me.Cstat_C.Name = "Cstat_C"
        Me.Cstat_C.Size = New System.Drawing.Size(65, 40)
        Me.Cstat_C.TabIndex = 4
        Me.Cstat_C.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnl_D
        '
        Me.pnl_D.BackColor = System.Drawing.Color.White
        Me.pnl_D.Controls.Add(Me.pnl_Di)
        Me.pnl_D.Location = New System.Drawing.Point(14, 265)
        Me.pnl_D.Margin = New System.Windows.Forms.Padding(5)
        Me.pnl_D.Name = "pnl_D"
        Me.pnl_D.Padding = New System.Windows.Forms.Padding(1)
        Me.pnl_D.Size = New System.Drawing.Size(1130, 42)
        Me.pnl_D.TabIndex = 198
        '
        'pnl_Di
        '
        Me.pnl_Di.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.pnl_Di.Controls.Add(Me.lb_prod_D)
        Me.pnl_Di.Controls.Add(Me.lb_des_D)
        Me.pnl_Di.Controls.Add(Me.lbRec_D)
        Me.pnl_Di.Controls.Add(Me.Rstat_D)
        Me.pnl_Di.Controls.Add(Me.filename_D)
        Me.pnl_Di.Controls.Add(Me.lbCtrl_D)
        Me.pnl_Di.Controls.Add(Me.cmd_D)
        Me.pnl_Di.Controls.Add(Me.lbRef_D)
        Me.pnl_Di.Controls.Add(Me.Cstat_D)
        Me.pnl_Di.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnl_Di.Location = New System.Drawing.Point(1, 1)
        Me.pnl_Di.Name = "pnl_Di"
        Me.pnl_Di.Size = New System.Drawing.Size(1128, 40)
        Me.pnl_Di.TabIndex = 0
        '
        'lb_prod_D
        '
        Me.lb_prod_D.AutoEllipsis = True
        Me.lb_prod_D.BackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.lb_prod_D.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_prod_D.Location = New System.Drawing.Point(206, 0)
        Me.lb_prod_D.Name = "lb_prod_D"
        Me.lb_prod_D.Size = New System.Drawing.Size(214, 40)
        Me.lb_prod_D.TabIndex = 146
        Me.lb_prod_D.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lb_des_D
        '
        Me.lb_des_D.AutoEllipsis = True
        Me.lb_des_D.BackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.lb_des_D.Dock = System.Windows.Forms.DockStyle.Left
        Me.lb_des_D.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_des_D.Location = New System.Drawing.Point(0, 0)
        Me.lb_des_D.Name = "lb_des_D"
        Me.lb_des_D.Size = New System.Drawing.Size(200, 40)
        Me.lb_des_D.TabIndex = 144
        Me.lb_des_D.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbRec_D
        '
        Me.lbRec_D.BackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.lbRec_D.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbRec_D.Location = New System.Drawing.Point(632, 0)
        Me.lbRec_D.Name = "lbRec_D"
        Me.lbRec_D.Size = New System.Drawing.Size(110, 40)
        Me.lbRec_D.TabIndex = 9
        Me.lbRec_D.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Rstat_D
        '
        Me.Rstat_D.BackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.Rstat_D.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Rstat_D.Location = New System.Drawing.Point(748, 0)
        Me.Rstat_D.Name = "Rstat_D"
        Me.Rstat_D.Size = New System.Drawing.Size(65, 40)
        Me.Rstat_D.TabIndex = 8
        Me.Rstat_D.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'filename_D
        '
        Me.filename_D.AutoEllipsis = True
        Me.filename_D.BackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.filename_D.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.filename_D.Location = New System.Drawing.Point(426, 0)
        Me.filename_D.Name = "filename_D"
        Me.filename_D.Size = New System.Drawing.Size(200, 40)
        Me.filename_D.TabIndex = 7
        Me.filename_D.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbCtrl_D
        '
        Me.lbCtrl_D.BackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.lbCtrl_D.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbCtrl_D.Location = New System.Drawing.Point(890, 0)
        Me.lbCtrl_D.Name = "lbCtrl_D"
        Me.lbCtrl_D.Size = New System.Drawing.Size(80, 40)
        Me.lbCtrl_D.TabIndex = 6
        Me.lbCtrl_D.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbRef_D
        '
        Me.lbRef_D.BackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.lbRef_D.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbRef_D.Location = New System.Drawing.Point(976, 0)
        Me.lbRef_D.Name = "lbRef_D"
        Me.lbRef_D.Size = New System.Drawing.Size(80, 40)
        Me.lbRef_D.TabIndex = 5
        Me.lbRef_D.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Cstat_D
        '
        Me.Cstat_D.BackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.Cstat_D.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cstat_D.Location = New System.Drawing.Point(819, 0)
        Me.Cstat_D.Name = "Cstat_D"
        Me.Cstat_D.Size = New System.Drawing.Size(65, 40)
        Me.Cstat_D.TabIndex = 4
        Me.Cstat_D.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnl_Z
        '
        Me.pnl_Z.BackColor = System.Drawing.Color.White
        Me.pnl_Z.Controls.Add(Me.pnl_Zi)
        Me.pnl_Z.Location = New System.Drawing.Point(14, 319)
        Me.pnl_Z.Margin = New System.Windows.Forms.Padding(5)
        Me.pnl_Z.Name = "pnl_Z"
        Me.pnl_Z.Padding = New System.Windows.Forms.Padding(1)
        Me.pnl_Z.Size = New System.Drawing.Size(1130, 42)
        Me.pnl_Z.TabIndex = 207
        '
        'pnl_Zi
        '
        Me.pnl_Zi.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.pnl_Zi.Controls.Add(Me.cmdCopy)
        Me.pnl_Zi.Controls.Add(Me.lb_prod_Z)
        Me.pnl_Zi.Controls.Add(Me.lb_des_Z)
        Me.pnl_Zi.Controls.Add(Me.lbRec_Z)
        Me.pnl_Zi.Controls.Add(Me.filename_Z)
        Me.pnl_Zi.Controls.Add(Me.cmd_Z)
        Me.pnl_Zi.Controls.Add(Me.cmdOpen)
        Me.pnl_Zi.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnl_Zi.Location = New System.Drawing.Point(1, 1)
        Me.pnl_Zi.Name = "pnl_Zi"
        Me.pnl_Zi.Size = New System.Drawing.Size(1128, 40)
        Me.pnl_Zi.TabIndex = 0
        '
        'lb_prod_Z
        '
        Me.lb_prod_Z.AutoEllipsis = True
        Me.lb_prod_Z.BackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.lb_prod_Z.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_prod_Z.Location = New System.Drawing.Point(206, 0)
        Me.lb_prod_Z.Name = "lb_prod_Z"
        Me.lb_prod_Z.Size = New System.Drawing.Size(214, 40)
        Me.lb_prod_Z.TabIndex = 146
        Me.lb_prod_Z.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lb_des_Z
        '
        Me.lb_des_Z.AutoEllipsis = True
        Me.lb_des_Z.BackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.lb_des_Z.Dock = System.Windows.Forms.DockStyle.Left
        Me.lb_des_Z.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_des_Z.Location = New System.Drawing.Point(0, 0)
        Me.lb_des_Z.Name = "lb_des_Z"
        Me.lb_des_Z.Size = New System.Drawing.Size(200, 40)
        Me.lb_des_Z.TabIndex = 143
        Me.lb_des_Z.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lb_des_Z.Visible = False
        '
        'lbRec_Z
        '
        Me.lbRec_Z.BackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.lbRec_Z.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbRec_Z.Location = New System.Drawing.Point(632, 0)
        Me.lbRec_Z.Name = "lbRec_Z"
        Me.lbRec_Z.Size = New System.Drawing.Size(110, 40)
        Me.lbRec_Z.TabIndex = 9
        Me.lbRec_Z.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbRec_Z.Visible = False
        '
        'filename_Z
        '
        Me.filename_Z.AutoEllipsis = True
        Me.filename_Z.BackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.filename_Z.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.filename_Z.Location = New System.Drawing.Point(426, 0)
        Me.filename_Z.Name = "filename_Z"
        Me.filename_Z.Size = New System.Drawing.Size(200, 40)
        Me.filename_Z.TabIndex = 7
        Me.filename_Z.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.filename_Z.Visible = False
        '
        'lbLoaded
        '
        Me.lbLoaded.BackColor = System.Drawing.Color.Transparent
        Me.lbLoaded.Location = New System.Drawing.Point(441, 380)
        Me.lbLoaded.Name = "lbLoaded"
        Me.lbLoaded.Size = New System.Drawing.Size(115, 20)
        Me.lbLoaded.TabIndex = 210
        Me.lbLoaded.Text = "0%"
        Me.lbLoaded.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbLoaded.Visible = False
        '
        'lbParam
        '
        Me.lbParam.BackColor = System.Drawing.Color.Transparent
        Me.lbParam.Location = New System.Drawing.Point(562, 380)
        Me.lbParam.Name = "lbParam"
        Me.lbParam.Size = New System.Drawing.Size(195, 20)
        Me.lbParam.TabIndex = 211
        Me.lbParam.Text = "parameters loaded"
        Me.lbParam.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbParam.Visible = False
        '
        'S8_MAIN
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1162, 418)
        Me.Controls.Add(Me.lbParam)
        Me.Controls.Add(Me.lbLoaded)
        Me.Controls.Add(Me.lbRelease)
        Me.Controls.Add(Me.lbInterface)
        Me.Controls.Add(Me.pnl_Z)
        Me.Controls.Add(Me.pnl_D)
        Me.Controls.Add(Me.pnl_C)
        Me.Controls.Add(Me.pnl_B)
        Me.Controls.Add(Me.pnl_A)
        Me.Controls.Add(Me.pnlSpace)
        Me.Controls.Add(Me.MainMenu1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(18, 110)
        Me.MaximizeBox = False
        Me.Name = "S8_MAIN"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.MainMenu1.ResumeLayout(False)
        Me.MainMenu1.PerformLayout()
        Me.pnlSpace.ResumeLayout(False)
        Me.pnl_A.ResumeLayout(False)
        Me.pnl_Ai.ResumeLayout(False)
        Me.pnl_B.ResumeLayout(False)
        Me.pnl_Bi.ResumeLayout(False)
        Me.pnl_C.ResumeLayout(False)
        Me.pnl_Ci.ResumeLayout(False)
        Me.pnl_D.ResumeLayout(False)
        Me.pnl_Di.ResumeLayout(False)
        Me.pnl_Z.ResumeLayout(False)
        Me.pnl_Zi.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents Timer_Main As System.Windows.Forms.Timer
    Public OpenFileDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents ImageList_tab As System.Windows.Forms.ImageList
    Friend WithEvents SaveFileDialog As System.Windows.Forms.SaveFileDialog
    Friend WithEvents FolderBrowserDialog As System.Windows.Forms.FolderBrowserDialog
    Public WithEvents MainMenu1 As System.Windows.Forms.MenuStrip
    Public WithEvents MnuTools As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuInstallation As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MnuAdjust As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MnuSep10 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents MnuHelp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuHelp_Manual_E As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuHelp_Manual_D As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuSep9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MnuUpdate As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuInfo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImageList_Exit As System.Windows.Forms.ImageList
    Friend WithEvents imlGridL As System.Windows.Forms.ImageList
    Friend WithEvents imlGrid As System.Windows.Forms.ImageList
    Public WithEvents MnuCAN As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents pnlSpace As System.Windows.Forms.Panel
    Public WithEvents cmdOpen As System.Windows.Forms.Button
    Public WithEvents cmd_A As System.Windows.Forms.Button
    Friend WithEvents myPrintDialog As System.Windows.Forms.PrintDialog
    Friend WithEvents pnl_A As System.Windows.Forms.Panel
    Friend WithEvents pnl_Ai As System.Windows.Forms.Panel
    Public WithEvents cmd_D As System.Windows.Forms.Button
    Public WithEvents cmd_C As System.Windows.Forms.Button
    Public WithEvents cmd_B As System.Windows.Forms.Button
    Public WithEvents cmd_Z As System.Windows.Forms.Button
    Friend WithEvents lbRecorder As System.Windows.Forms.Label
    Friend WithEvents lbFilename As System.Windows.Forms.Label
    Friend WithEvents lbRef As System.Windows.Forms.Label
    Friend WithEvents lbCtrl As System.Windows.Forms.Label
    Friend WithEvents lbApp As System.Windows.Forms.Label
    Friend WithEvents rep_graph_font As System.Windows.Forms.Label
    Friend WithEvents Cstat_A As System.Windows.Forms.Label
    Friend WithEvents lbRef_A As System.Windows.Forms.Label
    Friend WithEvents lbCtrl_A As System.Windows.Forms.Label
    Friend WithEvents filename_A As System.Windows.Forms.Label
    Friend WithEvents lbRec_A As System.Windows.Forms.Label
    Friend WithEvents Rstat_A As System.Windows.Forms.Label
    Friend WithEvents pnl_B As System.Windows.Forms.Panel
    Friend WithEvents pnl_Bi As System.Windows.Forms.Panel
    Friend WithEvents lbRec_B As System.Windows.Forms.Label
    Friend WithEvents Rstat_B As System.Windows.Forms.Label
    Friend WithEvents filename_B As System.Windows.Forms.Label
    Friend WithEvents lbCtrl_B As System.Windows.Forms.Label
    Friend WithEvents lbRef_B As System.Windows.Forms.Label
    Friend WithEvents Cstat_B As System.Windows.Forms.Label
    Friend WithEvents pnl_C As System.Windows.Forms.Panel
    Friend WithEvents pnl_Ci As System.Windows.Forms.Panel
    Friend WithEvents lbRec_C As System.Windows.Forms.Label
    Friend WithEvents Rstat_C As System.Windows.Forms.Label
    Friend WithEvents filename_C As System.Windows.Forms.Label
    Friend WithEvents lbCtrl_C As System.Windows.Forms.Label
    Friend WithEvents lbRef_C As System.Windows.Forms.Label
    Friend WithEvents Cstat_C As System.Windows.Forms.Label
    Friend WithEvents pnl_D As System.Windows.Forms.Panel
    Friend WithEvents pnl_Di As System.Windows.Forms.Panel
    Friend WithEvents lbRec_D As System.Windows.Forms.Label
    Friend WithEvents Rstat_D As System.Windows.Forms.Label
    Friend WithEvents filename_D As System.Windows.Forms.Label
    Friend WithEvents lbCtrl_D As System.Windows.Forms.Label
    Friend WithEvents lbRef_D As System.Windows.Forms.Label
    Friend WithEvents Cstat_D As System.Windows.Forms.Label
    Friend WithEvents pnl_Z As System.Windows.Forms.Panel
    Friend WithEvents pnl_Zi As System.Windows.Forms.Panel
    Friend WithEvents lbRec_Z As System.Windows.Forms.Label
    Friend WithEvents filename_Z As System.Windows.Forms.Label
    Friend WithEvents lbRecTime As System.Windows.Forms.Label
    Friend WithEvents lb_des_Z As System.Windows.Forms.Label
    Friend WithEvents lb_des_A As System.Windows.Forms.Label
    Friend WithEvents lb_des_B As System.Windows.Forms.Label
    Friend WithEvents lb_des_C As System.Windows.Forms.Label
    Friend WithEvents lb_des_D As System.Windows.Forms.Label
    Friend WithEvents lbInterface As System.Windows.Forms.Label
    Friend WithEvents lbRelease As System.Windows.Forms.Label
    Friend WithEvents lb_prod_A As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lb_prod_B As System.Windows.Forms.Label
    Friend WithEvents lb_prod_C As System.Windows.Forms.Label
    Friend WithEvents lb_prod_D As System.Windows.Forms.Label
    Friend WithEvents lb_prod_Z As System.Windows.Forms.Label
    Public WithEvents MnuSep11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MnuConvert As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents cmdCopy As System.Windows.Forms.Button
    Friend WithEvents lbLoaded As System.Windows.Forms.Label
    Friend WithEvents lbParam As System.Windows.Forms.Label
    Friend WithEvents MnuHelp_Service_E As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuHelp_Service_D As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuSep8 As System.Windows.Forms.ToolStripSeparator
End Class
