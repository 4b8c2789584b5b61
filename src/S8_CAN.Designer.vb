<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class S8_CAN
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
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
	Public WithEvents Trigger As System.Windows.Forms.Label
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(S8_CAN))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdExit = New System.Windows.Forms.Button
        Me.ImageList_Exit = New System.Windows.Forms.ImageList(Me.components)
        Me.Trigger = New System.Windows.Forms.Label
        Me.pnlMe = New System.Windows.Forms.Panel
        Me.lbMe = New System.Windows.Forms.Label
        Me.fgCAN = New System.Windows.Forms.DataGridView
        Me.cellfgCAN_0 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.cellfgCAN_1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.cellfgCAN_2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.cellfgCAN_3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.cellfgCAN_4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.cellfgCAN_5 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.cellfgCAN_6 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.cellfgCAN_7 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.cmsC = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cmsC_Module = New System.Windows.Forms.ToolStripMenuItem
        Me.cmsC_Com = New System.Windows.Forms.ToolStripMenuItem
        Me.cmsC_Sep2 = New System.Windows.Forms.ToolStripSeparator
        Me.cmsC_Variables = New System.Windows.Forms.ToolStripMenuItem
        Me.cmsC_Sep3 = New System.Windows.Forms.ToolStripSeparator
        Me.cmsC_Flash = New System.Windows.Forms.ToolStripMenuItem
        Me.pnlMe.SuspendLayout()
        CType(Me.fgCAN, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmsC.SuspendLayout()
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
        Me.cmdExit.Location = New System.Drawing.Point(879, 4)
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
        'pnlMe
        '
        Me.pnlMe.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(90, Byte), Integer), CType(CType(158, Byte), Integer))
        Me.pnlMe.Controls.Add(Me.cmdExit)
        Me.pnlMe.Controls.Add(Me.Trigger)
        Me.pnlMe.Controls.Add(Me.lbMe)
        Me.pnlMe.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlMe.Location = New System.Drawing.Point(0, 0)
        Me.pnlMe.Name = "pnlMe"
        Me.pnlMe.Size = New System.Drawing.Size(930, 40)
        Me.pnlMe.TabIndex = 191
        '
        'lbMe
        '
        Me.lbMe.AutoSize = True
        Me.lbMe.BackColor = System.Drawing.Color.Transparent
        Me.lbMe.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbMe.ForeColor = System.Drawing.Color.White
        Me.lbMe.Location = New System.Drawing.Point(18, 12)
        Me.lbMe.Name = "lbMe"
        Me.lbMe.Size = New System.Drawing.Size(34, 17)
        Me.lbMe.TabIndex = 157
        Me.lbMe.Text = "CAN"
        Me.lbMe.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'fgCAN
        '
        Me.fgCAN.AllowUserToAddRows = False
        Me.fgCAN.AllowUserToDeleteRows = False
        Me.fgCAN.AllowUserToResizeColumns = False
        Me.fgCAN.AllowUserToResizeRows = False
        Me.fgCAN.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.fgCAN.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.fgCAN.CausesValidation = False
        Me.fgCAN.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        Me.fgCAN.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.Black
        Me.fgCAN.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.fgCAN.ColumnHeadersHeight = 24
        Me.fgCAN.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.fgCAN.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.cellfgCAN_0, Me.cellfgCAN_1, Me.cellfgCAN_2, Me.cellfgCAN_3, Me.cellfgCAN_4, Me.cellfgCAN_5, Me.cellfgCAN_6, Me.cellfgCAN_7})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(206, Byte), Integer), CType(CType(223, Byte), Integer), CType(CType(247, Byte), Integer))
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(206, Byte), Integer), CType(CType(223, Byte), Integer), CType(CType(247, Byte), Integer))
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.fgCAN.DefaultCellStyle = DataGridViewCellStyle2
        Me.fgCAN.Dock = System.Windows.Forms.DockStyle.Fill
        Me.fgCAN.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.fgCAN.EnableHeadersVisualStyles = False
        Me.fgCAN.GridColor = System.Drawing.Color.White
        Me.fgCAN.Location = New System.Drawing.Point(0, 40)
        Me.fgCAN.MultiSelect = False
        Me.fgCAN.Name = "fgCAN"
        Me.fgCAN.ReadOnly = True
        Me.fgCAN.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.Black
        Me.fgCAN.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.fgCAN.RowHeadersVisible = False
        Me.fgCAN.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.fgCAN.RowTemplate.DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.fgCAN.RowTemplate.DefaultCellStyle.BackColor = System.Drawing.SystemColors.Control
        Me.fgCAN.RowTemplate.DefaultCellStyle.ForeColor = System.Drawing.Color.Black
        Me.fgCAN.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.SystemColors.Control
        Me.fgCAN.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.Color.Black
        Me.fgCAN.RowTemplate.Height = 20
        Me.fgCAN.RowTemplate.ReadOnly = True
        Me.fgCAN.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.fgCAN.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.fgCAN.ShowCellErrors = False
        Me.fgCAN.ShowCellToolTips = False
        Me.fgCAN.ShowEditingIcon = False
        Me.fgCAN.ShowRowErrors = False
        Me.fgCAN.Size = New System.Drawing.Size(930, 644)
        Me.fgCAN.TabIndex = 192
        Me.fgCAN.TabStop = False
        '
        'cellfgCAN_0
        '
        Me.cellfgCAN_0.Frozen = True
        Me.cellfgCAN_0.HeaderText = "0"
        Me.cellfgCAN_0.Name = "cellfgCAN_0"
        Me.cellfgCAN_0.ReadOnly = True
        Me.cellfgCAN_0.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.cellfgCAN_0.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.cellfgCAN_0.Width = 60
        '
        'cellfgCAN_1
        '
        Me.cellfgCAN_1.Frozen = True
        Me.cellfgCAN_1.HeaderText = "1"
        Me.cellfgCAN_1.Name = "cellfgCAN_1"
        Me.cellfgCAN_1.ReadOnly = True
        Me.cellfgCAN_1.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.cellfgCAN_1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.cellfgCAN_1.Width = 60
        '
        'cellfgCAN_2
        '
        Me.cellfgCAN_2.Frozen = True
        Me.cellfgCAN_2.HeaderText = "2"
        Me.cellfgCAN_2.Name = "cellfgCAN_2"
        Me.cellfgCAN_2.ReadOnly = True
        Me.cellfgCAN_2.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.cellfgCAN_2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.cellfgCAN_2.Width = 60
        '
        'cellfgCAN_3
        '
        Me.cellfgCAN_3.Frozen = True
        Me.cellfgCAN_3.HeaderText = "3"
        Me.cellfgCAN_3.Name = "cellfgCAN_3"
        Me.cellfgCAN_3.ReadOnly = True
        Me.cellfgCAN_3.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.cellfgCAN_3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.cellfgCAN_3.Width = 60
        '
        'cellfgCAN_4
        '
        Me.cellfgCAN_4.Frozen = True
        Me.cellfgCAN_4.HeaderText = "4"
        Me.cellfgCAN_4.Name = "cellfgCAN_4"
        Me.cellfgCAN_4.ReadOnly = True
        Me.cellfgCAN_4.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.cellfgCAN_4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.cellfgCAN_4.Width = 60
        '
        'cellfgCAN_5
        '
        Me.cellfgCAN_5.Frozen = True
        Me.cellfgCAN_5.HeaderText = "5"
        Me.cellfgCAN_5.Name = "cellfgCAN_5"
        Me.cellfgCAN_5.ReadOnly = True
        Me.cellfgCAN_5.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.cellfgCAN_5.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.cellfgCAN_5.Width = 60
        '
        'cellfgCAN_6
        '
        Me.cellfgCAN_6.Frozen = True
        Me.cellfgCAN_6.HeaderText = "6"
        Me.cellfgCAN_6.Name = "cellfgCAN_6"
        Me.cellfgCAN_6.ReadOnly = True
        Me.cellfgCAN_6.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.cellfgCAN_6.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.cellfgCAN_6.Width = 60
        '
        'cellfgCAN_7
        '
        Me.cellfgCAN_7.Frozen = True
        Me.cellfgCAN_7.HeaderText = "7"
        Me.cellfgCAN_7.Name = "cellfgCAN_7"
        Me.cellfgCAN_7.ReadOnly = True
        Me.cellfgCAN_7.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.cellfgCAN_7.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.cellfgCAN_7.Width = 60
        '
        'cmsC
        '
        Me.cmsC.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmsC.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmsC_Module, Me.cmsC_Com, Me.cmsC_Sep2, Me.cmsC_Variables, Me.cmsC_Sep3, Me.cmsC_Flash})
        Me.cmsC.Name = "ContextMenuStrip1"
        Me.cmsC.Size = New System.Drawing.Size(162, 128)
        '
        'cmsC_Module
        '
        Me.cmsC_Module.AutoSize = False
        Me.cmsC_Module.Name = "cmsC_Module"
        Me.cmsC_Module.Size = New System.Drawing.Size(162, 28)
        Me.cmsC_Module.Text = "Test:     Module"
        '
        'cmsC_Com
        '
        Me.cmsC_Com.AutoSize = False
        Me.cmsC_Com.Name = "cmsC_Com"
        Me.cmsC_Com.Size = New System.Drawing.Size(162, 28)
        Me.cmsC_Com.Text = "Test:     Interface"
        '
        'cmsC_Sep2
        '
        Me.cmsC_Sep2.Name = "cmsC_Sep2"
        Me.cmsC_Sep2.Size = New System.Drawing.Size(158, 6)
        '
        'cmsC_Variables
        '
        Me.cmsC_Variables.AutoSize = False
        Me.cmsC_Variables.Name = "cmsC_Variables"
        Me.cmsC_Variables.Size = New System.Drawing.Size(162, 28)
        Me.cmsC_Variables.Text = "Show:   Variables"
        '
        'cmsC_Sep3
        '
        Me.cmsC_Sep3.Name = "cmsC_Sep3"
        Me.cmsC_Sep3.Size = New System.Drawing.Size(158, 6)
        '
        'cmsC_Flash
        '
        Me.cmsC_Flash.AutoSize = False
        Me.cmsC_Flash.Name = "cmsC_Flash"
        Me.cmsC_Flash.Size = New System.Drawing.Size(162, 28)
        Me.cmsC_Flash.Text = "Update:   Flash"
        '
        'S8_CAN
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(930, 684)
        Me.ControlBox = False
        Me.Controls.Add(Me.fgCAN)
        Me.Controls.Add(Me.pnlMe)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(52, 106)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "S8_CAN"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.pnlMe.ResumeLayout(False)
        Me.pnlMe.PerformLayout()
        CType(Me.fgCAN, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmsC.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlMe As System.Windows.Forms.Panel
    Friend WithEvents lbMe As System.Windows.Forms.Label
    Friend WithEvents ImageList_Exit As System.Windows.Forms.ImageList
    Public WithEvents cmdExit As System.Windows.Forms.Button
    Friend WithEvents fgCAN As System.Windows.Forms.DataGridView
    Friend WithEvents cellfgCAN_0 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cellfgCAN_1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cellfgCAN_2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cellfgCAN_3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cellfgCAN_4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cellfgCAN_5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cellfgCAN_6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cellfgCAN_7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cmsC As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents cmsC_Module As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmsC_Com As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmsC_Sep2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmsC_Variables As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmsC_Sep3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmsC_Flash As System.Windows.Forms.ToolStripMenuItem
#End Region
End Class
