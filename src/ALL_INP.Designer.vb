Partial Class ALL_INP
  Inherits System.Windows.Forms.Form

  'Form overrides dispose to clean up the component list.
  Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
    If Disposing Then
      If Not (components Is Nothing) Then
        components.Dispose()
      End If
    End If
    MyBase.Dispose(Disposing)
  End Sub
  Friend WithEvents lbRange As System.Windows.Forms.Label
  Friend WithEvents lbItem As System.Windows.Forms.Label
  Public WithEvents txtInput As System.Windows.Forms.TextBox
  Friend WithEvents pnlMe As System.Windows.Forms.Panel
  Friend WithEvents lbMe As System.Windows.Forms.Label
  Friend WithEvents ImageList_Exit As System.Windows.Forms.ImageList
  Friend WithEvents lbCheck As System.Windows.Forms.Label
  Public WithEvents cmdOK As System.Windows.Forms.Button
  Public WithEvents cmdExit As System.Windows.Forms.Button
  Public ToolTip1 As System.Windows.Forms.ToolTip
  'Required by the Windows Form Designer
  Private components As System.ComponentModel.IContainer

  'NOTE: The following procedure is required by the Windows Form Designer
  'It can be modified using the Windows Form Designer.  
  'Do not modify it using the code editor.
  <System.Diagnostics.DebuggerStepThrough()> _
  Private Sub InitializeComponent()
    Me.components = New System.ComponentModel.Container
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ALL_INP))
    Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
    Me.cmdExit = New System.Windows.Forms.Button
    Me.ImageList_Exit = New System.Windows.Forms.ImageList(Me.components)
    Me.cmdOK = New System.Windows.Forms.Button
    Me.lbRange = New System.Windows.Forms.Label
    Me.lbItem = New System.Windows.Forms.Label
    Me.txtInput = New System.Windows.Forms.TextBox
    Me.pnlMe = New System.Windows.Forms.Panel
    Me.lbMe = New System.Windows.Forms.Label
    Me.lbCheck = New System.Windows.Forms.Label
    Me.pnlMe.SuspendLayout()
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
    Me.cmdExit.Location = New System.Drawing.Point(418, 4)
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
    Me.cmdOK.Location = New System.Drawing.Point(416, 58)
    Me.cmdOK.Name = "cmdOK"
    Me.cmdOK.Size = New System.Drawing.Size(42, 42)
    Me.cmdOK.TabIndex = 172
    Me.cmdOK.TabStop = False
    Me.cmdOK.TextAlign = System.Drawing.ContentAlignment.BottomCenter
    Me.ToolTip1.SetToolTip(Me.cmdOK, " OK   ")
    Me.cmdOK.UseVisualStyleBackColor = False
    '
    'lbRange
    '
    Me.lbRange.BackColor = System.Drawing.Color.Transparent
    Me.lbRange.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lbRange.Location = New System.Drawing.Point(21, 50)
    Me.lbRange.Name = "lbRange"
    Me.lbRange.Size = New System.Drawing.Size(264, 20)
    Me.lbRange.TabIndex = 10
    Me.lbRange.Text = "range"
    Me.lbRange.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'lbItem
    '
    Me.lbItem.BackColor = System.Drawing.Color.Transparent
    Me.lbItem.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lbItem.Location = New System.Drawing.Point(-1, 72)
    Me.lbItem.Name = "lbItem"
    Me.lbItem.Size = New System.Drawing.Size(167, 28)
    Me.lbItem.TabIndex = 8
    Me.lbItem.Text = "label"
    Me.lbItem.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'txtInput
    '
    Me.txtInput.AcceptsReturn = True
    Me.txtInput.BackColor = System.Drawing.Color.White
    Me.txtInput.Cursor = System.Windows.Forms.Cursors.IBeam
    Me.txtInput.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtInput.ForeColor = System.Drawing.Color.Black
    Me.txtInput.Location = New System.Drawing.Point(185, 76)
    Me.txtInput.MaxLength = 0
    Me.txtInput.Name = "txtInput"
    Me.txtInput.Size = New System.Drawing.Size(100, 25)
    Me.txtInput.TabIndex = 0
    Me.txtInput.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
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
    Me.pnlMe.TabIndex = 163
    '
    'lbMe
    '
    Me.lbMe.AutoSize = True
    Me.lbMe.BackColor = System.Drawing.Color.Transparent
    Me.lbMe.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lbMe.ForeColor = System.Drawing.Color.White
    Me.lbMe.Location = New System.Drawing.Point(18, 12)
    Me.lbMe.Name = "lbMe"
    Me.lbMe.Size = New System.Drawing.Size(13, 17)
    Me.lbMe.TabIndex = 157
    Me.lbMe.Text = "-"
    Me.lbMe.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'lbCheck
    '
    Me.lbCheck.BackColor = System.Drawing.Color.AntiqueWhite
    Me.lbCheck.Dock = System.Windows.Forms.DockStyle.Bottom
    Me.lbCheck.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lbCheck.Location = New System.Drawing.Point(0, 109)
    Me.lbCheck.Name = "lbCheck"
    Me.lbCheck.Size = New System.Drawing.Size(470, 20)
    Me.lbCheck.TabIndex = 171
    Me.lbCheck.Text = "Please check range !"
    Me.lbCheck.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    Me.lbCheck.Visible = False
    '
    'ALL_INP
    '
    Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
    Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(197, Byte), Integer), CType(CType(203, Byte), Integer), CType(CType(210, Byte), Integer))
    Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
    Me.ClientSize = New System.Drawing.Size(470, 129)
    Me.ControlBox = False
    Me.Controls.Add(Me.cmdOK)
    Me.Controls.Add(Me.lbCheck)
    Me.Controls.Add(Me.txtInput)
    Me.Controls.Add(Me.lbItem)
    Me.Controls.Add(Me.lbRange)
    Me.Controls.Add(Me.pnlMe)
    Me.Cursor = System.Windows.Forms.Cursors.Default
    Me.ForeColor = System.Drawing.Color.Black
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
    Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
    Me.KeyPreview = True
    Me.Location = New System.Drawing.Point(23, 124)
    Me.MaximizeBox = False
    Me.MinimizeBox = False
    Me.Name = "ALL_INP"
    Me.ShowInTaskbar = False
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
    Me.pnlMe.ResumeLayout(False)
    Me.pnlMe.PerformLayout()
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub
End Class
