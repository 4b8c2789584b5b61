' Main window that shows up to five file slots (0 on the Z row, 1–4 on panels A–D), places itself
' inside the screen's working area, loads each slot's file at start and writes them back on exit.
' After Load, one timer drives the rest: its first tick finishes start-up and sets FormLoaded, and
' later ticks poll the CAN buffer, blink the Trigger of the secondary form named by psw, step
' running profile programs, send their status, increment and setpoint to the device, and send a
' heartbeat. Button, key and menu handlers fill dialog objects or set work_Ano and next_Ano, hand
' over to Menu_Branch with a numeric code, and then redraw the affected slot. Shared arrays
' indexed by slot (Inst, ActFile, Hmach, Hitem, Hprog) and by controller item (Cx_stat, Cx_Incr,
' Cx_Wiso, Cx_used) carry the state between these steps. In viewer mode only slot 0 is loaded,
' there is no device traffic and nothing is written back.
Option Strict Off
Option Explicit On

Imports System.IO.Path

Friend Class S8_MAIN
    Inherits System.Windows.Forms.Form

    '###############################################################################
    '#                                                                             #
    '#                                 S8_MAIN                                     #
    '#                                                                             #
    '###############################################################################

    Private CurrentPosition As New System.Drawing.Point
    Private MouseButton As System.Windows.Forms.MouseButtons = System.Windows.Forms.MouseButtons.None

    ''' <summary>
    ''' Copied back into psw when the form closes, before the slot files are written.
    ''' </summary>
    Private prev_psw As Integer

    ''' <summary>
    ''' Tick deadline compared with Now.Ticks in the timer; until it passes, the interface label
    ''' stays blank.
    ''' </summary>
    Private ComTime As Long

    ''' <summary>
    ''' Goes 1, 2, 3, 4 and then wraps to 0, so each Refresh_Main call redraws the next of slots
    ''' 1–4.
    ''' </summary>
    Private refresh_cnt As Integer ' counter -> refreshing the main form !!!

    ''' <summary>
    ''' Stays False through Load and is set only by the first timer tick, so every handler that
    ''' checks it ignores clicks and keys until slots and statistics are set up; FormClosing clears
    ''' it again.
    ''' </summary>
    Private FormLoaded As Boolean = False

    ''' <summary>
    ''' Last displayed controller and reference values for slots 0–4; a reading replaces them only
    ''' when it differs by more than 0.075, so small changes don't alter the label.
    ''' </summary>
    Private Yctrl(4), Yref(4) As Single

    '###############################################################################
    '#                                                                             #
    '#                               S8_MAIN.Load                                  #
    '#                                                                             #
    '###############################################################################

    Private Sub S8_MAIN_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' Errors anywhere in Load are skipped, so the form still reaches the end, where the timer
        ' is switched back on.
        On Error Resume Next
        ' The timer stays off and FormLoaded stays false during setup; the first tick after Load
        ' completes start-up.
        Timer_Main.Enabled = False
        Me.Visible = False
        FormLoaded = False

        do_next_Ano = False
        rep_busy = False

        movable = True  'flag: forms can be moved to next default position
        psw = 0

        If SipName = "" Then
            Me.Text = " Torrirel"
        Else
            Me.Text = " " & SipName
        End If

        ' The right edge comes from the form's current bounds, before MainLeft is applied below.
        MainRight = Me.Left + Me.Width

        MainWidth = Me.Width
        MainHeight = Me.Height

        ' The working area leaves out the taskbar, so the clamping below keeps the window inside
        ' the usable screen.
        MScreen = System.Windows.Forms.Screen.PrimaryScreen.WorkingArea
        layer_height = rep_graph_font.Height

        ' A stored position of 0,0 counts as none: the window is centred horizontally on its own
        ' width and vertically on S8_WORK's height, e.g. a 1920-wide area and a width of 800 give
        ' a left of 560; the new position is marked for saving.
        If MainLeft = 0 And MainTop = 0 Then
            MainLeft = MScreen.Left + (MScreen.Width - MainWidth) \ 2
            MainTop = MScreen.Top + (MScreen.Height - S8_WORK.Height) \ 2
            User_modified = True
        End If

        ' check location
        If MainTop < MScreen.Top Then
            MainTop = MScreen.Top
            User_modified = True
        End If
        ' A window taller than the screen is pinned to the top; otherwise one that would run past
        ' the bottom is pulled up, e.g. top 900 and height 300 on a 1040-high area starting at 0
        ' gives a top of 740.
        If MainHeight > MScreen.Height Then
            MainTop = MScreen.Top
            User_modified = True
        ElseIf MainTop + MainHeight > MScreen.Top + MScreen.Height Then
            MainTop = (MScreen.Top + MScreen.Height) - MainHeight
            User_modified = True
        End If
        If MainLeft < MScreen.Left Then
            MainLeft = MScreen.Left
            User_modified = True
        End If
        ' Same rule horizontally: a window wider than the screen is pinned to the left edge, and
        ' one that runs past the right edge is shifted left by the overflow.
        If MainWidth > MScreen.Width Then
            MainLeft = MScreen.Left
            User_modified = True
        ElseIf MainLeft + MainWidth > MScreen.Left + MScreen.Width Then
            MainLeft = (MScreen.Left + MScreen.Width) - MainWidth
            User_modified = True
        End If

        Me.Top = MainTop
        Me.Left = MainLeft

        ' 99 % of the working-area height, rounded by CInt, e.g. 1040 gives 1029.6, rounded to
        ' 1030.
        MaxHeight = CInt(0.99 * MScreen.Height)

        ' When the main position was changed, the work form's default position follows it.
        If User_modified Then
            WorkTop = MainTop
            WorkLeft = MainLeft
        End If

        ' config after Load Main
        MnuCAN.Visible = advSettings And (commState <> 0) And Not viewer

        ' The viewer only displays slot 0, so every file, controller, reference and tool control
        ' is hidden for it.
        cmdCopy.Visible = Not viewer
        cmdOpen.Visible = Not viewer
        lbRecorder.Visible = Not viewer
        lbCtrl.Visible = Not viewer
        lbRef.Visible = Not viewer
        MnuTools.Visible = Not viewer

        MnuUpdate.Visible = True

        ' The release label shows this constant as upper-case hexadecimal text without a prefix.
        lbRelease.Text = Hex(CUShort(9473))

        If Not viewer Then
            Dim An As Integer
            Dim valid0(4) As Boolean

            ' For each slot 0–4, the four function values 5006–5009 are first set to zero; the
            ' timer later switches unused profile items 0–3 off through the same numbers (5006 +
            ' item).
            For An = 0 To 4
                ' reset configuration
                SetFun(An, 16, 5006, CUShort(0))
                SetFun(An, 16, 5007, CUShort(0))
                SetFun(An, 16, 5008, CUShort(0))
                SetFun(An, 16, 5009, CUShort(0))

                ' Validity before the read is kept, so a slot whose file becomes readable or
                ' unreadable marks the user settings as changed; an unreadable file also loses its
                ' name in ActFile.
                valid0(An) = Inst(An).valid
                S8_ActFile_Read(An, ActFile(An))
                If (Not Inst(An).valid) Then
                    ActFile(An) = ""
                End If
                If valid0(An) <> Inst(An).valid Then
                    User_modified = True
                End If
            Next An
        Else
            ' The viewer uses only slot 0. An S6 file is converted as cmdOpen does.
            If Check_TORRIREL_file(viewer_file) = 1 Then
                Open_S6(viewer_file)
            Else
                ActFile(0) = viewer_file
                S8_ActFile_Read(0, viewer_file)
            End If
        End If

        ' German tooltips are set only when HelpLang is 1; otherwise the tooltips are left as they
        ' are.
        If HelpLang = 1 Then
            ToolTip1.SetToolTip(cmd_A, " Arbeitsblatt / Graphik anzeigen ")
            ToolTip1.SetToolTip(cmd_B, " Arbeitsblatt / Graphik anzeigen ")
            ToolTip1.SetToolTip(cmd_C, " Arbeitsblatt / Graphik anzeigen ")
            ToolTip1.SetToolTip(cmd_D, " Arbeitsblatt / Graphik anzeigen ")
            ToolTip1.SetToolTip(cmd_Z, " Arbeitsblatt / Graphik anzeigen ")

            ToolTip1.SetToolTip(cmdOpen, " Torrirel-Datei öffnen ")
            ToolTip1.SetToolTip(cmdCopy, " Torrirel-Dateien kopieren ")
        End If

        ' Each service-manual menu entry is visible only if its PDF exists in myPath.
        MnuHelp_Service_D.Visible = System.IO.File.Exists(Combine(myPath, "B014_214.pdf"))
        MnuHelp_Service_E.Visible = System.IO.File.Exists(Combine(myPath, "B014_215.pdf"))

        ' Counters and display flags restart at zero on every load; Adjust_Click opens calibration
        ' only once StatCnt reaches 100.
        StatCnt = 0
        FlashCnt = 0

        ShowMainParamCnt = False
        ShowWorkParamCnt = False

        ' The first heartbeat is due half a second after Load; after each successful send, the
        ' timer moves the deadline 60 s ahead.
        NextHeartbeat = RealTime(0.5)

        ComTime = RealTime(5) ' time heartbeat max = 5 s

        ' Only slot 0 is drawn here; the first timer tick draws slots 1–4.
        Show_ActFile(0)

        Timer_Main.Enabled = True
    End Sub

    '###############################################################################
    '#                                                                             #
    '#                            S8_MAIN.FormClosing                              #
    '#                                                                             #
    '###############################################################################

    Private Sub S8_MAIN_FormClosing(ByVal eventSender As System.Object,
                                    ByVal e As System.Windows.Forms.FormClosingEventArgs) _
                                    Handles Me.FormClosing
        ' Holds the exit confirmation; an update or the viewer skips the question and counts as
        ' OK.
        Dim SaveCfg As MsgBoxResult

        If do_update Or viewer Then
            SaveCfg = MsgBoxResult.Ok

        Else
            SaveCfg = All_MsgBox("Exit  Torrirel ?", MsgBoxStyle.OkCancel Or MsgBoxStyle.Question, "")

        End If

        If SaveCfg = MsgBoxResult.Ok Then ' exit Torrirel
            ' The timer is stopped and FormLoaded cleared first, so no tick or handler touches the
            ' slots while they are being written.
            Timer_Main.Enabled = False
            FormLoaded = False
            psw = prev_psw

            ' Viewer mode writes nothing and lets the form close the normal way.
            If Not viewer Then

                ' Only slots that have a file name are written back.
                If ActFile(0) <> "" Then
                    S8_ActFile_Write(0, ActFile(0), False)
                End If
                If ActFile(1) <> "" Then
                    S8_ActFile_Write(1, ActFile(1), False)
                End If
                If ActFile(2) <> "" Then
                    S8_ActFile_Write(2, ActFile(2), False)
                End If
                If ActFile(3) <> "" Then
                    S8_ActFile_Write(3, ActFile(3), False)
                End If
                If ActFile(4) <> "" Then
                    S8_ActFile_Write(4, ActFile(4), False)
                End If

                ' Position is compared with the stored one, so the user file is rewritten only if
                ' it or another setting changed.
                If MainTop <> Me.Top Then
                    MainTop = Me.Top
                    User_modified = True
                End If
                If MainLeft <> Me.Left Then
                    MainLeft = Me.Left
                    User_modified = True
                End If

                ' The CAN interface is closed before the settings file is written.
                If InterfaceNo = 2 Then
                    CommClose_CAN()
                End If

                If User_modified Then
                    USER_Write_File()
                End If

                If do_update Then

                    do_update = False 'NOT goto NEW !!!

                    ' End stops the process at once, without any further form events; the Catch
                    ' keeps the window open if starting the updater throws.
                    Try

                        ' Plain concatenation here, unlike Combine in Load, so the path resolves
                        ' only when myPath ends with a directory separator; if the updater is
                        ' absent, the program still ends.
                        If System.IO.File.Exists(myPath & "Update_c.exe") Then
                            Dim newProcess As System.Diagnostics.Process
                            newProcess = System.Diagnostics.Process.Start(myPath & "Update_c.exe", "#TELBENO.exe")
                        End If

                        End

                    Catch ex As Exception
                        All_MsgBox("'Update_c.exe'" & vbCrLf & vbCrLf &
                                   ex.Message & " ...  ", MsgBoxStyle.Exclamation, "")

                        e.Cancel = True
                    End Try


                Else

                    ' A confirmed exit without an update also ends the process with End; only if
                    ' that throws is the close cancelled.
                    Try

                        End

                    Catch ex As Exception

                        e.Cancel = True

                    End Try

                End If

            End If

        Else

            e.Cancel = True ' everything cancled !!!

        End If

    End Sub

    '###############################################################################
    '#                                                                             #
    '#                            S8_MAIN.keydown                                  #
    '#                                                                             #
    '###############################################################################

    Protected Overrides Sub OnKeyDown(ByVal kea As System.Windows.Forms.KeyEventArgs)
        ' Keys act only after start-up. Escape goes through Close and so through the exit
        ' question, and A–D and Z call the same handlers as the slot buttons, Z standing for slot
        ' 0.
        On Error Resume Next
        If FormLoaded Then
            Select Case kea.KeyCode
                Case System.Windows.Forms.Keys.Escape 'vbKeyEscape
                    Me.Close()

                Case System.Windows.Forms.Keys.A
                    cmdA_Click(cmd_A, New System.EventArgs())

                Case System.Windows.Forms.Keys.B
                    cmdB_Click(cmd_B, New System.EventArgs())

                Case System.Windows.Forms.Keys.C
                    cmdC_Click(cmd_C, New System.EventArgs())

                Case System.Windows.Forms.Keys.D
                    cmdD_Click(cmd_D, New System.EventArgs())

                Case System.Windows.Forms.Keys.Z
                    cmdZ_Click(cmd_Z, New System.EventArgs())

            End Select
        End If
    End Sub

    '###############################################################################
    '#                                                                             #
    '#                            S8_MAIN.cmdA                                     #
    '#                                                                             #
    '###############################################################################

    Private Sub cmdA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_A.Click
        ' Opens slot 1 through Menu_Branch(40), 40 being the psw value that the timer pairs with
        ' S8_WORK's Trigger. When the call returns, the slot is redrawn; if do_next_Ano was set in
        ' the meantime, the loop moves to next_Ano and branches again, stopping when no switch is
        ' requested or the target slot is invalid.
        If Not FormLoaded Then Exit Sub
        If Not Inst(1).valid Then
            Exit Sub
        End If

        ' work_Ano and next_Ano start equal, and the flag is cleared so that a leftover request
        ' from an earlier visit is not followed.
        work_Ano = 1
        next_Ano = 1
        do_next_Ano = False
        Menu_Branch(40)

        Show_ActFile(work_Ano)

        Do While do_next_Ano

            ' The flag is cleared before each branch, so each pass follows at most one requested
            ' switch.
            do_next_Ano = False
            work_Ano = next_Ano
            If Not Inst(work_Ano).valid Then
                Exit Do
            End If
            Menu_Branch(40)

            Show_ActFile(work_Ano)

        Loop

    End Sub

    '###############################################################################
    '#                                                                             #
    '#                            S8_MAIN.cmdB                                     #
    '#                                                                             #
    '###############################################################################

    Private Sub cmdB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_B.Click
        ' Same flow as cmdA_Click, for slot 2.
        If Not FormLoaded Then Exit Sub
        If Not Inst(2).valid Then
            Exit Sub
        End If

        work_Ano = 2
        next_Ano = 2
        do_next_Ano = False
        Menu_Branch(40)

        Show_ActFile(work_Ano)

        Do While do_next_Ano

            do_next_Ano = False
            work_Ano = next_Ano
            If Not Inst(work_Ano).valid Then
                Exit Do
            End If
            Menu_Branch(40)

            Show_ActFile(work_Ano)

        Loop

    End Sub

    '###############################################################################
    '#                                                                             #
    '#                            S8_MAIN.cmdC                                     #
    '#                                                                             #
    '###############################################################################

    Private Sub cmdC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_C.Click
        ' Same flow as cmdA_Click, for slot 3.
        If Not FormLoaded Then Exit Sub
        If Not Inst(3).valid Then
            Exit Sub
        End If

        work_Ano = 3
        next_Ano = 3
        do_next_Ano = False
        Menu_Branch(40)

        Show_ActFile(work_Ano)

        Do While do_next_Ano

            do_next_Ano = False
            work_Ano = next_Ano
            If Not Inst(work_Ano).valid Then
                Exit Do
            End If
            Menu_Branch(40)

            Show_ActFile(work_Ano)

        Loop

    End Sub

    '###############################################################################
    '#                                                                             #
    '#                            S8_MAIN.cmdD                                     #
    '#                                                                             #
    '###############################################################################

    Private Sub cmdD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_D.Click
        ' Same flow as cmdA_Click, for slot 4.
        If Not FormLoaded Then Exit Sub
        If Not Inst(4).valid Then
            Exit Sub
        End If

        work_Ano = 4
        next_Ano = 4
        do_next_Ano = False
        Menu_Branch(40)

        Show_ActFile(work_Ano)

        Do While do_next_Ano

            do_next_Ano = False
            work_Ano = next_Ano
            If Not Inst(work_Ano).valid Then
                Exit Do
            End If
            Menu_Branch(40)

            Show_ActFile(work_Ano)

        Loop

    End Sub

    '###############################################################################
    '#                                                                             #
    '#                            S8_MAIN.cmdZ                                     #
    '#                                                                             #
    '###############################################################################

    Private Sub cmdZ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_Z.Click
        ' Same flow as cmdA_Click, for slot 0, the slot that cmdOpen fills and that the viewer
        ' uses.
        If Not FormLoaded Then Exit Sub
        If Not Inst(0).valid Then
            Exit Sub
        End If

        work_Ano = 0
        next_Ano = 0
        do_next_Ano = False
        Menu_Branch(40)

        Show_ActFile(work_Ano)

        Do While do_next_Ano

            do_next_Ano = False
            work_Ano = next_Ano
            If Not Inst(work_Ano).valid Then
                Exit Do
            End If
            Menu_Branch(40)

            Show_ActFile(work_Ano)

        Loop

    End Sub

    '###############################################################################
    '#                                                                             #
    '#                            S8_MAIN.Timer                                    #
    '#                                                                             #
    '###############################################################################

    Private Sub Timer_Main_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Timer_Main.Tick
        ' Errors are skipped, so the last line always switches the timer back on.
        On Error Resume Next
        ' The timer is off while a tick runs, so a long tick, such as one that opens a form
        ' through Menu_Branch, never overlaps the next one.
        Timer_Main.Enabled = False

        Dim Ano As Integer
        Dim item As Integer
        Dim N As Integer

        Dim prg_step As Integer
        Dim prg_setp As Single

        Dim actStat As Byte
        Dim newStat As Byte
        Dim newIncr As Single

        Dim elapsed As Long

        Dim FunNo As Integer
        Dim statFun As Integer

        ' First tick after Load: draws every slot, clears the per-slot statistics for channels
        ' 0–31 and sets FormLoaded; if none of slots 1–4 has a file, Menu_Branch(150) runs, the
        ' same code as the installation menu.
        If Not FormLoaded Then
            If Not viewer Then
                Dim found As Boolean = False

                For Ano = 0 To 4

                    If Ano > 0 Then
                        If ActFile(Ano) <> "" Then
                            found = True
                        End If
                    End If

                    Show_ActFile(Ano)
                    For N = 0 To 31
                        tCRec(Ano).cnt_mean(N) = 0
                        tCRec(Ano).valid_max(N) = False
                        tCRec(Ano).valid_mean(N) = False
                        tCRec(Ano).valid_dYdt(N) = False
                    Next

                Next Ano

                FormLoaded = True

                If Not found Then
                    Menu_Branch(150)

                End If
            Else
                FormLoaded = True
            End If

        ElseIf psw = 0 Then ' main form displayed

            ' check time scan
            If CAN.timeScan < Now.Ticks And Not viewer Then

                ' With the main form in front, the CAN buffer is read and evaluated at most every
                ' 0.5 s, and comm is copied afterwards for the Show_ methods.
                CAN_ReadBuffer()

                CAN.timeScan = RealTime(0.5) ' wait for next scan !!!

                ' build an evaluable array !!!
                Scan_Machine() ' required for register, alarm, remote ...
                ' comm gates the controller and reference labels, which only show values when it
                ' is 0 or 1.
                comm = CAN.comm

            End If

        Else ' secondary forms displayed

            ' With a secondary form open, the buffer is read on every tick unless a flash, the
            ' viewer or a busy report blocks it.
            If (Not CAN.flash) And (Not viewer) And (Not rep_busy) Then CAN_ReadBuffer() ' reading only wanted

            If toggle_trigger Then 'blink every 'scantime'

                ' Each tick flips toggle_trigger, so the Trigger of the form named by psw
                ' alternates gray and yellow; a psw value with no case blinks nothing.
                toggle_trigger = False

                Select Case psw
                    Case 10
                        S8_COM.Trigger.BackColor = System.Drawing.Color.Gray

                    Case 60
                        S8_VARS.Trigger.BackColor = System.Drawing.Color.Gray

                    Case 40
                        S8_WORK.Trigger.BackColor = System.Drawing.Color.Gray

                    Case 212
                        C_SIP.Trigger.BackColor = System.Drawing.Color.Gray

                    Case 200
                        S8_CAN.Trigger.BackColor = System.Drawing.Color.Gray

                    Case 110
                        S8_PID.Trigger.BackColor = System.Drawing.Color.Gray

                    Case 160
                        S8_ADJ.Trigger.BackColor = System.Drawing.Color.Gray

                End Select

            Else

                toggle_trigger = True ' default trigger = ON

                Select Case psw
                    Case 10
                        S8_COM.Trigger.BackColor = System.Drawing.Color.Yellow

                    Case 60
                        S8_VARS.Trigger.BackColor = System.Drawing.Color.Yellow

                    Case 40
                        S8_WORK.Trigger.BackColor = System.Drawing.Color.Yellow

                    Case 212
                        C_SIP.Trigger.BackColor = System.Drawing.Color.Yellow

                    Case 200
                        S8_CAN.Trigger.BackColor = System.Drawing.Color.Yellow

                    Case 110
                        S8_PID.Trigger.BackColor = System.Drawing.Color.Yellow

                    Case 160
                        S8_ADJ.Trigger.BackColor = System.Drawing.Color.Yellow

                End Select
            End If

        End If

        ' Device work runs on every tick with no flash or report in progress, outside viewer mode,
        ' whichever form is in front.
        If (Not CAN.flash) And (Not viewer) And (Not rep_busy) Then

            ' profile edit
            If update_time < Now.Ticks Then
                ' Profiles are checked at most every 0.5 s.
                update_time = RealTime(0.5)

                ' Use marks for items 0–3 are cleared and rebuilt from each valid slot's
                ' controller item; items that stay unmarked are switched off further down.
                For Ano = 0 To 3 : Cx_used(Ano) = False : Next

                ' check profiles !!!

                For Ano = 1 To 4

                    If Inst(Ano).valid Then

                        ' Only controller items of type 1 take part in profile handling.
                        item = Hmach(Ano).myCtrl

                        If Hitem(Ano, item).itype = 1 Then
                            Cx_used(item) = True

                            ' With switch_off set and recording ended, a program in mode 1 or 2 is
                            ' set to mode 3, and a device status above 1 is reset to 0 on the
                            ' device and in the local copy.
                            If Hmach(Ano).switch_off And Hmach(Ano).RecMode = 3 Then
                                If Hmach(Ano).ProgMode = 2 Or Hmach(Ano).ProgMode = 1 Then

                                    Hmach(Ano).ProgMode = 3

                                End If

                                FunNo = Hitem(Ano, item).fun_cstat
                                actStat = GetFunInt(Ano, 16, FunNo)
                                If actStat > 1 Then
                                    ' SetFun and the cached Cx_stat change only after SendFunTask
                                    ' reports success; the local value is still above 1 after a
                                    ' failed send, so the next pass tries again.
                                    If SendFunTask(16, FunNo, CUShort(0)) Then
                                        SetFun(Ano, 16, FunNo, CUShort(0))
                                        Cx_stat(item) = 0
                                    End If
                                End If

                            ElseIf Hmach(Ano).ProgMode = 2 Then

                                ' Run time in whole seconds with idle time removed: Now.Ticks
                                ' counts 100 ns units, so 10,000,000 ticks make one second, e.g.
                                ' 350,000,000 ticks since the start with 50,000,000 idle gives 30
                                ' s.
                                elapsed = (Now.Ticks - Hmach(Ano).prog_start - Hmach(Ano).prog_idle) \ 10000000 '---> s

                                prg_step = Hmach(Ano).act_step

                                ' Each step's elapsed value is compared with the total run time
                                ' since the start; at most one step is advanced per pass, so
                                ' overdue steps are caught up at one per 0.5 s.
                                If Hprog(Ano, prg_step).elapsed <= elapsed Then

                                    Hmach(Ano).act_step += 1

                                    ' Past the last step, the program stays on max_step and
                                    ' switches to mode 3.
                                    If Hmach(Ano).act_step > Hmach(Ano).max_step Then
                                        Hmach(Ano).act_step = Hmach(Ano).max_step
                                        Hmach(Ano).ProgMode = 3
                                    End If
                                    S8_ActFile_Update(Ano, False, False, False, True, False, False, False, False, False)

                                End If

                                prg_step = Hmach(Ano).act_step

                                ' A negative status is clamped to 0 before CByte, which would
                                ' otherwise overflow.
                                If Hprog(Ano, prg_step).status < 0 Then Hprog(Ano, prg_step).status = 0
                                newStat = CByte(Hprog(Ano, prg_step).status)
                                If newStat <> Cx_stat(item) Then

                                    FunNo = Hitem(Ano, item).fun_cstat

                                    ' A cached status of 1 is kept: only the local value is forced
                                    ' back to 1 and nothing is sent. Otherwise the new status is
                                    ' sent and cached once the send is accepted.
                                    If Cx_stat(item) = 1 Then
                                        SetFun(Ano, 16, FunNo, CShort(1))
                                    ElseIf SendFunTask(16, FunNo, newStat) Then
                                        SetFun(Ano, 16, FunNo, newStat)
                                        Cx_stat(item) = newStat
                                    End If

                                End If

                                ' The increment is divided by 60 before sending, e.g. 90 becomes
                                ' 1.5, and the comparison with Cx_Incr uses this scaled value.
                                newIncr = Hprog(Ano, prg_step).increment / 60
                                If newIncr <> Cx_Incr(item) Then

                                    FunNo = Hitem(Ano, item).fun_Incr

                                    If SendFunTask(16, FunNo, newIncr) Then
                                        SetFun(Ano, 16, FunNo, newIncr)
                                        Cx_Incr(item) = newIncr
                                    End If

                                End If

                                ' The setpoint is sent unchanged, again only when it differs from
                                ' the cached Cx_Wiso and with the cache updated after a successful
                                ' send.
                                prg_setp = Hprog(Ano, prg_step).setpoint
                                If prg_setp <> Cx_Wiso(item) Then

                                    FunNo = Hitem(Ano, item).fun_Wiso

                                    If SendFunTask(16, FunNo, prg_setp) Then
                                        SetFun(Ano, 16, FunNo, prg_setp)
                                        Cx_Wiso(item) = prg_setp
                                    End If

                                End If
                            Else
                                ' Program not running: if the device copy differs from a cached
                                ' status of 1, the local function value is set back to 1.
                                FunNo = Hitem(Ano, item).fun_cstat
                                actStat = GetFunInt(Ano, 16, FunNo)
                                If Cx_stat(item) <> actStat Then
                                    If Cx_stat(item) = 1 Then
                                        SetFun(Ano, 16, FunNo, CShort(1))
                                    End If

                                End If

                                ' When the status is above 1 and BitisH(64, …) holds for the
                                ' item's status function, 0 is sent, and on success the local
                                ' status is set to 1.
                                FunNo = Hitem(Ano, item).fun_cstat
                                actStat = GetFunInt(Ano, 16, FunNo)
                                If actStat > 1 Then ' start / stop / = global switch
                                    statFun = Hitem(Ano, item).fun_stat
                                    If BitisH(64, GetFunInt(Ano, 16, statFun)) Then
                                        If SendFunTask(16, FunNo, CUShort(0)) Then
                                            SetFun(Ano, 16, FunNo, CShort(1))
                                        End If

                                    End If

                                End If

                            End If

                        End If

                    End If

                Next Ano

                'Profile-switch if unused
                For item = 0 To 3

                    ' An item that no valid slot uses is switched off at function 5006 + item,
                    ' e.g. item 2 at 5008; its cache is cleared only after the send succeeds.
                    If Not Cx_used(item) Then
                        If Cx_stat(item) <> 0 Then

                            FunNo = 5006 + item
                            If SendFunTask(16, FunNo, CUShort(0)) Then
                                Cx_stat(item) = 0
                            End If

                        End If
                    End If

                Next item

                ' Each profile pass redraws one of slots 1–4.
                Refresh_Main()

            End If

            ' check heartbeat every min
            If NextHeartbeat < Now.Ticks Then

                ' The heartbeat deadline moves 60 s ahead only after a successful send, so a
                ' failed send is retried on the next tick.
                If SendCommand(16, 3, 820, 600) Then 'S8/heartbeat
                    NextHeartbeat = RealTime(60)
                End If

            End If

            ' interface state
            If commState = 0 Then 'DEBUG - reading !!!
                ' commState 0 shows the simulated label in the settings-panel colour.
                lbInterface.Text = "Torrirel ( simulated )"
                lbInterface.BackColor = cSettPanel

            Else ' CAN

                ' interface state
                If ComTime < Now.Ticks Then
                    ' Once the ComTime deadline has passed, the label shows the interface
                    ' description and ID if CanMod(16) exists, and the error colour if it does
                    ' not.
                    If CanMod(16).modul_exists Then
                        lbInterface.Text = "Torrirel ( " & CAN.description & " " & CAN.uniqueID & " )"
                        lbInterface.BackColor = Color.Transparent
                    Else
                        lbInterface.Text = "Torrirel ( no connection )"
                        lbInterface.BackColor = Color_Err
                    End If
                Else ' persistent display 5 s
                    ' Before the ComTime deadline the label is blank and transparent.
                    lbInterface.Text = ""
                    lbInterface.BackColor = Color.Transparent
                End If
            End If

        ElseIf viewer Then

            ' profile edit
            If update_time < Now.Ticks Then
                ' Viewer: no device traffic; the label and slot 0 are refreshed every 0.5 s.
                update_time = RealTime(0.5)

                lbInterface.Text = "Torrirel - viewer"
                lbInterface.BackColor = cSettPanel

                Refresh_Main()
            End If

        End If

        Timer_Main.Enabled = True ' state machine
    End Sub

    '###############################################################################
    '#                                                                             #
    '#                            S8_MAIN.MnuAdjust                                #
    '#                                                                             #
    '###############################################################################

    Private Sub Adjust_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MnuAdjust.Click
        If Not FormLoaded Then Exit Sub
        ' Calibration opens only once StatCnt has reached 100; before that, ShowMainParamCnt is
        ' raised and the user is asked to wait.
        If StatCnt < 100 Then
            ShowMainParamCnt = True
            MsgBox("Please wait until all parameters loaded.", MsgBoxStyle.Information, "Calibration")

        Else
            Menu_Branch(160)

        End If
    End Sub

    '###############################################################################
    '#                                                                             #
    '#                            S8_MAIN.MnuProgram                               #
    '#                                                                             #
    '###############################################################################

    Private Sub Program_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        If Not FormLoaded Then Exit Sub

        Menu_Branch(140)

    End Sub

    '###############################################################################
    '#                                                                             #
    '#                            S8_MAIN.cmdOpen                                  #
    '#                                                                             #
    '###############################################################################

    ''' <summary>
    ''' Converts an S6 file into slot 0. Every dot in the name becomes an underscore, e.g. "a.b"
    ''' gives "a_b.SIP" in the same folder.
    ''' </summary>
    Private Sub Open_S6(ByVal oldFile As String)
        ActFile(0) = Get_Path(oldFile) & Get_FileName(oldFile).Replace(".", "_") & ".SIP"
        ' Slot validity comes straight from S6_Read, so a failed conversion hides slot 0 in
        ' Show_ActFile while ActFile(0) keeps the derived name.
        Inst(0).valid = S6_FILE.S6_Read(oldFile)
        If Inst(0).valid Then
            S8_ActFile_Write(0, ActFile(0), True) ' Save conversion without extension change SIP --> SI8
        End If
    End Sub

    Private Sub cmdOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOpen.Click
        If Not FormLoaded Then Exit Sub
        ' Error handling starts after the FormLoaded check, so the button is always re-enabled at
        ' the end.
        On Error Resume Next
        cmdOpen.Enabled = False

        Dim oldFile As String
        Dim oldName As String
        Dim oldPath As String

        oldFile = ActFile(0)
        oldName = ""
        oldPath = ""

        ' Name and folder are filled in only when the current slot 0 file still exists; otherwise
        ' both stay empty.
        If System.IO.File.Exists(oldFile) Then
            oldName = Get_FileName(ActFile(0))
            oldPath = Get_Path(oldFile)
        End If

        sOpen.Title = "Open Torrirel-file"
        sOpen.FileName = oldName
        sOpen.PathFile = oldFile

        ' The default path is always ActPath. The user path is UsrPath unless the old file lies in
        ' neither folder, in which case it is that file's own folder, and the user-path option is
        ' preselected in the last two cases.
        If oldPath = ActPath Then ' old file in ActualPath
            sOpen.DefaultPath = ActPath
            sOpen.UserPath = UsrPath
            sOpen.optUserPath = False

        ElseIf oldPath = UsrPath Then ' old file in UserPath
            sOpen.DefaultPath = ActPath
            sOpen.UserPath = UsrPath
            sOpen.optUserPath = True

        Else ' old file neither in ActPath nor in UsrPath
            sOpen.DefaultPath = ActPath
            sOpen.UserPath = oldPath
            sOpen.optUserPath = True

        End If

        Menu_Branch(70)

        ' A user path changed in the dialog is written to the user file at once.
        If sOpen.newUserPath Then
            If UsrPath <> sOpen.UserPath Then
                UsrPath = sOpen.UserPath
                User_modified = True
                USER_Write_File()
            End If
        End If

        If sOpen.ok Then

            oldFile = sOpen.FileName
            ' work_Ano is set to 0, so later branches act on slot 0.
            work_Ano = 0

            ' check 1 converts an S6 file, and check 2 reads a standard file, taking validity from
            ' FileErr(0); any other value leaves Inst(0).valid as it was.
            If sOpen.check = 1 Then ' special
                Open_S6(oldFile)

            ElseIf sOpen.check = 2 Then ' standard
                ActFile(0) = oldFile
                S8_ActFile_Read(0, oldFile)
                Inst(0).valid = (FileErr(0) = 0)

            End If

            ' A valid file is shown and opened at once with code 40, as the Z button does;
            ' otherwise the slot's file name is cleared.
            If Inst(0).valid Then
                User_modified = True
                Show_ActFile(0)
                Menu_Branch(40)

            Else
                ActFile(0) = ""
                User_modified = True

            End If

        Else ' canceled, file deletion
            ' Cancelled: if the current file has disappeared from disk, slot 0 is marked invalid
            ' and hidden.
            If Not System.IO.File.Exists(ActFile(0)) Then
                Inst(0).valid = False
                Show_ActFile(0)
                User_modified = True
            End If

        End If

        cmdOpen.Enabled = True

    End Sub

    '###############################################################################
    '#                                                                             #
    '#                            S8_MAIN.cmdCopy                                  #
    '#                                                                             #
    '###############################################################################

    Private Sub cmdCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCopy.Click

        ' Unlike cmdOpen, a user path changed in the dialog is only flagged here; it reaches the
        ' user file when the form closes.
        cmdCopy.Enabled = False

        sCopy.Title = "Copy Torrirel-file(s)"
        sCopy.Filter = "*.*"

        sCopy.DefaultPath = ActPath
        sCopy.UserPath = UsrPath
        sCopy.newUserPath = False

        Menu_Branch(190)

        If sCopy.newUserPath Then
            If UsrPath <> sCopy.UserPath Then
                UsrPath = sCopy.UserPath
                User_modified = True
            End If
        End If

        cmdCopy.Enabled = True

    End Sub

    '###############################################################################
    '#                                                                             #
    '#                            S8_MAIN.MnuInstallation                          #
    '#                                                                             #
    '###############################################################################

    Private Sub MnuInstallation_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MnuInstallation.Click
        If Not FormLoaded Then Exit Sub
        Menu_Branch(150)

        ' The title rule from Load is applied again after the branch, so a SipName set there shows
        ' at once.
        If SipName = "" Then
            Me.Text = " Torrirel"
        Else
            Me.Text = " " & SipName
        End If

    End Sub


    '###############################################################################
    '#                                                                             #
    '#                            S8_MAIN.MnuConvert                               #
    '#                                                                             #
    '###############################################################################

    Private Sub MnuConvert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuConvert.Click
        If Not FormLoaded Then Exit Sub
        Menu_Branch(1090)

    End Sub

    '###############################################################################
    '#                                                                             #
    '#                            S8_MAIN.MnuInfo                                  #
    '#                                                                             #
    '###############################################################################

    Private Sub MnuInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuInfo.Click
        If Not FormLoaded Then Exit Sub
        Menu_Branch(1080)

    End Sub

    '###############################################################################
    '#                                                                             #
    '#                            S8_MAIN.MnuHelp_M_E                              #
    '#                                                                             #
    '###############################################################################

    Private Sub MnuHelp_Manual_E_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuHelp_Manual_E.Click

        ' Index 0 here and 1 for the D entry.
        HelpManual(0)

    End Sub

    '###############################################################################
    '#                                                                             #
    '#                            S8_MAIN.MnuHelp_M_D                              #
    '#                                                                             #
    '###############################################################################

    Private Sub MnuHelp_Manual_D_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuHelp_Manual_D.Click

        HelpManual(1)

    End Sub

    '###############################################################################
    '#                                                                             #
    '#                            S8_MAIN.MnuHelp_S_E                              #
    '#                                                                             #
    '###############################################################################

    Private Sub MnuHelp_Service_E_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuHelp_Service_E.Click

        ' Load hides this entry when its PDF is missing from myPath.
        HelpService(0)

    End Sub

    '###############################################################################
    '#                                                                             #
    '#                            S8_MAIN.MnuHelp_S_D                              #
    '#                                                                             #
    '###############################################################################

    Private Sub MnuHelp_Service_D_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuHelp_Service_D.Click

        HelpService(1)

    End Sub

    '###############################################################################
    '#                                                                             #
    '#                            S8_MAIN.MnuUpdate                                #
    '#                                                                             #
    '###############################################################################

    Private Sub MnuUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuUpdate.Click

        ' If the update dialog set do_update, the form is repainted and closed; FormClosing then
        ' skips the exit question and starts the updater.
        Menu_Branch(1020)

        If do_update Then
            Me.Refresh() '---> Me.paint()
            Me.Close() ' --> S8_MAIN.Form_unload

        End If

    End Sub

    '###############################################################################
    '#                                                                             #
    '#                            S8_MAIN.MnuCan                                   #
    '#                                                                             #
    '###############################################################################

    Private Sub MnuCAN_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MnuCAN.Click

        ' This entry is visible only with advSettings, a non-zero commState and outside viewer
        ' mode.
        Menu_Branch(200)

    End Sub

    '###############################################################################
    '#                                                                             #
    '#                            S8_MAIN.Refresh_Main                             #
    '#                                                                             #
    '###############################################################################

    Private Sub Refresh_Main()

        ' Outside viewer mode each call redraws one slot, e.g. successive calls draw 1, 2, 3, 4, 1
        ' …; slot 0 is not redrawn here.
        If Not viewer Then

            refresh_cnt += 1
            Show_ActFile(refresh_cnt)

            If refresh_cnt >= 4 Then
                refresh_cnt = 0
            End If
        Else
            ' Viewer: on every call, panels A–D are hidden and the Z row is placed 4 pixels below
            ' pnlSpace before slot 0 is drawn.
            pnl_A.Visible = False
            pnl_B.Visible = False
            pnl_C.Visible = False
            pnl_D.Visible = False

            pnl_Z.Top = pnlSpace.Top + pnlSpace.Height + 4
            Show_ActFile(0)
        End If

    End Sub

    '###############################################################################
    '#                                                                             #
    '#                            S8_MAIN.Show_ActFile                             #
    '#                                                                             #
    '###############################################################################

    Public Sub Show_ActFile(ByVal fi As Integer)
        ' Errors are skipped, so an index outside the arrays leaves the controls unchanged; values
        ' of fi other than 0–4 match no case.
        On Error Resume Next
        Dim validFile As Boolean = Inst(fi).valid

        Select Case fi

            ' Slot 0 has no panel, so each of its controls is switched on its own, and it shows no
            ' controller, reference or recorder status.
            Case 0
                cmd_Z.Visible = validFile
                lb_des_Z.Visible = validFile
                lb_prod_Z.Visible = validFile
                filename_Z.Visible = validFile
                lbRec_Z.Visible = validFile

                ' An invalid slot is only hidden; its label texts keep their last values.
                If validFile Then

                    Show_Product(fi, lb_prod_Z)
                    Show_Apparatus(fi, lb_des_Z)
                    Show_Filename(fi, filename_Z)

                    lbRec_Z.Text = Get_Recorded(0, False)

                End If


            ' Slots 1–4 each toggle one panel and fill the same six fields from that slot's data.
            Case 1
                pnl_A.Visible = validFile
                If validFile Then

                    Show_Product(fi, lb_prod_A)
                    Show_Apparatus(fi, lb_des_A)
                    Show_Controller(fi, Cstat_A, lbCtrl_A)
                    Show_Reference(fi, lbRef_A)
                    Show_Filename(fi, filename_A)
                    Show_Recorder(fi, lbRec_A, Rstat_A)

                End If


            Case 2
                pnl_B.Visible = validFile
                If validFile Then

                    Show_Product(fi, lb_prod_B)
                    Show_Apparatus(fi, lb_des_B)
                    Show_Controller(fi, Cstat_B, lbCtrl_B)
                    Show_Reference(fi, lbRef_B)
                    Show_Filename(fi, filename_B)
                    Show_Recorder(fi, lbRec_B, Rstat_B)

                End If


            Case 3
                pnl_C.Visible = validFile
                If validFile Then

                    Show_Product(fi, lb_prod_C)
                    Show_Apparatus(fi, lb_des_C)
                    Show_Controller(fi, Cstat_C, lbCtrl_C)
                    Show_Reference(fi, lbRef_C)
                    Show_Filename(fi, filename_C)
                    Show_Recorder(fi, lbRec_C, Rstat_C)

                End If


            Case 4
                pnl_D.Visible = validFile
                If validFile Then

                    Show_Product(fi, lb_prod_D)
                    Show_Apparatus(fi, lb_des_D)
                    Show_Controller(fi, Cstat_D, lbCtrl_D)
                    Show_Reference(fi, lbRef_D)
                    Show_Filename(fi, filename_D)
                    Show_Recorder(fi, lbRec_D, Rstat_D)

                End If

        End Select
    End Sub

    Private Sub Show_Product(ByVal fi As Integer, ByRef lb As Label)
        On Error Resume Next
        ' Two leading spaces pad the product text.
        lb.Text = "  " & Hinfo(fi).Product
    End Sub

    Private Sub Show_Apparatus(ByVal fi As Integer, ByRef lbl As Label)
        On Error Resume Next
        lbl.Text = "  " & Hinfo(fi).Appar
    End Sub

    Private Sub Show_Filename(ByVal fi As Integer, ByRef lb As Label)
        On Error Resume Next
        ' Only the file name without folder or extension is shown; an empty ActFile entry gives an
        ' empty name.
        lb.Text = "  " & System.IO.Path.GetFileNameWithoutExtension(ActFile(fi))
    End Sub

    Private Sub Show_Controller(ByVal fi As Integer, ByRef lbStat As Label, ByRef lbCtrl As Label)
        On Error Resume Next
        ' All three function numbers come from the slot's controller item; 0 means the item has no
        ' such function, and the matching label stays blank.
        Dim FunNo As Integer = Hitem(fi, Hmach(fi).myCtrl).fun_cstat

        Dim statFun As Integer = Hitem(fi, Hmach(fi).myCtrl).fun_stat
        Dim YFun As Integer = Hitem(fi, Hmach(fi).myCtrl).fun_Y

        Dim actStat As Integer
        Dim actY, newY As Single

        With lbStat
            If (FunNo <> 0) And ((comm = 1) Or comm = 0) Then

                ' The status text comes from the cached Cx_stat for the controller item, not from
                ' a device read: 0 off, 1 limit in the error colour, 2 iso, 3 dyn, anything else
                ' blank.
                Select Case Cx_stat(Hmach(fi).myCtrl)
                    Case 0
                        .Text = "off"
                        .BackColor = cToolPanel
                    Case 2
                        .Text = "iso"
                        .BackColor = Color_OK
                    Case 3
                        .Text = "dyn"
                        .BackColor = Color_OK
                    Case 1
                        .Text = "limit"
                        .BackColor = Color_Err
                    Case Else
                        .Text = ""
                        .BackColor = cToolPanel
                End Select

            Else
                .Text = ""
                .BackColor = cToolPanel
            End If

        End With

        With lbCtrl ' Show YCtrlLbl

            If (YFun <> 0) And ((comm = 1) Or comm = 0) Then
                actStat = GetFunInt(fi, 16, statFun)
                actY = GetFun(fi, 16, YFun)
                newY = Yctrl(fi)

                ' Hysteresis with rounding to one decimal, e.g. cached 12.3 with a reading of
                ' 12.36 (difference 0.06) keeps 12.3, while 12.38 (difference 0.08) gives
                ' CInt(123.8) = 124 and so 12.4.
                If Math.Abs(actY - newY) > 0.075 Then
                    newY = CInt(10 * actY) / 10.0F
                    Yctrl(fi) = newY
                End If
                .Text = Format(newY, "###0.0")

                ' The background turns to the error colour whenever the status function reads
                ' non-zero.
                If actStat = 0 Then
                    .BackColor = cToolPanel
                Else
                    .BackColor = Color_Err
                End If

            Else
                .Text = ""
                .BackColor = cToolPanel

            End If

        End With

    End Sub

    Private Sub Show_Reference(ByVal fi As Integer, ByRef lbRef As Label)
        On Error Resume Next
        Dim statFun As Integer
        Dim YFun As Integer = Hitem(fi, Hmach(fi).myRef).fun_Y

        Dim actStat As Integer
        Dim actY, newY As Single

        statFun = Hitem(fi, Hmach(fi).myRef).fun_stat
        With lbRef ' Show YRefLbl
            ' Same display as the controller value but for the reference item, and it also needs a
            ' non-zero status function.
            If (YFun <> 0) And (statFun <> 0) And ((comm = 1) Or comm = 0) Then

                actStat = GetFunInt(fi, 16, statFun)
                actY = GetFun(fi, 16, YFun)
                newY = Yref(fi)

                If Math.Abs(actY - newY) > 0.075 Then
                    newY = CInt(10 * actY) / 10.0F
                    Yref(fi) = newY
                End If
                .Text = Format(newY, "###0.0")

                If actStat = 0 Then
                    .BackColor = cToolPanel
                Else
                    .BackColor = Color_Err
                End If
            Else
                .Text = ""
                .BackColor = cToolPanel

            End If
        End With
    End Sub

    Private Sub Show_Recorder(ByVal fi As Integer, ByRef lbRec As Label, ByRef lbStat As Label)
        On Error Resume Next
        lbRec.Text = Get_Recorded(fi, False) 'if <rec=yes>

        With lbStat
            ' RecMode 0–3 map to new, stop, run and end; any other value leaves the text empty on
            ' the error colour.
            Select Case Hmach(fi).RecMode
                Case 0
                    .Text = "new"
                    .BackColor = cToolPanel
                Case 1
                    .Text = "stop"
                    .BackColor = LMixYellow
                Case 2
                    .Text = "run"
                    .BackColor = Color_OK
                Case 3
                    .Text = "end"
                    .BackColor = LMixYellow
                Case Else
                    .Text = ""
                    .BackColor = Color_Err
            End Select
        End With

    End Sub

End Class
