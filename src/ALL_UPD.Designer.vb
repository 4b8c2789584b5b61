<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ALL_UPD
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ALL_UPD))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdExit = New System.Windows.Forms.Button
        Me.ImageList_Exit = New System.Windows.Forms.ImageList(Me.components)
        Me.cmdUpdate = New System.Windows.Forms.Button
        Me.pnlMe = New System.Windows.Forms.Panel
        Me.lbMe = New System.Windows.Forms.Label
        Me.fgUpd = New System.Windows.Forms.DataGridView
        Me.uFile = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.uAct = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.uNew = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.pnlFolder = New System.Windows.Forms.Panel
        Me.lbFolder = New System.Windows.Forms.Label
        Me.txtFolder = New System.Windows.Forms.TextBox
        Me.lbCheck = New System.Windows.Forms.Label
        Me.pnlMe.SuspendLayout()
        CType(Me.fgUpd, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlFolder.SuspendLayout()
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
        Me.cmdExit.Location = New System.Drawing.Point(420, 4)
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
        'cmdUpdate
        '
        Me.cmdUpdate.BackColor = System.Drawing.Color.White
        Me.cmdUpdate.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdUpdate.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.cmdUpdate.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdUpdate.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdUpdate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdUpdate.Location = New System.Drawing.Point(372, 30)
        Me.cmdUpdate.Name = "cmdUpdate"
        Me.cmdUpdate.Size = New System.Drawing.Size(88, 28)
        Me.cmdUpdate.TabIndex = 1
        Me.cmdUpdate.Text = "Update"
        Me.ToolTip1.SetToolTip(Me.cmdUpdate, " fetch the newer files ")
        Me.cmdUpdate.UseVisualStyleBackColor = False
        '
        'pnlMe
        '
        Me.pnlMe.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(90, Byte), Integer), CType(CType(158, Byte), Integer))
        Me.pnlMe.Controls.Add(Me.cmdExit)
        Me.pnlMe.Controls.Add(Me.lbMe)
        Me.pnlMe.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlMe.Location = New System.Drawing.Point(0, 0)
        Me.pnlMe.Name = "pnlMe"
        Me.pnlMe.Size = New System.Drawing.Size(470, 40)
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
        Me.lbMe.Size = New System.Drawing.Size(50, 17)
        Me.lbMe.TabIndex = 157
        Me.lbMe.Text = "Update"
        Me.lbMe.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'fgUpd
        '
        Me.fgUpd.AllowUserToAddRows = False
        Me.fgUpd.AllowUserToDeleteRows = False
        Me.fgUpd.AllowUserToResizeColumns = False
        Me.fgUpd.AllowUserToResizeRows = False
        Me.fgUpd.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.fgUpd.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.fgUpd.CausesValidation = False
        Me.fgUpd.ColumnHeadersVisible = False
        Me.fgUpd.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.uFile, Me.uAct, Me.uNew})
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(184, Byte), Integer), CType(CType(202, Byte), Integer), CType(CType(231, Byte), Integer))
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.fgUpd.DefaultCellStyle = DataGridViewCellStyle1
        Me.fgUpd.Dock = System.Windows.Forms.DockStyle.Fill
        Me.fgUpd.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.fgUpd.GridColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.fgUpd.Location = New System.Drawing.Point(0, 40)
        Me.fgUpd.MultiSelect = False
        Me.fgUpd.Name = "fgUpd"
        Me.fgUpd.ReadOnly = True
        Me.fgUpd.RowHeadersVisible = False
        Me.fgUpd.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.fgUpd.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.fgUpd.Size = New System.Drawing.Size(470, 306)
        Me.fgUpd.TabIndex = 185
        '
        'uFile
        '
        Me.uFile.HeaderText = "file"
        Me.uFile.Name = "uFile"
        Me.uFile.ReadOnly = True
        Me.uFile.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.uFile.Width = 190
        '
        'uAct
        '
        Me.uAct.HeaderText = "installed"
        Me.uAct.Name = "uAct"
        Me.uAct.ReadOnly = True
        Me.uAct.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.uAct.Width = 140
        '
        'uNew
        '
        Me.uNew.HeaderText = "found"
        Me.uNew.Name = "uNew"
        Me.uNew.ReadOnly = True
        Me.uNew.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.uNew.Width = 140
        '
        'pnlFolder
        '
        Me.pnlFolder.BackColor = System.Drawing.Color.Transparent
        Me.pnlFolder.Controls.Add(Me.lbFolder)
        Me.pnlFolder.Controls.Add(Me.txtFolder)
        Me.pnlFolder.Controls.Add(Me.cmdUpdate)
        Me.pnlFolder.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlFolder.Location = New System.Drawing.Point(0, 346)
        Me.pnlFolder.Name = "pnlFolder"
        Me.pnlFolder.Size = New System.Drawing.Size(470, 66)
        Me.pnlFolder.TabIndex = 0
        '
        'lbFolder
        '
        Me.lbFolder.AutoSize = True
        Me.lbFolder.BackColor = System.Drawing.Color.Transparent
        Me.lbFolder.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbFolder.Location = New System.Drawing.Point(10, 8)
        Me.lbFolder.Name = "lbFolder"
        Me.lbFolder.Size = New System.Drawing.Size(84, 15)
        Me.lbFolder.TabIndex = 2
        Me.lbFolder.Text = "update folder:"
        '
        'txtFolder
        '
        Me.txtFolder.BackColor = System.Drawing.Color.White
        Me.txtFolder.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFolder.ForeColor = System.Drawing.Color.Black
        Me.txtFolder.Location = New System.Drawing.Point(10, 32)
        Me.txtFolder.MaxLength = 126
        Me.txtFolder.Name = "txtFolder"
        Me.txtFolder.Size = New System.Drawing.Size(350, 23)
        Me.txtFolder.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.txtFolder, " folder that holds the newer files; Enter applies it ")
        '
        'lbCheck
        '
        Me.lbCheck.BackColor = System.Drawing.Color.AntiqueWhite
        Me.lbCheck.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lbCheck.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbCheck.Location = New System.Drawing.Point(0, 412)
        Me.lbCheck.Name = "lbCheck"
        Me.lbCheck.Size = New System.Drawing.Size(470, 24)
        Me.lbCheck.TabIndex = 171
        Me.lbCheck.Text = "-"
        Me.lbCheck.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ALL_UPD
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(197, Byte), Integer), CType(CType(203, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(470, 436)
        Me.ControlBox = False
        Me.Controls.Add(Me.fgUpd)
        Me.Controls.Add(Me.pnlFolder)
        Me.Controls.Add(Me.lbCheck)
        Me.Controls.Add(Me.pnlMe)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ALL_UPD"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.pnlMe.ResumeLayout(False)
        Me.pnlMe.PerformLayout()
        CType(Me.fgUpd, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlFolder.ResumeLayout(False)
        Me.pnlFolder.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents pnlMe As System.Windows.Forms.Panel
    Friend WithEvents lbMe As System.Windows.Forms.Label
    Friend WithEvents fgUpd As System.Windows.Forms.DataGridView
    Friend WithEvents uFile As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents uAct As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents uNew As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents pnlFolder As System.Windows.Forms.Panel
    Friend WithEvents lbFolder As System.Windows.Forms.Label
    Friend WithEvents txtFolder As System.Windows.Forms.TextBox
    Friend WithEvents lbCheck As System.Windows.Forms.Label
    Friend WithEvents ImageList_Exit As System.Windows.Forms.ImageList
    Public WithEvents cmdUpdate As System.Windows.Forms.Button
    Public WithEvents cmdExit As System.Windows.Forms.Button
End Class
