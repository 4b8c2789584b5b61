' Shared helper routines for the program's forms: a menu dispatcher that opens modal dialogs by
' numeric code, conversions between text and numbers, file-name cleaning, decoding of device
' codes, and gradient painting for backgrounds. Most parsers here catch exceptions or use
' TryParse, so bad input gives 0, an empty string or DateTime.MinValue rather than an error. The
' Get* number readers all pass through GetNumber and then clamp to their target type. The
' ShowNumber family shares one pass that trims trailing zeros. The device lookups call GetFunInt
' or SendCommand with a module index and decode the returned word with bit masks.
Imports System
Imports System.Runtime.InteropServices
Imports Microsoft.VisualBasic.Compatibility
Imports System.Drawing.Drawing2D
Imports System.Math
Imports System.IO
Imports System.Globalization


Module S8_SUBS

    ''' <summary>
    ''' Opens one modal dialog chosen by a numeric menu code, and ShowDialog blocks until that
    ''' dialog closes. A code that is not listed opens nothing, but the main window geometry is
    ''' still copied.
    ''' </summary>
    Public Sub Menu_Branch(ByVal bb As Short)
        ' Copies the main form's position and size into the module-level Main* values before any
        ' dialog below runs, so those values reflect the window at the moment of the call.
        With S8_MAIN
            MainTop = .Top
            MainLeft = .Left
            MainRight = .Left + .Width
            MainWidth = .Width
            MainHeight = .Height
        End With

        Select Case bb
            Case 10 : S8_COM.ShowDialog()
            Case 70 : S8_OPEN.ShowDialog()
            Case 250 : S8_FOPEN.ShowDialog()
            Case 260 : S8_FSAVE.ShowDialog()
            Case 1040 : ALL_INP.ShowDialog()
            Case 1020 : ALL_UPD.ShowDialog()
            Case 1090 : ALL_CONV.ShowDialog()
            Case 1080 : ALL_INFO.ShowDialog()

            Case 90 : S8_REC.ShowDialog()
            Case 110 : S8_PID.ShowDialog()
            Case 200 : S8_CAN.ShowDialog()
            Case 212 : C_SIP.ShowDialog()
            Case 120 : S8_CLIP.ShowDialog()
            Case 130 : S8_SAVE.ShowDialog()

            Case 40 : S8_WORK.ShowDialog()
            Case 60 : S8_VARS.ShowDialog()
            Case 170 : S8_INFO.ShowDialog()
            Case 1015 : S8_FLASH.ShowDialog()
            Case 160 : S8_ADJ.ShowDialog()
            Case 140 : S8_PROG.ShowDialog()
            Case 150 : S8_INST.ShowDialog()
            Case 180 : S8_REP.ShowDialog()
            Case 190 : S8_COPY.ShowDialog()
        End Select
    End Sub

    ''' <summary>
    ''' Rejects Nothing, blank or whitespace-only text, and any text that holds a character from
    ''' Path.GetInvalidPathChars. It does not check whether the path exists, and it does not consult
    ''' the separate list of invalid file-name characters.
    ''' </summary>
    Public Function IsValidFileNameOrPath(ByVal fname As String) As Boolean
        ' On Error Resume Next
        If fname Is Nothing Then Return (False)
        ' Check for actual file name
        If (fname.Trim = "") Then
            Return (False)
        End If

        Dim bad_char As Char
        For Each bad_char In Path.GetInvalidPathChars
            If (InStr(fname, bad_char) > 0) Then
                ' Invalid path characters in name
                Return (False)
            End If
        Next bad_char

        ' Seems to be a valid file name
        Return (True)
    End Function

    Public Function Get_File_without_extension(ByVal PathFile As String) As String
        ' On Error Resume Next
        If PathFile = Nothing Then PathFile = ""
        Dim sFile As String = PathFile.Trim
        If sFile <> "" Then
            sFile = Replace(sFile, "*", "_")
            sFile = Replace(sFile, "@", "_")
            sFile = System.IO.Path.GetFileNameWithoutExtension(sFile)
        End If
        Return sFile
    End Function

    ''' <summary>
    ''' Turns free text into a single file-name token. Dots, dashes, slashes and the other reserved
    ''' characters become '_', and double quotes become apostrophes. txt must not be Nothing,
    ''' because Trim runs first.
    ''' </summary>
    Public Function Replace_illegal_filename_characters(ByVal txt As String) As String
        ' On Error Resume Next
        txt = txt.Trim
        If txt <> "" Then
            ' '-X' collapses to 'X' before the general dash rule runs; swapping the two lines
            ' would give '_X' instead. For example, "AB-X1.2" becomes "ABX1_2".
            txt = Replace(txt, "-X", "X")
            txt = Replace(txt, "-", "_")
            txt = Replace(txt, ".", "_")

            txt = Replace(txt, "\", "_")
            txt = Replace(txt, "/", "_")
            txt = Replace(txt, "?", "_")
            txt = Replace(txt, ":", "_")
            txt = Replace(txt, "*", "_")
            txt = Replace(txt, ">", "_")
            txt = Replace(txt, "<", "_")
            txt = Replace(txt, "|", "_")
            txt = Replace(txt, "¦", "_")
            txt = Replace(txt, "@", "_")

            txt = Replace(txt, """", "'")
        End If
        Return txt
    End Function

    ''' <summary>
    ''' Language code 1 opens one manual PDF and any other code opens the other; both go through
    ''' GetHelp.
    ''' </summary>
    Public Sub HelpManual(ByVal language As Integer)

        If language = 1 Then
            GetHelp("B014_212.pdf")
        Else
            GetHelp("B014_213.pdf")
        End If

    End Sub

    ''' <summary>
    ''' Uses the same language rule as HelpManual, but for the pair of service documents.
    ''' </summary>
    Public Sub HelpService(ByVal language As Integer)

        If language = 1 Then
            GetHelp("B014_214.pdf")
        Else
            GetHelp("B014_215.pdf")
        End If

    End Sub

    ''' <summary>
    ''' Opens a PDF from the program folder myPath by starting a process on the file itself, so the
    ''' viewer is whatever program the system associates with that file type. A missing file gives a
    ''' notice that names the full path. Any exception from starting the process is reported as a
    ''' missing reader.
    ''' </summary>
    Public Sub GetHelp(ByVal item As String)
        Dim p As New Process

        Try
            item = Path.Combine(myPath, item)
            If File.Exists(item) Then
                p.StartInfo.FileName = item
                p.Start()
            Else
                All_MsgBox(item + vbCrLf + vbCrLf + "file not found !", MsgBoxStyle.Information)
            End If
        Catch ex As Exception
            All_MsgBox("Pdf-reader not installed ?", MsgBoxStyle.Question)
        End Try

    End Sub

    ''' <summary>
    ''' With mode 0, returns d1 as a short date and time in the current culture. Otherwise returns
    ''' the span d1 minus d2 as hh:mm:ss, prefixed by whole days when there are any. Spans under 1
    ''' second, negative spans and spans of 5,000,000 seconds or more all give "00:00".
    ''' </summary>
    Public Function Conv_Date_Text(ByVal d1 As DateTime, ByVal d2 As DateTime, ByVal DateTime As Short) As String
        ' On Error Resume Next
        Dim span As TimeSpan
        Dim dd1 As String
        Dim I1 As Double

        If DateTime = 0 Then
            dd1 = d1.ToShortDateString + "  " + d1.ToShortTimeString

        Else

            span = d1.Subtract(d2)
            I1 = span.TotalSeconds
            If I1 >= 1 And I1 < 5000000 Then
                ' The Double count of seconds becomes the Integer seconds argument of TimeSpan, so
                ' fractions are rounded away. For example, 93,784 s is 1 day, 2 h, 3 min and 4 s,
                ' printed as "1.02:03:04".
                Dim t As New TimeSpan(0, 0, 0, I1)

                dd1 = Format(t.Hours, "00") & ":" & Format(t.Minutes, "00") & ":" & Format(t.Seconds, "00")
                If t.Days > 0 Then
                    dd1 = Format(t.Days, "##0") & "." & dd1
                End If

            Else
                dd1 = "00:00"
            End If

        End If

        Return Trim(dd1)
    End Function

    ''' <summary>
    ''' Matches by substring after upper-casing, so any text that contains TRUE reads as True,
    ''' including "True " from Bool_Write. The German "WAHR" is mapped to TRUE first. Everything
    ''' else, including empty text, is False.
    ''' </summary>
    Public Function Bool_Read(ByVal txt As String) As Boolean

        txt = UCase(txt)
        If InStr(txt, "WAHR") > 0 Then txt = "TRUE"      ' deutscher Windows !
        If InStr(txt, "TRUE") > 0 Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' "True " carries a trailing space, so both results are five characters wide.
    ''' </summary>
    Public Function Bool_Write(ByVal bb As Boolean) As String
        If bb = True Then
            Return "True "
        Else
            Return "False"
        End If
    End Function

    ''' <summary>
    ''' Returns the value as a DateTime when IsDate accepts it. Nothing and non-date values give
    ''' DateTime.MinValue, the default a DateTime takes from Nothing.
    ''' </summary>
    Public Function fg_ReadDate(ByRef value As Object) As DateTime
        If value Is Nothing Then
            Return Nothing
        ElseIf IsDate(value) Then
            Return value
        Else
            Return Nothing
        End If
    End Function

    ''' <summary>
    ''' Null-tolerant ToString plus Trim: Nothing becomes "" instead of raising an exception.
    ''' </summary>
    Public Function fg_ReadString(ByRef value As Object) As String
        If value Is Nothing Then
            Return ""
        Else
            Return Trim(value.ToString)
        End If
    End Function

    ''' <summary>
    ''' Treats text whose first character has code 0 as empty, as a zero-filled buffer would read.
    ''' Otherwise it returns the trimmed text. Nothing has length 0, skips the check, and comes out
    ''' of Trim as "".
    ''' </summary>
    Public Function GetString(ByVal txt As String) As String
        Try
            If Len(txt) > 0 AndAlso Asc(Mid(txt, 1)) = 0 Then
                txt = ""
            End If
            Return Trim(txt)
        Catch ex As Exception
            Return Trim(txt)
        End Try
    End Function

    ''' <summary>
    ''' Interface code 0 means simulation, and every other code reports the serial interface.
    ''' </summary>
    Public Function GetInterfaceName(ByVal nn As Integer) As String
        Select Case nn
            Case 0
                Return "Simulated"
            Case Else
                Return ("RS232")
        End Select
    End Function

    ''' <summary>
    ''' Uses fewer decimals the larger the magnitude: none above 100, one above 10, otherwise two.
    ''' So 123.456 gives "123", 12.34 gives "12.3" and 1.234 gives "1.23". Exactly 100 falls in the
    ''' one-decimal band and gives "100.0". The decimal separator follows the current culture.
    ''' </summary>
    Public Function NumForm(ByVal nn As Double) As String
        Dim n_out As String = ""
        Try
            If Abs(nn) > 100 Then
                n_out = Format(nn, "######0")
            ElseIf Abs(nn) > 10 Then
                n_out = Format(nn, "####0.0")
            Else
                n_out = Format(nn, "###0.00")
            End If
        Catch ex As Exception
        End Try
        Return n_out
    End Function

    ''' <summary>
    ''' Same scheme as NumForm with the bands moved up tenfold: no decimals above 1000, one above
    ''' 100, else two. For example, 150.27 gives "150.3".
    ''' </summary>
    Public Function NumForm2(ByVal nn As Single) As String
        Dim n_out As String = ""
        Try
            If Abs(nn) > 1000 Then
                n_out = Format(nn, "######0")
            ElseIf Abs(nn) > 100 Then
                n_out = Format(nn, "####0.0")
            Else
                n_out = Format(nn, "###0.00")
            End If
        Catch ex As Exception
        End Try
        Return n_out
    End Function

    ''' <summary>
    ''' Whole numbers print without decimals. Other values print with one or two decimals and no
    ''' trailing zero, so 3 gives "3", 2.5 gives "2.5" and 1.256 gives "1.26". Values beyond the
    ''' Integer range make CInt throw, and the empty string is returned.
    ''' </summary>
    Public Function NumForm3(ByVal nn As Single) As String
        Dim n_out As String = ""
        Try
            If CInt(nn) = nn Then
                n_out = Format(nn, "#####0")
            Else
                n_out = Format(nn, "###0.0#")
            End If
        Catch ex As Exception
        End Try
        Return n_out
    End Function

    ''' <summary>
    ''' Rounds to a whole number with no digit grouping; a formatting error gives an empty string.
    ''' </summary>
    Public Function NumFormInteger(ByVal nn As Double) As String
        Dim n_out As String = ""
        Try
            n_out = Format(nn, "#####0")
        Catch ex As Exception
        End Try
        Return n_out
    End Function

    ''' <summary>
    ''' Shows one decimal unless rounding to one decimal already lands on a whole number. 4.98
    ''' rounds to 5 both ways and prints "5". 4.94 rounds to 5 and to 4.9, so "4.9" is printed.
    ''' </summary>
    Public Function NumFormReal_1(ByVal nn As Double) As String
        Dim n_out As String = ""
        Dim n0, n1 As Double
        Try
            n0 = Math.Round(nn, 0)
            n1 = Math.Round(nn, 1)
            If n0 = n1 Then
                n_out = Format(nn, "#####0")
            Else
                n_out = Format(nn, "####0.0")
            End If
        Catch ex As Exception
        End Try
        Return n_out
    End Function

    ''' <summary>
    ''' Keeps at most the four lowest hex digits and adds no padding. 10 gives "A", 70000
    ''' (&amp;H11170) gives "1170", and -1, which Hex writes as eight F's, gives "FFFF".
    ''' </summary>
    Public Function IntegerToHex(ByVal vv As Integer) As String
        Try
            Dim s As String = Hex(vv)
            If s.Length > 4 Then
                Return Right(s, 4)
            Else
                Return (s)
            End If
        Catch ex As Exception
            Return ("")
        End Try
    End Function

    ''' <summary>
    ''' Rounds to two decimals by adding one half and flooring, so ties go toward positive infinity.
    ''' 1.234 becomes 123.4 + 0.5 = 123.9, floored to 123, giving 1.23. -1.236 becomes -123.6 + 0.5
    ''' = -123.1, floored to -124, giving -1.24.
    ''' </summary>
    Public Function Round_2(ByVal Mv As Single) As Single
        Try
            Return CSng(Int(0.5 + Mv * 100)) / 100
        Catch ex As Exception
            Return (0)
        End Try
    End Function

    ''' <summary>
    ''' Returns True when ActVer is at or above RefVer. Each side is four digits; leading pairs
    ''' above 80 get "19" prepended and all others get "20". So RefVer "9912" becomes 199912, and
    ''' ActVer &amp;H0101 becomes 200101, which compares as newer.
    ''' </summary>
    Public Function Compare_Version(ByVal RefVer As String, ByVal ActVer As Short) As Boolean
        ' On Error Resume Next

        Dim vrs, vrRef As String

        ' The hex digits of ActVer are read back as decimal text, so &H2105 compares as 2105. Each
        ' nibble is therefore expected to hold only a digit from 0 to 9.
        vrs = Hex(ActVer).PadLeft(4, "0"c)

        If Val(Left(vrs, 2)) > 80 Then
            vrs = "19" + vrs
        Else
            vrs = "20" + vrs
        End If

        If Val(Left(RefVer, 2)) > 80 Then
            vrRef = "19" + RefVer
        Else
            vrRef = "20" + RefVer
        End If

        If Val(vrs) >= Val(vrRef) Then
            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Returns xPath only when it names an existing directory. Empty, missing or inaccessible paths
    ''' fall back to the program folder myPath.
    ''' </summary>
    Public Function CheckSetPath(ByVal xPath As String) As String

        Dim newPath As String = myPath

        Try
            If Len(xPath) > 0 Then
                If Directory.Exists(xPath) Then
                    newPath = xPath
                End If
            End If
        Catch ex As Exception
        End Try

        Return newPath

    End Function

    ''' <summary>
    ''' Returns True only for an existing file. Empty names and paths that FileInfo rejects give
    ''' False instead of an exception, and a directory name also gives False.
    ''' </summary>
    Public Function CheckFile(ByVal xFile As String) As Boolean

        Dim blnFileExist As Boolean = False

        Try
            If Len(xFile) > 0 Then
                Dim myFile As FileInfo = New FileInfo(xFile)
                If myFile.Exists Then
                    blnFileExist = True
                End If
            End If
        Catch ex As Exception
        End Try

        Return blnFileExist

    End Function

    ''' <summary>
    ''' Reads the type word of module mi through GetFunInt and names the module by bits 4 to 11
    ''' (mask 4080 = &amp;HFF0). For example, &amp;H1512 masks to &amp;H510 and gives "MMCA".
    ''' </summary>
    Public Function GetModuleName(ByVal mi As Integer) As String
        Dim mtype As Integer
        mtype = GetFunInt(1, mi, 8234)    ' GET FUNCTION 8234

        ' On Error Resume Next

        Select Case mtype And 4080
            Case &H200 : Return ("MMI")
            Case &H300 : Return ("SIP")
            Case &H500 : Return ("MMC")
            Case &H600 : Return ("MTC")
            Case &H400 : Return ("UNR")
            Case &H700 : Return ("UMS")
            Case &H800 : Return ("EMI")
            Case &HB00 : Return ("KMC")
            Case &HC00 : Return ("NET")
            Case &H900 : Return ("SOL")
            Case &H910 : Return ("ALM")

            Case &H510 : Return ("MMCA")
            Case &H610 : Return ("MTCA")
            Case &HB10 : Return ("KMCA")

        End Select

        ' When no case above matched, bits 12 to 15 decide: &H3000 there gives the boot name, and
        ' anything else gives the generic name.
        If (mtype And &HF000) = &H3000 Then
            Return ("C_BOOT")
        Else
            Return ("C_B80")
        End If

    End Function

    ''' <summary>
    ''' Forms the module index as ll + 8 * mm, so ll = 3 and mm = 2 give 19. It reads the same type
    ''' word as GetModuleName and names the CPU from bits 12 to 15 alone. Any other top nibble gives
    ''' "???".
    ''' </summary>
    Public Function GetCPU(ByVal ll As Integer, ByVal mm As Integer) As String
        ' On Error Resume Next

        Dim cpu, mtype As Integer
        cpu = ll + 8 * mm
        mtype = GetFunInt(1, cpu, 8234)    ' GET FUNCTION 8234

        Select Case mtype And &HF000
            Case &H0 : Return ("CPU60")
            Case &H2000 : Return ("CPU80A")
            Case &H1000 : Return ("CPU80")
            Case &H3000 : Return ("CPU81")
        End Select

        Return ("???")

    End Function

    ''' <summary>
    ''' Returns the revision word as four hex digits, so &amp;H123 gives "0123". A zero word is
    ''' reported as "???".
    ''' </summary>
    Public Function GetModuleRev(ByVal mi As Integer) As String

        ' On Error Resume Next

        Dim mrev As Integer

        mrev = GetFunInt(1, mi, 8235)    ' GET FUNCTION 8235

        If mrev = 0 Then Return ("???")
        Return (Hex(mrev).PadLeft(4, "0"))

    End Function

    ''' <summary>
    ''' Maps a board index to a board name. Indices that are not listed (9, 12, 16 to 19, anything
    ''' above 20, and negatives) give "???".
    ''' </summary>
    Public Function GetPcbName(ByVal pcb_ix As Integer) As String

        Select Case pcb_ix
            Case 0 : Return ("CTI-60")
            Case 1 : Return ("CTI-80")
            Case 4 : Return ("MMI-80")
            Case 5 : Return ("EMI-80")
            Case 6 : Return ("UMS-80")
            Case 7 : Return ("EMR-80")
            Case 10 : Return ("UNR-80")
            Case 13 : Return ("BPR-80")
            Case 14 : Return ("BPM-80")
            Case 15 : Return ("NET-80")
            Case 20 : Return ("MMC81")
            Case 2 : Return ("MMC81A")
            Case 3 : Return ("MTC81A")
            Case 8 : Return ("SIP81")
            Case 11 : Return ("KMC81A")
        End Select

        Return ("???")

    End Function

    ''' <summary>
    ''' Same bit decoding as GetModuleName, applied to an ID passed in directly instead of one read
    ''' from a module, with a "C_" prefix on each name.
    ''' </summary>
    Public Function GetFlashID(ByVal ID As Integer) As String

        Select Case ID And &HFF0
            Case &H200 : Return ("C_MMI")
            Case &H300 : Return ("C_SIP")
            Case &H500 : Return ("C_MMC")
            Case &H600 : Return ("C_MTC")
            Case &H400 : Return ("C_UNR")
            Case &H700 : Return ("C_UMS")
            Case &H800 : Return ("C_EMI")
            Case &HB00 : Return ("C_KMC")
            Case &HC00 : Return ("C_NET")
            Case &H900 : Return ("C_SOL")
            Case &H910 : Return ("C_ALM")

            Case &H510 : Return ("C_MMCA")
            Case &H610 : Return ("C_MTCA")
            Case &HB10 : Return ("C_KMCA")

        End Select

        If (ID And &HF000) = &H3000 Then
            Return ("C_BOOT")
        Else
            Return ("C_B80")
        End If

    End Function

    ''' <summary>
    ''' Maps input positions 1 to 19 to index numbers. The order is not monotonic: positions 14 to
    ''' 17 point back into the 397 to 403 range. Positions outside 1 to 19 give 0.
    ''' </summary>
    Public Function Get_Input_Index(ByVal index As Integer) As Integer
        ' On Error Resume Next

        Dim inp As Integer = 0

        Select Case index
            Case 1 : inp = 365
            Case 2 : inp = 398                  ' I_CPRES
            Case 3 : inp = 399                  ' I_ME_OK
            Case 4 : inp = 400

            Case 5 : inp = 404
            Case 6 : inp = 405
            Case 7 : inp = 406
            Case 8 : inp = 407
            Case 9 : inp = 408
            Case 10 : inp = 409
            Case 11 : inp = 410
            Case 12 : inp = 411

            Case 13 : inp = 412

            Case 14 : inp = 402
            Case 15 : inp = 403
            Case 16 : inp = 401
            Case 17 : inp = 397
            Case 18 : inp = 413
            Case 19 : inp = 414
        End Select

        Return inp

    End Function

    ''' <summary>
    ''' Maps output positions 1 to 18 to index numbers. The same position selects the matching entry
    ''' in Get_Output_FUN and Get_Pin_Name. Unlisted positions give 0.
    ''' </summary>
    Public Function Get_Output_Index(ByVal index As Integer) As Integer
        ' On Error Resume Next

        Dim outp As Integer = 0

        Select Case index
            Case 1 : outp = 387
            Case 2 : outp = 393
            Case 3 : outp = 392
            Case 4 : outp = 388

            Case 5 : outp = 386
            Case 6 : outp = 385
            Case 7 : outp = 384
            Case 8 : outp = 383
            Case 9 : outp = 382
            Case 10 : outp = 381
            Case 11 : outp = 380
            Case 12 : outp = 379
            Case 13 : outp = 378

            Case 14 : outp = 391

            Case 15 : outp = 389
            Case 16 : outp = 390
            Case 17 : outp = 395
            Case 18 : outp = 394
        End Select

        Return outp

    End Function

    ''' <summary>
    ''' Each entry equals Get_Output_Index of the same position plus 4096, so position 1 gives 387 +
    ''' 4096 = 4483. Keep the two tables in step when editing either one. Unlisted positions give 0.
    ''' </summary>
    Public Function Get_Output_FUN(ByVal index As Integer) As Integer
        ' On Error Resume Next

        Dim outs As Integer = 0

        Select Case index
            Case 1 : outs = 4483
            Case 2 : outs = 4489
            Case 3 : outs = 4488
            Case 4 : outs = 4484

            Case 5 : outs = 4482
            Case 6 : outs = 4481
            Case 7 : outs = 4480
            Case 8 : outs = 4479
            Case 9 : outs = 4478
            Case 10 : outs = 4477
            Case 11 : outs = 4476
            Case 12 : outs = 4475
            Case 13 : outs = 4474

            Case 14 : outs = 4487

            Case 15 : outs = 4485
            Case 16 : outs = 4486
            Case 17 : outs = 4491
            Case 18 : outs = 4490
        End Select

        Return outs

    End Function

    ''' <summary>
    ''' Names output positions 1 to 18 in the same order as Get_Output_Index. Unlisted positions
    ''' give an empty string.
    ''' </summary>
    Public Function Get_Pin_Name(ByVal index As Integer) As String
        ' On Error Resume Next

        Dim kname As String = ""

        Select Case index
            Case 1 : kname = "O_FLS"
            Case 2 : kname = "O_OUT"
            Case 3 : kname = "O_IN"
            Case 4 : kname = "O_ME"

            Case 5 : kname = "O_SAF"
            Case 6 : kname = "O_IND"
            Case 7 : kname = "O_HESW"
            Case 8 : kname = "O_3M"
            Case 9 : kname = "O_10M"
            Case 10 : kname = "O_30M"
            Case 11 : kname = "O_100M"
            Case 12 : kname = "O_300M"
            Case 13 : kname = "O_1J"

            Case 14 : kname = "O_LESW"

            Case 15 : kname = "O_CHARGE"
            Case 16 : kname = "O_15KV"
            Case 17 : kname = "O_24S"
            Case 18 : kname = "O_BEEP"
        End Select

        Return kname

    End Function

    ''' <summary>
    ''' Turns a status code into a message. Codes without a text, including 0, give the placeholder
    ''' "- - -".
    ''' </summary>
    Public Function Get_Status_Text(ByVal errno As Integer) As String
        ' On Error Resume Next

        Dim text As String = ""

        Select Case errno
            Case &HFF : text = "Error:  Identical modules on same layer !"
            Case &H82 : text = "MMC not calibrated !"
            Case &H81 : text = "TORRIREL-setup incomplete !"
            Case 98 : text = "Error:  Short circuit on output !"
            Case 97 : text = "Error:  Short circuit on O_24S !"
            Case Else : text = "- - -"
        End Select

        Return text
    End Function

    ''' <summary>
    ''' Switches output index on module mi through SendCommand, using command 815 to set it or 816
    ''' to clear it. The result of that call is returned unchanged.
    ''' </summary>
    Public Function Control_Output(ByVal mi As Integer, ByVal index As Integer, ByVal state As Boolean) As Boolean
        ' On Error Resume Next
        If state = True Then
            Return SendCommand(mi, 3, 815, index)
        Else
            Return SendCommand(mi, 3, 816, index)
        End If
    End Function

    ''' <summary>
    ''' Each message starts with a space so it can be appended to other text. Code 0 gives an empty
    ''' string, and unknown codes carry their number, so 30 gives " Error undefined:30".
    ''' </summary>
    Public Function Err_before(ByVal eValue As Integer) As String
        Select Case eValue
            Case 0
                Return ("")
            Case 1
                Return (" Door open !")
            Case 2
                Return (" Pressure too low !")
            Case 3
                Return (" L-Comp switched ?")
            Case 4
                Return (" H-Comp switched ?")

            Case 10 : Return (" tv < 60ms  or  tv > 400ms")
            Case 11 : Return (" t1?  see: System / Timing")
            Case 12 : Return (" t2?  see: System / Timing")
            Case 13 : Return (" t3?  see: System / Timing")
            Case 14 : Return (" t4?  see: System / Timing")
            Case 15 : Return (" t5?  see: System / Timing")
            Case 16 : Return (" t6?  see: System / Timing")
            Case 17 : Return (" t7?  see: System / Timing")
            Case 18 : Return (" t8?  see: System / Timing")
            Case 19 : Return (" t30?  see: System / Timing")
            Case 20 : Return (" t31?  see: System / Timing")

            Case 22 : Return (" Invalid parameter for ME-Cycle")

            Case Else
                Return (" Error undefined:" & eValue)
        End Select
    End Function

    ''' <summary>
    ''' Follows the same conventions as Err_before with its own code table. Codes 20 to 28 each name
    ''' one cylinder, and codes 2, 3 and 6 to 19 fall through to the undefined text.
    ''' </summary>
    Public Function Err_afterwards(ByVal eValue As Integer) As String
        Select Case eValue
            Case 0
                Return ("")
            Case 1
                Return (" Door open !")

            Case 4
                Return (" Charge too high ?")
            Case 5
                Return (" Charge too low ?  No spark ?")

            Case 20
                Return (" Check:  Cylinder 'Safety'")
            Case 21
                Return (" Check:  Cylinder 'Inductance'")
            Case 22
                Return (" Check:  Cylinder 'HE-Switch'")
            Case 23
                Return (" Check:  Cylinder '1J'")
            Case 24
                Return (" Check:  Cylinder '300 mJ'")
            Case 25
                Return (" Check:  Cylinder '100 mJ'")
            Case 26
                Return (" Check:  Cylinder '30 mJ'")
            Case 27
                Return (" Check:  Cylinder '10 mJ'")
            Case 28
                Return (" Check:  Cylinder '3 mJ'")

            Case Else
                Return (" Error undefined:" & eValue)
        End Select
    End Function

    ''' <summary>
    ''' Reads up to eight hex digits as four byte-sized character codes, left to right, and drops
    ''' the zero bytes. Short input is left-padded with zeros, so "4142" becomes "00004142" and
    ''' gives "AB". Digits past the eighth are ignored, and all-zero input gives "?".
    ''' </summary>
    Public Function Hex_to_Characters(ByVal hexdata As String) As String
        ' On Error Resume Next

        Dim txt, txtOut As String
        Dim x As Integer

        txt = ""
        x = hexdata.Length

        If x < 8 Then
            hexdata = hexdata.PadLeft(8, "0")
        End If

        ' ChrW receives a string such as "&H41", which VB converts as a hex literal to 65 before
        ' making the character. A pair that is not hex makes the conversion throw.
        If ChrW("&H" & hexdata.Substring(0, 2)) <> ChrW(0) Then
            txt = txt & ChrW("&H" & hexdata.Substring(0, 2))
        End If
        If ChrW("&H" & hexdata.Substring(2, 2)) <> ChrW(0) Then
            txt = txt & ChrW("&H" & hexdata.Substring(2, 2))
        End If
        If ChrW("&H" & hexdata.Substring(4, 2)) <> ChrW(0) Then
            txt = txt & ChrW("&H" & hexdata.Substring(4, 2))
        End If
        If ChrW("&H" & hexdata.Substring(6, 2)) <> ChrW(0) Then
            txt = txt & ChrW("&H" & hexdata.Substring(6, 2))
        End If

        If txt = "" Then
            txtOut = "?"
        Else
            txtOut = txt
        End If

        Return txtOut
    End Function

    ''' <summary>
    ''' This is roughly the reverse of Hex_to_Characters. The trimmed text is padded on the left
    ''' with spaces to four characters, and only the first four are used. The low byte of each code
    ''' is written as two hex digits, and these are joined in order and read as one 32-bit value.
    ''' For example, "AB" becomes "  AB", which gives
    ''' &amp;H20204142. A value with the top bit set comes back negative, because Convert.ToInt32
    ''' with base 16 reads it as two's complement.
    ''' </summary>
    Public Function Characters_to_Long(ByVal itxt As String) As Long
        ' On Error Resume Next

        Dim txt As String
        Dim i1 As String

        txt = itxt.Trim

        i1 = ""

        If txt.Length < 4 Then
            txt = txt.PadLeft(4, " ")
        End If

        i1 = Hex(AscW(txt.Substring(0, 1)) And &HFF).PadLeft(2, "0"c)
        i1 += Hex(AscW(txt.Substring(1, 1)) And &HFF).PadLeft(2, "0"c)
        i1 += Hex(AscW(txt.Substring(2, 1)) And &HFF).PadLeft(2, "0"c)
        i1 += Hex(AscW(txt.Substring(3, 1)) And &HFF).PadLeft(2, "0"c)

        Characters_to_Long = Convert.ToInt32(i1, 16)

    End Function

    ''' <summary>
    ''' Names a channel definition code. Codes 5 and 6 both read as pressure, and codes 0, 1 and
    ''' anything above 6 give "- - -".
    ''' </summary>
    Public Function Get_ch_def(ByVal def As Integer) As String
        Select Case def
            Case 2 : Return ("RTD")
            Case 3 : Return ("FeCuNi")
            Case 4 : Return ("NiCrNi")
            Case 5 : Return ("pressure")
            Case 6 : Return ("pressure")
            Case Else : Return ("- - -")
        End Select
    End Function

    ''' <summary>
    ''' Parses the text in the current culture. Blank or unparsable text leaves DateTime.MinValue,
    ''' which is also the value TryParse writes on failure.
    ''' </summary>
    Public Function GetDate(ByVal txt As String) As DateTime

        Dim newDate As DateTime = Nothing

        txt = txt.Trim

        Try
            If txt.Length > 0 Then
                DateTime.TryParse(txt, newDate)
            End If
        Catch ex As Exception
        End Try

        Return newDate

    End Function

    ''' <summary>
    ''' Lenient decimal reader: both '.' and ',' become the current culture's decimal separator and
    ''' '%' is removed, so "12,5%" and "12.5" both give 12.5. Text with two separators, such as
    ''' "1,234.5", then no longer parses and gives 0, as does any other failure.
    ''' </summary>
    Public Function GetNumber(ByVal txt As String) As Double

        Dim nn As Double = 0

        txt = txt.Trim

        Try

            If txt.Length > 0 Then
                Dim separator As String = CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator
                txt = Replace(Replace(txt, ".", separator), ",", separator)
                txt = Replace(txt, "%", "")
                Double.TryParse(txt, nn)
            End If

        Catch ex As Exception
        End Try

        Return nn

    End Function

    ''' <summary>
    ''' Clamps to the Single range before the implicit narrowing on return, so huge inputs give plus
    ''' or minus Single.MaxValue instead of infinity.
    ''' </summary>
    Public Function GetNumberS(ByVal txt As String) As Single
        ' On Error Resume Next
        Dim N1 As Double = GetNumber(txt)
        If N1 > 3.4028234663852886E+38 Then N1 = 3.4028234663852886E+38
        If N1 < -3.4028234663852886E+38 Then N1 = -3.4028234663852886E+38
        Return N1
    End Function

    ''' <summary>
    ''' Clamps to the Short range. The narrowing on return then rounds halves to even, so "2.5"
    ''' gives 2 and "3.5" gives 4.
    ''' </summary>
    Public Function GetShort(ByVal txt As String) As Short
        ' On Error Resume Next
        Dim N1 As Double = GetNumber(txt)
        If N1 > 32767 Then N1 = 32767
        If N1 < -32768 Then N1 = -32768
        Return N1
    End Function

    ''' <summary>
    ''' Same clamping and round-to-even conversion as GetShort, applied to the Integer range.
    ''' </summary>
    Public Function GetInteger(ByVal txt As String) As Integer
        ' On Error Resume Next
        Dim N1 As Double = GetNumber(txt)
        If N1 > 2147483647 Then N1 = 2147483647
        If N1 < -2147483648 Then N1 = -2147483648
        Return N1
    End Function

    ''' <summary>
    ''' Clamps to about plus or minus 9.22E+18 before the conversion to Long on return.
    ''' </summary>
    Public Function GetLong(ByVal txt As String) As Long
        ' On Error Resume Next
        Dim N1 As Double = GetNumber(txt)
        If N1 > 9.2233720368547748E+18 Then N1 = 9.2233720368547748E+18
        If N1 < -9.223372036854776E+18 Then N1 = -9.223372036854776E+18
        Return N1
    End Function

    ''' <summary>
    ''' Behaves the same as GetNumberS.
    ''' </summary>
    Public Function GetSingle(ByVal txt As String) As Single
        ' On Error Resume Next
        Dim N1 As Double = GetNumber(txt)
        If N1 > 3.4028234663852886E+38 Then N1 = 3.4028234663852886E+38
        If N1 < -3.4028234663852886E+38 Then N1 = -3.4028234663852886E+38
        Return N1
    End Function

    ''' <summary>
    ''' Needs no clamping: GetNumber already returns a Double, and gives 0 on failure.
    ''' </summary>
    Public Function GetDouble(ByVal txt As String) As Double
        ' On Error Resume Next
        Return GetNumber(txt)
    End Function

    ''' <summary>
    ''' Reads a decimal number and wraps it into 0 to 255: negatives get 256 added, and the low
    ''' eight bits are kept. "-1" gives 255, "300" gives 300 And 255 = 44, and "-300" gives -44 And
    ''' 255 = 212.
    ''' </summary>
    Public Function DecimalToByte(ByVal txt As String) As Byte

        Dim bnum As Byte = 0

        Try
            txt = txt.Trim
            If txt.Length > 0 Then
                Dim Inum As Integer = GetInteger(txt)
                If Inum < 0 Then Inum = 256 + Inum
                bnum = Inum And 255
            End If
        Catch ex As Exception
        End Try

        Return bnum
    End Function

    ''' <summary>
    ''' Parses bare hex digits, so "FF" gives 255. A "0x" prefix, more than two significant digits
    ''' or any other failure gives 0.
    ''' </summary>
    Public Function HexToByte(ByVal txt As String) As Byte

        Dim bnum As Byte = 0

        Try
            txt = txt.Trim
            If txt.Length > 0 Then
                Byte.TryParse(txt, NumberStyles.HexNumber, Nothing, bnum)
            End If
        Catch ex As Exception
        End Try

        Return bnum

    End Function

    ''' <summary>
    ''' Hex parsing reads the bit pattern as two's complement, so "FFFF" gives -1 and "8000" gives
    ''' -32768. Failures give 0.
    ''' </summary>
    Public Function HexToShort(ByVal txt As String) As Short

        Dim nn As Short = 0

        Try
            txt = txt.Trim
            If txt.Length > 0 Then
                Int16.TryParse(txt, NumberStyles.HexNumber, Nothing, nn)
            End If
        Catch ex As Exception
        End Try

        Return nn

    End Function

    ''' <summary>
    ''' Same rules for 32 bits: "FFFFFFFF" gives -1, and failures give 0.
    ''' </summary>
    Public Function HexToInteger(ByVal txt As String) As Integer

        Dim nn As Integer = 0

        Try
            txt = txt.Trim
            If txt.Length > 0 Then
                Integer.TryParse(txt, NumberStyles.HexNumber, Nothing, nn)
            End If
        Catch ex As Exception
        End Try

        Return nn

    End Function

    ''' <summary>
    ''' Decodes eight hex digits as an IEEE 754 single written most significant byte first, so
    ''' "3F800000" gives 1.0. Shorter text is left-padded with zeros, digits past the eighth are
    ''' ignored, and any parse error gives 0.
    ''' </summary>
    Public Function HexToSingle(ByVal txt As String) As Single

        Dim nn As Single = 0

        Try

            txt = txt.Trim

            If txt.Length > 0 Then

                If txt.Length < 8 Then
                    txt = txt.PadLeft(8, "0")
                End If

                Dim byteArray As Byte() = New Byte(3) {}
                For i As Integer = 0 To 3
                    byteArray(i) = Byte.Parse(txt.Substring(i * 2, 2), NumberStyles.HexNumber)
                Next i

                ' The digits arrive most significant byte first, but BitConverter reads in machine
                ' order, which is little-endian on common PCs. Without the reversal, "3F800000"
                ' would decode as a tiny denormal number.
                Array.Reverse(byteArray)
                nn = BitConverter.ToSingle(byteArray, 0)

            End If

        Catch ex As Exception
        End Try

        Return nn

    End Function

    ''' <summary>
    ''' Formats a word whose four hex digits hold two year digits and two week digits, so &amp;H0512
    ''' gives "2005 - 12". Leading digits above 70 get "19" and all others get "20". Year digits
    ''' that contain a to f make Convert.ToInt16 throw, and an empty string is returned.
    ''' </summary>
    Public Function YearWeek(ByVal yyww As Integer) As String

        Dim txt As String = ""
        Dim yy, ww, yyyy As String
        yy = "" : ww = "" : yyyy = ""

        Try
            ' Produces lowercase hex with at least four digits. A value above &HFFFF gives more
            ' digits, and only the first four are used.
            txt = yyww.ToString("x4")

            yy = txt.Substring(0, 2)
            ww = txt.Substring(2, 2)

            If Convert.ToInt16(yy) > 70 Then
                yy = "19" + yy
            Else
                yy = "20" + yy
            End If

            yyyy = yy + " - " + ww

        Catch ex As Exception
        End Try

        Return yyyy

    End Function

    ''' <summary>
    ''' Picks decimals by magnitude, from five below 0.01 down to none from 100 upward. It switches
    ''' to exponent form below 0.001 and from one million on, then removes trailing zeros and a bare
    ''' separator. So 2.50 gives "2.5", 3.00 gives "3", 0.0005 gives "5.0E-04" and 123.7 gives
    ''' "124".
    ''' </summary>
    Public Function ShowNumber(ByVal nn As Double) As String

        ' On Error Resume Next

        If nn = 0 Then
            Return "0"
        End If

        Dim sx, sxx As String
        Dim p, x As Integer

        Select Case Abs(nn)
            Case < 0.001
                sxx = nn.ToString("0.0E+00")
            Case < 0.01
                sxx = nn.ToString("#0.00000")
            Case < 0.1
                sxx = nn.ToString("#0.0000")
            Case < 1
                sxx = nn.ToString("#0.000")
            Case < 10
                sxx = nn.ToString("#0.00")
            Case < 100
                sxx = nn.ToString("##0.0")
            Case < 1000000
                sxx = nn.ToString("######0")
            Case Else
                sxx = nn.ToString("0.0E+00")
        End Select

        If Not (sxx.Contains("E")) Then

            ' The separator may be '.' or ',' depending on culture. When neither is present, as in
            ' the whole-number band, p stays 0 and nothing is trimmed.
            p = InStr(1, sxx, ".")
            If p = 0 Then
                p = InStr(1, sxx, ",")
            End If

            If p > 0 Then
                ' Walks back from the last character, turning each '0' and the separator into
                ' spaces, and stops at the first other digit; Trim then removes the spaces. The
                ' loop also ends at the separator, so zeros in the integer part survive: "10.0"
                ' gives "10".
                For x = Len(sxx) To p Step -1
                    If Mid(sxx, x, 1) = "0" Then
                        Mid(sxx, x, 1) = " "
                    ElseIf Mid(sxx, x, 1) = "." Then
                        Mid(sxx, x, 1) = " "
                    ElseIf Mid(sxx, x, 1) = "," Then
                        Mid(sxx, x, 1) = " "
                    Else
                        Exit For
                    End If
                Next
            End If

        End If

        sx = sxx.Trim
        Return sx
    End Function

    ''' <summary>
    ''' Runs the same pipeline as ShowNumber with one more decimal in each band, plus an extra
    ''' one-decimal band from 100 to 999. So 123.46 gives "123.5" here but "123" in ShowNumber.
    ''' </summary>
    Public Function ShowNumberHR(ByVal nn As Double) As String ' higher resolution

        ' On Error Resume Next

        If nn = 0 Then
            Return "0"
        End If

        Dim sx, sxx As String
        Dim p, x As Integer

        Select Case Abs(nn)
            Case < 0.001
                sxx = nn.ToString("0.0E+00")
            Case < 0.01
                sxx = nn.ToString("#0.000000")
            Case < 0.1
                sxx = nn.ToString("#0.00000")
            Case < 1
                sxx = nn.ToString("#0.0000")
            Case < 10
                sxx = nn.ToString("#0.000")
            Case < 100
                sxx = nn.ToString("##0.00")
            Case < 1000
                sxx = nn.ToString("##0.0")
            Case < 1000000
                sxx = nn.ToString("######0")
            Case Else
                sxx = nn.ToString("0.0E+00")
        End Select

        If Not (sxx.Contains("E")) Then

            p = InStr(1, sxx, ".")
            If p = 0 Then
                p = InStr(1, sxx, ",")
            End If

            If p > 0 Then
                For x = Len(sxx) To p Step -1
                    If Mid(sxx, x, 1) = "0" Then
                        Mid(sxx, x, 1) = " "
                    ElseIf Mid(sxx, x, 1) = "." Then
                        Mid(sxx, x, 1) = " "
                    ElseIf Mid(sxx, x, 1) = "," Then
                        Mid(sxx, x, 1) = " "
                    Else
                        Exit For
                    End If
                Next
            End If

        End If

        sx = sxx.Trim
        Return sx
    End Function

    ''' <summary>
    ''' Zero and negative values give an empty string. decimals selects one of three tables (0, 1,
    ''' or any other value), each with more resolution than the last. So 5.24 gives "5" with 0,
    ''' "5.2" with 1 and "5.24" with 2.
    ''' </summary>
    Public Function ShowNumberWV(ByVal nn As Double, ByVal decimals As Integer) As String 'with variable decimals

        ' On Error Resume Next

        If nn <= 0 Then
            Return ("")
        End If

        Dim sx, sxx As String
        Dim p, x As Integer

        Select Case decimals
            Case 0
                Select Case Abs(nn)
                    Case < 0.0001
                        sxx = nn.ToString("0.0E+00")
                    Case < 0.001
                        sxx = nn.ToString("0.0000")
                    Case < 0.01
                        sxx = nn.ToString("0.000")
                    Case < 0.1
                        sxx = nn.ToString("#0.00") 'higher resolution
                    Case < 1
                        sxx = nn.ToString("#0.0")
                    Case < 1000000
                        sxx = nn.ToString("#0")
                    Case Else
                        sxx = nn.ToString("0.0E+00")
                End Select
            Case 1
                Select Case Abs(nn)
                    Case < 0.0001
                        sxx = nn.ToString("0.0E+00")
                    Case < 0.001
                        sxx = nn.ToString("0.00000")
                    Case < 0.01
                        sxx = nn.ToString("0.0000")
                    Case < 0.1
                        sxx = nn.ToString("#0.000") 'higher resolution
                    Case < 1
                        sxx = nn.ToString("#0.00")
                    Case < 10
                        sxx = nn.ToString("#0.0")
                    Case < 1000000
                        sxx = nn.ToString("#0")
                    Case Else
                        sxx = nn.ToString("0.0E+00")
                End Select
            Case Else
                Select Case Abs(nn)
                    Case < 0.0001
                        sxx = nn.ToString("0.0E+00")
                    Case < 0.001
                        sxx = nn.ToString("0.000000")
                    Case < 0.01
                        sxx = nn.ToString("0.00000")
                    Case < 0.1
                        sxx = nn.ToString("#0.0000") 'higher resolution
                    Case < 1
                        sxx = nn.ToString("#0.000")
                    Case < 10
                        sxx = nn.ToString("#0.00")
                    Case < 100
                        sxx = nn.ToString("#0.0")
                    Case < 1000000
                        sxx = nn.ToString("#0")
                    Case Else
                        sxx = nn.ToString("0.0E+00")
                End Select
        End Select

        If Not (sxx.Contains("E")) Then

            p = InStr(1, sxx, ".")
            If p = 0 Then
                p = InStr(1, sxx, ",")
            End If

            If p > 0 Then
                For x = Len(sxx) To p Step -1
                    If Mid(sxx, x, 1) = "0" Then
                        Mid(sxx, x, 1) = " "
                    ElseIf Mid(sxx, x, 1) = "." Then
                        Mid(sxx, x, 1) = " "
                    ElseIf Mid(sxx, x, 1) = "," Then
                        Mid(sxx, x, 1) = " "
                    Else
                        Exit For
                    End If
                Next
            End If

        End If

        sx = sxx.Trim
        Return sx
    End Function

    ''' <summary>
    ''' Paints a two-color linear gradient over a new bitmap the size of the panel and installs it
    ''' as the background. Styles 0 to 7 pair a direction with a color order: even styles run from
    ''' ColorBegin to ColorEnd and odd styles reverse it. The panel needs a positive width and
    ''' height, because a zero-sized Bitmap throws.
    ''' </summary>
    Public Sub Init_Panel_Color(ByVal myPanel As Panel, ByVal ColorBegin As Color, ByVal ColorEnd As Color, ByVal Style As Integer)

        ' On Error Resume Next

        Dim panelHeight As Integer = myPanel.Height
        Dim panelWidth As Integer = myPanel.Width
        Dim panelColorImage As Bitmap = New Bitmap(panelWidth, panelHeight)
        Dim panelColorGraphics As Graphics = Graphics.FromImage(panelColorImage)

        Dim panelColorRectangle As Rectangle = New Rectangle(0, 0, panelWidth, panelHeight)

        Dim c1, c2 As Color

        Dim Orientation As LinearGradientMode

        Dim panelLinearGradientBrush As LinearGradientBrush

        ' A Style outside 0 to 7 leaves both colors as Color.Empty and the mode at its zero value,
        ' Horizontal, so the fill comes out transparent.
        Select Case Style
            Case 0 : c1 = ColorBegin : c2 = ColorEnd : Orientation = LinearGradientMode.ForwardDiagonal
            Case 1 : c1 = ColorEnd : c2 = ColorBegin : Orientation = LinearGradientMode.ForwardDiagonal
            Case 2 : c1 = ColorBegin : c2 = ColorEnd : Orientation = LinearGradientMode.BackwardDiagonal
            Case 3 : c1 = ColorEnd : c2 = ColorBegin : Orientation = LinearGradientMode.BackwardDiagonal
            Case 4 : c1 = ColorBegin : c2 = ColorEnd : Orientation = LinearGradientMode.Horizontal
            Case 5 : c1 = ColorEnd : c2 = ColorBegin : Orientation = LinearGradientMode.Horizontal
            Case 6 : c1 = ColorBegin : c2 = ColorEnd : Orientation = LinearGradientMode.Vertical
            Case 7 : c1 = ColorEnd : c2 = ColorBegin : Orientation = LinearGradientMode.Vertical
        End Select

        panelLinearGradientBrush = New LinearGradientBrush(panelColorRectangle, c1, c2, Orientation)
        panelColorGraphics.FillRectangle(panelLinearGradientBrush, panelColorRectangle)
        panelLinearGradientBrush.Dispose()
        panelColorGraphics.Dispose()

        ' The new image is installed before the old one is disposed, so the panel never holds a
        ' disposed image.
        Dim oldImage As Image = myPanel.BackgroundImage
        myPanel.BackgroundImage = panelColorImage
        If oldImage IsNot Nothing Then oldImage.Dispose()

    End Sub

    ''' <summary>
    ''' Works like Init_Panel_Color, but the gradient spans and fills only myRect. The rest of the
    ''' bitmap keeps the transparent pixels a new Bitmap starts with. myRect needs a positive width
    ''' and height for the brush.
    ''' </summary>
    Public Sub Init_Panel_Color_limited(ByVal myPanel As Panel, ByVal ColorBegin As Color, ByVal ColorEnd As Color, ByVal myRect As Rectangle, ByVal Style As Integer)
        ' On Error Resume Next

        Dim panelHeight As Integer = myPanel.Height
        Dim panelWidth As Integer = myPanel.Width
        Dim panelColorImage As Bitmap = New Bitmap(panelWidth, panelHeight)
        Dim panelColorGraphics As Graphics = Graphics.FromImage(panelColorImage)

        Dim c1, c2 As Color

        Dim Orientation As LinearGradientMode

        Dim panelLinearGradientBrush As LinearGradientBrush

        Select Case Style
            Case 0 : c1 = ColorBegin : c2 = ColorEnd : Orientation = LinearGradientMode.ForwardDiagonal
            Case 1 : c1 = ColorEnd : c2 = ColorBegin : Orientation = LinearGradientMode.ForwardDiagonal
            Case 2 : c1 = ColorBegin : c2 = ColorEnd : Orientation = LinearGradientMode.BackwardDiagonal
            Case 3 : c1 = ColorEnd : c2 = ColorBegin : Orientation = LinearGradientMode.BackwardDiagonal
            Case 4 : c1 = ColorBegin : c2 = ColorEnd : Orientation = LinearGradientMode.Horizontal
            Case 5 : c1 = ColorEnd : c2 = ColorBegin : Orientation = LinearGradientMode.Horizontal
            Case 6 : c1 = ColorBegin : c2 = ColorEnd : Orientation = LinearGradientMode.Vertical
            Case 7 : c1 = ColorEnd : c2 = ColorBegin : Orientation = LinearGradientMode.Vertical
        End Select

        panelLinearGradientBrush = New LinearGradientBrush(myRect, c1, c2, Orientation)
        panelColorGraphics.FillRectangle(panelLinearGradientBrush, myRect)
        panelLinearGradientBrush.Dispose()
        panelColorGraphics.Dispose()

        Dim oldImage As Image = myPanel.BackgroundImage
        myPanel.BackgroundImage = panelColorImage
        If oldImage IsNot Nothing Then oldImage.Dispose()

    End Sub

    ''' <summary>
    ''' Form version of Init_Panel_Color. The bitmap uses the form's outer Width and Height, which
    ''' include the border and title bar, so the gradient is sized beyond the client area.
    ''' </summary>
    Public Sub Init_Form_Color(ByRef myForm As Form, ByVal ColorBegin As Color, ByVal ColorEnd As Color, ByVal Style As Integer)

        Dim panelHeight As Integer = myForm.Height
        Dim panelWidth As Integer = myForm.Width
        Dim panelColorImage As Bitmap = New Bitmap(panelWidth, panelHeight)
        Dim panelColorGraphics As Graphics = Graphics.FromImage(panelColorImage)

        Dim panelColorRectangle As Rectangle = New Rectangle(0, 0, panelWidth, panelHeight)

        Dim c1, c2 As Color

        Dim Orientation As LinearGradientMode

        Dim panelLinearGradientBrush As LinearGradientBrush

        Select Case Style
            Case 0 : c1 = ColorBegin : c2 = ColorEnd : Orientation = LinearGradientMode.ForwardDiagonal
            Case 1 : c1 = ColorEnd : c2 = ColorBegin : Orientation = LinearGradientMode.ForwardDiagonal
            Case 2 : c1 = ColorBegin : c2 = ColorEnd : Orientation = LinearGradientMode.BackwardDiagonal
            Case 3 : c1 = ColorEnd : c2 = ColorBegin : Orientation = LinearGradientMode.BackwardDiagonal
            Case 4 : c1 = ColorBegin : c2 = ColorEnd : Orientation = LinearGradientMode.Horizontal
            Case 5 : c1 = ColorEnd : c2 = ColorBegin : Orientation = LinearGradientMode.Horizontal
            Case 6 : c1 = ColorBegin : c2 = ColorEnd : Orientation = LinearGradientMode.Vertical
            Case 7 : c1 = ColorEnd : c2 = ColorBegin : Orientation = LinearGradientMode.Vertical
        End Select

        panelLinearGradientBrush = New LinearGradientBrush(panelColorRectangle, c1, c2, Orientation)
        panelColorGraphics.FillRectangle(panelLinearGradientBrush, panelColorRectangle)
        panelLinearGradientBrush.Dispose()
        panelColorGraphics.Dispose()

        Dim oldImage As Image = myForm.BackgroundImage
        myForm.BackgroundImage = panelColorImage
        If oldImage IsNot Nothing Then oldImage.Dispose()

    End Sub

    ''' <summary>
    ''' Blocks the calling thread by polling the clock until ms milliseconds, at 10,000 ticks each,
    ''' have passed. No window messages are processed in the meantime, and the loop keeps the CPU
    ''' busy.
    ''' </summary>
    Public Sub Wait_ms(ByVal ms As Long)
        Dim now_ticks, next_ticks As Long

        now_ticks = Microsoft.VisualBasic.Now.Ticks
        next_ticks = now_ticks + ms * 10000

        Do
            now_ticks = Microsoft.VisualBasic.Now.Ticks
        Loop Until now_ticks >= next_ticks
    End Sub

    Public Sub Info_Message(ByVal note As String)
        MsgBox(note, MsgBoxStyle.Information, "Note")
    End Sub

    Public Sub Error_Message(ByVal message As String)
        MsgBox(message, MsgBoxStyle.Exclamation, "Error")
    End Sub

    ''' <summary>
    ''' Wrapper around MsgBox used throughout this module; it returns the button the user pressed.
    ''' </summary>
    Public Function All_MsgBox(ByVal message As String, ByVal buttons As MsgBoxStyle, Optional ByVal titel As String = "") As MsgBoxResult
        All_MsgBox = MsgBox(message, buttons, titel)
    End Function

    ''' <summary>
    ''' Plain data holder that pairs an on-screen key's rectangle with a key string.
    ''' </summary>
    Public Class KeyboardButton
        Private kBounds As Rectangle
        Private propertyValue As String

        Public Property Bounds() As Rectangle
            Get
                Return kBounds
            End Get
            Set(ByVal value As Rectangle)
                kBounds = value
            End Set
        End Property

        Public Property KeyString() As String
            Get
                Return propertyValue
            End Get
            Set(ByVal value As String)
                propertyValue = value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' Base-10 logarithm with a floor: any X at or below 0.00001, including zero and negatives,
    ''' returns -5. Since log10 of 0.00001 is also -5, the result has no jump at the threshold.
    ''' </summary>
    Public Function Log10(ByVal X As Double) As Double
        ' On Error Resume Next
        If X > 0.00001 Then
            Return Math.Log(X) / Math.Log(10)
        Else
            Return -5
        End If
    End Function

    ' Bit - functions
    Public Function ToggleBit(ByVal pinmask As Integer, ByVal port As Integer) As Integer
        ' On Error Resume Next
        Return port Xor pinmask
    End Function

    ''' <summary>
    ''' The bit helpers here take the mask first and the port value second, and return the new value
    ''' without changing either argument. For example, SetBit(&amp;H4, &amp;H1) gives &amp;H5.
    ''' </summary>
    Public Function SetBit(ByVal pinmask As Integer, ByVal port As Integer) As Integer
        ' On Error Resume Next
        Return port Or pinmask
    End Function

    ''' <summary>
    ''' Clears the mask bits, so ClrBit(&amp;H4, &amp;H7) gives &amp;H3.
    ''' </summary>
    Public Function ClrBit(ByVal pinmask As Integer, ByVal port As Integer) As Integer
        ' On Error Resume Next
        Return port And Not pinmask
    End Function

    ''' <summary>
    ''' Returns True only when every bit of the mask is set. With a multi-bit mask that is only
    ''' partly set, both BitisH and BitisL return False.
    ''' </summary>
    Public Function BitisH(ByVal pinmask As Integer, ByVal port As Integer) As Boolean
        ' On Error Resume Next
        If (port And pinmask) = pinmask Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Returns True only when every bit of the mask is clear. A zero mask makes both this and
    ''' BitisH return True.
    ''' </summary>
    Public Function BitisL(ByVal pinmask As Integer, ByVal port As Integer) As Boolean
        ' On Error Resume Next
        If (port And pinmask) = 0 Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Tests one bit by its number from 0 to 15, so Bitno 4 uses &amp;H10. Any other number leaves
    ''' the mask at 0, and the result is False.
    ''' </summary>
    Public Function Bitis1(ByVal Bitno As Integer, ByVal bVar As Integer) As Boolean
        ' On Error Resume Next

        Dim BitMask As Integer

        Select Case Bitno
            Case 0 : BitMask = &H1
            Case 1 : BitMask = &H2
            Case 2 : BitMask = &H4
            Case 3 : BitMask = &H8
            Case 4 : BitMask = &H10
            Case 5 : BitMask = &H20
            Case 6 : BitMask = &H40
            Case 7 : BitMask = &H80
            Case 8 : BitMask = &H100
            Case 9 : BitMask = &H200
            Case 10 : BitMask = &H400
            Case 11 : BitMask = &H800
            Case 12 : BitMask = &H1000
            Case 13 : BitMask = &H2000
            Case 14 : BitMask = &H4000
            Case 15 : BitMask = &H8000S
        End Select

        If (bVar And BitMask) = 0 Then
            Return False
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' Bounds are inclusive. For a value outside them, a notice shows the label and the allowed
    ''' range formatted by NumFormReal_1, such as "Gain:" followed by "0 ... 12.5", and False is
    ''' returned.
    ''' </summary>
    Public Function Check_Range(ByVal what As String, ByVal nn As Double, ByVal nmin As Double, ByVal nmax As Double) As Boolean
        ' On Error Resume Next

        Dim b1 As Boolean = True

        If nn < nmin Then b1 = False
        If nn > nmax Then b1 = False

        If b1 = False Then
            Dim txt, vmin, vmax As String

            vmin = NumFormReal_1(nmin)
            vmax = NumFormReal_1(nmax)

            txt = what + ":" + vbCr + vmin + " ... " + vmax
            All_MsgBox(txt, MsgBoxStyle.Information)
        End If

        Return b1
    End Function

    ''' <summary>
    ''' Ensures a trailing backslash, so "C:\data" becomes "C:\data\". Blank text stays empty
    ''' instead of becoming "\".
    ''' </summary>
    Public Function CreatePath(ByVal tx As String) As String
        ' On Error Resume Next

        tx = Microsoft.VisualBasic.Trim(tx)

        If tx <> "" Then
            If Not (tx.EndsWith("\")) Then tx = tx + "\"
        End If

        Return tx
    End Function

    ''' <summary>
    ''' Double overload of NumForm3 with the same output rules; ToString here formats with the
    ''' current culture.
    ''' </summary>
    Public Function NumForm3(ByVal nn As Double) As String
        Dim n_out As String = ""
        Try
            If CInt(nn) = nn Then
                n_out = nn.ToString("#####0")
            Else
                n_out = nn.ToString("###0.0#")
            End If
        Catch ex As Exception
        End Try
        Return n_out
    End Function

    ''' <summary>
    ''' Double overload using the same half-up flooring as the Single version of Round_2.
    ''' </summary>
    Public Function Round_2(ByVal Mv As Double) As Double
        Try
            Return Int(0.5 + Mv * 100) / 100
        Catch ex As Exception
            Return (0)
        End Try
    End Function

    ''' <summary>
    ''' Returns the tick count add_Seconds ahead of now, at 10,000,000 ticks per second, so 1.5 adds
    ''' 15,000,000. Compare the result with Now.Ticks to tell when that moment has passed.
    ''' </summary>
    Public Function RealTime(ByVal add_Seconds As Double) As Long
        Return Now.Ticks + CLng(add_Seconds * 10000000)
    End Function

    ''' <summary>
    ''' Stricter sibling of Replace_illegal_filename_characters: semicolons and spaces also become
    ''' '_', and there is no '-X' rule. So "AB-X 1.2" gives "AB_X_1_2".
    ''' </summary>
    Public Function Adjust_Filename(ByVal txt As String) As String
        ' On Error Resume Next
        txt = txt.Trim
        If txt <> "" Then
            txt = Replace(txt, ";", "_")
            txt = Replace(txt, "-", "_")
            txt = Replace(txt, " ", "_")
            txt = Replace(txt, ".", "_")

            txt = Replace(txt, "\", "_")
            txt = Replace(txt, "/", "_")
            txt = Replace(txt, "?", "_")
            txt = Replace(txt, ":", "_")
            txt = Replace(txt, "*", "_")
            txt = Replace(txt, ">", "_")
            txt = Replace(txt, "<", "_")
            txt = Replace(txt, "|", "_")
            txt = Replace(txt, "¦", "_")
            txt = Replace(txt, "@", "_")

            txt = Replace(txt, """", "'")
        End If
        Return txt
    End Function

    ''' <summary>
    ''' Returns only the name part after the last separator, with '*' and '@' replaced by '_' first,
    ''' so "C:\data\a*b.txt" gives "a_b.txt". Empty or Nothing input gives "".
    ''' </summary>
    Public Function Get_FileName(ByVal PathFile As String) As String
        ' On Error Resume Next

        If PathFile = "" Or PathFile = Nothing Then Return ""

        Dim fname As String
        fname = PathFile.Trim
        fname = Replace(fname, "*", "_")
        fname = Replace(fname, "@", "_")
        fname = System.IO.Path.GetFileName(fname)
        Return fname

    End Function

    Public Function Get_Path(ByVal PathFile As String) As String
        ' On Error Resume Next

        If PathFile = "" Or PathFile = Nothing Then Return ""

        Dim sFile As String = PathFile.Trim
        sFile = Replace(sFile, "*", "_")
        sFile = Replace(sFile, "@", "_")

        ' The cleaned copy only decides whether a file name is present; the folder itself is
        ' derived from the original PathFile below.
        Dim fname As String = Get_FileName(sFile)

        If fname <> "" Then
            ' GetFullPath resolves a relative path against the current directory. Only the file
            ' name at the end is cut off, so a folder of the same name stays.
            Dim fullName As String = System.IO.Path.GetFullPath(PathFile)
            Return fullName.Substring(0, fullName.Length - System.IO.Path.GetFileName(fullName).Length)
        ElseIf PathFile <> "" Then
            ' A path ending in a separator has no file name, so its full form is returned whole;
            ' "data\" resolves against the current directory.
            Return (System.IO.Path.GetFullPath(PathFile))
        Else
            Return ("")
        End If

    End Function

    ''' <summary>
    ''' Computes the recorded time from Hmach(fi) as sampling × (last_rec + 7200 × loop_no) seconds,
    ''' with each completed loop counting 7200 records. With sampling 2, last_rec 100 and loop_no 1,
    ''' this gives 14,600 s. That shows as "( 0. 04: 03: 20 )", or as "4.06" when h_only is set.
    ''' Parentheses are added only on the full form and only when loop_no is above 0.
    ''' </summary>
    Public Function Get_Recorded(ByVal fi As Integer, ByVal h_only As Boolean) As String
        ' On Error Resume Next

        Dim i1 As Long

        With Hmach(fi)
            i1 = .sampling * (.last_rec + 7200 * .loop_no)
        End With
        ' TimeSpan takes ticks, at 10,000,000 per second.
        Dim t As New TimeSpan(i1 * 10000000)

        If h_only = True Then Return Format(t.TotalHours, "####0.00")

        Get_Recorded = t.Days.ToString("##0") & ". " & t.Hours.ToString("00") & ": " & t.Minutes.ToString("00") & ": " & t.Seconds.ToString("00")
        If Hmach(fi).loop_no > 0 Then
            Get_Recorded = "( " & Get_Recorded & " )"
        End If

    End Function

    ''' <summary>
    ''' Normalizes the text by removing spaces and hyphens and upper-casing it, then returns True
    ''' when a fixed marker appears anywhere in it. Text shorter than two characters gives False.
    ''' </summary>
    Public Function Get_CAG_rights(ByVal txt As String) As Boolean
        Dim respon As Boolean = False

        If Len(txt) > 1 Then
            txt = txt.Replace(" ", "")
            txt = txt.Replace("-", "")
            txt = txt.ToUpper

            If InStr(txt, "BELNONOR") > 0 Then
                respon = True
            End If
        End If

        Return respon

    End Function

    ''' <summary>
    ''' Uses the same normalization and substring test as Get_CAG_rights, with a different marker.
    ''' </summary>
    Public Function Get_RTC_rights(ByVal txt As String) As Boolean
        Dim respon As Boolean = False

        If Len(txt) > 1 Then
            txt = txt.Replace(" ", "")
            txt = txt.Replace("-", "")
            txt = txt.ToUpper

            If InStr(txt, "RALVERIO") > 0 Then
                respon = True
            End If
        End If

        Return respon

    End Function

    ''' <summary>
    ''' Copies the picture's image into a new Bitmap, makes every pure magenta pixel (255, 0, 255)
    ''' transparent, and swaps the copy in. The PictureBox must already hold an image.
    ''' </summary>
    Public Sub Make_transparent(ByRef pic As PictureBox)
        Dim myBitmap As Bitmap
        myBitmap = New Bitmap(pic.Image)
        myBitmap.MakeTransparent(Color.FromArgb(255, 0, 255))
        pic.Image = myBitmap
    End Sub

    ''' <summary>
    ''' Applies the same magenta-to-transparent treatment to a button's image, which must already be
    ''' set.
    ''' </summary>
    Public Sub Make_button_transparent(ByRef btn As Button)
        Dim myBitmap As Bitmap
        myBitmap = New Bitmap(btn.Image)
        myBitmap.MakeTransparent(Color.FromArgb(255, 0, 255))
        btn.Image = myBitmap
    End Sub


End Module
