<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class S8_COM
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		If m_vb6FormDefInstance Is Nothing Then
			If m_InitializingDefInstance Then
				m_vb6FormDefInstance = Me
			Else
				Try
					'For the start-up form, the first instance created is the default instance.
					If System.Reflection.Assembly.GetExecutingAssembly.EntryPoint.DeclaringType Is Me.GetType Then
						m_vb6FormDefInstance = Me
					End If
				Catch e As System.Exception
				End Try
			End If
		End If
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
	Public WithEvents Line2 As System.Windows.Forms.Label
	Public WithEvents Line3 As System.Windows.Forms.Label
	Public WithEvents Trigger As System.Windows.Forms.Label
	Public WithEvents lb1_2 As System.Windows.Forms.Label
	Public WithEvents lb_failures As System.Windows.Forms.Label
	Public WithEvents lb1_0 As System.Windows.Forms.Label
	Public WithEvents lb1_1 As System.Windows.Forms.Label
	Public WithEvents lb_should As System.Windows.Forms.Label
	Public WithEvents lb_is As System.Windows.Forms.Label
	Public WithEvents lb_wfail As System.Windows.Forms.Label
	Public WithEvents lb1_9 As System.Windows.Forms.Label
	Public WithEvents lb_write As System.Windows.Forms.Label
	Public WithEvents lb1_13 As System.Windows.Forms.Label
	Public WithEvents lb_rfail As System.Windows.Forms.Label
	Public WithEvents lb1_8 As System.Windows.Forms.Label
	Public WithEvents lb_read As System.Windows.Forms.Label
	Friend WithEvents pnlMe As System.Windows.Forms.Panel
	Friend WithEvents lbMe As System.Windows.Forms.Label
	Public WithEvents pnlCmd As System.Windows.Forms.Panel
	Public WithEvents ComIcon As System.Windows.Forms.PictureBox
	Public WithEvents cmd_reset As System.Windows.Forms.Button
	Friend WithEvents ImageList_Exit As System.Windows.Forms.ImageList
	Public WithEvents cmdExit As System.Windows.Forms.Button
    Friend WithEvents pnlResult As System.Windows.Forms.Panel
    Friend WithEvents pnlResult1 As System.Windows.Forms.Panel
    Friend WithEvents pnlWrite As System.Windows.Forms.Panel
    Friend WithEvents pnlWrite1 As System.Windows.Forms.Panel
    Friend WithEvents pnlRead As System.Windows.Forms.Panel
    Friend WithEvents pnlRead1 As System.Windows.Forms.Panel
	Public WithEvents lb1_12 As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(S8_COM))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me.ComIcon = New System.Windows.Forms.PictureBox
		Me.cmd_reset = New System.Windows.Forms.Button
		Me.cmdExit = New System.Windows.Forms.Button
		Me.ImageList_Exit = New System.Windows.Forms.ImageList(Me.components)
		Me.lb1_2 = New System.Windows.Forms.Label
		Me.lb_failures = New System.Windows.Forms.Label
		Me.lb1_0 = New System.Windows.Forms.Label
		Me.lb1_1 = New System.Windows.Forms.Label
		Me.lb_should = New System.Windows.Forms.Label
		Me.lb_is = New System.Windows.Forms.Label
		Me.lb_wfail = New System.Windows.Forms.Label
		Me.lb1_9 = New System.Windows.Forms.Label
		Me.lb_write = New System.Windows.Forms.Label
		Me.lb1_13 = New System.Windows.Forms.Label
		Me.Line2 = New System.Windows.Forms.Label
		Me.lb_rfail = New System.Windows.Forms.Label
		Me.lb1_8 = New System.Windows.Forms.Label
		Me.lb_read = New System.Windows.Forms.Label
		Me.lb1_12 = New System.Windows.Forms.Label
		Me.Line3 = New System.Windows.Forms.Label
		Me.Trigger = New System.Windows.Forms.Label
		Me.pnlMe = New System.Windows.Forms.Panel
		Me.lbMe = New System.Windows.Forms.Label
		Me.pnlCmd = New System.Windows.Forms.Panel
		Me.pnlResult = New System.Windows.Forms.Panel
		Me.pnlResult1 = New System.Windows.Forms.Panel
		Me.pnlWrite = New System.Windows.Forms.Panel
		Me.pnlWrite1 = New System.Windows.Forms.Panel
		Me.pnlRead = New System.Windows.Forms.Panel
		Me.pnlRead1 = New System.Windows.Forms.Panel
		CType(Me.ComIcon, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.pnlMe.SuspendLayout()
		Me.pnlCmd.SuspendLayout()
		Me.pnlResult.SuspendLayout()
		Me.pnlResult1.SuspendLayout()
		Me.pnlWrite.SuspendLayout()
		Me.pnlWrite1.SuspendLayout()
		Me.pnlRead.SuspendLayout()
		Me.pnlRead1.SuspendLayout()
		Me.SuspendLayout()
		'
		'ComIcon
		'
		Me.ComIcon.BackColor = System.Drawing.Color.Transparent
		Me.ComIcon.Cursor = System.Windows.Forms.Cursors.Default
		Me.ComIcon.Image = CType(resources.GetObject("ComIcon.Image"), System.Drawing.Image)
		Me.ComIcon.Location = New System.Drawing.Point(10, 95)
		Me.ComIcon.Name = "ComIcon"
		Me.ComIcon.Size = New System.Drawing.Size(38, 15)
		Me.ComIcon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.ComIcon.TabIndex = 65
		Me.ComIcon.TabStop = False
		Me.ToolTip1.SetToolTip(Me.ComIcon, " no connection ... ")
		Me.ComIcon.Visible = False
		'
		'cmd_reset
		'
		Me.cmd_reset.BackColor = System.Drawing.Color.Transparent
		Me.cmd_reset.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmd_reset.FlatAppearance.BorderColor = System.Drawing.Color.White
		Me.cmd_reset.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
		Me.cmd_reset.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
		Me.cmd_reset.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.cmd_reset.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmd_reset.Image = CType(resources.GetObject("cmd_reset.Image"), System.Drawing.Image)
		Me.cmd_reset.Location = New System.Drawing.Point(8, 126)
		Me.cmd_reset.Name = "cmd_reset"
		Me.cmd_reset.Size = New System.Drawing.Size(42, 42)
		Me.cmd_reset.TabIndex = 0
		Me.cmd_reset.TabStop = False
		Me.cmd_reset.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.ToolTip1.SetToolTip(Me.cmd_reset, " reset counters ")
		Me.cmd_reset.UseVisualStyleBackColor = False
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
		Me.cmdExit.Location = New System.Drawing.Point(352, 4)
		Me.cmdExit.Name = "cmdExit"
		Me.cmdExit.Size = New System.Drawing.Size(48, 32)
		Me.cmdExit.TabIndex = 158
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
		'lb1_2
		'
		Me.lb1_2.BackColor = System.Drawing.Color.Transparent
		Me.lb1_2.Cursor = System.Windows.Forms.Cursors.Default
		Me.lb1_2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lb1_2.ForeColor = System.Drawing.Color.Black
		Me.lb1_2.Location = New System.Drawing.Point(173, 12)
		Me.lb1_2.Name = "lb1_2"
		Me.lb1_2.Size = New System.Drawing.Size(49, 17)
		Me.lb1_2.TabIndex = 31
		Me.lb1_2.Text = "failures"
		'
		'lb_failures
		'
		Me.lb_failures.BackColor = System.Drawing.Color.Transparent
		Me.lb_failures.Cursor = System.Windows.Forms.Cursors.Default
		Me.lb_failures.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lb_failures.ForeColor = System.Drawing.Color.Black
		Me.lb_failures.Location = New System.Drawing.Point(231, 12)
		Me.lb_failures.Name = "lb_failures"
		Me.lb_failures.Size = New System.Drawing.Size(58, 17)
		Me.lb_failures.TabIndex = 30
		Me.lb_failures.Text = "0"
		Me.lb_failures.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'lb1_0
		'
		Me.lb1_0.BackColor = System.Drawing.Color.Transparent
		Me.lb1_0.Cursor = System.Windows.Forms.Cursors.Default
		Me.lb1_0.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lb1_0.ForeColor = System.Drawing.Color.Black
		Me.lb1_0.Location = New System.Drawing.Point(11, 12)
		Me.lb1_0.Name = "lb1_0"
		Me.lb1_0.Size = New System.Drawing.Size(57, 17)
		Me.lb1_0.TabIndex = 29
		Me.lb1_0.Text = "is:"
		'
		'lb1_1
		'
		Me.lb1_1.BackColor = System.Drawing.Color.Transparent
		Me.lb1_1.Cursor = System.Windows.Forms.Cursors.Default
		Me.lb1_1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lb1_1.ForeColor = System.Drawing.Color.Black
		Me.lb1_1.Location = New System.Drawing.Point(11, 30)
		Me.lb1_1.Name = "lb1_1"
		Me.lb1_1.Size = New System.Drawing.Size(57, 17)
		Me.lb1_1.TabIndex = 28
		Me.lb1_1.Text = "should be:"
		'
		'lb_should
		'
		Me.lb_should.BackColor = System.Drawing.Color.Transparent
		Me.lb_should.Cursor = System.Windows.Forms.Cursors.Default
		Me.lb_should.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lb_should.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
		Me.lb_should.Location = New System.Drawing.Point(71, 30)
		Me.lb_should.Name = "lb_should"
		Me.lb_should.Size = New System.Drawing.Size(57, 17)
		Me.lb_should.TabIndex = 27
		Me.lb_should.Text = "0"
		Me.lb_should.TextAlign = System.Drawing.ContentAlignment.TopRight
		Me.lb_should.Visible = False
		'
		'lb_is
		'
		Me.lb_is.BackColor = System.Drawing.Color.Transparent
		Me.lb_is.Cursor = System.Windows.Forms.Cursors.Default
		Me.lb_is.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lb_is.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
		Me.lb_is.Location = New System.Drawing.Point(71, 12)
		Me.lb_is.Name = "lb_is"
		Me.lb_is.Size = New System.Drawing.Size(57, 17)
		Me.lb_is.TabIndex = 26
		Me.lb_is.Text = "0"
		Me.lb_is.TextAlign = System.Drawing.ContentAlignment.TopRight
		Me.lb_is.Visible = False
		'
		'lb_wfail
		'
		Me.lb_wfail.BackColor = System.Drawing.Color.Transparent
		Me.lb_wfail.Cursor = System.Windows.Forms.Cursors.Default
		Me.lb_wfail.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lb_wfail.ForeColor = System.Drawing.Color.Black
		Me.lb_wfail.Location = New System.Drawing.Point(71, 44)
		Me.lb_wfail.Name = "lb_wfail"
		Me.lb_wfail.Size = New System.Drawing.Size(57, 17)
		Me.lb_wfail.TabIndex = 12
		Me.lb_wfail.Text = "0"
		Me.lb_wfail.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'lb1_9
		'
		Me.lb1_9.BackColor = System.Drawing.Color.Transparent
		Me.lb1_9.Cursor = System.Windows.Forms.Cursors.Default
		Me.lb1_9.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lb1_9.ForeColor = System.Drawing.Color.Black
		Me.lb1_9.Location = New System.Drawing.Point(11, 44)
		Me.lb1_9.Name = "lb1_9"
		Me.lb1_9.Size = New System.Drawing.Size(49, 17)
		Me.lb1_9.TabIndex = 11
		Me.lb1_9.Text = "repeated"
		'
		'lb_write
		'
		Me.lb_write.BackColor = System.Drawing.Color.Transparent
		Me.lb_write.Cursor = System.Windows.Forms.Cursors.Default
		Me.lb_write.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lb_write.ForeColor = System.Drawing.Color.Black
		Me.lb_write.Location = New System.Drawing.Point(55, 12)
		Me.lb_write.Name = "lb_write"
		Me.lb_write.Size = New System.Drawing.Size(73, 17)
		Me.lb_write.TabIndex = 10
		Me.lb_write.Text = "0"
		Me.lb_write.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'lb1_13
		'
		Me.lb1_13.BackColor = System.Drawing.Color.Transparent
		Me.lb1_13.Cursor = System.Windows.Forms.Cursors.Default
		Me.lb1_13.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lb1_13.ForeColor = System.Drawing.Color.Black
		Me.lb1_13.Location = New System.Drawing.Point(11, 12)
		Me.lb1_13.Name = "lb1_13"
		Me.lb1_13.Size = New System.Drawing.Size(41, 17)
		Me.lb1_13.TabIndex = 9
		Me.lb1_13.Text = "Write:"
		'
		'Line2
		'
		Me.Line2.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
		Me.Line2.Location = New System.Drawing.Point(11, 36)
		Me.Line2.Name = "Line2"
		Me.Line2.Size = New System.Drawing.Size(116, 1)
		Me.Line2.TabIndex = 13
		'
		'lb_rfail
		'
		Me.lb_rfail.BackColor = System.Drawing.Color.Transparent
		Me.lb_rfail.Cursor = System.Windows.Forms.Cursors.Default
		Me.lb_rfail.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lb_rfail.ForeColor = System.Drawing.Color.Black
		Me.lb_rfail.Location = New System.Drawing.Point(71, 44)
		Me.lb_rfail.Name = "lb_rfail"
		Me.lb_rfail.Size = New System.Drawing.Size(57, 17)
		Me.lb_rfail.TabIndex = 24
		Me.lb_rfail.Text = "0"
		Me.lb_rfail.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'lb1_8
		'
		Me.lb1_8.BackColor = System.Drawing.Color.Transparent
		Me.lb1_8.Cursor = System.Windows.Forms.Cursors.Default
		Me.lb1_8.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lb1_8.ForeColor = System.Drawing.Color.Black
		Me.lb1_8.Location = New System.Drawing.Point(11, 44)
		Me.lb1_8.Name = "lb1_8"
		Me.lb1_8.Size = New System.Drawing.Size(49, 17)
		Me.lb1_8.TabIndex = 23
		Me.lb1_8.Text = "repeated"
		'
		'lb_read
		'
		Me.lb_read.BackColor = System.Drawing.Color.Transparent
		Me.lb_read.Cursor = System.Windows.Forms.Cursors.Default
		Me.lb_read.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lb_read.ForeColor = System.Drawing.Color.Black
		Me.lb_read.Location = New System.Drawing.Point(55, 12)
		Me.lb_read.Name = "lb_read"
		Me.lb_read.Size = New System.Drawing.Size(73, 17)
		Me.lb_read.TabIndex = 22
		Me.lb_read.Text = "0"
		Me.lb_read.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'lb1_12
		'
		Me.lb1_12.BackColor = System.Drawing.Color.Transparent
		Me.lb1_12.Cursor = System.Windows.Forms.Cursors.Default
		Me.lb1_12.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lb1_12.ForeColor = System.Drawing.Color.Black
		Me.lb1_12.Location = New System.Drawing.Point(11, 12)
		Me.lb1_12.Name = "lb1_12"
		Me.lb1_12.Size = New System.Drawing.Size(41, 17)
		Me.lb1_12.TabIndex = 21
		Me.lb1_12.Text = "Read:"
		'
		'Line3
		'
		Me.Line3.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
		Me.Line3.Location = New System.Drawing.Point(11, 36)
		Me.Line3.Name = "Line3"
		Me.Line3.Size = New System.Drawing.Size(116, 1)
		Me.Line3.TabIndex = 25
		'
		'Trigger
		'
		Me.Trigger.BackColor = System.Drawing.Color.Yellow
		Me.Trigger.Cursor = System.Windows.Forms.Cursors.Default
		Me.Trigger.ForeColor = System.Drawing.Color.Black
		Me.Trigger.Location = New System.Drawing.Point(327, 40)
		Me.Trigger.Name = "Trigger"
		Me.Trigger.Size = New System.Drawing.Size(13, 13)
		Me.Trigger.TabIndex = 32
		Me.Trigger.Visible = False
		'
		'pnlMe
		'
		Me.pnlMe.BackColor = System.Drawing.Color.FromArgb(CType(CType(45, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(154, Byte), Integer))
		Me.pnlMe.Controls.Add(Me.cmdExit)
		Me.pnlMe.Controls.Add(Me.lbMe)
		Me.pnlMe.Dock = System.Windows.Forms.DockStyle.Top
		Me.pnlMe.Location = New System.Drawing.Point(0, 0)
		Me.pnlMe.Name = "pnlMe"
		Me.pnlMe.Size = New System.Drawing.Size(404, 40)
		Me.pnlMe.TabIndex = 167
		'
		'lbMe
		'
		Me.lbMe.AutoSize = True
		Me.lbMe.BackColor = System.Drawing.Color.Transparent
		Me.lbMe.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbMe.ForeColor = System.Drawing.Color.White
		Me.lbMe.Location = New System.Drawing.Point(18, 12)
		Me.lbMe.Name = "lbMe"
		Me.lbMe.Size = New System.Drawing.Size(107, 17)
		Me.lbMe.TabIndex = 157
		Me.lbMe.Text = "Check:   Interface"
		Me.lbMe.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'pnlCmd
		'
		Me.pnlCmd.BackColor = System.Drawing.Color.FromArgb(CType(CType(145, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(181, Byte), Integer))
		Me.pnlCmd.Controls.Add(Me.ComIcon)
		Me.pnlCmd.Controls.Add(Me.cmd_reset)
		Me.pnlCmd.Cursor = System.Windows.Forms.Cursors.Default
		Me.pnlCmd.Dock = System.Windows.Forms.DockStyle.Right
		Me.pnlCmd.ForeColor = System.Drawing.SystemColors.ControlText
		Me.pnlCmd.Location = New System.Drawing.Point(346, 40)
		Me.pnlCmd.Name = "pnlCmd"
		Me.pnlCmd.Size = New System.Drawing.Size(58, 182)
		Me.pnlCmd.TabIndex = 182
		Me.pnlCmd.TabStop = True
		'
		'pnlResult
		'
		Me.pnlResult.BackColor = System.Drawing.Color.White
		Me.pnlResult.Controls.Add(Me.pnlResult1)
		Me.pnlResult.Location = New System.Drawing.Point(12, 150)
		Me.pnlResult.Name = "pnlResult"
		Me.pnlResult.Padding = New System.Windows.Forms.Padding(1)
		Me.pnlResult.Size = New System.Drawing.Size(312, 58)
		Me.pnlResult.TabIndex = 183
		'
		'pnlResult1
		'
		Me.pnlResult1.BackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(239, Byte), Integer))
		Me.pnlResult1.Controls.Add(Me.lb1_2)
		Me.pnlResult1.Controls.Add(Me.lb_is)
		Me.pnlResult1.Controls.Add(Me.lb_failures)
		Me.pnlResult1.Controls.Add(Me.lb_should)
		Me.pnlResult1.Controls.Add(Me.lb1_0)
		Me.pnlResult1.Controls.Add(Me.lb1_1)
		Me.pnlResult1.Dock = System.Windows.Forms.DockStyle.Fill
		Me.pnlResult1.Location = New System.Drawing.Point(1, 1)
		Me.pnlResult1.Name = "pnlResult1"
		Me.pnlResult1.Size = New System.Drawing.Size(310, 56)
		Me.pnlResult1.TabIndex = 173
		'
		'pnlWrite
		'
		Me.pnlWrite.BackColor = System.Drawing.Color.White
		Me.pnlWrite.Controls.Add(Me.pnlWrite1)
		Me.pnlWrite.Location = New System.Drawing.Point(12, 60)
		Me.pnlWrite.Name = "pnlWrite"
		Me.pnlWrite.Padding = New System.Windows.Forms.Padding(1)
		Me.pnlWrite.Size = New System.Drawing.Size(149, 74)
		Me.pnlWrite.TabIndex = 184
		'
		'pnlWrite1
		'
		Me.pnlWrite1.BackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(239, Byte), Integer))
		Me.pnlWrite1.Controls.Add(Me.lb_wfail)
		Me.pnlWrite1.Controls.Add(Me.lb1_13)
		Me.pnlWrite1.Controls.Add(Me.lb1_9)
		Me.pnlWrite1.Controls.Add(Me.Line2)
		Me.pnlWrite1.Controls.Add(Me.lb_write)
		Me.pnlWrite1.Dock = System.Windows.Forms.DockStyle.Fill
		Me.pnlWrite1.Location = New System.Drawing.Point(1, 1)
		Me.pnlWrite1.Name = "pnlWrite1"
		Me.pnlWrite1.Size = New System.Drawing.Size(147, 72)
		Me.pnlWrite1.TabIndex = 173
		'
		'pnlRead
		'
		Me.pnlRead.BackColor = System.Drawing.Color.White
		Me.pnlRead.Controls.Add(Me.pnlRead1)
		Me.pnlRead.Location = New System.Drawing.Point(174, 60)
		Me.pnlRead.Name = "pnlRead"
		Me.pnlRead.Padding = New System.Windows.Forms.Padding(1)
		Me.pnlRead.Size = New System.Drawing.Size(149, 74)
		Me.pnlRead.TabIndex = 185
		'
		'pnlRead1
		'
		Me.pnlRead1.BackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(239, Byte), Integer))
		Me.pnlRead1.Controls.Add(Me.lb_rfail)
		Me.pnlRead1.Controls.Add(Me.lb1_12)
		Me.pnlRead1.Controls.Add(Me.lb1_8)
		Me.pnlRead1.Controls.Add(Me.Line3)
		Me.pnlRead1.Controls.Add(Me.lb_read)
		Me.pnlRead1.Dock = System.Windows.Forms.DockStyle.Fill
		Me.pnlRead1.Location = New System.Drawing.Point(1, 1)
		Me.pnlRead1.Name = "pnlRead1"
		Me.pnlRead1.Size = New System.Drawing.Size(147, 72)
		Me.pnlRead1.TabIndex = 173
		'
		'S8_COM
		'
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
		Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(220, Byte), Integer))
		Me.ClientSize = New System.Drawing.Size(404, 222)
		Me.ControlBox = False
		Me.Controls.Add(Me.pnlRead)
		Me.Controls.Add(Me.pnlWrite)
		Me.Controls.Add(Me.pnlResult)
		Me.Controls.Add(Me.pnlCmd)
		Me.Controls.Add(Me.pnlMe)
		Me.Controls.Add(Me.Trigger)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.ForeColor = System.Drawing.Color.Black
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.KeyPreview = True
		Me.Location = New System.Drawing.Point(114, 189)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "S8_COM"
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		CType(Me.ComIcon, System.ComponentModel.ISupportInitialize).EndInit()
		Me.pnlMe.ResumeLayout(False)
		Me.pnlMe.PerformLayout()
		Me.pnlCmd.ResumeLayout(False)
		Me.pnlCmd.PerformLayout()
		Me.pnlResult.ResumeLayout(False)
		Me.pnlResult1.ResumeLayout(False)
		Me.pnlWrite.ResumeLayout(False)
		Me.pnlWrite1.ResumeLayout(False)
		Me.pnlRead.ResumeLayout(False)
		Me.pnlRead1.ResumeLayout(False)
		Me.ResumeLayout(False)

	End Sub
#End Region 
End Class
