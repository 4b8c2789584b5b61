' Numeric input dialog: on load it shows the header, label, range and current value from
' S8_GBL.sInput, and on OK it writes back a value that lies within that range. It saves
' S8_GBL.psw, replaces it while open, and restores it in FormClosing. The header panel drags the
' form when S8_GBL.movable is set.
Option Strict Off
Option Explicit On
Friend Class ALL_INP
  Inherits Form
  Private Shared m_vb6FormDefInstance As ALL_INP
  ''' <summary>
  ''' True only while DefInstance is constructing a form, so the constructor knows to register
  ''' itself as the default instance.
  ''' </summary>
  Private Shared m_InitializingDefInstance As Boolean
  Private CurrentPosition As Point = New Point
  Private MouseButton As Windows.Forms.MouseButtons = Windows.Forms.MouseButtons.None
  Private prev_psw As Integer

  Public Sub New()
    MyBase.New()
    ' A new form becomes the default only if DefInstance is building it, or if this form type
    ' declares the entry point.
    If m_vb6FormDefInstance Is Nothing Then
      If m_InitializingDefInstance Then
        m_vb6FormDefInstance = Me
      Else
        Try
          'For the start-up form, the first instance created is the default instance.
          If System.Reflection.Assembly.GetExecutingAssembly.EntryPoint.DeclaringType Is Me.GetType Then
            m_vb6FormDefInstance = Me
          End If
        Catch ex As System.Exception
        End Try
      End If
    End If
    'This call is required by the Windows Form Designer.
    InitializeComponent()
  End Sub

  Public Shared Property DefInstance() As ALL_INP
    Get
      ' A closed and disposed default is replaced with a new form on next access.
      If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
        m_InitializingDefInstance = True
        m_vb6FormDefInstance = New ALL_INP()
        m_InitializingDefInstance = False
      End If
      DefInstance = m_vb6FormDefInstance
    End Get
    Set(ByVal Value As ALL_INP)
      m_vb6FormDefInstance = Value
    End Set
  End Property

  Private Sub ALL_INP_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
    On Error Resume Next

    ' Saved so that FormClosing can put back the caller's value.
    prev_psw = S8_GBL.psw
    S8_GBL.psw = 1040

    Me.BackColor = S8_GBL.cSettForm

    S8_SUBS.Init_Panel_Color(Me.pnlMe, S8_GBL.cSettMe, S8_GBL.cSettMeEnd, 4)
    Me.lbMe.Text = S8_GBL.sInput.header
    Me.lbItem.Text = S8_GBL.sInput.label
    Me.lbRange.Text = "Range = " & S8_SUBS.ShowNumber(S8_GBL.sInput.range_min) & " ... " & S8_SUBS.ShowNumber(S8_GBL.sInput.range_max)
    Me.txtInput.Text = S8_SUBS.ShowNumber(S8_GBL.sInput.value)
    ' Cleared on each load; only cmdOK_Click sets it again.
    S8_GBL.sInput.isNew = False
    Me.lbCheck.Visible = False
    Me.txtInput.Focus()
  End Sub

  Private Sub ALL_INP_FormClosing(ByVal eventSender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
    Me.lbCheck.Visible = False
    S8_GBL.next_branch = 0
    S8_GBL.psw = prev_psw
  End Sub

  Protected Overrides Sub OnKeyDown(ByVal kea As System.Windows.Forms.KeyEventArgs)
    Select Case kea.KeyCode
      Case Windows.Forms.Keys.Escape
        Me.Close()
      Case Windows.Forms.Keys.Enter
        ' Enter goes through the same range check as the OK button.
        cmdOK_Click(cmdOK, New System.EventArgs())
      Case Else
        ' Any other key hides the out-of-range warning.
        Me.lbCheck.Visible = False
        Me.txtInput.Focus()
    End Select
  End Sub

  Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
    Dim Number As Double

    Number = S8_SUBS.GetNumber(Me.txtInput.Text)
    ' Both bounds are accepted. With a range of 0 to 10, 10 closes the dialog, while 10.5 shows
    ' lbCheck and keeps it open.
    If Number < S8_GBL.sInput.range_min Or Number > S8_GBL.sInput.range_max Then
      Me.lbCheck.Visible = True : Exit Sub
    End If

    ' Re-entering the unchanged number closes the dialog with isNew left False.
    If S8_GBL.sInput.value <> Number Then
      S8_GBL.sInput.value = Number
      S8_GBL.sInput.isNew = True
    End If
    Me.Close()
  End Sub

  Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
    Me.Close()
  End Sub

  Private Sub pnlMe_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlMe.MouseDown
    If Not S8_GBL.movable Then Exit Sub

    ' Keeps the grab offset inside the panel. MouseMove subtracts it from the screen cursor, so a
    ' grab at (20,5) with the cursor at (300,200) places Left 280 and Top 195.
    MouseButton = e.Button
    CurrentPosition.X = e.X
    CurrentPosition.Y = e.Y
  End Sub


  Private Sub pnlMe_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlMe.MouseMove
    If Not S8_GBL.movable Then Exit Sub

    Select Case MouseButton
      Case Windows.Forms.MouseButtons.Left
        Me.Top = Cursor.Position.Y - CurrentPosition.Y
        Me.Left = Cursor.Position.X - CurrentPosition.X

      Case Windows.Forms.MouseButtons.None
        Exit Sub

    End Select
  End Sub

  Private Sub pnlMe_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlMe.MouseUp
    If Not S8_GBL.movable Then Exit Sub
    ' Clearing the button stops MouseMove from dragging.
    MouseButton = Windows.Forms.MouseButtons.None
  End Sub

  Private Sub cmdExit_MouseEnter(sender As Object, e As EventArgs) Handles cmdExit.MouseEnter
    ' Image 1 is shown while hovered, and image 0 is restored on leave.
    Me.cmdExit.ImageIndex = 1
  End Sub

  Private Sub cmdExit_MouseLeave(sender As Object, e As EventArgs) Handles cmdExit.MouseLeave
    Me.cmdExit.ImageIndex = 0
  End Sub

End Class
