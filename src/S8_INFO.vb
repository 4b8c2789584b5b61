' Shows a read-only summary of one machine's stored settings in a five-column grid, and lets the
' user load a parameter file, print the summary or copy it as text. On load the form blocks
' parameter entry through psw, fills each defined SIP_Param entry numbered 1 to 1999 from the
' machine selected by work_Ano, stamps SIP_Header and then builds the grid. Building always runs
' Init_fgInfo first, which clears the rows and hides and suspends the grid. Refresh_fgInfo then
' recreates the cell styles, appends the sections row by row through the Setup_ helpers and shows
' the grid again. Opening a file reloads SIP_Param and SIP_Header from it and rebuilds the grid,
' keeping the previous data if the read fails.
Option Strict Off
Option Explicit On

Imports System.IO

Public Class S8_INFO
    ''' <summary>
    ''' Offset of the mouse press inside pnlMe, kept between MouseDown and MouseMove so the form
    ''' follows the cursor without jumping.
    ''' </summary>
    Dim CurrentPosition As New Point
    ''' <summary>
    ''' Button held during a drag of pnlMe; it is set to None on MouseUp so later MouseMove events
    ''' stop moving the form.
    ''' </summary>
    Dim MouseButton As New MouseButtons

    ''' <summary>
    ''' Highlight styles (C centred, L left-aligned) in cSettMeEnd, for cells of the selected inputs
    ''' or controller. They are recreated on each Refresh_fgInfo, so they are Nothing until the
    ''' first refresh.
    ''' </summary>
    Dim Style_forMeC As DataGridViewCellStyle
    Dim Style_forMeL As DataGridViewCellStyle

    ''' <summary>
    ''' Gainsboro styles for rows whose input SearchInput does not select.
    ''' </summary>
    Dim Style_notMeC As DataGridViewCellStyle
    Dim Style_notMeL As DataGridViewCellStyle

    ''' <summary>
    ''' Header styles in cSettTitel, used by Setup_Head, Setup_Head2 and Setup_Ctrl_Head.
    ''' </summary>
    Dim Style_grayC As DataGridViewCellStyle
    Dim Style_grayL As DataGridViewCellStyle

    ''' <summary>
    ''' Default style for value cells, in cSettPanel.
    ''' </summary>
    Dim Style_data As DataGridViewCellStyle

    ''' <summary>
    ''' Value of psw when the form opened, restored on closing.
    ''' </summary>
    Dim prev_psw As Integer
    ''' <summary>
    ''' Machine index taken from work_Ano at load. Every Hmach, Hitem, GetFun and GetFunInt lookup
    ''' in this form uses it, so it stays fixed while the form is open.
    ''' </summary>
    Dim Ano As Integer

    ''' <summary>
    ''' Stays False until the grid has been built at load, and is reset on closing.
    ''' </summary>
    Dim FormLoaded As Boolean = False

    Private Sub ALL_INFO_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' A failing step is skipped silently, so a missing value leaves that part of the form
        ' unchanged instead of aborting the load.
        On Error Resume Next

        ' The old psw is saved before it is overwritten so FormClosing can restore it. Both
        ' handlers must stay paired, or psw keeps 1080 after the form closes.
        prev_psw = psw ' ******************** bloquea entrada de parámetros
        psw = 1080

        Ano = work_Ano
        FormLoaded = False

        ' Places the form near the top of the screen (0.5% of its height) with its right edge on
        ' MainRight, and sizes it to MaxHeight. Refresh_fgInfo later derives the grid height from
        ' this height.
        Top = 0.005 * MScreen.Height
        Left = MainRight - Width
        Height = MaxHeight

        Init_Panel_Color(Me.pnlMe, cSettMe, cSettMeEnd, 4)

        ' Keeps the close button 6 pixels from the right edge of the title panel after the panel
        ' colouring.
        cmdExit.Left = Me.pnlMe.Width - cmdExit.Width - 6
        cmdExit.Visible = True

        ' Cleared so the file label stays empty unless Refresh_fgInfo builds a name or cmdOpen
        ' loads a file.
        myParFile = "" ' Serve para stampare sempre il nome del file
        SIP_Param_Clear() '   clear settings in SIP_Param
        SIP_Param_Assignments() '   initialization of SIP_Param with h-Variables

        ' Load all parameters, also legacy
        For ss As Integer = 1 To 1999
            ' Only entries marked defined by SIP_Param_Assignments are read. Each gets both an
            ' integer and a single-precision copy of the value found under its FUN number for
            ' machine Ano.
            If SIP_Param(ss).defined Then
                SIP_Param(ss).vInt32 = GetFunInt(Ano, 16, SIP_Param(ss).FUN)
                SIP_Param(ss).vSingle = GetFun(Ano, 16, SIP_Param(ss).FUN)
            End If
        Next

        ' The header is stamped with the current time and with datPlant and datName, which the
        ' company and signature boxes then show.
        SIP_Header.App_release = 9473 ' Saves Torrirel REW
        SIP_Header.Backup_date = Now
        SIP_Header.company = datPlant
        SIP_Header.signature = datName

        ' Stampa Dati 
        Init_fgInfo()

        ' Runs after Init_fgInfo has emptied and hidden the grid; Refresh_fgInfo is what makes it
        ' visible again.
        Refresh_fgInfo()

        ' German tooltips are set only when HelpLang is 1; for any other HelpLang the tooltips are
        ' left unchanged.
        If HelpLang = 1 Then
            ToolTip1.SetToolTip(cmdOpen, " Parameter-Datei öffnen")
            ToolTip1.SetToolTip(cmdPrint, " Drucken ")
            ToolTip1.SetToolTip(cmdClip, " In die Zwischenablage kopieren ")
        End If

        FormLoaded = True

    End Sub

    ''' <summary>
    ''' Undoes the load-time psw change. Closing by cmdExit, by Escape or by the window frame all
    ''' pass through here.
    ''' </summary>
    Private Sub ALL_INFO_FormClosing(sender As Object, e As Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        FormLoaded = False
        psw = prev_psw ' ********** ripristina immissione parametri
    End Sub

    ''' <summary>
    ''' Prepares the grid for a rebuild by dropping all rows, hiding it and suspending layout;
    ''' Refresh_fgInfo then adds rows and resumes. Column widths are shares of the grid width split
    ''' into 110 units: 25 for the label column and 20 for each value column. For example, a
    ''' 550-pixel grid gives 125 and 100 pixels, and the five shares use only 105 of the 110 units.
    ''' </summary>
    Private Sub Init_fgInfo()
        On Error Resume Next
        Dim fact As Double

        With fgInfo
            fact = .Width / 110
            .Visible = False
            .SuspendLayout()

            .Rows.Clear()

            .Columns(0).Width = 25 * fact
            .Columns(1).Width = 20 * fact
            .Columns(2).Width = 20 * fact
            .Columns(3).Width = 20 * fact
            .Columns(4).Width = 20 * fact

        End With
    End Sub

    ''' <summary>
    ''' Rebuilds the whole view in order: serial label, source label, header text boxes, file label,
    ''' cell styles, then the grid rows section by section. The row order fixed here is what the
    ''' blank-line indices in cmdClip_Click depend on.
    ''' </summary>
    Private Sub Refresh_fgInfo()
        On Error Resume Next
        Dim a As Integer
        Dim b As Integer

        ' The serial number is shown as two parts joined by a dot, e.g. 123 and 4 give " 123 . 4".
        a = GetParamInt(12888)
        b = GetParamInt(12889)
        lbSerial.Text = " " + a.ToString + " . " + b.ToString
        ' "(current)" is shown only when both serial parts match the live values for machine Ano
        ' and Ano is non-zero. Any difference, as after cmdOpen loads a file with another serial,
        ' marks the data as coming from a file.
        If a <> GetFunInt(Ano, 16, 12888) Or b <> GetFunInt(Ano, 16, 12889) Or Ano = 0 Then
            lbFile.Text = "(from file)"
        Else
            lbFile.Text = "(current)"
        End If

        ' Dati A: company, signature, file 
        txt_company.Text = SIP_Header.company
        txt_signature.Text = SIP_Header.signature
        ' A generated file name is shown only when the header company has either right. Otherwise
        ' the label keeps the name set at load (empty) or by cmdOpen.
        If Get_CAG_rights(SIP_Header.company) Or Get_RTC_rights(SIP_Header.company) Then
            myParFile = Create_ParFilename() + ".par"
        End If
        lb_filename.Text = "  " + myParFile

        ' Stile
        Style_forMeC = New DataGridViewCellStyle
        Style_forMeL = New DataGridViewCellStyle
        Style_notMeC = New DataGridViewCellStyle
        Style_notMeL = New DataGridViewCellStyle
        Style_grayC = New DataGridViewCellStyle
        Style_grayL = New DataGridViewCellStyle
        Style_data = New DataGridViewCellStyle

        Style_forMeC.Alignment = DataGridViewContentAlignment.MiddleCenter
        Style_forMeC.BackColor = cSettMeEnd
        Style_forMeC.ForeColor = Color.Black
        Style_forMeC.SelectionBackColor = cSettMeEnd
        Style_forMeC.SelectionForeColor = Color.Black

        Style_forMeL.Alignment = DataGridViewContentAlignment.MiddleLeft
        Style_forMeL.BackColor = cSettMeEnd
        Style_forMeL.ForeColor = Color.Black
        Style_forMeL.SelectionBackColor = cSettMeEnd
        Style_forMeL.SelectionForeColor = Color.Black

        Style_notMeC.Alignment = DataGridViewContentAlignment.MiddleCenter
        Style_notMeC.BackColor = Color.Gainsboro
        Style_notMeC.ForeColor = Color.Black
        Style_notMeC.SelectionBackColor = Color.Gainsboro
        Style_notMeC.SelectionForeColor = Color.Black

        Style_notMeL.Alignment = DataGridViewContentAlignment.MiddleLeft
        Style_notMeL.BackColor = Color.Gainsboro
        Style_notMeL.ForeColor = Color.Black
        Style_notMeL.SelectionBackColor = Color.Gainsboro
        Style_notMeL.SelectionForeColor = Color.Black

        Style_data.Alignment = DataGridViewContentAlignment.MiddleCenter
        Style_data.BackColor = cSettPanel
        Style_data.ForeColor = Color.Black
        Style_data.SelectionBackColor = cSettPanel
        Style_data.SelectionForeColor = Color.Black

        Style_grayC.Alignment = DataGridViewContentAlignment.MiddleCenter
        Style_grayC.BackColor = cSettTitel
        Style_grayC.ForeColor = Color.Black
        Style_grayC.SelectionBackColor = cSettTitel
        Style_grayC.SelectionForeColor = Color.Black

        Style_grayL.Alignment = DataGridViewContentAlignment.MiddleLeft
        Style_grayL.BackColor = cSettTitel
        Style_grayL.ForeColor = Color.Black
        Style_grayL.SelectionBackColor = cSettTitel
        Style_grayL.SelectionForeColor = Color.Black

        ' Dati B: mainBoard
        With fgInfo
            ' Each section begins with a header row. Helpers that take a column index (Setup_Data,
            ' Setup_Hex, Setup_Date, Setup_Init, Setup_Ctrl_*) only fill cells of the row added
            ' last, so Setup_NewRow or Setup_Ctrl_Label must come before them.
            Setup_Head("Torrirel3", "flash_ID", "flash_rev", "", "")
            Setup_NewRow("")
            Setup_Data(GetFlashID(GetParamInt(8234)), 1)
            Setup_Hex(8235, 2)
            ' Empty text still sets the data style, so the unused columns of this row match the
            ' rest of the section.
            Setup_Data("", 3)
            Setup_Data("", 4)

            ' Dati C: calibration
            Setup_Head("QS", "setup", "by", "calibrated", "by")
            Setup_NewRow("")
            ' Columns 1 and 3 show stored dates, and columns 2 and 4 show the text that Setup_Init
            ' builds from the parameter that follows each date.
            Setup_Date(12890, 1)
            Setup_Init(12891, 2)
            Setup_Date(12892, 3)
            Setup_Init(12893, 4)

            ' Dati D: Temperature channels
            Setup_Head("Temperature", "definition", "calibrated", "offset", "gain")
            ' Tref is always highlighted. T1 to T16 are highlighted when SearchInput finds input 0
            ' to 15 of machine Ano with an itype of 1 to 4. Each row reads four parameter series
            ' (definition, calibration type, offset and gain), and each series steps by one per
            ' channel, e.g. T1 uses 4724, 4744, 17255 and 17275.
            Setup_Temperature("Tref", 4723, 4743, 17254, 17274, True)
            Setup_Temperature("T1 ", 4724, 4744, 17255, 17275, SearchInput(0))
            Setup_Temperature("T2 ", 4725, 4745, 17256, 17276, SearchInput(1))
            Setup_Temperature("T3 ", 4726, 4746, 17257, 17277, SearchInput(2))
            Setup_Temperature("T4 ", 4727, 4747, 17258, 17278, SearchInput(3))
            Setup_Temperature("T5 ", 4728, 4748, 17259, 17279, SearchInput(4))
            Setup_Temperature("T6 ", 4729, 4749, 17260, 17280, SearchInput(5))
            Setup_Temperature("T7 ", 4730, 4750, 17261, 17281, SearchInput(6))
            Setup_Temperature("T8 ", 4731, 4751, 17262, 17282, SearchInput(7))
            Setup_Temperature("T9 ", 4732, 4752, 17263, 17283, SearchInput(8))
            Setup_Temperature("T10", 4733, 4753, 17264, 17284, SearchInput(9))
            Setup_Temperature("T11", 4734, 4754, 17265, 17285, SearchInput(10))
            Setup_Temperature("T12", 4735, 4755, 17266, 17286, SearchInput(11))
            Setup_Temperature("T13", 4736, 4756, 17267, 17287, SearchInput(12))
            Setup_Temperature("T14", 4737, 4757, 17268, 17288, SearchInput(13))
            Setup_Temperature("T15", 4738, 4758, 17269, 17289, SearchInput(14))
            Setup_Temperature("T16", 4739, 4759, 17270, 17290, SearchInput(15))

            ' Dati E: Pressure channels
            Setup_Head("Pressure", "calibrated", "begin [bar]", "full [bar]", "raw @ 20mA")
            ' Pressure channels continue the input numbering, so P1 and P2 use Hitem inputs 16 and
            ' 17.
            Setup_Pressure("P1", 4760, 17271, 17291, 17424, SearchInput(16))
            Setup_Pressure("P2", 4761, 17272, 17292, 17425, SearchInput(17))

            ' Dati F: Controller
            Setup_Ctrl_Head("Controller", "< 1 >", "< 2 >", "< 3 >", "< 4 >")
            Setup_Ctrl_Label("status")
            Setup_Ctrl_Status(5006, 1, 0 = Hmach(Ano).myCtrl)
            Setup_Ctrl_Status(5007, 2, 1 = Hmach(Ano).myCtrl)
            Setup_Ctrl_Status(5008, 3, 2 = Hmach(Ano).myCtrl)
            Setup_Ctrl_Status(5009, 4, 3 = Hmach(Ano).myCtrl)
            Setup_Ctrl_Label("W iso [°C]")
            Setup_Ctrl_Float(17324, 1, 0 = Hmach(Ano).myCtrl)
            Setup_Ctrl_Float(17325, 2, 1 = Hmach(Ano).myCtrl)
            Setup_Ctrl_Float(17326, 3, 2 = Hmach(Ano).myCtrl)
            Setup_Ctrl_Float(17327, 4, 3 = Hmach(Ano).myCtrl)
            Setup_Ctrl_Label("upper limit [°C]")
            Setup_Ctrl_Int(9106, 1, 0 = Hmach(Ano).myCtrl)
            Setup_Ctrl_Int(9107, 2, 1 = Hmach(Ano).myCtrl)
            Setup_Ctrl_Int(9108, 3, 2 = Hmach(Ano).myCtrl)
            Setup_Ctrl_Int(9109, 4, 3 = Hmach(Ano).myCtrl)
            Setup_Ctrl_Label("lower limit [°C]")
            Setup_Ctrl_Int(9110, 1, 0 = Hmach(Ano).myCtrl)
            Setup_Ctrl_Int(9111, 2, 1 = Hmach(Ano).myCtrl)
            Setup_Ctrl_Int(9112, 3, 2 = Hmach(Ano).myCtrl)
            Setup_Ctrl_Int(9113, 4, 3 = Hmach(Ano).myCtrl)
            Setup_Ctrl_Label("cP ctrl [°C]")
            Setup_Ctrl_Float(17307, 1, 0 = Hmach(Ano).myCtrl)
            Setup_Ctrl_Float(17308, 2, 1 = Hmach(Ano).myCtrl)
            Setup_Ctrl_Float(17309, 3, 2 = Hmach(Ano).myCtrl)
            Setup_Ctrl_Float(17310, 4, 3 = Hmach(Ano).myCtrl)
            Setup_Ctrl_Label("Tn ctrl [s]")
            Setup_Ctrl_Int(9119, 1, 0 = Hmach(Ano).myCtrl)
            Setup_Ctrl_Int(9120, 2, 1 = Hmach(Ano).myCtrl)
            Setup_Ctrl_Int(9121, 3, 2 = Hmach(Ano).myCtrl)
            Setup_Ctrl_Int(9122, 4, 3 = Hmach(Ano).myCtrl)
            Setup_Ctrl_Label("Tv ctrl [s]")
            Setup_Ctrl_Int(9123, 1, 0 = Hmach(Ano).myCtrl)
            Setup_Ctrl_Int(9124, 2, 1 = Hmach(Ano).myCtrl)
            Setup_Ctrl_Int(9125, 3, 2 = Hmach(Ano).myCtrl)
            Setup_Ctrl_Int(9126, 4, 3 = Hmach(Ano).myCtrl)

            ' The grid fills the form below the file label with a 12-pixel margin, so it depends
            ' on the Height set at load.
            .Height = Me.Height - lb_filename.Top - lb_filename.Height - 12

            ' Scrolls back to the top before layout resumes, so a rebuild after opening a file
            ' starts at the first section.
            .FirstDisplayedScrollingRowIndex = 0

            .ResumeLayout()

            .Visible = True
        End With

    End Sub

    ''' <summary>
    ''' Tells whether input rr of machine Ano has an itype of 1, 2, 3 or 4; any other itype gives
    ''' False. If the lookup fails, the error is skipped and the function returns its default False.
    ''' </summary>
    Private Function SearchInput(rr As Integer) As Boolean
        On Error Resume Next
        Select Case Hitem(Ano, rr).itype
            Case 1
                SearchInput = True
            Case 2
                SearchInput = True
            Case 3
                SearchInput = True
            Case 4
                SearchInput = True
            Case Else
                SearchInput = False
        End Select
    End Function

    ''' <summary>
    ''' Appends a data row with a highlighted label and four empty data-style cells, ready for the
    ''' column helpers to fill. All row builders prefix the label with two spaces and set the height
    ''' to row_height.
    ''' </summary>
    Private Sub Setup_NewRow(txt0 As String)
        On Error Resume Next
        Dim idx As Integer

        With fgInfo
            .Rows.Add(1)
            idx = .Rows.Count - 1
            .Rows(idx).Height = row_height
            .Rows(idx).Cells(0).Style = Style_forMeL
            .Rows(idx).Cells(1).Style = Style_data
            .Rows(idx).Cells(2).Style = Style_data
            .Rows(idx).Cells(3).Style = Style_data
            .Rows(idx).Cells(4).Style = Style_data
            .Rows(idx).Cells(0).Value = "  " + txt0
        End With
    End Sub

    ''' <summary>
    ''' Appends a section header. A cell in column 3 or 4 with empty text takes the data style
    ''' instead of the header style, so a header with only three texts visually ends after column 2.
    ''' </summary>
    Private Sub Setup_Head(txt0 As String, txt1 As String, txt2 As String, txt3 As String, txt4 As String)
        On Error Resume Next
        Dim idx As Integer

        With fgInfo
            .Rows.Add(1)
            idx = .Rows.Count - 1
            .Rows(idx).Height = row_height
            .Rows(idx).Cells(0).Style = Style_grayL
            .Rows(idx).Cells(1).Style = Style_grayC
            .Rows(idx).Cells(2).Style = Style_grayC
            If txt3 = "" Then
                .Rows(idx).Cells(3).Style = Style_data
            Else
                .Rows(idx).Cells(3).Style = Style_grayC
            End If
            If txt4 = "" Then
                .Rows(idx).Cells(4).Style = Style_data
            Else
                .Rows(idx).Cells(4).Style = Style_grayC
            End If
            .Rows(idx).Cells(0).Value = "  " + txt0
            .Rows(idx).Cells(1).Value = txt1
            .Rows(idx).Cells(2).Value = txt2
            .Rows(idx).Cells(3).Value = txt3
            .Rows(idx).Cells(4).Value = txt4
        End With
    End Sub

    ''' <summary>
    ''' Header variant whose label cell uses the highlight style and whose four other cells always
    ''' use the header style, even when their text is empty.
    ''' </summary>
    Private Sub Setup_Head2(txt0 As String, txt1 As String, txt2 As String, txt3 As String, txt4 As String)
        On Error Resume Next
        Dim idx As Integer

        With fgInfo
            .Rows.Add(1)
            idx = .Rows.Count - 1
            .Rows(idx).Height = row_height
            .Rows(idx).Cells(0).Style = Style_forMeL
            .Rows(idx).Cells(1).Style = Style_grayC
            .Rows(idx).Cells(2).Style = Style_grayC
            .Rows(idx).Cells(3).Style = Style_grayC
            .Rows(idx).Cells(4).Style = Style_grayC
            .Rows(idx).Cells(0).Value = "  " + txt0
            .Rows(idx).Cells(1).Value = txt1
            .Rows(idx).Cells(2).Value = txt2
            .Rows(idx).Cells(3).Value = txt3
            .Rows(idx).Cells(4).Value = txt4
        End With
    End Sub

    ''' <summary>
    ''' Header for the controller section. Column n (1 to 4) is highlighted when n - 1 equals
    ''' Hmach(Ano).myCtrl and gets the header style otherwise; if myCtrl is outside 0 to 3, no
    ''' column is highlighted.
    ''' </summary>
    Private Sub Setup_Ctrl_Head(txt0 As String, txt1 As String, txt2 As String, txt3 As String, txt4 As String)
        On Error Resume Next
        Dim idx As Integer

        With fgInfo
            .Rows.Add(1)
            idx = .Rows.Count - 1
            .Rows(idx).Height = row_height
            .Rows(idx).Cells(0).Style = Style_grayL

            If 0 = Hmach(Ano).myCtrl Then
                .Rows(idx).Cells(1).Style = Style_forMeC
            Else
                .Rows(idx).Cells(1).Style = Style_grayC
            End If

            If 1 = Hmach(Ano).myCtrl Then
                .Rows(idx).Cells(2).Style = Style_forMeC
            Else
                .Rows(idx).Cells(2).Style = Style_grayC
            End If

            If 2 = Hmach(Ano).myCtrl Then
                .Rows(idx).Cells(3).Style = Style_forMeC
            Else
                .Rows(idx).Cells(3).Style = Style_grayC
            End If

            If 3 = Hmach(Ano).myCtrl Then
                .Rows(idx).Cells(4).Style = Style_forMeC
            Else
                .Rows(idx).Cells(4).Style = Style_grayC
            End If

            .Rows(idx).Cells(0).Value = "  " + txt0
            .Rows(idx).Cells(1).Value = txt1
            .Rows(idx).Cells(2).Value = txt2
            .Rows(idx).Cells(3).Value = txt3
            .Rows(idx).Cells(4).Value = txt4
        End With
    End Sub

    ''' <summary>
    ''' Appends one temperature row. FUN1 supplies the channel definition text via Get_ch_def and
    ''' FUN2 the calibration type; FUN3 and FUN4 give offset and gain, formatted by
    ''' ShowNumberInfoHR. Only the label cell changes with forMe, while the value cells always use
    ''' the data style.
    ''' </summary>
    Private Sub Setup_Temperature(txt0 As String, FUN1 As Integer, FUN2 As Integer, FUN3 As Integer, FUN4 As Integer, forMe As Boolean)
        On Error Resume Next
        Dim idx As Integer
        Dim Style_forME As DataGridViewCellStyle

        If forMe Then Style_forME = Style_forMeL Else Style_forME = Style_notMeL

        Dim myDef = Get_ch_def(GetParamInt(FUN1))
        Dim myCali = "?"
        ' A value matching none of the listed Cal_Type members leaves "?". Only GainOffset counts
        ' as fully calibrated; OFFSET or GAIN alone is shown with a question mark.
        Select Case CType(GetParamInt(FUN2), Cal_Type)
            Case Cal_Type.NOT_CALIBRATED
                myCali = "not defined"
            Case Cal_Type.OFFSET
                myCali = "offset ?"
            Case Cal_Type.GAIN
                myCali = "gain ?"
            Case Cal_Type.GainOffset
                myCali = "yes"
            Case Cal_Type.FIXED_Tref
                myCali = "Tref fixed"
        End Select
        Dim myOFF = ShowNumberInfoHR(GetParam(FUN3))
        Dim myGAIN = ShowNumberInfoHR(GetParam(FUN4))

        With fgInfo
            .Rows.Add(1)
            idx = .Rows.Count - 1
            .Rows(idx).Height = row_height
            .Rows(idx).Cells(0).Style = Style_forME
            .Rows(idx).Cells(1).Style = Style_data
            .Rows(idx).Cells(2).Style = Style_data
            .Rows(idx).Cells(3).Style = Style_data
            .Rows(idx).Cells(4).Style = Style_data
            .Rows(idx).Cells(0).Value = "  " + txt0
            .Rows(idx).Cells(1).Value = myDef
            .Rows(idx).Cells(2).Value = myCali
            .Rows(idx).Cells(3).Value = myOFF
            .Rows(idx).Cells(4).Value = myGAIN
        End With

    End Sub

    ''' <summary>
    ''' Same layout as Setup_Temperature but without a definition column: FUN1 is the calibration
    ''' type, and FUN2 to FUN4 are three numbers shown in columns 2 to 4.
    ''' </summary>
    Private Sub Setup_Pressure(txt0 As String, FUN1 As Integer, FUN2 As Integer, FUN3 As Integer, FUN4 As Integer, forMe As Boolean)
        On Error Resume Next
        Dim idx As Integer
        Dim Style_forME As DataGridViewCellStyle

        If forMe Then Style_forME = Style_forMeL Else Style_forME = Style_notMeL

        Dim myCali = "?"
        Select Case CType(GetParamInt(FUN1), Cal_Type)
            Case Cal_Type.NOT_CALIBRATED
                myCali = "not defined"
            Case Cal_Type.OFFSET
                myCali = "offset ?"
            Case Cal_Type.GAIN
                myCali = "gain ?"
            Case Cal_Type.GainOffset
                myCali = "yes"
            Case Cal_Type.FIXED_Tref
                myCali = "Tref fixed"
        End Select
        Dim myOFF = ShowNumberInfoHR(GetParam(FUN2))
        Dim myGAIN = ShowNumberInfoHR(GetParam(FUN3))
        Dim myMAX = ShowNumberInfoHR(GetParam(FUN4))

        With fgInfo
            .Rows.Add(1)
            idx = .Rows.Count - 1
            .Rows(idx).Height = row_height
            .Rows(idx).Cells(0).Style = Style_forME
            .Rows(idx).Cells(1).Style = Style_data
            .Rows(idx).Cells(2).Style = Style_data
            .Rows(idx).Cells(3).Style = Style_data
            .Rows(idx).Cells(4).Style = Style_data
            .Rows(idx).Cells(0).Value = "  " + txt0
            .Rows(idx).Cells(1).Value = myCali
            .Rows(idx).Cells(2).Value = myOFF
            .Rows(idx).Cells(3).Value = myGAIN
            .Rows(idx).Cells(4).Value = myMAX
        End With

    End Sub

    ''' <summary>
    ''' Writes a date into column cc of the last row. The integer parameter is read as an OLE
    ''' Automation date, a day count passed to DateTime.FromOADate, and shown in the current
    ''' culture's short date format. Zero or negative values show "?".
    ''' </summary>
    Private Sub Setup_Date(FUN As Integer, cc As Integer)
        On Error Resume Next
        Dim idx As Integer
        Dim myDate As Date
        Dim myData As String
        Dim myInt As Long
        Dim myDouble As Double

        myData = "?"
        myInt = GetParamInt(FUN)
        myDouble = myInt
        myDate = DateTime.FromOADate(myDouble)
        If IsDate(myDate) And myDouble > 0 Then
            myData = myDate.ToShortDateString
        End If

        With fgInfo
            idx = .Rows.Count - 1
            .Rows(idx).Cells(cc).Style = Style_data
            .Rows(idx).Cells(cc).Value = myData
        End With

    End Sub

    ''' <summary>
    ''' Writes into column cc of the last row the text that Hex_to_Characters builds from the
    ''' parameter's hexadecimal form.
    ''' </summary>
    Private Sub Setup_Init(FUN As Integer, cc As Integer)
        On Error Resume Next
        Dim idx As Integer

        With fgInfo
            idx = .Rows.Count - 1
            .Rows(idx).Cells(cc).Style = Style_data
            .Rows(idx).Cells(cc).Value = Hex_to_Characters(Hex(GetParamInt(FUN)))
        End With
    End Sub

    ''' <summary>
    ''' Writes the parameter in hexadecimal with a 0x prefix and no leading zeros, e.g. 255 gives
    ''' "0xFF".
    ''' </summary>
    Private Sub Setup_Hex(FUN As Integer, cc As Integer)
        On Error Resume Next
        Dim idx As Integer

        With fgInfo
            idx = .Rows.Count - 1
            .Rows(idx).Cells(cc).Style = Style_data
            .Rows(idx).Cells(cc).Value = "0x" + Hex(GetParamInt(FUN))
        End With
    End Sub

    ''' <summary>
    ''' Writes both serial parts as "a.b" into column cc of the last row, without the spaces used by
    ''' lbSerial in Refresh_fgInfo.
    ''' </summary>
    Private Sub Setup_Serial(cc As Integer)
        On Error Resume Next
        Dim idx As Integer
        Dim rr As String

        With fgInfo
            idx = .Rows.Count - 1
            rr = GetParamInt(12888).ToString
            .Rows(idx).Cells(cc).Style = Style_data
            .Rows(idx).Cells(cc).Value = rr + "." + GetParamInt(12889).ToString
        End With
    End Sub

    ''' <summary>
    ''' Appends a two-cell row with the channel definition. Unlike Setup_Temperature, the label is
    ''' centred and falls back to the data style when forMe is False; columns 2 to 4 get no style or
    ''' value.
    ''' </summary>
    Private Sub Setup_Def(txt0 As String, FUN As Integer, forMe As Boolean)
        On Error Resume Next
        Dim idx As Integer
        Dim myDef As String
        Dim Style_forME As DataGridViewCellStyle

        If forMe Then Style_forME = Style_forMeC Else Style_forME = Style_data
        myDef = Get_ch_def(GetParamInt(FUN))

        With fgInfo
            .Rows.Add(1)
            idx = .Rows.Count - 1
            .Rows(idx).Height = row_height
            .Rows(idx).Cells(0).Style = Style_forME
            .Rows(idx).Cells(1).Style = Style_data
            .Rows(idx).Cells(0).Value = "  " + txt0
            .Rows(idx).Cells(1).Value = "  " + myDef
        End With

    End Sub

    ''' <summary>
    ''' Appends a two-cell row with the calibration text, using the same Cal_Type mapping as
    ''' Setup_Temperature and Setup_Pressure.
    ''' </summary>
    Private Sub Setup_Cali(txt0 As String, FUN As Integer, forMe As Boolean)
        On Error Resume Next
        Dim idx As Integer
        Dim myCali As String
        Dim Style_forME As DataGridViewCellStyle

        If forMe Then Style_forME = Style_forMeC Else Style_forME = Style_data
        myCali = "?"
        Select Case CType(GetParamInt(FUN), Cal_Type)
            Case Cal_Type.NOT_CALIBRATED
                myCali = "not defined"
            Case Cal_Type.OFFSET
                myCali = "offset ?"
            Case Cal_Type.GAIN
                myCali = "gain ?"
            Case Cal_Type.GainOffset
                myCali = "yes"
            Case Cal_Type.FIXED_Tref
                myCali = "Tref fixed"
        End Select

        With fgInfo
            .Rows.Add(1)
            idx = .Rows.Count - 1
            .Rows(idx).Height = row_height
            .Rows(idx).Cells(0).Style = Style_forME
            .Rows(idx).Cells(1).Style = Style_data
            .Rows(idx).Cells(0).Value = "  " + txt0
            .Rows(idx).Cells(1).Value = "  " + myCali
        End With

    End Sub

    ''' <summary>
    ''' Starts a controller row with only the label set; the following Setup_Ctrl_* calls fill
    ''' columns 1 to 4 of this row.
    ''' </summary>
    Private Sub Setup_Ctrl_Label(txt0 As String)
        On Error Resume Next
        Dim idx As Integer

        With fgInfo
            .Rows.Add(1)
            idx = .Rows.Count - 1
            .Rows(idx).Height = row_height
            .Rows(idx).Cells(0).Value = "  " + txt0
            .Rows(idx).Cells(0).Style = Style_notMeL
        End With
    End Sub

    ''' <summary>
    ''' Maps the controller status code: 0 gives "off", 2 "iso" and 3 "dyn". Any other code,
    ''' including 1, shows "failure ?".
    ''' </summary>
    Private Sub Setup_Ctrl_Status(FUN As Integer, cc As Integer, forMe As Boolean)
        On Error Resume Next
        Dim idx As Integer
        Dim RR As Integer
        Dim StrOut As String
        Dim Style_forME As DataGridViewCellStyle

        If forMe Then Style_forME = Style_forMeC Else Style_forME = Style_data
        RR = GetParamInt(FUN)
        Select Case RR
            Case 0
                StrOut = "off"
            Case 2
                StrOut = "iso"
            Case 3
                StrOut = "dyn"
            Case Else
                StrOut = "failure ?"
        End Select
        With fgInfo
            idx = .Rows.Count - 1
            .Rows(idx).Cells(cc).Style = Style_forME
            .Rows(idx).Cells(cc).Value = StrOut
        End With
    End Sub

    ''' <summary>
    ''' Writes a single-precision controller value through ShowNumberInfoHR, highlighted when the
    ''' column belongs to the selected controller.
    ''' </summary>
    Private Sub Setup_Ctrl_Float(FUN As Integer, cc As Integer, forMe As Boolean)
        On Error Resume Next
        Dim idx As Integer
        Dim Style_forME As DataGridViewCellStyle

        If forMe Then Style_forME = Style_forMeC Else Style_forME = Style_data
        With fgInfo
            idx = .Rows.Count - 1
            .Rows(idx).Cells(cc).Style = Style_forME
            .Rows(idx).Cells(cc).Value = ShowNumberInfoHR(GetParam(FUN))
        End With
    End Sub

    ''' <summary>
    ''' Like Setup_Ctrl_Float, but multiplies the value by 60 before formatting, e.g. 0.5 is shown
    ''' as "30.000".
    ''' </summary>
    Private Sub Setup_Ctrl_Float60(FUN As Integer, cc As Integer, forMe As Boolean)
        On Error Resume Next
        Dim idx As Integer
        Dim Style_forME As DataGridViewCellStyle

        If forMe Then Style_forME = Style_forMeC Else Style_forME = Style_data
        With fgInfo
            idx = .Rows.Count - 1
            .Rows(idx).Cells(cc).Style = Style_forME
            .Rows(idx).Cells(cc).Value = ShowNumberInfoHR(60 * GetParam(FUN))
        End With
    End Sub

    ''' <summary>
    ''' Writes the integer value as plain text with no unit or formatting.
    ''' </summary>
    Private Sub Setup_Ctrl_Int(FUN As Integer, cc As Integer, forMe As Boolean)
        On Error Resume Next
        Dim idx As Integer
        Dim Style_forME As DataGridViewCellStyle

        If forMe Then Style_forME = Style_forMeC Else Style_forME = Style_data
        With fgInfo
            idx = .Rows.Count - 1
            .Rows(idx).Cells(cc).Style = Style_forME
            .Rows(idx).Cells(cc).Value = GetParamInt(FUN).ToString
        End With
    End Sub

    ''' <summary>
    ''' Writes the given text into column cc of the last row with the data style; empty text gives
    ''' unused cells the data colour.
    ''' </summary>
    Private Sub Setup_Data(txt0 As String, cc As Integer)
        On Error Resume Next
        Dim idx As Integer

        With fgInfo
            idx = .Rows.Count - 1
            .Rows(idx).Cells(cc).Style = Style_data
            .Rows(idx).Cells(cc).Value = txt0
        End With
    End Sub

    ''' <summary>
    ''' Picks the precision from the number's magnitude so values of very different size fit the
    ''' same column. Exactly zero gives "0". Below 0.001 or from 1,000,000 up, it switches to
    ''' one-decimal scientific form. Worked cases: 0.0005 gives "5.0E-04", 3.14159 gives "3.1416",
    ''' 1234.56 gives "1234.6" and 2500000 gives "2.5E+06". The sign is kept because only the
    ''' bracket is chosen from the absolute value; the decimal separator follows the current
    ''' culture.
    ''' </summary>
    Private Function ShowNumberInfoHR(nn As Double) As String
        On Error Resume Next
        Dim myName As String
        If nn = 0 Then
            myName = "0"
        Else
            Select Case Math.Abs(nn)
                Case Is < 0.001
                    myName = nn.ToString("0.0E+00")
                Case Is < 0.01
                    myName = nn.ToString("#0.000000")
                Case Is < 0.1
                    myName = nn.ToString("#0.00000")
                Case Is < 10
                    myName = nn.ToString("#0.0000")
                Case Is < 100
                    myName = nn.ToString("#0.000")
                Case Is < 1000
                    myName = nn.ToString("##0.00")
                Case Is < 10000
                    myName = nn.ToString("##0.0")
                Case Is < 1000000
                    myName = nn.ToString("######0")
                Case Else
                    myName = nn.ToString("0.0E+00")

            End Select

        End If
        Return myName.Trim
    End Function

    ''' <summary>
    ''' Lets the user pick a parameter file and, if the dialog reports ok, loads it into SIP_Param
    ''' and SIP_Header and rebuilds the grid. The button stays disabled for the whole operation.
    ''' </summary>
    Private Sub cmdOpen_Click(sender As Object, e As EventArgs) Handles cmdOpen.Click
        Dim action As Boolean = False
        On Error Resume Next

        cmdOpen.Enabled = False
        With sOpen

            .Title = "Load a parameter-file"
            .DefaultExt = "par"
            .Filter = "*.par"
            ' An existing ParFile is offered again; otherwise a generated name in myPath is
            ' proposed.
            If File.Exists(ParFile) Then
                .FileName = ParFile
                .DefaultPath = Get_Path(ParFile)
            Else
                .FileName = Create_ParFilename() + ".par"
                .DefaultPath = myPath
            End If

            ' sOpen.ok and sOpen.FileName are read only after Menu_Branch(250) returns.
            Menu_Branch(250)

            If .ok Then
                ' User_modified is set only when a different file is chosen; picking the same path
                ' just reloads it.
                If ParFile <> .FileName Then
                    ParFile = .FileName
                    User_modified = True
                End If
                action = True
            End If

        End With

        If action Then

            ' The current parameters, header and file name are saved before clearing, so a failed
            ' read can put them back.
            Dim prevParam As Param_Record() = SIP_Param.Clone()
            Dim prevHeader As Param_Header = SIP_Header
            Dim prevParFile As String = myParFile
            ' Init_fgInfo hides and empties the grid here. Both branches below call
            ' Refresh_fgInfo, so the grid is shown again whether the read succeeds or not.
            Init_fgInfo()

            ' Caricamento file e tutti i parametri
            SIP_Param_Clear() '   pulisce i parametri prima del caricamento
            SIP_Param_Assignments()

            ' On success the label shows just the file name from Get_FileName; on failure the
            ' saved state is restored before the message.
            If Param_File_Read(ParFile, 2, SIP_Header, SIP_Param) Then
                myParFile = Get_FileName(ParFile)
                Refresh_fgInfo()
            Else
                SIP_Param = prevParam
                SIP_Header = prevHeader
                myParFile = prevParFile
                MsgBox("Cannot read:  " + ParFile, MsgBoxStyle.Exclamation)
                Refresh_fgInfo()
            End If
            ' Set after Refresh_fgInfo because that method may replace the label with a generated
            ' name when the company has rights.
            lb_filename.Text = myParFile
            ' End of File open
        End If

        cmdOpen.Enabled = True
        cmdExit.Focus()


    End Sub
    ''' <summary>
    ''' Copies the edited company and signature text into SIP_Header before printing; in this form,
    ''' edits in these boxes reach the header only through this button.
    ''' </summary>
    Private Sub cmdPrint_Click(sender As Object, e As EventArgs) Handles cmdPrint.Click
        On Error Resume Next
        cmdPrint.Enabled = False

        SIP_Header.company = txt_company.Text.Trim
        SIP_Header.signature = txt_signature.Text.Trim

        Print_Document(110, 1, SIP_Header.company)

        cmdPrint.Enabled = True
        cmdExit.Focus()
    End Sub
    ''' <summary>
    ''' Builds tab-separated text with one line per grid row and five cells per line, then puts it
    ''' on the clipboard. Empty cells become a single space so columns stay aligned.
    ''' </summary>
    Private Sub cmdClip_Click(sender As Object, e As EventArgs) Handles cmdClip.Click
        Dim toClip As String = ""
        On Error Resume Next
        cmdClip.Enabled = False

        With fgInfo
            For idx As Integer = 0 To .Rows.Count - 1

                Select Case idx

                    ' Adds a blank line before each section header after the first. Refresh_fgInfo
                    ' builds rows 0-1 mainboard, 2-3 QS, 4 Temperature header, 5-21 Tref and
                    ' T1-T16, 22 Pressure header, 23-24 P1-P2 and 25 Controller header. Adding or
                    ' removing rows there shifts these indices.
                    Case 2, 4, 22, 25
                        toClip += vbNewLine
                    Case Else

                End Select

                If .Rows(idx).Cells(0).Value IsNot Nothing Then
                    toClip += .Rows(idx).Cells(0).Value.ToString + vbTab
                Else
                    toClip += " " + vbTab
                End If

                If .Rows(idx).Cells(1).Value IsNot Nothing Then
                    toClip += .Rows(idx).Cells(1).Value.ToString + vbTab
                Else
                    toClip += " " + vbTab
                End If

                If .Rows(idx).Cells(2).Value IsNot Nothing Then
                    toClip += .Rows(idx).Cells(2).Value.ToString + vbTab
                Else
                    toClip += " " + vbTab
                End If

                If .Rows(idx).Cells(3).Value IsNot Nothing Then
                    toClip += .Rows(idx).Cells(3).Value.ToString + vbTab
                Else
                    toClip += " " + vbTab
                End If

                If .Rows(idx).Cells(4).Value IsNot Nothing Then
                    toClip += .Rows(idx).Cells(4).Value.ToString + vbNewLine
                Else
                    toClip += " " + vbNewLine
                End If

            Next

        End With

        ' If another process holds the clipboard, the error is reported instead of the success
        ' message.
        Err.Clear()
        My.Computer.Clipboard.Clear()
        My.Computer.Clipboard.SetText(toClip, TextDataFormat.Text)
        If Err.Number = 0 Then
            MsgBox("Text sent to the Clipboard", MsgBoxStyle.Information, "")
        Else
            MsgBox("Cannot copy to the Clipboard", MsgBoxStyle.Exclamation, "")
        End If

        cmdClip.Enabled = True
        cmdExit.Focus()
    End Sub

    ''' <summary>
    ''' Escape closes the form, and FormClosing then restores psw.
    ''' </summary>
    Protected Overrides Sub OnKeyDown(kea As KeyEventArgs)
        On Error Resume Next
        Select Case kea.KeyCode
            Case Keys.Escape
                Me.Close()
        End Select
    End Sub
    Private Sub cmdExit_Click(sender As Object, e As EventArgs) Handles cmdExit.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Dragging by the title panel works only when movable is set; the press point inside the panel
    ''' is kept as the grab offset.
    ''' </summary>
    Private Sub pnlMe_MouseDown(sender As Object, e As MouseEventArgs) Handles pnlMe.MouseDown
        If Not movable Then Exit Sub
        MouseButton = e.Button
        CurrentPosition.X = e.X
        CurrentPosition.Y = e.Y
    End Sub
    ''' <summary>
    ''' While the left button is held, the form is placed so the grab point stays under the cursor.
    ''' For example, a press at (40, 10) with the cursor at screen (500, 300) puts Left at 460 and
    ''' Top at 290.
    ''' </summary>
    Private Sub pnlMe_MouseMove(sender As Object, e As MouseEventArgs) Handles pnlMe.MouseMove
        If Not movable Then Exit Sub
        Select Case MouseButton
            Case MouseButtons.Left
                Me.Top = Cursor.Position.Y - CurrentPosition.Y
                Me.Left = Cursor.Position.X - CurrentPosition.X
            Case MouseButtons.None
                Exit Sub
        End Select
    End Sub
    Private Sub pnlMe_MouseUp(sender As Object, e As MouseEventArgs) Handles pnlMe.MouseUp
        If Not movable Then Exit Sub
        MouseButton = MouseButtons.None
    End Sub
    ''' <summary>
    ''' Swaps the cmdExit image to index 1 while hovered and back to 0 on leave.
    ''' </summary>
    Private Sub cmdExit_MouseEnter(sender As Object, e As EventArgs) Handles cmdExit.MouseEnter
        cmdExit.ImageIndex = 1
    End Sub
    Private Sub cmdExit_MouseLeave(sender As Object, e As EventArgs) Handles cmdExit.MouseLeave
        cmdExit.ImageIndex = 0
    End Sub

End Class
