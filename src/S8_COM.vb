' Runs a repeated write-then-read-back check over the CAN interface and shows its counters on a
' small movable tool form. Each change of the Trigger control's back colour acts as a tick. On
' each tick Trigger_BackColorChanged guards against reentry and, while commState is 0 or 2 and
' InterfaceNo is 2, advances the step machine in CAN_Processing, which sends a random value with
' comFUN, waits a tick, reads it back and compares. Load saves S8_GBL.psw and sets it to 10, and
' FormClosing restores it, so those two must stay paired.
Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic.Compatibility
Friend Class S8_COM
    Inherits System.Windows.Forms.Form
    Private CurrentPosition As New System.Drawing.Point
    Private MouseButton As System.Windows.Forms.MouseButtons = System.Windows.Forms.MouseButtons.None

    ''' <summary>
    ''' Set only at the end of Load and cleared on closing, so ticks that arrive before the form is
    ''' ready or while it closes do nothing.
    ''' </summary>
    Dim FormLoaded As Boolean = False
    ''' <summary>
    ''' Reentrancy guard: a tick raised while the previous one is still processing is dropped rather
    ''' than queued.
    ''' </summary>
    Dim trigger_busy As Boolean = False
    Dim prev_psw As Integer
    ''' <summary>
    ''' Step of CAN_Processing: 0 write, 1 wait, 2 read and compare, 3 restart.
    ''' </summary>
    Dim TestStep As Integer
    ''' <summary>
    ''' Last value written, kept across ticks so step 2 compares the read-back against it.
    ''' </summary>
    Dim RndNum As Short
    Dim ReadCycles As Integer
    Dim WriteCycles As Integer
    ''' <summary>
    ''' Wcom and Rcom count sends and reads where I_CAN.comm was not 1; Rfail counts reads that
    ''' succeeded but returned a different value.
    ''' </summary>
    Dim Rcom As Integer
    Dim Wcom As Integer
    Dim Rfail As Integer
    Dim comFUN As Short = &H3031                 'high and low byte (0x10+0x20,0x30+0x31)

#Region "Upgrade Support "
    Private Shared m_vb6FormDefInstance As S8_COM
    Private Shared m_InitializingDefInstance As Boolean
    ''' <summary>
    ''' Creates a new form whenever none exists or the last one was disposed, so the getter always
    ''' returns a live instance.
    ''' </summary>
    Public Shared Property DefInstance() As S8_COM
        Get
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New S8_COM()
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal Value As S8_COM)
            m_vb6FormDefInstance = Value
        End Set
    End Property
#End Region

    Private Sub S8_COM_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        On Error Resume Next

        Me.Top = S8_USER.MainTop
        Me.Left = S8_GBL.MainRight - Me.Width
        Me.BackColor = S8_GBL.cToolFormD
        Init_Panel_Color(pnlMe, S8_GBL.cToolMe, S8_GBL.cToolMeEnd, 4)
        Init_Panel_Color(pnlCmd, S8_GBL.cToolCmds, S8_GBL.cToolMe, 6)
        Make_transparent(ComIcon)

        If S8_USER.HelpLang = 1 Then
            '-----------------------------------------------------ToolTips
            ToolTip1.SetToolTip(cmd_reset, " Zähler zurückstellen ")
            ToolTip1.SetToolTip(ComIcon, " keine Verbindung ")
        End If
        ' The previous psw is kept so FormClosing can put it back.
        prev_psw = S8_GBL.psw
        S8_GBL.psw = 10
        ' miSel is 16 only during the reset call and is then replaced, e.g. lSel 3 and mSel 1 give
        ' 3 + 8 = 11.
        I_CAN.miSel = 16
        cmd_reset_Click(cmd_reset, New System.EventArgs())

        I_CAN.miSel = I_CAN.lSel + 8 * I_CAN.mSel
        FormLoaded = True
    End Sub

    Private Sub S8_COM_FormClosing(ByVal eventSender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        FormLoaded = False
        S8_GBL.psw = prev_psw
        TestStep = 0
    End Sub

    Protected Overrides Sub OnKeyDown(ByVal kea As System.Windows.Forms.KeyEventArgs)
        Select Case kea.KeyCode
            Case Keys.Escape
                Me.Close()
            Case Keys.Enter
                cmd_reset_Click(cmd_reset, New System.EventArgs())
        End Select
    End Sub

    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        Me.Close()
    End Sub

    Private Sub cmd_reset_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_reset.Click
        TestStep = 0
        WriteCycles = 0
        ReadCycles = 0
        Wcom = 0
        Rcom = 0
        Rfail = 0
        lb_is.Text = ""
        lb_is.Visible = False
        lb_should.Text = ""
        lb_should.Visible = False
    End Sub

    Private Sub Trigger_BackColorChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Trigger.BackColorChanged
        If FormLoaded = False Then Exit Sub
        If trigger_busy = True Then Exit Sub
        trigger_busy = True
        On Error Resume Next
        ' In any other comm state neither the test nor commCnt moves.
        If ((S8_USER.commState = 2) Or (S8_USER.commState = 0)) Then
            Select Case S8_USER.InterfaceNo
                Case 2
                    Call CAN_Processing()
            End Select
            ' commCnt counts failed ticks; on passing 2 it drops back to 1, restarts the test at
            ' the write step and shows the no-connection icon, so after the first time this
            ' repeats every second failed tick. A success clears it and hides the icon.
            If I_CAN.comm <> 1 Then
                I_CAN.commCnt = I_CAN.commCnt + 1
                If I_CAN.commCnt > 2 Then
                    I_CAN.commCnt = 1
                    TestStep = 0
                    ComIcon.Visible = True
                End If
            Else

                I_CAN.commCnt = 0
                ComIcon.Visible = False
            End If
        End If
        trigger_busy = False
        Exit Sub

    End Sub

    Private Sub CAN_Processing()
        On Error Resume Next
        Select Case TestStep
            Case 0
                ' Rnd lies in [0,1), so the value lies between -15000 and 15000 and fits a Short;
                ' e.g. Rnd 0.6 gives 3000.
                RndNum = (30000 * Rnd()) - 15000
                WriteCycles = WriteCycles + 1
                Call I_CAN.SendFunTask(I_CAN.miSel, comFUN, RndNum)
                ' A failed send stays on step 0, so the next tick writes a fresh value.
                If I_CAN.comm <> 1 Then Wcom += 1 Else TestStep += 1

            Case 1
                ' Only lets one tick pass between the write and the read.
                TestStep += 1

            Case 2
                ReadCycles = ReadCycles + 1
                Call I_CAN.ReadFunTask(I_CAN.miSel, comFUN)
                ' A failed read stays on step 2 and retries next tick against the same RndNum.
                If I_CAN.comm <> 1 Then
                    Rcom += 1
                Else
                    If (I_CAN.comInt32 <> RndNum) Then
                        Rfail = Rfail + 1
                        lb_is.Text = I_CAN.Stuff(I_CAN.comHx, 8)
                        lb_is.Visible = True
                        ' The labels keep the last mismatch until reset; a negative RndNum prints
                        ' as four hex digits, e.g. -1 as FFFF.
                        lb_should.Text = I_CAN.Stuff(Hex(RndNum), 8)
                        lb_should.Visible = True
                    End If
                    TestStep += 1
                End If
            Case 3
                TestStep = 0

        End Select
        ' Labels are refreshed on every tick, whichever step ran.
        lb_write.Text = WriteCycles
        lb_wfail.Text = Wcom
        lb_read.Text = ReadCycles
        lb_rfail.Text = Rcom
        lb_failures.Text = Rfail

    End Sub

    ''' <summary>
    ''' Stores the press point inside pnlMe so MouseMove can keep that point under the cursor.
    ''' </summary>
    Private Sub pnlMe_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlMe.MouseDown
        If Not S8_GBL.movable Then Exit Sub
        MouseButton = e.Button
        CurrentPosition.X = e.X
        CurrentPosition.Y = e.Y
    End Sub

    Private Sub pnlMe_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlMe.MouseMove
        If S8_GBL.movable = False Then Exit Sub
        Select Case MouseButton
            Case System.Windows.Forms.MouseButtons.Left
                ' Screen cursor minus the stored offset gives the form position; e.g. cursor Y 400
                ' and offset 10 put Top at 390.
                Me.Top = System.Windows.Forms.Cursor.Position.Y - CurrentPosition.Y
                Me.Left = System.Windows.Forms.Cursor.Position.X - CurrentPosition.X
            Case System.Windows.Forms.MouseButtons.None
        End Select
    End Sub

    Private Sub pnlMe_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlMe.MouseUp
        If S8_GBL.movable = False Then Exit Sub
        ' Releasing the button ends the drag so later moves leave the form in place.
        MouseButton = System.Windows.Forms.MouseButtons.None
    End Sub

    Private Sub cmdExit_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdExit.MouseEnter
        cmdExit.ImageIndex = 1
    End Sub

    Private Sub cmdExit_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdExit.MouseLeave
        cmdExit.ImageIndex = 0
    End Sub
End Class
