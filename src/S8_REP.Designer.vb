<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class S8_REP
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()>
	Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()>
	Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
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
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()>
	Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(S8_REP))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me.cmdHelp = New System.Windows.Forms.Button()
		Me.cmdClip = New System.Windows.Forms.Button()
		Me.cmdPrint = New System.Windows.Forms.Button()
		Me.TabControl = New System.Windows.Forms.TabControl()
		Me.TabPage_1 = New System.Windows.Forms.TabPage()
		Me.rtb_1 = New System.Windows.Forms.RichTextBox()
		Me.pnl_1 = New System.Windows.Forms.Panel()
		Me.chk_1 = New System.Windows.Forms.CheckBox()
		Me.rtb_mask = New System.Windows.Forms.RichTextBox()
		Me.ColorDialog = New System.Windows.Forms.ColorDialog()
		Me.PrintDialog = New System.Windows.Forms.PrintDialog()
		Me.PrintDocument = New System.Drawing.Printing.PrintDocument()
		Me.PageSetupDialog = New System.Windows.Forms.PageSetupDialog()
		Me.rtb_convert = New System.Windows.Forms.RichTextBox()
		Me.pnlMe = New System.Windows.Forms.Panel()
		Me.cmdExit = New System.Windows.Forms.Button()
		Me.ImageList_Exit = New System.Windows.Forms.ImageList(Me.components)
		Me.lbMe = New System.Windows.Forms.Label()
		Me.pnlCmdGraph = New System.Windows.Forms.Panel()
		Me.chkRepeat = New System.Windows.Forms.CheckBox()
		Me.lbTime = New System.Windows.Forms.Label()
		Me.picLine = New System.Windows.Forms.PictureBox()
		Me.sb = New System.Windows.Forms.StatusStrip()
		Me.sb_open = New System.Windows.Forms.ToolStripStatusLabel()
		Me.sb_masktext = New System.Windows.Forms.ToolStripStatusLabel()
		Me.sb_variables = New System.Windows.Forms.ToolStripStatusLabel()
		Me.sb_errors = New System.Windows.Forms.ToolStripStatusLabel()
		Me.sb_page = New System.Windows.Forms.ToolStripStatusLabel()
		Me.sb_dummy = New System.Windows.Forms.ToolStripStatusLabel()
		Me.prgBar = New System.Windows.Forms.ToolStripProgressBar()
		Me.TimerReport = New System.Windows.Forms.Timer(Me.components)
		Me.TabControl.SuspendLayout()
		Me.TabPage_1.SuspendLayout()
		Me.pnl_1.SuspendLayout()
		Me.pnlMe.SuspendLayout()
		Me.pnlCmdGraph.SuspendLayout()
		CType(Me.picLine, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.sb.SuspendLayout()
		Me.SuspendLayout()
		'
		'cmdHelp
		'
		Me.cmdHelp.BackColor = System.Drawing.Color.Transparent
		Me.cmdHelp.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdHelp.FlatAppearance.BorderColor = System.Drawing.Color.White
		Me.cmdHelp.FlatAppearance.BorderSize = 0
		Me.cmdHelp.FlatAppearance.CheckedBackColor = System.Drawing.Color.Transparent
		Me.cmdHelp.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
		Me.cmdHelp.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
		Me.cmdHelp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.cmdHelp.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdHelp.Image = CType(resources.GetObject("cmdHelp.Image"), System.Drawing.Image)
		Me.cmdHelp.Location = New System.Drawing.Point(661, 4)
		Me.cmdHelp.Name = "cmdHelp"
		Me.cmdHelp.Size = New System.Drawing.Size(32, 32)
		Me.cmdHelp.TabIndex = 217
		Me.cmdHelp.TabStop = False
		Me.cmdHelp.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.ToolTip1.SetToolTip(Me.cmdHelp, " help ")
		Me.cmdHelp.UseVisualStyleBackColor = False
		Me.cmdHelp.Visible = False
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
		Me.cmdClip.Location = New System.Drawing.Point(8, 58)
		Me.cmdClip.Name = "cmdClip"
		Me.cmdClip.Size = New System.Drawing.Size(42, 42)
		Me.cmdClip.TabIndex = 68
		Me.cmdClip.TabStop = False
		Me.cmdClip.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.ToolTip1.SetToolTip(Me.cmdClip, " send page to clipboard ")
		Me.cmdClip.UseVisualStyleBackColor = False
		Me.cmdClip.Visible = False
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
		Me.cmdPrint.Location = New System.Drawing.Point(8, 8)
		Me.cmdPrint.Name = "cmdPrint"
		Me.cmdPrint.Size = New System.Drawing.Size(42, 42)
		Me.cmdPrint.TabIndex = 54
		Me.cmdPrint.TabStop = False
		Me.cmdPrint.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.ToolTip1.SetToolTip(Me.cmdPrint, " print report ")
		Me.cmdPrint.UseVisualStyleBackColor = False
		Me.cmdPrint.Visible = False
		'
		'TabControl
		'
		Me.TabControl.Controls.Add(Me.TabPage_1)
		Me.TabControl.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.TabControl.ItemSize = New System.Drawing.Size(150, 30)
		Me.TabControl.Location = New System.Drawing.Point(12, 50)
		Me.TabControl.Multiline = True
		Me.TabControl.Name = "TabControl"
		Me.TabControl.SelectedIndex = 0
		Me.TabControl.Size = New System.Drawing.Size(730, 460)
		Me.TabControl.TabIndex = 23
		Me.TabControl.Visible = False
		'
		'TabPage_1
		'
		Me.TabPage_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(201, Byte), Integer), CType(CType(211, Byte), Integer), CType(CType(224, Byte), Integer))
		Me.TabPage_1.Controls.Add(Me.rtb_1)
		Me.TabPage_1.Controls.Add(Me.pnl_1)
		Me.TabPage_1.ForeColor = System.Drawing.Color.Black
		Me.TabPage_1.Location = New System.Drawing.Point(4, 34)
		Me.TabPage_1.Name = "TabPage_1"
		Me.TabPage_1.Padding = New System.Windows.Forms.Padding(3)
		Me.TabPage_1.Size = New System.Drawing.Size(722, 422)
		Me.TabPage_1.TabIndex = 0
		Me.TabPage_1.Text = "   Frontpage   "
		Me.TabPage_1.UseVisualStyleBackColor = True
		'
		'rtb_1
		'
		Me.rtb_1.BackColor = System.Drawing.Color.White
		Me.rtb_1.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.rtb_1.CausesValidation = False
		Me.rtb_1.DetectUrls = False
		Me.rtb_1.Dock = System.Windows.Forms.DockStyle.Fill
		Me.rtb_1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.rtb_1.ForeColor = System.Drawing.Color.Black
		Me.rtb_1.HideSelection = False
		Me.rtb_1.Location = New System.Drawing.Point(3, 33)
		Me.rtb_1.Name = "rtb_1"
		Me.rtb_1.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Horizontal
		Me.rtb_1.ShortcutsEnabled = False
		Me.rtb_1.Size = New System.Drawing.Size(716, 386)
		Me.rtb_1.TabIndex = 25
		Me.rtb_1.TabStop = False
		Me.rtb_1.Text = ""
		Me.rtb_1.Visible = False
		Me.rtb_1.WordWrap = False
		'
		'pnl_1
		'
		Me.pnl_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(247, Byte), Integer))
		Me.pnl_1.Controls.Add(Me.chk_1)
		Me.pnl_1.Dock = System.Windows.Forms.DockStyle.Top
		Me.pnl_1.Location = New System.Drawing.Point(3, 3)
		Me.pnl_1.Name = "pnl_1"
		Me.pnl_1.Size = New System.Drawing.Size(716, 30)
		Me.pnl_1.TabIndex = 1
		'
		'chk_1
		'
		Me.chk_1.BackColor = System.Drawing.Color.Transparent
		Me.chk_1.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.chk_1.Checked = True
		Me.chk_1.CheckState = System.Windows.Forms.CheckState.Checked
		Me.chk_1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chk_1.Location = New System.Drawing.Point(530, 0)
		Me.chk_1.Name = "chk_1"
		Me.chk_1.Size = New System.Drawing.Size(171, 30)
		Me.chk_1.TabIndex = 0
		Me.chk_1.Text = "print this page  "
		Me.chk_1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.chk_1.UseVisualStyleBackColor = False
		'
		'rtb_mask
		'
		Me.rtb_mask.BackColor = System.Drawing.Color.White
		Me.rtb_mask.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.rtb_mask.CausesValidation = False
		Me.rtb_mask.DetectUrls = False
		Me.rtb_mask.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.rtb_mask.ForeColor = System.Drawing.Color.Black
		Me.rtb_mask.HideSelection = False
		Me.rtb_mask.Location = New System.Drawing.Point(2, 41)
		Me.rtb_mask.Name = "rtb_mask"
		Me.rtb_mask.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Horizontal
		Me.rtb_mask.ShortcutsEnabled = False
		Me.rtb_mask.Size = New System.Drawing.Size(239, 83)
		Me.rtb_mask.TabIndex = 24
		Me.rtb_mask.TabStop = False
		Me.rtb_mask.Text = ""
		Me.rtb_mask.Visible = False
		Me.rtb_mask.WordWrap = False
		'
		'PrintDialog
		'
		Me.PrintDialog.UseEXDialog = True
		'
		'PageSetupDialog
		'
		Me.PageSetupDialog.AllowOrientation = False
		Me.PageSetupDialog.ShowNetwork = False
		'
		'rtb_convert
		'
		Me.rtb_convert.BackColor = System.Drawing.Color.White
		Me.rtb_convert.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.rtb_convert.CausesValidation = False
		Me.rtb_convert.DetectUrls = False
		Me.rtb_convert.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
		Me.rtb_convert.ForeColor = System.Drawing.Color.Black
		Me.rtb_convert.HideSelection = False
		Me.rtb_convert.Location = New System.Drawing.Point(274, 40)
		Me.rtb_convert.Name = "rtb_convert"
		Me.rtb_convert.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Horizontal
		Me.rtb_convert.ShortcutsEnabled = False
		Me.rtb_convert.Size = New System.Drawing.Size(284, 83)
		Me.rtb_convert.TabIndex = 29
		Me.rtb_convert.TabStop = False
		Me.rtb_convert.Text = ""
		Me.rtb_convert.Visible = False
		Me.rtb_convert.WordWrap = False
		'
		'pnlMe
		'
		Me.pnlMe.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(90, Byte), Integer), CType(CType(158, Byte), Integer))
		Me.pnlMe.Controls.Add(Me.cmdHelp)
		Me.pnlMe.Controls.Add(Me.cmdExit)
		Me.pnlMe.Controls.Add(Me.lbMe)
		Me.pnlMe.Dock = System.Windows.Forms.DockStyle.Top
		Me.pnlMe.Location = New System.Drawing.Point(0, 0)
		Me.pnlMe.Name = "pnlMe"
		Me.pnlMe.Size = New System.Drawing.Size(812, 40)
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
		Me.cmdExit.Location = New System.Drawing.Point(760, 4)
		Me.cmdExit.Name = "cmdExit"
		Me.cmdExit.Size = New System.Drawing.Size(48, 32)
		Me.cmdExit.TabIndex = 216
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
		Me.lbMe.Size = New System.Drawing.Size(48, 17)
		Me.lbMe.TabIndex = 157
		Me.lbMe.Text = "Report"
		Me.lbMe.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'pnlCmdGraph
		'
		Me.pnlCmdGraph.BackColor = System.Drawing.Color.FromArgb(CType(CType(147, Byte), Integer), CType(CType(180, Byte), Integer), CType(CType(217, Byte), Integer))
		Me.pnlCmdGraph.Controls.Add(Me.chkRepeat)
		Me.pnlCmdGraph.Controls.Add(Me.lbTime)
		Me.pnlCmdGraph.Controls.Add(Me.picLine)
		Me.pnlCmdGraph.Controls.Add(Me.cmdClip)
		Me.pnlCmdGraph.Controls.Add(Me.cmdPrint)
		Me.pnlCmdGraph.Cursor = System.Windows.Forms.Cursors.Default
		Me.pnlCmdGraph.Dock = System.Windows.Forms.DockStyle.Right
		Me.pnlCmdGraph.ForeColor = System.Drawing.SystemColors.ControlText
		Me.pnlCmdGraph.Location = New System.Drawing.Point(754, 40)
		Me.pnlCmdGraph.Name = "pnlCmdGraph"
		Me.pnlCmdGraph.Size = New System.Drawing.Size(58, 498)
		Me.pnlCmdGraph.TabIndex = 218
		'
		'chkRepeat
		'
		Me.chkRepeat.BackColor = System.Drawing.Color.Transparent
		Me.chkRepeat.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.chkRepeat.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkRepeat.Location = New System.Drawing.Point(0, 115)
		Me.chkRepeat.Name = "chkRepeat"
		Me.chkRepeat.Size = New System.Drawing.Size(58, 30)
		Me.chkRepeat.TabIndex = 234
		Me.chkRepeat.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.chkRepeat.UseVisualStyleBackColor = False
		Me.chkRepeat.Visible = False
		'
		'lbTime
		'
		Me.lbTime.BackColor = System.Drawing.Color.Transparent
		Me.lbTime.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbTime.ForeColor = System.Drawing.Color.Black
		Me.lbTime.Location = New System.Drawing.Point(0, 473)
		Me.lbTime.Name = "lbTime"
		Me.lbTime.Size = New System.Drawing.Size(58, 25)
		Me.lbTime.TabIndex = 233
		Me.lbTime.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'picLine
		'
		Me.picLine.BackColor = System.Drawing.Color.White
		Me.picLine.Cursor = System.Windows.Forms.Cursors.Default
		Me.picLine.ForeColor = System.Drawing.SystemColors.ControlText
		Me.picLine.Location = New System.Drawing.Point(10, 452)
		Me.picLine.Name = "picLine"
		Me.picLine.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.picLine.Size = New System.Drawing.Size(36, 14)
		Me.picLine.TabIndex = 232
		Me.picLine.TabStop = False
		Me.picLine.Visible = False
		'
		'sb
		'
		Me.sb.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.sb_open, Me.sb_masktext, Me.sb_variables, Me.sb_errors, Me.sb_page, Me.sb_dummy, Me.prgBar})
		Me.sb.Location = New System.Drawing.Point(0, 513)
		Me.sb.Name = "sb"
		Me.sb.RenderMode = System.Windows.Forms.ToolStripRenderMode.ManagerRenderMode
		Me.sb.ShowItemToolTips = True
		Me.sb.Size = New System.Drawing.Size(754, 25)
		Me.sb.SizingGrip = False
		Me.sb.TabIndex = 219
		'
		'sb_open
		'
		Me.sb_open.AutoToolTip = True
		Me.sb_open.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
					Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
					Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
		Me.sb_open.BorderStyle = System.Windows.Forms.Border3DStyle.RaisedOuter
		Me.sb_open.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
		Me.sb_open.Name = "sb_open"
		Me.sb_open.Size = New System.Drawing.Size(17, 20)
		Me.sb_open.Text = "  "
		Me.sb_open.ToolTipText = " select a mask "
		'
		'sb_masktext
		'
		Me.sb_masktext.AutoSize = False
		Me.sb_masktext.AutoToolTip = True
		Me.sb_masktext.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
					Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
					Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
		Me.sb_masktext.BorderStyle = System.Windows.Forms.Border3DStyle.RaisedOuter
		Me.sb_masktext.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
		Me.sb_masktext.Name = "sb_masktext"
		Me.sb_masktext.Size = New System.Drawing.Size(100, 20)
		Me.sb_masktext.Text = "mask - text"
		Me.sb_masktext.ToolTipText = " select a color for ... "
		'
		'sb_variables
		'
		Me.sb_variables.AutoSize = False
		Me.sb_variables.AutoToolTip = True
		Me.sb_variables.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
					Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
					Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
		Me.sb_variables.BorderStyle = System.Windows.Forms.Border3DStyle.RaisedOuter
		Me.sb_variables.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
		Me.sb_variables.Name = "sb_variables"
		Me.sb_variables.Size = New System.Drawing.Size(100, 20)
		Me.sb_variables.Text = "variables"
		Me.sb_variables.ToolTipText = " select a color for ... "
		'
		'sb_errors
		'
		Me.sb_errors.AutoSize = False
		Me.sb_errors.AutoToolTip = True
		Me.sb_errors.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
					Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
					Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
		Me.sb_errors.BorderStyle = System.Windows.Forms.Border3DStyle.RaisedOuter
		Me.sb_errors.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
		Me.sb_errors.Name = "sb_errors"
		Me.sb_errors.Size = New System.Drawing.Size(100, 20)
		Me.sb_errors.Text = "errors"
		Me.sb_errors.ToolTipText = " select a color for ... "
		'
		'sb_page
		'
		Me.sb_page.AutoSize = False
		Me.sb_page.AutoToolTip = True
		Me.sb_page.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
					Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
					Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
		Me.sb_page.BorderStyle = System.Windows.Forms.Border3DStyle.RaisedOuter
		Me.sb_page.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
		Me.sb_page.Name = "sb_page"
		Me.sb_page.Size = New System.Drawing.Size(100, 20)
		Me.sb_page.Text = "page"
		Me.sb_page.ToolTipText = " setup size of page "
		'
		'sb_dummy
		'
		Me.sb_dummy.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
		Me.sb_dummy.Name = "sb_dummy"
		Me.sb_dummy.Size = New System.Drawing.Size(170, 20)
		Me.sb_dummy.Spring = True
		'
		'prgBar
		'
		Me.prgBar.AutoSize = False
		Me.prgBar.Margin = New System.Windows.Forms.Padding(1, 3, 1, 2)
		Me.prgBar.Maximum = 71
		Me.prgBar.Name = "prgBar"
		Me.prgBar.Size = New System.Drawing.Size(150, 20)
		Me.prgBar.Step = 1
		Me.prgBar.Style = System.Windows.Forms.ProgressBarStyle.Continuous
		'
		'TimerReport
		'
		Me.TimerReport.Interval = 1000
		'
		'S8_REP
		'
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
		Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(201, Byte), Integer), CType(CType(211, Byte), Integer), CType(CType(224, Byte), Integer))
		Me.ClientSize = New System.Drawing.Size(812, 538)
		Me.ControlBox = False
		Me.Controls.Add(Me.sb)
		Me.Controls.Add(Me.TabControl)
		Me.Controls.Add(Me.pnlCmdGraph)
		Me.Controls.Add(Me.pnlMe)
		Me.Controls.Add(Me.rtb_mask)
		Me.Controls.Add(Me.rtb_convert)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.ForeColor = System.Drawing.Color.Black
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.KeyPreview = True
		Me.Location = New System.Drawing.Point(17, 46)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "S8_REP"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.TabControl.ResumeLayout(False)
		Me.TabPage_1.ResumeLayout(False)
		Me.pnl_1.ResumeLayout(False)
		Me.pnlMe.ResumeLayout(False)
		Me.pnlMe.PerformLayout()
		Me.pnlCmdGraph.ResumeLayout(False)
		CType(Me.picLine, System.ComponentModel.ISupportInitialize).EndInit()
		Me.sb.ResumeLayout(False)
		Me.sb.PerformLayout()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
#End Region
	Friend WithEvents TabControl As System.Windows.Forms.TabControl
	Friend WithEvents TabPage_1 As TabPage
	Public WithEvents rtb_mask As RichTextBox
	Friend WithEvents ColorDialog As System.Windows.Forms.ColorDialog
	Friend WithEvents PrintDialog As System.Windows.Forms.PrintDialog
	Friend WithEvents PrintDocument As System.Drawing.Printing.PrintDocument
	Friend WithEvents PageSetupDialog As System.Windows.Forms.PageSetupDialog
	Public WithEvents rtb_convert As RichTextBox
	Friend WithEvents pnlMe As Panel
	Public WithEvents cmdHelp As Button
	Public WithEvents cmdExit As Button
	Friend WithEvents lbMe As Label
	Public WithEvents pnlCmdGraph As Panel
	Public WithEvents cmdClip As Button
	Public WithEvents cmdPrint As Button
	Friend WithEvents ImageList_Exit As ImageList
	Friend WithEvents pnl_1 As Panel
	Friend WithEvents chk_1 As CheckBox
	Public WithEvents sb As StatusStrip
	Public WithEvents sb_open As ToolStripStatusLabel
	Public WithEvents sb_masktext As ToolStripStatusLabel
	Public WithEvents sb_variables As ToolStripStatusLabel
	Public WithEvents sb_errors As ToolStripStatusLabel
	Friend WithEvents sb_page As ToolStripStatusLabel
	Friend WithEvents prgBar As ToolStripProgressBar
	Friend WithEvents sb_dummy As ToolStripStatusLabel
	Public WithEvents picLine As PictureBox
	Friend WithEvents lbTime As Label
	Friend WithEvents TimerReport As System.Windows.Forms.Timer
	Friend WithEvents chkRepeat As CheckBox
	Public WithEvents rtb_1 As RichTextBox
End Class
