' Runs the calibration dialog for an 18-channel device (16 thermocouple channels in rows 0-15 and
' two pressure channels in rows 16-17) as a step machine driven by Trigger_BackColorChanged. Each
' call does one step, chosen by the shared adj_step. Menu handlers start a mode by setting
' Chann_function and an entry value of adj_step. Button handlers (not here) move between the *_ok
' waiting states. Device values are read and written through I_CAN by function number. Which rows
' are selected is recorded only as the BackColor of column 1 of fgTable, which the cell-click
' handler toggles and the step machine later reads back. The form can be dragged by pnlMe.
Imports TELBENO.S8_GBL

Partial Public Class S8_ADJ
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs once per BackColor change of Trigger and does one step of the adj_step machine. A step
    ''' whose CAN read or send fails leaves adj_step unchanged, so the same step is retried on the
    ''' next trigger. Every phase ends by setting adj_step to 2, which hides the panels and starts
    ''' the readout loop again.
    ''' </summary>
    Private Sub Trigger_BackColorChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Trigger.BackColorChanged
        Dim Idx As Integer
        Dim myFun As Integer
        Dim cc As Integer
        Dim select_flag As Boolean

        ' Ignores triggers that arrive before the form has finished loading, because the steps
        ' write to grid rows and panels.
        If FormLoaded = False Then Exit Sub
        ' Re-entrancy guard: a trigger that arrives while a step is still running is dropped
        ' rather than queued.
        If trigger_busy = True Then Exit Sub
        trigger_busy = True
        ' Set after trigger_busy is raised, so a failing statement cannot skip the reset at the
        ' end and leave the machine blocked for good.
        On Error Resume Next

        Select Case adj_step
            '*********************************************************************
            ' Restart
            '*********************************************************************
            Case 2
                ' Restart: hide all three calibration panels, clear their instruction labels and
                ' re-enable the menu, then fall into the readout of defaults.
                MnuCali.Enabled = True
                pnlOffset.Visible = False
                cmdOkOffset.Visible = False
                cmdCancelOffset.Visible = False
                PrgBarOffset.Visible = False
                Show_Offset_Instruction(0)

                pnlCaliTK.Visible = False
                cmdOkTK.Visible = False
                cmdCancelTK.Visible = False
                PrgBarTK.Visible = False
                Show_TK_Instruction(0)

                pnlCaliPress.Visible = False
                cmdOkPr.Visible = False
                cmdCancelPr.Visible = False
                prgBarPr.Visible = False
                Show_Pr_Instruction(0)

                'next action
                adj_step = get_def

                '
                ' readout defaults
                '
            Case get_def To 37
                ' Reads one channel default per step, for Idx 0 to 17. The function number is 4724
                ' + Idx, so Idx 3 reads 4727.
                Idx = adj_step - get_def
                myFun = 4724 + Idx
                If I_CAN.ReadFunTask(16, myFun) = True Then
                    ch_def(Idx) = I_CAN.comByte
                    ' Get_ch_def turns the stored code into display text. The cToolPanel colour is
                    ' neither white nor LMixYellow, so the cell-click handler does not toggle the
                    ' row until a calibration mode recolours it.
                    fgTable.Rows(Idx).Cells(1).Value = Get_ch_def(ch_def(Idx))
                    fgTable.Rows(Idx).Cells(1).Style.BackColor = S8_GBL.cToolPanel
                    fgTable.Rows(Idx).Cells(1).Style.SelectionBackColor = S8_GBL.cToolPanel

                    'next action
                    If Idx = 17 Then
                        ' After the last row (Idx 17) the readout moves on to the calibration
                        ' flags instead of stepping past the end of its range.
                        adj_step = get_cali
                    Else
                        adj_step += 1
                    End If
                End If

                '
                ' readout cali values
                '
            Case get_cali To 57
                Idx = adj_step - get_cali
                ' Calibration flags use 4744 + Idx. Later steps write 1 here after an offset
                ' adjustment and 3 after a gain or 20 mA adjustment, and row_sel tests this value.
                myFun = 4744 + Idx
                If I_CAN.ReadFunTask(16, myFun) = True Then
                    ch_cali(Idx) = I_CAN.comByte

                    'next action
                    If Idx = 17 Then
                        adj_step = show_offset
                    Else
                        adj_step += 1
                    End If
                End If

                '
                ' readout offset
                '
            Case show_offset To 157
                Idx = adj_step - show_offset
                ' Thermocouple offsets are at 17255-17270. The two pressure rows use 17271 and
                ' 17272, which are also the lower-reading (BS) numbers used by the pressure steps.
                Select Case Idx
                    Case 0 To 15
                        myFun = 17255 + Idx
                    Case 16
                        myFun = 17271
                    Case 17
                        myFun = 17272
                End Select
                If I_CAN.ReadFunTask(16, myFun) = True Then
                    ch_offset(Idx) = I_CAN.comSingle
                    With fgTable.Rows(Idx).Cells(3)
                        If Idx < 16 Then
                            ' Thermocouple offsets are shown as whole numbers and pressure values
                            ' with one decimal.
                            .Value = Format(ch_offset(Idx), "######0")
                        Else
                            .Value = Format(ch_offset(Idx), "####0.0")
                        End If
                    End With

                    'next action
                    If Idx = 17 Then
                        adj_step = show_gain
                    Else
                        adj_step += 1
                    End If
                End If

                '
                ' readout gain
                '
            Case show_gain To 177
                Idx = adj_step - show_gain
                ' Gains follow the same layout as offsets, 20 numbers higher: 17275-17290 for
                ' thermocouples and 17291/17292 for pressure (the same numbers as myFUN_FS).
                Select Case Idx
                    Case 0 To 15
                        myFun = 17275 + Idx
                    Case 16
                        myFun = 17291
                    Case 17
                        myFun = 17292
                End Select
                If I_CAN.ReadFunTask(16, myFun) = True Then
                    ch_gain(Idx) = I_CAN.comSingle
                    With fgTable.Rows(Idx).Cells(4)
                        If Idx < 16 Then
                            ' Three decimals for thermocouple gain and one for pressure full
                            ' scale.
                            .Value = Format(ch_gain(Idx), "#####0.000")
                        Else
                            .Value = Format(ch_gain(Idx), "#####0.0")
                        End If
                    End With

                    'next action
                    If Idx = 17 Then
                        adj_step = show_actual
                    Else
                        adj_step += 1
                    End If
                End If

                '
                ' readout actual values
                '
            Case show_actual To 217
                Idx = adj_step - show_actual
                ' Live values are at 16992-17008 for rows 0-16 and 17009 for row 17. Unlike the
                ' earlier phases, these are shown with GetFun without a ReadFunTask, so no step
                ' waits on the bus here.
                Select Case Idx
                    Case 0 To 15
                        myFun = 16992 + Idx
                    Case 16
                        myFun = 17008
                    Case 17
                        myFun = 17009
                End Select
                With fgTable.Rows(Idx).Cells(2)
                    If Idx < 16 Then
                        .Value = Format(I_CAN.GetFun(1, 16, myFun), "###0.00")
                    Else
                        .Value = Format(I_CAN.GetFun(1, 16, myFun), "###0.0")
                    End If
                End With

                'next action
                If Idx = 17 Then
                    ' After row 17 the machine returns to the start of this phase, so the
                    ' actual-value column refreshes in a loop until a menu sets adj_step
                    ' elsewhere.
                    adj_step = show_actual
                Else
                    adj_step += 1
                End If

            ' Entry for FeCuNi/NiCrNi gain calibration. Rows whose calibration flag is at least 1,
            ' meaning offset-adjusted, are made white, which the click handler treats as
            ' selectable. Other rows get cToolForm and cannot be toggled.
            Case row_sel
                MnuCali.Enabled = False
                select_flag = False
                Show_TK_Instruction(1)
                With fgTable
                    For Idx = 0 To 15
                        If ch_cali(Idx) >= 1 Then
                            .Rows(Idx).Cells(1).Style.BackColor = S8_GBL.white
                            .Rows(Idx).Cells(1).Style.SelectionBackColor = S8_GBL.white
                        Else
                            select_flag = True
                            .Rows(Idx).Cells(1).Style.BackColor = S8_GBL.cToolForm
                            .Rows(Idx).Cells(1).Style.SelectionBackColor = S8_GBL.cToolForm
                        End If
                    Next
                End With

                ' Gain calibration is allowed only when all 16 thermocouple channels have a flag
                ' of at least 1. A single unadjusted channel aborts with a message and a restart.
                If select_flag = False Then
                    'enable buttons
                    cmdCancelTK.Visible = True
                    cmdOkTK.Visible = True
                    adj_step = row_sel_ok
                Else
                    MsgBox("Calibrate the offset first!", MsgBoxStyle.Information, "")
                    adj_step = 2       'restart
                End If

                '
                '  reset all parameters
                '
            Case TK_final_start
                '
                Show_TK_Instruction(2)
                ' The white/yellow toggling done in the grid becomes adj_selected here, and the
                ' averaging accumulators are cleared for the read phase.
                For Idx = 0 To 15
                    adj_cnt(Idx) = 0
                    adj_gain(Idx) = 0
                    adj_selected(Idx) = False
                    If fgTable.Rows(Idx).Cells(1).Style.BackColor = S8_GBL.LMixYellow Then adj_selected(Idx) = True
                Next
                ch_cnt = 0
                PrgBarTK.Visible = False
                ' enable buttons
                cmdOkTK.Visible = True
                cmdCancelTK.Visible = True
                adj_step = TK_final_start_ok
                '
                ' read all channels
                '
            Case TK_final_values To 669
                ' Idx counts completed passes over all 16 channels and drives the progress bar, 5
                ' * (Idx + 1), so pass 0 shows 5.
                Idx = adj_step - TK_final_values
                ' next channel?
                If Now.Ticks >= adj_time Then
                    If adj_selected(ch_cnt) Then
                        myFun = 13139 + ch_cnt         'Sensor
                        ' A failed read leaves ch_cnt unchanged, so the same channel is retried on
                        ' the next trigger. Unselected channels are skipped without reading.
                        If I_CAN.ReadFunTask(16, myFun) Then
                            'channel output is matched?
                            'acceptance is already made in SUB I_CAN.ReadFun()
                            adj_gain(ch_cnt) += I_CAN.comInt32
                            adj_cnt(ch_cnt) += 1
                            ch_cnt += 1
                        End If
                    Else
                        ch_cnt += 1
                    End If
                    ' A finished pass of 16 channels advances adj_step by one. Past 669 the
                    ' averaging stops, otherwise the next pass waits for RealTime(1).
                    If ch_cnt = 16 Then
                        'next action
                        adj_step += 1
                        If adj_step > 669 Then
                            adj_step = TK_final_text
                        Else
                            ch_cnt = 0
                            adj_time = RealTime(1)
                            PrgBarTK.Value = PrgBar_value(5 * (Idx + 1))
                        End If

                    End If
                End If

            Case TK_final_text
                ' Only the thermocouple modes need Tx_ref, read from 16991, before the final-value
                ' entry is shown. Other modes go straight on.
                If Chann_function = 3 Or Chann_function = 4 Then
                    If I_CAN.ReadFunTask(16, 16991) Then
                        Tx_ref = I_CAN.comSingle
                        adj_step = adj_step + 1
                    End If
                Else
                    adj_step = adj_step + 1
                End If

            ' Shows the fourth instruction with txt_Final and focuses it, then waits in
            ' TK_final_text_ok for the user to confirm.
            Case 701
                'next entry?
                cmdOkTK.Visible = True
                cmdCancelTK.Visible = True
                PrgBarTK.Visible = False
                Show_TK_Instruction(4)
                txt_Final.Visible = True
                txt_Final.BringToFront()
                'set focus
                txt_Final.Focus()
                adj_step = TK_final_text_ok
                '
                ' save all channels
                '
            Case TK_final_store To 815
                ' Stores one channel per step. Rg is the mean sensor reading from the read passes
                ' and Ro is the offset read at startup.
                Idx = adj_step - TK_final_store
                '
                If adj_selected(Idx) Then
                    cnt = adj_cnt(Idx)

                    Ro = ch_offset(Idx)
                    Rg = adj_gain(Idx) / cnt
                    ' Index into the linearisation table. For example, final = 8 gives 8 * 20 / 16
                    ' = 10. Negative results are clamped to 0 and indexes past the table end fall
                    ' back to 0.
                    cc = final * 20 / 16
                    If cc < 0 Then cc = 0

                    If Chann_function = 3 Then
                        If cc > UBound(Lin_FeCuNi) Then cc = 0
                        lin = Lin_FeCuNi(cc)
                        ' Gain = (Rg - Ro) / (20 * final - 20 * Tx_ref - lin). For example, Rg
                        ' 2500, Ro 100, final 8, Tx_ref 2 and lin 0 give 2400 / 120 = 20.
                        Gx = (Rg - Ro) / (20 * final - 20 * Tx_ref - lin)

                    ElseIf Chann_function = 4 Then
                        If cc > UBound(Lin_NiCrNi) Then cc = 0
                        lin = Lin_NiCrNi(cc)
                        Gx = (Rg - Ro) / (20 * final - 20 * Tx_ref - lin)

                    End If

                    myFun = 17275 + Idx
                    ' Three writes in a chain: gain at 17275 + Idx, calibration flag 3, then the
                    ' default set to the thermocouple type. A failure at any link repeats the
                    ' whole chain for that channel on the next trigger.
                    If I_CAN.SendFunTask(16, myFun, CSng(Gx)) Then
                        myFun = 4744 + Idx
                        If I_CAN.SendFunTask(16, myFun, CByte(3)) Then
                            myFun = 4724 + Idx          'def[idx]
                            If I_CAN.SendFunTask(16, myFun, CByte(Chann_function)) Then
                                adj_step += 1
                            End If
                        End If
                    End If
                Else
                    'next action
                    adj_step = adj_step + 1

                End If
                ' 816 is one past the last store step. At that point the machine restarts and
                ' Chann_function is cleared, which disables grid toggling.
                If adj_step = 816 Then
                    adj_step = 2        'restart
                    Chann_function = -1
                End If
                '
            Case offset_sel
                ' disable menu
                MnuCali.Enabled = False
                ' Offset mode uses all 16 thermocouple channels: every row is marked yellow and
                ' the offset accumulators are cleared.
                For Idx = 0 To 15
                    adj_cnt(Idx) = 0
                    adj_offset(Idx) = 0
                    With fgTable.Rows(Idx).Cells(1)
                        .Style.BackColor = S8_GBL.LMixYellow
                        .Style.SelectionBackColor = S8_GBL.LMixYellow
                    End With
                Next
                ' instruction
                Show_Offset_Instruction(1)
                ' enable buttons
                cmdCancelOffset.Visible = True
                cmdOkOffset.Visible = True
                ' fail_cnt counts readings outside the accepted window and decides the closing
                ' message after saving.
                fail_cnt = 0 'reset number of failed reads
                ch_cnt = 0
                'next action
                adj_step = offset_start
                '
                ' read all channels
                '
            Case offset_values To 389
                ' Idx counts completed passes and feeds the progress bar as 2.5 * Idx, which
                ' PrgBar_value clamps to 1..99.
                Idx = adj_step - offset_values
                ' next channel?
                If Now.Ticks >= adj_time Then
                    myFun = 13139 + ch_cnt         'Sensor
                    ' A read that fails on the bus is retried for the same channel. A read that
                    ' succeeds but lies outside 1..4999 is counted as a failure and the channel is
                    ' skipped for this pass.
                    If I_CAN.ReadFunTask(16, myFun) Then
                        'channel output is matched?
                        If I_CAN.comInt32 > 0 And I_CAN.comInt32 < 5000 Then
                            adj_offset(ch_cnt) += I_CAN.comInt32
                            adj_cnt(ch_cnt) += 1
                        Else
                            'reading failed!!
                            fail_cnt += 1
                        End If
                        ch_cnt += 1
                    End If
                End If

                ' Tested on every trigger, not only when the wait time has passed, so a finished
                ' pass moves on immediately.
                If ch_cnt = 16 Then
                    'next action
                    adj_step += 1
                    ' After the last pass (389) the machine goes to saving and highlights
                    ' instruction 3. Otherwise it schedules the next pass one RealTime(1) interval
                    ' ahead.
                    If adj_step > 389 Then
                        adj_step = offset_save
                        Show_Offset_Instruction(3)
                    Else
                        ch_cnt = 0
                        adj_time = RealTime(1)
                        PrgBarOffset.Value = PrgBar_value(2.5 * Idx)
                    End If
                End If

                '
                ' save all channels
                '
            Case offset_save To 415
                Idx = adj_step - offset_save

                ' Ro is the mean of the accepted readings. Channels with no accepted reading are
                ' skipped below without writing.
                Ro = adj_offset(Idx) / adj_cnt(Idx)
                myFun = 17255 + Idx         '<< Ro
                If adj_cnt(Idx) = 0 Then
                    adj_step += 1
                ElseIf I_CAN.SendFunTask(16, myFun, CSng(Ro)) Then
                    myFun = 4744 + Idx          'cali[idx]
                    If I_CAN.SendFunTask(16, myFun, CByte(1)) Then
                        myFun = 4724 + Idx          'def[idx]
                        If I_CAN.SendFunTask(16, myFun, CByte(1)) Then
                            adj_step += 1
                        End If
                    End If
                End If
                ' 416 follows the last channel's store step. The closing message depends on
                ' whether any reading fell outside the window during the read passes.
                If adj_step = 416 Then
                    adj_step = 2 'restart
                    Chann_function = -1
                    If fail_cnt > 0 Then
                        MsgBox("An error has occured!" & vbCrLf & _
                            "Check:  all inputs shorted?", MsgBoxStyle.Exclamation)
                    Else
                        MsgBox("Offset of all channels is adjusted.", MsgBoxStyle.Information, "")
                    End If

                End If
                '
                ' Pressure calibration

            Case Pr_row_sel
                ' disable menu
                MnuCali.Enabled = False
                '
                With fgTable
                    ' Pressure mode: only rows 16 and 17 are made white, so only they can be
                    ' toggled. The click handler keeps at most one of them yellow.
                    For Idx = 16 To 17
                        .Rows(Idx).Cells(1).Style.BackColor = S8_GBL.white
                        .Rows(Idx).Cells(1).Style.SelectionBackColor = S8_GBL.white
                    Next
                End With
                Show_Pr_Instruction(1)
                ' enable buttons
                cmdCancelPr.Visible = True
                cmdOkPr.Visible = True
                adj_step = Pr_row_ok
                '
                ' Pr_read defaults
            Case Pr_type To 1025
                ' Idx 0 chooses the pressure channel from the yellow row and loads its six
                ' function numbers. Steps 1-4 read those values into I_CAN one per trigger. Step 5
                ' shows them.
                Idx = adj_step - Pr_type
                Select Case Idx
                    Case 0
                        ' find selected channel
                        If fgTable.Rows(16).Cells(1).Style.BackColor = S8_GBL.LMixYellow Then
                            pr_idx = 0
                            myFUN_def = 4740
                            myFUN_FS = 17291
                            myFUN_BS = 17271
                            myFUN_20mA = 17424
                            myFUN_cali = 4760 'cali[16]
                            myFUN_raw = 9059   'test[0]
                            'next
                            adj_step += 1

                        ElseIf fgTable.Rows(17).Cells(1).Style.BackColor = S8_GBL.LMixYellow Then
                            pr_idx = 1
                            myFUN_def = 4741
                            myFUN_FS = 17292
                            myFUN_BS = 17272
                            myFUN_20mA = 17425
                            myFUN_cali = 4761 'cali[17]
                            myFUN_raw = 9060  'test[1]
                            'next
                            adj_step += 1

                        Else
                            ' With no pressure row selected, the machine goes back to Pr_row_sel
                            ' so the user can choose again.
                            MsgBox("no channel selected ?", MsgBoxStyle.Information, "channel")
                            adj_step = Pr_row_sel ' restart
                        End If

                    Case 1
                        If I_CAN.ReadFunTask(16, myFUN_def) Then 'def[x]
                            ' execute next option..
                            adj_step += 1
                        End If
                    Case 2
                        If I_CAN.ReadFunTask(16, myFUN_FS) Then
                            ' execute next option..
                            adj_step += 1
                        End If

                    Case 3
                        If I_CAN.ReadFunTask(16, myFUN_BS) Then
                            adj_step += 1
                        End If

                    Case 4
                        If I_CAN.ReadFunTask(16, myFUN_20mA) Then
                            adj_step += 1
                        End If
                    Case 5
                        Show_Pr_Instruction(2)
                        ' Default code 5 means the 0 mA input type; any other value selects the 4
                        ' mA option. Step 0 of the save phase writes the same codes back.
                        If (I_CAN.GetFun(1, 16, myFUN_def) = 5) Then
                            opt_0mA.Checked = True
                        Else
                            opt_4mA.Checked = True
                        End If
                        'reference - real
                        txt_BS.Text = ShowNumberHR(I_CAN.GetFun(1, 16, myFUN_BS))
                        txt_FS.Text = ShowNumberHR(I_CAN.GetFun(1, 16, myFUN_FS))
                        'read
                        adj_step = Pr_type_ok
                End Select

            Case Pr_type_save To 1044
                Idx = adj_step - Pr_type_save
                Select Case Idx
                    Case 0
                        ' Validates the user's entries: lower reading must be within -10..10, and
                        ' full scale within max(BS, 1)..1000. For example, BS 5 allows FS 5..1000
                        ' and BS 0.5 allows FS 1..1000. A violation returns to Pr_type_ok to wait
                        ' for new input.
                        If opt_0mA.Checked = True Then
                            Pr_def = 5
                        Else
                            Pr_def = 6
                        End If
                        'next

                        adj_step += 1
                        Pr_BS = GetNumber(txt_BS.Text)
                        ' restriction
                        minlim = -10
                        maxlim = 10
                        ' Both checks run in the same step, so two messages can appear and the
                        ' later assignment of Pr_type_ok wins.
                        If Pr_BS < minlim Or Pr_BS > maxlim Then
                            MsgBox("range: " & minlim & " ..." & maxlim, MsgBoxStyle.Information, "lower reading")
                            adj_step = Pr_type_ok
                        End If
                        Pr_FS = GetNumber(txt_FS.Text)
                        minlim = Pr_BS
                        If minlim < 1 Then minlim = 1
                        maxlim = 1000
                        If (Pr_FS < minlim Or Pr_FS > maxlim) Then
                            MsgBox("range: " & minlim & " ..." & maxlim, MsgBoxStyle.Information, "full scale (20mA)")
                            adj_step = Pr_type_ok
                        End If

                    Case 1
                        ' execute next option..
                        If I_CAN.SendFunTask(16, myFUN_def, Pr_def) Then
                            adj_step += 1
                        End If

                    Case 2
                        If I_CAN.SendFunTask(16, myFUN_BS, CSng(Pr_BS)) Then
                            'next
                            adj_step += 1
                        End If

                    Case 3
                        If I_CAN.SendFunTask(16, myFUN_FS, CSng(Pr_FS)) Then
                            'next
                            adj_step += 1
                        End If

                    Case 4
                        ' next
                        Show_Pr_Instruction(3)
                        ' control
                        txt_BS.Text = ShowNumberHR(I_CAN.GetFun(1, 16, myFUN_BS))
                        txt_FS.Text = ShowNumberHR(I_CAN.GetFun(1, 16, myFUN_FS))

                        ' The 20 mA adjustment runs only when its checkbox is ticked. Otherwise
                        ' the pressure setup ends with a restart.
                        If chk20mA.Checked = True Then
                            adj_step = Pr_20mA_ok
                        Else   ' automatic 0mA ?
                            adj_step = 2 'restart all
                        End If
                End Select

            Case Pr_20mA_values To 1061
                Idx = adj_step - Pr_20mA_values
                ' Sums one raw reading per trigger at about half-second intervals. The progress
                ' bar shows 5 * Pr_cnt. This relies on Sum_20mA and Pr_cnt starting from zero when
                ' the phase is entered.
                If Now.Ticks >= adj_time Then
                    ' next channel?
                    ' read all values
                    If I_CAN.ReadFunTask(16, myFUN_raw) Then
                        Sum_20mA += I_CAN.comInt32
                        Pr_cnt += 1
                        prgBarPr.Value = PrgBar_value(5 * Pr_cnt)
                        adj_time = RealTime(0.5)
                        ' Ends collecting when Pr_cnt reaches get_def, then moves to the save
                        ' phase.
                        If Pr_cnt = get_def Then adj_step = Pr_20mA_save
                    End If
                End If
                '
            Case Pr_20mA_save To 1072
                Idx = adj_step - Pr_20mA_save
                ' next channel?
                Select Case Idx
                    Case 0
                        ' Averages the sum over 20 readings. A mean outside 3000..4100 is rejected
                        ' with a prompt to check the current, and the machine returns to
                        ' Pr_20mA_ok.
                        Ra = Sum_20mA / 20
                        prgBarPr.Visible = False
                        If Ra < 3000 Or Ra > 4100 Then
                            MsgBox("Please check:  current = 20mA?", MsgBoxStyle.Question, "")
                            adj_step = Pr_20mA_ok
                        Else
                            adj_step += 1
                        End If

                    Case 1
                        If I_CAN.SendFunTask(16, myFUN_20mA, CSng(Ra)) Then
                            'next
                            adj_step += 1
                        End If

                    Case 2
                        ' After the 20 mA reference is written, the channel's calibration flag is
                        ' set to 3 and the checkbox is cleared, so the next pressure setup does
                        ' not repeat the step unless it is ticked again.
                        If I_CAN.SendFunTask(16, myFUN_cali, CByte(3)) Then
                            chk20mA.Checked = False
                            adj_step = 2        'next restart
                        End If

                End Select

        End Select

        ' Released at the end of every step so the next trigger can run.
        trigger_busy = False
    End Sub

    ''' <summary>
    ''' Highlights instruction label no and shows labels 1 through no, so earlier steps stay
    ''' visible. 0 hides all of them. txt_Final is shown only at step 4.
    ''' </summary>
    Private Sub Show_TK_Instruction(ByVal no As Integer)
        lbInstr_1.BackColor = Color.Transparent
        lbInstr_2.BackColor = Color.Transparent
        lbInstr_3.BackColor = Color.Transparent
        lbInstr_4.BackColor = Color.Transparent

        Select Case no
            Case 1
                lbInstr_1.BackColor = LMixYellow
            Case 2
                lbInstr_2.BackColor = LMixYellow
            Case 3
                lbInstr_3.BackColor = LMixYellow
            Case 4
                lbInstr_4.BackColor = LMixYellow
        End Select
        lbInstr_1.Visible = no > 0
        lbInstr_2.Visible = no > 1
        lbInstr_3.Visible = no > 2
        lbInstr_4.Visible = no > 3
        txt_Final.Visible = no = 4
    End Sub

    ''' <summary>
    ''' Same scheme for the three offset instructions: label no is highlighted, labels up to no are
    ''' visible, and 0 hides them.
    ''' </summary>
    Private Sub Show_Offset_Instruction(ByVal no As Integer)
        lbInstr_1o.BackColor = Color.Transparent
        lbInstr_2o.BackColor = Color.Transparent
        lbInstr_3o.BackColor = Color.Transparent

        Select Case no
            Case 1
                lbInstr_1o.BackColor = LMixYellow
            Case 2
                lbInstr_2o.BackColor = LMixYellow
            Case 3
                lbInstr_3o.BackColor = LMixYellow
        End Select
        lbInstr_1o.Visible = no > 0
        lbInstr_2o.Visible = no > 1
        lbInstr_3o.Visible = no > 2

    End Sub
    '****************************************************************************************
    '* Function Name : Show_Pr_instruction                                                  *
    '****************************************************************************************
    Private Sub Show_Pr_Instruction(ByVal no As Integer)
        ' Same scheme for the four pressure instructions. In addition, the sensor panel and 20 mA
        ' checkbox appear from step 2 onwards, when the channel's values are loaded.
        lbPrInstr_1.BackColor = Color.Transparent
        lbPrInstr_2.BackColor = Color.Transparent
        lbPrInstr_3.BackColor = Color.Transparent
        lbPrInstr_4.BackColor = Color.Transparent

        Select Case no
            Case 1
                lbPrInstr_1.BackColor = S8_GBL.LMixYellow
            Case 2
                lbPrInstr_2.BackColor = S8_GBL.LMixYellow
            Case 3
                lbPrInstr_3.BackColor = S8_GBL.LMixYellow
            Case 4
                lbPrInstr_4.BackColor = S8_GBL.LMixYellow
        End Select
        lbPrInstr_1.Visible = no > 0
        lbPrInstr_2.Visible = no > 1
        lbPrInstr_3.Visible = no > 2
        lbPrInstr_4.Visible = no > 3
        pnlSensor.Visible = no > 1
        chk20mA.Visible = no > 1

    End Sub


    ''' <summary>
    ''' Converts to Integer and clamps to 1..99. For example, 2.5 * 0 = 0 gives 1 and 150 gives 99.
    ''' If the conversion fails, tmp stays 0 because of Resume Next, and the result is 1.
    ''' </summary>
    Private Function PrgBar_value(ByVal vv As Double) As Integer
        Dim tmp As Integer
        On Error Resume Next
        tmp = vv
        If tmp > 99 Then tmp = 99
        If tmp < 1 Then tmp = 1
        PrgBar_value = tmp

    End Function

    '****************************************************************************************
    '* Function Name : pnlMe_MouseDown                                                      *
    '****************************************************************************************
    Private Sub pnlMe_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlMe.MouseDown

        ' Dragging is active only when S8_GBL.movable is set, and this flag is checked in all
        ' three mouse handlers.
        If S8_GBL.movable = False Then Exit Sub

        ' Remembers the button and the grab point inside pnlMe. MouseMove uses that offset to keep
        ' the form under the cursor.
        MouseButton = e.Button
        CurrentPosition.X = e.X      ' Coordinates when mouse is
        CurrentPosition.Y = e.Y      ' pressed - initiate dragging

    End Sub

    '****************************************************************************************
    '* Function Name : pnlMe_MouseMove                                                      *
    '****************************************************************************************
    Private Sub pnlMe_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlMe.MouseMove

        If S8_GBL.movable = False Then Exit Sub

        Select Case MouseButton
            Case MouseButtons.Left
                ' Cursor.Position is in screen coordinates. Subtracting the grab offset places the
                ' form so that the grab point follows the cursor.
                Me.Top = Cursor.Position.Y - CurrentPosition.Y
                Me.Left = Cursor.Position.X - CurrentPosition.X
            Case MouseButtons.None
                Exit Sub
        End Select

    End Sub

    '****************************************************************************************
    '* Function Name : pnlMe_MouseUp                                                        *
    '****************************************************************************************
    Private Sub pnlMe_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlMe.MouseUp

        If S8_GBL.movable = False Then Exit Sub

        ' Clearing the button ends the drag, and later moves fall into the None case.
        MouseButton = MouseButtons.None

    End Sub


    '****************************************************************************************
    '* Function Name : MnuOffset_Click()                                                    *
    '****************************************************************************************
    Private Sub MnuOffset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuOffset.Click
        ' Calibration needs real device traffic, so it is refused while communication is
        ' simulated. The other menu handlers use the same check.
        If commState = cSimulated Then
            MsgBox("This function can not be simulated.", MsgBoxStyle.Information, "")
            Exit Sub
        End If
        ' Chann_function 1 marks offset mode. The grid click handler ignores this value, so rows
        ' cannot be toggled while it is set.
        Chann_function = 1

        ' show panel
        lbOffset.Text = "Thermocouples - Offset"
        pnlOffset.Top = pnlMe.Top
        ' Docks the panel against the right edge of the form, level with pnlMe.
        pnlOffset.Left = Me.Width - pnlOffset.Width
        pnlOffset.Visible = True
        pnlOffset.BringToFront()

        'next action 
        adj_step = offset_sel

    End Sub

    '****************************************************************************************
    '* Function Name : MnuFeCuNi_Click()                                                    *
    '****************************************************************************************
    Private Sub MnuFeCuNi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuFeCuNi.Click
        If commState = cSimulated Then
            MsgBox("This function can not be simulated.", MsgBoxStyle.Information, "")
            Exit Sub
        End If
        ' Code 3 selects FeCuNi: it picks Lin_FeCuNi in the store step and is written as the
        ' channel default.
        Chann_function = 3
        ' show panel
        lbCaliTK.Text = "FeCuNi" & "   calibration"
        pnlCaliTK.Top = pnlMe.Top
        pnlCaliTK.Left = Me.Width - pnlCaliTK.Width

        pnlCaliTK.Visible = True
        pnlCaliTK.BringToFront()

        'next action 
        adj_step = row_sel

    End Sub

    '****************************************************************************************
    '* Function Name : MnuNiCrNi_Click()                                                    *
    '****************************************************************************************
    Private Sub MnuNiCrNi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuNiCrNi.Click
        If commState = cSimulated Then
            MsgBox("This function can not be simulated.", MsgBoxStyle.Information, "")
            Exit Sub
        End If
        ' Code 4 selects NiCrNi and its linearisation table. It also goes to row_sel, which
        ' requires every channel to be offset-adjusted.
        Chann_function = 4
        ' show panel
        lbCaliTK.Text = "NiCrNi" & "   calibration"
        pnlCaliTK.Top = pnlMe.Top
        pnlCaliTK.Left = Me.Width - pnlCaliTK.Width

        pnlCaliTK.Visible = True
        pnlCaliTK.BringToFront()

        'next action 
        adj_step = row_sel

    End Sub

    Private Sub MnuPressure_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuPressure.Click
        If commState = cSimulated Then
            MsgBox("This function can not be simulated.", MsgBoxStyle.Information, "")
            Exit Sub
        End If
        ' Code 6 enables pressure-row toggling in the grid and leads to Pr_row_sel.
        Chann_function = 6

        ' show panel
        pnlCaliPress.Top = pnlMe.Top
        pnlCaliPress.Left = Me.Width - pnlCaliPress.Width
        pnlCaliPress.Visible = True
        pnlCaliPress.BringToFront()

        'next action 
        adj_step = Pr_row_sel

    End Sub

    ' one click - toggle selected
    Private Sub fgTable_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles fgTable.CellClick
        ' Toggles a row's selection by swapping column 1 between white and LMixYellow. The colour
        ' is the selection state that the step machine reads later.
        Dim col As Integer
        Dim row As Integer
        Dim wrong As Boolean
        On Error Resume Next

        col = e.ColumnIndex
        row = e.RowIndex
        wrong = False

        ' wrong column
        If col <> 1 Then
            wrong = True
        End If


        ' Pressure mode: rows 16 and 17 exclude each other, so selecting one resets the other to
        ' white and its stored default text.
        If Chann_function = 6 Or Chann_function = 6 Then
            If row < 16 Then
                wrong = True
            End If
            If row > 17 Then
                wrong = True
            End If

            With fgTable.Rows(row).Cells(col)
                Select Case .Style.BackColor
                    ' deselected?
                    Case S8_GBL.white
                        .Style.SelectionBackColor = S8_GBL.LMixYellow
                        .Style.BackColor = S8_GBL.LMixYellow
                        ' A selected row shows the text of the mode being calibrated. Deselecting
                        ' restores the row's own default from ch_def.
                        .Value = Get_ch_def(Chann_function)
                        pr_idx = row
                        If row = 16 Then
                            fgTable.Rows(16 + 1).Cells(col).Style.SelectionBackColor = S8_GBL.white
                            fgTable.Rows(16 + 1).Cells(col).Style.BackColor = S8_GBL.white
                            fgTable.Rows(16 + 1).Cells(col).Value = Get_ch_def(ch_def(17))
                        End If
                        If row = 17 Then
                            fgTable.Rows(16).Cells(col).Style.SelectionBackColor = S8_GBL.white
                            fgTable.Rows(16).Cells(col).Style.BackColor = S8_GBL.white
                            fgTable.Rows(16).Cells(col).Value = Get_ch_def(ch_def(16))
                        End If

                        ' selected ?
                    Case S8_GBL.LMixYellow
                        .Style.SelectionBackColor = S8_GBL.white
                        .Style.BackColor = S8_GBL.white
                        .Value = Get_ch_def(ch_def(row))

                    ' Cells in any other colour, such as rows without offset calibration in gain
                    ' mode, are left unchanged.
                    Case Else
                        Exit Sub

                End Select
            End With
        ElseIf Chann_function = 3 Or Chann_function = 4 Then
            ' Thermocouple modes toggle rows 0-15 independently. Each selected row is included in
            ' the gain read and store passes.
            If row < 0 Then wrong = True
            If row > 15 Then wrong = True
            With fgTable.Rows(row).Cells(col)
                Select Case .Style.BackColor
                    ' deselected?
                    Case S8_GBL.white
                        .Style.SelectionBackColor = S8_GBL.LMixYellow
                        .Style.BackColor = S8_GBL.LMixYellow
                        .Value = Get_ch_def(Chann_function)

                        ' selected ?
                    Case S8_GBL.LMixYellow
                        .Style.SelectionBackColor = S8_GBL.white
                        .Style.BackColor = S8_GBL.white
                        .Value = Get_ch_def(ch_def(row))

                    Case Else
                        Exit Sub

                End Select
            End With
        End If
        ' wrong column
        If wrong Then
            ' wrong marks a click outside column 1 or outside the mode's allowed rows, and only
            ' produces a beep.
            Beep()
        End If

    End Sub


    Private Sub cmdHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdHelp.Click
        ' Opens the manual in the language held in HelpLang.
        HelpManual(HelpLang)
    End Sub


End Class
