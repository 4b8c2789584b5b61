Imports System.Drawing
Imports System.Drawing.Printing
Imports System.Linq
Imports System.Windows.Forms

''' <summary>
''' Report (S8_REP), information sheet (S8_INFO + S8_PRINT), converter (ALL_CONV) and about box
''' (ALL_INFO), run in the test process on the program's own modules and forms.
''' </summary>
Public Class ReportTests

    ''' <summary>
    ''' A fresh program folder with the default settings (units A-D, English mask), and unit A's
    ''' new .SIP made the way the installation dialog makes it.
    ''' </summary>
    Private Shared Sub NewUnitA()
        ' Each test works in its own copy of the program folder; myPath is built from it and
        ' SIPDAT is made inside it.
        Environment.CurrentDirectory = TestEnv.CopyProgram()
        myPath = CreatePath(Environment.CurrentDirectory)
        Directory.CreateDirectory(myPath & "SIPDAT")
        MScreen = Screen.PrimaryScreen.WorkingArea
        ' Resets all five unit slots (0 to 4), including every stored record of each, so nothing
        ' carries over from earlier tests in the same process.
        For i = 0 To 4
            Inst(i).Initialize() : tmpInst(i).Initialize() : tCRec(i).Initialize()
            For j = 0 To Max_CRec : CRec(i, j).Initialize() : Next
        Next
        ' Reads the default settings from the copied folder before unit A's file is created.
        USER_Read(0)
        ' Other tests leave values in the parameter image; the sheet reads it.
        Array.Clear(FunAll, 0, FunAll.Length)
        ' Unit 1 gets a new file name in ActPath and a new header, and its file is written.
        ActFile(1) = S8_Filename_Create(1, ActPath)
        S8_Header_New(1, True)
        S8_ActFile_Write(1, ActFile(1), True)
        ' Makes unit 1 the work unit for the forms opened next.
        work_Ano = 1
    End Sub

    ''' <summary>
    ''' Runs a step while message boxes are closed as they come up; returns their text.
    ''' </summary>
    Friend Shared Function ClosingBoxes(doStep As Action) As String
        ' Collects the text of each box closed, in order; an empty result means no box came up.
        Dim msg = ""
        WhileDialogs(doStep, Function(f) f.GetType().Name.Contains("MessageBox"),
                     Sub(f)
                         ' The message is found by reflection: every private String field of the
                         ' box whose value differs from the caption is appended, so the caption
                         ' itself is left out.
                         For Each fi In f.GetType().GetFields(Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                             If fi.FieldType Is GetType(String) AndAlso CStr(fi.GetValue(f)) <> f.Text Then msg &= CStr(fi.GetValue(f))
                         Next
                         f.Close()
                     End Sub)
        Return msg
    End Function

    ''' <summary>
    ''' Runs a step while, every 300 ms, the first open form that matches is handed to act: the
    ''' step's modal dialogs come up inside it.
    ''' </summary>
    Private Shared Sub WhileDialogs(doStep As Action, match As Func(Of Form, Boolean), act As Action(Of Form))
        ' A WinForms timer ticks only while messages are pumped, which the modal dialogs shown by
        ' doStep do; the ticks end when the timer is stopped after doStep returns.
        Dim t As New Timer With {.Interval = 300}
        AddHandler t.Tick, Sub()
                               ' Only the first matching open form is handled on each tick, so
                               ' several dialogs are handled one per 300 ms.
                               Dim f = Application.OpenForms.Cast(Of Form).FirstOrDefault(match)
                               If f IsNot Nothing Then act(f)
                           End Sub
        t.Start()
        doStep()
        t.Stop()
    End Sub

    ''' <summary>
    ''' Shows the report and raises Activated, where S8_REP builds it (on the desktop the window
    ''' manager raises it).
    ''' </summary>
    Private Shared Function ShowReport(rep As S8_REP) As String
        Return ClosingBoxes(Sub()
                                rep.Show()
                                ' OnActivated is protected, so it is reached through reflection
                                ' and called right after Show.
                                GetType(Form).GetMethod("OnActivated", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(rep, {EventArgs.Empty})
                            End Sub)
    End Function

    <Fact>
    Public Sub ReportIsBuiltFromTheShippedEnglishMaskAndCopied()
        NewUnitA()
        Hinfo(1).Product = "Gasket 12"
        Dim rep As New S8_REP
        Try
            ' The report must build without any message box; the checks then read the front page's
            ' rich text.
            Assert.Equal("", ShowReport(rep))
            Dim front = rep.rtb_1.Text
            Assert.Contains("Product:" & vbTab & "Gasket 12", front)
            Assert.Contains("Apparatus:" & vbTab & "Mini - Autoklav", front)
            Assert.Contains("System:" & vbTab & Hinfo(1).Torrirel & vbLf, front)
            Assert.Contains("Program: Torrirel 2501", front)
            Assert.Contains("   controller" & vbTab, front)
            ' Unit A has pressure: the front page and six data pages.
            Assert.Equal(7, rep.TabControl.TabCount)
            ' rtb_7, on the last data page, must name the unit's file.
            Assert.Contains(Path.GetFileNameWithoutExtension(ActFile(1)), rep.Controls.Find("rtb_7", True)(0).Text)
            For Each t As TabPage In rep.TabControl.TabPages
                ' No page may keep a # from the mask unreplaced.
                Assert.DoesNotContain("#", t.Controls.OfType(Of RichTextBox)().First().Text)
            Next
            Assert.Contains("sent to the Clipboard", ClosingBoxes(Sub() rep.cmdClip.PerformClick()))
            ' The RTF put on the clipboard must carry the product name set above.
            Assert.Contains("Gasket 12", Clipboard.GetText(TextDataFormat.Rtf))
        Finally
            rep.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub ReportPrintsTheTickedPages()
        NewUnitA()
        Dim rep As New S8_REP
        Try
            ShowReport(rep)
            ' Unticking two of the seven pages leaves five, which pdfinfo must report for the
            ' printed file.
            CType(rep.Controls.Find("chk_3", True)(0), CheckBox).Checked = False
            CType(rep.Controls.Find("chk_6", True)(0), CheckBox).Checked = False
            Dim printed = PrintedPdf(Sub() rep.cmdPrint.PerformClick())
            Assert.Matches("Pages: +5\n", Pdf("pdfinfo", printed))
        Finally
            rep.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub ExitFromTheReportLeavesTheWindowBehindUsable()
        NewUnitA()
        Dim work As New Form
        work.Show()
        ' Menu_Branch(180) does not return while the report is up. The timer clicks Exit on the
        ' report's default instance after one second, and the work form must then be enabled
        ' again.
        Dim t As New Timer With {.Interval = 1000}
        AddHandler t.Tick, Sub()
                               t.Stop()
                               TELBENO.My.MyProject.Forms.S8_REP.cmdExit.PerformClick()
                           End Sub
        Try
            t.Start()
            Menu_Branch(180)
            Assert.True(work.Enabled)
        Finally
            work.Dispose()
        End Try
    End Sub

    <Theory>
    <InlineData("@:definitions", "@:nothing", "missing section")>
    <InlineData("torrirel", "other", "isn't a mask")>
    Public Sub MaskWithoutTorrirelDefinitionsIsRefused(find As String, replaceBy As String, message As String)
        NewUnitA()
        RepFile = myPath & "Other.rtf"
        ' The mask is a copy of the shipped English mask with one string replaced; each case names
        ' the text expected in the refusal box.
        File.WriteAllText(RepFile, File.ReadAllText(myPath & "S8_English.rtf").Replace(find, replaceBy))
        Dim rep As New S8_REP
        Try
            Assert.Contains(message, ShowReport(rep))
            ' After refusing the mask the report disposes itself; the Dispose in Finally is then a
            ' second call.
            Assert.True(rep.IsDisposed)
        Finally
            rep.Dispose()
        End Try
    End Sub


    ''' <summary>
    ''' S8_PRINT's page handler for the info sheet, drawn on an A4 bitmap (hundredths of an inch).
    ''' </summary>
    Private Shared Function PrintInfoPage() As Bitmap
        ' 827 × 1169 hundredths of an inch is 8.27 × 11.69 in. The margin rectangle at 79, 60 with
        ' size 688 × 1049 leaves 60 on the right (827 − 79 − 688) and 60 at the bottom (1169 − 60
        ' − 1049).
        Dim bmp As New Bitmap(827, 1169)
        Using g = Graphics.FromImage(bmp)
            g.Clear(Color.White)
            ' The page handler draws whatever myDocument selects, so the info sheet is chosen
            ' first.
            S8_PRINT.myDocument = S8_PRINT.SIP_Info
            Dim e As New PrintPageEventArgs(g, New Rectangle(79, 60, 688, 1049), New Rectangle(0, 0, 827, 1169), Nothing)
            ' Called directly with the bitmap's Graphics; HasMorePages must come back False
            ' because the sheet fills a single page.
            S8_PRINT.myPrinter_PrintPage(Nothing, e)
            Assert.False(e.HasMorePages)
        End Using
        Return bmp
    End Function

    ''' <summary>
    ''' Counts pixels darker than brightness 0.5 across the full width, for rows y1 through y2
    ''' inclusive. The function name serves as the running total, which starts at zero.
    ''' </summary>
    Private Shared Function Ink(bmp As Bitmap, y1 As Integer, y2 As Integer) As Integer
        For y = y1 To y2
            For x = 0 To bmp.Width - 1
                If bmp.GetPixel(x, y).GetBrightness() < 0.5 Then Ink += 1
            Next
        Next
    End Function

    <Fact>
    Public Sub InfoSheetShowsTheFileImageAndPrintsTheCertificate()
        NewUnitA()
        work_Ano = 0
        ' Puts serial parts and calibration types into the file image (index 0) that the sheet
        ' shows with work_Ano 0; lbSerial then joins 14002 and 12 with a dot.
        SetFun(0, 16, 12888, 14002) : SetFun(0, 16, 12889, 12)
        SetFun(0, 16, 4743, CInt(Cal_Type.GainOffset)) : SetFun(0, 16, 4744, CInt(Cal_Type.FIXED_Tref))
        datPlant = "Belnonor AG"
        ' S8_PRINT draws the table of the form's default instance.
        Dim info = TELBENO.My.MyProject.Forms.S8_INFO
        info.Show()
        Try
            Assert.Equal(" 14002 . 12", info.lbSerial.Text)
            Assert.Equal("(from file)", info.lbFile.Text)
            ' Finds a channel row by its trimmed first cell and returns its third cell; First
            ' throws if no row has that name.
            Dim cali = Function(ch As String) info.fgInfo.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells(0).Value).Trim = ch).Cells(2).Value
            Assert.Equal("yes", cali("Tref"))
            Assert.Equal("Tref fixed", cali("T1"))
            Assert.Equal("not defined", cali("T2"))
            Assert.Contains("sent to the Clipboard", ClosingBoxes(Sub() info.cmdClip.PerformClick()))
            Assert.Contains("Tref" & vbTab & "- - -" & vbTab & "yes", Clipboard.GetText())
            ' The certificate adds the date and signature line and the address under the table.
            Dim cert = PrintInfoPage()
            SIP_Header.company = "Demo Plant"
            Dim plain = PrintInfoPage()
            Assert.True(Ink(plain, 100, 800) > 1000)
            Assert.Equal(0, Ink(plain, 860, 1060))
            Assert.True(Ink(cert, 860, 1060) > 200)
        Finally
            info.Close()
        End Try
    End Sub

    <Fact>
    Public Sub InfoSheetOpensAParFile()
        NewUnitA()
        work_Ano = 0
        SetFun(0, 16, 12889, 12) : SetFun(0, 16, 4745, CInt(Cal_Type.GainOffset))
        Dim info = TELBENO.My.MyProject.Forms.S8_INFO
        info.Show()
        ' Writes the current, calibrated file image to a .par file. The image is then set to not
        ' calibrated, so opening the file must bring back the "yes".
        Assert.True(Param_File_Write(myPath & "P014_112.par", 2, SIP_Header, SIP_Param))
        info.Close()
        SetFun(0, 16, 4745, CInt(Cal_Type.NOT_CALIBRATED))
        ' Reads the default instance again, because the closed one is disposed and My.Forms
        ' supplies a new one.
        info = TELBENO.My.MyProject.Forms.S8_INFO
        info.Show()
        Try
            Dim t2 = Function() info.fgInfo.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells(0).Value).Trim = "T2").Cells(2).Value
            Assert.Equal("not defined", t2())
            ' The handler waits until the file dialog has listed files, then selects the written
            ' file's row and opens it.
            WhileDialogs(Sub() info.cmdOpen.PerformClick(),
                         Function(f) TypeOf f Is S8_FOPEN AndAlso CType(f, S8_FOPEN).fgFiles.RowCount > 0,
                         Sub(f)
                             Dim fopen = CType(f, S8_FOPEN)
                             fopen.fgFiles.CurrentCell = fopen.fgFiles.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells(0).Value).Trim = "P014_112.par").Cells(0)
                             fopen.cmdOpen.PerformClick()
                         End Sub)
            Assert.Equal("P014_112.par", info.lb_filename.Text)
            Assert.Equal("yes", t2())
        Finally
            info.Close()
        End Try
    End Sub

    <Theory>
    <InlineData(0, "100", "37.78")>
    <InlineData(11, "100", "212")>
    <InlineData(1, "1", "0.3048")>
    <InlineData(12, "1", "3.281")>
    <InlineData(2, "1", "0.0929")>
    <InlineData(13, "1", "10.76")>
    <InlineData(3, "1", "0.02832")>
    <InlineData(14, "1", "35.31")>
    <InlineData(4, "1", "0.0254")>
    <InlineData(15, "1", "39.37")>
    <InlineData(5, "1", "6.5E-04")>
    <InlineData(16, "1", "1550")>
    <InlineData(6, "1", "1.6E-05")>
    <InlineData(17, "1", "61024")>
    <InlineData(7, "1", "4.448")>
    <InlineData(18, "1", "0.2248")>
    <InlineData(8, "1", "68.95")>
    <InlineData(19, "1", "0.0145")>
    <InlineData(9, "1", "0.06895")>
    <InlineData(20, "1", "14.5")>
    <InlineData(10, "1", "6895")>
    <InlineData(21, "1", "1.5E-04")>
    <InlineData(9, "abc", "?")>
    Public Sub ConverterConvertsEachUnitBothWays(item As Integer, input As String, result As String)
        ' Items pair up: 0–10 convert one way and 11–21 back. For example, item 0 turns 100 into
        ' (100 − 32) × 5/9 = 37.78 and item 11 turns 100 into 100 × 9/5 + 32 = 212. Text that is
        ' not a number shows "?".
        Using conv As New ALL_CONV
            conv.Show()
            conv.cbo.SelectedIndex = item
            conv.txt.Text = input
            conv.cmdCalc.PerformClick()
            Assert.Equal(result, conv.lbl.Text)
        End Using
    End Sub

    <Fact>
    Public Sub AboutShowsVersionUserReleasesAndSystem()
        NewUnitA()
        datPlant = "Demo Plant"
        ' Creates the update file, sets a version value for entry 8 and writes the file; the about
        ' box reads it.
        Update_Setup_NewFile()
        myFile(8).ActVer = &H2433
        Update_Write_File()
        Using about As New ALL_INFO
            about.Show()
            ' Rows are keyed by their trimmed first cell with ordinal comparison; ToDictionary
            ' throws on a duplicate label.
            Dim rows = about.fgInfo.Rows.Cast(Of DataGridViewRow).ToDictionary(Function(r) CStr(r.Cells(0).Value).Trim, Function(r) CStr(r.Cells(1).Value).Trim, StringComparer.Ordinal)
            Assert.Equal("TORRIREL 8.0", rows("titel"))
            Assert.Equal("Demo Plant", rows("your plant"))
            Assert.Equal("2024 - 33", rows("S8_English.rtf"))
            Assert.Equal("2025 - 01", rows("TELBENO.exe"))
            Assert.NotEqual("", rows("OS"))
        End Using
    End Sub


    ''' <summary>
    ''' Runs a step while print dialogs are confirmed with OK; returns the PDF that the stand-in
    ''' printer (stubs/printer/start) wrote into ~/PDF.
    ''' </summary>
    Private Shared Function PrintedPdf(doStep As Action) As String
        Dim pdfDir = Path.Combine(Environment.GetEnvironmentVariable("HOME"), "PDF")
        Directory.CreateDirectory(pdfDir)
        ' Files already present are noted first, so only new ones count as printed.
        Dim before = Directory.GetFiles(pdfDir)
        ' Print dialogs come from the Windows Forms assembly and have an AcceptButton, which is
        ' clicked for each one.
        WhileDialogs(doStep, Function(f) f.AcceptButton IsNot Nothing AndAlso f.GetType().Assembly Is GetType(Form).Assembly,
                     Sub(f) CType(f.AcceptButton, Button).PerformClick())
        ' Waits up to 60 × 250 ms = 15 s for a new file. Once one appears, it waits a further 500
        ' ms and returns the first; it returns Nothing if none appears.
        For i = 1 To 60
            Dim made = Directory.GetFiles(pdfDir).Except(before).ToArray()
            If made.Length > 0 Then Threading.Thread.Sleep(500) : Return made(0)
            Threading.Thread.Sleep(250)
        Next
        Return Nothing
    End Function

    Private Shared Function Pdf(tool As String, file As String) As String
        ' The file name is quoted. For pdftotext a trailing "-" sends the text to standard output,
        ' which is read in full before the process is disposed.
        Dim psi As New Diagnostics.ProcessStartInfo(tool, """" & file & If(tool = "pdftotext", """ -", """")) With {.UseShellExecute = False, .RedirectStandardOutput = True}
        Using p = Diagnostics.Process.Start(psi)
            Return p.StandardOutput.ReadToEnd()
        End Using
    End Function

    <Fact>
    Public Sub InfoSheetPrintsToThePdfPrinter()
        NewUnitA()
        work_Ano = 0
        datPlant = "Belnonor AG"
        Dim info = TELBENO.My.MyProject.Forms.S8_INFO
        info.Show()
        Try
            Dim printed = PrintedPdf(Sub() info.cmdPrint.PerformClick())
            ' The sheet must print as one page whose text contains the certificate heading.
            Assert.Matches("Pages: +1\n", Pdf("pdfinfo", printed))
            Assert.Contains("Calibration Certificate", Pdf("pdftotext", printed))
        Finally
            info.Close()
        End Try
    End Sub

End Class
