<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class S8_FSAVE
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(S8_FSAVE))
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.ImageList_Exit = New System.Windows.Forms.ImageList(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdExit = New System.Windows.Forms.Button
        Me.cmdSavePath = New System.Windows.Forms.Button
        Me.cmdSave = New System.Windows.Forms.Button
        Me.txtFilename = New System.Windows.Forms.TextBox
        Me.pnlMe = New System.Windows.Forms.Panel
        Me.lbMe = New System.Windows.Forms.Label
        Me.pnlCmd = New System.Windows.Forms.Panel
        Me.lbSavePath = New System.Windows.Forms.Label
        Me.fgFiles = New System.Windows.Forms.DataGridView
        Me.cfgFilename = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.fgdate = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.pnlFilename = New System.Windows.Forms.Panel
        Me.lbExtension = New System.Windows.Forms.Label
        Me.pnlPath = New System.Windows.Forms.Panel
        Me.pnlMe.SuspendLayout()
        Me.pnlCmd.SuspendLayout()
        CType(Me.fgFiles, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlFilename.SuspendLayout()
        Me.pnlPath.SuspendLayout()
        Me.SuspendLayout()
        '
        'ImageList_Exit
        '
        Me.ImageList_Exit.ImageStream = CType(resources.GetObject("ImageList_Exit.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList_Exit.TransparentColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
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
        Me.cmdExit.Location = New System.Drawing.Point(480, 4)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.Size = New System.Drawing.Size(48, 32)
        Me.cmdExit.TabIndex = 158
        Me.cmdExit.TabStop = False
        Me.cmdExit.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.cmdExit, " close ")
        Me.cmdExit.UseVisualStyleBackColor = False
        '
        'cmdSavePath
        '
        Me.cmdSavePath.BackColor = System.Drawing.Color.Transparent
        Me.cmdSavePath.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSavePath.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.cmdSavePath.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdSavePath.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdSavePath.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdSavePath.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSavePath.Image = CType(resources.GetObject("cmdSavePath.Image"), System.Drawing.Image)
        Me.cmdSavePath.Location = New System.Drawing.Point(8, 8)
        Me.cmdSavePath.Name = "cmdSavePath"
        Me.cmdSavePath.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSavePath.Size = New System.Drawing.Size(42, 42)
        Me.cmdSavePath.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.cmdSavePath, " directory for TORRIREL-files ")
        Me.cmdSavePath.UseVisualStyleBackColor = False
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
        Me.cmdSave.Location = New System.Drawing.Point(8, 58)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(42, 42)
        Me.cmdSave.TabIndex = 187
        Me.cmdSave.TabStop = False
        Me.cmdSave.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.cmdSave, " save file ")
        Me.cmdSave.UseVisualStyleBackColor = False
        '
        'txtFilename
        '
        Me.txtFilename.AcceptsReturn = True
        Me.txtFilename.BackColor = System.Drawing.Color.White
        Me.txtFilename.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtFilename.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFilename.ForeColor = System.Drawing.Color.Black
        Me.txtFilename.Location = New System.Drawing.Point(107, 10)
        Me.txtFilename.MaxLength = 0
        Me.txtFilename.Name = "txtFilename"
        Me.txtFilename.Size = New System.Drawing.Size(335, 23)
        Me.txtFilename.TabIndex = 188
        Me.ToolTip1.SetToolTip(Me.txtFilename, " enter a filename ... ")
        Me.txtFilename.WordWrap = False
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
        Me.pnlMe.TabIndex = 182
        '
        'lbMe
        '
        Me.lbMe.AutoSize = True
        Me.lbMe.BackColor = System.Drawing.Color.Transparent
        Me.lbMe.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbMe.ForeColor = System.Drawing.Color.White
        Me.lbMe.Location = New System.Drawing.Point(18, 12)
        Me.lbMe.Name = "lbMe"
        Me.lbMe.Size = New System.Drawing.Size(35, 17)
        Me.lbMe.TabIndex = 157
        Me.lbMe.Text = "Save"
        Me.lbMe.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnlCmd
        '
        Me.pnlCmd.BackColor = System.Drawing.Color.FromArgb(CType(CType(147, Byte), Integer), CType(CType(180, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.pnlCmd.Controls.Add(Me.cmdSave)
        Me.pnlCmd.Controls.Add(Me.cmdSavePath)
        Me.pnlCmd.Cursor = System.Windows.Forms.Cursors.Default
        Me.pnlCmd.Dock = System.Windows.Forms.DockStyle.Right
        Me.pnlCmd.ForeColor = System.Drawing.Color.Black
        Me.pnlCmd.Location = New System.Drawing.Point(474, 40)
        Me.pnlCmd.Name = "pnlCmd"
        Me.pnlCmd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.pnlCmd.Size = New System.Drawing.Size(58, 661)
        Me.pnlCmd.TabIndex = 184
        Me.pnlCmd.TabStop = True
        '
        'lbSavePath
        '
        Me.lbSavePath.AutoEllipsis = True
        Me.lbSavePath.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbSavePath.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbSavePath.ForeColor = System.Drawing.Color.Black
        Me.lbSavePath.Location = New System.Drawing.Point(109, 14)
        Me.lbSavePath.Name = "lbSavePath"
        Me.lbSavePath.Padding = New System.Windows.Forms.Padding(4, 0, 0, 0)
        Me.lbSavePath.Size = New System.Drawing.Size(333, 23)
        Me.lbSavePath.TabIndex = 185
        Me.lbSavePath.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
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
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.fgFiles.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.fgFiles.ColumnHeadersHeight = 32
        Me.fgFiles.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.fgFiles.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.cfgFilename, Me.fgdate})
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.fgFiles.DefaultCellStyle = DataGridViewCellStyle1
        Me.fgFiles.Dock = System.Windows.Forms.DockStyle.Fill
        Me.fgFiles.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.fgFiles.GridColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.fgFiles.Location = New System.Drawing.Point(0, 132)
        Me.fgFiles.MultiSelect = False
        Me.fgFiles.Name = "fgFiles"
        Me.fgFiles.ReadOnly = True
        Me.fgFiles.RowHeadersVisible = False
        Me.fgFiles.RowHeadersWidth = 24
        Me.fgFiles.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.fgFiles.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.fgFiles.Size = New System.Drawing.Size(474, 569)
        Me.fgFiles.TabIndex = 189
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
        'pnlFilename
        '
        Me.pnlFilename.BackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.pnlFilename.Controls.Add(Me.lbExtension)
        Me.pnlFilename.Controls.Add(Me.txtFilename)
        Me.pnlFilename.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlFilename.Location = New System.Drawing.Point(0, 90)
        Me.pnlFilename.Name = "pnlFilename"
        Me.pnlFilename.Size = New System.Drawing.Size(474, 42)
        Me.pnlFilename.TabIndex = 194
        '
        'lbExtension
        '
        Me.lbExtension.Location = New System.Drawing.Point(18, 10)
        Me.lbExtension.Name = "lbExtension"
        Me.lbExtension.Size = New System.Drawing.Size(73, 23)
        Me.lbExtension.TabIndex = 189
        Me.lbExtension.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlPath
        '
        Me.pnlPath.BackColor = System.Drawing.Color.FromArgb(CType(CType(201, Byte), Integer), CType(CType(211, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.pnlPath.Controls.Add(Me.lbSavePath)
        Me.pnlPath.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlPath.Location = New System.Drawing.Point(0, 40)
        Me.pnlPath.Name = "pnlPath"
        Me.pnlPath.Size = New System.Drawing.Size(474, 50)
        Me.pnlPath.TabIndex = 195
        '
        'S8_FSAVE
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(201, Byte), Integer), CType(CType(211, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(532, 701)
        Me.ControlBox = False
        Me.Controls.Add(Me.fgFiles)
        Me.Controls.Add(Me.pnlFilename)
        Me.Controls.Add(Me.pnlPath)
        Me.Controls.Add(Me.pnlCmd)
        Me.Controls.Add(Me.pnlMe)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "S8_FSAVE"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.pnlMe.ResumeLayout(False)
        Me.pnlMe.PerformLayout()
        Me.pnlCmd.ResumeLayout(False)
        CType(Me.fgFiles, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlFilename.ResumeLayout(False)
        Me.pnlFilename.PerformLayout()
        Me.pnlPath.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ImageList_Exit As System.Windows.Forms.ImageList
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents pnlMe As System.Windows.Forms.Panel
    Public WithEvents cmdExit As System.Windows.Forms.Button
    Friend WithEvents lbMe As System.Windows.Forms.Label
    Public WithEvents pnlCmd As System.Windows.Forms.Panel
    Public WithEvents cmdSavePath As System.Windows.Forms.Button
    Friend WithEvents lbSavePath As System.Windows.Forms.Label
    Public WithEvents cmdSave As System.Windows.Forms.Button
    Public WithEvents txtFilename As System.Windows.Forms.TextBox
    Friend WithEvents fgFiles As System.Windows.Forms.DataGridView
    Friend WithEvents pnlFilename As System.Windows.Forms.Panel
    Friend WithEvents cfgFilename As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents fgdate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lbExtension As System.Windows.Forms.Label
    Friend WithEvents pnlPath As System.Windows.Forms.Panel
End Class
