' Start form of the program. On load it resets shared record arrays, builds the grid cell styles
' and reads the user settings. It then parses the command line: an argument containing "#" picks a
' numbered user file, and any other argument opens a file in viewer mode. A 20 ms timer then steps
' through a small state machine in tcnt: it creates a PC id, checks the Peak interface, shows the
' start panel, and then either starts at once (viewer) or counts down an automatic start.
' Start_TORRIREL opens CAN or a simulation and hands over to S8_MAIN, or shows FailText and
' closes. auto_usrLogin holds a copy of usrLogin, so exit and closing can tell that the login
' changed.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.IO
Friend Class S8_LOAD
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Offset of the mouse inside pnlMe when the button went down; MouseMove subtracts it from the
    ''' cursor so that point stays under the cursor while dragging.
    ''' </summary>
    Private CurrentPosition As System.Drawing.Point = New System.Drawing.Point
    ''' <summary>
    ''' Button held since MouseDown on pnlMe; None means no drag is in progress.
    ''' </summary>
    Private MouseButton As System.Windows.Forms.MouseButtons = System.Windows.Forms.MouseButtons.None
    ''' <summary>
    ''' Set True only in timer state 3; until then key presses and Start_TORRIREL do nothing.
    ''' </summary>
    Private loaded As Boolean = False
    ''' <summary>
    ''' Auto-start countdown in ticks of the 20 ms timer, so 3000 ticks is nominally 60 seconds; it
    ''' is reset to 3000 after the settings dialog or while auto_login is off.
    ''' </summary>
    Private StartCnt As Integer = 3000
    ''' <summary>
    ''' Step of the TimerLoad state machine; steps 0 to 3 each run once and step 4 repeats on every
    ''' tick.
    ''' </summary>
    Private tcnt As Integer = 0
    Private total_rows As Integer
    Private total_height As Integer
    ''' <summary>
    ''' Copy of usrLogin taken in state 3 and before the settings dialog; a difference at exit or
    ''' closing marks the user data modified.
    ''' </summary>
    Private auto_usrLogin As Integer

#Region "Upgrade Support "
    Private Shared m_vb6FormDefInstance As S8_LOAD
    Private Shared m_InitializingDefInstance As Boolean
    Public Shared Property DefInstance() As S8_LOAD
        Get
            ' The instance is created lazily, and created again once the previous one is disposed.
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New S8_LOAD()
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal Value As S8_LOAD)
            m_vb6FormDefInstance = Value
        End Set
    End Property
#End Region

    Private Sub S8_LOAD_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' With On Error Resume Next, a failing statement is skipped and the next one runs, so
        ' later steps can see partly initialised state.
        On Error Resume Next

        ' The timer stays off until initialisation finishes and is switched on again at the end of
        ' Load.
        TimerLoad.Enabled = False
        ' Current directory set to the program folder, and myPath is derived from it.
        Environment.CurrentDirectory = Application.StartupPath
        myPath = CreatePath(Environment.CurrentDirectory)

        Call Setup_Styles()

        Call HS6.Initialize()

        Dim i, j As Integer

        ' Resets 5 tCRec entries and, for each one, CRec(i, 0) through CRec(i, 7200), which is 5 ×
        ' 7201 records.
        For i = 0 To 4
            tCRec(i).Initialize()
            For j = 0 To 7200 : CRec(i, j).Initialize() : Next
        Next

        ' tmpInst is reset with Inst's bounds, so it needs at least as many elements as Inst.
        For i = 0 To UBound(Inst) : Inst(i).Initialize() : tmpInst(i).Initialize() : Next

        MScreen = Screen.PrimaryScreen.WorkingArea
        ' A working area lower than 730 px shows a message and then End stops the whole program.
        If MScreen.Height < 730 Then All_MsgBox("Height of screen  <  " & 730, MsgBoxStyle.Exclamation, "") : End

        movable = True

        row_height = minButton.Height
        ' For example, a 1080 px height gives 0.005 × 1080 = 5.4, which CInt turns into 5.
        MaxTop = CInt(0.005 * MScreen.Height)

        ' Default user data (index 0) is read first; a "#" argument can then overlay it with a
        ' numbered file.
        Call USER_Read(0)

        viewer = False : viewer_file = ""
        Dim sta As String : sta = ""
        ' Arguments are joined with single spaces, so a path split at spaces is rebuilt, but runs
        ' of spaces collapse to one.
        For Each s As String In My.Application.CommandLineArgs
            sta = sta & s & " "
        Next
        sta = sta.Trim
        If sta <> "" Then
            ' For example, "#12" is uppercased and stripped to "12", giving User_12.dat; a value
            ' outside 1..255 shows a message and ends the program.
            If sta.ToUpper.Contains("#") Then
                sta = sta.ToUpper.Replace("#", "")
                i = GetInteger(sta)
                If i > 0 And i <= 255 Then
                    User_Filename = "User_" & i & ".dat"
                    Call USER_Read(i)
                Else
                    All_MsgBox("This is not a valid CAN-ID:  " & i.ToString, MsgBoxStyle.Information, "")
                    End
                End If
            Else
                ' Any other argument is taken as a file path; Check_TORRIREL_file must return a
                ' positive value, otherwise the program ends.
                If Check_TORRIREL_file(sta) > 0 Then
                    viewer_file = sta : viewer = True
                Else
                    All_MsgBox("This is not a Torrirel-file:" & vbNewLine & vbNewLine & sta, MsgBoxStyle.Information, "")
                    End
                End If
            End If
        End If

        ' If datStatus is not 100, the settings dialog is forced; if it is still not 100
        ' afterwards, the program ends.
        If datStatus <> 100 Then
            S8_SETT.ShowDialog()
            If datStatus <> 100 Then End
        End If

        Me.WindowState = Windows.Forms.FormWindowState.Normal
        Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle

        LbRelease.Text = Hex(9473)

        PnlStart.Visible = False
        Call Init_Panel_Color(PnlHead, cRalverioM, cRalverioD, 4)
        Call Init_Panel_Color(pnlMe, cRalverioD, cRalverioH, 4)

        PicRalverio.Visible = False : PicMELLALIO.Visible = False
        ' The pictures are hidden while Make_transparent works on them and shown again afterwards.
        Call Make_transparent(PicRalverio) : Call Make_transparent(PicMELLALIO)
        PicRalverio.Visible = True : PicMELLALIO.Visible = True

        TimerLoad.Interval = 20
        TimerLoad.Enabled = True

    End Sub

    Private Sub S_LOAD_FormClosing(ByVal eventSender As System.Object, _
            ByVal e As System.Windows.Forms.FormClosingEventArgs) _
            Handles Me.FormClosing

        ' Closing only flags a changed login; the user file is written only by cmdExit.
        If auto_usrLogin <> usrLogin Then User_modified = True
    End Sub

    Private Sub TimerLoad_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TimerLoad.Tick
        On Error Resume Next

        ' The timer is off during the tick so that a dialog opened here (settings in state 2)
        ' cannot cause re-entry; exits from state 4 leave it off.
        TimerLoad.Enabled = False

        Select Case tcnt
            Case 0 : tcnt = tcnt + 1
            Case 1 : myPCID = Create_PC_id() : tcnt = tcnt + 1
            ' In a single-line If, everything after Then belongs to it, so the Peak check and the
            ' settings dialog happen only with InterfaceNo 2 outside viewer mode; the increment on
            ' the next line always runs.
            Case 2 : If InterfaceNo = 2 And Not viewer Then pVersion = Check_Peak() : If Not Peak_valid Then Call cmdSettings_Click(cmdSettings, New System.EventArgs)
                tcnt = tcnt + 1
            Case 3 : auto_usrLogin = usrLogin : loaded = True
                If Not viewer Then
                    PnlStart.Visible = True : PnlStart.BringToFront()
                    ' Puts cmdExit at the right edge of pnlMe with a 6 px margin.
                    cmdExit.Left = pnlMe.Width - cmdExit.Width - 6 : cmdExit.Visible = True
                End If
                tcnt = tcnt + 1
            ' Viewer mode starts immediately. Otherwise, when auto_login is off, StartCnt is held
            ' at 3000, so switching it on in the settings starts a full countdown.
            Case 4 : If viewer Then Call Start_TORRIREL() : Exit Sub
                If loaded And auto_login Then
                    ' CInt rounds halves to even: 2975/50 = 59.5 shows 60, and 2925/50 = 58.5
                    ' shows 58.
                    StartCnt = StartCnt - 1 : LbCnt.Text = CInt(StartCnt / 50) : LbCnt.Visible = True
                    If StartCnt <= 0 Then Call Start_TORRIREL() : Exit Sub
                Else
                    StartCnt = 3000 : LbCnt.Visible = False
                End If
        End Select

        TimerLoad.Enabled = True

    End Sub

    Protected Overrides Sub OnKeyDown(ByVal kea As System.Windows.Forms.KeyEventArgs)
        ' MyBase.OnKeyDown(kea) fuehrt dazu, dass die Enter- und Escape-Taste auf
        ' eigene Faust reagieren, wenn in der Klasse Form ein Button vom Type "AcceptButton", 
        ' und eine Artikel vom Type "CancelButton" definiert sind

        If Not loaded Then Exit Sub

        ' Keys are handled directly here and are ignored until state 3 sets loaded.
        Select Case kea.KeyCode
            Case Keys.Escape : Me.Close()
            Case Keys.Enter
                ' Enter works only while cmdStart is visible; Start_TORRIREL hides it, so a second
                ' Enter does not start again.
                If cmdStart.Visible Then Call Start_TORRIREL()
        End Select

    End Sub

    Private Sub cmdSettings_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSettings.Click
        On Error Resume Next

        ' Login copied and timer paused before the dialog; afterwards the countdown restarts from
        ' 3000.
        auto_usrLogin = usrLogin : TimerLoad.Enabled = False
        S8_SETT.ShowDialog() : StartCnt = 3000 : TimerLoad.Enabled = True

    End Sub

    Private Sub cmdStart_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdStart.Click
        Call Start_TORRIREL()
    End Sub

    Private Sub Start_TORRIREL()
        On Error Resume Next

        ' Ignored before state 3, so a click or Enter during initialisation does nothing.
        If Not loaded Then Exit Sub

        TimerLoad.Enabled = False

        If Not viewer Then
            ' If the file directory is missing, a folder browser is offered; Cancel ends the start
            ' attempt here.
            If Not Directory.Exists(ActPath) Then
                All_MsgBox("Directory for TORRIREL-files not found:" & vbNewLine & vbNewLine & ActPath, MsgBoxStyle.Information, "")
                With FolderBrowserDialog
                    .Description = "Directory for TORRIREL-files"
                    .RootFolder = System.Environment.SpecialFolder.MyComputer
                    .SelectedPath = myPath & "SIPDAT\"
                    .ShowNewFolderButton = False

                    If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                        ' Adds a trailing backslash, e.g. "D:\Data" becomes "D:\Data\", and saves
                        ' the chosen path through USER_Write_File.
                        ActPath = Trim(.SelectedPath) : If ActPath.Substring(ActPath.Length - 1, 1) <> "\" Then ActPath = ActPath & "\"
                        Call USER_Write_File()
                    Else
                        Exit Sub
                    End If

                End With
            End If
        End If

        ' Hiding the buttons and refreshing repaints the form before the connection is opened.
        cmdSettings.Visible = False : cmdStart.Visible = False
        LbCnt.Text = "" : PnlStart.Visible = False : Me.Refresh()

        ' Rights are looked up by the trimmed, uppercased plant name.
        Dim plant As String = datPlant.Trim.ToUpper
        MELLALIO_rights = Get_CAG_rights(plant)
        RTC_rights = Get_RTC_rights(plant)

        ' Viewer mode sets FailNo to 0 here and so always reaches S8_MAIN; interface 2 opens CAN
        ' with Device_ID, and any other value uses the simulation with commState 0.
        If viewer Then
            commState = 1 : FailNo = 0
        Else
            If InterfaceNo = 2 Then
                commState = 1 : Call CommOpen_CAN(Device_ID)
            Else
                commState = 0 : InterfaceTxt = "simulated" : Call Init_Simulated_TORRIREL()
            End If
        End If

        ' On success the main form is shown before this one closes; otherwise CAN is closed for
        ' interface 2 and FailText is reported.
        If FailNo = 0 Then S8_MAIN.Show() : Me.Close() : Exit Sub

        If InterfaceNo = 2 Then Call CommClose_CAN()

        All_MsgBox(FailText & vbNewLine & vbNewLine & "Check connection and/or settings !", MsgBoxStyle.Information, "")
        Me.Close()

    End Sub

    Private Sub Setup_Styles()
        On Error Resume Next

        ' The fonts are copied from designer controls, so the grid styles match the form's fonts.
        myFont = New Drawing.Font(cmdStart.Font, Drawing.FontStyle.Regular)
        myFontCourier = New Drawing.Font(LbCourier.Font, Drawing.FontStyle.Regular)

        ' Every style sets its selection colours to its normal colours, so selected cells look the
        ' same as unselected ones.
        Style_empty = New DataGridViewCellStyle
        Style_empty.Alignment = DataGridViewContentAlignment.MiddleCenter
        Style_empty.BackColor = cMainPanel
        Style_empty.ForeColor = Color.Black
        Style_empty.SelectionBackColor = cMainPanel
        Style_empty.SelectionForeColor = Color.Black
        Style_empty.Font = myFont

        Style_white_right = New DataGridViewCellStyle
        Style_white_right.Alignment = DataGridViewContentAlignment.MiddleRight
        Style_white_right.BackColor = Color.White
        Style_white_right.ForeColor = Color.Black
        Style_white_right.SelectionBackColor = Color.White
        Style_white_right.SelectionForeColor = Color.Black
        Style_white_right.Font = myFontCourier

        Style_gray = New DataGridViewCellStyle
        Style_gray.Alignment = DataGridViewContentAlignment.MiddleCenter
        Style_gray.BackColor = LMixGray
        Style_gray.ForeColor = Color.Black
        Style_gray.SelectionBackColor = LMixGray
        Style_gray.SelectionForeColor = Color.Black
        Style_gray.Font = myFont

        ' The CAN styles set neither alignment nor font, which leaves both to the grid's defaults.
        Style_CanHeader = New DataGridViewCellStyle
        Style_CanHeader.BackColor = CanHeader
        Style_CanHeader.ForeColor = Color.Black
        Style_CanHeader.SelectionBackColor = CanHeader
        Style_CanHeader.SelectionForeColor = Color.Black

        Style_CanMback = New DataGridViewCellStyle
        Style_CanMback.BackColor = CanMback
        Style_CanMback.ForeColor = Color.Black
        Style_CanMback.SelectionBackColor = CanMback
        Style_CanMback.SelectionForeColor = Color.Black

        Style_CanMmod = New DataGridViewCellStyle
        Style_CanMmod.BackColor = CanMmod
        Style_CanMmod.ForeColor = Color.Black
        Style_CanMmod.SelectionBackColor = CanMmod
        Style_CanMmod.SelectionForeColor = Color.Black

        Style_CanMsel = New DataGridViewCellStyle
        Style_CanMsel.BackColor = CanMsel
        Style_CanMsel.ForeColor = Color.White
        Style_CanMsel.SelectionBackColor = CanMsel
        Style_CanMsel.SelectionForeColor = Color.White

        Style_CanPback = New DataGridViewCellStyle
        Style_CanPback.BackColor = CanPback
        Style_CanPback.ForeColor = Color.Black
        Style_CanPback.SelectionBackColor = CanPback
        Style_CanPback.SelectionForeColor = Color.Black

        Style_CanPmod = New DataGridViewCellStyle
        Style_CanPmod.BackColor = CanPmod
        Style_CanPmod.ForeColor = Color.Black
        Style_CanPmod.SelectionBackColor = CanPmod
        Style_CanPmod.SelectionForeColor = Color.Black

        Style_CanPsel = New DataGridViewCellStyle
        Style_CanPsel.BackColor = CanPsel
        Style_CanPsel.ForeColor = Color.White
        Style_CanPsel.SelectionBackColor = CanPsel
        Style_CanPsel.SelectionForeColor = Color.White

        Style_PropV = New DataGridViewCellStyle
        Style_PropV.Alignment = DataGridViewContentAlignment.MiddleCenter
        Style_PropV.BackColor = TestV
        Style_PropV.ForeColor = Color.Black
        Style_PropV.SelectionBackColor = TestV
        Style_PropV.SelectionForeColor = Color.Black
        Style_PropV.Font = myFont

        Style_TestL = New DataGridViewCellStyle
        Style_TestL.Alignment = DataGridViewContentAlignment.MiddleCenter
        Style_TestL.BackColor = TestL
        Style_TestL.ForeColor = Color.Black
        Style_TestL.SelectionBackColor = TestL
        Style_TestL.SelectionForeColor = Color.Black
        Style_TestL.Font = myFont

        Style_TestL_left = New DataGridViewCellStyle
        Style_TestL_left.Alignment = DataGridViewContentAlignment.MiddleLeft
        Style_TestL_left.BackColor = TestL
        Style_TestL_left.ForeColor = Color.Black
        Style_TestL_left.SelectionBackColor = TestL
        Style_TestL_left.SelectionForeColor = Color.Black
        Style_TestL_left.Font = myFont

        Style_TestV = New DataGridViewCellStyle
        Style_TestV.Alignment = DataGridViewContentAlignment.MiddleCenter
        Style_TestV.BackColor = TestV
        Style_TestV.ForeColor = Color.Black
        Style_TestV.SelectionBackColor = TestV
        Style_TestV.SelectionForeColor = Color.Black
        Style_TestV.Font = myFont

        Style_TestV_left = New DataGridViewCellStyle
        Style_TestV_left.Alignment = DataGridViewContentAlignment.MiddleLeft
        Style_TestV_left.BackColor = TestV
        Style_TestV_left.ForeColor = Color.Black
        Style_TestV_left.SelectionBackColor = TestV
        Style_TestV_left.SelectionForeColor = Color.Black
        Style_TestV_left.Font = myFont

        Style_TestW = New DataGridViewCellStyle
        Style_TestW.Alignment = DataGridViewContentAlignment.MiddleCenter
        Style_TestW.BackColor = TestW
        Style_TestW.ForeColor = Color.Black
        Style_TestW.SelectionBackColor = TestW
        Style_TestW.SelectionForeColor = Color.Black
        Style_TestW.Font = myFont

        Style_TestW_left = New DataGridViewCellStyle
        Style_TestW_left.Alignment = DataGridViewContentAlignment.MiddleLeft
        Style_TestW_left.BackColor = TestW
        Style_TestW_left.ForeColor = Color.Black
        Style_TestW_left.SelectionBackColor = TestW
        Style_TestW_left.SelectionForeColor = Color.Black
        Style_TestW_left.Font = myFont

    End Sub

    Private Sub cmdExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdExit.Click

        ' On exit the user file is written only if it was modified, and a changed login counts as
        ' modified.
        If auto_usrLogin <> usrLogin Then User_modified = True
        If User_modified Then USER_Write_File()

        Me.Close()
    End Sub

    Private Sub pnlMe_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlMe.MouseDown

        ' Dragging needs movable, which Load sets to True.
        If Not movable Then Exit Sub
        MouseButton = e.Button
        CurrentPosition.X = e.X
        CurrentPosition.Y = e.Y

    End Sub

    Private Sub pnlMe_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlMe.MouseMove

        If Not movable Then Exit Sub

        Select Case MouseButton
            Case Windows.Forms.MouseButtons.Left
                ' For example, grabbed at (10,5) with the cursor at (500,300) gives Left 490 and
                ' Top 295.
                Me.Top = Cursor.Position.Y - CurrentPosition.Y
                Me.Left = Cursor.Position.X - CurrentPosition.X
            Case Windows.Forms.MouseButtons.None
                Exit Sub
        End Select

    End Sub

    Private Sub pnlMe_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlMe.MouseUp
        If Not movable Then Exit Sub
        ' Releasing the button ends the drag; MouseMove then returns without moving.
        MouseButton = Windows.Forms.MouseButtons.None
    End Sub

    Private Sub cmdExit_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.MouseEnter
        ' Image 1 is shown while the pointer is over the button and image 0 when it leaves.
        cmdExit.ImageIndex = 1
    End Sub

    Private Sub cmdExit_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.MouseLeave
        cmdExit.ImageIndex = 0
    End Sub

End Class
