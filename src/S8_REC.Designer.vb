Partial Class S8_REC
#Region "Windows Form Designer generated code "
	Public Sub New()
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
	Public WithEvents cmdOK As System.Windows.Forms.Button
	Friend WithEvents pnlMe As System.Windows.Forms.Panel
	Friend WithEvents opt_2 As System.Windows.Forms.RadioButton
	Friend WithEvents opt_3 As System.Windows.Forms.RadioButton
	Friend WithEvents opt_6 As System.Windows.Forms.RadioButton
	Friend WithEvents opt_12 As System.Windows.Forms.RadioButton
	Friend WithEvents lb2 As System.Windows.Forms.Label
	Friend WithEvents lb1 As System.Windows.Forms.Label
	Friend WithEvents Label2 As System.Windows.Forms.Label
	Friend WithEvents opt_1 As System.Windows.Forms.RadioButton
	Friend WithEvents opt_240 As System.Windows.Forms.RadioButton
	Friend WithEvents opt_120 As System.Windows.Forms.RadioButton
	Friend WithEvents opt_60 As System.Windows.Forms.RadioButton
	Friend WithEvents opt_24 As System.Windows.Forms.RadioButton
	Friend WithEvents opt_360 As System.Windows.Forms.RadioButton
	Friend WithEvents Panel3 As System.Windows.Forms.Panel
	Friend WithEvents Panel5 As System.Windows.Forms.Panel
	Friend WithEvents Label6 As System.Windows.Forms.Label
	Friend WithEvents Panel4 As System.Windows.Forms.Panel
	Friend WithEvents Panel6 As System.Windows.Forms.Panel
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(S8_REC))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdOK = New System.Windows.Forms.Button()
        Me.cmdExit = New System.Windows.Forms.Button()
        Me.ImageList_Exit = New System.Windows.Forms.ImageList(Me.components)
        Me.pnlMe = New System.Windows.Forms.Panel()
        Me.lbMe = New System.Windows.Forms.Label()
        Me.opt_2 = New System.Windows.Forms.RadioButton()
        Me.opt_3 = New System.Windows.Forms.RadioButton()
        Me.opt_6 = New System.Windows.Forms.RadioButton()
        Me.opt_12 = New System.Windows.Forms.RadioButton()
        Me.opt_1 = New System.Windows.Forms.RadioButton()
        Me.lb2 = New System.Windows.Forms.Label()
        Me.lb1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.opt_24 = New System.Windows.Forms.RadioButton()
        Me.opt_60 = New System.Windows.Forms.RadioButton()
        Me.opt_120 = New System.Windows.Forms.RadioButton()
        Me.opt_240 = New System.Windows.Forms.RadioButton()
        Me.opt_360 = New System.Windows.Forms.RadioButton()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.pnlMe.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.SuspendLayout()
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
        Me.cmdOK.Image = CType(resources.GetObject("cmdOK.Image"), System.Drawing.Image)
        Me.cmdOK.Location = New System.Drawing.Point(178, 6)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(42, 42)
        Me.cmdOK.TabIndex = 0
        Me.cmdOK.TabStop = False
        Me.cmdOK.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.cmdOK, " create a new file  ")
        Me.cmdOK.UseVisualStyleBackColor = False
        '
        'cmdExit
        '
        Me.cmdExit.BackColor = System.Drawing.Color.Transparent
        Me.cmdExit.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdExit.FlatAppearance.BorderSize = 0
        Me.cmdExit.FlatAppearance.CheckedBackColor = System.Drawing.Color.Transparent
        Me.cmdExit.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Red
        Me.cmdExit.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Red
        Me.cmdExit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdExit.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdExit.ForeColor = System.Drawing.Color.Black
        Me.cmdExit.ImageIndex = 0
        Me.cmdExit.ImageList = Me.ImageList_Exit
        Me.cmdExit.Location = New System.Drawing.Point(278, 4)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.Size = New System.Drawing.Size(48, 32)
        Me.cmdExit.TabIndex = 3
        Me.cmdExit.TabStop = False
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
        'pnlMe
        '
        Me.pnlMe.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(90, Byte), Integer), CType(CType(158, Byte), Integer))
        Me.pnlMe.Controls.Add(Me.cmdExit)
        Me.pnlMe.Controls.Add(Me.lbMe)
        Me.pnlMe.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlMe.Location = New System.Drawing.Point(0, 0)
        Me.pnlMe.Name = "pnlMe"
        Me.pnlMe.Size = New System.Drawing.Size(330, 40)
        Me.pnlMe.TabIndex = 162
        '
        'lbMe
        '
        Me.lbMe.AutoSize = True
        Me.lbMe.BackColor = System.Drawing.Color.Transparent
        Me.lbMe.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbMe.ForeColor = System.Drawing.Color.White
        Me.lbMe.Location = New System.Drawing.Point(16, 12)
        Me.lbMe.Name = "lbMe"
        Me.lbMe.Size = New System.Drawing.Size(103, 17)
        Me.lbMe.TabIndex = 1
        Me.lbMe.Text = "New Torrirel-file "
        Me.lbMe.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'opt_2
        '
        Me.opt_2.BackColor = System.Drawing.Color.Transparent
        Me.opt_2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opt_2.Location = New System.Drawing.Point(32, 65)
        Me.opt_2.Name = "opt_2"
        Me.opt_2.Size = New System.Drawing.Size(176, 20)
        Me.opt_2.TabIndex = 0
        Me.opt_2.Text = "       4 hours,            2 sec"
        Me.opt_2.UseVisualStyleBackColor = False
        '
        'opt_3
        '
        Me.opt_3.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opt_3.Location = New System.Drawing.Point(32, 91)
        Me.opt_3.Name = "opt_3"
        Me.opt_3.Size = New System.Drawing.Size(176, 20)
        Me.opt_3.TabIndex = 1
        Me.opt_3.Text = "       6 hours,            3 sec"
        Me.opt_3.UseVisualStyleBackColor = True
        '
        'opt_6
        '
        Me.opt_6.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opt_6.Location = New System.Drawing.Point(32, 117)
        Me.opt_6.Name = "opt_6"
        Me.opt_6.Size = New System.Drawing.Size(176, 20)
        Me.opt_6.TabIndex = 2
        Me.opt_6.Text = "     12 hours,            6 sec"
        Me.opt_6.UseVisualStyleBackColor = True
        '
        'opt_12
        '
        Me.opt_12.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opt_12.Location = New System.Drawing.Point(32, 143)
        Me.opt_12.Name = "opt_12"
        Me.opt_12.Size = New System.Drawing.Size(176, 20)
        Me.opt_12.TabIndex = 3
        Me.opt_12.Text = "       1 day,              12 sec"
        Me.opt_12.UseVisualStyleBackColor = True
        '
        'opt_1
        '
        Me.opt_1.BackColor = System.Drawing.Color.Transparent
        Me.opt_1.Checked = True
        Me.opt_1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opt_1.Location = New System.Drawing.Point(32, 39)
        Me.opt_1.Name = "opt_1"
        Me.opt_1.Size = New System.Drawing.Size(176, 20)
        Me.opt_1.TabIndex = 119
        Me.opt_1.TabStop = True
        Me.opt_1.Text = "       2 hours,            1 sec"
        Me.opt_1.UseVisualStyleBackColor = False
        '
        'lb2
        '
        Me.lb2.AutoSize = True
        Me.lb2.BackColor = System.Drawing.Color.Transparent
        Me.lb2.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb2.Location = New System.Drawing.Point(18, 433)
        Me.lb2.Name = "lb2"
        Me.lb2.Size = New System.Drawing.Size(19, 21)
        Me.lb2.TabIndex = 166
        Me.lb2.Text = "2"
        '
        'lb1
        '
        Me.lb1.AutoSize = True
        Me.lb1.BackColor = System.Drawing.Color.Transparent
        Me.lb1.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb1.Location = New System.Drawing.Point(18, 123)
        Me.lb1.Name = "lb1"
        Me.lb1.Size = New System.Drawing.Size(19, 21)
        Me.lb1.TabIndex = 165
        Me.lb1.Text = "1"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(20, 17)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(152, 20)
        Me.Label2.TabIndex = 117
        Me.Label2.Text = "create new Torrirel-file "
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'opt_24
        '
        Me.opt_24.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opt_24.Location = New System.Drawing.Point(32, 169)
        Me.opt_24.Name = "opt_24"
        Me.opt_24.Size = New System.Drawing.Size(176, 20)
        Me.opt_24.TabIndex = 120
        Me.opt_24.Text = "       2 days,            24 sec"
        Me.opt_24.UseVisualStyleBackColor = True
        '
        'opt_60
        '
        Me.opt_60.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opt_60.Location = New System.Drawing.Point(32, 195)
        Me.opt_60.Name = "opt_60"
        Me.opt_60.Size = New System.Drawing.Size(176, 20)
        Me.opt_60.TabIndex = 121
        Me.opt_60.Text = "       5 days,            60 sec"
        Me.opt_60.UseVisualStyleBackColor = True
        '
        'opt_120
        '
        Me.opt_120.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opt_120.Location = New System.Drawing.Point(32, 221)
        Me.opt_120.Name = "opt_120"
        Me.opt_120.Size = New System.Drawing.Size(176, 20)
        Me.opt_120.TabIndex = 122
        Me.opt_120.Text = "     10 days,          120 sec"
        Me.opt_120.UseVisualStyleBackColor = True
        '
        'opt_240
        '
        Me.opt_240.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opt_240.Location = New System.Drawing.Point(32, 247)
        Me.opt_240.Name = "opt_240"
        Me.opt_240.Size = New System.Drawing.Size(176, 20)
        Me.opt_240.TabIndex = 123
        Me.opt_240.Text = "     20 days,          240 sec"
        Me.opt_240.UseVisualStyleBackColor = True
        '
        'opt_360
        '
        Me.opt_360.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opt_360.Location = New System.Drawing.Point(32, 273)
        Me.opt_360.Name = "opt_360"
        Me.opt_360.Size = New System.Drawing.Size(176, 20)
        Me.opt_360.TabIndex = 124
        Me.opt_360.Text = "     30 days,          360 sec"
        Me.opt_360.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.White
        Me.Panel3.Controls.Add(Me.Panel5)
        Me.Panel3.Location = New System.Drawing.Point(44, 85)
        Me.Panel3.Margin = New System.Windows.Forms.Padding(4, 8, 4, 8)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Padding = New System.Windows.Forms.Padding(1)
        Me.Panel3.Size = New System.Drawing.Size(241, 317)
        Me.Panel3.TabIndex = 224
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(227, Byte), Integer), CType(CType(236, Byte), Integer))
        Me.Panel5.Controls.Add(Me.opt_360)
        Me.Panel5.Controls.Add(Me.Label6)
        Me.Panel5.Controls.Add(Me.opt_240)
        Me.Panel5.Controls.Add(Me.opt_1)
        Me.Panel5.Controls.Add(Me.opt_120)
        Me.Panel5.Controls.Add(Me.opt_6)
        Me.Panel5.Controls.Add(Me.opt_60)
        Me.Panel5.Controls.Add(Me.opt_12)
        Me.Panel5.Controls.Add(Me.opt_24)
        Me.Panel5.Controls.Add(Me.opt_3)
        Me.Panel5.Controls.Add(Me.opt_2)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel5.Location = New System.Drawing.Point(1, 1)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(239, 315)
        Me.Panel5.TabIndex = 0
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.FromArgb(CType(CType(206, Byte), Integer), CType(CType(211, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.Label6.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(0, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(239, 25)
        Me.Label6.TabIndex = 2
        Me.Label6.Text = "       maximum length,        sampling"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.White
        Me.Panel4.Controls.Add(Me.Panel6)
        Me.Panel4.Location = New System.Drawing.Point(44, 418)
        Me.Panel4.Margin = New System.Windows.Forms.Padding(4, 8, 4, 8)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Padding = New System.Windows.Forms.Padding(1)
        Me.Panel4.Size = New System.Drawing.Size(241, 56)
        Me.Panel4.TabIndex = 226
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(227, Byte), Integer), CType(CType(236, Byte), Integer))
        Me.Panel6.Controls.Add(Me.Label2)
        Me.Panel6.Controls.Add(Me.cmdOK)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel6.Location = New System.Drawing.Point(1, 1)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(239, 54)
        Me.Panel6.TabIndex = 0
        '
        'S8_REC
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 16)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(201, Byte), Integer), CType(CType(211, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(330, 724)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.lb2)
        Me.Controls.Add(Me.lb1)
        Me.Controls.Add(Me.pnlMe)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(115, 134)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "S8_REC"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.pnlMe.ResumeLayout(False)
        Me.pnlMe.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
	Private Shared m_vb6FormDefInstance As S8_REC
	Private Shared m_InitializingDefInstance As Boolean
	Public Shared Property DefInstance() As S8_REC
		Get
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New S8_REC
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set
			m_vb6FormDefInstance = Value
		End Set
	End Property
	Friend WithEvents ImageList_Exit As System.Windows.Forms.ImageList
	Friend WithEvents lbMe As System.Windows.Forms.Label
	Public WithEvents cmdExit As System.Windows.Forms.Button
#End Region 
End Class
