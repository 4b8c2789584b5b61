<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class S8_PID
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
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

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata nella finestra di progettazione.  
    'Non modificarla nella finestra dell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(S8_PID))
        Me.pnlMe = New System.Windows.Forms.Panel
        Me.Trigger = New System.Windows.Forms.Label
        Me.cmdExit = New System.Windows.Forms.Button
        Me.ImageList_Exit = New System.Windows.Forms.ImageList(Me.components)
        Me.lbMe = New System.Windows.Forms.Label
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdOk = New System.Windows.Forms.Button
        Me.txt_cP = New System.Windows.Forms.TextBox
        Me.txt_cI = New System.Windows.Forms.TextBox
        Me.txt_cD = New System.Windows.Forms.TextBox
        Me.Cbo = New System.Windows.Forms.ComboBox
        Me._Lbl_0 = New System.Windows.Forms.Label
        Me._Lbl_1 = New System.Windows.Forms.Label
        Me._Lbl_2 = New System.Windows.Forms.Label
        Me._Lbl_5 = New System.Windows.Forms.Label
        Me._Line1_0 = New System.Windows.Forms.Label
        Me._Lbl_3 = New System.Windows.Forms.Label
        Me._Lbl_7 = New System.Windows.Forms.Label
        Me._Lbl_8 = New System.Windows.Forms.Label
        Me.pnlCmd = New System.Windows.Forms.Panel
        Me.pnlMe.SuspendLayout()
        Me.pnlCmd.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlMe
        '
        Me.pnlMe.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(90, Byte), Integer), CType(CType(158, Byte), Integer))
        Me.pnlMe.Controls.Add(Me.Trigger)
        Me.pnlMe.Controls.Add(Me.cmdExit)
        Me.pnlMe.Controls.Add(Me.lbMe)
        Me.pnlMe.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlMe.Location = New System.Drawing.Point(0, 0)
        Me.pnlMe.Name = "pnlMe"
        Me.pnlMe.Size = New System.Drawing.Size(404, 40)
        Me.pnlMe.TabIndex = 163
        '
        'Trigger
        '
        Me.Trigger.BackColor = System.Drawing.Color.Yellow
        Me.Trigger.Cursor = System.Windows.Forms.Cursors.Default
        Me.Trigger.ForeColor = System.Drawing.Color.Black
        Me.Trigger.Location = New System.Drawing.Point(196, 14)
        Me.Trigger.Name = "Trigger"
        Me.Trigger.Size = New System.Drawing.Size(13, 13)
        Me.Trigger.TabIndex = 216
        Me.Trigger.Visible = False
        '
        'cmdExit
        '
        Me.cmdExit.BackColor = System.Drawing.Color.Transparent
        Me.cmdExit.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdExit.FlatAppearance.BorderSize = 0
        Me.cmdExit.FlatAppearance.CheckedBackColor = System.Drawing.Color.Transparent
        Me.cmdExit.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Red
        Me.cmdExit.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Red
        Me.cmdExit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdExit.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdExit.ForeColor = System.Drawing.Color.Black
        Me.cmdExit.ImageIndex = 0
        Me.cmdExit.ImageList = Me.ImageList_Exit
        Me.cmdExit.Location = New System.Drawing.Point(353, 4)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.Size = New System.Drawing.Size(48, 32)
        Me.cmdExit.TabIndex = 3
        Me.cmdExit.TabStop = False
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
        Me.lbMe.Location = New System.Drawing.Point(16, 12)
        Me.lbMe.Name = "lbMe"
        Me.lbMe.Size = New System.Drawing.Size(106, 17)
        Me.lbMe.TabIndex = 1
        Me.lbMe.Text = "PID - Parameters"
        Me.lbMe.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdOk
        '
        Me.cmdOk.BackColor = System.Drawing.Color.Transparent
        Me.cmdOk.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdOk.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.cmdOk.FlatAppearance.CheckedBackColor = System.Drawing.Color.Transparent
        Me.cmdOk.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cmdOk.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cmdOk.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdOk.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOk.Image = CType(resources.GetObject("cmdOk.Image"), System.Drawing.Image)
        Me.cmdOk.Location = New System.Drawing.Point(8, 9)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(42, 42)
        Me.cmdOk.TabIndex = 1
        Me.cmdOk.TabStop = False
        Me.cmdOk.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.cmdOk, " OK  ")
        Me.cmdOk.UseVisualStyleBackColor = False
        '
        'txt_cP
        '
        Me.txt_cP.AcceptsReturn = True
        Me.txt_cP.BackColor = System.Drawing.Color.White
        Me.txt_cP.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_cP.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_cP.ForeColor = System.Drawing.Color.Black
        Me.txt_cP.Location = New System.Drawing.Point(166, 127)
        Me.txt_cP.Margin = New System.Windows.Forms.Padding(5)
        Me.txt_cP.MaxLength = 0
        Me.txt_cP.Name = "txt_cP"
        Me.txt_cP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_cP.Size = New System.Drawing.Size(73, 25)
        Me.txt_cP.TabIndex = 165
        Me.txt_cP.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txt_cI
        '
        Me.txt_cI.AcceptsReturn = True
        Me.txt_cI.BackColor = System.Drawing.Color.White
        Me.txt_cI.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_cI.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_cI.ForeColor = System.Drawing.Color.Black
        Me.txt_cI.Location = New System.Drawing.Point(166, 162)
        Me.txt_cI.Margin = New System.Windows.Forms.Padding(5)
        Me.txt_cI.MaxLength = 0
        Me.txt_cI.Name = "txt_cI"
        Me.txt_cI.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_cI.Size = New System.Drawing.Size(73, 25)
        Me.txt_cI.TabIndex = 166
        Me.txt_cI.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txt_cD
        '
        Me.txt_cD.AcceptsReturn = True
        Me.txt_cD.BackColor = System.Drawing.Color.White
        Me.txt_cD.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_cD.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_cD.ForeColor = System.Drawing.Color.Black
        Me.txt_cD.Location = New System.Drawing.Point(166, 197)
        Me.txt_cD.Margin = New System.Windows.Forms.Padding(5)
        Me.txt_cD.MaxLength = 0
        Me.txt_cD.Name = "txt_cD"
        Me.txt_cD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_cD.Size = New System.Drawing.Size(73, 25)
        Me.txt_cD.TabIndex = 167
        Me.txt_cD.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Cbo
        '
        Me.Cbo.BackColor = System.Drawing.Color.White
        Me.Cbo.Cursor = System.Windows.Forms.Cursors.Default
        Me.Cbo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cbo.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cbo.ForeColor = System.Drawing.Color.Black
        Me.Cbo.Location = New System.Drawing.Point(166, 73)
        Me.Cbo.Name = "Cbo"
        Me.Cbo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Cbo.Size = New System.Drawing.Size(149, 25)
        Me.Cbo.TabIndex = 164
        '
        '_Lbl_0
        '
        Me._Lbl_0.BackColor = System.Drawing.Color.Transparent
        Me._Lbl_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Lbl_0.ForeColor = System.Drawing.Color.Black
        Me._Lbl_0.Location = New System.Drawing.Point(38, 73)
        Me._Lbl_0.Name = "_Lbl_0"
        Me._Lbl_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Lbl_0.Size = New System.Drawing.Size(121, 25)
        Me._Lbl_0.TabIndex = 169
        Me._Lbl_0.Text = "recommended  for:"
        Me._Lbl_0.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        '_Lbl_1
        '
        Me._Lbl_1.BackColor = System.Drawing.Color.Transparent
        Me._Lbl_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Lbl_1.ForeColor = System.Drawing.Color.Black
        Me._Lbl_1.Location = New System.Drawing.Point(38, 127)
        Me._Lbl_1.Name = "_Lbl_1"
        Me._Lbl_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Lbl_1.Size = New System.Drawing.Size(121, 25)
        Me._Lbl_1.TabIndex = 170
        Me._Lbl_1.Text = "P:   proportional"
        Me._Lbl_1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        '_Lbl_2
        '
        Me._Lbl_2.BackColor = System.Drawing.Color.Transparent
        Me._Lbl_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._Lbl_2.ForeColor = System.Drawing.Color.Black
        Me._Lbl_2.Location = New System.Drawing.Point(38, 162)
        Me._Lbl_2.Name = "_Lbl_2"
        Me._Lbl_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Lbl_2.Size = New System.Drawing.Size(121, 25)
        Me._Lbl_2.TabIndex = 171
        Me._Lbl_2.Text = "I:     integral time"
        Me._Lbl_2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        '_Lbl_5
        '
        Me._Lbl_5.BackColor = System.Drawing.Color.Transparent
        Me._Lbl_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._Lbl_5.ForeColor = System.Drawing.Color.Black
        Me._Lbl_5.Location = New System.Drawing.Point(38, 197)
        Me._Lbl_5.Name = "_Lbl_5"
        Me._Lbl_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Lbl_5.Size = New System.Drawing.Size(121, 25)
        Me._Lbl_5.TabIndex = 173
        Me._Lbl_5.Text = "D:   derivative time"
        Me._Lbl_5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        '_Line1_0
        '
        Me._Line1_0.BackColor = System.Drawing.Color.Black
        Me._Line1_0.Location = New System.Drawing.Point(38, 111)
        Me._Line1_0.Name = "_Line1_0"
        Me._Line1_0.Size = New System.Drawing.Size(276, 1)
        Me._Line1_0.TabIndex = 178
        '
        '_Lbl_3
        '
        Me._Lbl_3.BackColor = System.Drawing.Color.Transparent
        Me._Lbl_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._Lbl_3.ForeColor = System.Drawing.Color.Black
        Me._Lbl_3.Location = New System.Drawing.Point(246, 197)
        Me._Lbl_3.Name = "_Lbl_3"
        Me._Lbl_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Lbl_3.Size = New System.Drawing.Size(41, 25)
        Me._Lbl_3.TabIndex = 174
        Me._Lbl_3.Text = "[s]"
        Me._Lbl_3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        '_Lbl_7
        '
        Me._Lbl_7.BackColor = System.Drawing.Color.Transparent
        Me._Lbl_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._Lbl_7.ForeColor = System.Drawing.Color.Black
        Me._Lbl_7.Location = New System.Drawing.Point(246, 162)
        Me._Lbl_7.Name = "_Lbl_7"
        Me._Lbl_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Lbl_7.Size = New System.Drawing.Size(41, 25)
        Me._Lbl_7.TabIndex = 176
        Me._Lbl_7.Text = "[s]"
        Me._Lbl_7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        '_Lbl_8
        '
        Me._Lbl_8.BackColor = System.Drawing.Color.Transparent
        Me._Lbl_8.Cursor = System.Windows.Forms.Cursors.Default
        Me._Lbl_8.ForeColor = System.Drawing.Color.Black
        Me._Lbl_8.Location = New System.Drawing.Point(246, 127)
        Me._Lbl_8.Name = "_Lbl_8"
        Me._Lbl_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Lbl_8.Size = New System.Drawing.Size(41, 25)
        Me._Lbl_8.TabIndex = 177
        Me._Lbl_8.Text = "[°C]"
        Me._Lbl_8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnlCmd
        '
        Me.pnlCmd.BackColor = System.Drawing.Color.FromArgb(CType(CType(147, Byte), Integer), CType(CType(180, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.pnlCmd.Controls.Add(Me.cmdOk)
        Me.pnlCmd.Cursor = System.Windows.Forms.Cursors.Default
        Me.pnlCmd.Dock = System.Windows.Forms.DockStyle.Right
        Me.pnlCmd.ForeColor = System.Drawing.SystemColors.ControlText
        Me.pnlCmd.Location = New System.Drawing.Point(348, 40)
        Me.pnlCmd.Name = "pnlCmd"
        Me.pnlCmd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.pnlCmd.Size = New System.Drawing.Size(56, 254)
        Me.pnlCmd.TabIndex = 222
        Me.pnlCmd.TabStop = True
        '
        'S8_PID
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(201, Byte), Integer), CType(CType(211, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(404, 294)
        Me.ControlBox = False
        Me.Controls.Add(Me.pnlCmd)
        Me.Controls.Add(Me.txt_cP)
        Me.Controls.Add(Me.txt_cI)
        Me.Controls.Add(Me.txt_cD)
        Me.Controls.Add(Me.Cbo)
        Me.Controls.Add(Me._Lbl_0)
        Me.Controls.Add(Me._Lbl_1)
        Me.Controls.Add(Me._Lbl_2)
        Me.Controls.Add(Me._Lbl_5)
        Me.Controls.Add(Me._Line1_0)
        Me.Controls.Add(Me._Lbl_3)
        Me.Controls.Add(Me._Lbl_7)
        Me.Controls.Add(Me._Lbl_8)
        Me.Controls.Add(Me.pnlMe)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "S8_PID"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.pnlMe.ResumeLayout(False)
        Me.pnlMe.PerformLayout()
        Me.pnlCmd.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pnlMe As System.Windows.Forms.Panel
    Public WithEvents cmdExit As System.Windows.Forms.Button
    Friend WithEvents lbMe As System.Windows.Forms.Label
    Friend WithEvents ImageList_Exit As System.Windows.Forms.ImageList
    Public WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents txt_cP As System.Windows.Forms.TextBox
    Public WithEvents txt_cI As System.Windows.Forms.TextBox
    Public WithEvents txt_cD As System.Windows.Forms.TextBox
    Public WithEvents Cbo As System.Windows.Forms.ComboBox
    Public WithEvents _Lbl_0 As System.Windows.Forms.Label
    Public WithEvents _Lbl_1 As System.Windows.Forms.Label
    Public WithEvents _Lbl_2 As System.Windows.Forms.Label
    Public WithEvents _Lbl_5 As System.Windows.Forms.Label
    Public WithEvents _Line1_0 As System.Windows.Forms.Label
    Public WithEvents _Lbl_3 As System.Windows.Forms.Label
    Public WithEvents _Lbl_7 As System.Windows.Forms.Label
    Public WithEvents _Lbl_8 As System.Windows.Forms.Label
    Public WithEvents pnlCmd As System.Windows.Forms.Panel
    Public WithEvents cmdOk As System.Windows.Forms.Button
    Public WithEvents Trigger As System.Windows.Forms.Label
End Class
