Option Strict Off
Option Explicit On

Public Class S8_PID
    Dim CurrentPosition As New Point
    Dim MouseButton As MouseButtons = MouseButtons.None

    Dim prev_psw As Integer

    '************************
    Dim FormLoaded As Boolean = False
    Dim DataLoaded As Boolean = False

    '**************************************************
    Dim FUN_cP As Integer
    Dim FUN_cI As Integer
    Dim FUN_cD As Integer

    Dim cI As Short
    Dim cD As Short
    Dim tmpcI As Short
    Dim tmpcD As Short

    ''' <summary>
    ''' Preset tables are indexed like Cbo's items. Entry 0 is overwritten with the values read from
    ''' the device, so picking the first item brings the read values back.
    ''' </summary>
    Dim cboI(5) As Short
    Dim cboD(5) As Short
    Dim cboSum(5) As Short

    Dim cP As Single
    Dim tmpcP As Single
    Dim cboP(5) As Single

    ''' <summary>
    ''' trigger_busy blocks re-entry into Trigger_BackColorChanged. Values of trStep with no
    ''' matching case, 3 after reading and 13 after writing, leave the machine idle.
    ''' </summary>
    Dim trigger_busy As Boolean
    Dim ctrl, trStep As Integer

    Private Sub S8_PID_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim hndx As Integer = work_Ano

        On Error Resume Next
        Me.Top = MainTop
        ' Aligns the form's top with MainTop and its right edge with MainRight.
        Me.Left = MainRight - Me.Width

        Init_Panel_Color(pnlMe, cSettMe, cSettMeEnd, 4)
        Init_Panel_Color(pnlCmd, cSettMe, cSettMeEnd, 7)

        cmdExit.Left = pnlMe.Width - cmdExit.Width - 6
        cmdExit.Visible = True

        Cbo.Items.Clear()
        Cbo.Items.Add("   ---")
        Cbo.Items.Add("   BAM - oven")
        Cbo.Items.Add("   Lütolf - oven")
        Cbo.Items.Add("   Grewer - oven")
        Cbo.Items.Add("   Hot storage - oven")
        Cbo.Items.Add("   Mini-autoclave")
        ' This raises SelectedIndexChanged while FormLoaded is still False, so the text boxes are
        ' not filled here.
        Cbo.SelectedIndex = 0

        cboP(0) = 1 : cboI(0) = 0 : cboD(0) = 0
        cboP(1) = 100 : cboI(1) = 900 : cboD(1) = 160
        cboP(2) = 13 : cboI(2) = 400 : cboD(2) = 20
        cboP(3) = 12 : cboI(3) = 600 : cboD(3) = 30
        cboP(4) = 25 : cboI(4) = 780 : cboD(4) = 40
        cboP(5) = 90 : cboI(5) = 1050 : cboD(5) = 180
        ' Each sum is compared against the read values when matching a preset, e.g. entry 2 gives
        ' 13 + 400 + 20 = 433.
        For i As Integer = 0 To 5
            cboSum(i) = CShort(cboP(i)) + cboI(i) + cboD(i)
        Next

        '**************************************************************************************************
        For i As Integer = 0 To 3
            If Hitem(hndx, i).itype = 1 Then
                FUN_cP = Hitem(hndx, i).fun_cP
                FUN_cI = Hitem(hndx, i).fun_cI
                FUN_cD = Hitem(hndx, i).fun_cD
                ctrl = i
                Exit For
            End If
        Next
        '**************************************************************************************************
        prev_psw = psw : psw = 110

        trStep = 0 : trigger_busy = False
        FormLoaded = True
    End Sub

    Private Sub Cbo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cbo.SelectedIndexChanged
        Dim i As Integer
        If FormLoaded = False Then Exit Sub

        i = Cbo.SelectedIndex
        If (0 <= i And i <= 5) Then
            ' The format "####0.0" always shows one decimal, so 13 becomes "13.0".
            txt_cP.Text = Format(cboP(i), "####0.0")
            txt_cI.Text = Format(cboI(i), "####0")
            txt_cD.Text = Format(cboD(i), "####0")
        End If
    End Sub
    ''' <summary>
    ''' Parses the three text boxes into tmpcP, tmpcI and tmpcD and reports whether any of them
    ''' differs from the last value read or written. Callers rely on this side effect, because
    ''' cmdOK_Click range-checks exactly these tmp values and the write steps send them.
    ''' </summary>
    Private Function Check_modified() As Boolean
        On Error Resume Next

        tmpcP = GetSingle(txt_cP.Text)
        tmpcI = GetShort(txt_cI.Text)
        tmpcD = GetShort(txt_cD.Text)

        If (cP <> tmpcP) Then Check_modified = True : Exit Function
        If (cI <> tmpcI) Then Check_modified = True : Exit Function
        If (cD <> tmpcD) Then Check_modified = True : Exit Function

        Check_modified = False
    End Function

    Private Sub cmdOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdOk.Click
        On Error Resume Next
        If Check_modified Then
            ' Each value must lie in its range (P 0.1 to 100, I 0 to 4000, D 0 to 1000) or the
            ' click ends without writing. Setting trStep to 10 hands the writes to the Trigger
            ' step machine, which closes the form itself.
            If Not (Check_Range("P: proportional [°C]", tmpcP, 0.1, 100)) Then Exit Sub
            If Not (Check_Range("I: integral time [s]", tmpcI, 0, 4000)) Then Exit Sub
            If Not (Check_Range("D: derivative time [s]", tmpcD, 0, 1000)) Then Exit Sub
            trStep = 10 : Exit Sub
        End If
        Me.Close()
    End Sub

    Private Sub S8_PID_FormClosing(ByVal eventSender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Dim intSelection As MsgBoxResult = MsgBoxResult.Ok

        ' After every write succeeds, cP, cI and cD equal the tmp values, so closing from step 12
        ' asks no question.
        If Check_modified() Then intSelection = All_MsgBox("Data modified. Quit anyway?", MsgBoxStyle.Question + MsgBoxStyle.OkCancel, "")
        If intSelection = MsgBoxResult.Ok Then
            next_branch = 0
            DataLoaded = False : FormLoaded = False
            psw = prev_psw
        Else
            ' Cancel keeps the form open and leaves psw unchanged.
            e.Cancel = True
        End If
    End Sub
    ''' <summary>
    ''' Enter acts as the OK button, and Escape closes through FormClosing's modification check.
    ''' </summary>
    Protected Overrides Sub OnKeyDown(ByVal kea As KeyEventArgs)
        Dim KeyCode As Keys = kea.KeyCode

        Select Case KeyCode
            Case Keys.Enter
                cmdOK_Click(cmdOk, New System.EventArgs())
            Case Keys.Escape
                Me.Close()
        End Select
    End Sub

    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Hovering swaps the exit button image between index 1 and index 0.
    ''' </summary>
    Private Sub cmdExit_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles cmdExit.MouseEnter
        cmdExit.ImageIndex = 1
    End Sub
    Private Sub cmdExit_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles cmdExit.MouseLeave
        cmdExit.ImageIndex = 0
    End Sub

    Private Sub Trigger_BackColorChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Trigger.BackColorChanged
        Dim sum As Short

        If FormLoaded = False Then Exit Sub

        If trigger_busy = True Then Exit Sub
        On Error Resume Next
        trigger_busy = True
        ' A step advances only when its read or send returns True; otherwise the same step retries
        ' on the next BackColorChanged.
        Select Case trStep
            Case 0
                DataLoaded = False
                If ReadFunTask(16, FUN_cP) Then
                    cP = comSingle
                    ' Storing the read value in preset entry 0 lets the "---" item restore it.
                    cboP(0) = cP
                    txt_cP.Text = Format(cP, "####0.0")
                    trStep += 1
                End If
            Case 1
                If ReadFunTask(16, FUN_cI) Then
                    cI = comShort
                    cboI(0) = cI
                    txt_cI.Text = Format(cI, "####0")
                    trStep += 1
                End If
            Case 2
                If ReadFunTask(16, FUN_cD) Then
                    cD = comShort
                    cboD(0) = cD
                    txt_cD.Text = Format(cD, "####0")

                    ' Selects the first preset whose sum and all three values equal the read ones,
                    ' so 13, 400, 20 selects item 2. If none matches, the selection stays as it
                    ' is. Setting SelectedIndex rewrites the text boxes from that preset.
                    For i As Short = 1 To 5
                        sum = CShort(cP) + cI + cD
                        If (cboSum(i) = sum And cboP(i) = cP And cboI(i) = cI And cboD(i) = cD) Then Cbo.SelectedIndex = i : Exit For
                    Next
                    DataLoaded = True
                    trStep += 1
                End If
            Case 10
                ' Only changed values are sent; an unchanged value skips straight to the next
                ' step.
                If cP <> tmpcP Then
                    If SendFunTask(16, FUN_cP, tmpcP) Then cP = tmpcP : trStep += 1
                Else
                    trStep += 1
                End If
            Case 11
                If cI <> tmpcI Then
                    If SendFunTask(16, FUN_cI, tmpcI) Then cI = tmpcI : trStep += 1
                Else
                    trStep += 1
                End If
            Case 12
                If cD <> tmpcD Then
                    ' The form closes only in step 12, after the last write succeeds or is not
                    ' needed.
                    If SendFunTask(16, FUN_cD, tmpcD) Then cD = tmpcD : trStep += 1 : Me.Close()
                Else
                    trStep += 1 : Me.Close()
                End If
        End Select
        trigger_busy = False
    End Sub

#Region "MOVING FORM"
    Private Sub pnlMe_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles pnlMe.MouseDown
        If movable = False Then Exit Sub

        MouseButton = e.Button
        ' Stores where the panel was grabbed, relative to the panel.
        CurrentPosition.X = e.X
        CurrentPosition.Y = e.Y
    End Sub

    Private Sub pnlMe_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles pnlMe.MouseMove
        If movable = False Then Exit Sub

        Select Case MouseButton
            Case MouseButtons.Left
                ' Places the form so the grab point follows the cursor. A grab at (20, 5) with the
                ' cursor at (500, 300) gives Left 480 and Top 295.
                Me.Top = Cursor.Position.Y - CurrentPosition.Y
                Me.Left = Cursor.Position.X - CurrentPosition.X
            Case MouseButtons.None
        End Select
    End Sub

    Private Sub pnlMe_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles pnlMe.MouseUp
        If movable = False Then Exit Sub

        ' Releasing any button ends the drag.
        MouseButton = MouseButtons.None
    End Sub
#End Region

End Class
