<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class S8_INST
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
    Friend WithEvents ImageList_Exit As System.Windows.Forms.ImageList

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(S8_INST))
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.ImageList_Exit = New System.Windows.Forms.ImageList(Me.components)
        Me.pnlMe = New System.Windows.Forms.Panel()
        Me.cmdExit = New System.Windows.Forms.Button()
        Me.lbFontText = New System.Windows.Forms.Label()
        Me.lbFontAD = New System.Windows.Forms.Label()
        Me.lbMe = New System.Windows.Forms.Label()
        Me.fgInst = New System.Windows.Forms.DataGridView()
        Me.colNo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colApp = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colPre = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colT1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colT2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colT3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colT4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colT5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colT6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colT7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colT8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colT9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colT10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colT11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colT12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colT13 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colT14 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colT15 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colT16 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colP1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colP2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.pnlCmd = New System.Windows.Forms.Panel()
        Me.cmdOK = New System.Windows.Forms.Button()
        Me.cmdDefPath = New System.Windows.Forms.Button()
        Me.pnlHeader = New System.Windows.Forms.Panel()
        Me.lbTemp = New System.Windows.Forms.Label()
        Me.lbPress = New System.Windows.Forms.Label()
        Me.lbRef = New System.Windows.Forms.Label()
        Me.lbCtrl = New System.Windows.Forms.Label()
        Me.pnlLeft = New System.Windows.Forms.Panel()
        Me.pnlInst = New System.Windows.Forms.Panel()
        Me.BuP = New System.Windows.Forms.Button()
        Me.BuM = New System.Windows.Forms.Button()
        Me.BuR = New System.Windows.Forms.Button()
        Me.BuC = New System.Windows.Forms.Button()
        Me.BuCancel = New System.Windows.Forms.Button()
        Me.FolderBrowserDialog = New System.Windows.Forms.FolderBrowserDialog()
        Me.lbDefPath = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.lb_name = New System.Windows.Forms.Label()
        Me.pnl_name = New System.Windows.Forms.Panel()
        Me.txt_name = New System.Windows.Forms.TextBox()
        Me.pnlMe.SuspendLayout()
        CType(Me.fgInst, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlCmd.SuspendLayout()
        Me.pnlHeader.SuspendLayout()
        Me.pnlInst.SuspendLayout()
        Me.pnl_name.SuspendLayout()
        Me.SuspendLayout()
        '
        'ImageList_Exit
        '
        Me.ImageList_Exit.ImageStream = CType(resources.GetObject("ImageList_Exit.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList_Exit.TransparentColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ImageList_Exit.Images.SetKeyName(0, "W10_Exit_0.png")
        Me.ImageList_Exit.Images.SetKeyName(1, "W10_Exit_1.png")
        '
        'pnlMe
        '
        Me.pnlMe.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(90, Byte), Integer), CType(CType(158, Byte), Integer))
        Me.pnlMe.Controls.Add(Me.cmdExit)
        Me.pnlMe.Controls.Add(Me.lbFontText)
        Me.pnlMe.Controls.Add(Me.lbFontAD)
        Me.pnlMe.Controls.Add(Me.lbMe)
        Me.pnlMe.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlMe.Location = New System.Drawing.Point(0, 0)
        Me.pnlMe.Name = "pnlMe"
        Me.pnlMe.Size = New System.Drawing.Size(1166, 40)
        Me.pnlMe.TabIndex = 217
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
        Me.cmdExit.Location = New System.Drawing.Point(1115, 4)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.Size = New System.Drawing.Size(48, 32)
        Me.cmdExit.TabIndex = 216
        Me.cmdExit.TabStop = False
        Me.cmdExit.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdExit.UseVisualStyleBackColor = False
        '
        'lbFontText
        '
        Me.lbFontText.AutoSize = True
        Me.lbFontText.BackColor = System.Drawing.Color.Transparent
        Me.lbFontText.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbFontText.Location = New System.Drawing.Point(379, 9)
        Me.lbFontText.Name = "lbFontText"
        Me.lbFontText.Size = New System.Drawing.Size(14, 17)
        Me.lbFontText.TabIndex = 167
        Me.lbFontText.Text = "F"
        Me.lbFontText.Visible = False
        '
        'lbFontAD
        '
        Me.lbFontAD.AutoSize = True
        Me.lbFontAD.BackColor = System.Drawing.Color.Transparent
        Me.lbFontAD.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbFontAD.Location = New System.Drawing.Point(332, 9)
        Me.lbFontAD.Name = "lbFontAD"
        Me.lbFontAD.Size = New System.Drawing.Size(18, 21)
        Me.lbFontAD.TabIndex = 166
        Me.lbFontAD.Text = "F"
        Me.lbFontAD.Visible = False
        '
        'lbMe
        '
        Me.lbMe.AutoSize = True
        Me.lbMe.BackColor = System.Drawing.Color.Transparent
        Me.lbMe.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbMe.ForeColor = System.Drawing.Color.White
        Me.lbMe.Location = New System.Drawing.Point(18, 12)
        Me.lbMe.Name = "lbMe"
        Me.lbMe.Size = New System.Drawing.Size(70, 17)
        Me.lbMe.TabIndex = 157
        Me.lbMe.Text = "Installation"
        Me.lbMe.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'fgInst
        '
        Me.fgInst.AllowUserToAddRows = False
        Me.fgInst.AllowUserToDeleteRows = False
        Me.fgInst.AllowUserToResizeColumns = False
        Me.fgInst.AllowUserToResizeRows = False
        Me.fgInst.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.fgInst.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.fgInst.CausesValidation = False
        Me.fgInst.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        Me.fgInst.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(239, Byte), Integer))
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Segoe UI", 9.25!)
        DataGridViewCellStyle8.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(239, Byte), Integer))
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.Color.Black
        Me.fgInst.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle8
        Me.fgInst.ColumnHeadersHeight = 20
        Me.fgInst.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.fgInst.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colNo, Me.colApp, Me.colPre, Me.colT1, Me.colT2, Me.colT3, Me.colT4, Me.colT5, Me.colT6, Me.colT7, Me.colT8, Me.colT9, Me.colT10, Me.colT11, Me.colT12, Me.colT13, Me.colT14, Me.colT15, Me.colT16, Me.colP1, Me.colP2})
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        DataGridViewCellStyle9.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.fgInst.DefaultCellStyle = DataGridViewCellStyle9
        Me.fgInst.Dock = System.Windows.Forms.DockStyle.Top
        Me.fgInst.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.fgInst.EnableHeadersVisualStyles = False
        Me.fgInst.GridColor = System.Drawing.Color.FromArgb(CType(CType(163, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(231, Byte), Integer))
        Me.fgInst.Location = New System.Drawing.Point(16, 120)
        Me.fgInst.MultiSelect = False
        Me.fgInst.Name = "fgInst"
        Me.fgInst.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.fgInst.RowHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.fgInst.RowHeadersVisible = False
        Me.fgInst.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.fgInst.RowTemplate.Height = 20
        Me.fgInst.RowTemplate.ReadOnly = True
        Me.fgInst.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.fgInst.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.fgInst.ShowCellErrors = False
        Me.fgInst.ShowCellToolTips = False
        Me.fgInst.ShowEditingIcon = False
        Me.fgInst.ShowRowErrors = False
        Me.fgInst.Size = New System.Drawing.Size(1094, 185)
        Me.fgInst.TabIndex = 218
        Me.fgInst.TabStop = False
        '
        'colNo
        '
        Me.colNo.Frozen = True
        Me.colNo.HeaderText = "no"
        Me.colNo.Name = "colNo"
        Me.colNo.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colNo.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colNo.Width = 60
        '
        'colApp
        '
        Me.colApp.Frozen = True
        Me.colApp.HeaderText = "apparatus"
        Me.colApp.Name = "colApp"
        Me.colApp.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colApp.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colApp.Width = 60
        '
        'colPre
        '
        Me.colPre.Frozen = True
        Me.colPre.HeaderText = "prefix"
        Me.colPre.Name = "colPre"
        Me.colPre.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colPre.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colPre.Width = 60
        '
        'colT1
        '
        Me.colT1.Frozen = True
        Me.colT1.HeaderText = "C1"
        Me.colT1.Name = "colT1"
        Me.colT1.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colT1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colT1.Width = 30
        '
        'colT2
        '
        Me.colT2.Frozen = True
        Me.colT2.HeaderText = "C2"
        Me.colT2.Name = "colT2"
        Me.colT2.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colT2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colT2.Width = 30
        '
        'colT3
        '
        Me.colT3.Frozen = True
        Me.colT3.HeaderText = "C3"
        Me.colT3.Name = "colT3"
        Me.colT3.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colT3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colT3.Width = 30
        '
        'colT4
        '
        Me.colT4.Frozen = True
        Me.colT4.HeaderText = "C4"
        Me.colT4.Name = "colT4"
        Me.colT4.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colT4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colT4.Width = 30
        '
        'colT5
        '
        Me.colT5.Frozen = True
        Me.colT5.HeaderText = "T5"
        Me.colT5.Name = "colT5"
        Me.colT5.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colT5.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colT5.Width = 30
        '
        'colT6
        '
        Me.colT6.Frozen = True
        Me.colT6.HeaderText = "T6"
        Me.colT6.Name = "colT6"
        Me.colT6.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colT6.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colT6.Width = 30
        '
        'colT7
        '
        Me.colT7.Frozen = True
        Me.colT7.HeaderText = "T7"
        Me.colT7.Name = "colT7"
        Me.colT7.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colT7.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colT7.Width = 30
        '
        'colT8
        '
        Me.colT8.Frozen = True
        Me.colT8.HeaderText = "T8"
        Me.colT8.Name = "colT8"
        Me.colT8.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colT8.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colT8.Width = 30
        '
        'colT9
        '
        Me.colT9.Frozen = True
        Me.colT9.HeaderText = "T9"
        Me.colT9.Name = "colT9"
        Me.colT9.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colT9.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colT9.Width = 30
        '
        'colT10
        '
        Me.colT10.Frozen = True
        Me.colT10.HeaderText = "T10"
        Me.colT10.Name = "colT10"
        Me.colT10.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colT10.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colT10.Width = 30
        '
        'colT11
        '
        Me.colT11.Frozen = True
        Me.colT11.HeaderText = "T11"
        Me.colT11.Name = "colT11"
        Me.colT11.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colT11.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colT11.Width = 30
        '
        'colT12
        '
        Me.colT12.Frozen = True
        Me.colT12.HeaderText = "T12"
        Me.colT12.Name = "colT12"
        Me.colT12.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colT12.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colT12.Width = 30
        '
        'colT13
        '
        Me.colT13.Frozen = True
        Me.colT13.HeaderText = "T13"
        Me.colT13.Name = "colT13"
        Me.colT13.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colT13.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colT13.Width = 30
        '
        'colT14
        '
        Me.colT14.Frozen = True
        Me.colT14.HeaderText = "T14"
        Me.colT14.Name = "colT14"
        Me.colT14.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colT14.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colT14.Width = 30
        '
        'colT15
        '
        Me.colT15.Frozen = True
        Me.colT15.HeaderText = "T15"
        Me.colT15.Name = "colT15"
        Me.colT15.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colT15.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colT15.Width = 30
        '
        'colT16
        '
        Me.colT16.Frozen = True
        Me.colT16.HeaderText = "T16"
        Me.colT16.Name = "colT16"
        Me.colT16.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colT16.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colT16.Width = 30
        '
        'colP1
        '
        Me.colP1.Frozen = True
        Me.colP1.HeaderText = "P1"
        Me.colP1.Name = "colP1"
        Me.colP1.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colP1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colP1.Width = 30
        '
        'colP2
        '
        Me.colP2.Frozen = True
        Me.colP2.HeaderText = "P2"
        Me.colP2.Name = "colP2"
        Me.colP2.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colP2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colP2.Width = 30
        '
        'pnlCmd
        '
        Me.pnlCmd.BackColor = System.Drawing.Color.FromArgb(CType(CType(147, Byte), Integer), CType(CType(180, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.pnlCmd.Controls.Add(Me.cmdOK)
        Me.pnlCmd.Controls.Add(Me.cmdDefPath)
        Me.pnlCmd.Cursor = System.Windows.Forms.Cursors.Default
        Me.pnlCmd.Dock = System.Windows.Forms.DockStyle.Right
        Me.pnlCmd.ForeColor = System.Drawing.SystemColors.ControlText
        Me.pnlCmd.Location = New System.Drawing.Point(1110, 40)
        Me.pnlCmd.Name = "pnlCmd"
        Me.pnlCmd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.pnlCmd.Size = New System.Drawing.Size(56, 349)
        Me.pnlCmd.TabIndex = 219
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
        Me.cmdOK.Location = New System.Drawing.Point(7, 80)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(42, 42)
        Me.cmdOK.TabIndex = 179
        Me.cmdOK.TabStop = False
        Me.cmdOK.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.cmdOK, " save installation ")
        Me.cmdOK.UseVisualStyleBackColor = False
        '
        'cmdDefPath
        '
        Me.cmdDefPath.BackColor = System.Drawing.Color.Transparent
        Me.cmdDefPath.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdDefPath.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.cmdDefPath.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdDefPath.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdDefPath.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdDefPath.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDefPath.Image = CType(resources.GetObject("cmdDefPath.Image"), System.Drawing.Image)
        Me.cmdDefPath.Location = New System.Drawing.Point(7, 299)
        Me.cmdDefPath.Name = "cmdDefPath"
        Me.cmdDefPath.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdDefPath.Size = New System.Drawing.Size(42, 42)
        Me.cmdDefPath.TabIndex = 154
        Me.ToolTip1.SetToolTip(Me.cmdDefPath, " directory for Torrirel-files ")
        Me.cmdDefPath.UseVisualStyleBackColor = False
        '
        'pnlHeader
        '
        Me.pnlHeader.BackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.pnlHeader.Controls.Add(Me.lbTemp)
        Me.pnlHeader.Controls.Add(Me.lbPress)
        Me.pnlHeader.Controls.Add(Me.lbRef)
        Me.pnlHeader.Controls.Add(Me.lbCtrl)
        Me.pnlHeader.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlHeader.Location = New System.Drawing.Point(0, 40)
        Me.pnlHeader.Name = "pnlHeader"
        Me.pnlHeader.Size = New System.Drawing.Size(1110, 80)
        Me.pnlHeader.TabIndex = 220
        '
        'lbTemp
        '
        Me.lbTemp.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lbTemp.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbTemp.Location = New System.Drawing.Point(407, 58)
        Me.lbTemp.Margin = New System.Windows.Forms.Padding(1)
        Me.lbTemp.Name = "lbTemp"
        Me.lbTemp.Size = New System.Drawing.Size(623, 18)
        Me.lbTemp.TabIndex = 3
        Me.lbTemp.Text = "temperature"
        Me.lbTemp.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbPress
        '
        Me.lbPress.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbPress.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbPress.Location = New System.Drawing.Point(1029, 58)
        Me.lbPress.Margin = New System.Windows.Forms.Padding(1)
        Me.lbPress.Name = "lbPress"
        Me.lbPress.Size = New System.Drawing.Size(89, 18)
        Me.lbPress.TabIndex = 2
        Me.lbPress.Text = "pressure"
        Me.lbPress.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbRef
        '
        Me.lbRef.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbRef.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbRef.Location = New System.Drawing.Point(407, 39)
        Me.lbRef.Margin = New System.Windows.Forms.Padding(1)
        Me.lbRef.Name = "lbRef"
        Me.lbRef.Size = New System.Drawing.Size(623, 18)
        Me.lbRef.TabIndex = 1
        Me.lbRef.Text = "reference"
        Me.lbRef.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbCtrl
        '
        Me.lbCtrl.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbCtrl.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbCtrl.Location = New System.Drawing.Point(407, 20)
        Me.lbCtrl.Margin = New System.Windows.Forms.Padding(1)
        Me.lbCtrl.Name = "lbCtrl"
        Me.lbCtrl.Size = New System.Drawing.Size(89, 18)
        Me.lbCtrl.TabIndex = 0
        Me.lbCtrl.Text = "controller"
        Me.lbCtrl.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlLeft
        '
        Me.pnlLeft.BackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.pnlLeft.Cursor = System.Windows.Forms.Cursors.Default
        Me.pnlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.pnlLeft.ForeColor = System.Drawing.SystemColors.ControlText
        Me.pnlLeft.Location = New System.Drawing.Point(0, 120)
        Me.pnlLeft.Name = "pnlLeft"
        Me.pnlLeft.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.pnlLeft.Size = New System.Drawing.Size(16, 269)
        Me.pnlLeft.TabIndex = 221
        Me.pnlLeft.TabStop = True
        '
        'pnlInst
        '
        Me.pnlInst.BackColor = System.Drawing.Color.White
        Me.pnlInst.BackgroundImage = CType(resources.GetObject("pnlInst.BackgroundImage"), System.Drawing.Image)
        Me.pnlInst.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlInst.Controls.Add(Me.BuP)
        Me.pnlInst.Controls.Add(Me.BuM)
        Me.pnlInst.Controls.Add(Me.BuR)
        Me.pnlInst.Controls.Add(Me.BuC)
        Me.pnlInst.Controls.Add(Me.BuCancel)
        Me.pnlInst.Location = New System.Drawing.Point(478, 341)
        Me.pnlInst.Name = "pnlInst"
        Me.pnlInst.Size = New System.Drawing.Size(190, 36)
        Me.pnlInst.TabIndex = 222
        Me.pnlInst.Visible = False
        '
        'BuP
        '
        Me.BuP.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BuP.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.BuP.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BuP.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Bold)
        Me.BuP.Location = New System.Drawing.Point(138, 2)
        Me.BuP.Name = "BuP"
        Me.BuP.Size = New System.Drawing.Size(32, 32)
        Me.BuP.TabIndex = 4
        Me.BuP.Text = "P"
        Me.ToolTip1.SetToolTip(Me.BuP, " set as pressure ")
        Me.BuP.UseVisualStyleBackColor = False
        Me.BuP.Visible = False
        '
        'BuM
        '
        Me.BuM.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BuM.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.BuM.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BuM.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Bold)
        Me.BuM.Location = New System.Drawing.Point(104, 2)
        Me.BuM.Name = "BuM"
        Me.BuM.Size = New System.Drawing.Size(32, 32)
        Me.BuM.TabIndex = 3
        Me.BuM.Text = "T"
        Me.ToolTip1.SetToolTip(Me.BuM, " set as temperature ")
        Me.BuM.UseVisualStyleBackColor = False
        Me.BuM.Visible = False
        '
        'BuR
        '
        Me.BuR.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BuR.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.BuR.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BuR.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Bold)
        Me.BuR.Location = New System.Drawing.Point(70, 2)
        Me.BuR.Name = "BuR"
        Me.BuR.Size = New System.Drawing.Size(32, 32)
        Me.BuR.TabIndex = 2
        Me.BuR.Text = "R"
        Me.ToolTip1.SetToolTip(Me.BuR, " set as reference ")
        Me.BuR.UseVisualStyleBackColor = False
        Me.BuR.Visible = False
        '
        'BuC
        '
        Me.BuC.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BuC.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.BuC.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BuC.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Bold)
        Me.BuC.Location = New System.Drawing.Point(36, 2)
        Me.BuC.Name = "BuC"
        Me.BuC.Size = New System.Drawing.Size(32, 32)
        Me.BuC.TabIndex = 1
        Me.BuC.Text = "C"
        Me.ToolTip1.SetToolTip(Me.BuC, " set as controller ")
        Me.BuC.UseVisualStyleBackColor = False
        Me.BuC.Visible = False
        '
        'BuCancel
        '
        Me.BuCancel.BackColor = System.Drawing.Color.White
        Me.BuCancel.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.BuCancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BuCancel.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Bold)
        Me.BuCancel.ForeColor = System.Drawing.Color.Red
        Me.BuCancel.Location = New System.Drawing.Point(2, 2)
        Me.BuCancel.Name = "BuCancel"
        Me.BuCancel.Size = New System.Drawing.Size(32, 32)
        Me.BuCancel.TabIndex = 0
        Me.BuCancel.Text = "X"
        Me.ToolTip1.SetToolTip(Me.BuCancel, " delete this entry ")
        Me.BuCancel.UseVisualStyleBackColor = False
        '
        'lbDefPath
        '
        Me.lbDefPath.BackColor = System.Drawing.Color.White
        Me.lbDefPath.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lbDefPath.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbDefPath.Location = New System.Drawing.Point(749, 345)
        Me.lbDefPath.Name = "lbDefPath"
        Me.lbDefPath.Size = New System.Drawing.Size(340, 32)
        Me.lbDefPath.TabIndex = 155
        Me.lbDefPath.Text = "DefPath"
        Me.lbDefPath.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lb_name
        '
        Me.lb_name.BackColor = System.Drawing.Color.Transparent
        Me.lb_name.Cursor = System.Windows.Forms.Cursors.Default
        Me.lb_name.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_name.ForeColor = System.Drawing.Color.Black
        Me.lb_name.Location = New System.Drawing.Point(32, 345)
        Me.lb_name.Margin = New System.Windows.Forms.Padding(4)
        Me.lb_name.Name = "lb_name"
        Me.lb_name.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lb_name.Size = New System.Drawing.Size(90, 32)
        Me.lb_name.TabIndex = 223
        Me.lb_name.Text = "Torrirel name"
        Me.lb_name.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnl_name
        '
        Me.pnl_name.BackColor = System.Drawing.Color.White
        Me.pnl_name.Controls.Add(Me.txt_name)
        Me.pnl_name.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnl_name.Location = New System.Drawing.Point(130, 345)
        Me.pnl_name.Margin = New System.Windows.Forms.Padding(4)
        Me.pnl_name.Name = "pnl_name"
        Me.pnl_name.Padding = New System.Windows.Forms.Padding(10, 8, 10, 8)
        Me.pnl_name.Size = New System.Drawing.Size(199, 32)
        Me.pnl_name.TabIndex = 224
        '
        'txt_name
        '
        Me.txt_name.AcceptsReturn = True
        Me.txt_name.BackColor = System.Drawing.Color.White
        Me.txt_name.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txt_name.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_name.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txt_name.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_name.ForeColor = System.Drawing.Color.Black
        Me.txt_name.Location = New System.Drawing.Point(10, 8)
        Me.txt_name.MaxLength = 126
        Me.txt_name.Name = "txt_name"
        Me.txt_name.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_name.Size = New System.Drawing.Size(179, 16)
        Me.txt_name.TabIndex = 2
        '
        'S8_INST
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1166, 389)
        Me.ControlBox = False
        Me.Controls.Add(Me.lb_name)
        Me.Controls.Add(Me.pnl_name)
        Me.Controls.Add(Me.lbDefPath)
        Me.Controls.Add(Me.pnlInst)
        Me.Controls.Add(Me.fgInst)
        Me.Controls.Add(Me.pnlLeft)
        Me.Controls.Add(Me.pnlHeader)
        Me.Controls.Add(Me.pnlCmd)
        Me.Controls.Add(Me.pnlMe)
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "S8_INST"
        Me.ShowInTaskbar = False
        Me.pnlMe.ResumeLayout(False)
        Me.pnlMe.PerformLayout()
        CType(Me.fgInst, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlCmd.ResumeLayout(False)
        Me.pnlHeader.ResumeLayout(False)
        Me.pnlInst.ResumeLayout(False)
        Me.pnl_name.ResumeLayout(False)
        Me.pnl_name.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlMe As System.Windows.Forms.Panel
    Public WithEvents cmdExit As System.Windows.Forms.Button
    Friend WithEvents lbFontText As System.Windows.Forms.Label
    Friend WithEvents lbFontAD As System.Windows.Forms.Label
    Friend WithEvents lbMe As System.Windows.Forms.Label
    Friend WithEvents fgInst As System.Windows.Forms.DataGridView
    Public WithEvents pnlCmd As System.Windows.Forms.Panel
    Friend WithEvents pnlHeader As System.Windows.Forms.Panel
    Public WithEvents pnlLeft As System.Windows.Forms.Panel
    Friend WithEvents colNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colApp As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colPre As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colT1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colT2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colT3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colT4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colT5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colT6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colT7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colT8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colT9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colT10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colT11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colT12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colT13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colT14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colT15 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colT16 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colP1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colP2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lbPress As System.Windows.Forms.Label
    Friend WithEvents lbRef As System.Windows.Forms.Label
    Friend WithEvents lbCtrl As System.Windows.Forms.Label
    Friend WithEvents lbTemp As System.Windows.Forms.Label
    Friend WithEvents pnlInst As System.Windows.Forms.Panel
    Friend WithEvents BuC As System.Windows.Forms.Button
    Friend WithEvents BuCancel As System.Windows.Forms.Button
    Friend WithEvents BuP As System.Windows.Forms.Button
    Friend WithEvents BuM As System.Windows.Forms.Button
    Friend WithEvents BuR As System.Windows.Forms.Button
    Friend WithEvents FolderBrowserDialog As System.Windows.Forms.FolderBrowserDialog
    Public WithEvents cmdDefPath As System.Windows.Forms.Button
    Friend WithEvents lbDefPath As System.Windows.Forms.Label
    Public WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents cmdOK As System.Windows.Forms.Button
    Public WithEvents lb_name As System.Windows.Forms.Label
    Friend WithEvents pnl_name As System.Windows.Forms.Panel
    Public WithEvents txt_name As System.Windows.Forms.TextBox
End Class
