' Exports data set Ano, taken from work_Ano at load, in one of two forms: as a delimited text
' table sent to the clipboard or written to a file, or as a picture put on the clipboard. The
' picture is the chart, the item legend or the Hinfo and Hcomment text. Load saves psw, positions
' the dialog and picks default options, and FormClosed restores psw. cmdClip_Click and
' cmdSave_Click build the table the same way: a pass over Hitem fills csel and valid and builds
' the header, then a pass over the CRec rows from Xpmin to Xpmax writes one line per accepted row.
' Picture modes draw into S8_WORK's ClipBmp through ClipGrf and copy picClip.Image to the
' clipboard.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Public Class S8_CLIP
	Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' psw as it was before Load set it to 120, so FormClosed can put it back.
    ''' </summary>
    Dim prev_psw As Integer
    ''' <summary>
    ''' Data set index copied from work_Ano once at load, so every export from this dialog uses that
    ''' set even if work_Ano changes later.
    ''' </summary>
    Dim Ano As Integer
    Dim FormLoaded As Boolean = False
    ''' <summary>
    ''' Per-item choice of which CRec value to export, filled by the header pass: 1 takes vMax, 11
    ''' takes vMax minus the reference item's vMean, 20 takes vdYdt. Arrays hold indexes 0 to 32 and
    ''' are filled up to nC, so Max_Hitem must not exceed 32.
    ''' </summary>
    Dim csel(32) As Integer
    ''' <summary>
    ''' True for each item that gets a column in the current table, and so also a value on every
    ''' data row.
    ''' </summary>
    Dim valid(32) As Boolean
    Const nC As Integer = Max_Hitem
    Const [cType] As UShort = iCtrl
    Const rType As UShort = iTref
    Const TLType As UShort = iTemp
    Const PType As UShort = iPress

    ''' <summary>
    ''' Errors are ignored here, so a failed step during setup does not stop the dialog from
    ''' opening.
    ''' </summary>
    Private Sub S8_CLIP_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        On Error Resume Next
        prev_psw = psw
        ' psw keeps 120 while the dialog is open. The previous value is restored in FormClosed.
        psw = 120
        Ano = work_Ano
        FormLoaded = False
        ' Anchors the dialog to the lower right corner of S8_WORK, inset 16 and 10 pixels.
        Me.Top = S8_WORK.Top + S8_WORK.Height - Me.Height - 16
        Me.Left = S8_WORK.Left + S8_WORK.Width - Me.Width - 10
        Init_Panel_Color(Me.pnlMe, cSettMe, cSettMeEnd, 4)
        Me.cmdExit.Left = Me.pnlMe.Width - Me.cmdExit.Width - 6
        Me.cmdExit.Visible = True
        ' Tooltips are replaced with German text only when HelpLang is 1; otherwise the designer
        ' texts stay.
        If HelpLang = 1 Then
            ToolTip1.SetToolTip(cmdSave, " Daten in Text-Datei speichern ")
            ToolTip1.SetToolTip(cmdClip, " Auswahl an die Zwischenablage senden ")
            ToolTip1.SetToolTip(chkHeader, " Tabelle mit Kopfzeile ")
            ToolTip1.SetToolTip(chkDateTime, " Tabelle mit Datum und Zeit Spalte ")
            ToolTip1.SetToolTip(opt_Tab, " Trennzeichen = Tabulator ")
            ToolTip1.SetToolTip(opt_Comma, " Trennzeichen = Komma ")
            ToolTip1.SetToolTip(opt_Semicolon, " Trennzeichen = Semikolon ")
            ToolTip1.SetToolTip(opt_Data, " Datentabelle (z.B. für Excel) ")
            ToolTip1.SetToolTip(opt_Graphics, " Graphik als Bild ")
            ToolTip1.SetToolTip(opt_Assignment, " Zuordnungen als Bild ")
            ToolTip1.SetToolTip(opt_Information, " Informationen als Bild ")
        End If
        ' Tab separator and data-table mode are the defaults, which also shows the options panel
        ' and the save button.
        opt_Tab.Checked = True
        opt_Data.Checked = True
        cmdSave.Visible = True
        pnlOptions.Visible = True
        FormLoaded = True
    End Sub

    Private Sub cmdClip_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClip.Click
        Dim t1 As Date = Now
        Dim Year2 As Integer = t1.Year + 2
        Dim t2, t0 As Date
        Dim dt As System.TimeSpan
        Dim pxr, pyr As Single
        Dim vbottom As Boolean
        Dim ic, ipx, ipy As Integer
        Dim pn As Drawing.Pen
        Dim ir As Integer
        Dim pp(1) As PointF
        Dim pl, v As Integer
        Dim cpro As Boolean = True
        Dim scp As String = ""
        Dim dd As String
        Dim py As Single
        Dim rectDraw As RectangleF
        ' Tab is the fallback separator if no separator option is checked.
        dd = vbTab
        pn = New Drawing.Pen(Color.Black, 2)
        ' Errors are skipped for the rest of the handler, so the form is re-enabled and the
        ' message box still appears after a failed step.
        On Error Resume Next
        Me.Enabled = False
        With S8_WORK
            If opt_Data.Checked Then
                If opt_Tab.Checked Then dd = vbTab
                If opt_Comma.Checked Then dd = ","
                If opt_Semicolon.Checked Then dd = ";"
                ' The Date and Time header columns are written only when both boxes are checked;
                ' date and time values on the rows follow chkDateTime alone.
                If chkDateTime.Checked And chkHeader.Checked Then
                    scp = "Date" + dd + "Time" + dd + "X-axis [s]"
                ElseIf chkHeader.Checked Then
                    scp = "X-axis [s]"
                Else
                    scp = ""
                End If
                For ic = 0 To nC
                    valid(ic) = False
                    ' Items whose colour is CuNone get no column, and valid stays False for them.
                    If Hitem(Ano, ic).scolor = CuNone Then GoTo ndt
                    Select Case Hitem(Ano, ic).itype
                        Case [cType], rType, TLType
                            ' For temperature-like items the column depends on the T scale: 1
                            ' gives the maximum, 2 the maximum minus the reference mean, 3 the
                            ' rate of change. Any other scale value leaves the item out.
                            If Hmach(Ano).scaleT_sel = 1 Then
                                If chkHeader.Checked Then scp = scp & dd & Hitem(Ano, ic).descr.Trim & " [°C]"
                                csel(ic) = 1
                                valid(ic) = True
                            ElseIf Hmach(Ano).scaleT_sel = 2 Then
                                If chkHeader.Checked Then scp = scp & dd & Hitem(Ano, ic).descr.Trim & " [°C]"
                                csel(ic) = 11
                                valid(ic) = True
                            ElseIf Hmach(Ano).scaleT_sel = 3 Then
                                If chkHeader.Checked Then scp = scp & dd & Hitem(Ano, ic).descr.Trim & " [°C/s]"
                                csel(ic) = 20
                                valid(ic) = True
                            End If
                        Case PType
                            ' Pressure items export only for P scale 4 (maximum) or 5 (rate of
                            ' change).
                            If Hmach(Ano).scaleP_sel = 4 Then
                                If chkHeader.Checked Then scp = scp & dd & Hitem(Ano, ic).descr.Trim & " [bar]"
                                csel(ic) = 1
                                valid(ic) = True
                            ElseIf Hmach(Ano).scaleP_sel = 5 Then
                                If chkHeader.Checked Then scp = scp & dd & Hitem(Ano, ic).descr.Trim & " [bar/s]"
                                csel(ic) = 20
                                valid(ic) = True
                            End If
                    End Select
ndt:
                Next ic
                ' Ends the header line only if there is a header, so a table without headers
                ' starts directly with data.
                If scp <> "" Then scp = scp & vbNewLine
                ' Three or fewer samples produce no data rows, and only the header is copied.
                If Xnmax(Ano) > 3 Then
                    If Hmach(Ano).view_sel = 0 Then
                        Xpmin = 1
                        Xpmax = Xnmax(Ano) - 1
                    Else
                        ' In a partial view the row range is a percentage window of the samples;
                        ' for example, with Xnmax 1001 and part_Xmin 20, Xpmin = 1 + 1000 * 20 /
                        ' 100 = 201.
                        Xpmin = 1 + (Xnmax(Ano) - 1) * Hmach(Ano).part_Xmin / 100
                        Xpmax = 1 + (Xnmax(Ano) - 1) * Hmach(Ano).part_Xmax / 100
                    End If
                    pl = Hmach(Ano).last_rec
                    ipx = Xpmax : ipy = Xpmin
                    ' The progress bar is shown only for ranges of more than 100 rows; Maximum is
                    ' one above the last row so the final Value stays in range.
                    vbottom = (ipx - ipy > 100)
                    If vbottom Then
                        progress.Minimum = ipy
                        progress.Maximum = ipx + 1
                        progress.Value = ipy
                        progress.Visible = True
                    End If
                    ' VB evaluates the For bounds once, so reusing ipx and ipy inside the loop for
                    ' record columns does not change the row range.
                    For v = ipy To ipx
                        If vbottom Then progress.Value = v
                        ' When loop_no is nonzero the rows are read circularly, starting after
                        ' last_rec and wrapping above 7200. For example, last_rec 7000 and v 500
                        ' give 7500, which wraps to record 300.
                        If Hmach(Ano).loop_no = 0 Then
                            ir = v
                        Else
                            ir = v + pl
                            If ir > 7200 Then ir = ir - 7200
                        End If
                        With CRec(Ano, ir)
                            ' Only records with csType 2 produce a row.
                            If .csType = 2 Then
                                ' Until a record with a plausible year is found, t0 follows each
                                ' record, so time zero becomes the first record dated after 1960
                                ' and before two years from now.
                                If cpro Then t0 = .csDate
                                t2 = .csDate
                                If t2.Year > 1960 And t2.Year < Year2 And t0.Year > 1960 And t0.Year < Year2 Then
                                    If cpro Then cpro = False
                                    dt = t2.Subtract(t0)
                                    If chkDateTime.Checked Then scp = scp & t2.ToShortDateString & dd & t2.ToShortTimeString & dd
                                    ' The X column is the number of seconds since t0, with two
                                    ' decimals.
                                    scp = scp & VB.Format(dt.TotalSeconds, "######0.00")

                                    For ic = 0 To nC
                                        If valid(ic) Then
                                            pyr = 0
                                            ipy = Hitem(Ano, ic).icrec
                                            ipx = Hitem(Ano, Hmach(Ano).myRef).icrec
                                            ' A negative icrec on the item or on the reference
                                            ' item (myRef) leaves the value at 0, but the column
                                            ' is still written so the row keeps its width.
                                            If ipy >= 0 And ipx >= 0 Then
                                                Select Case csel(ic)
                                                    Case 1
                                                        pyr = .vMax(ipy)
                                                    Case 2
                                                        pyr = .vMean(ipy)
                                                    Case 3
                                                        pyr = .vMean(ipy)
                                                    Case 11
                                                        pyr = .vMax(ipy) - .vMean(ipx)
                                                    Case 12
                                                        pyr = .vMean(ipy) - .vMean(ipx)
                                                    Case 13
                                                        pyr = .vMean(ipy) - .vMean(ipx)
                                                    Case 20
                                                        pyr = .vdYdt(ipy)
                                                End Select
                                            End If
                                            ' A value is written for every valid item, so each
                                            ' data row has as many columns as the header.
                                            scp = scp & dd & VB.Format(pyr, "######0.00")
                                        End If
                                    Next ic
                                    scp = scp & vbNewLine
                                End If
                            End If
                        End With
                        ' Without looping, recording stops at last_rec, so rows after it are not
                        ' read.
                        If v = pl And Hmach(Ano).loop_no = 0 Then Exit For
                    Next v
                End If
                Clipboard.Clear()
                ' Clear comes first so no earlier clipboard format stays next to the new text; an
                ' extra blank line is appended.
                Clipboard.SetText(scp & vbNewLine)
                progress.Visible = False
            ElseIf opt_Graphics.Checked Then
                ' The clipboard image is the T scale, the curve and the P scale side by side, with
                ' the time axis under the curve.
                .picClip.Height = .picCurve_print.Height + .picTime_print.Height
                .picClip.Width = .picScaleT_print.Width + .picCurve_print.Width + .picScaleP_print.Width
                If ClipGrf IsNot Nothing Then ClipGrf.Dispose()
                ' picClip releases the old bitmap before it is disposed, so the picture box never
                ' shows a disposed image.
                If ClipBmp IsNot Nothing Then .picClip.Image = Nothing : ClipBmp.Dispose()
                ClipBmp = New Bitmap(.picClip.Width, .picClip.Height)
                ClipGrf = Graphics.FromImage(ClipBmp)
                .picClip.Image = ClipBmp
                ' The print images are redrawn with the current view and scale settings before
                ' they are copied.
                Refresh_Graph_Print(Hmach(Ano).view_sel, Hmach(Ano).scaleT_sel, Hmach(Ano).scaleP_sel)
                ClipGrf.Clear(Color.White)
                ClipGrf.DrawImage(.picScaleT_print.Image, 0, 0)
                ClipGrf.DrawImage(.picCurve_print.Image, .picScaleT_print.Width, 0)
                ClipGrf.DrawImage(.picScaleP_print.Image, .picScaleT_print.Width + .picCurve_print.Width, 0)
                ClipGrf.DrawImage(.picTime_print.Image, .picScaleT_print.Width, .picCurve_print.Height)
                .picClip.Image = ClipBmp
                Clipboard.Clear()
                Clipboard.SetDataObject(.picClip.Image)
            ElseIf opt_Assignment.Checked Then
                ' The legend and information images are 80 percent of the curve height and half
                ' its width.
                .picClip.Height = .picCurve.Height * 0.8
                .picClip.Width = .picCurve.Width * 0.5
                If ClipGrf IsNot Nothing Then ClipGrf.Dispose()
                If ClipBmp IsNot Nothing Then .picClip.Image = Nothing : ClipBmp.Dispose()
                ClipBmp = New Bitmap(.picClip.Width, .picClip.Height)
                ClipGrf = Graphics.FromImage(ClipBmp)
                .picClip.Image = ClipBmp
                ClipGrf.Clear(Color.White)
                ' Both picture modes lay out on an 80 by 20 grid of the bitmap; py starts one row
                ' down.
                pxr = .picClip.Width / 80
                pyr = .picClip.Height / 20
                py = pyr
                ' The legend covers only items 0 to 17, and items whose itype is not 1 to 4 are
                ' left out.
                For ic = 0 To 17
                    scp = ""
                    Select Case Hitem(Ano, ic).itype
                        Case 1
                            scp = "C" & ic + 1
                        Case 2
                            scp = "R" & ic + 1
                        Case 3
                            scp = "T" & ic + 1
                        Case 4
                            ' Pressure labels count from item 16, so item 16 becomes P1 and item
                            ' 17 becomes P2.
                            scp = "P" & ic - 15
                    End Select
                    If scp <> "" Then
                        Print_Text(ClipGrf, scp, 0, pxr, py, prFont)
                        ' Each legend row has the label, a colour sample from 10 to 20 grid units
                        ' in the item's colour, then the description at 24 units.
                        pn.Color = ColorTranslator.FromOle(Hitem(Ano, ic).scolor)
                        pp(0).Y = py : pp(1).Y = py
                        pp(0).X = 10 * pxr : pp(1).X = 20 * pxr
                        ClipGrf.DrawLines(pn, pp)
                        scp = Hitem(Ano, ic).descr.Trim
                        Print_Text(ClipGrf, scp, 0, 24 * pxr, py, prFont)
                        ' Only drawn rows advance py, so skipped items leave no gaps.
                        py = py + pyr
                    End If
                Next ic
                .picClip.Image = ClipBmp
                Clipboard.Clear()
                Clipboard.SetDataObject(.picClip.Image)
            ElseIf opt_Information.Checked Then
                .picClip.Height = .picCurve.Height * 0.8
                .picClip.Width = .picCurve.Width * 0.5
                If ClipGrf IsNot Nothing Then ClipGrf.Dispose()
                If ClipBmp IsNot Nothing Then .picClip.Image = Nothing : ClipBmp.Dispose()
                ClipBmp = New Bitmap(.picClip.Width, .picClip.Height)
                ClipGrf = Graphics.FromImage(ClipBmp)
                .picClip.Image = ClipBmp
                ClipGrf.Clear(Color.White)
                pxr = .picClip.Width / 80
                pyr = .picClip.Height / 20
                py = pyr

                ' Each Hinfo text is printed on its own row only when it is not empty, so empty
                ' fields take no space.
                scp = Hinfo(Ano).Product
                If scp.Length > 0 Then
                    Print_Text(ClipGrf, scp, 0, 0, py, prFont)
                    py = py + pyr
                End If

                scp = Hinfo(Ano).Customer
                If scp.Length > 0 Then
                    Print_Text(ClipGrf, scp, 0, 0, py, prFont)
                    py = py + pyr
                End If

                scp = Hinfo(Ano).Appar
                If scp.Length > 0 Then
                    Print_Text(ClipGrf, scp, 0, 0, py, prFont)
                    py = py + pyr
                End If

                scp = Hinfo(Ano).Torrirel
                If scp.Length > 0 Then
                    Print_Text(ClipGrf, scp, 0, 0, py, prFont)
                    py = py + pyr
                End If

                pp(0).Y = py : pp(1).Y = py
                pp(0).X = 0 : pp(1).X = 80 * pxr
                ' The pen is changed to thin gray for the two rules that separate the text groups.
                pn.Color = Color.Gray : pn.Width = 1
                ClipGrf.DrawLines(pn, pp)
                py = py + pyr

                scp = Hinfo(Ano).Plant
                If scp.Length > 0 Then
                    Print_Text(ClipGrf, scp, 0, 0, py, prFont)
                    py = py + pyr
                End If

                scp = Hinfo(Ano).Site
                If scp.Length > 0 Then
                    Print_Text(ClipGrf, scp, 0, 0, py, prFont)
                    py = py + pyr
                End If

                scp = Hinfo(Ano).Name
                If scp.Length > 0 Then
                    Print_Text(ClipGrf, scp, 0, 0, py, prFont)
                    py = py + pyr
                End If

                pp(0).Y = py : pp(1).Y = py
                pp(0).X = 0 : pp(1).X = 80 * pxr
                ClipGrf.DrawLines(pn, pp)
                py = py + pyr

                scp = Hcomment(Ano)
                If scp.Length > 0 Then
                    ' The comment is wrapped inside the rest of the bitmap below the last rule,
                    ' and text that does not fit is cut off at the bottom.
                    rectDraw = New RectangleF(0, py, 80 * pxr, .picClip.Height - py)
                    ClipGrf.DrawString(Hcomment(Ano), prFont, prBrushBlack, rectDraw)
                End If

                .picClip.Image = ClipBmp
                Clipboard.Clear()
                Clipboard.SetDataObject(.picClip.Image)
            End If
        End With
        ' The pen is disposed once at the end, after every mode has used it.
        pn.Dispose()
        Me.Enabled = True
        MsgBox("Data sent to the Clipboard", MsgBoxStyle.Information, "")
    End Sub

    ''' <summary>
    ''' Builds the same table as cmdClip_Click, with three decimals instead of two, and writes it to
    ''' a file chosen by the user.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Dim Year2 As Integer = DateAndTime.Now.Year + 2
        Dim t0 As Date
        Dim t2 As Date
        Dim dt As System.TimeSpan
        Dim ipx, ir As Integer
        Dim i_start, i_stop, jr As Integer
        Dim i As Integer
        Dim pxr As Single
        Dim vbottom As Boolean
        Dim ic As Integer
        Dim cpro As Boolean = True
        Dim sp As String = ""
        Dim dd As String = vbTab
        Dim sy As String = ""
        Dim ap As String = ""
        Dim fn As String = ""
        Dim v As Integer
        Dim swft As IO.StreamWriter
        On Error Resume Next
        sSave.DefaultExt = "txt"
        sSave.Title = "Write an export-file"
        sSave.Filter = "*.txt"
        ' ap starts empty, so the default folder falls back to myPath.
        If Not (My.Computer.FileSystem.DirectoryExists(ap)) Then ap = myPath
        fn = ap & sy
        sSave.FileName = fn
        sSave.DefaultPath = ap
        ' sSave is set up first, then Menu_Branch(260) is called; sSave.ok then decides whether
        ' the export runs, with ipx as the flag.
        Call Menu_Branch(260)
        If sSave.ok Then
            fn = sSave.FileName
            ipx = 1
        Else
            ipx = 0
        End If
        If ipx > 0 Then
            Me.Enabled = False
            If opt_Tab.Checked Then dd = vbTab
            If opt_Comma.Checked Then dd = ","
            If opt_Semicolon.Checked Then dd = ";"
            If chkDateTime.Checked And chkHeader.Checked Then
                sp = "Date" + dd + "Time" + dd + "X-axis [s]"
            ElseIf chkHeader.Checked Then
                sp = "X-axis [s]"
            Else
                sp = ""
            End If
            For ic = 0 To nC
                valid(ic) = False
                If Hitem(Ano, ic).scolor = CuNone Then GoTo ndt
                Select Case Hitem(Ano, ic).itype
                    Case [cType], rType, TLType
                        If Hmach(Ano).scaleT_sel = 1 Then
                            If chkHeader.Checked Then sp = sp & dd & Hitem(Ano, ic).descr.Trim & " [°C]"
                            csel(ic) = 1
                            valid(ic) = True
                        ElseIf Hmach(Ano).scaleT_sel = 2 Then
                            If chkHeader.Checked Then sp = sp & dd & Hitem(Ano, ic).descr.Trim & " [°C]"
                            csel(ic) = 11
                            valid(ic) = True
                        ElseIf Hmach(Ano).scaleT_sel = 3 Then
                            If chkHeader.Checked Then sp = sp & dd & Hitem(Ano, ic).descr.Trim & " [°C/s]"
                            csel(ic) = 20
                            valid(ic) = True
                        End If
                    Case PType
                        If Hmach(Ano).scaleP_sel = 4 Then
                            If chkHeader.Checked Then sp = sp & dd & Hitem(Ano, ic).descr.Trim & " [bar]"
                            csel(ic) = 1
                            valid(ic) = True
                        ElseIf Hmach(Ano).scaleP_sel = 5 Then
                            If chkHeader.Checked Then sp = sp & dd & Hitem(Ano, ic).descr.Trim & " [bar/s]"
                            csel(ic) = 20
                            valid(ic) = True
                        End If
                End Select
ndt:
            Next ic
            If sp <> "" Then sp = sp & vbNewLine
            If Xnmax(Ano) > 3 Then
                If Hmach(Ano).view_sel = 0 Then
                    Xpmin = 1
                    Xpmax = Xnmax(Ano) - 1
                Else
                    Xpmin = 1 + (Xnmax(Ano) - 1) * Hmach(Ano).part_Xmin / 100
                    Xpmax = 1 + (Xnmax(Ano) - 1) * Hmach(Ano).part_Xmax / 100
                End If
                jr = Hmach(Ano).last_rec
                ' i_start is the upper and i_stop the lower bound, the reverse of what the names
                ' suggest.
                i_start = Xpmax : i_stop = Xpmin
                vbottom = (i_start - i_stop > 100)
                If vbottom Then
                    progress.Minimum = i_stop
                    progress.Maximum = i_start + 1
                    progress.Value = i_stop
                    progress.Visible = True
                End If
                For v = i_stop To i_start
                    If vbottom Then progress.Value = v
                    If Hmach(Ano).loop_no = 0 Then
                        ir = v
                    Else
                        ' Same circular read as the clipboard export: rows after last_rec, wrapped
                        ' above 7200.
                        ir = v + jr
                        If ir > 7200 Then ir = ir - 7200
                    End If
                    With CRec(Ano, ir)
                        If .csType = 2 Then
                            If cpro Then t0 = .csDate
                            t2 = .csDate
                            If t2.Year > 1960 And t2.Year < Year2 And t0.Year > 1960 And t0.Year < Year2 Then
                                If cpro Then cpro = False
                                dt = t2.Subtract(t0)
                                If chkDateTime.Checked Then sp = sp & t2.ToShortDateString & dd & t2.ToShortTimeString & dd
                                sp = sp & VB.Format(dt.TotalSeconds, "######0.000")

                                For ic = 0 To nC
                                    If valid(ic) Then
                                        pxr = 0
                                        ipx = Hitem(Ano, ic).icrec
                                        ' i is the reference item's column, used by the modes that
                                        ' subtract the reference mean.
                                        i = Hitem(Ano, Hmach(Ano).myRef).icrec
                                        If ipx >= 0 And i >= 0 Then
                                            Select Case csel(ic)
                                                Case 1
                                                    pxr = .vMax(ipx)
                                                Case 2
                                                    pxr = .vMean(ipx)
                                                Case 3
                                                    pxr = .vMean(ipx)
                                                Case 11
                                                    pxr = .vMax(ipx) - .vMean(i)
                                                Case 12
                                                    pxr = .vMean(ipx) - .vMean(i)
                                                Case 13
                                                    pxr = .vMean(ipx) - .vMean(i)
                                                Case 20
                                                    pxr = .vdYdt(ipx)
                                            End Select
                                        End If
                                        sp = sp & dd & VB.Format(pxr, "######0.000")
                                    End If
                                Next ic
                                sp = sp & vbNewLine
                            End If
                        End If
                    End With
                    ' Without looping, the rows stop at last_rec.
                    If v = jr And Hmach(Ano).loop_no = 0 Then Exit For
                Next v
            End If
            ' Only the file name part of fn is shown in the result message.
            sy = Get_FileName(fn)
            ap = Get_Path(fn)
            ' Clearing Err just before the write means the check below reports only failures to
            ' create, write or close the file.
            Err.Clear()
            swft = New IO.StreamWriter(fn)
            With swft
                .Write(sp)
                .Close()
            End With
            Me.Enabled = True
            progress.Visible = False
            ' Under Resume Next a failed StreamWriter leaves swft empty, so Write and Close also
            ' fail; Err.Number is then nonzero and the warning is shown.
            If Err.Number <> 0 Then
                MsgBox("Data not written:  " & sy, MsgBoxStyle.Exclamation, "")
            Else
                MsgBox("Data sent to:  " & sy, MsgBoxStyle.Information, "")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Escape closes the dialog, which also restores psw through FormClosed.
    ''' </summary>
    Protected Overrides Sub OnKeyDown(ByVal kea As KeyEventArgs)
        Select Case kea.KeyCode
            Case Keys.Escape
                Me.Close()
        End Select
    End Sub

    Private Sub M_CAN_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        FormLoaded = False
        psw = prev_psw
    End Sub

    ''' <summary>
    ''' The save button and the separator and header options apply only to the data table, so they
    ''' are hidden for the picture modes.
    ''' </summary>
    Private Sub opt_Data_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles opt_Data.CheckedChanged
        pnlOptions.Visible = opt_Data.Checked
        cmdSave.Visible = opt_Data.Checked
    End Sub


    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        Me.Close()
    End Sub

    Private Sub cmdExit_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdExit.MouseEnter
        ' Image 1 is shown while the pointer is over the exit button, and image 0 again when it
        ' leaves.
        Me.cmdExit.ImageIndex = 1
    End Sub

    Private Sub cmdExit_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdExit.MouseLeave
        Me.cmdExit.ImageIndex = 0
    End Sub

End Class
