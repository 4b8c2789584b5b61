' Sets up a work form for the index taken from S8_GBL.work_Ano: it restores the window position,
' fills labels, tooltips and button visibility from shared module state, and copies the current
' controller item's values into the form's FUN fields. Load sets every do_refresh_ flag and calls
' Refresh_Tools once, so all panels are drawn from that state. On closing, Check_and_Update writes
' changed text boxes and table descriptions back into Hinfo, Hcomment and Hitem, then hands them
' to S8_ActFile_Update. FormClosed saves the moved position and restores psw. Page Up and Page
' Down store a neighbouring valid index in next_Ano and close the form with do_next_Ano set.
Imports Microsoft.VisualBasic.Compatibility
Imports System.Drawing.Drawing2D
Partial Public Class S8_WORK
    Inherits System.Windows.Forms.Form

    Public WithEvents picClip As System.Windows.Forms.PictureBox
    Public WithEvents cmdSave As System.Windows.Forms.Button
    Public WithEvents lb_torrirel As System.Windows.Forms.Label
    Public WithEvents cmdInfo As System.Windows.Forms.Button
    Public WithEvents txtStop As System.Windows.Forms.TextBox
    Public WithEvents lb_ProgFilename As System.Windows.Forms.Label
    Public WithEvents lbProgFilename As System.Windows.Forms.Label
    Public WithEvents lb_ProgStatus As System.Windows.Forms.Label
    Public WithEvents lbProgStatus As System.Windows.Forms.Label
    Public WithEvents cmdProgReset As System.Windows.Forms.Button
    Public WithEvents lb_Time2 As System.Windows.Forms.Label
    Public WithEvents cboRec As System.Windows.Forms.ComboBox
    Public WithEvents cmdHelp As System.Windows.Forms.Button
    Public WithEvents cmdExport As System.Windows.Forms.Button

    Private Sub S8_WORK_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' With On Error Resume Next, a failing step is skipped and loading continues with whatever
        ' values were already set.
        On Error Resume Next
        Top = S8_USER.WorkTop
        Left = S8_USER.WorkLeft

        Me.BackColor = S8_GBL.cSettForm
        ' FormLoaded stays False during the whole setup and is set True only as the last step, so
        ' True means every step below has run.
        FormLoaded = False

        Init_Panel_Color(pnlMe, S8_GBL.cSettMe, S8_GBL.cSettMeEnd, 4)
        ' Right-aligns the exit button with a 6-pixel margin; for example, a panel 400 wide and a
        ' button 30 wide give Left = 364.
        cmdExit.Left = pnlMe.Width - cmdExit.Width - 6
        cmdExit.Visible = True

        Make_button_transparent(cmdHelp)
        ' The previous psw is kept in prev_psw so FormClosed can put it back; while this form is
        ' open psw is 40.
        prev_psw = S8_GBL.psw
        S8_GBL.psw = 40

        Ano = S8_GBL.work_Ano
        ' Ano values 0 to 4 get the prefixes Z, A, B, C and D in front of the Appar text; any
        ' other value leaves lbMe unchanged.
        Select Case Ano
            Case 0
                lbMe.Text = "Z:  " & S8_FILE.Hinfo(Ano).Appar
            Case 1
                lbMe.Text = "A:  " & S8_FILE.Hinfo(Ano).Appar
            Case 2
                lbMe.Text = "B:  " & S8_FILE.Hinfo(Ano).Appar
            Case 3
                lbMe.Text = "C:  " & S8_FILE.Hinfo(Ano).Appar
            Case 4
                lbMe.Text = "D:  " & S8_FILE.Hinfo(Ano).Appar
        End Select

        ' m_tool 0 means no tool is active; OnKeyDown uses 51 and 52 for the two stages of placing
        ' a note.
        m_tool = 0
        pnlInfo1.Visible = False
        pnlRecorder1.Visible = False
        pnlController1.Visible = False

        Init_Graphics()
        Init_Table()

        ' The combo is hidden while its items are rebuilt, then index 0 (endless recording) is
        ' selected as the default.
        With cboRec
            .Visible = False
            .Items.Clear()
            .Items.Add("    endless recording")
            .Items.Add("    stop")
            .Items.Add("    stop and switch controller off")
            .SelectedIndex = 0
            .Visible = True
        End With

        ' The German tooltip texts are set only when HelpLang is 1; otherwise the tooltips set
        ' elsewhere stay in place.
        If S8_USER.HelpLang = 1 Then
            ToolTip1.SetToolTip(cmdClear, " letzte Eingabe löschen ")
            ToolTip1.SetToolTip(cmdCross, " XY-Koordinaten messen ")
            ToolTip1.SetToolTip(cmdExport, " Daten oder Graphik exportieren ")
            ToolTip1.SetToolTip(cmdDiff, " Differenzen dY/dX hinzufügen ")

            ToolTip1.SetToolTip(cmdDyn, " Regler = dynamisch (Rampe) ")
            ToolTip1.SetToolTip(cmdInfo, " Torrirel-Eigenschaften anzeigen ")
            ToolTip1.SetToolTip(cmdIso, " Regler = isotherm ")
            ToolTip1.SetToolTip(cmdNote, " Text hinzufügen  ")
            ToolTip1.SetToolTip(cmdOff, " Regler = aus ")
            ToolTip1.SetToolTip(cmdOver, " Graphik-Übersichtsdarstellung ")
            ToolTip1.SetToolTip(cmdPID, " PID-Parameter des Reglers ")
            ToolTip1.SetToolTip(cmdPart, " Graphik-Ausschnitt ")
            ToolTip1.SetToolTip(cmdReport, " Prüfbericht erstellen und drucken ")
            ToolTip1.SetToolTip(cmdProgram, " Regler-Programm anzeigen/erstellen ")

            ToolTip1.SetToolTip(cmdProgReset, " Regler-Programm rückstellen (step 1) ")
            ToolTip1.SetToolTip(cmdProgRun, " Regler-Programm starten ")
            ToolTip1.SetToolTip(cmdProgStop, " Regler-Programm unterbrechen ")
            ToolTip1.SetToolTip(cmdRecNew, " Neue Torrirel-Datei erstellen ")
            ToolTip1.SetToolTip(cmdRecRun, " Aufzeichnung starten ")
            ToolTip1.SetToolTip(cmdRecStop, " Aufzeichnung unterbrechen ")
            ToolTip1.SetToolTip(cmdSave, " Torrirel-Datei unter neuem Namen speichern ")
            ToolTip1.SetToolTip(cmdYX, " XY-Koordinaten hinzufügen ")

            ToolTip1.SetToolTip(cmd_DateTime, " X-Skala ")
            ToolTip1.SetToolTip(cmd_dPdt, " Druckanstieg ")
            ToolTip1.SetToolTip(cmd_dTdt, " Temperaturanstieg ")
            ToolTip1.SetToolTip(cmd_noP, " keine Druckanzeige ")
            ToolTip1.SetToolTip(cmd_noT, " keine Temperaturanzeige ")
            ToolTip1.SetToolTip(cmd_Pabs, " Druck absolut ")
            ToolTip1.SetToolTip(cmd_scale_Pmax, " Skala - Maximalwert ")
            ToolTip1.SetToolTip(cmd_scale_Pmin, " Skala - Minimalwert ")
            ToolTip1.SetToolTip(cmd_scale_Tmax, " Skala - Maximalwert ")
            ToolTip1.SetToolTip(cmd_scale_Tmin, " Skala - Minimalwert ")
            ToolTip1.SetToolTip(cmd_Tabs, " Temperatur absolut ")
            ToolTip1.SetToolTip(cmd_Trel, " Temperatur relativ zu Referenz ")
        End If

        ' Save is hidden in viewer mode; the pressure buttons and cmd_noT are shown only when this
        ' entry has pressure data.
        cmdSave.Visible = Not S8_GBL.viewer
        cmd_Pabs.Visible = Hmach(Ano).press_exists
        cmd_dPdt.Visible = Hmach(Ano).press_exists
        cmd_noP.Visible = Hmach(Ano).press_exists
        cmd_noT.Visible = Hmach(Ano).press_exists
        cmd_scale_Pmax.Visible = Hmach(Ano).press_exists
        cmd_scale_Pmin.Visible = Hmach(Ano).press_exists
        cmd_dTdt.Visible = Not S8_FILE.Hmach(Ano).File_upgrade

        ' With no pressure data, scaleP_sel is forced to 0 so no pressure scale stays selected.
        If Not Hmach(Ano).press_exists Then Hmach(Ano).scaleP_sel = 0

        txt_Ulim.Text = ""
        txt_Wiso.Text = ""
        txt_Incr.Text = ""
        txt_Llim.Text = ""

        ' A negative myCtrl is set to 0 both locally and in Hmach, so the Hitem(Ano, myCtrl)
        ' lookups below never use a negative index.
        myCtrl = S8_FILE.Hmach(Ano).myCtrl
        If myCtrl < 0 Then
            myCtrl = 0
            S8_FILE.Hmach(Ano).myCtrl = 0
        End If

        ' Copies the selected controller item's function values into the form fields, so later
        ' drawing works from these copies.
        FUNactual = S8_FILE.Hitem(Ano, myCtrl).fun_Y
        FUNulim = S8_FILE.Hitem(Ano, myCtrl).fun_Ulim
        FUNwiso = S8_FILE.Hitem(Ano, myCtrl).fun_Wiso
        FUNincr = S8_FILE.Hitem(Ano, myCtrl).fun_Incr
        FUNllim = S8_FILE.Hitem(Ano, myCtrl).fun_Llim
        FUNwdyn = S8_FILE.Hitem(Ano, myCtrl).fun_Wdyn
        FUNtstat = S8_FILE.Hitem(Ano, myCtrl).fun_stat
        FUNcstat = S8_FILE.Hitem(Ano, myCtrl).fun_cstat

        S8_FILE.Hitem(Ano, myCtrl).ctrl_loaded = False

        ' Every refresh flag is set before Refresh_Tools, so the first call redraws all areas;
        ' refresh_busy is cleared afterwards.
        do_refresh_Fileinfo = True
        do_refresh_Graph = True
        do_refresh_Table = True
        do_refresh_Actual = True
        do_refresh_Program = True
        do_refresh_Recorder = True
        do_refresh_GrButtons = True
        do_refresh_Controller = True
        Refresh_Tools()
        refresh_busy = False

        ' The upd flags start False, so Check_and_Update passes on only the machine, scale and
        ' note changes made while this form is open.
        updInfo = False
        updCmnt = False
        updItem = False
        updMach = False
        updScal = False
        updNote = False

        ' Opens on the tab that was active at the last close, because FormClosing stores that
        ' choice in start_work_graph.
        If S8_GBL.start_work_graph Then
            TabWork.SelectedTab = TabGraph
        Else
            TabWork.SelectedTab = TabCtrl
        End If

        cmdHelp.Visible = True
        S8_GBL.next_branch = 0
        FormLoaded = True

    End Sub
    Private Sub S8_WORK_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Records whether the graph tab was showing so the next load can reopen it.
        S8_GBL.start_work_graph = (TabWork.SelectedTab Is TabGraph)
        Check_and_Update()
    End Sub
    ''' <summary>
    ''' Compares each edit field with its stored value, copies any difference back, and records
    ''' which group changed. S8_ActFile_Update is called once, and only if at least one flag is set.
    ''' </summary>
    Private Sub Check_and_Update()
        'testing modified plus ask for modified
        Dim ii As Integer, s As String
        Dim bInfoMod As Boolean = False
        Dim bCommentMod As Boolean = False
        Dim bItemMod As Boolean = False

        On Error Resume Next
        If Not Hinfo(Ano).Appar = txt_app.Text Then Hinfo(Ano).Appar = txt_app.Text : bInfoMod = True
        If Not Hinfo(Ano).Product = txt_product.Text Then Hinfo(Ano).Product = txt_product.Text : bInfoMod = True
        If Not Hinfo(Ano).Customer = txt_customer.Text Then Hinfo(Ano).Customer = txt_customer.Text : bInfoMod = True
        If Not Hinfo(Ano).Plant = txt_plant.Text Then Hinfo(Ano).Plant = txt_plant.Text : bInfoMod = True
        If Not Hinfo(Ano).Site = txt_site.Text Then Hinfo(Ano).Site = txt_site.Text : bInfoMod = True
        If Not Hinfo(Ano).Name = txt_name.Text Then Hinfo(Ano).Name = txt_name.Text : bInfoMod = True
        If Not Hcomment(Ano) = txt_comment.Text Then Hcomment(Ano) = txt_comment.Text : bCommentMod = True

        With fgTable
            ' Table rows 0 to 17 match Hitem indices; only items with itype > 0 are checked.
            ' Column 2 holds the description, and an empty cell (Nothing) counts as "", so
            ' clearing text counts as a change.
            For ii = 0 To 17
                If Hitem(Ano, ii).itype > 0 Then
                    s = ""
                    If Not .Rows(ii).Cells(2).Value Is Nothing Then
                        s = .Rows(ii).Cells(2).Value.ToString
                    End If
                    If Not Hitem(Ano, ii).descr = s Then Hitem(Ano, ii).descr = s : bItemMod = True
                End If
            Next ii
        End With
        If bInfoMod Or bCommentMod Or bItemMod Or updMach Or updScal Or updNote Then _
           S8_ActFile_Update(Ano, bInfoMod, bCommentMod, bItemMod, updMach, updScal, updNote, False, False, False)

    End Sub

    Private Sub S8_WORK_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        ' The position is stored only after a move of more than 10 pixels on either axis. For
        ' example, with WorkLeft 100, Left 108 is ignored, while Left 115 updates both values and
        ' sets User_modified.
        If Math.Abs(WorkLeft - Left) > 10 Or Math.Abs(WorkTop - Top) > 10 Then
            WorkLeft = Left
            WorkTop = Top
            User_modified = True
        End If
        S8_GBL.next_branch = 0
        FormLoaded = False
        ' Puts back the psw value that was replaced during load.
        S8_GBL.psw = prev_psw
    End Sub

    ''' <summary>
    ''' Keys are handled at form level, so Enter, Escape, Page Up and Page Down work whichever
    ''' control has focus.
    ''' </summary>
    Protected Overrides Sub OnKeyDown(ByVal kea As System.Windows.Forms.KeyEventArgs)
        Dim ii As Integer
        On Error Resume Next
        Select Case kea.KeyCode
            Case Keys.Enter, Keys.Return
                ' In note mode 51, Enter stores the typed text in the slot from next_free_note and
                ' hides the text box. It moves the cursor to the centre of picCurve, 10 pixels
                ' above its bottom edge, and switches to mode 52 to set the location. Otherwise
                ' Enter clicks the overview button if visible, or else the part button.
                If m_tool = 51 Then
                    ii = next_free_note()
                    Hnote(Ano, ii).ntext = txtNote.Text
                    txtNote.Visible = False
                    lbTool.Text = "set text location"
                    lbTool.TextAlign = ContentAlignment.MiddleCenter
                    picCurve.Cursor = Cursors.Default
                    Cursor.Position = picCurve.PointToScreen(New Point(picCurve.Width \ 2, picCurve.Height - 10))
                    m_tool = 52
                ElseIf cmdOver.Visible Then
                    cmdOver_Click(cmdOver, New System.EventArgs)
                ElseIf cmdPart.Visible Then
                    cmdPart_Click(cmdPart, New System.EventArgs)
                End If
            Case Keys.Escape
                Close()
            Case Keys.Prior
                ' Steps back through indices 4 to 0 with wrap-around, skipping entries whose Inst
                ' is not valid, for up to five steps. For example, from 1 with Inst(0) invalid and
                ' Inst(4) valid, next_Ano becomes 0 and then 4.
                next_Ano -= 1
                If next_Ano < 0 Then next_Ano = 4
                If Not Inst(next_Ano).valid Then
                    next_Ano -= 1
                    If next_Ano < 0 Then next_Ano = 4
                    If Not Inst(next_Ano).valid Then
                        next_Ano -= 1
                        If next_Ano < 0 Then next_Ano = 4
                        If Not Inst(next_Ano).valid Then
                            next_Ano -= 1
                            If next_Ano < 0 Then next_Ano = 4
                            If Not Inst(next_Ano).valid Then
                                next_Ano -= 1
                                If next_Ano < 0 Then next_Ano = 4
                            End If
                        End If
                    End If
                End If
                ' Only a different index closes the form; do_next_Ano marks this close as a switch
                ' rather than a plain exit.
                If next_Ano <> Ano Then
                    do_next_Ano = True
                    Close()
                End If
            Case Keys.Next
                ' Mirrors Page Up going forward: after 4 it wraps to 0, and invalid entries are
                ' skipped for up to five steps.
                next_Ano += 1
                If next_Ano > 4 Then next_Ano = 0
                If Not Inst(next_Ano).valid Then
                    next_Ano += 1
                    If next_Ano > 4 Then next_Ano = 0
                    If Not Inst(next_Ano).valid Then
                        next_Ano += 1
                        If next_Ano > 4 Then next_Ano = 0
                        If Not Inst(next_Ano).valid Then
                            next_Ano += 1
                            If next_Ano > 4 Then next_Ano = 0
                            If Not Inst(next_Ano).valid Then
                                next_Ano += 1
                                If next_Ano > 4 Then next_Ano = 0
                            End If
                        End If
                    End If
                End If
                If next_Ano <> Ano Then
                    do_next_Ano = True
                    Close()
                End If
            Case Else
        End Select
    End Sub

End Class
