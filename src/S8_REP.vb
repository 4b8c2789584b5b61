' Fills an RTF report mask with data from the current recording, shows one tab per report page,
' and then prints those pages or copies one of them. Opening the form saves and replaces psw. Its
' first activation runs Report_Clear and then Report_Show, which loads the mask (Report_Read),
' splits it into a front-page template and a data-page template, and expands each template's #
' tags (Report_Convert, Find_and_Convert, Convert_Text, Convert_Input). Images such as graphs and
' colored input lines are placed on the system clipboard and pasted into the rtb_convert work box,
' whose RTF is then copied to the page's own box. The 1-based tables PageValid, TabValid,
' input_idx and print_idx link pages, tabs, inputs and print order, and printing renders each
' chosen page through EM_FORMATRANGE in the PrintPage handler.
Imports System.Runtime.InteropServices 'add for Sendmessage, Structures
Imports System.Runtime.InteropServices.Marshal
Imports System.IO.Path

Partial Friend Class S8_REP
    Inherits System.Windows.Forms.Form
	Private Structure value_struct
		Dim found As Boolean
		Dim in_text As String
		Dim out_text As String
		Dim datapage As Integer
		Dim sPosition As Integer
		Dim sLength As Integer
		Dim flag As Integer
	End Structure

	Private value As value_struct

	''' <summary>
	''' Offset of the mouse inside pnlMe at the moment the left button went down; the drag handler
	''' subtracts it from the screen cursor position to place the form.
	''' </summary>
	Private CurrentPosition As New Point
	Private MouseButton As MouseButtons = System.Windows.Forms.MouseButtons.None
	Private MouseDataGrid As Integer
	Private MouseLocation As DataGridViewCellMouseEventArgs
	''' <summary>
	''' Set by the first Activated event so the report is built only once per opening; cleared again
	''' on closing.
	''' </summary>
	Private FormLoaded As Boolean = False
	''' <summary>
	''' Value of the shared psw before this form set its own; FormClosing restores it.
	''' </summary>
	Private prev_psw As Integer
    ''' <summary>
    ''' Recording index copied from work_Ano at load; every Hmach, Hinfo, Hitem, Hcomment and
    ''' ActFile lookup in this form uses it.
    ''' </summary>
    Private Ano As Integer
	''' <summary>
	''' input_idx(1..input_max) lists the Hitem indices (0 to 17) of the inputs that are shown, in
	''' item order; slot 0 is not used.
	''' </summary>
	Private input_max As Integer, input_idx(18) As Integer

	Private PrPageIndex As Integer
	Private prBrushBlack As New System.Drawing.SolidBrush(Drawing.Color.Black)
	Private prFont As Font 'Printfont
	''' <summary>
	''' Printable area in hundredths of an inch, set by Print from the page bounds minus the
	''' margins.
	''' </summary>
	Private prLeft As Integer, prRight As Integer, prTop As Integer, prBottom As Integer
	''' <summary>
	''' Progress counter; each finished page adds 10.
	''' </summary>
	Private prgCnt As Integer
	Private RepCnt As Integer, RepStatus As Integer
	''' <summary>
	''' Start time in ticks (100 ns each) for the build time shown in lbTime.
	''' </summary>
	Private rep_time As Long
	''' <summary>
	''' Mask, variable and error colors, converted from the stored OLE values at the start of
	''' Report_Convert.
	''' </summary>
	Private MskCol As Color, VarCol As Color, ErrCol As Color

	''' <summary>
	''' Only PageType(1) is set, to cFrontPage; pages after it are filled from the data-page
	''' template.
	''' </summary>
	Private Const cFrontPage As Integer = 1
	Private Const cDataPage As Integer = 2
    ''' <summary>
    ''' Number of report pages: 0 after Report_Clear, then 1 front page plus 2, 3 or 6 data pages
    ''' from Report_Convert.
    ''' </summary>
    Private PageCount As Integer
    Private PageType(10) As Integer
	''' <summary>
	''' TabValid(n) becomes True once tab page n has been created, and it survives rebuilds, so
	''' Add_tabPage never adds the same page twice.
	''' </summary>
	Private TabValid(10) As Boolean
	''' <summary>
	''' PageValid(n) is True once page n holds converted text; it controls tab selection, clipboard
	''' copy and printing.
	''' </summary>
	Private PageValid(10) As Boolean
	''' <summary>
	''' Per data page: the two scale codes passed to Refresh_Graph_Print for #GR_PART, and the tab
	''' caption; indices 2 to 7 are used.
	''' </summary>
	Private PageView(10) As Short, PageScaleT(10) As Short, PageScaleP(10) As Short, PageHeader(10) As String
	''' <summary>
	''' print_idx(1..print_max) lists the page numbers chosen for printing, so printed page n is tab
	''' print_idx(n).
	''' </summary>
	Private print_max As Integer, print_idx(10) As Integer
    ''' <summary>
    ''' Small bitmap, sized like picLine, on which Convert_Input draws an input's colored line
    ''' before pasting it.
    ''' </summary>
    Private LineBmp As Bitmap
    Private LineGrf As Graphics
    ''' <summary>
    ''' RTF of the front-page and data-page templates cut from the mask; each rendered page starts
    ''' from a fresh copy.
    ''' </summary>
    Private TFront As String, TData As String

    ''' <summary>
    ''' Tab pages 2 to 7, with their boxes, panels and print check boxes, are built at run time by
    ''' Add_tabPage; page 1 uses the designer controls rtb_1, pnl_1 and chk_1.
    ''' </summary>
    Private tabPage_2 As TabPage, tabPage_3 As TabPage, tabPage_4 As TabPage
    Private tabPage_5 As TabPage, tabPage_6 As TabPage, tabPage_7 As TabPage
    Private rtb_2 As RichTextBox, rtb_3 As RichTextBox, rtb_4 As RichTextBox
    Private rtb_5 As RichTextBox, rtb_6 As RichTextBox, rtb_7 As RichTextBox
    Private pnl_2 As Panel, pnl_3 As Panel, pnl_4 As Panel
    Private pnl_5 As Panel, pnl_6 As Panel, pnl_7 As Panel
    Private chk_2 As CheckBox, chk_3 As CheckBox, chk_4 As CheckBox
    Private chk_5 As CheckBox, chk_6 As CheckBox, chk_7 As CheckBox

	''' <summary>
	''' Sizes and places the form, prepares the shared graph bitmap and the line bitmap, and resets
	''' page state; the report itself is built later, in Activated.
	''' </summary>
	Private Sub S8_REP_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		On Error Resume Next

		FormLoaded = False

        ' psw is shared, so the previous value is kept for FormClosing to restore.
        prev_psw = psw
		psw = 180
		Ano = work_Ano

		With Me
			' The form is at least 97% of the screen height, right-aligned to MainRight and 1% of
			' the screen height below the top edge.
			Dim min_hgt As Integer = CInt(0.97 * MScreen.Height)
			If .Height < min_hgt Then .Height = min_hgt
			.Left = MainRight - .Width
			.Top = CInt(0.01 * MScreen.Height)
			.BackColor = cSettForm
			' TabControl fills the space down to the status bar and leaves a 12-pixel gap.
			.TabControl.Height = .Height - .TabControl.Top - .sb.Height - 12
			S8_SUBS.Init_Panel_Color(.pnlMe, cSettMe, cSettMeEnd, 4)							'top- menu bar with buttons

			.cmdExit.Left = .pnlMe.Width - .cmdExit.Width - 6
			.cmdExit.Visible = True
            S8_SUBS.Make_button_transparent(.cmdHelp)

            ' The print and clipboard buttons stay hidden until Activated has built the report
            ' successfully.
            .cmdPrint.Visible = False
            .cmdClip.Visible = False

            ' HelpLang 1 switches the tooltips to German.
            If HelpLang = 1 Then
                .sb.Items("sb_open").ToolTipText = " Vorlage für den Prüfbericht öffnen "
                .sb.Items("sb_masktext").ToolTipText = " Farbe auswählen für Masken-Text "
                .sb.Items("sb_variables").ToolTipText = " Farbe auswählen für Variablen "
                .sb.Items("sb_errors").ToolTipText = " Farbe auswählen für Fehlermeldungen "
                .sb.Items("sb_page").ToolTipText = " Seite einrichten "
                .ToolTip1.SetToolTip(.cmdPrint, " Bericht drucken ")
                .ToolTip1.SetToolTip(.cmdClip, " Diese Seite in die Zwischenablage kopieren ")

            End If


            With S8_WORK
                ' RepBmp holds the composed graph: the three print pictures side by side, with
                ' picTime_print under the curve. Its width is therefore the sum of the three
                ' widths, and its height is the curve height plus the time-axis height.
                Dim gr_hgt As Integer = .picCurve_print.Height + .picTime_print.Height
                Dim gr_wid As Integer = .picScaleT_print.Width + .picCurve_print.Width + .picScaleP_print.Width
                S8_GRSUB.RepBmp = New Bitmap(gr_wid, gr_hgt)
                S8_GRSUB.RepGrf = Graphics.FromImage(S8_GRSUB.RepBmp)
            End With

            LineBmp = New Bitmap(.picLine.Width, .picLine.Height)
            LineGrf = Graphics.FromImage(LineBmp)
            ' lbTime sits at the bottom of pnlCmdGraph and later shows the build time in seconds.
            .lbTime.Top = .pnlCmdGraph.Height - .lbTime.Height
            .lbTime.Text = ""

            Dim p As Integer
            ' Pages are numbered 1 to 7; index 0 of these arrays is not used.
            For p = 1 To 7
                TabValid(p) = False
                PageValid(p) = False
            Next p

            ' Repeat state starts off, with its check box hidden and its timer stopped.
            RepCnt = 0
            RepStatus = 0   '0 = not repeating
            .chkRepeat.Visible = False
            .chkRepeat.Checked = False
            .TimerReport.Enabled = False


            Call Show_RepPanels()

			.cmdHelp.Visible = True
			next_branch = 0
			.Refresh()
		End With

	End Sub

    ''' <summary>
    ''' Activated fires each time the form gets focus; FormLoaded limits the build to the first
    ''' activation.
    ''' </summary>
    Private Sub S8_REP_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

        If FormLoaded Then Exit Sub
        FormLoaded = True

        Call Report_Clear()

        ' Report_Show closes the form itself when it fails, so the buttons are shown only on
        ' success.
        If Report_Show() Then

            With Me
                Call Show_RepPanels()
                .cmdPrint.Visible = True
                .cmdClip.Visible = True

            End With

        End If

    End Sub

    ''' <summary>
    ''' Releases rep_busy, which Report_Convert sets, and restores the psw saved at load.
    ''' </summary>
    Private Sub S8_REP_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        FormLoaded = False
        rep_busy = False
        psw = prev_psw
    End Sub

    Protected Overrides Sub OnKeyDown(ByVal kea As System.Windows.Forms.KeyEventArgs)
        Select Case kea.KeyCode
            Case Keys.Escape : Me.Close() : Me.Dispose()
        End Select
    End Sub

	Public Sub cmdHelp_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles cmdHelp.Click
		S8_SUBS.HelpManual(HelpLang)
	End Sub

    ''' <summary>
    ''' Copies the selected tab's page as RTF. Tab index 0 is page 1, and a page that hasn't been
    ''' converted yet only gets a prompt.
    ''' </summary>
    Private Sub cmdClip_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdClip.Click

        Try
            Dim NewPage As Integer = TabControl.SelectedIndex + 1

            If PageValid(NewPage) = False Then
                MsgBox("Nothing selected?", vbQuestion)
                Exit Sub
            End If

            My.Computer.Clipboard.Clear()
            Select Case NewPage
                Case 1 : My.Computer.Clipboard.SetText(rtb_1.Rtf, TextDataFormat.Rtf)
                Case 2 : My.Computer.Clipboard.SetText(rtb_2.Rtf, TextDataFormat.Rtf)
                Case 3 : My.Computer.Clipboard.SetText(rtb_3.Rtf, TextDataFormat.Rtf)
                Case 4 : My.Computer.Clipboard.SetText(rtb_4.Rtf, TextDataFormat.Rtf)
                Case 5 : My.Computer.Clipboard.SetText(rtb_5.Rtf, TextDataFormat.Rtf)
                Case 6 : My.Computer.Clipboard.SetText(rtb_6.Rtf, TextDataFormat.Rtf)
                Case 7 : My.Computer.Clipboard.SetText(rtb_7.Rtf, TextDataFormat.Rtf)
            End Select

            MsgBox("Page sent to the Clipboard", MsgBoxStyle.Information)

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Lets the user pick the mask file through sOpen, starting at the current RepFile when that
    ''' file exists and at myPath otherwise. Returns True whenever sOpen.ok is set, even if the same
    ''' file was picked again; RepFile changes and User_modified is raised only for a different
    ''' name.
    ''' </summary>
    Public Function Mask_Open_Dialog() As Boolean

        Mask_Open_Dialog = False

        sOpen.DefaultExt = "rtf"
        sOpen.Title = "Select a Report-mask  (.rtf)"
        sOpen.Filter = "*.rtf"
        If System.IO.File.Exists(RepFile) Then
            sOpen.FileName = RepFile
            sOpen.DefaultPath = Get_Path(RepFile)
        Else
            sOpen.FileName = ""
            sOpen.DefaultPath = myPath
        End If

        Menu_Branch(250)
        If sOpen.ok Then

            If RepFile <> sOpen.FileName Then
                RepFile = sOpen.FileName
                User_modified = True
            End If
            Mask_Open_Dialog = True
        End If

    End Function

    Private Sub sb_open_Click(ByVal sender As Object, ByVal e As EventArgs) Handles sb_open.Click
        ' The button is disabled while the dialog and the rebuild run, so it can't be clicked
        ' again during the pass.
        sb_open.Enabled = False
        If Mask_Open_Dialog() = True Then
            ' A new mask rebuilds the whole report; if the rebuild fails, Report_Show closes the
            ' form.
            Show_RepPanels()
            Report_Clear()
            Call Report_Show()
        End If
        sb_open.Enabled = True
    End Sub

    ''' <summary>
    ''' Colors are kept as OLE integers. Only an actual change marks the settings as modified and
    ''' rebuilds the report, so the new color reaches every page.
    ''' </summary>
    Private Sub sb_masktext_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles sb_masktext.Click

        Dim prev_col As Integer = RepMskCol

        sb_masktext.Enabled = False
        RepMskCol = Color_Dialog(RepMskCol)
        If prev_col <> RepMskCol Then
            User_modified = True
            Call Show_RepPanels()
            Call Report_Clear()
            Call Report_Show()
        End If
        sb_masktext.Enabled = True

    End Sub

    ''' <summary>
    ''' Same flow as the mask color, for the color of replaced values.
    ''' </summary>
    Private Sub sb_variables_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles sb_variables.Click

        Dim prev_col As Integer = RepVarCol

        sb_variables.Enabled = False
        RepVarCol = Color_Dialog(RepVarCol)
        If prev_col <> RepVarCol Then
            User_modified = True
            Call Show_RepPanels()
            Call Report_Clear()
            Call Report_Show()
        End If
        sb_variables.Enabled = True

    End Sub

    ''' <summary>
    ''' Same flow, for the color of the ??? markers written when an image can't be pasted.
    ''' </summary>
    Private Sub sb_errors_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles sb_errors.Click

        Dim prev_col As Integer = RepErrCol

        sb_errors.Enabled = False
        RepErrCol = Color_Dialog(RepErrCol)
        If prev_col <> RepErrCol Then
            User_modified = True
            Call Show_RepPanels()
            Call Report_Clear()
            Call Report_Show()
        End If
        sb_errors.Enabled = True

    End Sub

    ''' <summary>
    ''' Shows the mask file name and the three current colors on the status bar items.
    ''' </summary>
    Private Sub Show_RepPanels()

        On Error Resume Next

        With Me
            .sb.Items("sb_open").Text = "   " & Get_FileName(RepFile) & "   "
            .sb.Items("sb_masktext").ForeColor = ColorTranslator.FromOle(RepMskCol)
            .sb.Items("sb_variables").ForeColor = ColorTranslator.FromOle(RepVarCol)
            .sb.Items("sb_errors").ForeColor = ColorTranslator.FromOle(RepErrCol)
        End With

    End Sub

    ''' <summary>
    ''' Resets the view before a build: hides the tabs, resets the progress bar and empties the mask
    ''' and work boxes. The progress maximum leaves 10 steps per page: 71 for 7 pages with pressure
    ''' data, 41 for at most 4 pages otherwise. Tab pages already created, and their text, stay
    ''' until they are overwritten.
    ''' </summary>
    Private Sub Report_Clear()

        On Error Resume Next

        With Me

            .TabControl.Visible = False
            prgCnt = 0
            .prgBar.Value = 0
            If Hmach(Ano).press_exists Then
                .prgBar.Maximum = 71
            Else
                .prgBar.Maximum = 41
            End If
            .prgBar.Visible = True

            PageCount = 0

            .rtb_mask.Clear()
            .rtb_convert.Clear()
            .Refresh()

        End With

    End Sub

    ''' <summary>
    ''' Runs Report_Read and then Report_Convert; if either one fails, it returns False and closes
    ''' and disposes the form. On success it shows the elapsed time, hides the progress bar and
    ''' selects the first tab.
    ''' </summary>
    Private Function Report_Show() As Boolean

        On Error Resume Next

        Dim i As Integer

        With Me

            .TabControl.Enabled = False

            rep_time = Now.Ticks
            Report_Show = True
            For i = 1 To 7
                ' Every page counts as invalid during the build, so tab selection, copy and print
                ' ignore pages that are only half built.
                PageValid(i) = False
            Next i

            If Report_Read() = False Then
                Report_Show = False
                Me.Close() : Me.Dispose()
                Exit Function
            End If

            If Report_Convert() = False Then
                Report_Show = False
                Me.Close() : Me.Dispose()
                Exit Function
            End If

            ' Ticks are 100 ns, so dividing by 10,000,000 gives seconds; 25,000,000 ticks show as
            ' 2.5.
            .lbTime.Text = Format((Now.Ticks - rep_time) / 10000000.0, "###0.0")

            .prgBar.Visible = False
            .TabControl.Enabled = True
            .TabControl.Visible = True

            .TabControl.SelectTab(0)

        End With

    End Function

    ''' <summary>
    ''' Makes sure a mask exists, asking for one when CheckFile rejects RepFile, then loads it into
    ''' rtb_mask and paints all of its text in the mask color, so any text not replaced later keeps
    ''' that color. Any exception, such as a failed load, leaves the result False.
    ''' </summary>
    Private Function Report_Read() As Boolean

        Report_Read = False

        Try
            If CheckFile(RepFile) = False Then
                If Mask_Open_Dialog() = False Then GoTo out
            End If

            With rtb_mask
                .Clear()
                .Rtf = ""
                .Text = ""
                .LoadFile(RepFile, RichTextBoxStreamType.RichText)
                .SelectionStart = 0
                .SelectionLength = Len(.Text)
                .SelectionColor = ColorTranslator.FromOle(RepMskCol)
            End With

            Report_Read = True

        Catch ex As Exception

        End Try
out:
    End Function

	''' <summary>
	''' Checks the mask structure, cuts the two templates, creates the tab pages and picks the shown
	''' inputs. It then expands the front page into rtb_1 and each data page into rtb_2 onward.
	''' Returns False on a missing section, a wrong type or version, or any exception.
	''' </summary>
	Private Function Report_Convert() As Boolean

		Report_Convert = False

		MskCol = ColorTranslator.FromOle(RepMskCol)
		VarCol = ColorTranslator.FromOle(RepVarCol)
		ErrCol = ColorTranslator.FromOle(RepErrCol)

		Dim i As Integer, j As Integer, k As Integer
		Dim pt As Integer
        Dim ep_FrontSt As Integer, ep_FrontEnd As Integer, ep_DataSt As Integer, ep_DataEnd As Integer, ep_DataEnd2 As Integer
		Dim pagenum As Integer, l As Integer, ok As Boolean
		Dim txt As String, TypeError As String, status As Boolean
		Dim rh_defs As Boolean = False

        rep_busy = True

        Try

            With rtb_mask

                'check mask  (definitions)
                txt = "@:definitions"
                ' Markers must come in the order @:definitions, @:frontpage, @:datapage, @:end,
                ' and each search starts after the previous marker's line. When one is missing, pt
                ' stays negative and txt still names that marker for the message below.
                pt = .Find(txt, 0, RichTextBoxFinds.None)
                If pt >= 0 Then
                    .Select(pt, 1)
                    ' The font found at the definitions marker is kept as the print font.
                    prFont = .SelectionFont

                    i = .GetLineFromCharIndex(pt)
                    j = .GetFirstCharIndexFromLine(i)
                    ' Each section's content starts on the line after its marker and ends at the
                    ' line break before the next marker.
                    ep_FrontSt = .GetFirstCharIndexFromLine(i + 1)

                    'check mask frontpage
                    txt = "@:frontpage"
                    pt = .Find(txt, ep_FrontSt, RichTextBoxFinds.None)
                    If pt >= 0 Then
                        i = .GetLineFromCharIndex(pt)
                        ep_FrontEnd = .GetFirstCharIndexFromLine(i) - 1
                        ep_DataSt = .GetFirstCharIndexFromLine(i + 1)

                        'check mask datapage
                        txt = "@:datapage"
                        pt = .Find(txt, ep_DataSt, RichTextBoxFinds.None)
                        If pt >= 0 Then
                            i = .GetLineFromCharIndex(pt)
                            ep_DataEnd = .GetFirstCharIndexFromLine(i) - 1
                            k = .GetFirstCharIndexFromLine(i + 1)

                            txt = "@:end"
                            pt = .Find(txt, k, RichTextBoxFinds.None)
                            If pt >= 0 Then
                                i = .GetLineFromCharIndex(pt)
                                ep_DataEnd2 = .GetFirstCharIndexFromLine(i) - 1
                            End If

                        End If

                    End If

                End If

                If pt < 0 Then MsgBox("missing section:   " & txt & "    ", MsgBoxStyle.Information, RepFile) : GoTo out

                'check type- and version in mask
                .Select(ep_FrontSt, ep_FrontEnd - ep_FrontSt)
                txt = .SelectedText
                TypeError = LCase(Get_Definitions(txt, "type::"))
                ' The type value must contain the expected product keyword; case is ignored.
                If InStr(1, TypeError, "torrirel") = 0 Then MsgBox("this isn't a mask for TORRIREL!  ", MsgBoxStyle.Information, RepFile) : GoTo out
                TypeError = LCase(Get_Definitions(txt, "version::"))
                ' The version value only has to contain the character 8 somewhere, so 8 and 8.2
                ' both pass.
                If InStr(1, TypeError, "8") = 0 Then MsgBox("check version of mask (8)  ", MsgBoxStyle.Information, RepFile) : GoTo out

                TFront = "" : TData = ""
                Dim AllText As String = .Text.ToLower

                ' Each template starts one character early, at the line break that ends its marker
                ' line, and stops before the break ahead of the next marker. Example: @:frontpage
                ' ends with a break at 61, the content AB plus its break fills 62 to 64, and
                ' @:datapage starts at 65. Then ep_DataSt is 62, ep_DataEnd is 64, and Select(61,
                ' 3) takes the break plus AB.
                .Select(ep_DataSt - 1, ep_DataEnd - ep_DataSt + 1)
                TFront = .SelectedRtf
                .Select(k - 1, ep_DataEnd2 - k + 1)
                TData = .SelectedRtf
                .SelectionLength = 0

            End With

            PageCount = 1 '>= 1
            PageType(PageCount) = cFrontPage

            ' l is the number of data pages: 6 with pressure data, 3 without pressure when
            ' File_upgrade is False, and 2 otherwise. Each page pairs a temperature scale code
            ' with a pressure scale code (0 when there is no pressure), and its caption names the
            ' units it shows.
            If Hmach(Ano).press_exists Then
                l = 6
                PageView(2) = 1 : PageScaleT(2) = 1 : PageScaleP(2) = 4
                PageHeader(2) = "     °C,   bar   "
                PageView(3) = 1 : PageScaleT(3) = 2 : PageScaleP(3) = 4
                PageHeader(3) = "    ±°C,   bar   "
                PageView(4) = 1 : PageScaleT(4) = 3 : PageScaleP(4) = 4
                PageHeader(4) = "   °C/s,   bar   "
                PageView(5) = 1 : PageScaleT(5) = 1 : PageScaleP(5) = 5
                PageHeader(5) = "    °C,   bar/s  "
                PageView(6) = 1 : PageScaleT(6) = 2 : PageScaleP(6) = 5
                PageHeader(6) = "   ±°C,   bar/s  "
                PageView(7) = 1 : PageScaleT(7) = 3 : PageScaleP(7) = 5
                PageHeader(7) = "  °C/s,   bar/s  "

            ElseIf Hmach(Ano).File_upgrade = False Then
                l = 3
                PageView(2) = 1 : PageScaleT(2) = 1 : PageScaleP(2) = 0
                PageHeader(2) = "      °C      "
                PageView(3) = 1 : PageScaleT(3) = 2 : PageScaleP(3) = 0
                PageHeader(3) = "     ±°C      "
                PageView(4) = 1 : PageScaleT(4) = 3 : PageScaleP(4) = 0
                PageHeader(4) = "    °C/s      "

            Else
                l = 2
                PageView(2) = 1 : PageScaleT(2) = 1 : PageScaleP(2) = 0
                PageHeader(2) = "      °C      "
                PageView(3) = 1 : PageScaleT(3) = 2 : PageScaleP(3) = 0
                PageHeader(3) = "     ±°C      "

            End If

            ' PageCount is the front page plus the data pages: 7, 4 or 3.
            PageCount = PageCount + l

            With TabControl
                .SuspendLayout()

                'add all tabpages
                If PageCount > 1 Then
                    For j = 2 To PageCount
                        txt = PageHeader(j)
                        Select Case j
                            Case 2
                                Add_tabPage(2, txt, "TabPage_2", tabPage_2, "rtb_2", rtb_2, "pnl_2", pnl_2, "chk_2", chk_2)
                            Case 3
                                Add_tabPage(3, txt, "TabPage_3", tabPage_3, "rtb_3", rtb_3, "pnl_3", pnl_3, "chk_3", chk_3)
                            Case 4
                                Add_tabPage(4, txt, "TabPage_4", tabPage_4, "rtb_4", rtb_4, "pnl_4", pnl_4, "chk_4", chk_4)
                            Case 5
                                Add_tabPage(5, txt, "TabPage_5", tabPage_5, "rtb_5", rtb_5, "pnl_5", pnl_5, "chk_5", chk_5)
                            Case 6
                                Add_tabPage(6, txt, "TabPage_6", tabPage_6, "rtb_6", rtb_6, "pnl_6", pnl_6, "chk_6", chk_6)
                            Case 7
                                Add_tabPage(7, txt, "TabPage_7", tabPage_7, "rtb_7", rtb_7, "pnl_7", pnl_7, "chk_7", chk_7)
                        End Select
                    Next j
                End If

                .ResumeLayout()
                Me.Refresh()

            End With

            'check which curves will be printed
            input_max = 0
            ' Inputs with itype 1 to 4 and a color other than CuNone are numbered in item order,
            ' so #INPUT_n refers to the n-th such item. Example: if items 0, 2 and 5 qualify,
            ' input_max is 3 and #INPUT_02 shows item 2.
            For i = 0 To 17
                ok = False
                Select Case Hitem(Ano, i).itype
                    Case 1
                        ok = True
                    Case 2
                        ok = True
                    Case 3
                        ok = True
                    Case 4
                        ok = True
                End Select
                If ok = True And Hitem(Ano, i).scolor <> CuNone Then
                    input_max = input_max + 1
                    input_idx(input_max) = i
                End If
            Next i

            ' Page 1 is built from the front-page template.
            k = 1
            With rtb_convert
                .SuspendLayout()
                .Clear()
                .Rtf = TFront
                ' Scans backward over every position. Find from i returns the first tag at or
                ' after i, and tags further right were already replaced, so each tag is handled
                ' when i reaches its start. A replacement only moves text at or after i, so
                ' positions still to visit stay valid. The start value is read once, so growth of
                ' the text doesn't change the loop.
                For i = .TextLength - 1 To 0 Step -1
                    Call Find_and_Convert(i, k)
                Next i

                ' rtb_1 receives the finished RTF, and rtb_convert is reused for the next page.
                rtb_1.Rtf = .Rtf
            End With
            rtb_1.Visible = True
            PageValid(k) = True
            prgCnt = prgCnt + 10
            ' The value is advanced only while it stays within Maximum, since a ProgressBar
            ' rejects larger values.
            If prgCnt <= prgBar.Maximum Then prgBar.Value = prgCnt

            ' Data pages 2 to l + 1 each start from the same data template; the page number k
            ' selects the scale pair used by #GR_PART.
            For k = 2 To l + 1

                With rtb_convert
                    .SuspendLayout()
                    .Clear()
                    .Rtf = TData
                    For i = .TextLength - 1 To 0 Step -1
                        Call Find_and_Convert(i, k)
                    Next i
                    Select Case k
                        Case 2 : rtb_2.Rtf = .Rtf
                        Case 3 : rtb_3.Rtf = .Rtf
                        Case 4 : rtb_4.Rtf = .Rtf
                        Case 5 : rtb_5.Rtf = .Rtf
                        Case 6 : rtb_6.Rtf = .Rtf
                        Case 7 : rtb_7.Rtf = .Rtf
                    End Select
                End With

                PageValid(k) = True
                prgCnt = prgCnt + 10
                If prgCnt <= prgBar.Maximum Then prgBar.Value = prgCnt

            Next k

            Report_Convert = True

            ' rep_busy is cleared only here and in FormClosing.
            rep_busy = False

        Catch ex As Exception
        End Try
out:
    End Function

    ''' <summary>
    ''' Creates tab page ix with a docked panel holding a print check box and a rich text box that
    ''' fills the page; the panel and check box copy their look from page 1's pnl_1 and chk_1. The
    ''' new controls are returned through the ByRef arguments into the form fields used by the
    ''' convert, copy and print code. TabValid is set before creation, so a creation that fails
    ''' partway is not attempted again.
    ''' </summary>
    Private Sub Add_tabPage(ByVal ix As Integer, ByVal txt As String, _
    ByVal tabName As String, ByRef tabP As TabPage, _
    ByVal rtbName As String, ByRef rtb As RichTextBox, _
    ByVal pnlName As String, ByRef pnl As Panel, _
    ByVal chkName As String, ByRef chk As CheckBox)

        If TabValid(ix) Then Exit Sub

        TabValid(ix) = True

        Try

            tabP = New TabPage
            pnl = New Panel
            chk = New CheckBox
            rtb = New RichTextBox

            With Me
                ' The box is added before the panel. With docking, the control added later docks
                ' first, so the panel takes its edge and the box fills the rest.
                .TabControl.Controls.Add(tabP)
                tabP.Controls.Add(rtb)
                tabP.Controls.Add(pnl)

                pnl.Controls.Add(chk)

                tabP.Location = New System.Drawing.Point(4, 22)
                tabP.Name = tabName
                tabP.Padding = New System.Windows.Forms.Padding(3)
                tabP.Size = New System.Drawing.Size(722, 400)
                tabP.UseVisualStyleBackColor = True
                tabP.Text = txt

                pnl.Name = pnlName
                pnl.Height = .pnl_1.Height
                pnl.BackColor = .pnl_1.BackColor
                pnl.Dock = .pnl_1.Dock
                pnl.Visible = True

                chk.Name = chkName
                chk.AutoSize = .chk_1.AutoSize
                chk.Height = .chk_1.Height
                chk.Width = .chk_1.Width
                chk.Font = .chk_1.Font
                chk.Dock = .chk_1.Dock
                chk.Text = .chk_1.Text
                chk.Location = .chk_1.Location
                chk.CheckAlign = .chk_1.CheckAlign
                chk.TextAlign = .chk_1.TextAlign
                chk.ForeColor = .chk_1.ForeColor
                chk.BackColor = .chk_1.BackColor
                If HelpLang = 1 Then .ToolTip1.SetToolTip(chk, " diese Seite drucken ")
                ' New pages start out marked for printing.
                chk.Checked = True
                chk.Visible = True

                rtb.BackColor = Color.White
                rtb.CausesValidation = False
                rtb.DetectUrls = False
                rtb.Dock = DockStyle.Fill
                rtb.Font = New System.Drawing.Font("Arial", 9.75!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
                rtb.ForeColor = Color.Black
                rtb.HideSelection = False
                rtb.Location = New Point(3, 3)
                rtb.Name = rtbName
                rtb.ShortcutsEnabled = False
                rtb.TabStop = False
                rtb.Text = ""
                rtb.Visible = True
                rtb.WordWrap = False
                rtb.BorderStyle = BorderStyle.None
                rtb.ReadOnly = False

            End With

        Catch ex As Exception
        End Try

	End Sub

	''' <summary>
	''' Returns the value after key sx in Gtx: leading spaces and tabs are skipped, and the value
	''' runs up to the next CR, LF or tab, or to the end of the text. Returns an empty string when
	''' the key is absent. Example: version:: followed by a tab, 8, a tab and x gives 8. The end
	''' scan begins one character past p, so the character at p is always included.
	''' </summary>
	Private Function Get_Definitions(ByVal Gtx As String, ByVal sx As String) As String
		On Error Resume Next

		Dim i As Integer, j As Integer

		Dim Text As String = LCase(Gtx)
		Dim Str As String = LCase(sx)
		' The key is matched ignoring case, but the value is cut from the original text. For
		' example, "Type::  TORRIREL 8" with key "type::" returns "TORRIREL 8".
		Dim p As Integer = InStr(1, Text, Str)

		If p = 0 Then Get_Definitions = "" : Exit Function
		p = p + Len(Str)

        Do

            If Mid(Gtx, p, 1) = Space(1) Then
                p = p + 1

            ElseIf Mid(Gtx, p, 1) = vbTab Then
                p = p + 1

            Else
                Exit Do
            End If

        Loop

        j = p + 1

        Do Until j > Len(Gtx)

            If Mid(Gtx, j, 1) = vbCr Then Exit Do               '(0d)
            If Mid(Gtx, j, 1) = vbLf Then Exit Do               '(0a)
            If Mid(Gtx, j, 1) = vbTab Then Exit Do             '(09) tab

            j = j + 1

        Loop

        Get_Definitions = Mid(Gtx, p, j - p)

	End Function

	''' <summary>
	''' Replaces the tags that start at or after position si in rtb_convert with values of recording
	''' Ano, for page dp. Plain values go through Convert_Text, #INPUT_nn tags through
	''' Convert_Input, and the two graph tags are replaced by pasted bitmaps. Matching ignores case
	''' because MatchCase isn't set.
	''' </summary>
	Private Sub Find_and_Convert(ByVal si As Integer, ByVal dp As Integer)
		Dim pt As Integer, txt As String

        Try

        With rtb_convert

            pt = .Find("#SITE", si, RichTextBoxFinds.None)
            ' The length passed is the tag's own length, so only the tag is replaced: #SITE is 5
            ' characters, #APPAR is 6, and so on.
            If pt >= 0 Then Call Convert_Text(pt, 5, Hinfo(Ano).Site)

            pt = .Find("#APPAR", si, RichTextBoxFinds.None)
            If pt >= 0 Then Call Convert_Text(pt, 6, Hinfo(Ano).Appar)

            pt = .Find("#PLANT", si, RichTextBoxFinds.None)
            If pt >= 0 Then Call Convert_Text(pt, 6, Hinfo(Ano).Plant)

            pt = .Find("#EMAIL", si, RichTextBoxFinds.None)
            If pt >= 0 Then Call Convert_Text(pt, 6, Hinfo(Ano).Email)

            pt = .Find("#TORRIREL", si, RichTextBoxFinds.None)
            If pt >= 0 Then Call Convert_Text(pt, 9, Hinfo(Ano).Torrirel)

            pt = .Find("#PREFIX", si, RichTextBoxFinds.None)
            If pt >= 0 Then Call Convert_Text(pt, 7, Hinfo(Ano).Prefix)

            pt = .Find("#PRODUCT", si, RichTextBoxFinds.None)
            If pt >= 0 Then Call Convert_Text(pt, 8, Hinfo(Ano).Product)

            pt = .Find("#VERSION", si, RichTextBoxFinds.None)
            ' #VERSION becomes a fixed label followed by a constant written in hexadecimal.
            If pt >= 0 Then Call Convert_Text(pt, 8, "Torrirel " & Hex(9473US))

            pt = .Find("#PRIDATE", si, RichTextBoxFinds.None)
            If pt >= 0 Then Call Convert_Text(pt, 8, Now.ToShortDateString)

            pt = .Find("#CREDATE", si, RichTextBoxFinds.None)
            If pt >= 0 Then Call Convert_Text(pt, 8, Hmach(Ano).init_date.ToShortDateString)

            pt = .Find("#CUSTOMER", si, RichTextBoxFinds.None)
            If pt >= 0 Then Call Convert_Text(pt, 9, Hinfo(Ano).Customer)

            pt = .Find("#OPERATOR", si, RichTextBoxFinds.None)
            If pt >= 0 Then Call Convert_Text(pt, 9, Hinfo(Ano).Name)

            pt = .Find("#RECORDED", si, RichTextBoxFinds.None)
            If pt >= 0 Then Call Convert_Text(pt, 9, Get_Recorded(Ano, True) & " h")

            pt = .Find("#SAMPLING", si, RichTextBoxFinds.None)
            If pt >= 0 Then Call Convert_Text(pt, 9, Hmach(Ano).sampling & " s")

            pt = .Find("#FILENAME", si, RichTextBoxFinds.None)
            ' Only the file name is shown, without folder and extension.
            If pt >= 0 Then Call Convert_Text(pt, 9, GetFileNameWithoutExtension(ActFile(Ano)))

            ' #INPUT_nn tags are 9 characters long; Convert_Input removes them when n is above
            ' input_max.
            pt = .Find("#INPUT_01", si, RichTextBoxFinds.None)
            If pt >= 0 Then Call Convert_Input(pt, 1)

            pt = .Find("#INPUT_02", si, RichTextBoxFinds.None)
            If pt >= 0 Then Call Convert_Input(pt, 2)

            pt = .Find("#INPUT_03", si, RichTextBoxFinds.None)
            If pt >= 0 Then Call Convert_Input(pt, 3)

            pt = .Find("#INPUT_04", si, RichTextBoxFinds.None)
            If pt >= 0 Then Call Convert_Input(pt, 4)

            pt = .Find("#INPUT_05", si, RichTextBoxFinds.None)
            If pt >= 0 Then Call Convert_Input(pt, 5)

            pt = .Find("#INPUT_06", si, RichTextBoxFinds.None)
            If pt >= 0 Then Call Convert_Input(pt, 6)

            pt = .Find("#INPUT_07", si, RichTextBoxFinds.None)
            If pt >= 0 Then Call Convert_Input(pt, 7)

            pt = .Find("#INPUT_08", si, RichTextBoxFinds.None)
            If pt >= 0 Then Call Convert_Input(pt, 8)

            pt = .Find("#INPUT_09", si, RichTextBoxFinds.None)
            If pt >= 0 Then Call Convert_Input(pt, 9)

            pt = .Find("#INPUT_10", si, RichTextBoxFinds.None)
            If pt >= 0 Then Call Convert_Input(pt, 10)

            pt = .Find("#INPUT_11", si, RichTextBoxFinds.None)
            If pt >= 0 Then Call Convert_Input(pt, 11)

            pt = .Find("#INPUT_12", si, RichTextBoxFinds.None)
            If pt >= 0 Then Call Convert_Input(pt, 12)

            pt = .Find("#INPUT_13", si, RichTextBoxFinds.None)
            If pt >= 0 Then Call Convert_Input(pt, 13)

            pt = .Find("#INPUT_14", si, RichTextBoxFinds.None)
            If pt >= 0 Then Call Convert_Input(pt, 14)

            pt = .Find("#INPUT_15", si, RichTextBoxFinds.None)
            If pt >= 0 Then Call Convert_Input(pt, 15)

            pt = .Find("#INPUT_16", si, RichTextBoxFinds.None)
            If pt >= 0 Then Call Convert_Input(pt, 16)

            pt = .Find("#INPUT_17", si, RichTextBoxFinds.None)
            If pt >= 0 Then Call Convert_Input(pt, 17)

            pt = .Find("#INPUT_18", si, RichTextBoxFinds.None)
            If pt >= 0 Then Call Convert_Input(pt, 18)

            pt = .Find("#COMMENT", si, RichTextBoxFinds.None)
            If pt >= 0 Then
                ' Trailing whitespace is dropped and each CRLF becomes a single CR, so each line
                ' break in the comment stays one break in the box; the ¬ character is removed.
                txt = Hcomment(Ano).TrimEnd
                If txt <> "" Then
                    txt = Replace(txt, vbCrLf, vbCr)
                    txt = Replace(txt, "¬", "")
                End If
                Call Convert_Text(pt, 8, txt)
            End If

            ' graph

            pt = .Find("#GR_OVER", si, RichTextBoxFinds.None)
            If pt >= 0 Then

                ' The tag is deleted first, leaving position pt free for the pasted image.
                .Select(pt, 8)
                .SelectedText = ""

                With S8_WORK
                    ' The overview graph is the same on every page: arguments 0 and 1, then 4 as
                    ' the third argument when pressure data exists and 0 otherwise.
                    If Hmach(Ano).press_exists Then
                        Call Refresh_Graph_Print(0, 1, 4)
                    Else
                        Call Refresh_Graph_Print(0, 1, 0)
                    End If

                    ' The four print pictures are composed into RepBmp: scale T at the left, the
                    ' curve to its right, scale P after the curve, and the time axis under the
                    ' curve.
                    RepGrf.Clear(Color.White)
                    RepGrf.DrawImage(.picScaleT_print.Image, 0, 0)
                    RepGrf.DrawImage(.picCurve_print.Image, .picScaleT_print.Width, 0)
                    RepGrf.DrawImage(.picScaleP_print.Image, .picScaleT_print.Width + .picCurve_print.Width, 0)
                    RepGrf.DrawImage(.picTime_print.Image, .picScaleT_print.Width, .picCurve_print.Height)

                    ' Images are inserted by pasting, so the bitmap goes through the system
                    ' clipboard; whatever the user had there is replaced and finally cleared.
                    Clipboard.Clear()
                    Clipboard.SetDataObject(S8_GRSUB.RepBmp)
                End With

                .Select(pt, 0)
                ' If the clipboard doesn't hold the image, ??? in the error color marks the spot.
                If Clipboard.ContainsImage Then
                    .Paste()
                Else
                    .SelectionColor = ErrCol
                    .SelectedText = "???"
                End If
                Clipboard.Clear()

            End If

            pt = .Find("#GR_PART", si, RichTextBoxFinds.None)
            If pt >= 0 Then

                .Select(pt, 8)
                .SelectedText = ""

                With S8_WORK
                    ' The partial graph uses this page's scale pair from PageScaleT and
                    ' PageScaleP, so each data page shows a different view.
                    Call Refresh_Graph_Print(1, PageScaleT(dp), PageScaleP(dp))
                    S8_GRSUB.RepGrf.Clear(Color.White)
                    S8_GRSUB.RepGrf.DrawImage(.picScaleT_print.Image, 0, 0)
                    S8_GRSUB.RepGrf.DrawImage(.picCurve_print.Image, .picScaleT_print.Width, 0)
                    S8_GRSUB.RepGrf.DrawImage(.picScaleP_print.Image, .picScaleT_print.Width + .picCurve_print.Width, 0)
                    S8_GRSUB.RepGrf.DrawImage(.picTime_print.Image, .picScaleT_print.Width, .picCurve_print.Height)

                    Clipboard.Clear()
                    Clipboard.SetDataObject(S8_GRSUB.RepBmp)
                End With

                .Select(pt, 0)
                If System.Windows.Forms.Clipboard.ContainsImage Then
                    .Paste()
                Else
                    .SelectionColor = ErrCol
                    .SelectedText = "???"
                End If
                Clipboard.Clear()

            End If

        End With

        Catch ex As Exception
        End Try

	End Sub

	''' <summary>
	''' Replaces lx characters at ii in rtb_convert with txt in the variable color; Nothing becomes
	''' an empty string, which simply deletes the tag.
	''' </summary>
	Private Sub Convert_Text(ByVal ii As Integer, ByVal lx As Integer, ByVal txt As String)

		Dim rtb As System.Windows.Forms.RichTextBox

        Try

        If txt = Nothing Then txt = ""

        rtb = rtb_convert
        With rtb
            .Select(ii, lx)
            .SelectionColor = VarCol
            .SelectedText = txt
        End With

        Catch ex As Exception
        End Try

	End Sub

	''' <summary>
	''' Replaces the tag #INPUT_rr at ii. For a shown input, it pastes a line in the item's color
	''' over the # and replaces the 8 remaining tag characters with three spaces and the item's
	''' description in the variable color. For rr above input_max, the 9-character tag is removed.
	''' </summary>
	Private Sub Convert_Input(ByVal ii As Integer, ByVal rr As Integer)

		Dim rtb As System.Windows.Forms.RichTextBox
		Dim k As Integer
        Dim x1 As Single, y1 As Single, x2 As Single, y2 As Single
		Dim ptsf(1) As PointF
		Dim Pen1 As New Pen(Drawing.Color.Black, 2)

        Try

        With rtb_convert

            If rr <= input_max Then
                LineGrf.Clear(Color.White)
                k = input_idx(rr)   'rr = print-input-nr     input_idx = input- nr
                ' The line is 2 pixels wide and runs horizontally at y 11 from x 0 to 36 in
                ' LineBmp.
                y1 = 11 : y2 = 11 : x1 = 0 : x2 = 36
                ptsf(0).Y = y1 : ptsf(1).Y = y2
                ptsf(0).X = x1 : ptsf(1).X = x2
                Pen1.Color = ColorTranslator.FromOle(Hitem(Ano, k).scolor)
                LineGrf.DrawLines(Pen1, ptsf)
                System.Windows.Forms.Clipboard.Clear()        'clear 'nil' image
                System.Windows.Forms.Clipboard.SetDataObject(LineBmp) : .Select(ii, 1)  'get image in clipboard
                If Clipboard.ContainsImage Then
                    ' The pasted image takes one character position, so the rest of the tag begins
                    ' at ii + 1.
                    .Paste()
                Else                                      'image not in cb
                    .SelectionColor = ErrCol : .SelectedText = "???"
                    ' "???" takes three positions, so the other eight tag characters start at ii + 3.
                    ii = ii + 2
                End If
                Clipboard.Clear()   'to avoid system failure message
                ' Selects the 8 characters INPUT_nn left after the # was replaced.
                .Select(ii + 1, 8)
                .SelectionColor = VarCol
                .SelectedText = "   " & Hitem(Ano, k).descr.Trim
            Else 'remove tags #input_..
                .Select(ii, 9)
                .SelectedText = ""
            End If

        End With

		Catch ex As Exception
		End Try

	End Sub

	''' <summary>
	''' Edits the margins in a page setup dialog and keeps them only on OK, marking the settings as
	''' modified. Margins are in hundredths of an inch, as PageSettings uses them; EnableMetric lets
	''' the dialog show them in millimetres.
	''' </summary>
	Private Sub sb_page_Click(ByVal sender As Object, ByVal e As EventArgs) Handles sb_page.Click

		sb_page.Enabled = False

		Dim myPageSettings As New System.Drawing.Printing.PageSettings

		myPageSettings.Margins.Top = MarginsTop
		myPageSettings.Margins.Left = MarginsLeft
		myPageSettings.Margins.Right = MarginsRight
		myPageSettings.Margins.Bottom = MarginsBottom

		With PageSetupDialog
			.AllowMargins = True
			.AllowOrientation = False
			.AllowPaper = True
			.AllowPrinter = True
			.Document = Me.myPrinter
			.EnableMetric = True
			.PageSettings = myPageSettings
			.ShowHelp = False
			.ShowNetwork = False

			If .ShowDialog() = Windows.Forms.DialogResult.OK Then
				MarginsTop = .PageSettings.Margins.Top
				MarginsLeft = .PageSettings.Margins.Left
				MarginsRight = .PageSettings.Margins.Right
				MarginsBottom = .PageSettings.Margins.Bottom
				User_modified = True
			End If

		End With

		sb_page.Enabled = True

	End Sub

    Private Sub cmdPrint_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdPrint.Click
        ' The button is disabled while the print dialog and the job run, so a second job can't be
        ' started from it meanwhile.
        cmdPrint.Enabled = False
        Call Print_Dialog()
        cmdPrint.Enabled = True

    End Sub

    ''' <summary>
    ''' Collects the pages that are both converted and checked into print_idx, lets the user choose
    ''' a range of those pages and starts the print job. The range counts printed pages, not tab
    ''' numbers: with pages 1, 2 and 4 checked, print_max is 3 and the range 2 to 3 prints tabs 2
    ''' and 4.
    ''' </summary>
    Private Sub Print_Dialog()

        Try

            Dim i As Integer
            Dim printx As Boolean

            print_max = 0
            For i = 1 To 7
                If PageValid(i) Then
                    printx = False
                    Select Case i
                        Case 1 : If chk_1.Checked Then printx = True
                        Case 2 : If chk_2.Checked Then printx = True
                        Case 3 : If chk_3.Checked Then printx = True
                        Case 4 : If chk_4.Checked Then printx = True
                        Case 5 : If chk_5.Checked Then printx = True
                        Case 6 : If chk_6.Checked Then printx = True
                        Case 7 : If chk_7.Checked Then printx = True
                    End Select
                    If printx = True Then
                        print_max = print_max + 1
                        print_idx(print_max) = i
                    End If
                End If
            Next i

            If print_max > 0 Then

                myPrinter.DocumentName = "Torrirel_printout"
                With PrintDialog
                    ' Allow the user to choose the page range he or she would 
                    ' like to print.

                    .Document = myPrinter
                    .AllowPrintToFile = False
                    .AllowSelection = False
                    .ShowHelp = False

                    ' Determine whether to print the entire document or a page range. 

                    If print_max = 1 Then                         'only one page
                        .AllowSomePages = False
                    Else
                        .AllowSomePages = True
                        .PrinterSettings.FromPage = 1
                        .PrinterSettings.ToPage = print_max
                    End If

                    'Show the dialog and trap the user clicking Ok.
                    If .ShowDialog = Windows.Forms.DialogResult.OK Then
                        ' For a single page the range is fixed at 1; otherwise the dialog's range
                        ' drives myPrinter_PrintPage through PrFromPage, PrToPage and PrPageIndex.
                        If print_max = 1 Then
                            PrToPage = 1
                            PrFromPage = 1
                            PrPageIndex = 1
                        Else
                            PrToPage = .PrinterSettings.ToPage
                            PrFromPage = .PrinterSettings.FromPage
                            PrPageIndex = .PrinterSettings.FromPage
                        End If

                        myPrinter.DefaultPageSettings.Landscape = False 'portrait only
                        myPrinter.Print()
                    End If

                End With

            Else : MsgBox("Nothing selected?", MsgBoxStyle.Question)

            End If

        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Runs once per printed page. It maps the running index through print_idx to a tab, renders
    ''' that tab, and asks for another page while the index hasn't passed PrToPage. Print_Dialog
    ''' must set PrPageIndex before Print is called.
    ''' </summary>
    Public Sub myPrinter_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles myPrinter.PrintPage

        Dim i As Integer = print_idx(PrPageIndex)           'tab-index (1-7)
        Call Print(i, e)
        PrPageIndex += 1                                                        'increment

        If PrPageIndex <= PrToPage Then                      'e.hasmore is false, means last page
            e.HasMorePages = True
        Else : e.HasMorePages = False
        End If

    End Sub

    ''' <summary>
    ''' The print document whose PrintPage event drives the page loop.
    ''' </summary>
    Private WithEvents myPrinter As New System.Drawing.Printing.PrintDocument

    ''' <summary>
    ''' Converts hundredths of an inch to twips (1440 per inch), the unit EM_FORMATRANGE expects:
    ''' 14.4 × 100 = 1440.
    ''' </summary>
    Private Const AnInch As Double = 14.4
    ''' <summary>
    ''' Native layouts for EM_FORMATRANGE; field order and the Int32 and IntPtr sizes must match the
    ''' Win32 RECT, CHARRANGE and FORMATRANGE structures.
    ''' </summary>
    Private Structure RECT
        Dim Left As Int32
        Dim Top As Int32
        Dim Right As Int32
        Dim Bottom As Int32
    End Structure

    Private Structure CHARRANGE
        Dim cpMin As Int32
        Dim cpMax As Int32
    End Structure

    Private Structure FORMATRANGE
        Dim hdc As IntPtr
        Dim hdcTarget As IntPtr
        Dim rc As RECT
        Dim rcPage As RECT
        Dim chrg As CHARRANGE
    End Structure

    Private Const WM_USER As Integer = &H400S
    ''' <summary>
    ''' EM_FORMATRANGE asks a rich edit control to render a character range onto a device context.
    ''' </summary>
    Private Const EM_FORMATRANGE As Integer = WM_USER + 57

    Private Declare Function SendMessage Lib "USER32" Alias "SendMessageA" (ByVal hWnd As IntPtr, _
                                                                            ByVal msg As Integer, _
                                                                            ByVal wp As IntPtr, _
                                                                            ByVal lp As IntPtr) As IntPtr

    ''' <summary>
    ''' Renders the whole text of tab rtb_index onto the print page by sending EM_FORMATRANGE, with
    ''' the page HDC as both the render and the target device. Rectangles are in twips: a page 850
    ''' wide with margins of 100 gives rc from 1440 to 10800. One physical page is drawn per tab,
    ''' and the return value is the index of the first character that didn't fit. The printable area
    ''' is also stored in prLeft to prBottom.
    ''' </summary>
    Private Function Print(ByVal rtb_index As Integer, ByVal e As System.Drawing.Printing.PrintPageEventArgs) As Integer

        Dim lRet As IntPtr
        Dim lngStart As Integer
        Dim wParam As IntPtr
        Dim lParam As IntPtr
        Dim hdc As IntPtr
        Dim rtb As RichTextBox

        Dim chrg As CHARRANGE
        chrg.cpMin = 0
        Select Case rtb_index
            Case 1 : rtb = rtb_1 : chrg.cpMax = rtb.TextLength
            Case 2 : rtb = rtb_2 : chrg.cpMax = rtb.TextLength
            Case 3 : rtb = rtb_3 : chrg.cpMax = rtb.TextLength
            Case 4 : rtb = rtb_4 : chrg.cpMax = rtb.TextLength
            Case 5 : rtb = rtb_5 : chrg.cpMax = rtb.TextLength
            Case 6 : rtb = rtb_6 : chrg.cpMax = rtb.TextLength
            Case 7 : rtb = rtb_7 : chrg.cpMax = rtb.TextLength
        End Select

        Dim rc, rcPage As RECT

        ' PageBounds returns the user defined value for Margins

        rc.Top = (e.PageBounds.Top + MarginsTop) * AnInch
        rc.Left = (e.PageBounds.Left + MarginsLeft) * AnInch
        rc.Right = (e.PageBounds.Right - MarginsRight) * AnInch
        rc.Bottom = (e.PageBounds.Bottom - MarginsBottom) * AnInch

        ' MarginBounds also returns the Printer's HardMargins (Top, Left) 
        ' wherease the PageBounds doesn't.

        rcPage.Top = e.PageBounds.Top * AnInch
        rcPage.Left = e.PageBounds.Left * AnInch
        rcPage.Right = e.PageBounds.Right * AnInch
        rcPage.Bottom = e.PageBounds.Bottom * AnInch

        ' The native call runs between GetHdc and ReleaseHdc; e.Graphics can't be used again until
        ' the HDC is released.
        hdc = e.Graphics.GetHdc

        Dim fmtRange As FORMATRANGE
        fmtRange.chrg = chrg
        fmtRange.hdc = hdc
        fmtRange.hdcTarget = hdc
        fmtRange.rc = rc
        fmtRange.rcPage = rcPage

        lRet = System.IntPtr.Zero

        ' A wParam of 1 means render, not only measure.
        wParam = New System.IntPtr(1)

        lParam = System.IntPtr.Zero
        ' The structure is copied to unmanaged memory for the call and freed right after, since
        ' SendMessage returns only when formatting is done.
        lParam = System.Runtime.InteropServices.Marshal.AllocCoTaskMem(System.Runtime.InteropServices.Marshal.SizeOf(fmtRange))

        System.Runtime.InteropServices.Marshal.StructureToPtr(fmtRange, lParam, False)
        lRet = SendMessage(rtb.Handle, EM_FORMATRANGE, wParam, lParam)
        System.Runtime.InteropServices.Marshal.FreeCoTaskMem(lParam)

        e.Graphics.ReleaseHdc(hdc)

        Dim i As Integer
        Dim ts As String = ""

        lngStart = 0

        ' Printable area in hundredths of an inch, for Print_Text.
        prTop = e.PageBounds.Top + MarginsTop
        prLeft = e.PageBounds.Left + MarginsLeft
        prRight = e.PageBounds.Right - MarginsRight
        prBottom = e.PageBounds.Bottom - MarginsBottom

        Return lRet.ToInt32

    End Function

    ''' <summary>
    ''' Draws txt in black, vertically centered on Yposition. Align 1 ends the text at Xposition, 2
    ''' centers it there, and any other value starts it there. Example: text 40 wide at X 100 with
    ''' align 2 starts at 80.
    ''' </summary>
    Private Sub Print_Text(ByRef obj As Graphics, ByVal txt As String, ByVal align As Integer, _
                ByVal Xposition As Single, ByVal Yposition As Single, ByRef txtFont As Font)

        Dim tPosition As SizeF
        Dim px As Single, py As Single

        On Error Resume Next

        tPosition = obj.MeasureString(txt, txtFont)

        Select Case align
            Case 1 'right
                px = Xposition - tPosition.Width
            Case 2 'center
                px = Xposition - (0.5! * tPosition.Width)
            Case Else 'left
                px = Xposition
        End Select

        py = Yposition - (0.5! * tPosition.Height)
        obj.DrawString(txt, txtFont, prBrushBlack, px, py)

    End Sub

    ''' <summary>
    ''' Cancels the switch while the current page isn't converted; the page number is SelectedIndex
    ''' + 1, to match PageValid.
    ''' </summary>
    Private Sub TabControl_Selecting(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TabControlCancelEventArgs) Handles TabControl.Selecting

        Try
            Dim tp As Integer = TabControl.SelectedIndex + 1
            If PageValid(tp) = False Then
                e.Cancel = True
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Shows the color dialog preset to myColor and returns the chosen color as an OLE integer; on
    ''' cancel or error the input is returned unchanged.
    ''' </summary>
    Public Function Color_Dialog(ByVal myColor As Integer) As Integer

        Color_Dialog = myColor

        Try
            With ColorDialog

                .AllowFullOpen = True
                .AnyColor = True
                .Color = ColorTranslator.FromOle(myColor)

                If .ShowDialog() = DialogResult.OK Then
                    Color_Dialog = ColorTranslator.ToOle(.Color)
                    User_modified = True
                End If
            End With

        Catch ex As Exception
        End Try

    End Function

    ''' <summary>
    ''' Dragging the top bar moves the form when movable is set; the grab offset is kept in
    ''' CurrentPosition.
    ''' </summary>
    Private Sub pnlMe_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlMe.MouseDown
        If movable = False Then Exit Sub

        MouseButton = e.Button
        CurrentPosition.X = e.X
        CurrentPosition.Y = e.Y
    End Sub

    Private Sub pnlMe_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlMe.MouseMove

        If movable = False Then Exit Sub

        Select Case MouseButton
            Case MouseButtons.Left
                ' The form's corner is the screen cursor minus the grab offset: grabbed at (30,
                ' 10) with the cursor at (500, 300), the form gets Left 470 and Top 290.
                Me.Top = Cursor.Position.Y - CurrentPosition.Y
                Me.Left = Cursor.Position.X - CurrentPosition.X
            Case MouseButtons.None
                Exit Sub
        End Select
    End Sub

    Private Sub pnlMe_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlMe.MouseUp
        If movable = False Then Exit Sub

        MouseButton = MouseButtons.None
    End Sub

    ''' <summary>
    ''' Image 1 is the hover look and image 0 the normal one.
    ''' </summary>
    Private Sub cmdExit_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles cmdExit.MouseEnter
        cmdExit.ImageIndex = 1
    End Sub

    Private Sub cmdExit_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles cmdExit.MouseLeave
        cmdExit.ImageIndex = 0
    End Sub

    Private Sub cmdExit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdExit.Click
        ' Close ends the modal loop first; under Mono, Dispose alone leaves the owner windows disabled.
        Me.Close() : Me.Dispose()
    End Sub

End Class
