<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class S8_VARS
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
				Catch ex As System.Exception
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
	Public WithEvents CmdRefresh As System.Windows.Forms.Button
	Public WithEvents ComIcon As System.Windows.Forms.PictureBox
	Public WithEvents Cnt As System.Windows.Forms.Label
	Public WithEvents pnlCmd As System.Windows.Forms.Panel
	Friend WithEvents pnlMe As System.Windows.Forms.Panel
	Friend WithEvents lbMe As System.Windows.Forms.Label
	Friend WithEvents myTab As System.Windows.Forms.TabControl
	Friend WithEvents tvarlong As System.Windows.Forms.TabPage
	Friend WithEvents tvarshort As System.Windows.Forms.TabPage
	Friend WithEvents tvarchar As System.Windows.Forms.TabPage
	Friend WithEvents tparlong As System.Windows.Forms.TabPage
	Friend WithEvents tparshort As System.Windows.Forms.TabPage
	Friend WithEvents tparchar As System.Windows.Forms.TabPage
	Friend WithEvents fg As System.Windows.Forms.DataGridView
	Friend WithEvents col_b As System.Windows.Forms.DataGridViewTextBoxColumn
	Friend WithEvents col_var As System.Windows.Forms.DataGridViewTextBoxColumn
	Friend WithEvents col_decimal As System.Windows.Forms.DataGridViewTextBoxColumn
	Friend WithEvents col_hex As System.Windows.Forms.DataGridViewTextBoxColumn
	Friend WithEvents col_mnemo As System.Windows.Forms.DataGridViewTextBoxColumn
	Friend WithEvents col_descr As System.Windows.Forms.DataGridViewTextBoxColumn
	Friend WithEvents tvarfloat As System.Windows.Forms.TabPage
	Friend WithEvents tparfloat As System.Windows.Forms.TabPage
	Friend WithEvents ImageList_Exit As System.Windows.Forms.ImageList
	Public WithEvents cmdExit As System.Windows.Forms.Button
	Public WithEvents Trigger As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
Me.components = New System.ComponentModel.Container
Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(S8_VARS))
Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
Me.CmdRefresh = New System.Windows.Forms.Button
Me.ComIcon = New System.Windows.Forms.PictureBox
Me.cmdExit = New System.Windows.Forms.Button
Me.ImageList_Exit = New System.Windows.Forms.ImageList(Me.components)
Me.pnlCmd = New System.Windows.Forms.Panel
Me.Cnt = New System.Windows.Forms.Label
Me.Trigger = New System.Windows.Forms.Label
Me.pnlMe = New System.Windows.Forms.Panel
Me.lbMe = New System.Windows.Forms.Label
Me.myTab = New System.Windows.Forms.TabControl
Me.tvarfloat = New System.Windows.Forms.TabPage
Me.tvarlong = New System.Windows.Forms.TabPage
Me.tvarshort = New System.Windows.Forms.TabPage
Me.tvarchar = New System.Windows.Forms.TabPage
Me.tparfloat = New System.Windows.Forms.TabPage
Me.tparlong = New System.Windows.Forms.TabPage
Me.tparshort = New System.Windows.Forms.TabPage
Me.tparchar = New System.Windows.Forms.TabPage
Me.fg = New System.Windows.Forms.DataGridView
Me.col_b = New System.Windows.Forms.DataGridViewTextBoxColumn
Me.col_var = New System.Windows.Forms.DataGridViewTextBoxColumn
Me.col_decimal = New System.Windows.Forms.DataGridViewTextBoxColumn
Me.col_hex = New System.Windows.Forms.DataGridViewTextBoxColumn
Me.col_mnemo = New System.Windows.Forms.DataGridViewTextBoxColumn
Me.col_descr = New System.Windows.Forms.DataGridViewTextBoxColumn
CType(Me.ComIcon, System.ComponentModel.ISupportInitialize).BeginInit()
Me.pnlCmd.SuspendLayout()
Me.pnlMe.SuspendLayout()
Me.myTab.SuspendLayout()
CType(Me.fg, System.ComponentModel.ISupportInitialize).BeginInit()
Me.SuspendLayout()
'
'CmdRefresh
'
Me.CmdRefresh.BackColor = System.Drawing.Color.Transparent
Me.CmdRefresh.Cursor = System.Windows.Forms.Cursors.Default
Me.CmdRefresh.FlatAppearance.BorderColor = System.Drawing.Color.White
Me.CmdRefresh.FlatAppearance.CheckedBackColor = System.Drawing.Color.Transparent
Me.CmdRefresh.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
Me.CmdRefresh.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
Me.CmdRefresh.FlatStyle = System.Windows.Forms.FlatStyle.Flat
Me.CmdRefresh.ForeColor = System.Drawing.SystemColors.ControlText
Me.CmdRefresh.Image = CType(resources.GetObject("CmdRefresh.Image"), System.Drawing.Image)
Me.CmdRefresh.Location = New System.Drawing.Point(574, 8)
Me.CmdRefresh.Name = "CmdRefresh"
Me.CmdRefresh.Size = New System.Drawing.Size(42, 42)
Me.CmdRefresh.TabIndex = 2
Me.CmdRefresh.TabStop = False
Me.CmdRefresh.TextAlign = System.Drawing.ContentAlignment.BottomCenter
Me.ToolTip1.SetToolTip(Me.CmdRefresh, " refresh ")
Me.CmdRefresh.UseVisualStyleBackColor = False
'
'ComIcon
'
Me.ComIcon.BackColor = System.Drawing.Color.Transparent
Me.ComIcon.Cursor = System.Windows.Forms.Cursors.Default
Me.ComIcon.Image = CType(resources.GetObject("ComIcon.Image"), System.Drawing.Image)
Me.ComIcon.Location = New System.Drawing.Point(493, 22)
Me.ComIcon.Name = "ComIcon"
Me.ComIcon.Size = New System.Drawing.Size(38, 15)
Me.ComIcon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
Me.ComIcon.TabIndex = 3
Me.ComIcon.TabStop = False
Me.ToolTip1.SetToolTip(Me.ComIcon, " no connection ... ")
Me.ComIcon.Visible = False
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
Me.cmdExit.Location = New System.Drawing.Point(572, 4)
Me.cmdExit.Name = "cmdExit"
Me.cmdExit.Size = New System.Drawing.Size(48, 32)
Me.cmdExit.TabIndex = 163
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
'pnlCmd
'
Me.pnlCmd.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(90, Byte), Integer), CType(CType(158, Byte), Integer))
Me.pnlCmd.Controls.Add(Me.CmdRefresh)
Me.pnlCmd.Controls.Add(Me.ComIcon)
Me.pnlCmd.Controls.Add(Me.Cnt)
Me.pnlCmd.Cursor = System.Windows.Forms.Cursors.Default
Me.pnlCmd.Dock = System.Windows.Forms.DockStyle.Bottom
Me.pnlCmd.ForeColor = System.Drawing.SystemColors.ControlText
Me.pnlCmd.Location = New System.Drawing.Point(0, 666)
Me.pnlCmd.Name = "pnlCmd"
Me.pnlCmd.Size = New System.Drawing.Size(624, 58)
Me.pnlCmd.TabIndex = 0
Me.pnlCmd.TabStop = True
'
'Cnt
'
Me.Cnt.BackColor = System.Drawing.Color.Transparent
Me.Cnt.Cursor = System.Windows.Forms.Cursors.Default
Me.Cnt.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Cnt.ForeColor = System.Drawing.Color.Black
Me.Cnt.Location = New System.Drawing.Point(8, 22)
Me.Cnt.Name = "Cnt"
Me.Cnt.Size = New System.Drawing.Size(37, 17)
Me.Cnt.TabIndex = 3
Me.Cnt.Text = "0"
Me.Cnt.TextAlign = System.Drawing.ContentAlignment.TopCenter
Me.Cnt.Visible = False
'
'Trigger
'
Me.Trigger.BackColor = System.Drawing.Color.Yellow
Me.Trigger.Cursor = System.Windows.Forms.Cursors.Default
Me.Trigger.ForeColor = System.Drawing.Color.Black
Me.Trigger.Location = New System.Drawing.Point(450, 36)
Me.Trigger.Name = "Trigger"
Me.Trigger.Size = New System.Drawing.Size(13, 13)
Me.Trigger.TabIndex = 4
Me.Trigger.Visible = False
'
'pnlMe
'
Me.pnlMe.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(90, Byte), Integer), CType(CType(158, Byte), Integer))
Me.pnlMe.Controls.Add(Me.cmdExit)
Me.pnlMe.Controls.Add(Me.lbMe)
Me.pnlMe.Dock = System.Windows.Forms.DockStyle.Top
Me.pnlMe.Location = New System.Drawing.Point(0, 0)
Me.pnlMe.Name = "pnlMe"
Me.pnlMe.Size = New System.Drawing.Size(624, 40)
Me.pnlMe.TabIndex = 166
'
'lbMe
'
Me.lbMe.AutoSize = True
Me.lbMe.BackColor = System.Drawing.Color.Transparent
Me.lbMe.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.lbMe.ForeColor = System.Drawing.Color.White
Me.lbMe.Location = New System.Drawing.Point(18, 12)
Me.lbMe.Name = "lbMe"
Me.lbMe.Size = New System.Drawing.Size(61, 17)
Me.lbMe.TabIndex = 157
Me.lbMe.Text = "Variables"
Me.lbMe.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
'
'myTab
'
Me.myTab.Controls.Add(Me.tvarfloat)
Me.myTab.Controls.Add(Me.tvarlong)
Me.myTab.Controls.Add(Me.tvarshort)
Me.myTab.Controls.Add(Me.tvarchar)
Me.myTab.Controls.Add(Me.tparfloat)
Me.myTab.Controls.Add(Me.tparlong)
Me.myTab.Controls.Add(Me.tparshort)
Me.myTab.Controls.Add(Me.tparchar)
Me.myTab.Dock = System.Windows.Forms.DockStyle.Top
Me.myTab.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.myTab.ItemSize = New System.Drawing.Size(100, 40)
Me.myTab.Location = New System.Drawing.Point(0, 40)
Me.myTab.Name = "myTab"
Me.myTab.SelectedIndex = 0
Me.myTab.Size = New System.Drawing.Size(624, 46)
Me.myTab.TabIndex = 167
'
'tvarfloat
'
Me.tvarfloat.Location = New System.Drawing.Point(4, 44)
Me.tvarfloat.Name = "tvarfloat"
Me.tvarfloat.Size = New System.Drawing.Size(616, 0)
Me.tvarfloat.TabIndex = 6
Me.tvarfloat.Text = "  Var Float  "
Me.tvarfloat.ToolTipText = " 4 bytes "
Me.tvarfloat.UseVisualStyleBackColor = True
'
'tvarlong
'
Me.tvarlong.Location = New System.Drawing.Point(4, 44)
Me.tvarlong.Name = "tvarlong"
Me.tvarlong.Size = New System.Drawing.Size(616, 0)
Me.tvarlong.TabIndex = 0
Me.tvarlong.Text = "  Var Long  "
Me.tvarlong.ToolTipText = " 4 bytes "
Me.tvarlong.UseVisualStyleBackColor = True
'
'tvarshort
'
Me.tvarshort.Location = New System.Drawing.Point(4, 44)
Me.tvarshort.Name = "tvarshort"
Me.tvarshort.Size = New System.Drawing.Size(616, 0)
Me.tvarshort.TabIndex = 1
Me.tvarshort.Text = "  Var Short  "
Me.tvarshort.ToolTipText = " 2 bytes "
Me.tvarshort.UseVisualStyleBackColor = True
'
'tvarchar
'
Me.tvarchar.Location = New System.Drawing.Point(4, 44)
Me.tvarchar.Name = "tvarchar"
Me.tvarchar.Size = New System.Drawing.Size(616, 0)
Me.tvarchar.TabIndex = 2
Me.tvarchar.Text = "  Var Char  "
Me.tvarchar.ToolTipText = " 1 byte "
Me.tvarchar.UseVisualStyleBackColor = True
'
'tparfloat
'
Me.tparfloat.Location = New System.Drawing.Point(4, 44)
Me.tparfloat.Name = "tparfloat"
Me.tparfloat.Size = New System.Drawing.Size(616, 0)
Me.tparfloat.TabIndex = 7
Me.tparfloat.Text = "  Par Float  "
Me.tparfloat.UseVisualStyleBackColor = True
'
'tparlong
'
Me.tparlong.Location = New System.Drawing.Point(4, 44)
Me.tparlong.Name = "tparlong"
Me.tparlong.Size = New System.Drawing.Size(616, 0)
Me.tparlong.TabIndex = 3
Me.tparlong.Text = "  Par Long  "
Me.tparlong.ToolTipText = " 4 bytes "
Me.tparlong.UseVisualStyleBackColor = True
'
'tparshort
'
Me.tparshort.Location = New System.Drawing.Point(4, 44)
Me.tparshort.Name = "tparshort"
Me.tparshort.Size = New System.Drawing.Size(616, 0)
Me.tparshort.TabIndex = 4
Me.tparshort.Text = "  Par Short  "
Me.tparshort.ToolTipText = " 2 bytes "
Me.tparshort.UseVisualStyleBackColor = True
'
'tparchar
'
Me.tparchar.Location = New System.Drawing.Point(4, 44)
Me.tparchar.Name = "tparchar"
Me.tparchar.Size = New System.Drawing.Size(616, 0)
Me.tparchar.TabIndex = 5
Me.tparchar.Text = "  Par Char  "
Me.tparchar.ToolTipText = " 1 byte "
Me.tparchar.UseVisualStyleBackColor = True
'
'fg
'
Me.fg.AllowUserToAddRows = False
Me.fg.AllowUserToDeleteRows = False
Me.fg.AllowUserToResizeColumns = False
Me.fg.AllowUserToResizeRows = False
Me.fg.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(235, Byte), Integer))
Me.fg.BorderStyle = System.Windows.Forms.BorderStyle.None
DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
DataGridViewCellStyle1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Control
DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.WindowText
Me.fg.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
Me.fg.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
Me.fg.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.col_b, Me.col_var, Me.col_decimal, Me.col_hex, Me.col_mnemo, Me.col_descr})
DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
DataGridViewCellStyle7.BackColor = System.Drawing.Color.White
DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.WindowText
DataGridViewCellStyle7.SelectionBackColor = System.Drawing.Color.White
DataGridViewCellStyle7.SelectionForeColor = System.Drawing.Color.Black
DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
Me.fg.DefaultCellStyle = DataGridViewCellStyle7
Me.fg.Dock = System.Windows.Forms.DockStyle.Fill
Me.fg.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
Me.fg.GridColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(235, Byte), Integer))
Me.fg.Location = New System.Drawing.Point(0, 86)
Me.fg.MultiSelect = False
Me.fg.Name = "fg"
Me.fg.RowHeadersVisible = False
Me.fg.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
Me.fg.RowsDefaultCellStyle = DataGridViewCellStyle8
Me.fg.RowTemplate.Height = 20
Me.fg.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
Me.fg.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
Me.fg.ShowCellErrors = False
Me.fg.ShowCellToolTips = False
Me.fg.ShowEditingIcon = False
Me.fg.ShowRowErrors = False
Me.fg.Size = New System.Drawing.Size(624, 580)
Me.fg.TabIndex = 168
Me.fg.TabStop = False
Me.fg.Visible = False
'
'col_b
'
DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Control
DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.ControlText
Me.col_b.DefaultCellStyle = DataGridViewCellStyle2
Me.col_b.HeaderText = "b"
Me.col_b.Name = "col_b"
Me.col_b.ReadOnly = True
Me.col_b.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
Me.col_b.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
Me.col_b.Width = 20
'
'col_var
'
DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
DataGridViewCellStyle3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Black
DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.Black
Me.col_var.DefaultCellStyle = DataGridViewCellStyle3
Me.col_var.HeaderText = "var"
Me.col_var.Name = "col_var"
Me.col_var.ReadOnly = True
Me.col_var.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
Me.col_var.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
Me.col_var.Width = 60
'
'col_decimal
'
DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
DataGridViewCellStyle4.BackColor = System.Drawing.Color.White
DataGridViewCellStyle4.ForeColor = System.Drawing.Color.Black
DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.White
DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.Black
Me.col_decimal.DefaultCellStyle = DataGridViewCellStyle4
Me.col_decimal.HeaderText = "decimal"
Me.col_decimal.Name = "col_decimal"
Me.col_decimal.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
Me.col_decimal.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
'
'col_hex
'
DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
DataGridViewCellStyle5.BackColor = System.Drawing.Color.White
DataGridViewCellStyle5.ForeColor = System.Drawing.Color.Black
DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.White
DataGridViewCellStyle5.SelectionForeColor = System.Drawing.Color.Black
Me.col_hex.DefaultCellStyle = DataGridViewCellStyle5
Me.col_hex.HeaderText = "hex"
Me.col_hex.Name = "col_hex"
Me.col_hex.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
Me.col_hex.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
'
'col_mnemo
'
Me.col_mnemo.HeaderText = "mnemo"
Me.col_mnemo.Name = "col_mnemo"
Me.col_mnemo.ReadOnly = True
Me.col_mnemo.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
Me.col_mnemo.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
'
'col_descr
'
Me.col_descr.HeaderText = "description"
Me.col_descr.Name = "col_descr"
Me.col_descr.ReadOnly = True
Me.col_descr.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
Me.col_descr.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
'
'S8_VARS
'
Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(235, Byte), Integer))
Me.ClientSize = New System.Drawing.Size(624, 724)
Me.ControlBox = False
Me.Controls.Add(Me.fg)
Me.Controls.Add(Me.myTab)
Me.Controls.Add(Me.pnlMe)
Me.Controls.Add(Me.pnlCmd)
Me.Controls.Add(Me.Trigger)
Me.Cursor = System.Windows.Forms.Cursors.Default
Me.ForeColor = System.Drawing.SystemColors.WindowText
Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
Me.KeyPreview = True
Me.Location = New System.Drawing.Point(132, 120)
Me.MaximizeBox = False
Me.MinimizeBox = False
Me.Name = "S8_VARS"
Me.ShowIcon = False
Me.ShowInTaskbar = False
Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
CType(Me.ComIcon, System.ComponentModel.ISupportInitialize).EndInit()
Me.pnlCmd.ResumeLayout(False)
Me.pnlCmd.PerformLayout()
Me.pnlMe.ResumeLayout(False)
Me.pnlMe.PerformLayout()
Me.myTab.ResumeLayout(False)
CType(Me.fg, System.ComponentModel.ISupportInitialize).EndInit()
Me.ResumeLayout(False)

End Sub
#End Region
End Class
