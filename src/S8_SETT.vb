''' <summary>
''' A settings dialog with two modes, chosen at load from the global datStatus. When datStatus is
''' not 100 it runs as a six-step wizard. The step codes 10, 20, 40, 50, 60 and 90 live in
''' datStatus, cmdNext and cmdBack change them, and the one-shot tmrDisplay shows the page for the
''' new code. When datStatus is 100 it runs as a tabbed dialog: tab buttons switch pages, and the
''' selected tab's BackColor tells Check_and_get which page to read back. Pages edit tmp* working
''' copies of the globals. Settings_modified compares the copies with the globals for pages that
''' were shown, and Assign_and_Save copies back only the changed groups and then writes the user
''' file.
''' </summary>
Public Class S8_SETT

    ''' <summary>
    ''' Offset of the mouse inside pnlMe at the moment of the press, used to keep that point under
    ''' the cursor while dragging the form.
    ''' </summary>
    Dim CurrentPosition As Point = New Point
    ''' <summary>
    ''' The button held since MouseDown on pnlMe; None means no drag is in progress.
    ''' </summary>
    Dim MouseButton As Windows.Forms.MouseButtons = MouseButtons.None
    ''' <summary>
    ''' Keeps the caller's psw so FormClosed can restore it, because Load sets psw to 80 for as long
    ''' as this form is open.
    ''' </summary>
    Dim prev_psw As Integer
    ''' <summary>
    ''' Stays False until the first timer tick, so the language radio handlers ignore the Checked
    ''' changes made while the first page is filled during Load.
    ''' </summary>
    Dim FormLoaded As Boolean = False
    ''' <summary>
    ''' FormClosing asks for confirmation only while this is True; OK, the last wizard step, a
    ''' successful driver install and a confirmed Escape set it to False first.
    ''' </summary>
    Dim exit_check As Boolean = True      'disable exit check when closing normally
    Dim cbo_row As Integer
    ''' <summary>
    ''' True when datStatus was anything but 100 at load, which selects wizard mode for the whole
    ''' life of the form.
    ''' </summary>
    Dim step_by_step As Boolean = False
    Dim CAN_cnt As Integer  'Anzahl CAN-Schnittstellen
    ''' <summary>
    ''' Slot i (1-based) holds the device ID of combo item i-1; slot 0 is never filled and at most
    ''' 20 devices are stored.
    ''' </summary>
    Dim cboDevice_ID(20) As Integer   'ID der Apparaturen in cboDevice

    ''' <summary>
    ''' Each flag is set once its page has been shown and is never cleared, so Settings_modified
    ''' reads back controls only for pages the user could have touched.
    ''' </summary>
    Dim Setup1_used As Boolean = False
    Dim Setup2_used As Boolean = False
    Dim Torrirel_used As Boolean = False
    Dim Driver_used As Boolean = False
    Dim CAN_used As Boolean = False
    Dim Program_used As Boolean = False
    ''' <summary>
    ''' Recomputed by Settings_modified for used pages only; Assign_and_Save copies a group to the
    ''' globals only when its flag is True.
    ''' </summary>
    Dim Setup1_modi As Boolean = False      'flag for modified language
    Dim Setup2_modi As Boolean = False      'flag for modified registration
    Dim Torrirel_modi As Boolean = False      'flag for modified interface
    Dim Driver_modi As Boolean = False      'flag for modified driver
    Dim CAN_modi As Boolean = False         'flag for modified device ID
    Dim Program_modi As Boolean = False     'flag for modified advanced settings

    ''' <summary>
    ''' Working copies filled from the globals by Assign_to_tmp; the pages read and write these, and
    ''' most globals change only when Assign_and_Save runs.
    ''' </summary>
    Dim tmpSite As String
    Dim tmpPlant As String
    Dim tmpName As String
    Dim tmpEmail As String
    Dim tmpHelp As Integer
    Dim tmpAutoLogin As Boolean
    Dim tmpAdvSettings As Boolean
    Dim tmpInterfaceNo As Integer
    Dim tmpDevice_ID As Integer
    Dim tmpPeak_valid As Boolean

    ''' <summary>
    ''' Page numbers passed to Refresh_Panels to choose which panel and which tab button are shown.
    ''' </summary>
    Const cPage_Setup1 As Integer = 1
    Const cPage_Setup2 As Integer = 2
    Const cPage_Torrirel As Integer = 3
    Const cPage_Driver As Integer = 4
    Const cPage_CAN As Integer = 5
    Const cPage_Program As Integer = 6


    ''' <summary>
    ''' Info texts in pairs, German (D) and English (E), six lines each; Show_Info reads indexes 0
    ''' to 5 into lbInfo1 to lbInfo6, so every array needs at least six entries.
    ''' </summary>
    Dim InfoD_1() As String = {"", "",
        "Das Torrirel-Programm ist immer in Englischer Sprache.",
       "Die Handbücher jedoch stehen auch auf Deutsch zur Verfügung.", "", ""}
    Dim InfoE_1() As String = {"", "",
        "Language:  The Torrirel-program always uses English language.",
       "However, both English and German is available for the manuals.", "", ""}
    Dim InfoD_2() As String = {"", "Registrierung:",
       "Die Angabe von Ihrer E-Mail Adresse ist immer erforderlich.", "", "", ""}
    Dim InfoE_2() As String = {"", "Registration:",
     "The specification of your e-mail address is always required.", "", "", ""}
    Dim InfoD_3() As String = {"", "Apparatur", "a) mit CAN-Schnittstelle .....  Torrirel 3",
       "b) ist nicht angeschlossen .....  Die Funktionalität vom Torrirel wird simuliert.", "", ""}
    Dim InfoE_3() As String = {"", "Apparatus", "a) with CAN-interface .....  Torrirel 3",
       "b) is not connected .....  The functionality of a Torrirel is simulated.", "", ""}
    Dim InfoD_4() As String = {"", "Installation des CAN-Treibers:", "Für die Installation benötigen Sie Administrator-Rechte.",
       "(für die spätere Benutzung sind keine besonderen Rechte notwendig)", "", ""}
    Dim InfoE_4() As String = {"", "Installation of the CAN-driver:", "Make sure that you are logged in with administrator privileges.",
       "(not required for normal use of the CAN-adapter later on)", "", ""}
    Dim InfoD_5() As String = {"Device-ID:   Sind mehrere Apparaturen am gleichen CAN-Bus, dann",
       "muss jedem Adapter eine individuelle Nummer zugeordnet werden.", "",
       "Zusätzlich zum CAN-Treiber wird die Software 'PCAN-View' installiert.",
       "PCAN-View ist ein CAN-Monitor zum Betrachten des CAN-Datenverkehrs.",
       "(Einstellungen:  Bitrate = 125kBit/s,  Filtereinstellung = Standard)"}

    Dim InfoE_5() As String = {"Device-ID:   If several devices are on the same CAN bus,",
       "each device must be assigned an individual number.", "",
       "In addition to the CAN driver, the software 'PCAN-View' is installed.",
       "'PCAN-View' is a monitor for viewing and recording CAN data traffic.",
   "(Settings:  Bitrate = 125kBit/s,  Filter = Standard)"}

    Dim InfoD_6() As String = {"", "", "Automatic login .....  automatischer Programmstart nach 60s.",
       "Advanced .....  erlaubt den Zugriff auf Service-Programme.", "", ""}
    Dim InfoE_6() As String = {"", "", "Automatic login .....  automatic start of the program after 60s.",
       "Advanced .....  allows access to service programs.", "", ""}

    Private Sub S8_SETT_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load


        ' Any failing step is skipped and loading continues with the next line.
        On Error Resume Next
        prev_psw = psw
        psw = 80
        FormLoaded = False
        ' A status of 0 is treated as a fresh start and begins the wizard at step 1 (code 10).
        If datStatus = 0 Then datStatus = 10

        Me.BackColor = cSettForm        'Background color of this form

        Init_Panel_Color(Me.pnlMe, cSettMe, cSettMeEnd, 4)

        Make_button_transparent(cmdHelp)
        cmdExit.Left = pnlMe.Width - cmdExit.Width - 6
        cmdExit.Visible = True
        lbStep.Visible = False
        pnlInfo.Visible = False
        cmdBack.Visible = False
        cmdNext.Visible = False

        Assign_to_tmp()

        ' Only status 100 gives the tabbed dialog; in wizard mode no page is shown here, and the
        ' first timer tick picks the page from datStatus.
        step_by_step = (datStatus <> 100)
        If Not step_by_step Then Show_Setup1()

        ' IntPtr.Size is 4 in a 32-bit process and 8 in a 64-bit one; the radio chosen here
        ' decides which installer arguments PeakDriver passes.
        If IntPtr.Size * 8 = 32 Then
            OS32.Checked = True
        Else
            OS64.Checked = True
        End If

        Show_Tooltip()

        ' The first tick sets the buttons for the current mode and sets FormLoaded.
        tmrDisplay.Enabled() = True


    End Sub

    Private Sub Show_Tooltip()
        ' HelpLang 1 selects German texts; any other value gives English.
        If HelpLang = 1 Then
            ToolTip1.SetToolTip(cmdBack, " zurück ")
            ToolTip1.SetToolTip(cmdNext, " nächster Schritt ")
            ToolTip1.SetToolTip(cmdOK, " Einstellungen sichern ")
            ToolTip1.SetToolTip(cboDevice, " CAN-Schnittstelle auswählen ")
            ToolTip1.SetToolTip(cmdID, " Nummer der CAN-Schnittstelle ändern ")
            ToolTip1.SetToolTip(cmdPeakCancel, " Abbruch ")
            ToolTip1.SetToolTip(cmdPeakInstall, " Den Treiber jetzt installieren ")
        Else
            ToolTip1.SetToolTip(cmdBack, " go back ")
            ToolTip1.SetToolTip(cmdNext, " next step ")
            ToolTip1.SetToolTip(cmdOK, " save settings and exit ")
            ToolTip1.SetToolTip(cboDevice, " select a CAN-device ")
            ToolTip1.SetToolTip(cmdID, " change number of CAN-device ")
            ToolTip1.SetToolTip(cmdPeakCancel, " cancel ")
            ToolTip1.SetToolTip(cmdPeakInstall, " install the driver now ")
        End If
    End Sub


    Private Sub S8_SETT_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Covers closes that bypass OK, such as Alt+F4 or cmdExit. Tabbed mode asks only if
        ' something changed. Wizard mode always asks, and on "Yes" writes the user file from the
        ' globals as they stand, without copying the tmp values.
        If exit_check Then
            'enable exit check only, when exiting is NOT SUCCESSFULLY, e.g. when via 'Alt+F4'
            'exiting via 'ESC' is also successfull
            If Not step_by_step Then
                'STANDARD SETUP
                If Settings_modified() Then
                    If MsgBox("Settings changed !" + vbCr + "Quit anyway ?",
                                    MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.No Then
                        e.Cancel = True
                    End If
                End If
            Else
                'STEP-BY-STEP SETUP
                If MsgBox("Setup not finished !" + vbCr + "Quit anyway ?",
                        MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.No Then
                    e.Cancel = True
                Else
                    USER_Write_File()
                End If
            End If
        End If
    End Sub


    ''' <summary>
    ''' Resets the state so a later reopening starts clean: the timer is stopped, the confirmation
    ''' is re-armed and the caller's psw comes back.
    ''' </summary>
    Private Sub S8_SETT_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        tmrDisplay.Enabled() = False
        FormLoaded = False
        exit_check = True
        psw = prev_psw
    End Sub


    ''' <summary>
    ''' On Escape with changes, a "No" keeps the form open. A "Yes" disables the FormClosing prompt
    ''' and, in the wizard, writes the user file. Without changes exit_check stays True, so
    ''' FormClosing still asks in wizard mode.
    ''' </summary>
    Protected Overrides Sub OnKeyDown(ByVal kea As KeyEventArgs)  'Hotkeys
        Select Case kea.KeyCode
            Case Keys.Escape
                If Settings_modified() Then
                    If MsgBox("Settings changed !" + vbCr + "Quit anyway ?",
                                   MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.No Then
                        Exit Sub
                    End If
                    exit_check = False
                    If step_by_step Then USER_Write_File()
                End If
                Me.Close()
        End Select
    End Sub


    Private Sub cmdHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdHelp.Click
        HelpManual(HelpLang)
    End Sub

    ''' <summary>
    ''' cmdOK is visible only in tabbed mode. A failed registration check on the registration tab
    ''' keeps the form open; otherwise the open tab is read back and datStatus is set to 100 before
    ''' saving.
    ''' </summary>
    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        If Not step_by_step Then
            If cmdSetup2.BackColor = TabIsSel AndAlso Not get_Setup2() Then Exit Sub
            Check_and_get()
            datStatus = 100
        End If
        ' Called for its side effects only: it refreshes the tmp values and the *_modi flags that
        ' Assign_and_Save relies on.
        Settings_modified()
        Assign_and_Save()
        exit_check = False
        Me.Close()
    End Sub

    ''' <summary>
    ''' Text fields are trimmed, so Settings_modified compares trimmed values on both sides.
    ''' </summary>
    Private Sub Assign_to_tmp()
        On Error Resume Next
        tmpHelp = HelpLang
        tmpPlant = datPlant.Trim
        tmpSite = datSite.Trim
        tmpName = datName.Trim
        tmpEmail = datEmail.Trim
        tmpInterfaceNo = InterfaceNo
        tmpPeak_valid = Peak_valid
        tmpDevice_ID = Device_ID
        tmpAutoLogin = auto_login
        tmpAdvSettings = advSettings
    End Sub

    ''' <summary>
    ''' Returns True if any group differs from its global. For example, with the Torrirel page used,
    ''' InterfaceNo 2 and the simulated radio checked, tmpInterfaceNo becomes 0, so Torrirel_modi
    ''' and the result are both True.
    ''' </summary>
    Private Function Settings_modified() As Boolean
        On Error Resume Next
        Settings_modified = False

        If Setup1_used Then
            Setup1_modi = False
            ' The German radio maps to 1 and anything else to 0, the same coding as HelpLang.
            If opt_German.Checked Then tmpHelp = 1 Else tmpHelp = 0
            If HelpLang <> tmpHelp Then Setup1_modi = True
        End If
        If Setup1_modi Then Settings_modified = True

        If Setup2_used Then
            Setup2_modi = False
            tmpPlant = txtPlant.Text.Trim
            tmpSite = txtSite.Text.Trim
            tmpName = txtName.Text.Trim
            tmpEmail = txtEmail.Text.Trim

            ' String comparison is exact after trimming, so a change in letter case counts as a
            ' modification.
            If datPlant <> tmpPlant Then Setup2_modi = True
            If datSite <> tmpSite Then Setup2_modi = True
            If datName <> tmpName Then Setup2_modi = True
            If datEmail <> tmpEmail Then Setup2_modi = True
        End If
        If Setup2_modi Then Settings_modified = True

        If Torrirel_used Then
            Torrirel_modi = False
            ' InterfaceNo 2 means TORRIREL 3 over CAN; 0 means the simulated apparatus.
            If opt_Torrirel3.Checked Then
                tmpInterfaceNo = 2
            Else
                tmpInterfaceNo = 0
            End If
            If tmpInterfaceNo <> InterfaceNo Then Torrirel_modi = True
        End If
        If Torrirel_modi Then Settings_modified = True

        If Driver_used Then
            Driver_modi = False
            ' tmpPeak_valid changes only in get_CAN, where a selected CAN device sets it True.
            If tmpPeak_valid <> Peak_valid Then Driver_modi = True
        End If
        If Driver_modi Then Settings_modified = True

        If CAN_used Then
            CAN_modi = False
            ' The device ID counts as changed only when TORRIREL 3 (interface 2) is selected, so a
            ' simulated setup never marks CAN_modi.
            If tmpInterfaceNo = 2 Then
                If tmpDevice_ID <> Device_ID Then CAN_modi = True
            End If
        End If
        If CAN_modi Then Settings_modified = True

        If Program_used Then
            Program_modi = False
            tmpAutoLogin = chk_autologin.Checked
            tmpAdvSettings = chk_advsetting.Checked
            If tmpAutoLogin <> auto_login Then Program_modi = True
            If tmpAdvSettings <> advSettings Then Program_modi = True
        End If
        If Program_modi Then Settings_modified = True

    End Function

    ''' <summary>
    ''' Copies each flagged group from tmp into the globals, then always writes the user file, even
    ''' when nothing changed.
    ''' </summary>
    Private Sub Assign_and_Save()
        On Error Resume Next
        If Setup1_modi Then
            HelpLang = tmpHelp
        End If
        If Setup2_modi Then
            datPlant = tmpPlant
            datSite = tmpSite
            datName = tmpName
            datEmail = tmpEmail
        End If
        If Torrirel_modi Then
            InterfaceNo = tmpInterfaceNo
        End If
        If Driver_modi Then
            ' The Or keeps an already valid driver valid: True Or False stays True, so this line
            ' can set Peak_valid but never clear it.
            Peak_valid = tmpPeak_valid Or Peak_valid
        End If
        If CAN_modi Then
            Device_ID = tmpDevice_ID
        End If
        If Program_modi Then
            auto_login = tmpAutoLogin
            advSettings = tmpAdvSettings
        End If
        USER_Write_File()
    End Sub


    ''' <summary>
    ''' Marks the language page as used and selects the radio that matches tmpHelp.
    ''' </summary>
    Private Sub Show_Setup1()
        On Error Resume Next
        Setup1_used = True
        opt_German.Checked = (tmpHelp = 1)
        Show_Info(InfoD_1, InfoE_1)
        Refresh_Panels(cPage_Setup1)
    End Sub


    ''' <summary>
    ''' Loads the registration fields from the tmp copies, so values entered earlier and not yet
    ''' saved reappear.
    ''' </summary>
    Private Sub Show_Setup2()
        On Error Resume Next
        Setup2_used = True
        txtPlant.Text = tmpPlant
        txtSite.Text = tmpSite
        txtName.Text = tmpName
        txtEmail.Text = tmpEmail
        Show_Info(InfoD_2, InfoE_2)
        Refresh_Panels(cPage_Setup2)
    End Sub


    ''' <summary>
    ''' Writes HelpLang directly rather than a tmp value and always reports success.
    ''' </summary>
    Private Function get_Setup1() As Boolean
        If opt_German.Checked Then HelpLang = 1 Else HelpLang = 0
        Return True
    End Function


    ''' <summary>
    ''' Stores the trimmed fields in tmp even when validation fails. Only the first problem is
    ''' reported, in field order. The e-mail test only looks for an "@": "a@b" passes and "ab"
    ''' fails.
    ''' </summary>
    Private Function get_Setup2() As Boolean
        Dim msg_tx As String = ""
        On Error Resume Next
        tmpPlant = txtPlant.Text.Trim
        tmpSite = txtSite.Text.Trim
        tmpName = txtName.Text.Trim
        tmpEmail = txtEmail.Text.Trim

        If tmpPlant = "" Then
            msg_tx = "Please enter name of your Plant"
        ElseIf tmpSite = "" Then
            msg_tx = "Please enter name of your Site"
        ElseIf tmpName = "" Then
            msg_tx = "Please enter your Name"
        ElseIf (tmpEmail.Contains("@") = False) Then
            msg_tx = "Please enter a valid e-mail address"
        End If

        If msg_tx = "" Then
            get_Setup2 = True
        Else
            MsgBox(msg_tx, MsgBoxStyle.Information)
            get_Setup2 = False
        End If

    End Function

    ''' <summary>
    ''' The radios are set only for interface 0 or 2; any other value leaves them as they were.
    ''' </summary>
    Private Sub Show_Torrirel()
        Torrirel_used = True
        On Error Resume Next
        If tmpInterfaceNo = 0 Then
            opt_Simulated.Checked = True
        ElseIf tmpInterfaceNo = 2 Then
            opt_Torrirel3.Checked = True
        End If
        Show_Info(InfoD_3, InfoE_3)
        Refresh_Panels(cPage_Torrirel)
    End Sub


    Private Function get_Torrirel(ByVal goBack As Boolean) As Boolean
        On Error Resume Next
        ' The full path runs unless goBack is True outside step-by-step mode. In the wizard it also
        ' sets the next step: with TORRIREL 3 datStatus 50 without a valid driver, or 60 with one.
        ' The tabbed dialog keeps datStatus at 100.
        If Not (goBack And Not step_by_step) Then
            If opt_Torrirel3.Checked Then
                tmpInterfaceNo = 2
                ' Check_Peak is called only while the driver is not yet marked valid; the
                ' Peak_valid test after it decides the next wizard step.
                If Not S8_USER.Peak_valid Then
                    I_PEAK.pVersion = I_PEAK.Check_Peak()
                End If
                If Not S8_USER.Peak_valid Then
                    If step_by_step Then S8_USER.datStatus = 50
                Else
                    If step_by_step Then S8_USER.datStatus = 60
                    ' get_CAN reads the current combo selection; if nothing is selected it leaves
                    ' tmpDevice_ID unchanged.
                    get_CAN()
                End If
            Else
                tmpInterfaceNo = 0
                If step_by_step Then S8_USER.datStatus = 90
            End If
        Else
            If opt_Torrirel3.Checked Then tmpInterfaceNo = 2 Else tmpInterfaceNo = 0
        End If
        Return True
    End Function


    ''' <summary>
    ''' The page has three states: driver not needed (simulated), driver found with its version
    ''' shown, or the install panel with cmdPeakInstall enabled.
    ''' </summary>
    Private Sub Show_Driver()
        Driver_used = True
        On Error Resume Next
        If tmpInterfaceNo = 0 Then
            pnlDriver0.Visible = False
            pnlPeak.Visible = True
            lbPeak.Text = "Peak-Driver is not required!"
        Else
            ' The driver is checked again every time the page opens, so a driver installed in the
            ' meantime is reported as installed.
            I_PEAK.pVersion = I_PEAK.Check_Peak()
            If S8_USER.Peak_valid Then
                pnlDriver0.Visible = False
                pnlPeak.Visible = True
                pnlPeak.BringToFront()
                lbPeak.Text = "Peak-Driver  ' " + I_PEAK.pVersion + " '  installed !"
            Else
                pnlPeak.Visible = False
                pnlDriver0.Visible = True
                pnlDriver0.BringToFront()
                cmdPeakInstall.Enabled = True
            End If
        End If
        Show_Info(InfoD_4, InfoE_4)
        Refresh_Panels(cPage_Driver)
    End Sub

    ''' <summary>
    ''' For interface 2 this lists the CAN adapters found by Peak_Search, preselects the one
    ''' matching tmpDevice_ID and otherwise the first; for any other interface it only shows a "not
    ''' required" label.
    ''' </summary>
    Private Sub Show_CAN()
        CAN_used = True
        On Error Resume Next
        pnlCAN0.Visible = False
        pnlCAN.Visible = True
        pnlCAN.BringToFront()
        If tmpInterfaceNo = 2 Then
            pnlCAN0.Visible = False
            lbWait0.Visible = True
            ' Refresh paints the wait label at once, because the device search that follows holds
            ' the UI thread.
            lbWait0.Refresh()

            cboDevice.Items.Clear()

            CAN_cnt = 0
            CAN_cnt = Peak_Search(CAN_cnt)
            ' Caps the count at 20 so the loop below stays inside cboDevice_ID.
            If CAN_cnt > UBound(cboDevice_ID) Then CAN_cnt = UBound(cboDevice_ID)
            Dim devID As Integer
            If CAN_cnt > 0 Then
                ' Indexes run from 1 to match I_CAN.CAN_search and cboDevice_ID; combo items are
                ' added in the same order, so item i-1 belongs to device i.
                For i As Integer = 1 To CAN_cnt
                    devID = I_CAN.CAN_search(i).uniqueID
                    cboDevice_ID(i) = devID
                    cboDevice.Items.Add("  Device  " & devID)
                Next i
            End If

            Dim found As Boolean = False
            If CAN_cnt > 0 Then
                For i As Integer = 1 To CAN_cnt
                    If cboDevice_ID(i) = tmpDevice_ID Then
                        ' Combo indexes are 0-based: a match at i = 2 (say ID 7) selects item 1.
                        cboDevice.SelectedIndex = i - 1
                        found = True
                    End If
                Next i
                If Not found Then cboDevice.SelectedIndex = 0
                ' Owner-draw mode hands item sizing and painting to cboDevice_MeasureItem and
                ' cboDevice_DrawItem.
                cboDevice.DrawMode = DrawMode.OwnerDrawVariable
                lbCAN.Visible = False
                cboDevice.Visible = True
                cmdID.Visible = True
            Else
                cboDevice.Visible = False
                cmdID.Visible = False
                lbCAN.Visible = True
            End If
            lbWait0.Visible = False
            pnlCAN0.Visible = True
        Else
            lbWait0.Visible = False
            lbCAN.Text = "Interface is not required !"
            cboDevice.Visible = False
            cmdID.Visible = False
            lbCAN.Visible = True
            pnlCAN0.Visible = True
        End If
        Show_Info(InfoD_5, InfoE_5)
        Refresh_Panels(cPage_CAN)
    End Sub

    ''' <summary>
    ''' Returns False only for interface 2 with nothing selected. SelectedIndex -1 gives idx 0, so
    ''' tmpDevice_ID and tmpPeak_valid stay as they were.
    ''' </summary>
    Private Function get_CAN() As Boolean
        Dim res As Boolean = False
        If tmpInterfaceNo = 2 Then
            Dim idx As Integer = cboDevice.SelectedIndex + 1
            If idx > 0 Then
                tmpDevice_ID = cboDevice_ID(idx)
                ' This is the value that Settings_modified compares with Peak_valid and that
                ' Assign_and_Save ORs into it.
                tmpPeak_valid = True
                res = True
            End If
        Else
            res = True
        End If
        Return res
    End Function

    Private Sub Show_Program()
        Program_used = True
        Show_Settings()
        Show_Info(InfoD_6, InfoE_6)
        Refresh_Panels(cPage_Program)
    End Sub

    Private Sub Show_Settings()
        chk_autologin.Checked = tmpAutoLogin
        chk_advsetting.Checked = tmpAdvSettings
    End Sub


    ''' <summary>
    ''' Reloads HelpLang, auto-login and advanced settings from the current globals into tmp and the
    ''' checkboxes, which discards unsaved edits on the program page, and sets the global
    ''' User_modified.
    ''' </summary>
    Private Sub cmdDefaultSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDefaultSettings.Click
        If MsgBox("reset all settings to default values?", MsgBoxStyle.OkCancel + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2) = MsgBoxResult.Ok Then
            tmpHelp = HelpLang
            tmpAutoLogin = auto_login
            tmpAdvSettings = advSettings
            Show_Settings()
            User_modified = True
        End If
    End Sub

    ''' <summary>
    ''' Copies the two checkboxes into tmp; never fails.
    ''' </summary>
    Private Function get_Program() As Boolean
        tmpAutoLogin = chk_autologin.Checked
        tmpAdvSettings = chk_advsetting.Checked
        Return True
    End Function

    Private Sub cmdExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdExit.Click
        Me.Close()
    End Sub


    ''' <summary>
    ''' Stores the press point in pnlMe coordinates; dragging works only while the global movable is
    ''' True.
    ''' </summary>
    Private Sub pnlMe_MouseDown(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles pnlMe.MouseDown
        If Not movable Then Exit Sub
        MouseButton = eventArgs.Button
        CurrentPosition.X = eventArgs.X
        CurrentPosition.Y = eventArgs.Y
    End Sub

    Private Sub pnlMe_MouseMove(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles pnlMe.MouseMove
        If Not movable Then Exit Sub
        Select Case MouseButton
            Case Windows.Forms.MouseButtons.Left
                ' Places the form so the press point stays under the cursor: pressed at (10,5)
                ' with the cursor at screen (300,200) gives Left 290 and Top 195.
                Me.Top = MousePosition.Y - CurrentPosition.Y
                Me.Left = MousePosition.X - CurrentPosition.X
            Case Windows.Forms.MouseButtons.None
                Exit Sub
        End Select
    End Sub

    Private Sub pnlMe_MouseUp(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles pnlMe.MouseUp
        If Not movable Then Exit Sub
        MouseButton = MouseButtons.None
    End Sub

    Private Sub cmdExit_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdExit.MouseEnter
        ' Image 1 is the hover image and image 0 the normal one.
        cmdExit.ImageIndex = 1
    End Sub
    Private Sub cmdExit_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdExit.MouseLeave
        cmdExit.ImageIndex = 0
    End Sub

    ''' <summary>
    ''' Every item gets a fixed height of 30 pixels and the full combo width.
    ''' </summary>
    Private Sub cboDevice_MeasureItem(ByVal sender As Object, ByVal e As System.Windows.Forms.MeasureItemEventArgs) Handles cboDevice.MeasureItem
        On Error Resume Next
        e.ItemHeight = 30
        e.ItemWidth = cboDevice.Width
    End Sub

    Private Sub cboDevice_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles cboDevice.DrawItem
        On Error Resume Next
        ' Starts at x = 1 and is one pixel wider than the item, so the filled box overlaps the
        ' right edge slightly.
        Dim myRect As Rectangle = New Rectangle(1, e.Bounds.Top, e.Bounds.Width + 1, e.Bounds.Height)
        ' Hover (HotLight) is painted the same way as the selected item.
        Dim IsSelected As Boolean = ((e.State And DrawItemState.HotLight) <> 0) Or ((e.State And DrawItemState.Selected) <> 0)

        e.DrawBackground()
        e.DrawFocusRectangle()

        If IsSelected Then
            e.Graphics.DrawRectangle(PenSelFill, myRect)
            e.Graphics.FillRectangle(BrushSelFill, myRect)
            ' The border is drawn one pixel outside the filled area, around it.
            myRect.Inflate(1, 1)
            e.Graphics.DrawRectangle(PenSelBorder, myRect)
        Else
            e.Graphics.DrawRectangle(PenUnSelFill, myRect)
            e.Graphics.FillRectangle(BrushUnSelFill, myRect)
            myRect.Inflate(1, 1)
            e.Graphics.DrawRectangle(PenUnSelBorder, myRect)
        End If

        ' Text is centred vertically: with a 30-pixel item and a 14-pixel font the offset is (30 -
        ' 2 - 14) / 2 = 7.
        e.Graphics.DrawString(cboDevice.Items(e.Index).ToString, myFont,
                                   Brushes.Black, e.Bounds.X + 2, e.Bounds.Y + (e.Bounds.Height - 2 - myFont.Height) / 2)


    End Sub
    ''' <summary>
    ''' Maps each wizard step to the one before it. 20 goes to 10 and 40 to 20, while 50, 60 and 90
    ''' all go back to step 3 (code 40), skipping the driver and CAN pages. The current page is read
    ''' first, the user file is written, and the timer redraws the page.
    ''' </summary>
    Private Sub cmdBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBack.Click
        Select Case datStatus
            Case 20
                ' The registration check must pass before moving back, so invalid entries keep the
                ' user on step 2.
                If get_Setup2() Then datStatus = 10
            Case 40
                If get_Torrirel(True) Then
                    datStatus = 20
                End If
            Case 50
                datStatus = 40
            Case 60
                If get_CAN() Then datStatus = 40
            Case 90
                If get_Program() Then datStatus = 40
        End Select
        USER_Write_File()
        tmrDisplay.Enabled() = True
    End Sub

    ''' <summary>
    ''' Advances one wizard step after reading the current page. ck stays False when a check fails,
    ''' so the timer is not started and the page stays as it is.
    ''' </summary>
    Private Sub cmdNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNext.Click
        On Error Resume Next
        Dim ck As Boolean = False
        Select Case datStatus
            Case 10
                ' In a single-line If, both statements after Then run only when the condition
                ' holds.
                If get_Setup1() Then datStatus = 20 : ck = True
            Case 20
                If get_Setup2() Then datStatus = 40 : ck = True
            Case 40
                If get_Torrirel(False) Then
                    ' This overrides the 50, 60 or 90 set inside get_Torrirel, so step 4 (driver)
                    ' always follows a TORRIREL 3 choice, even when the driver is already valid.
                    If tmpInterfaceNo = 2 Then datStatus = 50 Else datStatus = 90
                    ck = True
                End If
            ' With TORRIREL 3, step 4 cannot be passed until the driver is valid.
            Case 50
                If Not S8_USER.Peak_valid And (tmpInterfaceNo = 2) Then
                    MsgBox("The driver must be installed!", MsgBoxStyle.Exclamation)
                Else
                    datStatus = 60 : ck = True
                End If
            Case 60
                If get_CAN() Then datStatus = 90 : ck = True
            ' The last step saves everything, sets status 100 so the next opening shows the tabbed
            ' dialog, and closes without the exit prompt.
            Case 90
                If get_Program() Then
                    datStatus = 100
                    Settings_modified()
                    Assign_and_Save()
                    exit_check = False
                    Me.Close()
                    Exit Sub
                End If
        End Select
        tmrDisplay.Enabled() = ck
    End Sub

    ''' <summary>
    ''' The button is disabled first so the installer cannot be started twice; on "No" it stays
    ''' disabled until the driver page is shown again.
    ''' </summary>
    Private Sub cmdPeakInstall_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPeakInstall.Click
        cmdPeakInstall.Enabled = False
        If MsgBox("Install the driver now ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.Yes Then
            ' After a successful install the settings are saved and End stops the whole
            ' application, matching the message that asks for a restart.
            If PeakDriver() Then
                S8_USER.datStatus = 40
                Settings_modified()
                Assign_and_Save()
                USER_Write_File()
                End
            Else
                ' On failure the wizard returns to step 3, where another interface can be chosen.
                S8_USER.datStatus = 40
                tmrDisplay.Enabled() = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Switches the working choice to the simulated apparatus and returns to step 3, where
    ''' Show_Torrirel checks the matching radio.
    ''' </summary>
    Private Sub cmdPeakCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPeakCancel.Click
        tmpInterfaceNo = 0
        S8_USER.datStatus = 40
        tmrDisplay.Enabled() = True
    End Sub

    ''' <summary>
    ''' Returns True only if PeakDriver.exe next to the program exists, finishes within 60 000 ms
    ''' (60 s) and a valid driver is found afterwards. It runs the installer without a UI, with
    ''' feature lists chosen by the 32/64-bit radio. Any exception is shown and gives False.
    ''' </summary>
    Private Function PeakDriver() As Boolean
        Dim fn As String = myPath & "PeakDriver.exe"
        PeakDriver = False
        If System.IO.File.Exists(fn) Then
            Try
                Dim arg As String
                If OS64.Checked Then
                    arg = "/exenoui /qn+ ADDLOCAL=CPL_64,F_PNP_64BITS,F_PCANBASIC"
                Else
                    arg = "/exenoui /qn+ ADDLOCAL=CPL_32,F_PNP_32BITS,F_PCANBASIC"
                End If
                Using procS = Process.Start(fn, arg)
                    If Not procS.WaitForExit(60000) Then
                        MsgBox("Peak-Driver not installed ?" & vbCrLf & _
                               "Try again with another system setting.", MsgBoxStyle.Question)
                        ' Leaving inside Using still disposes the process object; a timeout
                        ' reports failure without stopping the installer.
                        Exit Function
                    End If
                End Using
                I_PEAK.pVersion = I_PEAK.Check_Peak()
                If S8_USER.Peak_valid Then
                    MsgBox("Peak-Driver  ' " + I_PEAK.pVersion + " '  installed !" & vbCrLf & _
                           "Restart PC, connect the CAN-adapter" & vbCrLf & _
                           "and start the Torrirel-program.", MsgBoxStyle.Information)
                    PeakDriver = True
                Else
                    MsgBox("Peak-Driver not installed ?" & vbCrLf & _
                       "Try again with another system setting.", MsgBoxStyle.Question)
                End If
            Catch ex As Exception
                MsgBox(fn & vbCrLf & vbCrLf & ex.Message & " ...  ", MsgBoxStyle.Exclamation)
            End Try

        Else
            MsgBox("File not found:  " + "PeakDriver.exe", MsgBoxStyle.Exclamation)
        End If
    End Function

    ''' <summary>
    ''' CheckedChanged also fires when the radio is unchecked, so only the newly checked radio acts.
    ''' In tabbed mode the driver and CAN tabs appear at once for TORRIREL 3.
    ''' </summary>
    Private Sub opt_Torrirel3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles opt_Torrirel3.CheckedChanged
        If Not opt_Torrirel3.Checked Then Exit Sub
        If Not step_by_step Then
            tmpInterfaceNo = 2
            cmdCAN.Visible = (tmpInterfaceNo = 2)
            cmdDriver.Visible = (tmpInterfaceNo = 2)
        End If
    End Sub

    ''' <summary>
    ''' The mirror of the TORRIREL 3 handler: in tabbed mode it hides the driver and CAN tabs as
    ''' soon as simulation is chosen.
    ''' </summary>
    Private Sub opt_Simulated_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles opt_Simulated.CheckedChanged
        If Not opt_Simulated.Checked Then Exit Sub
        If Not step_by_step Then
            tmpInterfaceNo = 0
            cmdCAN.Visible = (tmpInterfaceNo = 2)
            cmdDriver.Visible = (tmpInterfaceNo = 2)
        End If
    End Sub

    ''' <summary>
    ''' Fills the six info labels from the German or English array depending on HelpLang, then shows
    ''' the info panel and repaints it at once.
    ''' </summary>
    Private Sub Show_Info(ByRef InfoD() As String, ByRef InfoE() As String)
        If HelpLang = 1 Then
            lbInfo1.Text = InfoD(0)
            lbInfo2.Text = InfoD(1)
            lbInfo3.Text = InfoD(2)
            lbInfo4.Text = InfoD(3)
            lbInfo5.Text = InfoD(4)
            lbInfo6.Text = InfoD(5)
        Else
            lbInfo1.Text = InfoE(0)
            lbInfo2.Text = InfoE(1)
            lbInfo3.Text = InfoE(2)
            lbInfo4.Text = InfoE(3)
            lbInfo5.Text = InfoE(4)
            lbInfo6.Text = InfoE(5)
        End If
        pnlInfo.Visible = True
        pnlInfo.Refresh()
    End Sub

    ''' <summary>
    ''' After loading, choosing English applies at once: HelpLang is set and the tooltips and info
    ''' text are redrawn.
    ''' </summary>
    Private Sub opt_English_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles opt_English.CheckedChanged
        If FormLoaded And opt_English.Checked Then
            tmpHelp = 0
            HelpLang = 0
            Show_Tooltip()
            Show_Info(InfoD_1, InfoE_1)
        End If
    End Sub
    Private Sub opt_German_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles opt_German.CheckedChanged
        If FormLoaded And opt_German.Checked Then
            tmpHelp = 1
            HelpLang = 1
            Show_Tooltip()
            Show_Info(InfoD_1, InfoE_1)
        End If
    End Sub

    ''' <summary>
    ''' Lets the user renumber the selected CAN adapter within 1 to 255. isNew is cleared before
    ''' Menu_Branch(1040), and the code treats it becoming True as a confirmed entry. If
    ''' Peak_ChangeID succeeds, Device_ID is written at once, and after the delay the device list is
    ''' rebuilt.
    ''' </summary>
    Private Sub cmdID_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdID.Click
        Dim new_ID As Integer
        Dim idx As Integer = cboDevice.SelectedIndex + 1
        Dim dev_ID As Integer = I_CAN.CAN_search(idx).uniqueID
        sInput.header = "new Device-ID"
        sInput.range_min = 1
        sInput.range_max = 255
        sInput.value = dev_ID
        sInput.isNew = False
        Menu_Branch(1040)
        If sInput.isNew Then
            new_ID = CInt(sInput.value)
            If new_ID <> dev_ID Then
                If Peak_ChangeID(new_ID, idx) Then
                    Device_ID = new_ID
                    tmpDevice_ID = new_ID
                    Dim nw As Long = RealTime(2)
                    lbWait0.Visible = True
                    lbWait0.Refresh()
                    ' Keeps processing window messages until Now.Ticks passes the value from
                    ' RealTime(2), so the form stays responsive during the pause.
                    Do
                        System.Windows.Forms.Application.DoEvents()
                    Loop While nw > Now.Ticks
                    Show_CAN()
                Else
                    MsgBox("The ID has not been changed!", MsgBoxStyle.Information)
                End If
            End If
        End If
    End Sub


    ''' <summary>
    ''' Hides all six panels and shows the one for ix. In tabbed mode it highlights the matching
    ''' tab, whose BackColor Check_and_get later reads. In wizard mode only the current step's
    ''' button is shown, as a title.
    ''' </summary>
    Private Sub Refresh_Panels(ByVal ix As Short)
        On Error Resume Next

        pnlSetup1.Visible = False
        pnlSetup2.Visible = False
        pnlTorrirel.Visible = False
        pnlDriver.Visible = False
        pnlCAN.Visible = False
        pnlProgram.Visible = False
        Select Case ix
            Case 1
                pnlSetup1.Visible = True
                pnlSetup1.BringToFront()
            Case 2
                pnlSetup2.Visible = True
                pnlSetup2.BringToFront()
            Case 3
                pnlTorrirel.Visible = True
                pnlTorrirel.BringToFront()
            Case 4
                pnlDriver.Visible = True
                pnlDriver.BringToFront()
            Case 5
                pnlCAN.Visible = True
                pnlCAN.BringToFront()
            Case 6
                pnlProgram.Visible = True
                pnlProgram.BringToFront()
        End Select

        ' Values of ix outside 1 to 6 leave every panel hidden and no tab highlighted.
        If Not step_by_step Then
            cmdSetup1.BackColor = TabUnsel
            cmdSetup2.BackColor = TabUnsel
            cmdTorrirel.BackColor = TabUnsel
            cmdDriver.BackColor = TabUnsel
            cmdCAN.BackColor = TabUnsel
            cmdProgr.BackColor = TabUnsel
            Select Case ix
                Case 1
                    cmdSetup1.BackColor = TabIsSel
                Case 2
                    cmdSetup2.BackColor = TabIsSel
                Case 3
                    cmdTorrirel.BackColor = TabIsSel
                Case 4
                    cmdDriver.BackColor = TabIsSel
                Case 5
                    cmdCAN.BackColor = TabIsSel
                Case 6
                    cmdProgr.BackColor = TabIsSel
            End Select

            cmdSetup1.Visible = True
            cmdSetup2.Visible = True
            cmdTorrirel.Visible = True
            ' Driver and CAN tabs exist only for TORRIREL 3 (InterfaceNo 2).
            cmdDriver.Visible = (tmpInterfaceNo = 2)
            cmdCAN.Visible = (tmpInterfaceNo = 2)
            cmdProgr.Visible = True
        Else
            cmdSetup1.Visible = False
            cmdSetup2.Visible = False
            cmdTorrirel.Visible = False
            cmdDriver.Visible = False
            cmdCAN.Visible = False
            cmdProgr.Visible = False
            Select Case ix
                Case 1
                    cmdSetup1.BackColor = TabIsSel
                    cmdSetup1.Visible = True
                Case 2
                    cmdSetup2.BackColor = TabIsSel
                    cmdSetup2.Visible = True
                Case 3
                    cmdTorrirel.BackColor = TabIsSel
                    cmdTorrirel.Visible = True
                Case 4
                    cmdDriver.BackColor = TabIsSel
                    cmdDriver.Visible = True
                Case 5
                    cmdCAN.BackColor = TabIsSel
                    cmdCAN.Visible = True
                Case 6
                    cmdProgr.BackColor = TabIsSel
                    cmdProgr.Visible = True
            End Select
        End If

    End Sub

    ''' <summary>
    ''' Each tab click reads the page being left through Check_and_get, then shows the new page; tab
    ''' clicks do nothing in wizard mode.
    ''' </summary>
    Private Sub cmdSetup1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSetup1.Click
        If Not step_by_step Then
            Check_and_get()
            Show_Setup1()
        End If
    End Sub

    Private Sub cmdSetup2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSetup2.Click
        If Not step_by_step Then
            Check_and_get()
            Show_Setup2()
        End If
    End Sub

    Private Sub cmdTorrirel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTorrirel.Click
        If Not step_by_step Then
            Check_and_get()
            Show_Torrirel()
        End If
    End Sub

    ''' <summary>
    ''' Opens the driver page without calling Check_and_get, so edits on the page being left are not
    ''' read back at this point.
    ''' </summary>
    Private Sub cmdDriver_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDriver.Click
        If Not step_by_step Then
            Show_Driver()
        End If
    End Sub

    Private Sub cmdCAN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCAN.Click
        If Not step_by_step Then
            Check_and_get()
            Show_CAN()
        End If
    End Sub

    Private Sub cmdProgr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdProgr.Click
        If Not step_by_step Then
            Check_and_get()
            Show_Program()
        End If
    End Sub

    ''' <summary>
    ''' Finds the open page by its highlighted tab and reads it into tmp. The driver page has no
    ''' reader. Return values are ignored, so a failed registration check shows its message but the
    ''' page switch still happens.
    ''' </summary>
    Private Sub Check_and_get()
        If cmdSetup1.BackColor = TabIsSel Then
            get_Setup1()
        ElseIf cmdSetup2.BackColor = TabIsSel Then
            get_Setup2()
        ElseIf cmdTorrirel.BackColor = TabIsSel Then
            get_Torrirel(False)
        ElseIf cmdCAN.BackColor = TabIsSel Then
            get_CAN()
        ElseIf cmdProgr.BackColor = TabIsSel Then
            get_Program()
        End If
    End Sub

    ''' <summary>
    ''' Runs once per start: it disables itself, then in wizard mode sets the step label, the
    ''' buttons and the page for the current datStatus code.
    ''' </summary>
    Private Sub tmrDisplay_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrDisplay.Tick
        tmrDisplay.Enabled = False

        If step_by_step Then
            Select Case datStatus
                Case 10
                    lbStep.Text = "Step 1 of 6"
                    lbStep.Visible = True
                    cmdBack.Visible = False
                    cmdNext.Visible = True
                    cmdOK.Visible = False
                    Show_Setup1()
                Case 20
                    lbStep.Text = "Step 2 of 6"
                    lbStep.Visible = True
                    cmdBack.Visible = True
                    cmdNext.Visible = True
                    cmdOK.Visible = False
                    Show_Setup2()
                Case 40
                    lbStep.Text = "Step 3 of 6"
                    lbStep.Visible = True
                    cmdBack.Visible = True
                    cmdNext.Visible = True
                    cmdOK.Visible = False
                    Show_Torrirel()
                Case 50
                    lbStep.Text = "Step 4 of 6"
                    lbStep.Visible = True
                    cmdBack.Visible = True
                    cmdNext.Visible = True
                    cmdOK.Visible = False
                    Show_Driver()
                Case 60
                    lbStep.Text = "Step 5 of 6"
                    lbStep.Visible = True
                    cmdBack.Visible = True
                    cmdNext.Visible = True
                    cmdOK.Visible = False
                    Show_CAN()
                Case 90
                    lbStep.Text = "Step 6 of 6"
                    lbStep.Visible = True
                    cmdBack.Visible = True
                    cmdNext.Visible = True
                    cmdOK.Visible = False
                    Show_Program()
                ' Status 100 in wizard mode, reached when the mode was fixed at load, falls back
                ' to the language page.
                Case 100
                    Show_Setup1()
            End Select
        Else
            ' Tabbed mode shows only OK for saving; Back, Next and the step label are hidden.
            lbStep.Visible = False
            cmdBack.Visible = False
            cmdNext.Visible = False
            cmdOK.Visible = True
        End If

        cmdHelp.Visible = True
        ' From here on the language radio handlers react to user clicks.
        FormLoaded = True

    End Sub


End Class
