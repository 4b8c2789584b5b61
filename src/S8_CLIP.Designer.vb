<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class S8_CLIP
#Region "Windows Form Designer generated code "
	Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		Try
			If Disposing AndAlso components IsNot Nothing Then
				components.Dispose()
			End If
		Finally
			MyBase.Dispose(Disposing)
		End Try
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public WithEvents ToolTip1 As System.Windows.Forms.ToolTip
	Friend WithEvents ImageList_Exit As System.Windows.Forms.ImageList
	Friend WithEvents pnlMe As System.Windows.Forms.Panel
	Public WithEvents cmdExit As System.Windows.Forms.Button
	Public WithEvents Trigger As System.Windows.Forms.Label
	Friend WithEvents lbMe As System.Windows.Forms.Label
	Public WithEvents pnlCmd As System.Windows.Forms.Panel
	Public WithEvents cmdClip As System.Windows.Forms.Button
	Friend WithEvents opt_Graphics As System.Windows.Forms.RadioButton
	Friend WithEvents opt_Assignment As System.Windows.Forms.RadioButton
	Friend WithEvents opt_Information As System.Windows.Forms.RadioButton
	Friend WithEvents opt_Data As System.Windows.Forms.RadioButton
	Friend WithEvents pnlOptions As System.Windows.Forms.Panel
	Friend WithEvents opt_Comma As System.Windows.Forms.RadioButton
	Friend WithEvents opt_Tab As System.Windows.Forms.RadioButton
	Friend WithEvents chkDateTime As System.Windows.Forms.CheckBox
	Friend WithEvents opt_Semicolon As System.Windows.Forms.RadioButton
	Public WithEvents cmdSave As System.Windows.Forms.Button
	Friend WithEvents chkHeader As System.Windows.Forms.CheckBox
	Friend WithEvents progress As System.Windows.Forms.ProgressBar

	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(S8_CLIP))
		Me.ImageList_Exit = New System.Windows.Forms.ImageList(Me.components)
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me.cmdExit = New System.Windows.Forms.Button()
		Me.cmdClip = New System.Windows.Forms.Button()
		Me.cmdSave = New System.Windows.Forms.Button()
		Me.pnlMe = New System.Windows.Forms.Panel()
		Me.Trigger = New System.Windows.Forms.Label()
		Me.lbMe = New System.Windows.Forms.Label()
		Me.pnlCmd = New System.Windows.Forms.Panel()
		Me.opt_Graphics = New System.Windows.Forms.RadioButton()
		Me.opt_Assignment = New System.Windows.Forms.RadioButton()
		Me.opt_Information = New System.Windows.Forms.RadioButton()
		Me.opt_Data = New System.Windows.Forms.RadioButton()
		Me.pnlOptions = New System.Windows.Forms.Panel()
		Me.chkHeader = New System.Windows.Forms.CheckBox()
		Me.opt_Semicolon = New System.Windows.Forms.RadioButton()
		Me.opt_Comma = New System.Windows.Forms.RadioButton()
		Me.opt_Tab = New System.Windows.Forms.RadioButton()
		Me.chkDateTime = New System.Windows.Forms.CheckBox()
		Me.progress = New System.Windows.Forms.ProgressBar()
		Me.pnlMe.SuspendLayout()
		Me.pnlCmd.SuspendLayout()
		Me.pnlOptions.SuspendLayout()
		Me.SuspendLayout()
		'
		'ImageList_Exit
		'
		Me.ImageList_Exit.ImageStream = CType(resources.GetObject("ImageList_Exit.ImageStream"), System.Windows.Forms.ImageListStreamer)
		Me.ImageList_Exit.TransparentColor = System.Drawing.Color.FromArgb(224, 224, 224)
		Me.ImageList_Exit.Images.SetKeyName(0, "W10_Exit_0.png")
		Me.ImageList_Exit.Images.SetKeyName(1, "W10_Exit_1.png")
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
		Me.cmdExit.Location = New System.Drawing.Point(443, 4)
		Me.cmdExit.Name = "cmdExit"
		Me.cmdExit.Size = New System.Drawing.Size(48, 32)
		Me.cmdExit.TabIndex = 159
		Me.cmdExit.TabStop = False
		Me.cmdExit.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.ToolTip1.SetToolTip(Me.cmdExit, " close ")
		Me.cmdExit.UseVisualStyleBackColor = False
		'
		'cmdClip
		'
		Me.cmdClip.BackColor = System.Drawing.Color.Transparent
		Me.cmdClip.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdClip.FlatAppearance.BorderColor = System.Drawing.Color.White
		Me.cmdClip.FlatAppearance.CheckedBackColor = System.Drawing.Color.Transparent
		Me.cmdClip.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
		Me.cmdClip.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
		Me.cmdClip.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.cmdClip.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdClip.Image = CType(resources.GetObject("cmdClip.Image"), System.Drawing.Image)
		Me.cmdClip.Location = New System.Drawing.Point(8, 57)
		Me.cmdClip.Name = "cmdClip"
		Me.cmdClip.Size = New System.Drawing.Size(42, 42)
		Me.cmdClip.TabIndex = 68
		Me.cmdClip.TabStop = False
		Me.cmdClip.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.ToolTip1.SetToolTip(Me.cmdClip, " send to clipboard ")
		Me.cmdClip.UseVisualStyleBackColor = False
		'
		'cmdSave
		'
		Me.cmdSave.BackColor = System.Drawing.Color.Transparent
		Me.cmdSave.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdSave.FlatAppearance.BorderColor = System.Drawing.Color.White
		Me.cmdSave.FlatAppearance.CheckedBackColor = System.Drawing.Color.Transparent
		Me.cmdSave.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
		Me.cmdSave.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
		Me.cmdSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.cmdSave.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdSave.Image = CType(resources.GetObject("cmdSave.Image"), System.Drawing.Image)
		Me.cmdSave.Location = New System.Drawing.Point(8, 8)
		Me.cmdSave.Margin = New System.Windows.Forms.Padding(4)
		Me.cmdSave.Name = "cmdSave"
		Me.cmdSave.Size = New System.Drawing.Size(42, 42)
		Me.cmdSave.TabIndex = 160
		Me.cmdSave.TabStop = False
		Me.cmdSave.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.ToolTip1.SetToolTip(Me.cmdSave, " write data to text-file ")
		Me.cmdSave.UseVisualStyleBackColor = False
		'
		'pnlMe
		'
		Me.pnlMe.BackColor = System.Drawing.Color.FromArgb(0, 90, 158)
		Me.pnlMe.Controls.Add(Me.cmdExit)
		Me.pnlMe.Controls.Add(Me.Trigger)
		Me.pnlMe.Controls.Add(Me.lbMe)
		Me.pnlMe.Dock = System.Windows.Forms.DockStyle.Top
		Me.pnlMe.Location = New System.Drawing.Point(0, 0)
		Me.pnlMe.Name = "pnlMe"
		Me.pnlMe.Size = New System.Drawing.Size(495, 40)
		Me.pnlMe.TabIndex = 192
		'
		'Trigger
		'
		Me.Trigger.BackColor = System.Drawing.Color.Yellow
		Me.Trigger.Cursor = System.Windows.Forms.Cursors.Default
		Me.Trigger.ForeColor = System.Drawing.Color.Black
		Me.Trigger.Location = New System.Drawing.Point(723, 18)
		Me.Trigger.Name = "Trigger"
		Me.Trigger.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Trigger.Size = New System.Drawing.Size(13, 13)
		Me.Trigger.TabIndex = 23
		Me.Trigger.Visible = False
		'
		'lbMe
		'
		Me.lbMe.AutoSize = True
		Me.lbMe.BackColor = System.Drawing.Color.Transparent
		Me.lbMe.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbMe.ForeColor = System.Drawing.Color.White
		Me.lbMe.Location = New System.Drawing.Point(18, 12)
		Me.lbMe.Name = "lbMe"
		Me.lbMe.Size = New System.Drawing.Size(46, 17)
		Me.lbMe.TabIndex = 157
		Me.lbMe.Text = "Export"
		Me.lbMe.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'pnlCmd
		'
		Me.pnlCmd.BackColor = System.Drawing.Color.FromArgb(147, 180, 217)
		Me.pnlCmd.Controls.Add(Me.cmdSave)
		Me.pnlCmd.Controls.Add(Me.cmdClip)
		Me.pnlCmd.Cursor = System.Windows.Forms.Cursors.Default
		Me.pnlCmd.Dock = System.Windows.Forms.DockStyle.Right
		Me.pnlCmd.ForeColor = System.Drawing.SystemColors.ControlText
		Me.pnlCmd.Location = New System.Drawing.Point(437, 40)
		Me.pnlCmd.Name = "pnlCmd"
		Me.pnlCmd.Size = New System.Drawing.Size(58, 231)
		Me.pnlCmd.TabIndex = 193
		'
		'opt_Graphics
		'
		Me.opt_Graphics.BackColor = System.Drawing.Color.FromArgb(224, 224, 224)
		Me.opt_Graphics.Location = New System.Drawing.Point(230, 96)
		Me.opt_Graphics.Margin = New System.Windows.Forms.Padding(6)
		Me.opt_Graphics.Name = "opt_Graphics"
		Me.opt_Graphics.Size = New System.Drawing.Size(178, 32)
		Me.opt_Graphics.TabIndex = 194
		Me.opt_Graphics.Text = "  Graphics - image"
		Me.opt_Graphics.UseVisualStyleBackColor = False
		'
		'opt_Assignment
		'
		Me.opt_Assignment.BackColor = System.Drawing.Color.FromArgb(224, 224, 224)
		Me.opt_Assignment.Location = New System.Drawing.Point(230, 184)
		Me.opt_Assignment.Margin = New System.Windows.Forms.Padding(6)
		Me.opt_Assignment.Name = "opt_Assignment"
		Me.opt_Assignment.Size = New System.Drawing.Size(178, 32)
		Me.opt_Assignment.TabIndex = 195
		Me.opt_Assignment.Text = "  Assignments - image"
		Me.opt_Assignment.UseVisualStyleBackColor = False
		'
		'opt_Information
		'
		Me.opt_Information.BackColor = System.Drawing.Color.FromArgb(224, 224, 224)
		Me.opt_Information.Location = New System.Drawing.Point(230, 140)
		Me.opt_Information.Margin = New System.Windows.Forms.Padding(6)
		Me.opt_Information.Name = "opt_Information"
		Me.opt_Information.Size = New System.Drawing.Size(178, 32)
		Me.opt_Information.TabIndex = 196
		Me.opt_Information.Text = "  Information - image"
		Me.opt_Information.UseVisualStyleBackColor = False
		'
		'opt_Data
		'
		Me.opt_Data.BackColor = System.Drawing.Color.FromArgb(224, 224, 224)
		Me.opt_Data.Checked = True
		Me.opt_Data.Image = CType(resources.GetObject("opt_Data.Image"), System.Drawing.Image)
		Me.opt_Data.Location = New System.Drawing.Point(230, 52)
		Me.opt_Data.Margin = New System.Windows.Forms.Padding(6)
		Me.opt_Data.Name = "opt_Data"
		Me.opt_Data.Size = New System.Drawing.Size(178, 32)
		Me.opt_Data.TabIndex = 197
		Me.opt_Data.TabStop = True
		Me.opt_Data.Text = "  Data"
		Me.opt_Data.UseVisualStyleBackColor = False
		'
		'pnlOptions
		'
		Me.pnlOptions.BackColor = System.Drawing.Color.FromArgb(224, 224, 224)
		Me.pnlOptions.Controls.Add(Me.chkHeader)
		Me.pnlOptions.Controls.Add(Me.opt_Semicolon)
		Me.pnlOptions.Controls.Add(Me.opt_Comma)
		Me.pnlOptions.Controls.Add(Me.opt_Tab)
		Me.pnlOptions.Controls.Add(Me.chkDateTime)
		Me.pnlOptions.Dock = System.Windows.Forms.DockStyle.Left
		Me.pnlOptions.Location = New System.Drawing.Point(0, 40)
		Me.pnlOptions.Name = "pnlOptions"
		Me.pnlOptions.Size = New System.Drawing.Size(206, 231)
		Me.pnlOptions.TabIndex = 198
		Me.pnlOptions.Visible = False
		'
		'chkHeader
		'
		Me.chkHeader.BackColor = System.Drawing.Color.FromArgb(237, 238, 239)
		Me.chkHeader.Checked = True
		Me.chkHeader.CheckState = System.Windows.Forms.CheckState.Checked
		Me.chkHeader.Location = New System.Drawing.Point(17, 144)
		Me.chkHeader.Margin = New System.Windows.Forms.Padding(6)
		Me.chkHeader.Name = "chkHeader"
		Me.chkHeader.Size = New System.Drawing.Size(176, 32)
		Me.chkHeader.TabIndex = 4
		Me.chkHeader.Text = " add header "
		Me.chkHeader.UseVisualStyleBackColor = False
		'
		'opt_Semicolon
		'
		Me.opt_Semicolon.BackColor = System.Drawing.Color.FromArgb(237, 238, 239)
		Me.opt_Semicolon.Location = New System.Drawing.Point(17, 100)
		Me.opt_Semicolon.Margin = New System.Windows.Forms.Padding(6)
		Me.opt_Semicolon.Name = "opt_Semicolon"
		Me.opt_Semicolon.Size = New System.Drawing.Size(176, 32)
		Me.opt_Semicolon.TabIndex = 3
		Me.opt_Semicolon.Text = " delimiter = Semicolon"
		Me.opt_Semicolon.UseVisualStyleBackColor = False
		'
		'opt_Comma
		'
		Me.opt_Comma.BackColor = System.Drawing.Color.FromArgb(237, 238, 239)
		Me.opt_Comma.Location = New System.Drawing.Point(17, 56)
		Me.opt_Comma.Margin = New System.Windows.Forms.Padding(6)
		Me.opt_Comma.Name = "opt_Comma"
		Me.opt_Comma.Size = New System.Drawing.Size(176, 32)
		Me.opt_Comma.TabIndex = 2
		Me.opt_Comma.Text = " delimiter = Comma"
		Me.opt_Comma.UseVisualStyleBackColor = False
		'
		'opt_Tab
		'
		Me.opt_Tab.BackColor = System.Drawing.Color.FromArgb(237, 238, 239)
		Me.opt_Tab.Checked = True
		Me.opt_Tab.Location = New System.Drawing.Point(17, 12)
		Me.opt_Tab.Margin = New System.Windows.Forms.Padding(6)
		Me.opt_Tab.Name = "opt_Tab"
		Me.opt_Tab.Size = New System.Drawing.Size(176, 32)
		Me.opt_Tab.TabIndex = 1
		Me.opt_Tab.TabStop = True
		Me.opt_Tab.Text = " delimiter = Tab"
		Me.opt_Tab.UseVisualStyleBackColor = False
		'
		'chkDateTime
		'
		Me.chkDateTime.BackColor = System.Drawing.Color.FromArgb(237, 238, 239)
		Me.chkDateTime.Checked = True
		Me.chkDateTime.CheckState = System.Windows.Forms.CheckState.Checked
		Me.chkDateTime.Location = New System.Drawing.Point(17, 188)
		Me.chkDateTime.Margin = New System.Windows.Forms.Padding(6)
		Me.chkDateTime.Name = "chkDateTime"
		Me.chkDateTime.Size = New System.Drawing.Size(176, 32)
		Me.chkDateTime.TabIndex = 0
		Me.chkDateTime.Text = " add date, time column"
		Me.chkDateTime.UseVisualStyleBackColor = False
		'
		'progress
		'
		Me.progress.Location = New System.Drawing.Point(230, 241)
		Me.progress.Name = "progress"
		Me.progress.Size = New System.Drawing.Size(178, 18)
		Me.progress.TabIndex = 199
		Me.progress.Visible = False
		'
		'S8_CLIP
		'
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
		Me.BackColor = System.Drawing.Color.FromArgb(237, 238, 239)
		Me.ClientSize = New System.Drawing.Size(495, 271)
		Me.ControlBox = False
		Me.Controls.Add(Me.progress)
		Me.Controls.Add(Me.pnlOptions)
		Me.Controls.Add(Me.opt_Data)
		Me.Controls.Add(Me.opt_Information)
		Me.Controls.Add(Me.opt_Assignment)
		Me.Controls.Add(Me.opt_Graphics)
		Me.Controls.Add(Me.pnlCmd)
		Me.Controls.Add(Me.pnlMe)
		Me.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.ForeColor = System.Drawing.Color.Black
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.KeyPreview = True
		Me.MaximizeBox = False
		Me.Name = "S8_CLIP"
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.pnlMe.ResumeLayout(False)
		Me.pnlMe.PerformLayout()
		Me.pnlCmd.ResumeLayout(False)
		Me.pnlOptions.ResumeLayout(False)
		Me.ResumeLayout(False)
	End Sub
#End Region
End Class
