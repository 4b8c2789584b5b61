''' <summary>
''' Prints two kinds of report through one shared PrintDocument: an info sheet built from the rows
''' of the info grid, and a parameter listing that can run over several pages. Print_Document
''' records which report to print and its page count, shows the print dialog and starts the job. The
''' PrintPage handler then works out a page frame into the module-level pr* fields and passes
''' control to the report routine for the recorded kind. The report routines draw through shared
''' helpers for header, footer, aligned text and gradient label bands, and all of these read the pr*
''' frame, so they only give sensible positions after the handler has set it for the current page.
''' Paging state (myPrintPage, last_param) is reset once per job and carried from one PrintPage call
''' to the next.
''' </summary>
Module S8_PRINT

#Region " Public structures "
    ''' <summary>
    ''' One print item: its report kind, its page count and whether it is selected; the myPrint
    ''' array below holds myPrint_items_max + 1 of these, since VB array bounds are inclusive.
    ''' </summary>
    Structure myPrint_struct
        Public isType As Integer
        Public pages As Integer
        Public print_selected As Boolean
    End Structure

#End Region

#Region " public constants "
    ''' <summary>
    ''' Report kind codes, passed to Print_Document as item and compared with myDocument in the
    ''' PrintPage handler to choose what to draw.
    ''' </summary>
    Public Const SIP_Info As Integer = 110  'select myPrint.ismenu
    Public Const SIP_Parameters As Integer = 120  'select myPrint.ismenu
#End Region

#Region " Public Variables "

    ''' <summary>
    ''' Parameter rows per page, used both for the page count and for the index range of each page:
    ''' page n covers rows 44*(n-1) to 44*n-1.
    ''' </summary>
    Public Const rows_per_page As Integer = 44
    Public print_rows As Integer
    Public printPages As Integer
    ''' <summary>
    ''' WithEvents lets myPrinter_PrintPage handle this document's PrintPage event, which Print()
    ''' raises once per page until HasMorePages is left False.
    ''' </summary>
    Public WithEvents myPrinter As New System.Drawing.Printing.PrintDocument

    Public prFont As New Font("Arial", 10)
    Public prNumFont As New Font("Courier New", 10)
    Public prFontScale As New Font("Arial", 8)
    Public prFontBold As New Font("Arial", 10, FontStyle.Bold)
    Public prFontHead As New Font("Arial", 12, FontStyle.Bold)
    Public prBrushBlack As New SolidBrush(Color.Black)
    Public prPenGray As New Pen(Color.Gray)
    ''' <summary>
    ''' Report kind set by Print_Document and read by every PrintPage call of the job.
    ''' </summary>
    Public myDocument As Integer
    ''' <summary>
    ''' Index into C_GEN.SIP_Param where the next parameter page resumes its scan, because undefined
    ''' entries are skipped and rows do not map one-to-one onto indexes.
    ''' </summary>
    Public last_param As Integer
    ''' <summary>
    ''' 1-based number of the page about to be drawn; Print_SIP_Parameters advances it after each
    ''' page and uses it to decide whether more pages follow.
    ''' </summary>
    Public myPrintPage As Integer
    Public myPrint_total_Pages As Integer
    Public myParFile As String


    ''' <summary>
    ''' Page frame in printer units, recomputed for each page by the PrintPage handler; the page is
    ''' treated as a 210 by 296 unit grid, and prDx/prDy are the size of one grid unit, so layout
    ''' offsets such as 8 * prDx are in grid units.
    ''' </summary>
    Public prLeft As Single
    Public prRight As Single
    Public prTop As Single
    Public prBottom As Single
    Public prWidth As Single
    Public prHeight As Single
    Public prDx As Single
    Public prDy As Single
    Public prTextLeft As Single
    Public prTextRight As Single
    Public prX As Single
    Public prY As Single

    'protocol
    Public Const myPrint_items_max As Integer = 10
    ''' <summary>
    ''' Inclusive bounds give 11 print items (0 to 10), and ULang likewise holds 71 strings.
    ''' </summary>
    Public myPrint(myPrint_items_max) As myPrint_struct
    Public Const ULang_max As Integer = 70
    Public ULang(ULang_max) As String

#End Region

    '*****************************************
    Public Sub Print_Document(ByVal item As Integer, ByVal pages As Integer, ByVal company As String)
        On Error Resume Next

        myDocument = item
        ' Default job name; for a company with either right, the info report takes its job name
        ' from S8_PARAM.Create_ParFilename instead.
        myPrinter.DocumentName = "Torrirel_printout"
        If S8_SUBS.Get_CAG_rights(company) Or S8_SUBS.Get_RTC_rights(company) Then
            Select Case myDocument
                Case Is = S8_PRINT.SIP_Info
                    myPrinter.DocumentName = S8_PARAM.Create_ParFilename()
            End Select
        End If

        With S8_MAIN.myPrintDialog
            .Document = myPrinter
            .AllowPrintToFile = False
            .AllowSelection = False
            .ShowHelp = False

            ' A single page turns off range selection; otherwise the range is preset to all pages,
            ' and because the dialog's Document is myPrinter, the range the user picks shows up in
            ' myPrinter.PrinterSettings, where Print_SIP_Parameters reads it.
            If pages = 1 Then
                .AllowSomePages = False
            Else
                .AllowSomePages = True
                .PrinterSettings.FromPage = 1
                .PrinterSettings.ToPage = pages
            End If

            If .ShowDialog = Windows.Forms.DialogResult.OK Then

                ' Paging state is reset only after the user confirms, and before Print(), because
                ' every PrintPage call continues from these values; leftover values from an
                ' earlier job would start partway through the list.
                last_param = 0
                myPrintPage = 1
                myPrint_total_Pages = pages
                printPages = pages
                myPrinter.DefaultPageSettings.Landscape = False
                myPrinter.Print()

            End If

        End With

    End Sub
    '*****************************************
    Public Sub myPrinter_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles myPrinter.PrintPage
        ' Runs once per printed page: builds the frame, clips to it, draws the chosen report and
        ' tells the printing system whether another page follows.
        Dim HorizClipOffset As Single
        Dim VertClipOffset As Single
        Dim mypage_height As Single
        Dim mypage_width As Single
        Dim moreData As Boolean = False

        On Error Resume Next

        ' Compute the clip offset to prevent printing on the
        ' unprintable area

        mypage_height = e.PageBounds.Height
        mypage_width = e.PageBounds.Width
        ' Mono's print Graphics has an empty VisibleClipBounds and its origin at the page corner,
        ' so there is no unprintable strip to take off.
        If Not e.Graphics.VisibleClipBounds.IsEmpty Then
            ' Half of the gap between the page and the printable area is taken as the unprintable
            ' margin on each side, assuming the two sides are equal; for example, a page 827 wide
            ' with a visible width of 800 gives an offset of 13.5.
            HorizClipOffset = (mypage_width - e.Graphics.VisibleClipBounds.Width) / 2
            VertClipOffset = (mypage_height - e.Graphics.VisibleClipBounds.Height) / 2
        End If

        ' Frame is 170 of 210 units wide and 265 of 296 high, starting 20 units from the left and
        ' 15 from the top; with a page width of 827, prWidth is 827*170/210 ≈ 669.5 and prLeft ≈
        ' 78.8 before the clip offset.
        prWidth = 170 * mypage_width / 210
        prHeight = 265 * mypage_height / 296
        prLeft = 20 * mypage_width / 210 - HorizClipOffset
        prRight = prWidth + prLeft
        prTop = 15 * mypage_height / 296 - VertClipOffset
        prBottom = prTop + prHeight

        ' prDx works out to page width / 210 and prDy to page height / 296, one grid unit each.
        prDx = prWidth / 170
        prDy = prHeight / 265

        prTextLeft = prLeft + 2.5F * prDx
        prTextRight = prRight - 2.5F * prDx

        ' Clips all later drawing to the frame, so text that runs past prRight or prBottom is cut
        ' off rather than drawn into the margin.
        Dim clipRect As New RectangleF(prLeft, prTop, prRight - prLeft, prHeight)

        ' Set the clipping region of the Graphics object to the inside 
        ' of the rectangle
        e.Graphics.SetClip(clipRect)

        ' The info report is always one page; the parameter report returns whether pages remain.
        ' Any other kind code draws nothing and leaves moreData False, so the job ends after one
        ' page.
        Select Case myDocument
            Case Is = SIP_Info
                Print_SIP_Info(e.Graphics)
                moreData = False
            Case Is = SIP_Parameters
                moreData = Print_SIP_Parameters(e.Graphics)
        End Select

        e.HasMorePages = moreData

    End Sub
    '*****************************************
    Private Function Print_Titel(ByRef obj As Graphics, ByVal myModule As String, ByVal yy As Single) As Single
        ' Draws the fixed title right-aligned at yy and myModule left-aligned in the space left
        ' over; the name grows one character at a time, and the first prefix wider than that space
        ' is printed with "..." added, overflowing character included. A name that fits is printed
        ' whole, and yy comes back unchanged.
        Dim i, ccLen As Integer
        Dim betterTitel As String = ""
        On Error Resume Next
        Dim TORRIREL As String = "TORRIREL 8.0"
        Dim maxWidth As Single
        Dim work_width As SizeF

        Print_Text(obj, TORRIREL, 1, prTextRight, yy, prFontBold)
        work_width = obj.MeasureString(TORRIREL, prFontBold)

        maxWidth = prTextRight - prTextLeft - work_width.Width

        TORRIREL = myModule
        ccLen = TORRIREL.Length
        If ccLen > 0 Then
            For i = 1 To ccLen
                betterTitel = TORRIREL.Substring(0, i)
                work_width = obj.MeasureString(betterTitel, prFontBold)
                If work_width.Width > maxWidth Then
                    betterTitel = betterTitel & "..."
                    Exit For
                End If
            Next
            Print_Text(obj, betterTitel, 0, prTextLeft, yy, prFontBold)
        End If

        Return yy
    End Function
    '*****************************************
    Public Sub Print_Header(ByRef obj As Graphics, ByVal txt1 As String, ByVal txt2 As String, ByVal RALVERIO As Boolean)
        ' Draws the left picture at the frame's top-left and one of two pictures at the top-right,
        ' chosen by the flag; their sizes are the controls' Width and Height used directly as
        ' printer units. The two heading lines are centered at 6 and 14 units below prTop.
        Dim picWidth, picHeigth As Single
        Dim prYT As Single

        On Error Resume Next

        picWidth = S8_INFO.picBelnonor.Width
        picHeigth = S8_INFO.picBelnonor.Height
        obj.DrawImage(S8_INFO.picBelnonor.Image, prLeft, prTop, picWidth, picHeigth)
        If RALVERIO Then
            picWidth = S8_INFO.picRALVERIO.Width
            picHeigth = S8_INFO.picRALVERIO.Height
            obj.DrawImage(S8_INFO.picRALVERIO.Image, prRight - picWidth, prTop, picWidth, picHeigth)
        Else
            picWidth = S8_INFO.picTorrirel.Width
            picHeigth = S8_INFO.picTorrirel.Height
            obj.DrawImage(S8_INFO.picTorrirel.Image, prRight - picWidth, prTop, picWidth, picHeigth)
        End If

        prYT = prTop + 6 * prDy
        Print_Text(obj, txt1, 2, (prLeft + prRight) / 2, prYT, prFontHead)
        prYT = prYT + 8 * prDy
        Print_Text(obj, txt2, 2, (prLeft + prRight) / 2, prYT, prFontHead)

    End Sub

    '*****************************************
    Public Sub Print_Footer(ByRef obj As Graphics, ByVal txt1 As String, ByVal txt2 As String)
        Dim myYY As Single
        Dim mytxt3 As String

        On Error Resume Next

        myYY = prBottom - 6 * prDy
        obj.DrawLine(prPenGray, prLeft, myYY, prRight, myYY)
        myYY = prBottom - 2 * prDy

        mytxt3 = "Torrirel " & Hex(CUShort(9473))
        Print_Text(obj, mytxt3, 0, prLeft, myYY, prFont)

        'print middle text
        Print_Text(obj, txt1, 2, (prLeft + prRight) / 2, myYY, prFont)

        'print page info
        Print_Text(obj, txt2, 1, prRight, myYY, prFont)

    End Sub
    '*****************************************
    Public Sub Print_Text(ByRef obj As Graphics, ByVal txt As String, ByVal align As Integer, ByVal Xposition As Single, ByVal Yposition As Single, ByRef txtFont As Font)
        ' align 1 ends the text at Xposition, 2 centers it there, and any other value starts it
        ' there; for example, a width of 60 at Xposition 500 with align 1 starts at 440. Yposition
        ' is used as the vertical center, based on the height of one "X" so that rows line up
        ' whatever the text.
        Dim prX, prY As Single
        Dim work_width As SizeF

        On Error Resume Next
        work_width = obj.MeasureString(txt, txtFont)
        Select Case align
            Case Is = 1 'rechts
                prX = Xposition - work_width.Width
            Case Is = 2 'Mitte
                prX = Xposition - 0.5F * work_width.Width
            Case Else
                prX = Xposition
        End Select
        work_width = obj.MeasureString("X", txtFont)    'single character
        prY = Yposition - 0.5F * work_width.Height
        obj.DrawString(txt, txtFont, prBrushBlack, prX, prY)

    End Sub

    '*****************************************
    Public Sub Print_Text_limited(ByRef obj As Graphics, ByVal txt As String, ByVal Xposition As Single, ByVal Yposition As Single, ByVal Xmax As Single, ByRef txtFont As Font)
        ' Grows a prefix of txt until it is wider than Xmax - Xposition and draws the prefix at
        ' which the loop stopped, so the drawn text can reach one character past Xmax. Text that
        ' fits is drawn whole, empty text draws nothing, and the vertical center comes from the
        ' last prefix measured.
        On Error Resume Next
        Dim i, ccLen As Integer
        Dim betterTitel As String
        Dim work_width As SizeF
        Dim prX, prY As Single
        Dim maxWidth As Single

        work_width = obj.MeasureString(txt, txtFont)
        prX = Xposition
        maxWidth = Xmax - prX

        ccLen = txt.Length
        If ccLen > 0 Then
            betterTitel = ""
            For i = 1 To ccLen
                betterTitel = txt.Substring(0, i)
                work_width = obj.MeasureString(betterTitel, txtFont)
                If work_width.Width > maxWidth Then
                    Exit For
                End If
            Next
            prY = Yposition - 0.5F * work_width.Height
            obj.DrawString(betterTitel, txtFont, prBrushBlack, prX, prY)

        End If


    End Sub

    '*****************************************
    Public Sub Print_Line(ByRef obj As Graphics, ByVal X1position As Single, ByVal Y1position As Single, ByVal X2position As Single, ByVal Y2position As Single, ByRef mypen As Pen)

        On Error Resume Next
        obj.DrawLine(mypen, X1position, Y1position, X2position, Y2position)
    End Sub
    '*****************************************
    Public Sub Print_Rectangle(ByRef obj As Graphics, ByVal X1position As Single, ByVal Y1position As Single, ByVal X2position As Single, ByVal Y2position As Single, ByRef mybrush As SolidBrush)
        ' Width and height are absolute differences, but the fill starts at (X1, Y1), so callers
        ' must pass the top-left corner first.
        Dim rectWidth, rectHeight As Single

        On Error Resume Next
        rectWidth = Math.Abs(X2position - X1position)
        rectHeight = Math.Abs(Y2position - Y1position)
        obj.FillRectangle(mybrush, X1position, Y1position, rectWidth, rectHeight)
    End Sub
    '*****************************************
    Public Sub Print_SIP_Info(ByRef obj As Graphics)
        ' Columns are placed at 8, 56, 84, 112 and 140 units from prLeft; the first is
        ' left-aligned and the rest are centered on their x.
        Dim i, nRows As Integer
        Dim ystep, yy As Single
        Dim x1, x2, x3, x4 As Single
        Dim xLeft, xTextLeft, xValues As Single
        Dim infoMnemo, InfoText, txt1 As String


        xLeft = prLeft
        xTextLeft = prTextLeft
        x1 = prLeft + prDx * 8      'mnemo
        x2 = prLeft + prDx * 56    'values
        x3 = prLeft + prDx * 84     'hex
        x4 = prLeft + prDx * 112    'var.
        xValues = prLeft + prDx * 140    'var.

        yy = prTop + prDy * 15
        ystep = prDy * 5
        On Error Resume Next

        ' Either right turns the heading into a certificate and, after the table, adds date and
        ' signature labels.
        If S8_SUBS.Get_CAG_rights(C_GEN.SIP_Header.company) Or S8_SUBS.Get_RTC_rights(C_GEN.SIP_Header.company) Then
            InfoText = "Torrirel3 - Calibration Certificate"
        Else
            InfoText = "Torrirel3 - Info"
        End If

        ' The serial number is made of two parameter values joined by a dot.
        txt1 = "SN:  " & S8_PARAM.GetParamInt(12888).ToString
        txt1 = txt1 & "." & S8_PARAM.GetParamInt(12889).ToString
        Print_Header(obj, InfoText, txt1, S8_SUBS.Get_RTC_rights(C_GEN.SIP_Header.company))

        InfoText = ""
        txt1 = myParFile
        Print_Footer(obj, InfoText, txt1)

        yy += (3 * ystep)
        ' Print column titels
        With S8_INFO.fgInfo
            ' Rows 0, 2, 4, 22 and 25 get a gradient band behind them, drawn before their text so
            ' the text lies on top; row 0's band is only 97 units wide. An empty cell is skipped,
            ' but yy still advances one step per row.
            nRows = .Rows.Count - 1
            For i = 0 To nRows
                Select Case i
                    Case 0
                        yy += prDy * 1
                        Print_Label_Field(obj, yy, 97 * prDx, S8_GBL.cToolFormD, S8_GBL.cToolPanel)
                    Case 2, 4, 22, 25
                        yy += prDy * 1
                        Print_Label_Field(obj, yy, prWidth, S8_GBL.cToolFormD, S8_GBL.cToolPanel)
                End Select

                If .Rows(i).Cells(0).Value Is Nothing Then

                Else
                    infoMnemo = .Rows(i).Cells(0).Value.ToString.TrimStart
                    Print_Text(obj, infoMnemo, 0, x1, yy, prFont)
                End If

                If .Rows(i).Cells(1).Value Is Nothing Then

                Else
                    infoMnemo = .Rows(i).Cells(1).Value.ToString
                    Print_Text(obj, infoMnemo, 2, x2, yy, prFont)
                End If

                If .Rows(i).Cells(2).Value Is Nothing Then

                Else
                    infoMnemo = .Rows(i).Cells(2).Value.ToString
                    Print_Text(obj, infoMnemo, 2, x3, yy, prFont)
                End If

                If .Rows(i).Cells(3).Value Is Nothing Then

                Else
                    infoMnemo = .Rows(i).Cells(3).Value.ToString
                    Print_Text(obj, infoMnemo, 2, x4, yy, prFont)
                End If

                If .Rows(i).Cells(4).Value Is Nothing Then

                Else
                    infoMnemo = .Rows(i).Cells(4).Value.ToString
                    Print_Text(obj, infoMnemo, 2, xValues, yy, prFont)
                End If
                yy += ystep
            Next
        End With
        obj.DrawLine(prPenGray, prLeft, yy, prRight, yy)
        If S8_SUBS.Get_CAG_rights(C_GEN.SIP_Header.company) Or S8_SUBS.Get_RTC_rights(C_GEN.SIP_Header.company) Then
            yy = yy + 2 * ystep
            Print_Text(obj, "Date", 0, x1, yy, prFont)
            Print_Text(obj, "Signature", 0, x3, yy, prFont)
            yy += (5 * ystep)
        End If

        ' The first right is checked first, so when a company has both rights, only the first
        ' address block is printed.
        If S8_SUBS.Get_CAG_rights(C_GEN.SIP_Header.company) Then
            yy += ystep
            Print_Text(obj, "Belnonor AG", 0, x3, yy, prFontBold)
            yy += ystep
            Print_Text(obj, "Samplestrasse 1", 0, x3, yy, prFont)
            yy += ystep
            Print_Text(obj, "CH-1000 Sampletown, Switzerland", 0, x3, yy, prFont)
        ElseIf S8_SUBS.Get_RTC_rights(C_GEN.SIP_Header.company) Then
            yy += ystep
            Print_Text(obj, "RALVERIO® Research+Technology Center GmbH", 0, x3, yy, prFontBold)
            yy += ystep
            Print_Text(obj, "Beispielweg 2", 0, x3, yy, prFont)
            yy += ystep
            Print_Text(obj, "D-10000 Exampletown, Germany", 0, x3, yy, prFont)
        End If

    End Sub
    '*****************************************

    Public Function Print_SIP_Parameters(ByRef obj As Graphics) As Boolean
        '*******************************************************
        'Print 44 parameters per page
        '*******************************************************

        Dim i, ii, i_start, i_end As Integer
        ' Draws one page of the parameter listing per call, continuing from myPrintPage and
        ' last_param, and returns True while pages up to the chosen ToPage remain.
        Dim ystep, yy As Single
        Dim x1, x2, x3, x4, x5 As Single
        Dim xLeft, xTextLeft, xTextRight, xParString As Single
        Dim infoMnemo, txt1, txt2, valu_txt, hex_txt As String
        Dim pages, printfrom, printto As Integer

        xLeft = prLeft
        xTextLeft = prTextLeft
        x1 = prLeft + prDx * 8      'mnemo
        x2 = prLeft + prDx * 75     'value
        x3 = prLeft + prDx * 104    'hex
        x4 = prLeft + prDx * 113    'var. descr.
        x5 = prLeft + prDx * 113    'var. descr.
        xParString = prLeft + prDx * 143 'par descr
        xTextRight = prTextRight

        yy = prTop + prDy * 15
        ystep = prDy * 5
        On Error Resume Next
        ' For example, SIP_Param_max = 100 gives 3 pages and 88 gives 2. This total is shown in
        ' the footer.
        pages = (C_GEN.SIP_Param_max + rows_per_page - 1) \ rows_per_page
        ' The printer's page range is used only when there is more than one page; otherwise page 1
        ' alone is printed.
        If pages > 1 Then
            With myPrinter
                printfrom = .PrinterSettings.FromPage
                printto = .PrinterSettings.ToPage
            End With
        Else
            printfrom = 1
            printto = 1
        End If
        ' A start page above 1 moves the page counter forward before anything is drawn, past the
        ' defined parameters of the pages before it.
        If myPrintPage < printfrom Then
            ' Each of the rows_per_page*(printfrom-1) passes skips undefined entries and then
            ' consumes one defined entry, so starting at page 3 skips the first 88 defined
            ' parameters; the index is capped at 1999.
            myPrintPage = printfrom
            ii = 0
            For i = 1 To rows_per_page * (printfrom - 1)
                Do While Not C_GEN.SIP_Param(ii).defined And ii < 1999
                    ii += 1
                Loop
                ii += 1
            Next
            last_param = ii
        End If

        txt1 = "Torrirel3 - Parameters"
        txt2 = "SN:  " & S8_PARAM.GetParamInt(12888).ToString
        txt2 = txt2 & "." & S8_PARAM.GetParamInt(12889).ToString
        Print_Header(obj, txt1, txt2, False)
        ' The footer's center shows "page / pages", for example "2 / 3", and its right side shows
        ' today's date.
        If myPrintPage > 0 Then
            txt1 = myPrintPage & " / " & pages
        Else
            txt1 = S8_SUBS.Get_FileName(ActFile(work_Ano))
        End If
        txt2 = Now.ToShortDateString
        Print_Footer(obj, txt1, txt2)

        yy = yy + ystep + (3 * prDy)
        Print_Label_Field(obj, yy, prWidth, S8_GBL.cToolFormD, S8_GBL.cToolPanel)
        Print_Text(obj, "FUN", 0, x1, yy, prFont)
        Print_Text(obj, "value", 1, x2, yy, prFont)
        Print_Text(obj, "hex", 1, x3, yy, prFont)
        Print_Text(obj, "description", 0, x4, yy, prFont)
        yy += prDy * 3

        ' For SIP_Param_max = 100, page 3 gives i_start 88 and i_end 99 after the cap, which is 12
        ' rows.
        i_start = rows_per_page * (myPrintPage - 1)
        i_end = i_start + rows_per_page - 1
        If i_end > C_GEN.SIP_Param_max - 1 Then i_end = C_GEN.SIP_Param_max - 1

        ' print parameter values
        ii = last_param

        ' i counts printed rows and supplies the row number i+1, while ii walks SIP_Param; an
        ' undefined entry jumps back to nextparam without advancing i, so each printed row is a
        ' defined parameter.
        For i = i_start To i_end
nextparam:
            If C_GEN.SIP_Param(ii).defined Then
                yy += ystep
                infoMnemo = CStr(i + 1)
                If infoMnemo <> "" Then Print_Text(obj, infoMnemo, 1, xTextLeft + (prDx * 3), yy, prFont)

                infoMnemo = C_GEN.SIP_Param(ii).ParMnemo
                If infoMnemo <> "" Then Print_Text(obj, infoMnemo, 0, x1, yy, prNumFont)

                ' Bits 0x7000 of FUN pick the number type, and with it the hex width (2, 4 or 8
                ' digits); the float case formats vSingle with four decimals but takes its hex
                ' text from vInt32.
                Select Case (C_GEN.SIP_Param(ii).FUN And &H7000US)
                    Case &H1000S    '8 bit number
                        valu_txt = CStr(C_GEN.SIP_Param(ii).vInt32)
                        hex_txt = "0x" & C_GEN.SIP_Param(ii).vInt32.ToString("X2")
                    Case &H2000S    '16 bit number
                        valu_txt = CStr(C_GEN.SIP_Param(ii).vInt32)
                        hex_txt = "0x" & C_GEN.SIP_Param(ii).vInt32.ToString("X4")
                    Case &H3000S    '32 bit number
                        valu_txt = CStr(C_GEN.SIP_Param(ii).vInt32)
                        hex_txt = "0x" & C_GEN.SIP_Param(ii).vInt32.ToString("X8")
                    Case &H4000S    '32 bit floating point number
                        valu_txt = Format(C_GEN.SIP_Param(ii).vSingle, "###0.0000")
                        hex_txt = "0x" & C_GEN.SIP_Param(ii).vInt32.ToString("X8")
                    Case Else
                        valu_txt = "-"
                        hex_txt = "-"
                End Select
                If valu_txt <> "" Then Print_Text(obj, valu_txt, 1, x2, yy, prNumFont)
                If hex_txt <> "" Then Print_Text(obj, hex_txt, 1, x3, yy, prNumFont)

                infoMnemo = C_GEN.SIP_Param(ii).ParDescr
                If infoMnemo <> "" Then Print_Text(obj, infoMnemo, 0, x4, yy, prNumFont)

                ii += 1
            Else
                ii += 1
                ' Stops the page early once the index passes 1999, leaving the remaining rows
                ' blank.
                If ii > 1999 Then Exit For
                GoTo nextparam
            End If
        Next
        ' Saves where the scan stopped so the next page continues from there. For example, with
        ' ToPage 2, finishing page 2 makes myPrintPage 3 and returns False, which ends the job.
        last_param = ii
        myPrintPage += 1
        If myPrintPage > printto Then
            Return False
        Else
            Return True
        End If

    End Function
    '*****************************************
    Public Sub Print_Label_Field(ByRef obj As Graphics, ByVal yy As Single, ByVal ww As Single, ByVal gradTop As Color, ByVal gradBottom As Color)
        ' Fills a band from 2.3 units above yy to 2.3 units below it, starting at prLeft and ww
        ' wide, with a vertical gradient from gradTop to gradBottom; the coordinates are rounded
        ' to whole units.
        On Error Resume Next

        Dim yyt, hh As Single
        Dim xr As Rectangle
        Dim xBrush As Drawing2D.LinearGradientBrush

        yyt = yy - 2.3F * prDy
        hh = 4.6F * prDy
        xr = New Rectangle(CInt(prLeft), CInt(yyt), CInt(ww), CInt(hh))
        xBrush = New Drawing2D.LinearGradientBrush(xr, gradTop, gradBottom, Drawing2D.LinearGradientMode.Vertical)
        obj.FillRectangle(xBrush, xr)

    End Sub
    '*****************************************

End Module
