<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class S8_FOPEN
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(S8_FOPEN))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdExit = New System.Windows.Forms.Button()
        Me.ImageList_Exit = New System.Windows.Forms.ImageList(Me.components)
        Me.cmdOpen = New System.Windows.Forms.Button()
        Me.cmdOpenPath = New System.Windows.Forms.Button()
        Me.pnlMe = New System.Windows.Forms.Panel()
        Me.lbMe = New System.Windows.Forms.Label()
        Me.FolderBrowserDialog = New System.Windows.Forms.FolderBrowserDialog()
        Me.fgFiles = New System.Windows.Forms.DataGridView()
        Me.cfgFilename = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.fgdate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.pnlCmd = New System.Windows.Forms.Panel()
        Me.lbFiles = New System.Windows.Forms.Label()
        Me.lbOpenPath = New System.Windows.Forms.Label()
        Me.pnlMe.SuspendLayout()
        CType(Me.fgFiles, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlCmd.SuspendLayout()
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
        Me.cmdExit.Location = New System.Drawing.Point(480, 4)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.Size = New System.Drawing.Size(48, 32)
        Me.cmdExit.TabIndex = 194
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
        Me.cmdOpen.Location = New System.Drawing.Point(8, 60)
        Me.cmdOpen.Name = "cmdOpen"
        Me.cmdOpen.Size = New System.Drawing.Size(42, 42)
        Me.cmdOpen.TabIndex = 0
        Me.cmdOpen.TabStop = False
        Me.cmdOpen.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.cmdOpen, " open file ")
        Me.cmdOpen.UseVisualStyleBackColor = False
        '
        'cmdOpenPath
        '
        Me.cmdOpenPath.BackColor = System.Drawing.Color.Transparent
        Me.cmdOpenPath.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdOpenPath.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.cmdOpenPath.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdOpenPath.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdOpenPath.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdOpenPath.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOpenPath.Image = CType(resources.GetObject("cmdOpenPath.Image"), System.Drawing.Image)
        Me.cmdOpenPath.Location = New System.Drawing.Point(8, 8)
        Me.cmdOpenPath.Name = "cmdOpenPath"
        Me.cmdOpenPath.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdOpenPath.Size = New System.Drawing.Size(42, 42)
        Me.cmdOpenPath.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.cmdOpenPath, " directory for files ")
        Me.cmdOpenPath.UseVisualStyleBackColor = False
        '
        'pnlMe
        '
        Me.pnlMe.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(90, Byte), Integer), CType(CType(158, Byte), Integer))
        Me.pnlMe.Controls.Add(Me.cmdExit)
        Me.pnlMe.Controls.Add(Me.lbMe)
        Me.pnlMe.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlMe.Location = New System.Drawing.Point(0, 0)
        Me.pnlMe.Name = "pnlMe"
        Me.pnlMe.Size = New System.Drawing.Size(532, 40)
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
        Me.fgFiles.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.cfgFilename, Me.fgdate})
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(184, Byte), Integer), CType(CType(202, Byte), Integer), CType(CType(231, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.fgFiles.DefaultCellStyle = DataGridViewCellStyle3
        Me.fgFiles.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.fgFiles.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.fgFiles.GridColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.fgFiles.Location = New System.Drawing.Point(0, 93)
        Me.fgFiles.MultiSelect = False
        Me.fgFiles.Name = "fgFiles"
        Me.fgFiles.RowHeadersVisible = False
        Me.fgFiles.RowHeadersWidth = 24
        Me.fgFiles.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.fgFiles.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.fgFiles.Size = New System.Drawing.Size(474, 608)
        Me.fgFiles.TabIndex = 191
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
        'fgdate
        '
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.fgdate.DefaultCellStyle = DataGridViewCellStyle2
        Me.fgdate.Frozen = True
        Me.fgdate.HeaderText = "date"
        Me.fgdate.Name = "fgdate"
        Me.fgdate.ReadOnly = True
        Me.fgdate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        '
        'pnlCmd
        '
        Me.pnlCmd.BackColor = System.Drawing.Color.FromArgb(CType(CType(147, Byte), Integer), CType(CType(180, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.pnlCmd.Controls.Add(Me.lbFiles)
        Me.pnlCmd.Controls.Add(Me.cmdOpen)
        Me.pnlCmd.Controls.Add(Me.cmdOpenPath)
        Me.pnlCmd.Cursor = System.Windows.Forms.Cursors.Default
        Me.pnlCmd.Dock = System.Windows.Forms.DockStyle.Right
        Me.pnlCmd.ForeColor = System.Drawing.Color.Black
        Me.pnlCmd.Location = New System.Drawing.Point(474, 40)
        Me.pnlCmd.Name = "pnlCmd"
        Me.pnlCmd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.pnlCmd.Size = New System.Drawing.Size(58, 661)
        Me.pnlCmd.TabIndex = 192
        Me.pnlCmd.TabStop = True
        '
        'lbFiles
        '
        Me.lbFiles.BackColor = System.Drawing.Color.Transparent
        Me.lbFiles.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbFiles.ForeColor = System.Drawing.Color.White
        Me.lbFiles.Location = New System.Drawing.Point(0, 622)
        Me.lbFiles.Name = "lbFiles"
        Me.lbFiles.Size = New System.Drawing.Size(58, 30)
        Me.lbFiles.TabIndex = 160
        Me.lbFiles.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbOpenPath
        '
        Me.lbOpenPath.AutoEllipsis = True
        Me.lbOpenPath.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbOpenPath.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbOpenPath.ForeColor = System.Drawing.Color.Black
        Me.lbOpenPath.Location = New System.Drawing.Point(109, 54)
        Me.lbOpenPath.Name = "lbOpenPath"
        Me.lbOpenPath.Padding = New System.Windows.Forms.Padding(4, 0, 0, 0)
        Me.lbOpenPath.Size = New System.Drawing.Size(333, 23)
        Me.lbOpenPath.TabIndex = 197
        Me.lbOpenPath.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'S8_FOPEN
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(201, Byte), Integer), CType(CType(211, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(532, 701)
        Me.ControlBox = False
        Me.Controls.Add(Me.lbOpenPath)
        Me.Controls.Add(Me.fgFiles)
        Me.Controls.Add(Me.pnlCmd)
        Me.Controls.Add(Me.pnlMe)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "S8_FOPEN"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.pnlMe.ResumeLayout(False)
        Me.pnlMe.PerformLayout()
        CType(Me.fgFiles, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlCmd.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents pnlMe As System.Windows.Forms.Panel
    Friend WithEvents lbMe As System.Windows.Forms.Label
    Friend WithEvents FolderBrowserDialog As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents fgFiles As System.Windows.Forms.DataGridView
    Friend WithEvents ImageList_Exit As System.Windows.Forms.ImageList
    Public WithEvents cmdExit As System.Windows.Forms.Button
    Public WithEvents pnlCmd As System.Windows.Forms.Panel
    Friend WithEvents lbFiles As System.Windows.Forms.Label
    Public WithEvents cmdOpen As System.Windows.Forms.Button
    Public WithEvents cmdOpenPath As System.Windows.Forms.Button
    Friend WithEvents lbOpenPath As System.Windows.Forms.Label
    Friend WithEvents cfgFilename As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents fgdate As System.Windows.Forms.DataGridViewTextBoxColumn

End Class
