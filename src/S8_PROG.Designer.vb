<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class S8_PROG
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		Try
			If Disposing Then
				If Not components Is Nothing Then
					components.Dispose()
				End If
			End If
		Finally
			MyBase.Dispose(Disposing)
		End Try
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(S8_PROG))
		Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
		Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
		Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
		Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
		Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
		Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
		Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
		Me.pnlMe = New System.Windows.Forms.Panel
		Me.cmdHelp = New System.Windows.Forms.Button
		Me.lbMe = New System.Windows.Forms.Label
		Me.lbFontText = New System.Windows.Forms.Label
		Me.lbFontColor = New System.Windows.Forms.Label
		Me.cmdExit = New System.Windows.Forms.Button
		Me.ImageList_Exit = New System.Windows.Forms.ImageList(Me.components)
		Me.pnlCmd = New System.Windows.Forms.Panel
		Me.cmdOK = New System.Windows.Forms.Button
		Me.cmdSave = New System.Windows.Forms.Button
		Me.cmdNew = New System.Windows.Forms.Button
		Me.cmdOpen = New System.Windows.Forms.Button
		Me.fgProg = New System.Windows.Forms.DataGridView
		Me.cStep = New System.Windows.Forms.DataGridViewTextBoxColumn
		Me.cTime = New System.Windows.Forms.DataGridViewTextBoxColumn
		Me.cSet = New System.Windows.Forms.DataGridViewTextBoxColumn
		Me.cCtrl = New System.Windows.Forms.DataGridViewTextBoxColumn
		Me.cIncr = New System.Windows.Forms.DataGridViewTextBoxColumn
		Me.cboStat = New System.Windows.Forms.ComboBox
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me.pnlMe.SuspendLayout()
		Me.pnlCmd.SuspendLayout()
		CType(Me.fgProg, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'pnlMe
		'
		Me.pnlMe.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(90, Byte), Integer), CType(CType(158, Byte), Integer))
		Me.pnlMe.Controls.Add(Me.cmdHelp)
		Me.pnlMe.Controls.Add(Me.lbMe)
		Me.pnlMe.Controls.Add(Me.lbFontText)
		Me.pnlMe.Controls.Add(Me.lbFontColor)
		Me.pnlMe.Controls.Add(Me.cmdExit)
		Me.pnlMe.Dock = System.Windows.Forms.DockStyle.Top
		Me.pnlMe.Location = New System.Drawing.Point(0, 0)
		Me.pnlMe.Name = "pnlMe"
		Me.pnlMe.Size = New System.Drawing.Size(518, 40)
		Me.pnlMe.TabIndex = 163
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
		Me.cmdHelp.Location = New System.Drawing.Point(383, 4)
		Me.cmdHelp.Name = "cmdHelp"
		Me.cmdHelp.Size = New System.Drawing.Size(32, 32)
		Me.cmdHelp.TabIndex = 170
		Me.cmdHelp.TabStop = False
		Me.cmdHelp.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.ToolTip1.SetToolTip(Me.cmdHelp, " help ")
		Me.cmdHelp.UseVisualStyleBackColor = False
		Me.cmdHelp.Visible = False
		'
		'lbMe
		'
		Me.lbMe.AutoSize = True
		Me.lbMe.BackColor = System.Drawing.Color.Transparent
		Me.lbMe.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbMe.ForeColor = System.Drawing.Color.White
		Me.lbMe.Location = New System.Drawing.Point(16, 12)
		Me.lbMe.Name = "lbMe"
		Me.lbMe.Size = New System.Drawing.Size(121, 17)
		Me.lbMe.TabIndex = 1
		Me.lbMe.Text = "Controller Program"
		Me.lbMe.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'lbFontText
		'
		Me.lbFontText.AutoSize = True
		Me.lbFontText.BackColor = System.Drawing.Color.Transparent
		Me.lbFontText.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbFontText.Location = New System.Drawing.Point(276, 11)
		Me.lbFontText.Name = "lbFontText"
		Me.lbFontText.Size = New System.Drawing.Size(14, 17)
		Me.lbFontText.TabIndex = 169
		Me.lbFontText.Text = "F"
		Me.lbFontText.Visible = False
		'
		'lbFontColor
		'
		Me.lbFontColor.AutoSize = True
		Me.lbFontColor.BackColor = System.Drawing.Color.Transparent
		Me.lbFontColor.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbFontColor.Location = New System.Drawing.Point(229, 11)
		Me.lbFontColor.Name = "lbFontColor"
		Me.lbFontColor.Size = New System.Drawing.Size(17, 18)
		Me.lbFontColor.TabIndex = 168
		Me.lbFontColor.Text = "F"
		Me.lbFontColor.Visible = False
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
		Me.cmdExit.Location = New System.Drawing.Point(466, 4)
		Me.cmdExit.Name = "cmdExit"
		Me.cmdExit.Size = New System.Drawing.Size(48, 32)
		Me.cmdExit.TabIndex = 3
		Me.cmdExit.TabStop = False
		Me.cmdExit.UseVisualStyleBackColor = False
		'
		'ImageList_Exit
		'
		Me.ImageList_Exit.ImageStream = CType(resources.GetObject("ImageList_Exit.ImageStream"), System.Windows.Forms.ImageListStreamer)
		Me.ImageList_Exit.TransparentColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
		Me.ImageList_Exit.Images.SetKeyName(0, "W10_Exit_0.png")
		Me.ImageList_Exit.Images.SetKeyName(1, "W10_Exit_1.png")
		'
		'pnlCmd
		'
		Me.pnlCmd.BackColor = System.Drawing.Color.FromArgb(CType(CType(147, Byte), Integer), CType(CType(180, Byte), Integer), CType(CType(217, Byte), Integer))
		Me.pnlCmd.Controls.Add(Me.cmdOK)
		Me.pnlCmd.Controls.Add(Me.cmdSave)
		Me.pnlCmd.Controls.Add(Me.cmdNew)
		Me.pnlCmd.Controls.Add(Me.cmdOpen)
		Me.pnlCmd.Cursor = System.Windows.Forms.Cursors.Default
		Me.pnlCmd.Dock = System.Windows.Forms.DockStyle.Right
		Me.pnlCmd.ForeColor = System.Drawing.SystemColors.ControlText
		Me.pnlCmd.Location = New System.Drawing.Point(462, 40)
		Me.pnlCmd.Name = "pnlCmd"
		Me.pnlCmd.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.pnlCmd.Size = New System.Drawing.Size(56, 661)
		Me.pnlCmd.TabIndex = 223
		Me.pnlCmd.TabStop = True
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
		Me.cmdOK.Location = New System.Drawing.Point(8, 31)
		Me.cmdOK.Name = "cmdOK"
		Me.cmdOK.Size = New System.Drawing.Size(42, 42)
		Me.cmdOK.TabIndex = 178
		Me.cmdOK.TabStop = False
		Me.cmdOK.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.ToolTip1.SetToolTip(Me.cmdOK, " check and write to Torrirel-file ")
		Me.cmdOK.UseVisualStyleBackColor = False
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
		Me.cmdSave.Location = New System.Drawing.Point(8, 175)
		Me.cmdSave.Name = "cmdSave"
		Me.cmdSave.Size = New System.Drawing.Size(42, 42)
		Me.cmdSave.TabIndex = 177
		Me.cmdSave.TabStop = False
		Me.cmdSave.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.ToolTip1.SetToolTip(Me.cmdSave, " check and save to a program-file ")
		Me.cmdSave.UseVisualStyleBackColor = False
		'
		'cmdNew
		'
		Me.cmdNew.BackColor = System.Drawing.Color.Transparent
		Me.cmdNew.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdNew.FlatAppearance.BorderColor = System.Drawing.Color.White
		Me.cmdNew.FlatAppearance.CheckedBackColor = System.Drawing.Color.Transparent
		Me.cmdNew.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
		Me.cmdNew.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
		Me.cmdNew.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.cmdNew.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdNew.Image = CType(resources.GetObject("cmdNew.Image"), System.Drawing.Image)
		Me.cmdNew.Location = New System.Drawing.Point(8, 79)
		Me.cmdNew.Name = "cmdNew"
		Me.cmdNew.Size = New System.Drawing.Size(42, 42)
		Me.cmdNew.TabIndex = 176
		Me.cmdNew.TabStop = False
		Me.cmdNew.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.ToolTip1.SetToolTip(Me.cmdNew, " new program ")
		Me.cmdNew.UseVisualStyleBackColor = False
		'
		'cmdOpen
		'
		Me.cmdOpen.BackColor = System.Drawing.Color.Transparent
		Me.cmdOpen.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdOpen.FlatAppearance.BorderColor = System.Drawing.Color.White
		Me.cmdOpen.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
		Me.cmdOpen.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
		Me.cmdOpen.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.cmdOpen.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdOpen.Image = CType(resources.GetObject("cmdOpen.Image"), System.Drawing.Image)
		Me.cmdOpen.Location = New System.Drawing.Point(8, 127)
		Me.cmdOpen.Name = "cmdOpen"
		Me.cmdOpen.Size = New System.Drawing.Size(42, 42)
		Me.cmdOpen.TabIndex = 1
		Me.cmdOpen.TabStop = False
		Me.cmdOpen.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.ToolTip1.SetToolTip(Me.cmdOpen, " open a program-file ")
		Me.cmdOpen.UseVisualStyleBackColor = False
		'
		'fgProg
		'
		Me.fgProg.AllowUserToAddRows = False
		Me.fgProg.AllowUserToDeleteRows = False
		Me.fgProg.AllowUserToResizeColumns = False
		Me.fgProg.AllowUserToResizeRows = False
		Me.fgProg.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(235, Byte), Integer))
		Me.fgProg.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.fgProg.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableWithoutHeaderText
		Me.fgProg.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
		DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
		DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(220, Byte), Integer))
		DataGridViewCellStyle1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		DataGridViewCellStyle1.ForeColor = System.Drawing.Color.Black
		DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
		DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
		DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
		Me.fgProg.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
		Me.fgProg.ColumnHeadersHeight = 30
		Me.fgProg.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
		Me.fgProg.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.cStep, Me.cTime, Me.cSet, Me.cCtrl, Me.cIncr})
		DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
		DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
		DataGridViewCellStyle2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Black
		DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
		DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
		DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
		Me.fgProg.DefaultCellStyle = DataGridViewCellStyle2
		Me.fgProg.Dock = System.Windows.Forms.DockStyle.Fill
		Me.fgProg.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
		Me.fgProg.EnableHeadersVisualStyles = False
		Me.fgProg.GridColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(235, Byte), Integer))
		Me.fgProg.Location = New System.Drawing.Point(0, 40)
		Me.fgProg.MultiSelect = False
		Me.fgProg.Name = "fgProg"
		Me.fgProg.RowHeadersVisible = False
		Me.fgProg.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
		DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
		DataGridViewCellStyle3.BackColor = System.Drawing.Color.White
		DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Black
		DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.White
		DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.Black
		Me.fgProg.RowsDefaultCellStyle = DataGridViewCellStyle3
		Me.fgProg.RowTemplate.Height = 20
		Me.fgProg.ScrollBars = System.Windows.Forms.ScrollBars.None
		Me.fgProg.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
		Me.fgProg.ShowCellErrors = False
		Me.fgProg.ShowCellToolTips = False
		Me.fgProg.ShowEditingIcon = False
		Me.fgProg.ShowRowErrors = False
		Me.fgProg.Size = New System.Drawing.Size(462, 661)
		Me.fgProg.TabIndex = 224
		Me.fgProg.TabStop = False
		Me.fgProg.Visible = False
		'
		'cStep
		'
		DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
		Me.cStep.DefaultCellStyle = DataGridViewCellStyle4
		Me.cStep.Frozen = True
		Me.cStep.HeaderText = "step"
		Me.cStep.Name = "cStep"
		Me.cStep.ReadOnly = True
		Me.cStep.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
		Me.cStep.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
		Me.cStep.Width = 40
		'
		'cTime
		'
		DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
		Me.cTime.DefaultCellStyle = DataGridViewCellStyle5
		Me.cTime.Frozen = True
		Me.cTime.HeaderText = "interval [min]"
		Me.cTime.Name = "cTime"
		Me.cTime.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
		Me.cTime.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
		'
		'cSet
		'
		DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
		Me.cSet.DefaultCellStyle = DataGridViewCellStyle6
		Me.cSet.Frozen = True
		Me.cSet.HeaderText = "setpoint [°C]"
		Me.cSet.Name = "cSet"
		Me.cSet.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
		Me.cSet.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
		'
		'cCtrl
		'
		Me.cCtrl.Frozen = True
		Me.cCtrl.HeaderText = "controller"
		Me.cCtrl.Name = "cCtrl"
		Me.cCtrl.ReadOnly = True
		Me.cCtrl.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
		Me.cCtrl.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
		'
		'cIncr
		'
		DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
		Me.cIncr.DefaultCellStyle = DataGridViewCellStyle7
		Me.cIncr.Frozen = True
		Me.cIncr.HeaderText = "incr.  [°C/min]"
		Me.cIncr.Name = "cIncr"
		Me.cIncr.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
		Me.cIncr.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
		'
		'cboStat
		'
		Me.cboStat.BackColor = System.Drawing.Color.White
		Me.cboStat.Cursor = System.Windows.Forms.Cursors.Default
		Me.cboStat.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawVariable
		Me.cboStat.DropDownHeight = 150
		Me.cboStat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboStat.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.cboStat.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboStat.ForeColor = System.Drawing.Color.Black
		Me.cboStat.IntegralHeight = False
		Me.cboStat.ItemHeight = 30
		Me.cboStat.Location = New System.Drawing.Point(180, 332)
		Me.cboStat.Margin = New System.Windows.Forms.Padding(0)
		Me.cboStat.Name = "cboStat"
		Me.cboStat.Size = New System.Drawing.Size(97, 36)
		Me.cboStat.TabIndex = 225
		Me.cboStat.Visible = False
		'
		'S8_PROG
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(201, Byte), Integer), CType(CType(211, Byte), Integer), CType(CType(224, Byte), Integer))
		Me.ClientSize = New System.Drawing.Size(518, 701)
		Me.ControlBox = False
		Me.Controls.Add(Me.cboStat)
		Me.Controls.Add(Me.fgProg)
		Me.Controls.Add(Me.pnlCmd)
		Me.Controls.Add(Me.pnlMe)
		Me.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.ForeColor = System.Drawing.Color.Black
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.KeyPreview = True
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "S8_PROG"
		Me.ShowIcon = False
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.pnlMe.ResumeLayout(False)
		Me.pnlMe.PerformLayout()
		Me.pnlCmd.ResumeLayout(False)
		CType(Me.fgProg, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)

	End Sub
    Friend WithEvents pnlMe As System.Windows.Forms.Panel
    Public WithEvents cmdExit As System.Windows.Forms.Button
    Friend WithEvents lbMe As System.Windows.Forms.Label
    Friend WithEvents ImageList_Exit As System.Windows.Forms.ImageList
    Public WithEvents pnlCmd As System.Windows.Forms.Panel
    Public WithEvents cmdOpen As System.Windows.Forms.Button
    Public WithEvents cmdNew As System.Windows.Forms.Button
    Public WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents fgProg As System.Windows.Forms.DataGridView
    Public WithEvents cboStat As System.Windows.Forms.ComboBox
    Friend WithEvents lbFontText As System.Windows.Forms.Label
    Friend WithEvents lbFontColor As System.Windows.Forms.Label
    Public WithEvents cmdOK As System.Windows.Forms.Button
    Friend WithEvents cStep As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cTime As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cSet As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cCtrl As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cIncr As System.Windows.Forms.DataGridViewTextBoxColumn
    Public WithEvents cmdHelp As System.Windows.Forms.Button
#End Region
End Class
