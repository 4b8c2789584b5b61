' Loads a recording file with a fixed layout into the program's shared header and record tables,
' and offers two name checks for choosing such files. S6_Read opens the file and reads a header
' into HS6 and the Hinfo and Hitem tables. The header is 100 little-endian 16-bit words followed
' by fixed 20-byte text fields, all within the first 1000 bytes. It then checks a few header
' ranges and walks the data area from byte 1000, filling row 0 of CRec with scaled samples. Each
' sample is timed by counting back from the file's last write time. The module-level reader Ir and
' the flag FailNo are shared with S6_Read_String, which can only read while S6_Read holds the file
' open. Check_TORRIREL_file and CheckExtension judge a path by its name, extension and size,
' without opening the file.
Imports System.IO

Module S6_FILE

    ''' <summary>
    ''' Holds the header fields in the same order that S6_Read reads them from the file.
    ''' VBFixedArray only records sizes for VB file I/O, so the array fields stay Nothing until
    ''' Initialize allocates them.
    ''' </summary>
    Public Structure S6_Header_Record        '128 word block
        Dim SipNo As Short
        Dim NoCurves As Short
        Dim Ctrl_at As Short        '3
        Dim Ref_at As Short
        <VBFixedArray(15)> Dim InpDef() As Short    '16  4-18
        Dim undef20 As Short        '21
        Dim Recording As Short
        Dim RecTime As Short        '23
        Dim Sampling As Short       '24
        Dim Ctrl_status As Short    '25
        Dim Ctrl_Function As Short
        Dim Ctrl_Setpoint As Short
        Dim Ctrl_Max As Short
        Dim Ctrl_Min As Short
        Dim Ctrl_Incr As Short
        Dim Ctrl_Final As Short
        Dim Ctrl_Color As Short
        Dim Ref_Color As Short
        <VBFixedArray(15)> Dim Inp_Color() As Short '45-59
        Dim KeyVersion As Short     '60
        Dim StopFunction As Short   '61
        Dim O_Ymax As Short         '62
        Dim O_Xmax As Short
        Dim P_Xmin As Short         '64
        Dim P_Ymin As Short         '65
        Dim P_Xmax As Short         '66
        Dim P_Ymax As Short         '67
        <VBFixedArray(20)> Dim MarkXY() As Short    '68-87
        Dim NoMarks As Short                        '88
        Dim AbsRel As Short                         '89
        Dim undef78 As Short
        Dim undef79 As Short
        <VBFixedArray(10)> Dim PointXY() As Short   '82-91
        Dim O_Ymin As Short                         '92
        Dim SipType As Short                        '93
        Dim undef92 As Short
        Dim Resolution As Short
        Dim undef94 As Short
        Dim undef95 As Short
        Dim undef96 As Short
        Dim undef97 As Short
        Dim undef98 As Short
        Dim PrTime As Short      '103  Print Time  =32675 or -1 means Infinity
        Dim PrStep As Short      '104  Print Interval
        <VBFixedArray(15)> Dim Inp_Des() As String
        <VBFixedArray(15)> Dim Comment() As String
        <VBFixedArray(5)> Dim M_Txt() As String
        ''' <summary>
        ''' Allocates every array field with one slot more than S6_Read fills. Inputs use indices 0
        ''' to 14, while MarkXY, PointXY, Comment and M_Txt use index 1 upward. The element reads in
        ''' S6_Read depend on this having run on HS6.
        ''' </summary>
        Public Sub Initialize()
            ReDim InpDef(15)
            ReDim Inp_Color(15)
            ReDim MarkXY(20)
            ReDim PointXY(10)
            ReDim Inp_Des(15)
            ReDim Comment(15)
            ReDim M_Txt(5)
        End Sub
    End Structure
    ''' <summary>
    ''' Header of the file most recently read by S6_Read, kept for the rest of the program.
    ''' </summary>
    Public HS6 As S6_Header_Record              '128 word block

    Public Structure S6Pr_Record
        Dim PrCond As Short
        Dim PrIncr As Short
        Dim PrSetp As Short
        Dim PrIval As Short
    End Structure
    Public S6PrRec As S6Pr_Record
    Public S6Pr(12, 50) As S6Pr_Record
    Public S6Prmax(12) As Short

    ''' <summary>
    ''' Number of records the time base is computed for. It is first a rough length check, then
    ''' replaced by the RecTime-based count.
    ''' </summary>
    Dim maxrec As Integer
    ''' <summary>
    ''' Seconds between records, as given to AddSeconds and stored in Hmach.sampling.
    ''' </summary>
    Dim Interval As Short
    ''' <summary>
    ''' Set to 2 by S6_Read when the header's Recording word is 1.
    ''' </summary>
    Dim logger As Short
    ''' <summary>
    ''' Bytes after the 1000-byte header divided by the bytes of one record of NoCurves words.
    ''' </summary>
    Dim PutNo As Short
    Dim PutFlag(15) As Short
    ''' <summary>
    ''' Stream and reader are shared with S6_Read_String. They are opened and closed inside S6_Read.
    ''' </summary>
    Dim Ifs As FileStream
    Dim Iw As BinaryWriter
    Dim Ir As BinaryReader


    ''' <summary>
    ''' Returns True only when the header passes its range checks and no read failed. On a failed
    ''' check it still fills Hinfo, Hmach and Hitem, but reads no samples. On an exception it shows
    ''' a message and skips the Hinfo, Hmach and colour setup.
    ''' </summary>
    Public Function S6_Read(ByVal myPathFile As String) As Boolean
        'read a TORRIREL-6 file from disk
        Dim frecno As Integer
        Dim addr As Integer = 1000
        Dim kx, i, hcol As Integer
        Dim CrecValue As Single
        Dim Fok As Boolean
        Dim flng As Long
        Dim fname As String = ""
        Dim msg As String
        Dim tini, tlast, tcrec As Date
        Dim nextopen As Boolean
        Dim sx As String = ""
        Dim FI As FileInfo
        S6_Read = False
        frecno = 0
        CrecValue = 0
        nextopen = False
        If (File.Exists(myPathFile) = False) Then
            msg = "File not found:  " + myPathFile
            MsgBox(msg, MsgBoxStyle.Information)
            Exit Function
        End If
        FI = New FileInfo(myPathFile)
        tlast = FI.LastWriteTime
        flng = FI.Length
        fname = FI.Name
        ' The Long-to-Integer conversion rounds, so files of up to 500 bytes give 0 here and are
        ' rejected.
        maxrec = flng / 1000
        If (maxrec < 1) Then
            msg = "File is too short:  " + myPathFile
            MsgBox(msg, MsgBoxStyle.Information)
            Exit Function
        End If
        Call S8_Header_New(0, True)
        ' The file is opened before the Try, so a failure to open reaches the caller rather than
        ' the message box.
        Ifs = New FileStream(myPathFile, FileMode.Open)
        Ir = New BinaryReader(Ifs)
        FailNo = 0
        Try
            With HS6
                ' The reads below are strictly sequential. They total 100 words (200 bytes), so
                ' adding, removing or reordering a read shifts every later field and all the text
                ' fields.
                Ifs.Position = 0
                .SipNo = Ir.ReadInt16()
                .NoCurves = Ir.ReadInt16()
                .Ctrl_at = Ir.ReadInt16()
                .Ref_at = Ir.ReadInt16()
                For kx = 0 To 14
                    .InpDef(kx) = Ir.ReadInt16()
                Next kx
                .undef20 = Ir.ReadInt16()
                .Recording = Ir.ReadInt16()
                .RecTime = Ir.ReadInt16()
                .Sampling = Ir.ReadInt16()
                .Ctrl_status = Ir.ReadInt16()
                .Ctrl_Function = Ir.ReadInt16()
                .Ctrl_Setpoint = Ir.ReadInt16()
                .Ctrl_Max = Ir.ReadInt16()
                .Ctrl_Min = Ir.ReadInt16()
                .Ctrl_Incr = Ir.ReadInt16()
                .Ctrl_Final = Ir.ReadInt16()
                .Ctrl_Color = Ir.ReadInt16()
                .Ref_Color = Ir.ReadInt16()
                For i = 0 To 14
                    .Inp_Color(i) = Ir.ReadInt16()
                Next i

                .KeyVersion = Ir.ReadInt16()
                .StopFunction = Ir.ReadInt16()
                .O_Ymax = Ir.ReadInt16()
                .O_Xmax = Ir.ReadInt16()
                .P_Xmin = Ir.ReadInt16()
                .P_Ymin = Ir.ReadInt16()
                .P_Xmax = Ir.ReadInt16()
                .P_Ymax = Ir.ReadInt16()
                ' MarkXY and PointXY are filled from index 1, leaving index 0 unused.
                For i = 1 To 20
                    .MarkXY(i) = Ir.ReadInt16()
                Next i

                .NoMarks = Ir.ReadInt16()
                .AbsRel = Ir.ReadInt16()
                .undef78 = Ir.ReadInt16()
                .undef79 = Ir.ReadInt16()
                For i = 1 To 10
                    .PointXY(i) = Ir.ReadInt16()
                Next i

                .O_Ymin = Ir.ReadInt16()
                .SipType = Ir.ReadInt16()
                .undef92 = Ir.ReadInt16()
                .Resolution = Ir.ReadInt16()
                .undef94 = Ir.ReadInt16()
                .undef95 = Ir.ReadInt16()
                .undef96 = Ir.ReadInt16()
                .undef97 = Ir.ReadInt16()
                .undef98 = Ir.ReadInt16()
                .PrTime = Ir.ReadInt16()

                .PrStep = Ir.ReadInt16()
                ' The first 20-byte text holds the apparatus and product. For example, "ABC:XYZ"
                ' gives Appar "ABC" and Product "XYZ". With no colon, InStr gives 0 and Product is
                ' the whole text.
                sx = S6_Read_String(20)
                If (Len(sx) > 4) Then
                    kx = InStr(sx, ":")
                    With Hinfo(0)
                        .Appar = sx.Substring(0, 3)
                        .Product = sx.Substring(kx)
                    End With
                End If
                Hinfo(0).Sfname = fname
                'input descriptors
                Hitem(0, 0).descr = ""
                Hitem(0, 0).itype = 0

                For i = 0 To 14
                    ' The descriptor is read even for an undefined input so that the stream stays
                    ' aligned with the next field. Its text is then dropped.
                    sx = S6_Read_String(20)
                    If (.InpDef(i) = 0) Then sx = ""
                    Hitem(0, i).itype = .InpDef(i)
                    Hitem(0, i).descr = sx
                    ' Input i is stored in column i+1 of the CRec value arrays, which the sample
                    ' loop looks up through icrec.
                    Hitem(0, i).icrec = i + 1
                Next i
                Hitem(0, 15).descr = ""
                Hitem(0, 15).itype = 0

                Hitem(0, 16).descr = ""
                Hitem(0, 16).itype = 0
                Hitem(0, 17).descr = ""
                Hitem(0, 17).itype = 0

                'comment lines
                Hcomment(0) = ""
                ' The 15 comment lines are joined with CRLF into one text, each line ending with a
                ' line break.
                For i = 1 To 15
                    .Comment(i) = S6_Read_String(20)
                    Hcomment(0) &= .Comment(i) & vbCrLf
                Next i
                For i = 1 To 5
                    .M_Txt(i) = S6_Read_String(20)
                Next i

                ' Fok is set when a header value lies outside its accepted range: SipNo 1-6,
                ' NoCurves 1-15, Ctrl_at 1-4, Ref_at 1-15, Sampling 1-3600.
                Fok = False
                If (.SipNo < 1) Then Fok = True
                If (.SipNo > 6) Then Fok = True
                If (.NoCurves < 1) Then Fok = True
                If (.NoCurves > 15) Then Fok = True
                If (.Ctrl_at < 1) Then Fok = True
                If (.Ctrl_at > 4) Then Fok = True
                If (.Ref_at < 1) Then Fok = True
                If (.Ref_at > 15) Then Fok = True
                If (.Sampling < 1) Then Fok = True
                If (.Sampling > 3600) Then Fok = True
                If (Fok) Then
                    msg = "Not a Torrirel-file:  " + myPathFile
                    MsgBox(msg, MsgBoxStyle.Information)
                    ' A failed check skips the sample loop, but the code after the With still
                    ' fills Hinfo, Hmach and Hitem, with last_rec at 0 and the function returning
                    ' False.
                    FailNo = 1
                End If
                If (FailNo = 0) Then
                    kx = 2 * .NoCurves
                    ' For example, a file of 4000 bytes with NoCurves 3 gives (4000-1000) \ 6 =
                    ' 500.
                    PutNo = CShort((flng - 1000) \ kx)
                    ' Type 1 headers give Sampling in seconds. Other types are scaled by 10, so
                    ' Sampling 6 becomes an Interval of 60.
                    If (.SipType = 1) Then
                        Interval = .Sampling
                    Else
                        Interval = CShort(.Sampling * 10)
                    End If
                    If (Interval = 0) Then Interval = 1
                    For i = 1 To 15
                        PutFlag(i) = 0
                    Next i
                    If (.Recording = 1) Then logger = 2
                    CrecValue = .RecTime
                    ' RecTime is taken as minutes. RecTime 120 with Interval 60 gives 120*60/60 =
                    ' 120 records. Without RecTime, the count is 32000 \ NoCurves, for example
                    ' 8000 for 4 curves.
                    If (CrecValue > 0.0F) Then
                        maxrec = (CrecValue * 60.0F) / Interval
                    Else
                        maxrec = 32000 \ .NoCurves
                    End If
                    ' Assumes the recording ended at the file's last write. With tlast at
                    ' 12:00:00, maxrec 120 and Interval 60, tini is 10:00:00 and the first record
                    ' is stamped 10:01:00.
                    tini = tlast.AddSeconds(-maxrec * Interval)
                    tcrec = tini
                    ' Stops at the end of the file or before the CRec table's Max_CRec bound.
                    ' Records go to index frecno+1, so index 0 is never written.
                    While (addr < flng) And (frecno + 1 < Max_CRec)
                        Dim tx As Integer = 0
                        Dim nx As Integer = frecno + 1
                        ' addr advances by 2 bytes per active input, so one record occupies as
                        ' many words as there are inputs with itype above 0.
                        Ifs.Position = addr
                        tcrec = tcrec.AddSeconds(Interval)
                        CRec(tx, nx).csDate = tcrec
                        CRec(tx, nx).csType = 2
                        CRec(tx, nx).recno = frecno
                        For i = 0 To 14
                            hcol = Hitem(0, i).icrec
                            If (Hitem(0, i).itype > 0) Then
                                addr += 2
                                ' Each stored count is worth 0.05, so a raw value of 500 becomes
                                ' 25.0. Max and mean both take this one sample, and the slope
                                ' starts at 0.
                                CrecValue = 0.05 * Ir.ReadInt16
                                CRec(tx, nx).vMax(hcol) = CrecValue
                                CRec(tx, nx).vMean(hcol) = CrecValue
                                CRec(tx, nx).vdYdt(hcol) = 0
                            Else
                                CRec(tx, nx).vMax(hcol) = 0
                                CRec(tx, nx).vMean(hcol) = 0
                                CRec(tx, nx).vdYdt(hcol) = 0
                            End If
                        Next i
                        frecno += 1
                    End While
                End If    'failno=0
            End With
            If (HS6.SipType = 1) Then
                Hinfo(0).Torrirel = "Torrirel-1F,-2"
            Else
                Hinfo(0).Torrirel = "Torrirel-1"
            End If
            Hinfo(0).Plant = ""
            Hinfo(0).Site = ""
            Hinfo(0).Name = ""
            Hinfo(0).Email = ""

            With Hmach(0)
                .File_upgrade = True
                .RecType = 0      'copy
                .RecMode = 1      '(0=recorder, 1=logger)
                .loop_no = 0
                .sampling = Interval
                ' Records run from 1, so this is the index of the last record read; 0 when none was read.
                .last_rec = frecno
                .init_date = tini
                ' The last and next dates are the stamp of the last record read, or tini when no
                ' record was read.
                .last_date = tcrec
                .next_date = tcrec
                .ProgMode = 3       'new file uploaded
                .myCtrl = HS6.Ctrl_at - 1  '0 based
                .myRef = HS6.Ref_at - 1
            End With
            ' Slot 15 was cleared above, so it takes the white branch. Active inputs map their
            ' file colour code through GetColor to a QBColor.
            For i = 0 To 15
                If (Hitem(0, i).itype = 0) Then
                    Hitem(0, i).ptype = 0
                    Hitem(0, i).grsel = 1
                    Hitem(0, i).scolor = ColorTranslator.ToOle(white)
                Else
                    Hitem(0, i).ptype = 1
                    Hitem(0, i).grsel = 1
                    Hitem(0, i).scolor = QBColor(GetColor(HS6.Inp_Color(i)))
                End If
            Next i

            ' FailNo is 0 only if the range checks passed and S6_Read_String hit no error.
            S6_Read = (FailNo = 0)
        Catch myError As Exception
            MsgBox("Unexpected error " & vbCrLf + vbCrLf + myError.Message, MsgBoxStyle.Exclamation, "S6_Read")
        End Try
        ' Reached after both success and a caught exception, because the Catch does not rethrow.
        If Ir IsNot Nothing Then
            Ir.Close()
        End If

        If Ifs IsNot Nothing Then
            Ifs.Close()
        End If
    End Function

    ''' <summary>
    ''' Maps a colour code from the file to a QBColor index. For example, code 2 gives 12. Code 0
    ''' and any code outside 0-14 give 15.
    ''' </summary>
    Private Function GetColor(ByVal OldNo As Integer) As Integer
        Dim NewCol As Integer
        Select Case OldNo
            Case 0
                NewCol = 15
            Case 1
                NewCol = 0
            Case 2
                NewCol = 12
            Case 3
                NewCol = 10
            Case 4
                NewCol = 9
            Case 5
                NewCol = 14
            Case 6
                NewCol = 11
            Case 7
                NewCol = 13
            Case 8
                NewCol = 8
            Case 9
                NewCol = 4
            Case 10
                NewCol = 2
            Case 11
                NewCol = 1
            Case 12
                NewCol = 6
            Case 13
                NewCol = 3
            Case 14
                NewCol = 5
            Case Else
                NewCol = 15
        End Select
        GetColor = NewCol
    End Function

    ''' <summary>
    ''' Reads exactly maxlen bytes at the reader's current position and returns them as trimmed
    ''' text. Once FailNo is nonzero it returns "" without reading, so later fields stay empty and
    ''' the position no longer advances.
    ''' </summary>
    Private Function S6_Read_String(ByVal maxlen As Integer) As String
        Dim kx As Integer
        Dim sx As String
        Dim buffer(maxlen) As Byte
        S6_Read_String = ""
        If (FailNo <> 0) Then Exit Function
        Try
            sx = ""
            buffer = Ir.ReadBytes(maxlen)
            For kx = 0 To maxlen - 1
                ' Each byte becomes one character through Chr, so bytes of 128 and above follow
                ' the system code page.
                sx &= Chr(buffer(kx))
            Next kx
            S6_Read_String = Trim(sx)
        Catch myError As Exception
            ' A short read at the end of the file leaves the buffer smaller than maxlen. The
            ' indexing then throws, and this records the error number.
            FailNo = Err.Number
            MsgBox("Unexpected error " & vbCrLf + vbCrLf + myError.Message, MsgBoxStyle.Exclamation, "S6_Read_String")
        End Try
    End Function

    ''' <summary>
    ''' Returns 2 for a .SIP file of exactly 3840000 bytes and 1 for a name taken as a recording
    ''' file. It returns 0 otherwise, including when the path does not exist. On Error Resume Next
    ''' lets any failing step fall through to the next line.
    ''' </summary>
    Public Function Check_TORRIREL_file(ByVal sx As String) As Integer
        On Error Resume Next
        Check_TORRIREL_file = 0
        If (File.Exists(sx)) Then
            Dim fi As FileInfo = New FileInfo(sx)
            If (fi.Extension.ToUpper = ".SIP" And fi.Length = 3840000) Then
                Check_TORRIREL_file = 2 'a screenshot file
            ElseIf (fi.Name.StartsWith("M") Or fi.Name.StartsWith("S")) Then
                Select Case fi.Extension.ToUpper
                    Case ".APP"
                        Exit Function
                    Case ".BAS"
                        Exit Function
                    Case ".BAT"
                        Exit Function
                    Case ".BMP"
                        Exit Function
                    Case ".DB"
                        Exit Function
                    Case ".DAT"
                        Exit Function
                    Case ".DOC"
                        Exit Function
                    Case ".DOCX"
                        Exit Function
                    Case ".DOT"
                        Exit Function
                    Case ".DLL"
                        Exit Function
                    Case ".EXE"
                        Exit Function
                    Case ".FRM"
                        Exit Function
                    Case ".FRX"
                        Exit Function
                    Case ".HLP"
                        Exit Function
                    Case ".ICO"
                        Exit Function
                    Case ".MSK"
                        Exit Function
                    Case ".PDF"
                        Exit Function
                    Case ".PDP"
                        Exit Function
                    Case ".PDM"
                        Exit Function
                    Case ".PNG"
                        Exit Function
                    Case ".PRG"
                        Exit Function
                    Case ".JPG"
                        Exit Function
                    Case ".RTF"
                        Exit Function
                    Case ".SLN"
                        Exit Function
                    Case ".TIF"
                        Exit Function
                    Case ".USR"
                        Exit Function
                    Case ".VB"
                        Exit Function
                    Case ".VBX"
                        Exit Function
                    Case ".VBP"
                        Exit Function
                    Case ".VBW"
                        Exit Function
                    Case ".XLS"
                        Exit Function
                    Case ".XLSX"
                        Exit Function
                    Case ".ZMK"
                        Exit Function
                    Case ".ZIP"
                        Exit Function
                    Case Else
                        ' Any extension not listed above, including none at all, counts as a
                        ' recording file.
                        Check_TORRIREL_file = 1            'a TORRIREL file
                        If (fi.Name.StartsWith("M")) Then
                            Dim basename As String = Get_File_without_extension(fi.Name)
                            If (basename.Length = 8) Then
                                ' Mid is 1-based, so characters 2 to 7 of an 8-character name must
                                ' be digits. "M123456A" passes and "M12A4567" gives 0. Names of
                                ' other lengths keep the result 1 without this check.
                                For kx As Integer = 2 To 7
                                    Dim cx As Integer = Asc(Mid(basename, kx, 1))
                                    If (cx < &H30) Then Check_TORRIREL_file = 0
                                    If (cx > &H39) Then Check_TORRIREL_file = 0
                                Next kx
                            End If
                        ElseIf (fi.Name.StartsWith("S")) Then
                            Check_TORRIREL_file = 1
                        Else
                            Check_TORRIREL_file = 0
                        End If
                End Select
            End If
        End If
    End Function

    ''' <summary>
    ''' Returns True when the name has a non-empty extension that is not in the excluded list. The
    ''' comparison ignores case through UCase.
    ''' </summary>
    Public Function CheckExtension(ByVal fname As String) As Boolean
        On Error Resume Next
        CheckExtension = False
        Dim ii As Long = 0
        Dim sx As String
        ' The extension is everything after the first dot. For example, "a.b.txt" gives "b.txt",
        ' which matches no case and returns True. A name ending in a dot gives "" and returns
        ' False.
        ii = InStr(1, fname, ".")
        If (ii > 0) Then
            sx = Right(fname, Len(fname) - ii)
            If (sx = "") Then
                CheckExtension = False
            Else
                CheckExtension = True
                Select Case UCase(sx)
                    Case "BAS"
                        CheckExtension = False
                    Case "BAT"
                        CheckExtension = False
                    Case "BMP"
                        CheckExtension = False
                    Case "COM"
                        CheckExtension = False
                    Case "CMD"
                        CheckExtension = False
                    Case "DOC"
                        CheckExtension = False
                    Case "EXE"
                        CheckExtension = False
                    Case "FRM"
                        CheckExtension = False
                    Case "FRX"
                        CheckExtension = False
                    Case "GIF"
                        CheckExtension = False
                    Case "ICO"
                        CheckExtension = False
                    Case "JPG"
                        CheckExtension = False
                    Case "PDF"
                        CheckExtension = False
                    Case "PRG"
                        CheckExtension = False
                    Case "RTF"
                        CheckExtension = False
                    Case "TXT"
                        CheckExtension = False
                    Case "USR"
                        CheckExtension = False
                    Case "VAR"
                        CheckExtension = False
                    Case "VBP"
                        CheckExtension = False
                    Case "VBW"
                        CheckExtension = False
                    Case "ZIP"
                        CheckExtension = False
                    Case "ZMK"
                        CheckExtension = False
                End Select
            End If
        End If
    End Function

End Module
