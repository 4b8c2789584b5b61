<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class S8_COPY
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(S8_COPY))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.cmdExport = New System.Windows.Forms.Button
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdExit = New System.Windows.Forms.Button
        Me.ImageList_Exit = New System.Windows.Forms.ImageList(Me.components)
        Me.cmdUsrPath = New System.Windows.Forms.Button
        Me.cmdImport = New System.Windows.Forms.Button
        Me.pnlMe = New System.Windows.Forms.Panel
        Me.lbMe = New System.Windows.Forms.Label
        Me.pnlCmdImport = New System.Windows.Forms.Panel
        Me.lbDefFiles = New System.Windows.Forms.Label
        Me.fgDefFiles = New System.Windows.Forms.DataGridView
        Me.cfgFilename = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.fgdate = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.fgUsrFiles = New System.Windows.Forms.DataGridView
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.lbUsrPath = New System.Windows.Forms.Label
        Me.pnlExport = New System.Windows.Forms.Panel
        Me.lbCopy = New System.Windows.Forms.Label
        Me.pnlCmdExport = New System.Windows.Forms.Panel
        Me.lbUsrFiles = New System.Windows.Forms.Label
        Me.FolderBrowserDialog = New System.Windows.Forms.FolderBrowserDialog
        Me.lbDefPath = New System.Windows.Forms.Label
        Me.pnlMe.SuspendLayout()
        Me.pnlCmdImport.SuspendLayout()
        CType(Me.fgDefFiles, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fgUsrFiles, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlExport.SuspendLayout()
        Me.pnlCmdExport.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdExport
        '
        Me.cmdExport.BackColor = System.Drawing.Color.Transparent
        Me.cmdExport.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdExport.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.cmdExport.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdExport.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdExport.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdExport.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdExport.Image = CType(resources.GetObject("cmdExport.Image"), System.Drawing.Image)
        Me.cmdExport.Location = New System.Drawing.Point(8, 48)
        Me.cmdExport.Margin = New System.Windows.Forms.Padding(8)
        Me.cmdExport.Name = "cmdExport"
        Me.cmdExport.Size = New System.Drawing.Size(42, 42)
        Me.cmdExport.TabIndex = 0
        Me.cmdExport.TabStop = False
        Me.cmdExport.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.cmdExport, " copy file(s)  ")
        Me.cmdExport.UseVisualStyleBackColor = False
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
        Me.cmdExit.Location = New System.Drawing.Point(421, 4)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.Size = New System.Drawing.Size(48, 32)
        Me.cmdExit.TabIndex = 154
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
        Me.cmdUsrPath.Location = New System.Drawing.Point(8, 1)
        Me.cmdUsrPath.Margin = New System.Windows.Forms.Padding(8)
        Me.cmdUsrPath.Name = "cmdUsrPath"
        Me.cmdUsrPath.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdUsrPath.Size = New System.Drawing.Size(42, 42)
        Me.cmdUsrPath.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.cmdUsrPath, " change directory  ")
        Me.cmdUsrPath.UseVisualStyleBackColor = False
        '
        'cmdImport
        '
        Me.cmdImport.BackColor = System.Drawing.Color.Transparent
        Me.cmdImport.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdImport.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.cmdImport.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdImport.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdImport.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdImport.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdImport.Image = CType(resources.GetObject("cmdImport.Image"), System.Drawing.Image)
        Me.cmdImport.Location = New System.Drawing.Point(8, 53)
        Me.cmdImport.Margin = New System.Windows.Forms.Padding(8)
        Me.cmdImport.Name = "cmdImport"
        Me.cmdImport.Size = New System.Drawing.Size(42, 42)
        Me.cmdImport.TabIndex = 4
        Me.cmdImport.TabStop = False
        Me.cmdImport.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.cmdImport, " copy file(s)  ")
        Me.cmdImport.UseVisualStyleBackColor = False
        '
        'pnlMe
        '
        Me.pnlMe.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.pnlMe.Controls.Add(Me.cmdExit)
        Me.pnlMe.Controls.Add(Me.lbMe)
        Me.pnlMe.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlMe.Location = New System.Drawing.Point(0, 0)
        Me.pnlMe.Name = "pnlMe"
        Me.pnlMe.Size = New System.Drawing.Size(474, 40)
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
        Me.lbMe.Size = New System.Drawing.Size(38, 17)
        Me.lbMe.TabIndex = 157
        Me.lbMe.Text = "Copy"
        Me.lbMe.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnlCmdImport
        '
        Me.pnlCmdImport.BackColor = System.Drawing.Color.FromArgb(CType(CType(197, Byte), Integer), CType(CType(203, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.pnlCmdImport.Controls.Add(Me.lbDefFiles)
        Me.pnlCmdImport.Controls.Add(Me.cmdExport)
        Me.pnlCmdImport.Cursor = System.Windows.Forms.Cursors.Default
        Me.pnlCmdImport.ForeColor = System.Drawing.Color.Black
        Me.pnlCmdImport.Location = New System.Drawing.Point(416, 41)
        Me.pnlCmdImport.Name = "pnlCmdImport"
        Me.pnlCmdImport.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.pnlCmdImport.Size = New System.Drawing.Size(58, 319)
        Me.pnlCmdImport.TabIndex = 183
        Me.pnlCmdImport.TabStop = True
        '
        'lbDefFiles
        '
        Me.lbDefFiles.BackColor = System.Drawing.Color.Transparent
        Me.lbDefFiles.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lbDefFiles.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbDefFiles.ForeColor = System.Drawing.Color.White
        Me.lbDefFiles.Location = New System.Drawing.Point(0, 289)
        Me.lbDefFiles.Name = "lbDefFiles"
        Me.lbDefFiles.Size = New System.Drawing.Size(58, 30)
        Me.lbDefFiles.TabIndex = 159
        Me.lbDefFiles.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'fgDefFiles
        '
        Me.fgDefFiles.AllowUserToAddRows = False
        Me.fgDefFiles.AllowUserToDeleteRows = False
        Me.fgDefFiles.AllowUserToResizeColumns = False
        Me.fgDefFiles.AllowUserToResizeRows = False
        Me.fgDefFiles.BackgroundColor = System.Drawing.Color.White
        Me.fgDefFiles.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.fgDefFiles.CausesValidation = False
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.fgDefFiles.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.fgDefFiles.ColumnHeadersHeight = 32
        Me.fgDefFiles.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.fgDefFiles.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.cfgFilename, Me.fgdate})
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle16.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle16.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle16.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle16.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(165, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(203, Byte), Integer))
        DataGridViewCellStyle16.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle16.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.fgDefFiles.DefaultCellStyle = DataGridViewCellStyle16
        Me.fgDefFiles.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.fgDefFiles.GridColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.fgDefFiles.Location = New System.Drawing.Point(0, 90)
        Me.fgDefFiles.Name = "fgDefFiles"
        Me.fgDefFiles.RowHeadersVisible = False
        Me.fgDefFiles.RowHeadersWidth = 24
        Me.fgDefFiles.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.fgDefFiles.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.fgDefFiles.Size = New System.Drawing.Size(416, 270)
        Me.fgDefFiles.TabIndex = 184
        Me.fgDefFiles.Visible = False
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
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.fgdate.DefaultCellStyle = DataGridViewCellStyle5
        Me.fgdate.Frozen = True
        Me.fgdate.HeaderText = "date"
        Me.fgdate.Name = "fgdate"
        Me.fgdate.ReadOnly = True
        Me.fgdate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        '
        'fgUsrFiles
        '
        Me.fgUsrFiles.AllowUserToAddRows = False
        Me.fgUsrFiles.AllowUserToDeleteRows = False
        Me.fgUsrFiles.AllowUserToResizeColumns = False
        Me.fgUsrFiles.AllowUserToResizeRows = False
        Me.fgUsrFiles.BackgroundColor = System.Drawing.Color.White
        Me.fgUsrFiles.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.fgUsrFiles.CausesValidation = False
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.fgUsrFiles.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.fgUsrFiles.ColumnHeadersHeight = 32
        Me.fgUsrFiles.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.fgUsrFiles.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2})
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle17.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle17.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle17.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle17.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(165, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(203, Byte), Integer))
        DataGridViewCellStyle17.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle17.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.fgUsrFiles.DefaultCellStyle = DataGridViewCellStyle17
        Me.fgUsrFiles.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.fgUsrFiles.GridColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.fgUsrFiles.Location = New System.Drawing.Point(0, 455)
        Me.fgUsrFiles.Name = "fgUsrFiles"
        Me.fgUsrFiles.RowHeadersVisible = False
        Me.fgUsrFiles.RowHeadersWidth = 24
        Me.fgUsrFiles.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.fgUsrFiles.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.fgUsrFiles.Size = New System.Drawing.Size(416, 259)
        Me.fgUsrFiles.TabIndex = 186
        Me.fgUsrFiles.Visible = False
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.Frozen = True
        Me.DataGridViewTextBoxColumn1.HeaderText = "filename"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn1.Width = 150
        '
        'DataGridViewTextBoxColumn2
        '
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn2.DefaultCellStyle = DataGridViewCellStyle18
        Me.DataGridViewTextBoxColumn2.Frozen = True
        Me.DataGridViewTextBoxColumn2.HeaderText = "date"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        '
        'lbUsrPath
        '
        Me.lbUsrPath.AutoEllipsis = True
        Me.lbUsrPath.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbUsrPath.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbUsrPath.Location = New System.Drawing.Point(21, 419)
        Me.lbUsrPath.Name = "lbUsrPath"
        Me.lbUsrPath.Size = New System.Drawing.Size(375, 23)
        Me.lbUsrPath.TabIndex = 185
        Me.lbUsrPath.Text = "UsrPath"
        Me.lbUsrPath.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnlExport
        '
        Me.pnlExport.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.pnlExport.Controls.Add(Me.lbCopy)
        Me.pnlExport.Location = New System.Drawing.Point(0, 365)
        Me.pnlExport.Name = "pnlExport"
        Me.pnlExport.Size = New System.Drawing.Size(474, 40)
        Me.pnlExport.TabIndex = 187
        '
        'lbCopy
        '
        Me.lbCopy.BackColor = System.Drawing.Color.Transparent
        Me.lbCopy.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbCopy.ForeColor = System.Drawing.Color.White
        Me.lbCopy.Location = New System.Drawing.Point(18, 10)
        Me.lbCopy.Name = "lbCopy"
        Me.lbCopy.Size = New System.Drawing.Size(398, 20)
        Me.lbCopy.TabIndex = 158
        Me.lbCopy.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnlCmdExport
        '
        Me.pnlCmdExport.BackColor = System.Drawing.Color.FromArgb(CType(CType(197, Byte), Integer), CType(CType(203, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.pnlCmdExport.Controls.Add(Me.lbUsrFiles)
        Me.pnlCmdExport.Controls.Add(Me.cmdUsrPath)
        Me.pnlCmdExport.Controls.Add(Me.cmdImport)
        Me.pnlCmdExport.Cursor = System.Windows.Forms.Cursors.Default
        Me.pnlCmdExport.ForeColor = System.Drawing.Color.Black
        Me.pnlCmdExport.Location = New System.Drawing.Point(416, 406)
        Me.pnlCmdExport.Name = "pnlCmdExport"
        Me.pnlCmdExport.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.pnlCmdExport.Size = New System.Drawing.Size(58, 309)
        Me.pnlCmdExport.TabIndex = 188
        Me.pnlCmdExport.TabStop = True
        '
        'lbUsrFiles
        '
        Me.lbUsrFiles.BackColor = System.Drawing.Color.Transparent
        Me.lbUsrFiles.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lbUsrFiles.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbUsrFiles.ForeColor = System.Drawing.Color.White
        Me.lbUsrFiles.Location = New System.Drawing.Point(0, 279)
        Me.lbUsrFiles.Name = "lbUsrFiles"
        Me.lbUsrFiles.Size = New System.Drawing.Size(58, 30)
        Me.lbUsrFiles.TabIndex = 160
        Me.lbUsrFiles.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbDefPath
        '
        Me.lbDefPath.AutoEllipsis = True
        Me.lbDefPath.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbDefPath.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbDefPath.Location = New System.Drawing.Point(21, 54)
        Me.lbDefPath.Name = "lbDefPath"
        Me.lbDefPath.Size = New System.Drawing.Size(375, 23)
        Me.lbDefPath.TabIndex = 189
        Me.lbDefPath.Text = "DefPath"
        Me.lbDefPath.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'S8_COPY
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(474, 714)
        Me.ControlBox = False
        Me.Controls.Add(Me.lbDefPath)
        Me.Controls.Add(Me.pnlCmdExport)
        Me.Controls.Add(Me.pnlExport)
        Me.Controls.Add(Me.fgUsrFiles)
        Me.Controls.Add(Me.lbUsrPath)
        Me.Controls.Add(Me.fgDefFiles)
        Me.Controls.Add(Me.pnlCmdImport)
        Me.Controls.Add(Me.pnlMe)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "S8_COPY"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.pnlMe.ResumeLayout(False)
        Me.pnlMe.PerformLayout()
        Me.pnlCmdImport.ResumeLayout(False)
        CType(Me.fgDefFiles, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fgUsrFiles, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlExport.ResumeLayout(False)
        Me.pnlCmdExport.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents cmdExport As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents pnlMe As System.Windows.Forms.Panel
    Public WithEvents cmdExit As System.Windows.Forms.Button
    Friend WithEvents lbMe As System.Windows.Forms.Label
    Public WithEvents pnlCmdImport As System.Windows.Forms.Panel
    Friend WithEvents fgDefFiles As System.Windows.Forms.DataGridView
    Friend WithEvents fgUsrFiles As System.Windows.Forms.DataGridView
    Friend WithEvents lbUsrPath As System.Windows.Forms.Label
    Public WithEvents cmdUsrPath As System.Windows.Forms.Button
    Public WithEvents cmdImport As System.Windows.Forms.Button
    Friend WithEvents pnlExport As System.Windows.Forms.Panel
    Public WithEvents pnlCmdExport As System.Windows.Forms.Panel
    Friend WithEvents lbCopy As System.Windows.Forms.Label
    Friend WithEvents lbDefFiles As System.Windows.Forms.Label
    Friend WithEvents lbUsrFiles As System.Windows.Forms.Label
    Friend WithEvents FolderBrowserDialog As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents ImageList_Exit As System.Windows.Forms.ImageList
    Friend WithEvents lbDefPath As System.Windows.Forms.Label
    Friend WithEvents cfgFilename As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents fgdate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
