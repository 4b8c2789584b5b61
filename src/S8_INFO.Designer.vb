<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class S8_INFO
    Inherits System.Windows.Forms.Form

    'Form-Überschreibungen bereinigen die Komponentenliste.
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
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(S8_INFO))
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.pnlMe = New System.Windows.Forms.Panel()
        Me.cmdExit = New System.Windows.Forms.Button()
        Me.ImageList_Exit = New System.Windows.Forms.ImageList(Me.components)
        Me.lbMe = New System.Windows.Forms.Label()
        Me.lbFont = New System.Windows.Forms.Label()
        Me.fgInfo = New System.Windows.Forms.DataGridView()
        Me.iTitel = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.iData1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.iData2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.iData3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.iData4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdClip = New System.Windows.Forms.Button()
        Me.cmdPrint = New System.Windows.Forms.Button()
        Me.cmdOpen = New System.Windows.Forms.Button()
        Me.pnlCmdGraph = New System.Windows.Forms.Panel()
        Me.picInfo = New System.Windows.Forms.PictureBox()
        Me.picBelnonor = New System.Windows.Forms.PictureBox()
        Me.picRALVERIO = New System.Windows.Forms.PictureBox()
        Me.InfoLabel_1 = New System.Windows.Forms.Label()
        Me.pnl1 = New System.Windows.Forms.Panel()
        Me.txt_company = New System.Windows.Forms.TextBox()
        Me.InfoLabel_2 = New System.Windows.Forms.Label()
        Me.pnl2 = New System.Windows.Forms.Panel()
        Me.txt_signature = New System.Windows.Forms.TextBox()
        Me.lb_filename = New System.Windows.Forms.Label()
        Me.InfoLabel_3 = New System.Windows.Forms.Label()
        Me.lbSerial = New System.Windows.Forms.Label()
        Me.InfoLabel_0 = New System.Windows.Forms.Label()
        Me.picTorrirel = New System.Windows.Forms.PictureBox()
        Me.lbFile = New System.Windows.Forms.Label()
        Me.pnlMe.SuspendLayout()
        DirectCast(Me.fgInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlCmdGraph.SuspendLayout()
        CType(Me.picInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picBelnonor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRALVERIO, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnl1.SuspendLayout()
        Me.pnl2.SuspendLayout()
        CType(Me.picTorrirel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlMe
        '
        Me.pnlMe.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(90, Byte), Integer), CType(CType(158, Byte), Integer))
        Me.pnlMe.Controls.Add(Me.cmdExit)
        Me.pnlMe.Controls.Add(Me.lbMe)
        Me.pnlMe.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlMe.Location = New System.Drawing.Point(0, 0)
        Me.pnlMe.Name = "pnlMe"
        Me.pnlMe.Size = New System.Drawing.Size(574, 40)
        Me.pnlMe.TabIndex = 182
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
        Me.cmdExit.Location = New System.Drawing.Point(523, 4)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.Size = New System.Drawing.Size(48, 32)
        Me.cmdExit.TabIndex = 158
        Me.cmdExit.TabStop = False
        Me.cmdExit.TextAlign = System.Drawing.ContentAlignment.BottomCenter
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
        Me.lbMe.Size = New System.Drawing.Size(82, 17)
        Me.lbMe.TabIndex = 157
        Me.lbMe.Text = "Torrirel - Info"
        Me.lbMe.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbFont
        '
        Me.lbFont.AutoSize = True
        Me.lbFont.BackColor = System.Drawing.Color.Transparent
        Me.lbFont.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbFont.Location = New System.Drawing.Point(22, 236)
        Me.lbFont.Name = "lbFont"
        Me.lbFont.Size = New System.Drawing.Size(14, 15)
        Me.lbFont.TabIndex = 188
        Me.lbFont.Text = "X"
        Me.lbFont.Visible = False
        '
        'fgInfo
        '
        Me.fgInfo.AllowUserToAddRows = False
        Me.fgInfo.AllowUserToDeleteRows = False
        Me.fgInfo.AllowUserToResizeColumns = False
        Me.fgInfo.AllowUserToResizeRows = False
        Me.fgInfo.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.fgInfo.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.fgInfo.CausesValidation = False
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.fgInfo.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.fgInfo.ColumnHeadersHeight = 32
        Me.fgInfo.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.fgInfo.ColumnHeadersVisible = False
        Me.fgInfo.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.iTitel, Me.iData1, Me.iData2, Me.iData3, Me.iData4})
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(184, Byte), Integer), CType(CType(202, Byte), Integer), CType(CType(231, Byte), Integer))
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.fgInfo.DefaultCellStyle = DataGridViewCellStyle4
        Me.fgInfo.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.fgInfo.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.fgInfo.GridColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.fgInfo.Location = New System.Drawing.Point(0, 168)
        Me.fgInfo.MultiSelect = False
        Me.fgInfo.Name = "fgInfo"
        Me.fgInfo.ReadOnly = True
        Me.fgInfo.RowHeadersVisible = False
        Me.fgInfo.RowHeadersWidth = 24
        Me.fgInfo.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.fgInfo.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.fgInfo.Size = New System.Drawing.Size(516, 556)
        Me.fgInfo.TabIndex = 187
        Me.fgInfo.Visible = False
        '
        'iTitel
        '
        Me.iTitel.Frozen = True
        Me.iTitel.HeaderText = "titel"
        Me.iTitel.Name = "iTitel"
        Me.iTitel.ReadOnly = True
        Me.iTitel.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.iTitel.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.iTitel.Width = 150
        '
        'iData1
        '
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.iData1.DefaultCellStyle = DataGridViewCellStyle12
        Me.iData1.Frozen = True
        Me.iData1.HeaderText = "data 1"
        Me.iData1.Name = "iData1"
        Me.iData1.ReadOnly = True
        Me.iData1.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.iData1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'iData2
        '
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.iData2.DefaultCellStyle = DataGridViewCellStyle13
        Me.iData2.Frozen = True
        Me.iData2.HeaderText = "data 2"
        Me.iData2.Name = "iData2"
        Me.iData2.ReadOnly = True
        Me.iData2.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.iData2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'iData3
        '
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.iData3.DefaultCellStyle = DataGridViewCellStyle14
        Me.iData3.Frozen = True
        Me.iData3.HeaderText = "data 3"
        Me.iData3.Name = "iData3"
        Me.iData3.ReadOnly = True
        Me.iData3.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.iData3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'iData4
        '
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.iData4.DefaultCellStyle = DataGridViewCellStyle15
        Me.iData4.Frozen = True
        Me.iData4.HeaderText = "data 4"
        Me.iData4.Name = "iData4"
        Me.iData4.ReadOnly = True
        Me.iData4.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.iData4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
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
        Me.cmdClip.Location = New System.Drawing.Point(8, 108)
        Me.cmdClip.Name = "cmdClip"
        Me.cmdClip.Size = New System.Drawing.Size(42, 42)
        Me.cmdClip.TabIndex = 68
        Me.cmdClip.TabStop = False
        Me.cmdClip.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.cmdClip, " copy to the clipboard ")
        Me.cmdClip.UseVisualStyleBackColor = False
        '
        'cmdPrint
        '
        Me.cmdPrint.BackColor = System.Drawing.Color.Transparent
        Me.cmdPrint.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdPrint.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.cmdPrint.FlatAppearance.CheckedBackColor = System.Drawing.Color.Transparent
        Me.cmdPrint.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdPrint.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdPrint.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdPrint.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPrint.Image = CType(resources.GetObject("cmdPrint.Image"), System.Drawing.Image)
        Me.cmdPrint.Location = New System.Drawing.Point(8, 58)
        Me.cmdPrint.Name = "cmdPrint"
        Me.cmdPrint.Size = New System.Drawing.Size(42, 42)
        Me.cmdPrint.TabIndex = 54
        Me.cmdPrint.TabStop = False
        Me.cmdPrint.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.cmdPrint, " print parameters ")
        Me.cmdPrint.UseVisualStyleBackColor = False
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
        Me.cmdOpen.Location = New System.Drawing.Point(8, 8)
        Me.cmdOpen.Name = "cmdOpen"
        Me.cmdOpen.Size = New System.Drawing.Size(42, 42)
        Me.cmdOpen.TabIndex = 148
        Me.cmdOpen.TabStop = False
        Me.cmdOpen.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.cmdOpen, " open a parameter-file ")
        Me.cmdOpen.UseVisualStyleBackColor = False
        '
        'pnlCmdGraph
        '
        Me.pnlCmdGraph.BackColor = System.Drawing.Color.FromArgb(CType(CType(147, Byte), Integer), CType(CType(180, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.pnlCmdGraph.Controls.Add(Me.cmdOpen)
        Me.pnlCmdGraph.Controls.Add(Me.cmdClip)
        Me.pnlCmdGraph.Controls.Add(Me.lbFont)
        Me.pnlCmdGraph.Controls.Add(Me.cmdPrint)
        Me.pnlCmdGraph.Cursor = System.Windows.Forms.Cursors.Default
        Me.pnlCmdGraph.Dock = System.Windows.Forms.DockStyle.Right
        Me.pnlCmdGraph.ForeColor = System.Drawing.SystemColors.ControlText
        Me.pnlCmdGraph.Location = New System.Drawing.Point(516, 40)
        Me.pnlCmdGraph.Name = "pnlCmdGraph"
        Me.pnlCmdGraph.Size = New System.Drawing.Size(58, 684)
        Me.pnlCmdGraph.TabIndex = 219
        '
        'picInfo
        '
        Me.picInfo.BackColor = System.Drawing.Color.White
        Me.picInfo.Image = CType(resources.GetObject("picInfo.Image"), System.Drawing.Image)
        Me.picInfo.Location = New System.Drawing.Point(339, 68)
        Me.picInfo.Name = "picInfo"
        Me.picInfo.Size = New System.Drawing.Size(154, 72)
        Me.picInfo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picInfo.TabIndex = 220
        Me.picInfo.TabStop = False
        '
        'picBelnonor
        '
        Me.picBelnonor.BackColor = System.Drawing.Color.White
        Me.picBelnonor.Image = CType(resources.GetObject("picBelnonor.Image"), System.Drawing.Image)
        Me.picBelnonor.Location = New System.Drawing.Point(12, 181)
        Me.picBelnonor.Name = "picBelnonor"
        Me.picBelnonor.Size = New System.Drawing.Size(120, 50)
        Me.picBelnonor.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picBelnonor.TabIndex = 221
        Me.picBelnonor.TabStop = False
        Me.picBelnonor.Visible = False
        '
        'picRALVERIO
        '
        Me.picRALVERIO.BackColor = System.Drawing.Color.White
        Me.picRALVERIO.Image = CType(resources.GetObject("picRALVERIO.Image"), System.Drawing.Image)
        Me.picRALVERIO.Location = New System.Drawing.Point(214, 181)
        Me.picRALVERIO.Name = "picRALVERIO"
        Me.picRALVERIO.Size = New System.Drawing.Size(89, 114)
        Me.picRALVERIO.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picRALVERIO.TabIndex = 222
        Me.picRALVERIO.TabStop = False
        Me.picRALVERIO.Visible = False
        '
        'InfoLabel_1
        '
        Me.InfoLabel_1.BackColor = System.Drawing.Color.Transparent
        Me.InfoLabel_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.InfoLabel_1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.InfoLabel_1.ForeColor = System.Drawing.Color.Black
        Me.InfoLabel_1.Location = New System.Drawing.Point(43, 76)
        Me.InfoLabel_1.Margin = New System.Windows.Forms.Padding(4)
        Me.InfoLabel_1.Name = "InfoLabel_1"
        Me.InfoLabel_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.InfoLabel_1.Size = New System.Drawing.Size(76, 24)
        Me.InfoLabel_1.TabIndex = 224
        Me.InfoLabel_1.Text = "company"
        Me.InfoLabel_1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnl1
        '
        Me.pnl1.BackColor = System.Drawing.Color.White
        Me.pnl1.Controls.Add(Me.txt_company)
        Me.pnl1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnl1.Location = New System.Drawing.Point(123, 76)
        Me.pnl1.Margin = New System.Windows.Forms.Padding(4)
        Me.pnl1.Name = "pnl1"
        Me.pnl1.Padding = New System.Windows.Forms.Padding(10, 4, 4, 4)
        Me.pnl1.Size = New System.Drawing.Size(184, 24)
        Me.pnl1.TabIndex = 225
        '
        'txt_company
        '
        Me.txt_company.AcceptsReturn = True
        Me.txt_company.BackColor = System.Drawing.Color.White
        Me.txt_company.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txt_company.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_company.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txt_company.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_company.ForeColor = System.Drawing.Color.Black
        Me.txt_company.Location = New System.Drawing.Point(10, 4)
        Me.txt_company.MaxLength = 126
        Me.txt_company.Name = "txt_company"
        Me.txt_company.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_company.Size = New System.Drawing.Size(170, 16)
        Me.txt_company.TabIndex = 1
        '
        'InfoLabel_2
        '
        Me.InfoLabel_2.BackColor = System.Drawing.Color.Transparent
        Me.InfoLabel_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.InfoLabel_2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.InfoLabel_2.ForeColor = System.Drawing.Color.Black
        Me.InfoLabel_2.Location = New System.Drawing.Point(43, 104)
        Me.InfoLabel_2.Margin = New System.Windows.Forms.Padding(4)
        Me.InfoLabel_2.Name = "InfoLabel_2"
        Me.InfoLabel_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.InfoLabel_2.Size = New System.Drawing.Size(76, 24)
        Me.InfoLabel_2.TabIndex = 223
        Me.InfoLabel_2.Text = "signature"
        Me.InfoLabel_2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnl2
        '
        Me.pnl2.BackColor = System.Drawing.Color.White
        Me.pnl2.Controls.Add(Me.txt_signature)
        Me.pnl2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnl2.Location = New System.Drawing.Point(123, 104)
        Me.pnl2.Margin = New System.Windows.Forms.Padding(4)
        Me.pnl2.Name = "pnl2"
        Me.pnl2.Padding = New System.Windows.Forms.Padding(10, 4, 4, 4)
        Me.pnl2.Size = New System.Drawing.Size(184, 24)
        Me.pnl2.TabIndex = 226
        '
        'txt_signature
        '
        Me.txt_signature.AcceptsReturn = True
        Me.txt_signature.BackColor = System.Drawing.Color.White
        Me.txt_signature.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txt_signature.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_signature.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txt_signature.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_signature.ForeColor = System.Drawing.Color.Black
        Me.txt_signature.Location = New System.Drawing.Point(10, 4)
        Me.txt_signature.MaxLength = 126
        Me.txt_signature.Name = "txt_signature"
        Me.txt_signature.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_signature.Size = New System.Drawing.Size(170, 16)
        Me.txt_signature.TabIndex = 3
        '
        'lb_filename
        '
        Me.lb_filename.AutoEllipsis = True
        Me.lb_filename.BackColor = System.Drawing.Color.Transparent
        Me.lb_filename.Cursor = System.Windows.Forms.Cursors.Default
        Me.lb_filename.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lb_filename.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_filename.ForeColor = System.Drawing.Color.Black
        Me.lb_filename.Location = New System.Drawing.Point(123, 132)
        Me.lb_filename.Margin = New System.Windows.Forms.Padding(4)
        Me.lb_filename.Name = "lb_filename"
        Me.lb_filename.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lb_filename.Size = New System.Drawing.Size(209, 24)
        Me.lb_filename.TabIndex = 228
        Me.lb_filename.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'InfoLabel_3
        '
        Me.InfoLabel_3.BackColor = System.Drawing.Color.Transparent
        Me.InfoLabel_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.InfoLabel_3.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.InfoLabel_3.ForeColor = System.Drawing.Color.Black
        Me.InfoLabel_3.Location = New System.Drawing.Point(43, 132)
        Me.InfoLabel_3.Margin = New System.Windows.Forms.Padding(4)
        Me.InfoLabel_3.Name = "InfoLabel_3"
        Me.InfoLabel_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.InfoLabel_3.Size = New System.Drawing.Size(76, 24)
        Me.InfoLabel_3.TabIndex = 227
        Me.InfoLabel_3.Text = "filename"
        Me.InfoLabel_3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbSerial
        '
        Me.lbSerial.BackColor = System.Drawing.Color.Transparent
        Me.lbSerial.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbSerial.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbSerial.ForeColor = System.Drawing.Color.Black
        Me.lbSerial.Location = New System.Drawing.Point(123, 48)
        Me.lbSerial.Margin = New System.Windows.Forms.Padding(4)
        Me.lbSerial.Name = "lbSerial"
        Me.lbSerial.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbSerial.Size = New System.Drawing.Size(106, 24)
        Me.lbSerial.TabIndex = 229
        Me.lbSerial.Text = " 14002 . 12"
        Me.lbSerial.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'InfoLabel_0
        '
        Me.InfoLabel_0.BackColor = System.Drawing.Color.Transparent
        Me.InfoLabel_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.InfoLabel_0.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.InfoLabel_0.ForeColor = System.Drawing.Color.Black
        Me.InfoLabel_0.Location = New System.Drawing.Point(43, 48)
        Me.InfoLabel_0.Margin = New System.Windows.Forms.Padding(4)
        Me.InfoLabel_0.Name = "InfoLabel_0"
        Me.InfoLabel_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.InfoLabel_0.Size = New System.Drawing.Size(76, 24)
        Me.InfoLabel_0.TabIndex = 230
        Me.InfoLabel_0.Text = "serial no."
        Me.InfoLabel_0.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'picTorrirel
        '
        Me.picTorrirel.BackColor = System.Drawing.Color.White
        Me.picTorrirel.Image = CType(resources.GetObject("picTorrirel.Image"), System.Drawing.Image)
        Me.picTorrirel.Location = New System.Drawing.Point(339, 181)
        Me.picTorrirel.Name = "picTorrirel"
        Me.picTorrirel.Size = New System.Drawing.Size(154, 72)
        Me.picTorrirel.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picTorrirel.TabIndex = 231
        Me.picTorrirel.TabStop = False
        Me.picTorrirel.Visible = False
        '
        'lbFile
        '
        Me.lbFile.BackColor = System.Drawing.Color.Transparent
        Me.lbFile.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbFile.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbFile.ForeColor = System.Drawing.Color.Black
        Me.lbFile.Location = New System.Drawing.Point(237, 48)
        Me.lbFile.Margin = New System.Windows.Forms.Padding(4)
        Me.lbFile.Name = "lbFile"
        Me.lbFile.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbFile.Size = New System.Drawing.Size(76, 24)
        Me.lbFile.TabIndex = 232
        Me.lbFile.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'S8_INFO
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(574, 724)
        Me.ControlBox = False
        Me.Controls.Add(Me.lbFile)
        Me.Controls.Add(Me.picTorrirel)
        Me.Controls.Add(Me.InfoLabel_0)
        Me.Controls.Add(Me.lbSerial)
        Me.Controls.Add(Me.lb_filename)
        Me.Controls.Add(Me.InfoLabel_3)
        Me.Controls.Add(Me.InfoLabel_1)
        Me.Controls.Add(Me.pnl1)
        Me.Controls.Add(Me.InfoLabel_2)
        Me.Controls.Add(Me.pnl2)
        Me.Controls.Add(Me.picRALVERIO)
        Me.Controls.Add(Me.picBelnonor)
        Me.Controls.Add(Me.picInfo)
        Me.Controls.Add(Me.fgInfo)
        Me.Controls.Add(Me.pnlCmdGraph)
        Me.Controls.Add(Me.pnlMe)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "S8_INFO"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.pnlMe.ResumeLayout(False)
        Me.pnlMe.PerformLayout()
        DirectCast(Me.fgInfo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlCmdGraph.ResumeLayout(False)
        Me.pnlCmdGraph.PerformLayout()
        CType(Me.picInfo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picBelnonor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRALVERIO, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnl1.ResumeLayout(False)
        Me.pnl1.PerformLayout()
        Me.pnl2.ResumeLayout(False)
        Me.pnl2.PerformLayout()
        CType(Me.picTorrirel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pnlMe As System.Windows.Forms.Panel
    Public WithEvents cmdExit As Button
    Friend WithEvents lbMe As Label
    Friend WithEvents lbFont As Label
    Friend WithEvents fgInfo As DataGridView
    Friend WithEvents ImageList_Exit As ImageList
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents iTitel As DataGridViewTextBoxColumn
    Friend WithEvents iData1 As DataGridViewTextBoxColumn
    Friend WithEvents iData2 As DataGridViewTextBoxColumn
    Friend WithEvents iData3 As DataGridViewTextBoxColumn
    Friend WithEvents iData4 As DataGridViewTextBoxColumn
    Public WithEvents pnlCmdGraph As Panel
    Public WithEvents cmdClip As Button
    Public WithEvents cmdPrint As Button
    Friend WithEvents picInfo As PictureBox
    Friend WithEvents picBelnonor As PictureBox
    Public WithEvents cmdOpen As Button
    Friend WithEvents picRALVERIO As PictureBox
    Public WithEvents InfoLabel_1 As Label
    Friend WithEvents pnl1 As Panel
    Public WithEvents txt_company As TextBox
    Public WithEvents InfoLabel_2 As Label
    Friend WithEvents pnl2 As Panel
    Public WithEvents txt_signature As TextBox
    Public WithEvents lb_filename As Label
    Public WithEvents InfoLabel_3 As Label
    Public WithEvents lbSerial As Label
    Public WithEvents InfoLabel_0 As Label
    Friend WithEvents picTorrirel As PictureBox
    Public WithEvents lbFile As Label
End Class
