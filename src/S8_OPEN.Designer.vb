<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class S8_OPEN
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
 Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(S8_OPEN))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.cmdUsrPath = New System.Windows.Forms.Button()
        Me.cmdOpen = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdExit = New System.Windows.Forms.Button()
        Me.ImageList_Exit = New System.Windows.Forms.ImageList(Me.components)
        Me.cmdDelete = New System.Windows.Forms.Button()
        Me.optUser = New System.Windows.Forms.RadioButton()
        Me.optDefault = New System.Windows.Forms.RadioButton()
        Me.pnlMe = New System.Windows.Forms.Panel()
        Me.lbMe = New System.Windows.Forms.Label()
        Me.pnlCmd = New System.Windows.Forms.Panel()
        Me.lbSipFiles = New System.Windows.Forms.Label()
        Me.fgFiles = New System.Windows.Forms.DataGridView()
        Me.cfgFilename = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cfgProduct = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.fgdate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lbUsrPath = New System.Windows.Forms.Label()
        Me.lbDefPath = New System.Windows.Forms.Label()
        Me.pnlMe.SuspendLayout()
        Me.pnlCmd.SuspendLayout()
        CType(Me.fgFiles, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdUsrPath
        '
        Me.cmdUsrPath.BackColor = System.Drawing.Color.Transparent
        Me.cmdUsrPath.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdUsrPath.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.cmdUsrPath.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdUsrPath.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdUsrPath.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdUsrPath.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdUsrPath.Image = CType(resources.GetObject("cmdUsrPath.Image"), System.Drawing.Image)
        Me.cmdUsrPath.Location = New System.Drawing.Point(8, 21)
        Me.cmdUsrPath.Name = "cmdUsrPath"
        Me.cmdUsrPath.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdUsrPath.Size = New System.Drawing.Size(42, 42)
        Me.cmdUsrPath.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.cmdUsrPath, " directory for files ")
        Me.cmdUsrPath.UseVisualStyleBackColor = False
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
        Me.cmdOpen.Location = New System.Drawing.Point(8, 73)
        Me.cmdOpen.Name = "cmdOpen"
        Me.cmdOpen.Size = New System.Drawing.Size(42, 42)
        Me.cmdOpen.TabIndex = 0
        Me.cmdOpen.TabStop = False
        Me.cmdOpen.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.cmdOpen, " open file ")
        Me.cmdOpen.UseVisualStyleBackColor = False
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
        Me.cmdExit.Location = New System.Drawing.Point(679, 4)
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
        'cmdDelete
        '
        Me.cmdDelete.BackColor = System.Drawing.Color.Transparent
        Me.cmdDelete.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdDelete.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.cmdDelete.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdDelete.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdDelete.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdDelete.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDelete.Image = CType(resources.GetObject("cmdDelete.Image"), System.Drawing.Image)
        Me.cmdDelete.Location = New System.Drawing.Point(8, 538)
        Me.cmdDelete.Margin = New System.Windows.Forms.Padding(8)
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdDelete.Size = New System.Drawing.Size(42, 42)
        Me.cmdDelete.TabIndex = 155
        Me.ToolTip1.SetToolTip(Me.cmdDelete, " delete file ")
        Me.cmdDelete.UseVisualStyleBackColor = False
        '
        'optUser
        '
        Me.optUser.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optUser.Location = New System.Drawing.Point(21, 80)
        Me.optUser.Name = "optUser"
        Me.optUser.Size = New System.Drawing.Size(84, 23)
        Me.optUser.TabIndex = 196
        Me.optUser.Text = "User:"
        Me.ToolTip1.SetToolTip(Me.optUser, " User directory  (import) ")
        Me.optUser.UseVisualStyleBackColor = True
        '
        'optDefault
        '
        Me.optDefault.Checked = True
        Me.optDefault.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optDefault.Location = New System.Drawing.Point(21, 50)
        Me.optDefault.Name = "optDefault"
        Me.optDefault.Size = New System.Drawing.Size(84, 23)
        Me.optDefault.TabIndex = 195
        Me.optDefault.TabStop = True
        Me.optDefault.Text = "Torrirel:"
        Me.ToolTip1.SetToolTip(Me.optDefault, " Torrirel directory  (default) ")
        Me.optDefault.UseVisualStyleBackColor = True
        '
        'pnlMe
        '
        Me.pnlMe.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(90, Byte), Integer), CType(CType(158, Byte), Integer))
        Me.pnlMe.Controls.Add(Me.cmdExit)
        Me.pnlMe.Controls.Add(Me.lbMe)
        Me.pnlMe.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlMe.Location = New System.Drawing.Point(0, 0)
        Me.pnlMe.Name = "pnlMe"
        Me.pnlMe.Size = New System.Drawing.Size(732, 40)
        Me.pnlMe.TabIndex = 181
        '
        'lbMe
        '
        Me.lbMe.AutoSize = True
        Me.lbMe.BackColor = System.Drawing.Color.Transparent
        Me.lbMe.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbMe.ForeColor = System.Drawing.Color.White
        Me.lbMe.Location = New System.Drawing.Point(18, 12)
        Me.lbMe.Name = "lbMe"
        Me.lbMe.Size = New System.Drawing.Size(40, 17)
        Me.lbMe.TabIndex = 157
        Me.lbMe.Text = "Open"
        Me.lbMe.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnlCmd
        '
        Me.pnlCmd.BackColor = System.Drawing.Color.FromArgb(CType(CType(147, Byte), Integer), CType(CType(180, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.pnlCmd.Controls.Add(Me.lbSipFiles)
        Me.pnlCmd.Controls.Add(Me.cmdDelete)
        Me.pnlCmd.Controls.Add(Me.cmdOpen)
        Me.pnlCmd.Controls.Add(Me.cmdUsrPath)
        Me.pnlCmd.Cursor = System.Windows.Forms.Cursors.Default
        Me.pnlCmd.Dock = System.Windows.Forms.DockStyle.Right
        Me.pnlCmd.ForeColor = System.Drawing.Color.Black
        Me.pnlCmd.Location = New System.Drawing.Point(674, 40)
        Me.pnlCmd.Name = "pnlCmd"
        Me.pnlCmd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.pnlCmd.Size = New System.Drawing.Size(58, 588)
        Me.pnlCmd.TabIndex = 183
        Me.pnlCmd.TabStop = True
        '
        'lbSipFiles
        '
        Me.lbSipFiles.BackColor = System.Drawing.Color.Transparent
        Me.lbSipFiles.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbSipFiles.ForeColor = System.Drawing.Color.White
        Me.lbSipFiles.Location = New System.Drawing.Point(0, 490)
        Me.lbSipFiles.Name = "lbSipFiles"
        Me.lbSipFiles.Size = New System.Drawing.Size(58, 30)
        Me.lbSipFiles.TabIndex = 160
        Me.lbSipFiles.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'fgFiles
        '
        Me.fgFiles.AllowUserToAddRows = False
        Me.fgFiles.AllowUserToDeleteRows = False
        Me.fgFiles.AllowUserToResizeColumns = False
        Me.fgFiles.AllowUserToResizeRows = False
        Me.fgFiles.BackgroundColor = System.Drawing.Color.White
        Me.fgFiles.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.fgFiles.CausesValidation = False
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.fgFiles.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.fgFiles.ColumnHeadersHeight = 32
        Me.fgFiles.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.fgFiles.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.cfgFilename, Me.cfgProduct, Me.fgdate})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(201, Byte), Integer), CType(CType(211, Byte), Integer), CType(CType(224, Byte), Integer))
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.fgFiles.DefaultCellStyle = DataGridViewCellStyle2
        Me.fgFiles.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.fgFiles.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.fgFiles.GridColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.fgFiles.Location = New System.Drawing.Point(0, 113)
        Me.fgFiles.MultiSelect = False
        Me.fgFiles.Name = "fgFiles"
        Me.fgFiles.RowHeadersVisible = False
        Me.fgFiles.RowHeadersWidth = 24
        Me.fgFiles.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.fgFiles.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.fgFiles.Size = New System.Drawing.Size(674, 515)
        Me.fgFiles.TabIndex = 184
        Me.fgFiles.Visible = False
        '
        'cfgFilename
        '
        Me.cfgFilename.Frozen = True
        Me.cfgFilename.HeaderText = "filename"
        Me.cfgFilename.Name = "cfgFilename"
        Me.cfgFilename.ReadOnly = True
        Me.cfgFilename.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.cfgFilename.Width = 150
        '
        'cfgProduct
        '
        Me.cfgProduct.Frozen = True
        Me.cfgProduct.HeaderText = "product"
        Me.cfgProduct.Name = "cfgProduct"
        Me.cfgProduct.ReadOnly = True
        Me.cfgProduct.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.cfgProduct.Width = 300
        '
        'fgdate
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.fgdate.DefaultCellStyle = DataGridViewCellStyle3
        Me.fgdate.Frozen = True
        Me.fgdate.HeaderText = "date"
        Me.fgdate.Name = "fgdate"
        Me.fgdate.ReadOnly = True
        Me.fgdate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        '
        'lbUsrPath
        '
        Me.lbUsrPath.AutoEllipsis = True
        Me.lbUsrPath.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbUsrPath.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbUsrPath.ForeColor = System.Drawing.Color.Black
        Me.lbUsrPath.Location = New System.Drawing.Point(109, 80)
        Me.lbUsrPath.Name = "lbUsrPath"
        Me.lbUsrPath.Padding = New System.Windows.Forms.Padding(4, 0, 0, 0)
        Me.lbUsrPath.Size = New System.Drawing.Size(543, 23)
        Me.lbUsrPath.TabIndex = 194
        Me.lbUsrPath.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbDefPath
        '
        Me.lbDefPath.AutoEllipsis = True
        Me.lbDefPath.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbDefPath.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbDefPath.ForeColor = System.Drawing.Color.Black
        Me.lbDefPath.Location = New System.Drawing.Point(109, 50)
        Me.lbDefPath.Name = "lbDefPath"
        Me.lbDefPath.Padding = New System.Windows.Forms.Padding(4, 0, 0, 0)
        Me.lbDefPath.Size = New System.Drawing.Size(543, 23)
        Me.lbDefPath.TabIndex = 193
        Me.lbDefPath.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'S8_OPEN
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(201, Byte), Integer), CType(CType(211, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(732, 628)
        Me.ControlBox = False
        Me.Controls.Add(Me.optUser)
        Me.Controls.Add(Me.optDefault)
        Me.Controls.Add(Me.lbUsrPath)
        Me.Controls.Add(Me.lbDefPath)
        Me.Controls.Add(Me.fgFiles)
        Me.Controls.Add(Me.pnlCmd)
        Me.Controls.Add(Me.pnlMe)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "S8_OPEN"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.pnlMe.ResumeLayout(False)
        Me.pnlMe.PerformLayout()
        Me.pnlCmd.ResumeLayout(False)
        CType(Me.fgFiles, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents cmdUsrPath As System.Windows.Forms.Button
    Public WithEvents cmdOpen As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents pnlMe As System.Windows.Forms.Panel
    Friend WithEvents lbMe As System.Windows.Forms.Label
    Public WithEvents pnlCmd As System.Windows.Forms.Panel
    Friend WithEvents fgFiles As DataGridView
    Friend WithEvents ImageList_Exit As System.Windows.Forms.ImageList
    Public WithEvents cmdExit As System.Windows.Forms.Button
    Public WithEvents cmdDelete As System.Windows.Forms.Button
    Friend WithEvents lbSipFiles As System.Windows.Forms.Label
    Friend WithEvents optUser As System.Windows.Forms.RadioButton
    Friend WithEvents optDefault As System.Windows.Forms.RadioButton
    Friend WithEvents lbUsrPath As System.Windows.Forms.Label
    Friend WithEvents lbDefPath As System.Windows.Forms.Label
    Friend WithEvents cfgFilename As DataGridViewTextBoxColumn
    Friend WithEvents cfgProduct As DataGridViewTextBoxColumn
    Friend WithEvents fgdate As DataGridViewTextBoxColumn
End Class
