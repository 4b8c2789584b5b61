' Runs the controls of a per-machine work window. The tool buttons switch one shared mode code,
' S8_GRSUB.m_tool, and set S8_GRSUB.do_refresh_Graph so the graph redraws. Dragging pnlMe moves
' the form when S8_GBL.movable is set. Edits to controller parameters are range-checked, sent with
' I_CAN.SendFunTask and stored with I_CAN.SetFun only if that send succeeds. Recorder, program and
' save actions change the shared S8_FILE.Hmach(Ano) record, then call S8_FILE.S8_ActFile_Update
' and raise the matching do_refresh flag.
Imports VB = Microsoft.VisualBasic
Imports System
Imports System.IO
Imports System.IO.File
Imports System.Windows.Forms
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing


Partial Public Class S8_WORK
    Inherits System.Windows.Forms.Form


#Region " Windows Form Designer generated code "

#End Region

#Region " Declarations "

    'Function codes


#End Region

#Region " Tools "

    ''' <summary>
    ''' The tool buttons share one mode code: cmdYX selects mode 31 only from mode 0 or from mode
    ''' 10, which cmdCross toggles. Pressing it in any other mode, including 31 itself, resets the
    ''' code to 0, so a second press turns the tool off.
    ''' </summary>
    Private Sub cmdYX_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdYX.Click
        If S8_GRSUB.m_tool = 0 Or S8_GRSUB.m_tool = 10 Then
            S8_GRSUB.m_tool = 31
            lbTool.Text = "set point"
            lbTool.TextAlign = ContentAlignment.MiddleCenter
            lbTool.Visible = True
        Else
            S8_GRSUB.m_tool = 0
        End If
        Refresh_Tools()
        S8_GRSUB.do_refresh_Graph = True
    End Sub

    ''' <summary>
    ''' Same toggle pattern as cmdYX, but selects mode 41, whose label asks for the first of the
    ''' points.
    ''' </summary>
    Private Sub cmdDiff_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdDiff.Click
        If S8_GRSUB.m_tool = 0 Or S8_GRSUB.m_tool = 10 Then
            S8_GRSUB.m_tool = 41
            lbTool.Text = "set 1st point"
            lbTool.TextAlign = ContentAlignment.MiddleCenter
            lbTool.Visible = True
        Else
            S8_GRSUB.m_tool = 0
        End If
        Refresh_Tools()
        S8_GRSUB.do_refresh_Graph = True
    End Sub

    ''' <summary>
    ''' Mode 51 also clears txtNote and brings it to the front with focus, so the user can type the
    ''' note at once without clicking into it.
    ''' </summary>
    Private Sub cmdNote_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdNote.Click
        If S8_GRSUB.m_tool = 0 Or S8_GRSUB.m_tool = 10 Then
            S8_GRSUB.m_tool = 51
            lbTool.Text = "   enter text:"
            lbTool.TextAlign = ContentAlignment.MiddleLeft
            lbTool.Visible = True
            txtNote.Text = ""
            txtNote.Visible = True
            txtNote.BringToFront()
            txtNote.Focus()
        Else
            S8_GRSUB.m_tool = 0
        End If
        Refresh_Tools()
        S8_GRSUB.do_refresh_Graph = True
    End Sub

    ''' <summary>
    ''' cmdCross toggles between 10 and 0 from any mode, so it also cancels modes 31, 41 and 51;
    ''' that is why it hides their label and the note box.
    ''' </summary>
    Private Sub cmdCross_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCross.Click
        If S8_GRSUB.m_tool = 10 Then
            S8_GRSUB.m_tool = 0
        Else
            S8_GRSUB.m_tool = 10
        End If
        lbTool.Visible = False
        txtNote.Visible = False
        Refresh_Tools()
        S8_GRSUB.do_refresh_Graph = True
    End Sub

    ''' <summary>
    ''' Stores where the button went down inside pnlMe; MouseMove keeps that offset under the
    ''' cursor.
    ''' </summary>
    Private Sub pnlMe_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlMe.MouseDown
        If S8_GBL.movable = False Then
            Exit Sub
        End If
        MouseButton = e.Button
        CurrentPosition.X = e.X
        CurrentPosition.Y = e.Y
    End Sub

    ''' <summary>
    ''' While the left button is held, the form is placed so the stored offset stays under the
    ''' screen cursor. For example, a press at (30,10) with the cursor at screen (500,300) gives
    ''' Left 470 and Top 290.
    ''' </summary>
    Private Sub pnlMe_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlMe.MouseMove

        If S8_GBL.movable = False Then
            Exit Sub
        End If

        Select Case MouseButton
            Case MouseButtons.Left
                Me.Top = Cursor.Position.Y - CurrentPosition.Y
                Me.Left = Cursor.Position.X - CurrentPosition.X
            Case MouseButtons.None
                Exit Sub
            Case Else
        End Select

    End Sub

    ''' <summary>
    ''' Resetting MouseButton to None makes later MouseMove events exit without moving the form.
    ''' </summary>
    Private Sub pnlMe_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlMe.MouseUp
        If S8_GBL.movable = False Then
            Exit Sub
        End If
        MouseButton = MouseButtons.None
    End Sub

#End Region

#Region " Controller "

#Region " Upper limit "

    Private Sub txt_Ulim_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_Ulim.KeyDown
        If e.KeyCode = Keys.Enter Then
            txt_Ulim_handler()
        End If
    End Sub

    Private Sub txt_Ulim_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_Ulim.Leave
        ' If the user went away, fire it even without ENTER key.
        txt_Ulim_handler()
    End Sub

    ''' <summary>
    ''' Enter and Leave both call this handler, so the comparison with Ulim keeps an unchanged entry
    ''' from being sent again. The lower bound uses tmpWiso, the last setpoint typed, plus 20. With
    ''' tmpWiso 150, an entry of 160 is below 170, so it becomes 1000. The value is stored with
    ''' SetFun only after SendFunTask reports success.
    ''' </summary>
    Private Sub txt_Ulim_handler()

        ' Considering values from textbox
        tmpUlim = S8_SUBS.GetShort(txt_Ulim.Text)

        If (Ulim <> tmpUlim) Then
            ' Make sure the ranges are as expected.
            If Not (S8_SUBS.Check_Range("upper limit  [°C]", tmpUlim, tmpWiso + 20, 1000)) Then
                tmpUlim = 1000
                txt_Ulim.Text = VB.Format(tmpUlim, "####0")
            End If

            ' Pass the data back to the variables.
            If I_CAN.SendFunTask(16, FUNulim, tmpUlim) Then
                I_CAN.SetFun(Ano, 16, FUNulim, tmpUlim)
            End If

            Show_controller()
        End If

    End Sub

#End Region

#Region " Set point "

    Private Sub txt_Wiso_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_Wiso.KeyDown
        If e.KeyCode = Keys.Enter Then
            txt_Wiso_handler()
        End If

    End Sub

    Private Sub txt_Wiso_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_Wiso.Leave
        ' If the user went away, fire it even without ENTER key.
        txt_Wiso_handler()
    End Sub

    ''' <summary>
    ''' The setpoint must lie between Llim+20 and Ulim-20, and a failing entry falls back to the top
    ''' of that range. For example, with Llim -100 and Ulim 400 the range is -80..380, and 395 is
    ''' replaced by 380 and shown with one decimal. A successful send also copies the value into
    ''' S8_GBL.Cx_Wiso for this window's controller index myCtrl.
    ''' </summary>
    Private Sub txt_Wiso_handler()

        ' Considering values from textbox
        tmpWiso = S8_SUBS.GetSingle(txt_Wiso.Text)


        If (Wiso <> tmpWiso) Then
            ' Make sure the ranges are as expected.

            If Not (S8_SUBS.Check_Range("setpoint  [°C]", tmpWiso, Llim + 20, Ulim - 20)) Then
                tmpWiso = Ulim - 20

                txt_Wiso.Text = VB.Format(tmpWiso, "####0.0")
            End If

            ' Pass the data back to the variables.
            If I_CAN.SendFunTask(16, FUNwiso, tmpWiso) Then
                I_CAN.SetFun(Ano, 16, FUNwiso, tmpWiso)
                S8_GBL.Cx_Wiso(myCtrl) = tmpWiso
            End If

            Show_controller()

        End If

    End Sub

#End Region

#Region " Increment "

    Private Sub txt_Incr_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_Incr.KeyDown
        If e.KeyCode = Keys.Enter Then
            txt_Incr_handler()
        End If

    End Sub

    Private Sub txt_Incr_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_Incr.Leave
        ' If the user went away, fire it even without ENTER key.
        txt_Incr_handler()
    End Sub

    ''' <summary>
    ''' The user enters the increment in °C/min within -100..100, and a failing entry falls back to
    ''' 2.5.
    ''' </summary>
    Private Sub txt_Incr_handler()

        ' Considering values from textbox
        tmpIncr = S8_SUBS.GetSingle(txt_Incr.Text)


        If (Incr <> tmpIncr) Then
            ' Make sure the ranges are as expected.
            If Not (S8_SUBS.Check_Range("increment [°C/min]", tmpIncr, -100, 100)) Then
                tmpIncr = 2.5
                txt_Incr.Text = VB.Format(tmpIncr, "###0.000")
            End If

            ' Pass the data back to the variables.

            If I_CAN.SendFunTask(16, FUNincr, tmpIncr / 60) Then
                I_CAN.SetFun(Ano, 16, FUNincr, tmpIncr / 60)
                S8_GBL.Cx_Incr(myCtrl) = tmpIncr / 60
            End If

            Show_controller()
        End If

    End Sub

#End Region

#Region " Lower limit "

    Private Sub txt_Llim_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_Llim.KeyDown
        If e.KeyCode = Keys.Enter Then
            txt_Llim_handler()
        End If

    End Sub

    Private Sub txt_llim_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_Llim.Leave
        ' If the user went away, fire it even without ENTER key.
        txt_Llim_handler()
    End Sub

    ''' <summary>
    ''' The lower limit is accepted between -100 and 0; anything else is replaced by -100 before
    ''' sending.
    ''' </summary>
    Private Sub txt_Llim_handler()

        ' Considering values from textbox
        tmpLlim = S8_SUBS.GetShort(txt_Llim.Text)


        If (Llim <> tmpLlim) Then
            ' Make sure the ranges are as expected.
            If Not (S8_SUBS.Check_Range("lower limit  [°C]", tmpLlim, -100, 0)) Then
                tmpLlim = -100
                txt_Llim.Text = VB.Format(tmpLlim, "####0")
            End If

            ' Pass the data back to the variables.
            If I_CAN.SendFunTask(16, FUNllim, tmpLlim) Then
                I_CAN.SetFun(Ano, 16, FUNllim, tmpLlim)
            End If

            Show_controller()
        End If

    End Sub

#End Region

#End Region

#Region " Buttons "

#Region " Save "

    ''' <summary>
    ''' Saves the active file under a name the user picks. If the stored user folder no longer
    ''' exists, it falls back to ActPath. Check_and_Update runs before the shared S8_GBL.sSave
    ''' dialog is set up with the current file name, and Menu_Branch(130) is called. The result is
    ''' then read back from sSave.ok and sSave.FileName. On Error Resume Next makes any failing step
    ''' continue silently instead of raising.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Dim NameOnly, PathOnly As String
        Dim tmpString As String
        Dim tmpbool As Boolean
        tmpString = S8_USER.ActFile(Ano)
        PathOnly = ""
        NameOnly = ""
        tmpbool = False

        On Error Resume Next

        'Check if user directory exists
        If Not (IO.Directory.Exists(S8_USER.UsrPath)) Then
            S8_USER.UsrPath = S8_USER.ActPath
        End If

        Check_and_Update()

        'Save-Dialog konfigurieren
        S8_GBL.sSave.DefaultExt = "SIP"
        S8_GBL.sSave.Title = "Save Torrirel-file as ..."
        S8_GBL.sSave.Filter = "*.SIP"
        S8_GBL.sSave.DefaultPath = S8_USER.ActPath
        S8_GBL.sSave.UserPath = S8_USER.UsrPath
        S8_GBL.sSave.FileName = S8_SUBS.Get_FileName(tmpString)

        S8_SUBS.Menu_Branch(130)

        If S8_GBL.sSave.ok Then
            tmpString = S8_GBL.sSave.FileName
            ' A folder change made in the dialog is kept in UsrPath and flagged in User_modified.
            If S8_USER.UsrPath <> S8_GBL.sSave.UserPath Then
                S8_USER.UsrPath = S8_GBL.sSave.UserPath
                S8_USER.User_modified = True
            End If
            tmpbool = True
        End If

        If tmpbool Then
            NameOnly = S8_SUBS.Get_FileName(tmpString)
            PathOnly = S8_SUBS.Get_Path(tmpString)

            'Save actual file with new name
            If S8_SUBS.IsValidFileNameOrPath(tmpString) Then S8_FILE.S8_ActFile_SaveAs(Ano, tmpString)


        End If
    End Sub

#End Region

    Private Sub cmdInfo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdInfo.Click
        If FormLoaded = False Then Exit Sub
        ' Parameter info opens only once S8_GBL.StatCnt has reached 100 whenever a work machine is
        ' active. Otherwise ShowWorkParamCnt is set and the user is asked to wait.
        If S8_GBL.StatCnt < 100 And S8_GBL.work_Ano > 0 Then
            'I/O still working
            S8_GBL.ShowWorkParamCnt = True
            MsgBox("Please wait until all parameters loaded.", MsgBoxStyle.Information, "Info")
            Exit Sub
        End If
        S8_SUBS.Menu_Branch(170)
    End Sub

#Region " Recorder "

#Region " Time "
    Private Sub txtStop_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtStop.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtStop_handler()
        End If

    End Sub

    Private Sub txtStop_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtStop.Leave
        ' If the user went away, fire it even without ENTER key.
        txtStop_handler()
    End Sub

    ''' <summary>
    ''' The recording stop time is limited to the range above 0 up to twice the machine's sampling
    ''' value. With sampling 5, an entry of 12 becomes 10, and 0 or a negative entry also becomes
    ''' 10. The corrected value is written back to the box. The file is updated and the recorder
    ''' refreshed only when RecTime actually changes.
    ''' </summary>
    Private Sub txtStop_handler()
        Dim value As Single
        value = S8_SUBS.GetNumberS(txtStop.Text)

        If value > 2 * S8_FILE.Hmach(Ano).sampling Then
            value = 2 * S8_FILE.Hmach(Ano).sampling
            txtStop.Text = CStr(value)
        ElseIf value <= 0 Then
            value = 2 * S8_FILE.Hmach(Ano).sampling
            txtStop.Text = CStr(value)
        End If
        If S8_FILE.Hmach(Ano).RecTime <> value Then
            S8_FILE.Hmach(Ano).RecTime = value
            S8_FILE.S8_ActFile_Update(Ano, False, False, False, True, False, False, False, False, False)
            S8_GRSUB.do_refresh_Recorder = True
        End If
    End Sub

#End Region

#End Region

#End Region

#Region " Program "

#Region " Setup "

    ''' <summary>
    ''' After the program setup branch, Check_Controller checks the program steps against the
    ''' controller limits and reports the first bad step.
    ''' </summary>
    Private Sub cmdProgram_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdProgram.Click
        If FormLoaded = False Then Exit Sub

        S8_SUBS.Menu_Branch(140)
        S8_GRSUB.do_refresh_Program = True
        Check_Controller()
        TabCtrl.Focus()

    End Sub

#End Region

#Region " Control "
    ''' <summary>
    ''' ProgMode is 0 after reset, 1 after stop and 2 while running. Starting from 0 sets both time
    ''' stamps to now and clears idle time and the step. Starting from 1 resumes instead, adding the
    ''' paused span to prog_idle. Ticks are 100 ns, so a pause of 50,000,000 ticks adds 5 seconds of
    ''' idle time.
    ''' </summary>
    Private Sub cmdProgRun_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdProgRun.Click
        If FormLoaded = False Then Exit Sub

        If MsgBox("Start program?", MsgBoxStyle.OkCancel + MsgBoxStyle.Question) = MsgBoxResult.Ok Then
            If S8_FILE.Hmach(Ano).ProgMode = 0 Then
                S8_FILE.Hmach(Ano).ProgMode = 2
                S8_FILE.Hmach(Ano).prog_start = Now.Ticks
                S8_FILE.Hmach(Ano).prog_stop = Now.Ticks
                S8_FILE.Hmach(Ano).prog_idle = 0
                S8_FILE.Hmach(Ano).act_step = 0
            Else
                S8_FILE.Hmach(Ano).ProgMode = 2
                S8_FILE.Hmach(Ano).prog_idle += Now.Ticks - S8_FILE.Hmach(Ano).prog_stop
            End If
            S8_FILE.S8_ActFile_Update(Ano, False, False, False, True, False, False, False, False, False)
            S8_GRSUB.do_refresh_Program = True
        End If
        TabCtrl.Focus()
    End Sub

    ''' <summary>
    ''' prog_stop records the moment of stopping so a later Run can measure how long the program was
    ''' paused.
    ''' </summary>
    Private Sub cmdProgStop_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdProgStop.Click
        If FormLoaded = False Then Exit Sub

        If MsgBox("Stop program?", MsgBoxStyle.OkCancel + MsgBoxStyle.Question) = MsgBoxResult.Ok Then
            S8_FILE.Hmach(Ano).ProgMode = 1
            S8_FILE.Hmach(Ano).prog_stop = Now.Ticks
            S8_FILE.S8_ActFile_Update(Ano, False, False, False, True, False, False, False, False, False)
            S8_GRSUB.do_refresh_Program = True
        End If
        TabCtrl.Focus()
    End Sub

    ''' <summary>
    ''' Reset returns to mode 0 and step 0, so the next Run starts fresh timing rather than
    ''' resuming.
    ''' </summary>
    Private Sub cmdProgReset_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdProgReset.Click
        If FormLoaded = False Then Exit Sub

        If MsgBox("Reset program?", MsgBoxStyle.OkCancel + MsgBoxStyle.Question) = MsgBoxResult.Ok Then
            S8_FILE.Hmach(Ano).ProgMode = 0
            S8_FILE.Hmach(Ano).act_step = 0
            S8_FILE.S8_ActFile_Update(Ano, False, False, False, True, False, False, False, False, False)
            S8_GRSUB.do_refresh_Program = True
        End If
        TabCtrl.Focus()
    End Sub
#End Region

#End Region

#Region " ComboBox Custom "

    ''' <summary>
    ''' Every owner-drawn entry of cboRec is 30 pixels high and as wide as the combo, although the
    ''' handler names say cboCAN.
    ''' </summary>
    Private Sub cboCAN_MeasureItem(ByVal sender As Object, ByVal e As System.Windows.Forms.MeasureItemEventArgs) Handles cboRec.MeasureItem
        On Error Resume Next
        e.ItemHeight = 30
        e.ItemWidth = cboRec.Width

    End Sub

    ''' <summary>
    ''' Hot-tracked and selected items use the selection pen and brush, the others the unselected
    ''' set. The box starts at x=1, is filled, then inflated by one pixel for its border outline.
    ''' </summary>
    Private Sub cboCAN_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles cboRec.DrawItem
        On Error Resume Next

        Dim rct As New Rectangle(1, e.Bounds.Top, e.Bounds.Width + 1, e.Bounds.Height)
        Dim bSelected As Boolean = ((e.State And DrawItemState.HotLight) <> 0 Or (e.State And DrawItemState.Selected) <> 0)

        e.DrawBackground()
        e.DrawFocusRectangle()

        If bSelected = True Then
            e.Graphics.DrawRectangle(S8_GBL.PenSelFill, rct)
            e.Graphics.FillRectangle(S8_GBL.BrushSelFill, rct)
            rct.Inflate(1, 1)
            e.Graphics.DrawRectangle(S8_GBL.PenSelBorder, rct)
        Else
            e.Graphics.DrawRectangle(S8_GBL.PenUnSelFill, rct)
            e.Graphics.FillRectangle(S8_GBL.BrushUnSelFill, rct)
            rct.Inflate(1, 1)
            e.Graphics.DrawRectangle(S8_GBL.PenUnSelBorder, rct)
        End If

        ' The text is centred vertically less two pixels. With a 30-pixel item and a font height
        ' of 14, it is drawn (30-2-14)/2 = 7 pixels below the item top. On Error Resume Next skips
        ' a draw call that raises.
        e.Graphics.DrawString(cboRec.Items(e.Index).ToString, S8_GBL.myFont, Brushes.Black, e.Bounds.X + 2, e.Bounds.Y + (e.Bounds.Height - 2 - S8_GBL.myFont.Height) / 2)

    End Sub

  
#End Region

#Region " Recorder "

    ''' <summary>
    ''' Index 0 sets RecType 1 and index 1 sets RecType 0, both with recording switched on. Any
    ''' other index sets RecType 0 with switch_off True. The file is updated only if something
    ''' changed.
    ''' </summary>
    Private Sub cboRec_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboRec.SelectedIndexChanged
        On Error Resume Next
        If FormLoaded = False Then Exit Sub
        Dim bChanged As Boolean = False
        Select Case cboRec.SelectedIndex
            Case 0
                If S8_FILE.Hmach(Ano).RecType <> 1 Or S8_FILE.Hmach(Ano).switch_off = True Then
                    S8_FILE.Hmach(Ano).RecType = 1
                    S8_FILE.Hmach(Ano).switch_off = False
                    bChanged = True
                End If
            Case 1
                If S8_FILE.Hmach(Ano).RecType <> 0 Or S8_FILE.Hmach(Ano).switch_off = True Then
                    S8_FILE.Hmach(Ano).RecType = 0
                    S8_FILE.Hmach(Ano).switch_off = False
                    bChanged = True
                End If
            Case Else
                If S8_FILE.Hmach(Ano).RecType <> 0 Or S8_FILE.Hmach(Ano).switch_off <> True Then
                    S8_FILE.Hmach(Ano).RecType = 0
                    S8_FILE.Hmach(Ano).switch_off = True
                    bChanged = True
                End If
        End Select
        If bChanged = True Then S8_FILE.S8_ActFile_Update(Ano, False, False, False, True, False, False, False, False, False)
    End Sub

#End Region

#Region " Help "

    Private Sub cmdHelp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdHelp.Click
        S8_SUBS.HelpManual(S8_USER.HelpLang)
    End Sub

#End Region

#Region " Functions "

    ''' <summary>
    ''' Returns True unless a valid step's setpoint lies outside the controller limits narrowed by
    ''' 20. It also returns True when no machine is set or when step 0 is not valid. Steps 0 to
    ''' max_step are scanned, invalid ones are skipped, and the loop stops at the first offending
    ''' step, reporting it 1-based. With an upper limit of 400, any setpoint above 380 fails.
    ''' </summary>
    Private Function Check_Controller() As Boolean
        On Error Resume Next
        Dim nCnt As Integer
        Dim upperSet As Single, lowerSet As Single
        Check_Controller = True
        If Ano <= 0 Then Exit Function   'machine/controller not defined
        If S8_FILE.Hprog(Ano, 0).valid = False Then Exit Function 'no check for empty program

        upperSet = CInt(I_CAN.GetFunInt(Ano, 16, FUNulim)) - 20
        lowerSet = CInt(I_CAN.GetFunInt(Ano, 16, FUNllim)) + 20

        For nCnt = 0 To S8_FILE.Hmach(Ano).max_step
            If S8_FILE.Hprog(Ano, nCnt).valid Then
                If S8_FILE.Hprog(Ano, nCnt).setpoint > upperSet Then
                    MsgBox("Program-step " & CStr(nCnt + 1) & ":  setpoint > " & CStr(upperSet) & "°C (upper limit - 20)", MsgBoxStyle.Information, "")
                    Check_Controller = False
                    Exit For
                End If
                If S8_FILE.Hprog(Ano, nCnt).setpoint < lowerSet Then
                    MsgBox("Program-step " & CStr(nCnt + 1) & ":  setpoint < " & CStr(lowerSet) & "°C (lower limit + 20)", MsgBoxStyle.Information, "")
                    Check_Controller = False
                    Exit For
                End If
            End If
        Next
    End Function

#End Region


End Class
