<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class S8_FLASH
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(S8_FLASH))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog
        Me.m_ctlProgress = New System.Windows.Forms.ProgressBar
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.pnlMe = New System.Windows.Forms.Panel
        Me.cmdExit = New System.Windows.Forms.Button
        Me.ImageList_Exit = New System.Windows.Forms.ImageList(Me.components)
        Me.lbMe = New System.Windows.Forms.Label
        Me.pnlCmd = New System.Windows.Forms.Panel
        Me.cmdOpen = New System.Windows.Forms.Button
        Me.cmdFlash = New System.Windows.Forms.Button
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.fg = New System.Windows.Forms.DataGridView
        Me.col_filename = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.col_loaded = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.col_written = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.col_time = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.fgMot = New System.Windows.Forms.DataGridView
        Me.fg_titel = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.fg_pcb = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.fg_identity = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.fg_revision = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.lbLoaded = New System.Windows.Forms.Label
        Me.pnlMe.SuspendLayout()
        Me.pnlCmd.SuspendLayout()
        CType(Me.fg, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fgMot, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'OpenFileDialog
        '
        Me.OpenFileDialog.FileName = "OpenFileDialog1"
        '
        'm_ctlProgress
        '
        Me.m_ctlProgress.Location = New System.Drawing.Point(8, 149)
        Me.m_ctlProgress.Name = "m_ctlProgress"
        Me.m_ctlProgress.Size = New System.Drawing.Size(452, 18)
        Me.m_ctlProgress.TabIndex = 5
        Me.m_ctlProgress.Visible = False
        '
        'Timer1
        '
        Me.Timer1.Interval = 1
        '
        'pnlMe
        '
        Me.pnlMe.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(90, Byte), Integer), CType(CType(158, Byte), Integer))
        Me.pnlMe.Controls.Add(Me.cmdExit)
        Me.pnlMe.Controls.Add(Me.lbMe)
        Me.pnlMe.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlMe.Location = New System.Drawing.Point(0, 0)
        Me.pnlMe.Name = "pnlMe"
        Me.pnlMe.Size = New System.Drawing.Size(474, 40)
        Me.pnlMe.TabIndex = 171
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
        Me.cmdExit.Location = New System.Drawing.Point(423, 4)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.Size = New System.Drawing.Size(48, 32)
        Me.cmdExit.TabIndex = 164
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
        'lbMe
        '
        Me.lbMe.AutoSize = True
        Me.lbMe.BackColor = System.Drawing.Color.Transparent
        Me.lbMe.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbMe.ForeColor = System.Drawing.Color.White
        Me.lbMe.Location = New System.Drawing.Point(18, 12)
        Me.lbMe.Name = "lbMe"
        Me.lbMe.Size = New System.Drawing.Size(37, 17)
        Me.lbMe.TabIndex = 157
        Me.lbMe.Text = "Flash"
        Me.lbMe.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnlCmd
        '
        Me.pnlCmd.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(90, Byte), Integer), CType(CType(158, Byte), Integer))
        Me.pnlCmd.Controls.Add(Me.cmdOpen)
        Me.pnlCmd.Controls.Add(Me.cmdFlash)
        Me.pnlCmd.Cursor = System.Windows.Forms.Cursors.Default
        Me.pnlCmd.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlCmd.ForeColor = System.Drawing.SystemColors.ControlText
        Me.pnlCmd.Location = New System.Drawing.Point(0, 242)
        Me.pnlCmd.Name = "pnlCmd"
        Me.pnlCmd.Size = New System.Drawing.Size(474, 58)
        Me.pnlCmd.TabIndex = 172
        Me.pnlCmd.TabStop = True
        '
        'cmdOpen
        '
        Me.cmdOpen.BackColor = System.Drawing.Color.Transparent
        Me.cmdOpen.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdOpen.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.cmdOpen.FlatAppearance.CheckedBackColor = System.Drawing.Color.Transparent
        Me.cmdOpen.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdOpen.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdOpen.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdOpen.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOpen.Image = CType(resources.GetObject("cmdOpen.Image"), System.Drawing.Image)
        Me.cmdOpen.Location = New System.Drawing.Point(420, 8)
        Me.cmdOpen.Name = "cmdOpen"
        Me.cmdOpen.Size = New System.Drawing.Size(42, 42)
        Me.cmdOpen.TabIndex = 147
        Me.cmdOpen.TabStop = False
        Me.cmdOpen.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.cmdOpen, " open a Flash-file ")
        Me.cmdOpen.UseVisualStyleBackColor = False
        Me.cmdOpen.Visible = False
        '
        'cmdFlash
        '
        Me.cmdFlash.BackColor = System.Drawing.Color.Transparent
        Me.cmdFlash.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdFlash.FlatAppearance.BorderSize = 0
        Me.cmdFlash.FlatAppearance.CheckedBackColor = System.Drawing.Color.Transparent
        Me.cmdFlash.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdFlash.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdFlash.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdFlash.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdFlash.Image = CType(resources.GetObject("cmdFlash.Image"), System.Drawing.Image)
        Me.cmdFlash.Location = New System.Drawing.Point(420, 8)
        Me.cmdFlash.Name = "cmdFlash"
        Me.cmdFlash.Size = New System.Drawing.Size(40, 40)
        Me.cmdFlash.TabIndex = 0
        Me.cmdFlash.TabStop = False
        Me.cmdFlash.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.cmdFlash, " start flashing ")
        Me.cmdFlash.UseVisualStyleBackColor = False
        Me.cmdFlash.Visible = False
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
        Me.fg.ColumnHeadersHeight = 30
        Me.fg.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.fg.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.col_filename, Me.col_loaded, Me.col_written, Me.col_time})
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.fg.DefaultCellStyle = DataGridViewCellStyle7
        Me.fg.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.fg.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.fg.GridColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.fg.Location = New System.Drawing.Point(0, 182)
        Me.fg.MultiSelect = False
        Me.fg.Name = "fg"
        Me.fg.ReadOnly = True
        Me.fg.RowHeadersVisible = False
        Me.fg.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.fg.RowsDefaultCellStyle = DataGridViewCellStyle8
        Me.fg.RowTemplate.Height = 20
        Me.fg.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.fg.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.fg.ShowCellErrors = False
        Me.fg.ShowCellToolTips = False
        Me.fg.ShowEditingIcon = False
        Me.fg.ShowRowErrors = False
        Me.fg.Size = New System.Drawing.Size(474, 60)
        Me.fg.TabIndex = 173
        Me.fg.TabStop = False
        Me.fg.Visible = False
        '
        'col_filename
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.ControlText
        Me.col_filename.DefaultCellStyle = DataGridViewCellStyle4
        Me.col_filename.Frozen = True
        Me.col_filename.HeaderText = "filename"
        Me.col_filename.Name = "col_filename"
        Me.col_filename.ReadOnly = True
        Me.col_filename.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.col_filename.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'col_loaded
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.LightYellow
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.LightYellow
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.Color.Black
        Me.col_loaded.DefaultCellStyle = DataGridViewCellStyle5
        Me.col_loaded.Frozen = True
        Me.col_loaded.HeaderText = "lines loaded"
        Me.col_loaded.Name = "col_loaded"
        Me.col_loaded.ReadOnly = True
        Me.col_loaded.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.col_loaded.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'col_written
        '
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.LightYellow
        DataGridViewCellStyle6.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.Color.LightYellow
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.Color.Black
        Me.col_written.DefaultCellStyle = DataGridViewCellStyle6
        Me.col_written.Frozen = True
        Me.col_written.HeaderText = "lines written"
        Me.col_written.Name = "col_written"
        Me.col_written.ReadOnly = True
        Me.col_written.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.col_written.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'col_time
        '
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle18.BackColor = System.Drawing.Color.LightYellow
        DataGridViewCellStyle18.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle18.SelectionBackColor = System.Drawing.Color.LightYellow
        DataGridViewCellStyle18.SelectionForeColor = System.Drawing.Color.Black
        Me.col_time.DefaultCellStyle = DataGridViewCellStyle18
        Me.col_time.Frozen = True
        Me.col_time.HeaderText = "time"
        Me.col_time.Name = "col_time"
        Me.col_time.ReadOnly = True
        Me.col_time.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.col_time.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'fgMot
        '
        Me.fgMot.AllowUserToAddRows = False
        Me.fgMot.AllowUserToDeleteRows = False
        Me.fgMot.AllowUserToResizeColumns = False
        Me.fgMot.AllowUserToResizeRows = False
        Me.fgMot.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.fgMot.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle19.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle19.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle19.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle19.SelectionBackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle19.SelectionForeColor = System.Drawing.SystemColors.WindowText
        Me.fgMot.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle19
        Me.fgMot.ColumnHeadersHeight = 30
        Me.fgMot.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.fgMot.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.fg_titel, Me.fg_pcb, Me.fg_identity, Me.fg_revision})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.fgMot.DefaultCellStyle = DataGridViewCellStyle2
        Me.fgMot.Dock = System.Windows.Forms.DockStyle.Top
        Me.fgMot.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.fgMot.GridColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.fgMot.Location = New System.Drawing.Point(0, 40)
        Me.fgMot.MultiSelect = False
        Me.fgMot.Name = "fgMot"
        Me.fgMot.ReadOnly = True
        Me.fgMot.RowHeadersVisible = False
        Me.fgMot.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.fgMot.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.fgMot.RowTemplate.Height = 20
        Me.fgMot.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.fgMot.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.fgMot.ShowCellErrors = False
        Me.fgMot.ShowCellToolTips = False
        Me.fgMot.ShowEditingIcon = False
        Me.fgMot.ShowRowErrors = False
        Me.fgMot.Size = New System.Drawing.Size(474, 60)
        Me.fgMot.TabIndex = 174
        Me.fgMot.TabStop = False
        Me.fgMot.Visible = False
        '
        'fg_titel
        '
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle20.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle20.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle20.SelectionBackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle20.SelectionForeColor = System.Drawing.SystemColors.ControlText
        Me.fg_titel.DefaultCellStyle = DataGridViewCellStyle20
        Me.fg_titel.Frozen = True
        Me.fg_titel.HeaderText = "flash"
        Me.fg_titel.Name = "fg_titel"
        Me.fg_titel.ReadOnly = True
        Me.fg_titel.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.fg_titel.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'fg_pcb
        '
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle21.BackColor = System.Drawing.Color.LightYellow
        DataGridViewCellStyle21.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle21.SelectionBackColor = System.Drawing.Color.LightYellow
        DataGridViewCellStyle21.SelectionForeColor = System.Drawing.Color.Black
        Me.fg_pcb.DefaultCellStyle = DataGridViewCellStyle21
        Me.fg_pcb.Frozen = True
        Me.fg_pcb.HeaderText = "pcb - board"
        Me.fg_pcb.Name = "fg_pcb"
        Me.fg_pcb.ReadOnly = True
        Me.fg_pcb.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.fg_pcb.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'fg_identity
        '
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle22.BackColor = System.Drawing.Color.LightYellow
        DataGridViewCellStyle22.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle22.SelectionBackColor = System.Drawing.Color.LightYellow
        DataGridViewCellStyle22.SelectionForeColor = System.Drawing.Color.Black
        Me.fg_identity.DefaultCellStyle = DataGridViewCellStyle22
        Me.fg_identity.Frozen = True
        Me.fg_identity.HeaderText = "identity"
        Me.fg_identity.Name = "fg_identity"
        Me.fg_identity.ReadOnly = True
        Me.fg_identity.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.fg_identity.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'fg_revision
        '
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle23.BackColor = System.Drawing.Color.LightYellow
        DataGridViewCellStyle23.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle23.SelectionBackColor = System.Drawing.Color.LightYellow
        DataGridViewCellStyle23.SelectionForeColor = System.Drawing.Color.Black
        Me.fg_revision.DefaultCellStyle = DataGridViewCellStyle23
        Me.fg_revision.Frozen = True
        Me.fg_revision.HeaderText = "revision"
        Me.fg_revision.Name = "fg_revision"
        Me.fg_revision.ReadOnly = True
        Me.fg_revision.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.fg_revision.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'lbLoaded
        '
        Me.lbLoaded.BackColor = System.Drawing.Color.Transparent
        Me.lbLoaded.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbLoaded.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbLoaded.ForeColor = System.Drawing.Color.Black
        Me.lbLoaded.Location = New System.Drawing.Point(8, 149)
        Me.lbLoaded.Name = "lbLoaded"
        Me.lbLoaded.Size = New System.Drawing.Size(452, 20)
        Me.lbLoaded.TabIndex = 175
        Me.lbLoaded.Text = "flash updated !"
        Me.lbLoaded.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbLoaded.Visible = False
        '
        'S8_FLASH
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(474, 300)
        Me.ControlBox = False
        Me.Controls.Add(Me.lbLoaded)
        Me.Controls.Add(Me.fgMot)
        Me.Controls.Add(Me.fg)
        Me.Controls.Add(Me.pnlCmd)
        Me.Controls.Add(Me.pnlMe)
        Me.Controls.Add(Me.m_ctlProgress)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "S8_FLASH"
        Me.ShowInTaskbar = False
        Me.pnlMe.ResumeLayout(False)
        Me.pnlMe.PerformLayout()
        Me.pnlCmd.ResumeLayout(False)
        CType(Me.fg, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fgMot, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents OpenFileDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents m_ctlProgress As System.Windows.Forms.ProgressBar
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents pnlMe As System.Windows.Forms.Panel
    Friend WithEvents lbMe As System.Windows.Forms.Label
    Public WithEvents pnlCmd As System.Windows.Forms.Panel
    Public WithEvents cmdFlash As System.Windows.Forms.Button
    Public WithEvents cmdOpen As System.Windows.Forms.Button
    Public WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents fg As System.Windows.Forms.DataGridView
    Friend WithEvents col_filename As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_loaded As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_written As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_time As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents fgMot As System.Windows.Forms.DataGridView
    Friend WithEvents fg_titel As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents fg_pcb As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents fg_identity As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents fg_revision As System.Windows.Forms.DataGridViewTextBoxColumn
    Public WithEvents lbLoaded As System.Windows.Forms.Label
    Friend WithEvents ImageList_Exit As System.Windows.Forms.ImageList
    Public WithEvents cmdExit As System.Windows.Forms.Button
End Class
