' Keeps the panels of this form in step with the machine selected by Ano: an 18-row signal table,
' live values, recorder state, program progress, graph tools, controller state and file details.
' Each Refresh_ routine reads the shared arrays (Hitem, Hmach, Hprog, Hinfo, Cx_stat) and the
' I_CAN value cache, then sets texts, colours and visibility. Click handlers change that state and
' only raise do_refresh_ flags. The flagged routines then run in a fixed order from
' Trigger_BackColorChanged. Init_Table must build the grid's rows before Refresh_Table and
' Refresh_Actual can address them by row index.
Imports System.IO

Partial Public Class S8_WORK
    Inherits System.Windows.Forms.Form

#Region "Routinen"
    ''' <summary>
    ''' Builds the fixed 18-row grid that the refresh routines later fill. The grid stays hidden
    ''' until Refresh_Table first makes it visible, so the user never sees it half set up.
    ''' </summary>
    Private Sub Init_Table()
        Dim newFont1 As Font = New Font(lbFontColor.Font, FontStyle.Bold)
        Dim newFont2 As Font = New Font(lbFontText.Font, FontStyle.Regular)
        Dim fdy As Double        'fontsize factors
        Dim fdx As Double

        ' Any failing statement is skipped rather than raised, so a bad cell leaves the layout
        ' partly styled instead of stopping the form.
        On Error Resume Next

        With fgTable
            .Visible = False

            .Rows.Clear()
            .Rows.Add(18)

            ' Splits the grid width into 95 units shared 10/18/49/18 across the four columns, so
            ' together they fill the width exactly. For example, a width of 190 gives fdx = 2 and
            ' columns of 20, 36, 98 and 36.
            fdx = .Width / 95
            ' Shares the height below the header evenly among the 18 rows, so every row fits
            ' without a scrollbar.
            fdy = (.Height - .ColumnHeadersHeight) / 18
            .Columns.Item(0).Width = 10 * fdx
            .Columns.Item(1).Width = 18 * fdx
            .Columns.Item(2).Width = 49 * fdx
            .Columns.Item(3).Width = 18 * fdx

            Dim lrow As Integer
            For lrow = 0 To 17
                .Rows.Item(lrow).Height = fdy
                .Rows(lrow).Cells(0).Style.BackColor = LMixYellow
                .Rows(lrow).Cells(0).Style.SelectionBackColor = LMixYellow
                .Rows(lrow).Cells(0).Style.Font = newFont2
                .Rows(lrow).Cells(0).ReadOnly = True
                .Rows(lrow).Cells(1).Style.BackColor = Color.White
                .Rows(lrow).Cells(1).Style.SelectionBackColor = Color.White
                .Rows(lrow).Cells(1).Style.Font = newFont2
                .Rows(lrow).Cells(1).ReadOnly = True
                .Rows(lrow).Cells(2).Style.BackColor = Color.White
                .Rows(lrow).Cells(2).Style.SelectionBackColor = Color.White
                .Rows(lrow).Cells(2).Style.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Rows(lrow).Cells(2).Style.Font = newFont2
                ' Column 2 is the only column left editable here; Refresh_Table later makes it
                ' read-only again for empty rows.
                .Rows(lrow).Cells(2).ReadOnly = False
                .Rows(lrow).Cells(3).Style.BackColor = Color.White
                .Rows(lrow).Cells(3).Style.SelectionBackColor = Color.White
                .Rows(lrow).Cells(3).Style.Font = newFont1
                ' Column 3 holds a bold bar whose fore colour Refresh_Table later sets to the
                ' row's series colour, so it works as a legend swatch.
                .Rows(lrow).Cells(3).Value = "▬▬"
                .Rows(lrow).Cells(3).ReadOnly = True
            Next
        End With
    End Sub

    ''' <summary>
    ''' Writes each row's label, description and colours from Hitem(Ano, row), choosing the label
    ''' prefix and label colour from itype.
    ''' </summary>
    Private Sub Refresh_Table()
        Dim ritem As Integer
        Dim lrow As Integer
        Dim LTypeB As Boolean = True
        Dim dnCol As Color, efrCol As Color
        Dim txtCol As Color
        Dim valCol As Color, sclrCol As Color

        On Error Resume Next

        ' Clears its own request flag first, so a request raised while this runs leads to a new
        ' pass.
        do_refresh_Table = False

        With fgTable
            .SuspendLayout()

            For lrow = 0 To 17
                ritem = Hitem(Ano, lrow).fun_Y

                Select Case Hitem(Ano, lrow).itype
                    Case 1
                        ' Labels for types 1 to 3 are 1-based row numbers; for example, row 0 of
                        ' type 1 shows "C1".
                        .Rows(lrow).Cells(0).Value = "C" & CStr(lrow + 1)
                        .Rows(lrow).Cells(1).Value = "---"
                        .Rows(lrow).Cells(2).Value = Hitem(Ano, lrow).descr
                        LTypeB = False
                        dnCol = colCtrl
                        txtCol = white
                        efrCol = white
                        valCol = white
                        ' scolor is stored as an OLE colour value, so it is converted before use
                        ' as the swatch fore colour.
                        sclrCol = ColorTranslator.FromOle(Hitem(Ano, lrow).scolor)
                    Case 2
                        .Rows(lrow).Cells(0).Value = "R" & CStr(lrow + 1)
                        .Rows(lrow).Cells(1).Value = "---"
                        .Rows(lrow).Cells(2).Value = Hitem(Ano, lrow).descr
                        LTypeB = False
                        dnCol = colRef
                        txtCol = white
                        efrCol = white
                        valCol = white
                        sclrCol = ColorTranslator.FromOle(Hitem(Ano, lrow).scolor)
                    Case 3
                        .Rows(lrow).Cells(0).Value = "T" & CStr(lrow + 1)
                        .Rows(lrow).Cells(1).Value = "---"
                        .Rows(lrow).Cells(2).Value = Hitem(Ano, lrow).descr
                        LTypeB = False
                        dnCol = colTemp
                        txtCol = white
                        efrCol = white
                        valCol = white
                        sclrCol = ColorTranslator.FromOle(Hitem(Ano, lrow).scolor)
                    Case 4
                        ' Pressure labels count from row 16, so row 16 shows "P1" and row 17 shows
                        ' "P2".
                        .Rows(lrow).Cells(0).Value = "P" & CStr(lrow - 15)
                        .Rows(lrow).Cells(1).Value = "---"
                        .Rows(lrow).Cells(2).Value = Hitem(Ano, lrow).descr
                        LTypeB = False
                        dnCol = colPress
                        txtCol = white
                        efrCol = white
                        valCol = white
                        sclrCol = ColorTranslator.FromOle(Hitem(Ano, lrow).scolor)
                    ' Unused rows are blanked, made read-only through LTypeB and painted in the
                    ' panel colour, so they blend into the background.
                    Case Else
                        .Rows(lrow).Cells(0).Value = ""
                        .Rows(lrow).Cells(1).Value = ""
                        .Rows(lrow).Cells(2).Value = ""
                        LTypeB = True
                        dnCol = cToolPanel
                        txtCol = cToolPanel
                        efrCol = cToolPanel
                        valCol = cToolPanel
                        sclrCol = cToolPanel
                End Select

                ' Read-only flags and colours are reapplied on every pass because a row's itype
                ' can change when Ano changes.
                .Rows(lrow).Cells(0).ReadOnly = True
                .Rows(lrow).Cells(0).Style.BackColor = dnCol
                .Rows(lrow).Cells(0).Style.SelectionBackColor = dnCol

                .Rows(lrow).Cells(1).ReadOnly = True
                .Rows(lrow).Cells(1).Style.BackColor = txtCol
                .Rows(lrow).Cells(1).Style.SelectionBackColor = txtCol

                .Rows(lrow).Cells(2).ReadOnly = LTypeB
                .Rows(lrow).Cells(2).Style.BackColor = efrCol
                .Rows(lrow).Cells(2).Style.SelectionBackColor = efrCol

                .Rows(lrow).Cells(3).ReadOnly = True
                .Rows(lrow).Cells(3).Style.BackColor = valCol
                .Rows(lrow).Cells(3).Style.SelectionBackColor = valCol
                .Rows(lrow).Cells(3).Style.ForeColor = sclrCol
                .Rows(lrow).Cells(3).Style.SelectionForeColor = sclrCol
            Next

            If Not .Visible Then .Visible = True
            .ResumeLayout()
        End With

        ' The comment box is reloaded with the table, so switching Ano updates both at once.
        txt_comment.Text = Hcomment(Ano)
    End Sub

    ''' <summary>
    ''' Fills column 1 with the live value of each configured row, read from the I_CAN cache at the
    ''' row's fun_Y index.
    ''' </summary>
    Private Sub Refresh_Actual()
        Dim ritem As Integer
        Dim rfun As Integer
        Dim lrow As Integer
        Dim rval As String = ""

        On Error Resume Next

        do_refresh_Actual = False

        ' With no machine selected there is no cache to read, so the previous values stay as they
        ' are.
        If Ano <= 0 Then Exit Sub

        With fgTable
            .SuspendLayout()

            For lrow = 0 To 17
                ritem = Hitem(Ano, lrow).fun_Y
                ' Rows whose itype is not 1 to 4 keep rval empty, so their blank value cell is not
                ' touched.
                rval = ""
                Select Case Hitem(Ano, lrow).itype
                    Case 1
                        rval = Format(I_CAN.GetFun(Ano, 16, ritem), "###0.00")
                    Case 2
                        rval = Format(I_CAN.GetFun(Ano, 16, ritem), "###0.00")
                    Case 3
                        rval = Format(I_CAN.GetFun(Ano, 16, ritem), "###0.00")
                    Case 4
                        ' Type 4 values show one decimal and the others two; for example, 12.345
                        ' shows as "12.35" for type 1 and "12.3" for type 4.
                        rval = Format(I_CAN.GetFun(Ano, 16, ritem), "###0.0")
                End Select
                If rval <> "" Then
                    rfun = Hitem(Ano, lrow).fun_stat
                    ' The row's status word sits at fun_stat. When BitisH reports mask 64 set in
                    ' it, the value is replaced by "---" on a red cell; otherwise the cell is
                    ' reset to white.
                    If BitisH(64, I_CAN.GetFunInt(Ano, 16, rfun)) Then
                        .Rows(lrow).Cells(1).Style.BackColor = LMixRed
                        rval = "---"
                    Else
                        .Rows(lrow).Cells(1).Style.BackColor = White
                    End If
                    .Rows(lrow).Cells(1).Value = rval
                End If
            Next
            .ResumeLayout()
        End With
    End Sub

    ''' <summary>
    ''' Sets the recorder panel from Hmach(Ano): the overview width label, the stop-time box, the
    ''' recording-type combo and which record buttons show.
    ''' </summary>
    Private Sub Refresh_Recorder()
        Dim LshowA As Boolean
        Dim LshowO As Boolean, LshowS As Boolean
        Dim LRecC As Boolean, LStopT As Boolean

        On Error Resume Next

        do_refresh_Recorder = False

        LshowO = False
        LshowS = False
        LRecC = False
        LStopT = False

        ' check selected machine
        LshowA = (Ano > 0)

        ' The recorder settings are shown only when File_upgrade is false.
        If Not Hmach(Ano).File_upgrade Then
            Select Case Hmach(Ano).sampling
                ' The overview label is always twice the sampling value; for example, sampling 6
                ' shows "12". Sampling values outside the listed ones show "???".
                Case 1 : lbOverview.Text = "2"
                Case 2 : lbOverview.Text = "4"
                Case 3 : lbOverview.Text = "6"
                Case 6 : lbOverview.Text = "12"
                Case 12 : lbOverview.Text = "24"
                Case 24 : lbOverview.Text = "48"
                Case 60 : lbOverview.Text = "120"
                Case 120 : lbOverview.Text = "240"
                Case 240 : lbOverview.Text = "480"
                Case 360 : lbOverview.Text = "720"
                Case Else : lbOverview.Text = "???"
            End Select


            ' A zero RecTime gets a default of twice the sampling value, for example 120 for
            ' sampling 60. The default is written back into Hmach.
            If Hmach(Ano).RecTime = 0 Then Hmach(Ano).RecTime = 2 * Hmach(Ano).sampling
            ' Focused controls are not overwritten, so a periodic refresh cannot undo what the
            ' user is typing or choosing.
            If Not txtStop.Focused Then txtStop.Text = CStr(Hmach(Ano).RecTime)
            If Not cboRec.Focused Then
                If Hmach(Ano).RecType = 1 Then
                    cboRec.SelectedIndex = 0
                ElseIf Hmach(Ano).switch_off = False Then
                    cboRec.SelectedIndex = 1
                    LRecC = True
                Else
                    cboRec.SelectedIndex = 2
                    LRecC = True
                End If
            End If
            LStopT = True
            LshowS = True
        End If

        pnlStop.Enabled = LshowA
        lbRecorded.Text = Get_Recorded(Ano, True)        ' last recording available
        pnlCmdRec.Visible = LshowA

        If LshowA Then
            ' RecMode 0 and 1 give the same layout. Mode 2 swaps Run for Stop. Any other mode
            ' hides both, shows no overview and locks the combo.
            Select Case Hmach(Ano).RecMode
                Case 0
                    cmdRecNew.Visible = True
                    cmdRecStop.Visible = False
                    cmdRecRun.Visible = True

                    LshowS = True
                    LStopT = True
                    LshowO = True
                    ' The stop panel is shown only when RecType is not 1.
                    LRecC = Not Hmach(Ano).RecType = 1
                Case 1          ' done
                    cmdRecNew.Visible = True
                    cmdRecStop.Visible = False
                    cmdRecRun.Visible = True

                    LshowS = True
                    LStopT = True
                    LshowO = True
                    LRecC = Not Hmach(Ano).RecType = 1
                Case 2          ' in progress
                    cmdRecNew.Visible = True
                    cmdRecStop.Visible = True
                    cmdRecRun.Visible = False

                    LshowS = True
                    LStopT = True
                    LshowO = True
                    LRecC = Not Hmach(Ano).RecType = 1

                Case Else       ' error
                    cmdRecNew.Visible = True
                    cmdRecStop.Visible = False
                    cmdRecRun.Visible = False

                    LshowS = True
                    LStopT = False
                    LshowO = False
                    LRecC = False
            End Select
            ' The same overview label is captioned by RecType, since its meaning differs between
            ' the two recording types.
            If Hmach(Ano).RecType = 1 Then
                lbO.Text = "width of overview"
            Else
                lbO.Text = "maximum length"
            End If
        Else
            LRecC = False
            LshowS = False
        End If

        cboRec.Enabled = LStopT
        cboRec.Visible = LshowS
        lbOverview.Visible = LshowO
        lbO1.Visible = LshowO
        lbO.Visible = LshowO
        pnlStop.Visible = LRecC
        lbS1.Visible = LRecC
        lbS.Visible = LRecC

        pnlRecorder1.Visible = True
    End Sub

    ''' <summary>
    ''' Shows the loaded program's name, step, time, status and buttons for the selected machine,
    ''' using Hprog(Ano, step) and Hmach(Ano).
    ''' </summary>
    Private Sub Refresh_Program()
        Dim rstep As Short
        Dim LshowA As Boolean, LshowN As Boolean
        Dim LshowS As Boolean, LshowT As Boolean
        Dim LshowTm As Boolean
        Dim elTime As Long

        On Error Resume Next

        do_refresh_Program = False

        LshowS = False
        LshowT = False
        LshowN = False
        LshowTm = False
        LshowA = False

        If Ano > 0 Then
            LshowA = True
            If Hprog(Ano, 0).valid Then
                If Hprog(Ano, 0).progname <> "" Then
                    lbProgFilename.Text = Hprog(Ano, 0).progname
                    LshowT = True
                End If

                rstep = Hmach(Ano).act_step
                ' display program progress
                lbStep.Text = CStr(rstep + 1)

                If Hmach(Ano).ProgMode = 2 Then
                    rstep = Hmach(Ano).act_step
                    ' Subtracts the start tick count and the idle ticks from the current tick
                    ' count. Ticks are 100 ns, so the next line divides by 10,000,000 to get whole
                    ' seconds.
                    elTime = Now.Ticks - Hmach(Ano).prog_start - Hmach(Ano).prog_idle
                    ' Takes the seconds run so far from the step's elapsed value and shows the
                    ' result in minutes. For example, an elapsed value of 3600 after 600 s of
                    ' running gives 3000, which shows as "50.0".
                    elTime = Hprog(Ano, rstep).elapsed - (elTime \ 10000000)
                    lbTime.Text = Format(elTime / 60, "####0.0")
                Else
                    lbTime.Text = CStr(Hprog(Ano, rstep).interval)
                End If

                ' This is set before the status is chosen, so in the same pass the program shows
                ' as "end" unless the limit state applies.
                If Hmach(Ano).switch_off And Hmach(Ano).RecMode = 3 Then
                    Hmach(Ano).ProgMode = 3
                End If

                ' A controller status of 1 overrides every program mode: the status shows "limit"
                ' and all program buttons are hidden.
                If I_CAN.GetFunInt(Ano, 16, FUNcstat) = 1 Then
                    lbProgStatus.Text = "limit"
                    cmdProgRun.Visible = False
                    cmdProgStop.Visible = False
                    cmdProgReset.Visible = False
                    LshowS = True
                Else
                    Select Case Hmach(Ano).ProgMode
                        Case 0              ' new
                            lbProgStatus.Text = "new"
                            cmdProgRun.Visible = True
                            cmdProgStop.Visible = False
                            cmdProgReset.Visible = False
                            LshowS = True
                            LshowN = True
                            LshowTm = True
                        Case 2              ' running
                            lbProgStatus.Text = "run"
                            cmdProgRun.Visible = False
                            cmdProgStop.Visible = True
                            cmdProgReset.Visible = True
                            LshowS = True
                            LshowN = True
                            LshowTm = True
                        Case 1              ' stop
                            lbProgStatus.Text = "stop"
                            cmdProgRun.Visible = True
                            cmdProgStop.Visible = False
                            cmdProgReset.Visible = True
                            LshowS = True
                        Case Else           ' end
                            lbProgStatus.Text = "end"
                            cmdProgRun.Visible = False
                            cmdProgStop.Visible = False
                            cmdProgReset.Visible = True
                            LshowS = True
                    End Select
                End If
            Else
                cmdProgRun.Visible = False
                cmdProgStop.Visible = False
                cmdProgReset.Visible = False
            End If
        Else
            ' Without a selected machine, a valid program is still named but offers no buttons.
            If Not Hmach(Ano).File_upgrade Then
                If Hprog(Ano, 0).valid Then
                    If Hprog(Ano, 0).progname <> "" Then
                        lbProgFilename.Text = Hprog(Ano, 0).progname
                        LshowT = True
                    End If
                    cmdProgReset.Visible = False
                    cmdProgStop.Visible = False
                    cmdProgRun.Visible = False
                    LshowA = True
                End If
            End If
        End If

        pnlProgram1.Visible = LshowA
        lb_ProgFilename.Visible = LshowT
        lbProgFilename.Visible = LshowT
        lb_ProgStatus.Visible = LshowS
        lbProgStatus.Visible = LshowS
        lb_Step.Visible = LshowN
        lbStep.Visible = LshowN
        lb_Time1.Visible = LshowTm
        lb_Time2.Visible = LshowTm
        lbTime.Visible = LshowTm
    End Sub

    ''' <summary>
    ''' Highlights the active graph tool's button from m_tool. Tool buttons are shown only while a T
    ''' or P scale is selected and view_sel is not 0.
    ''' </summary>
    Private Sub Refresh_Tools()
        Dim LshowTools As Boolean

        On Error Resume Next

        ' Several m_tool codes share one button; for example, 41, 42 and 43 all highlight cmdDiff.
        If m_tool = 10 Then
            cmdCross.ImageKey = "button_cross_green"
        Else
            cmdCross.ImageKey = "button_cross_unsel"
        End If
        If m_tool = 51 Or m_tool = 52 Then
            cmdNote.ImageKey = "button_green"
        Else
            cmdNote.ImageKey = "button_unsel"
        End If
        If m_tool = 31 Or m_tool = 32 Then
            cmdYX.ImageKey = "button_green"
        Else
            cmdYX.ImageKey = "button_unsel"
        End If
        If m_tool = 41 Or m_tool = 42 _
            Or m_tool = 43 Then
            cmdDiff.ImageKey = "button_green"
        Else
            cmdDiff.ImageKey = "button_unsel"
        End If

        LshowTools = False
        If Hmach(Ano).scaleT_sel Then LshowTools = True
        If Hmach(Ano).scaleP_sel Then LshowTools = True
        If Hmach(Ano).view_sel = 0 Then LshowTools = False
        cmdYX.Visible = LshowTools
        cmdDiff.Visible = LshowTools
        cmdNote.Visible = LshowTools
        cmdClear.Visible = LshowTools
        cmdCross.Visible = LshowTools

        ' Hiding the tools also drops the active tool, so no tool stays armed while its button is
        ' out of sight.
        If Not LshowTools Then m_tool = 0

        If m_tool = 0 Then
            lbTool.Visible = False
            txtNote.Visible = False
        End If
    End Sub

    Private Sub cmdRecNew_Click(ByVal sender As Object, _
                            ByVal e As System.EventArgs) Handles cmdRecNew.Click
        Menu_Branch(90)
        ' The updated state is saved through S8_ActFile_Update, and the flag below lets the next
        ' trigger pass redraw the recorder panel.
        S8_ActFile_Update(Ano, False, False, False, True, False, False, False, False, True)
        do_refresh_Recorder = True
    End Sub

    Private Sub cmdRecStart_Click(ByVal sender As Object, _
                            ByVal e As EventArgs) Handles cmdRecRun.Click
        If MsgBox("Start recording?", MsgBoxStyle.OkCancel Or MsgBoxStyle.Question) <> MsgBoxResult.Ok Then Exit Sub
        Hmach(Ano).RecMode = 2      ' recording in progress
        ' init_date is set only while last_rec is 0, so restarting an existing recording keeps its
        ' first date.
        If Hmach(Ano).last_rec = 0 Then Hmach(Ano).init_date = Now
        S8_ActFile_Update(Ano, False, False, False, True, False, False, False, False, True)
        do_refresh_Recorder = True
    End Sub

    Private Sub cmdRecStop_Click(ByVal sender As Object, _
                            ByVal e As EventArgs) Handles cmdRecStop.Click
        If MsgBox("Stop recording?", MsgBoxStyle.OkCancel Or MsgBoxStyle.Question) <> MsgBoxResult.Ok Then Exit Sub
        Hmach(Ano).RecMode = 1      ' rec complete
        S8_ActFile_Update(Ano, False, False, False, True, False, False, False, False, True)
        do_refresh_Recorder = True
    End Sub

    Private Sub cmdIso_Click(ByVal sender As Object, _
                                ByVal e As System.EventArgs) Handles cmdIso.Click
        On Error Resume Next

        ' Nothing is sent when the controller already reports status 2.
        If I_CAN.GetFunInt(Ano, 16, FUNcstat) = 2 Then
            Exit Sub
        ElseIf I_CAN.SendFunTask(16, FUNcstat, 2S) Then
            I_CAN.SetFun(Ano, 16, FUNcstat, 2S)
            Cx_stat(myCtrl) = 2
            do_refresh_Controller = True
        End If
    End Sub

    Private Sub cmdDyn_Click(ByVal sender As Object, _
                            ByVal e As System.EventArgs) Handles cmdDyn.Click
        On Error Resume Next

        ' Same pattern as cmdIso with status 3: skip when already set, otherwise change the cache
        ' only after a successful send.
        If I_CAN.GetFunInt(Ano, 16, FUNcstat) = 3 Then
            Exit Sub
        ElseIf I_CAN.SendFunTask(16, FUNcstat, 3S) Then
            I_CAN.SetFun(Ano, 16, FUNcstat, 3S)
            Cx_stat(myCtrl) = 3
            do_refresh_Controller = True
        End If
    End Sub

    Private Sub cmdOff_Click(ByVal sender As Object, _
                            ByVal e As System.EventArgs) Handles cmdOff.Click
        On Error Resume Next

        ' In status 1 the user must confirm the reset of the safety shutdown before WORD0 is sent;
        ' in other states the controller is switched off without a prompt.
        If I_CAN.GetFunInt(Ano, 16, FUNcstat) = 1 Then
            If MsgBox("Reset safety shutdown?" & vbNewLine & vbNewLine _
                & "- Check setting of limits." & vbNewLine _
                & "- Check thermocouple of controller." & vbNewLine _
                & "- Check functionality of SIP-Power.", MsgBoxStyle.OkCancel Or MsgBoxStyle.Question) <> MsgBoxResult.Ok Then Exit Sub
        End If

        If I_CAN.SendFunTask(16, FUNcstat, WORD0) Then
            I_CAN.SetFun(Ano, 16, FUNcstat, WORD0)
            Cx_stat(myCtrl) = 0
            do_refresh_Controller = True
        End If
    End Sub

    Private Sub cmdPID_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPID.Click
        Menu_Branch(110)
    End Sub

    ''' <summary>
    ''' Updates the controller panel from Cx_stat(myCtrl) and the I_CAN cache. It shows the
    ''' setpoint, highlights the button for the current status and locks manual changes while a
    ''' program or a switch-off recording runs.
    ''' </summary>
    Private Sub Refresh_Controller()
        Dim wdyn As Single
        Dim tmpCstat As Integer
        Dim LshowA As Boolean

        On Error Resume Next

        do_refresh_Controller = False

        ' With File_upgrade set, the whole controller panel is hidden and nothing else is updated.
        If Hmach(Ano).File_upgrade Then
            pnlController1.Visible = False
            Exit Sub
        End If

        LshowA = (Ano > 0)

        If LshowA Then
            Show_controller()
            ' The setpoint is read only when I_CAN.comm is 0 or 1; otherwise the label is cleared.
            If I_CAN.comm = 1 Or I_CAN.comm = 0 Then
                wdyn = I_CAN.GetFun(Ano, 16, FUNwdyn)
                lbSetpoint.Text = Format(wdyn, "###0.0")
                tmpCstat = Cx_stat(myCtrl)      ' actual status
                If tmpCstat = WORD0 Then
                    cmdOff.ImageKey = "button_sel"
                Else
                    cmdOff.ImageKey = "button_unsel"
                End If
                If tmpCstat = WORD2 Then
                    cmdIso.ImageKey = "button_green"
                Else
                    cmdIso.ImageKey = "button_unsel"
                End If
                If tmpCstat = WORD3 Then
                    cmdDyn.ImageKey = "button_green"
                Else
                    cmdDyn.ImageKey = "button_unsel"
                End If
                ' In the WORD1 state only cmdOff stays usable, and its tooltip changes to the
                ' reset wording. The tooltip is German when HelpLang is 1.
                If tmpCstat = WORD1 Then
                    pnlController2.Enabled = False
                    cmdDyn.Visible = False
                    cmdIso.Visible = False
                    cmdPID.Visible = False
                    If HelpLang = 1 Then
                        ToolTip1.SetToolTip(cmdOff, " Sicherheitsabschaltung rückstellen ")
                    Else
                        ToolTip1.SetToolTip(cmdOff, " reset safety shutdown ")
                    End If
                Else
                    If Hmach(Ano).switch_off And Hmach(Ano).RecMode = 3 Then
                        pnlController2.Enabled = False
                    ElseIf Hmach(Ano).ProgMode = 2 Then
                        pnlController2.Enabled = False
                    Else
                        pnlController2.Enabled = True
                    End If
                    ' Dyn is hidden while the WORD2 state is active and Iso while the WORD3 state
                    ' is active. PID shows only in the WORD0 state.
                    cmdDyn.Visible = (tmpCstat <> WORD2)
                    cmdIso.Visible = (tmpCstat <> WORD3)
                    cmdPID.Visible = (tmpCstat = WORD0)
                    If HelpLang = 1 Then
                        ToolTip1.SetToolTip(cmdOff, " Regler = aus ")
                    Else
                        ToolTip1.SetToolTip(cmdOff, " controller = off ")
                    End If
                End If
            Else
                lbSetpoint.Text = ""
            End If
            txt_Incr.BackColor = white
            txt_Wiso.BackColor = white
            txt_Ulim.BackColor = white
            txt_Llim.BackColor = white
            pnlIncr.BackColor = white
            pnlWiso.BackColor = white
            pnlUlim.BackColor = white
            pnlLlim.BackColor = white
        Else
            ' Without a machine, the fields are still filled but shown in cMainSel and made
            ' read-only by the lines below.
            Show_controller()
            txt_Incr.BackColor = cMainSel
            txt_Wiso.BackColor = cMainSel
            txt_Ulim.BackColor = cMainSel
            txt_Llim.BackColor = cMainSel
            pnlIncr.BackColor = cMainSel
            pnlWiso.BackColor = cMainSel
            pnlUlim.BackColor = cMainSel
            pnlLlim.BackColor = cMainSel
        End If
        txt_Incr.ReadOnly = (Not LshowA)
        txt_Wiso.ReadOnly = (Not LshowA)
        txt_Ulim.ReadOnly = (Not LshowA)
        txt_Llim.ReadOnly = (Not LshowA)
        pnlCmdCtrl.Visible = LshowA

        pnlController1.Visible = True
    End Sub
    ''' <summary>
    ''' Loads the setpoint, increment and limits into their working fields and their tmp copies, so
    ''' both start equal after each refresh.
    ''' </summary>
    Public Sub Show_controller()

        Wiso = Cx_Wiso(myCtrl)
        tmpWiso = Wiso
        ' Cx_Incr is multiplied by 60 before display; for example, 0.5 becomes 30 and shows as
        ' "30.000".
        Incr = 60 * Cx_Incr(myCtrl)
        tmpIncr = Incr
        Ulim = I_CAN.GetFunInt(Ano, 16, FUNulim)
        tmpUlim = Ulim
        Llim = I_CAN.GetFunInt(Ano, 16, FUNllim)
        tmpLlim = Llim

        ' Boxes with focus are left alone, so the user's unfinished entry is not overwritten.
        If Not txt_Incr.Focused Then txt_Incr.Text = Format(Incr, "###0.000")
        If Not txt_Wiso.Focused Then txt_Wiso.Text = Format(Wiso, "####0.0")
        If Not txt_Ulim.Focused Then txt_Ulim.Text = Format(Ulim, "####0")
        If Not txt_Llim.Focused Then txt_Llim.Text = Format(Llim, "####0")
    End Sub

    ''' <summary>
    ''' Copies the descriptive file fields of Hinfo(Ano) and the current file name into the info
    ''' panel.
    ''' </summary>
    Public Sub Refresh_Fileinfo()

        On Error Resume Next

        do_refresh_Fileinfo = False

        txt_app.Text = Hinfo(Ano).Appar
        txt_product.Text = Hinfo(Ano).Product
        txt_customer.Text = Hinfo(Ano).Customer
        txt_plant.Text = Hinfo(Ano).Plant
        txt_site.Text = Hinfo(Ano).Site
        txt_name.Text = Hinfo(Ano).Name

        lb_torrirel.Text = "  " & Hinfo(Ano).Torrirel
        ' Only the bare file name is shown; for example, "run1.dat" shows as "  run1".
        lb_filename.Text = "  " & Path.GetFileNameWithoutExtension(ActFile(Ano))
        txt_comment.Text = Hcomment(Ano)

        ' The info button is hidden for files in the File_upgrade state.
        cmdInfo.Visible = Not Hmach(Ano).File_upgrade
        pnlInfo1.Visible = True
    End Sub

    Private Sub fgTable_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles fgTable.Scroll
        ' Any scroll is undone by pinning the first cell, so the 18 rows sized in Init_Table stay
        ' in place.
        fgTable.FirstDisplayedCell = fgTable.Rows(0).Cells(0)
    End Sub

    Private Sub fgTable_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles fgTable.Leave
        ' Commits a pending cell edit when focus leaves, so the typed description is kept instead
        ' of being lost.
        fgTable.EndEdit()
    End Sub
#End Region

#Region "command buttons"
    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        Me.Close()
    End Sub

    Private Sub cmdExit_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.MouseEnter
        ' Image 1 is the hover picture and image 0 is the normal picture restored on leave.
        cmdExit.ImageIndex = 1
    End Sub

    Private Sub cmdExit_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.MouseLeave
        cmdExit.ImageIndex = 0
    End Sub

    ''' <summary>
    ''' A BackColor change on Trigger drives one refresh pass, which runs every flagged routine.
    ''' refresh_busy stops a change made during a pass from starting a nested pass.
    ''' </summary>
    Private Sub Trigger_BackColorChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Trigger.BackColorChanged

        ' No refresh runs before the form has finished loading, because the routines address
        ' controls and grid rows that must already exist.
        If Not FormLoaded Then Exit Sub
        If refresh_busy Then Exit Sub
        refresh_busy = True

        If do_refresh_Fileinfo Then Refresh_Fileinfo()
        If do_refresh_Graph Then Refresh_Graph()
        ' Refresh_Table runs before Refresh_Actual. Otherwise its "---" placeholders in column 1
        ' would overwrite the live values written in the same pass.
        If do_refresh_Table Then Refresh_Table()
        If do_refresh_Actual Then Refresh_Actual()
        If do_refresh_Program Then Refresh_Program()
        If do_refresh_Recorder Then Refresh_Recorder()
        If do_refresh_GrButtons Then Refresh_GrButtons()
        If do_refresh_Controller Then Refresh_Controller()

        refresh_busy = False

        Exit Sub
    End Sub
#End Region
End Class
