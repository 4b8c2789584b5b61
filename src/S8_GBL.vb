' Holds the program-wide shared state as module fields: limits, sentinel and status codes, screen
' codes, layout values, dialog parameter blocks, colours, pens and brushes. Its main logic keeps
' the file list in Update.dat. Update_Read either loads that file through Update_Read_File or
' rebuilds a default list with Update_Setup_NewFile and saves it with Update_Write_File. Reader
' and writer share one layout of fixed 64-byte slots, and both work through the shared arrays
' ldFile and myFile and the counter last_myFile. myPath must already end in a separator before any
' of them runs. Two functions derive checksums from the computer name.
Imports System.IO
Module S8_GBL

    Public Const cTitel = "TORRIREL 8.0"
    Public Const cGeneration = "TELBENO0"
    ''' <summary>
    ''' Update_Read_File writes this release number into every loaded entry whose name contains the
    ''' program's assembly name, so the file always records the running build.
    ''' </summary>
    Public Const cApp_Release As UShort = 9473
    Public Const cApp_Version As UShort = 128

    ''' <summary>
    ''' Update_Read_File matches this name case-insensitively as a substring of each entry's file
    ''' name, so "S8.exe" and "s8.EXE" both count as the program's own entry.
    ''' </summary>
    Public myExeName As String = My.Application.Info.AssemblyName
    Public viewer As Boolean = False

    ''' <summary>
    ''' Same value as T_TORRIREL below.
    ''' </summary>
    Public Const TypeSel As UShort = 3 '-------------------------------------------------------------------------

    'Helpfiles---------------------------------------
    Public Const Help_Manual_D = "B014_212.pdf"
    Public Const Help_Manual_E = "B014_213.pdf"
    Public Const Help_Service_D = "B014_214.pdf"
    Public Const Help_Service_E = "B014_215.pdf"

    Public Const snr_max As Integer = 500
    Public Const rno_max As Integer = 100
    Public Const audit_max As Integer = 1000

    Public Const minimum_Height = 730
    Public Const minimum_Width = 480

    ''' <summary>
    ''' Sentinels for unset values. emptyDot is Short.MinValue, and emptyByte is the largest Byte.
    ''' </summary>
    Public Const isEmpty As Byte = 0
    Public Const emptyByte As Byte = 255
    Public Const emptyDot As Short = -32768
    Public Const emptyShort As Short = -1
    Public Const emptyInteger As Integer = -1

    Public Const none As Integer = -1

    Public Const CAN_Idle As Integer = 1
    Public Const CAN_Init As Integer = 2
    Public Const CAN_Scan As Integer = 3
    Public Const CAN_Refresh As Integer = 4


    Public Const cTorrirel6 As Integer = 1
    Public Const cTelbeno As Integer = 2

    Public Const iCTI As UShort = 0
    Public Const iSIP As UShort = 1
    Public Const miSIP As Short = 16

    Public delete_note As Boolean

    Public TORRIREL_status As Byte

    Public toggle_trigger As Boolean
    Public FlashCnt As Integer
    Public StatCnt As Integer
    Public PrintFlag As Integer
    Public PrFromPage As Integer
    Public PrToPage As Integer
    Public PrPageCnt As Integer


    Public Const T_MIKE As UShort = 1
    Public Const T_KSEP As UShort = 2
    Public Const T_TORRIREL As UShort = 3
    Public viewer_file As String

    Public file_new As Boolean
    '-------------------------------------------------------------------------------------------------
    Public psw As Integer
    Public work_Ano As Integer
    Public next_Ano As Integer
    Public do_next_Ano As Boolean

    Public FailNo As Integer
    Public FailText As String
    Public start_work_graph As Boolean

    Public Const cDatType_KSEP As Integer = 1048576
    Public Const cDatType_MIKE As Integer = 65536
    Public Const cDatType_TORRIREL As Integer = 196608
    Public Const cDatType_WinVent As Integer = 4096

    Public Const cDatNew As Integer = 0
    Public Const cDatInput As Integer = 10
    Public Const cDatRegistration As Integer = 20
    Public Const cDatSetupAdmin As Integer = 30
    Public Const cDatEquipment As Integer = 40
    Public Const cDatDriver As Integer = 50
    Public Const cDatCAN As Integer = 60
    Public Const cDatUsers As Integer = 70
    Public Const cDatRights As Integer = 80
    Public Const cDatProgram As Integer = 90
    Public Const cDatRun As Integer = 100

    Public Const all_left As Short = 0
    Public Const all_right As Short = 1
    Public Const all_center As Short = 2

    Public Const psw_main As Short = 0
    Public Const psw_com As Short = 10
    Public Const psw_expo As Short = 20
    Public Const psw_sett As Short = 30
    Public Const psw_work As Short = 40
    Public Const psw_graf As Short = 50
    Public Const psw_vars As Short = 60
    Public Const psw_open As Short = 70
    Public Const psw_user As Short = 80
    Public Const psw_newrec As Short = 90
    Public Const psw_ctrl As Short = 100
    Public Const psw_pid As Short = 110
    Public Const psw_clip As Short = 120
    Public Const psw_save As Short = 130
    Public Const psw_program As Short = 140
    Public Const psw_installation As Short = 150
    Public Const psw_adjust As Short = 160
    Public Const psw_info As Short = 170
    Public Const psw_rep As Short = 180
    Public Const psw_copy As Short = 190
    Public Const psw_can As Short = 200
    Public Const psw_cti As Short = 210
    Public Const psw_sip As Short = 212
    Public Const psw_fopen As Short = 250
    Public Const psw_fsave As Short = 260
    Public Const psw_note As Short = 300

    ''' <summary>
    ''' psw_none has the same value as psw_main, so a test against either one accepts both.
    ''' </summary>
    Public Const psw_none As Short = 0
    Public Const psw_help As Short = 1010

    Public Const psw_flash As Short = 1015
    Public Const psw_all_update As Short = 1020
    Public Const psw_all_login As Short = 1030
    Public Const psw_all_input As Short = 1040
    Public Const psw_all_copy As Short = 1050
    Public Const psw_all_open As Short = 1060
    Public Const psw_all_save As Short = 1070
    Public Const psw_all_info As Short = 1080
    Public Const psw_all_conv As Short = 1090


    ''' <summary>
    ''' The suffix times two hours gives the span. For example rec_12 is 24 hours, shown as "1 day",
    ''' and rec_360 is 720 hours, shown as "30 days".
    ''' </summary>
    Public Const rec_1 As String = "2 hours"
    Public Const rec_2 As String = "4 hours"
    Public Const rec_3 As String = "6 hours"
    Public Const rec_6 As String = "12 hours"
    Public Const rec_12 As String = "1 day"
    Public Const rec_24 As String = "2 days"
    Public Const rec_60 As String = "5 days"
    Public Const rec_120 As String = "10 days"
    Public Const rec_240 As String = "20 days"
    Public Const rec_360 As String = "30 days"

    Public Const cCali_undef As UShort = 0
    Public Const cCali_zero As UShort = 1
    Public Const cCali_final As UShort = 2
    Public Const cCalibrated As UShort = 3
    Public Const cTxRef As UShort = 4
    ''' <summary>
    ''' Each member takes its value from the matching cCali constant above, so the enum and the raw
    ''' UShort codes 0 to 4 can be compared or converted directly.
    ''' </summary>
    Public Enum Cal_Type As UShort
        NOT_CALIBRATED = cCali_undef
        OFFSET = cCali_zero
        GAIN = cCali_final
        GainOffset = cCalibrated
        FIXED_Tref = cTxRef
    End Enum

    '---------------------------------------------------------------------------------
    Public NextHeartbeat As Long
    Public Const cHeartbeat As Short = 600
    '---------------------------------------------------------------------------------
    Public rep_busy As Boolean = False

    ''' <summary>
    ''' VB array bounds are upper bounds, so each of these has five slots, 0 to 4.
    ''' </summary>
    Public Cx_used(4) As Boolean
    Public Cx_stat(4) As Byte
    Public Cx_Wiso(4) As Single
    Public Cx_Incr(4) As Single

    Public mmc_param_loaded As Boolean = False
    Public mtc_param_loaded As Boolean = False

    ''' <summary>
    ''' One file entry in Update.dat. The four Short fields are stored as consecutive Int16 values
    ''' at the start of the entry's 64-byte slot. Filename is a length-prefixed string at byte 12 of
    ''' the slot. Spare is never read or written by the file routines here.
    ''' </summary>
    Public Structure UpdateStruct
        Public ActVer As Short
        Public PreVer As Short
        Public NewVer As Short
        Public Downloaded As Short
        Public Spare As String
        Public Filename As String
    End Structure

    ''' <summary>
    ''' Count of valid entries in myFile, which is 1-based. Update_Write_File stores it as the Int16
    ''' header count at byte 0 of Update.dat.
    ''' </summary>
    Public last_myFile As Short
    ''' <summary>
    ''' Stored in the file as an OLE Automation date (a Double at byte 2).
    ''' </summary>
    Public last_update As Date
    Public use_ftp As Short
    Public generation As String
    Public intranet As String
    ''' <summary>
    ''' Slots 0 to 100, with slot 0 unused. ldFile is the load buffer that Update_Read_File fills
    ''' and corrects. myFile is the working list that the other routines read and that
    ''' Update_Write_File saves.
    ''' </summary>
    Public myFile(100) As UpdateStruct
    Public ldFile(100) As UpdateStruct
    Public tmpFile As UpdateStruct
    Public update_busy As Boolean = False
    Public Update_modified As Boolean
    Public movable As Boolean = True
    Public do_update As Boolean = False
    Public MELLALIO_rights As Boolean = False
    Public RTC_rights As Boolean = False
    Public registered As Integer = 0

    ''' <summary>
    ''' Six slots, 0 to 5.
    ''' </summary>
    Public file_is_open(5) As Boolean
    Public FileErr(5) As Integer


    '---------------------------------------------------------------------------------
    Public Sub Update_Read()
        update_busy = True
        If File.Exists(myPath & "Update.dat") Then
            If Not Update_Read_File() Then
                Update_Setup_NewFile()
                Update_Write_File()
            End If
        Else
            Update_Setup_NewFile()
            Update_Write_File()
        End If
        update_busy = False
    End Sub
    '-----------------------------------------------------------------------------------------------------------------------------
    Public Function Update_Read_File() As Boolean
        Dim file_cnt As Short
        Dim fe As String = myPath & "Update.dat"
        Dim fn As FileStream = Nothing
        Dim ifile As Short
        Dim myReader As BinaryReader = Nothing
        ' Becomes True when a loaded entry had to be corrected. This makes the function write the
        ' corrected list back at the end.
        Dim saved As Boolean = False
        Try
            fn = New FileStream(fe, FileMode.Open, FileAccess.Read)
            myReader = New BinaryReader(fn)
            ' Set before any reading so that an exception thrown before the loop ends leaves the
            ' result False.
            Update_Read_File = False
            ' Header count. Later it, and not the number of records found, decides how many
            ' entries move into myFile.
            file_cnt = myReader.ReadInt16()         '1
            last_update = Date.FromOADate(myReader.ReadDouble())          '2
            use_ftp = myReader.ReadInt16()      '10
            generation = myReader.ReadString()           '12
            ' Jumps to the fixed offset 64 rather than reading on, because the generation area may
            ' hold leftover bytes. The writer limits generation to 24 characters so it ends before
            ' 64.
            fn.Position = 64
            intranet = myReader.ReadString()
            ifile = 1
            Do
                ' Reads records while a slot starts strictly inside the file. For a file of 1000
                ' bytes, ifile 11 starts at 960 and is read, and ifile 12 would start at 1024, so
                ' the loop stops with 11 records.
                If (ifile + 4) * 64 < fn.Length Then
                    fn.Position = (ifile + 4) * 64
                    ldFile(ifile).ActVer = myReader.ReadInt16()
                    ldFile(ifile).PreVer = myReader.ReadInt16()
                    ldFile(ifile).NewVer = myReader.ReadInt16()
                    ldFile(ifile).Downloaded = myReader.ReadInt16()
                    ' Name field sits 12 bytes into the slot, after the four Int16 values (8
                    ' bytes) and 4 bytes left unused.
                    fn.Position = 12 + (ifile + 4) * 64
                    ldFile(ifile).Filename = myReader.ReadString()
                    ' Any entry naming this program, in any slot, gets the current release number.
                    If ldFile(ifile).Filename.ToUpper().Contains(myExeName.ToUpper()) Then
                        If ldFile(ifile).ActVer <> cApp_Release Then
                            ldFile(ifile).ActVer = cApp_Release
                            saved = True
                        End If
                    End If
                    ifile = ifile + 1
                Else
                    last_myFile = ifile - 1
                    Update_Read_File = True
                    Exit Do
                End If
            Loop
            ' The list order puts the updater in slot 1 and the program in slot 2, as
            ' Update_Setup_NewFile builds it. If they are found reversed, slots 1 and 2 are
            ' swapped field by field through the shared tmpFile. Spare is not swapped.
            If ldFile(2).Filename.ToLower.Contains("update_c.exe") Then
                tmpFile.ActVer = ldFile(2).ActVer
                tmpFile.PreVer = ldFile(2).PreVer
                tmpFile.NewVer = ldFile(2).NewVer
                tmpFile.Downloaded = ldFile(2).Downloaded
                tmpFile.Filename = ldFile(2).Filename
                ldFile(2).ActVer = ldFile(1).ActVer
                ldFile(2).PreVer = ldFile(1).PreVer
                ldFile(2).NewVer = ldFile(1).NewVer
                ldFile(2).Downloaded = ldFile(1).Downloaded
                ldFile(2).Filename = ldFile(1).Filename
                ldFile(1).ActVer = tmpFile.ActVer
                ldFile(1).PreVer = tmpFile.PreVer
                ldFile(1).NewVer = tmpFile.NewVer
                ldFile(1).Downloaded = tmpFile.Downloaded
                ldFile(1).Filename = tmpFile.Filename
                saved = True
            End If
            ' Slot 2 is kept as the program's own executable. Any other name found there is
            ' replaced by the assembly name plus ".exe".
            If Not ldFile(2).Filename.ToUpper().Contains(myExeName.ToUpper()) Then
                ldFile(2).Filename = myExeName & ".exe"
                saved = True
            End If
            If ldFile(2).ActVer <> cApp_Release Then
                ldFile(2).ActVer = cApp_Release
                saved = True
            End If
        Catch ex As Exception
            ' For example, a truncated file makes a read run past its end. The copy below still
            ' runs with whatever was loaded before the error.
            Update_Read_File = False
        Finally
            ' Closing the BinaryReader also closes the FileStream under it. The second Close on
            ' the stream then has no effect.
            If myReader IsNot Nothing Then myReader.Close()
            If fn IsNot Nothing Then fn.Close()
        End Try

        Dim iFSfile As Short
        iFSfile = 1
        ' Copies ldFile(1..file_cnt) into the same slots of myFile. If the header count is 0,
        ' negative, or was never read, nothing is copied. Structures are copied by value.
        For ifile = 1 To file_cnt
            myFile(iFSfile) = ldFile(ifile)
            iFSfile = iFSfile + 1
        Next
        ' Ends equal to file_cnt when that is positive, otherwise 0. The record count the loop
        ' found earlier is overwritten here.
        last_myFile = iFSfile - 1

        '***************************************************************************************************************************************
        If saved Or last_myFile < file_cnt Then Update_Write_File()

        '***************************************************************************************************************************************


    End Function
    '------------------------------------------------------------------------------------------------------------
    Public Sub Update_Write_File()
        Dim fe As String = myPath & "Update.dat"
        Dim fn As FileStream = Nothing
        Dim ifile As Integer
        Dim myWriter As BinaryWriter = Nothing
        Try
            fn = New FileStream(fe, FileMode.OpenOrCreate)
            myWriter = New BinaryWriter(fn)
            ' last_myFile is a Short, so it is written as the 2-byte Int16 that the reader
            ' expects. The Double follows at 2 and use_ftp at 10.
            myWriter.Write(last_myFile)     '1
            myWriter.Write(last_update.ToOADate())     '2
            myWriter.Write(use_ftp)  '10
            ' Limited to 24 characters so that, with single-byte characters and the one-byte
            ' length prefix, the string ends before offset 64.
            myWriter.Write(Left(generation, 24)) '12
            fn.Position = 64
            ' At most 126 characters plus a one-byte prefix, so with single-byte characters it
            ' ends well before entry 1 at offset 320.
            myWriter.Write(Left(intranet, 126))

            For ifile = 1 To last_myFile
                ' Each entry gets its own 64-byte slot. For example, entry 3 starts at (3+4)*64 =
                ' 448 and its name at 460.
                fn.Position = (ifile + 4) * 64
                myWriter.Write(myFile(ifile).ActVer)
                myWriter.Write(myFile(ifile).PreVer)
                myWriter.Write(myFile(ifile).NewVer)
                myWriter.Write(myFile(ifile).Downloaded)
                fn.Position = 12 + (ifile + 4) * 64
                ' 24 characters plus the prefix keeps the name, from byte 12 of the slot, inside
                ' the 64-byte slot for single-byte characters.
                myWriter.Write(Left(myFile(ifile).Filename, 24))
            Next
            ' Cleared only when every write succeeded. A failure leaves the flag as it was.
            Update_modified = False
        Catch ex As Exception
            ' The error is shown through All_MsgBox and not rethrown, so callers carry on as if
            ' the save had finished.
            All_MsgBox("Update.dat" & vbNewLine & vbNewLine & ex.Message, MsgBoxStyle.Exclamation, "")
        Finally
            If myWriter IsNot Nothing Then myWriter.Close()
            If fn IsNot Nothing Then fn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' 8-bit checksum of the computer name: the low byte of each character code is added and the
    ''' total is kept modulo 256. For example, "AB" gives 65+66 = 131, and a name totalling 300
    ''' gives 44. An empty name gives 0. If an exception occurs, the sum reached so far is returned.
    ''' </summary>
    Public Function Create_ID() As Byte
        Dim ComputerName As String
        Dim ret As Byte
        Dim i As Integer
        Try
            ComputerName = SystemInformation.ComputerName
            ret = 0
            Dim nameLen As Integer = Len(ComputerName)
            If nameLen > 0 Then
                For i = 1 To nameLen
                    ' Mid(…, i) returns the rest of the string from position i, and AscW takes its
                    ' first character, so this reads character i. The And 255 after the addition
                    ' keeps the value within Byte range before CByte.
                    ret = CByte((ret + (AscW(Mid(ComputerName, i)) And 255)) And 255)
                Next
            End If
        Catch ex As Exception
        End Try
        Create_ID = ret
    End Function

    ''' <summary>
    ''' Adds every character code of the computer name and multiplies the sum by cDatInput (10). For
    ''' example, "AB" gives (65+66)*10 = 1310. If anything throws, the result is 0.
    ''' </summary>
    Public Function Code_Computername() As Integer
        Dim computerName As String
        Dim ret, i As Integer
        Try
            computerName = SystemInformation.ComputerName
            ret = 0
            Dim nameLen As Integer = Len(computerName)
            If nameLen > 0 Then
                For i = 1 To nameLen
                    ret = ret + AscW(Mid(computerName, i))
                Next
            End If
            Code_Computername = cDatInput * ret
        Catch ex As Exception
            Code_Computername = 0
        End Try
    End Function

    ''' <summary>
    ''' Recomputes the code from the current computer name and compares it with the stored one. When
    ''' the name cannot be read, the fresh code is 0, so a stored 0 then matches.
    ''' </summary>
    Public Function Decode_Computername(checkCode As Integer) As Boolean
        If checkCode = Code_Computername() Then
            Decode_Computername = True
        Else
            Decode_Computername = False
        End If
    End Function


    ''' <summary>
    ''' Rebuilds myFile with ten default entries in slots 1 to 10: the updater first, the program
    ''' second (the order that Update_Read_File enforces), then the four help PDFs, two RTF files, a
    ''' driver executable and a .mot file. Slots above 10 are not cleared, but last_myFile = 10
    ''' hides them. It writes nothing itself. Callers follow it with Update_Write_File.
    ''' </summary>
    Public Function Update_Setup_NewFile() As Boolean
        Dim dim_myFile As Short = 0
        ' The timestamp is stored as an OLE date when the list is saved.
        last_update = Now
        use_ftp = 1
        ' The intranet path depends on MELLALIO_rights at the moment this runs. A later change
        ' does not update the stored path.
        If MELLALIO_rights Then
            intranet = "S:\Updates\"
        Else
            intranet = ""
        End If

        generation = cGeneration
        ' Starts at 0 and increments before each use, so the first entry lands in slot 1 and slot
        ' 0 stays unused, as the file layout requires.
        dim_myFile = dim_myFile + 1
        myFile(dim_myFile).ActVer = 9009
        myFile(dim_myFile).Filename = "Update_c.exe"

        dim_myFile = dim_myFile + 1
        ' Same number as cApp_Release, so a freshly built list already matches the running build.
        myFile(dim_myFile).ActVer = 9473
        myFile(dim_myFile).Filename = myExeName & ".exe"

        dim_myFile = dim_myFile + 1
        myFile(dim_myFile).ActVer = 9473
        myFile(dim_myFile).Filename = Help_Manual_D

        dim_myFile = dim_myFile + 1
        myFile(dim_myFile).ActVer = 9473
        myFile(dim_myFile).Filename = Help_Manual_E

        dim_myFile = dim_myFile + 1
        myFile(dim_myFile).ActVer = 9473
        myFile(dim_myFile).Filename = Help_Service_D

        dim_myFile = dim_myFile + 1
        myFile(dim_myFile).ActVer = 9473
        myFile(dim_myFile).Filename = Help_Service_E

        dim_myFile = dim_myFile + 1
        myFile(dim_myFile).ActVer = 6472
        myFile(dim_myFile).Filename = "S8_Deutsch.rtf"

        dim_myFile = dim_myFile + 1
        myFile(dim_myFile).ActVer = 6472
        myFile(dim_myFile).Filename = "S8_English.rtf"

        dim_myFile = dim_myFile + 1
        myFile(dim_myFile).ActVer = 8784
        myFile(dim_myFile).Filename = "PeakDriver.exe"

        dim_myFile = dim_myFile + 1
        myFile(dim_myFile).ActVer = 8272
        myFile(dim_myFile).Filename = "C_SIP.mot"

        last_myFile = dim_myFile

        ' Zeroes PreVer, NewVer and Downloaded for every default entry, so no stale values from an
        ' earlier list remain in slots 1 to 10. Spare is left as it was.
        For dim_myFile = 1 To last_myFile
            myFile(dim_myFile).NewVer = 0
            myFile(dim_myFile).PreVer = 0
            myFile(dim_myFile).Downloaded = 0
        Next
    End Function



    Public Const ctrue As Short = 1
    Public Const cfalse As Short = 0
    Public Const idle As Short = -1
    Public Const undefined As Short = 0
    Public Const isOK As Short = 1
    Public Const isFail As Short = 2
    Public Const tested As Short = 3
    Public Const isBreak As Short = 4

    ''' <summary>
    ''' A .NET tick is 100 ns, so 10 000 ticks are 1 ms and 10 000 000 ticks are 1 s.
    ''' </summary>
    Public Const ticks_1ms As Long = 10000
    Public Const ticks_10ms As Long = 100000
    Public Const ticks_100ms As Long = 1000000
    Public Const ticks_1000ms As Long = 10000000
    Public Structure input_struct
        Public label As String
        Public header As String
        Public range_min As Double
        Public range_max As Double
        Public value As Double
        Public isNew As Boolean
    End Structure
    Public Structure open_struct
        Public DefaultExt As String
        Public Title As String
        Public Filter As String
        Public FileName As String
        Public PathFile As String
        Public DefaultPath As String
        Public UserPath As String
        Public check As Integer
        Public optUserPath As Boolean
        Public newUserPath As Boolean
        Public ok As Boolean
    End Structure
    Public Structure save_struct
        Public DefaultExt As String
        Public Title As String
        Public Filter As String
        Public FileName As String
        Public DefaultPath As String
        Public UserPath As String
        Public optUserPath As Boolean
        Public newUserPath As Boolean
        Public ok As Boolean
    End Structure

    Public Structure copy_struct
        Public Title As String
        Public Filter As String
        Public DefaultPath As String
        Public UserPath As String
        Public newUserPath As Boolean
        Public ok As Boolean
    End Structure

    ''' <summary>
    ''' A single shared instance of each block, so only one input, open, save or copy request can
    ''' hold its parameters at a time.
    ''' </summary>
    Public sInput As input_struct
    Public sOpen As open_struct
    Public sSave As save_struct
    Public sCopy As copy_struct

    Public MScreen As Rectangle
    Public MainRight As Integer
    Public MainWidth As Integer
    Public MainHeight As Integer
    Public MaxTop As Integer
    Public MaxHeight As Integer
    Public DispHeight As Integer
    Public row_height As Integer
    Public layer_height As Integer
    Public myPath As String
    Public defaultHeight As Integer

    Public next_branch As Short
    Public Enum eBranch As Short
        exit_branch = 0     ' leave at once
    End Enum
    ' Controller status words, as S8_MAIN sends them: off, limit, iso, dyn.
    Public Const WORD0 As Short = 0
    Public Const WORD1 As Short = 1
    Public Const WORD2 As Short = 2
    Public Const WORD3 As Short = 3

    '----------------------------------------------------------------------
    Public myFont As Font
    Public myFontCourier As Font
    '----------------------------------------------------------------------

    Public ShowMainParamCnt As Boolean = False
    Public ShowWorkParamCnt As Boolean = False

    Public Style_empty As DataGridViewCellStyle
    Public Style_white_right As DataGridViewCellStyle
    Public Style_gray As DataGridViewCellStyle
    Public Style_CanHeader As DataGridViewCellStyle

    Public Style_CanMback As DataGridViewCellStyle
    Public Style_CanMmod As DataGridViewCellStyle
    Public Style_CanMsel As DataGridViewCellStyle

    Public Style_CanPback As DataGridViewCellStyle
    Public Style_CanPmod As DataGridViewCellStyle
    Public Style_CanPsel As DataGridViewCellStyle

    Public Style_TestL As DataGridViewCellStyle
    Public Style_TestL_left As DataGridViewCellStyle
    Public Style_TestV As DataGridViewCellStyle
    Public Style_TestV_left As DataGridViewCellStyle
    Public Style_TestW As DataGridViewCellStyle
    Public Style_TestW_left As DataGridViewCellStyle
    Public Style_PropV As DataGridViewCellStyle


    '======================================== COLORS ==========================================================================
    Public ReadOnly colRef As Color = Color.FromArgb(183, 255, 255)
    Public ReadOnly colCtrl As Color = Color.FromArgb(204, 204, 255)
    Public ReadOnly colTemp As Color = Color.FromArgb(191, 255, 191)
    Public ReadOnly colPress As Color = Color.FromArgb(255, 191, 223)

    Public ReadOnly Color_OffSel As Color = Color.FromArgb(254, 222, 180)

    ''' <summary>
    ''' White as an OLE colour integer rather than a Color.
    ''' </summary>
    Public ReadOnly CuNone As Integer = ColorTranslator.ToOle(Color.White)

    Public ReadOnly cCurveCtrl As Color = Color.FromArgb(128, 0, 255)
    Public ReadOnly cCurveRef As Color = Color.FromArgb(0, 128, 255)
    Public ReadOnly cCurveT1 As Color = Color.FromArgb(255, 0, 0)
    Public ReadOnly cCurveT2 As Color = Color.FromArgb(0, 187, 0)
    Public ReadOnly cCurveT3 As Color = Color.FromArgb(128, 128, 128)
    Public ReadOnly cCurveT4 As Color = Color.FromArgb(255, 128, 0)
    Public ReadOnly cCurveT5 As Color = Color.FromArgb(0, 128, 128)
    Public ReadOnly cCurveT6 As Color = Color.FromArgb(255, 128, 128)
    Public ReadOnly cCurveT7 As Color = Color.FromArgb(153, 204, 0)
    Public ReadOnly cCurveT8 As Color = Color.FromArgb(213, 213, 0)
    Public ReadOnly cCurveT9 As Color = Color.FromArgb(0, 204, 255)
    Public ReadOnly cCurveT10 As Color = Color.FromArgb(204, 153, 255)
    Public ReadOnly cCurveT11 As Color = Color.FromArgb(255, 204, 153)
    Public ReadOnly cCurveT12 As Color = Color.FromArgb(102, 255, 153)
    Public ReadOnly cCurveT13 As Color = Color.FromArgb(185, 122, 87)
    Public ReadOnly cCurveT14 As Color = Color.FromArgb(63, 72, 204)
    Public ReadOnly cCurveP1 As Color = Color.FromArgb(255, 0, 255)
    Public ReadOnly cCurveP2 As Color = Color.FromArgb(176, 63, 192)
    Public ReadOnly cCurve0 As Color = Color.AliceBlue
    Public ReadOnly cCurve1 As Color = Color.FromArgb(0, 138, 0)
    Public ReadOnly cCurve2 As Color = Color.FromArgb(0, 80, 239)
    Public ReadOnly cCurve3 As Color = Color.FromArgb(229, 20, 0)
    Public ReadOnly cCurve4 As Color = Color.FromArgb(240, 163, 10)
    Public ReadOnly cCurve5 As Color = Color.FromArgb(164, 196, 0)
    Public ReadOnly cCurve6 As Color = Color.FromArgb(27, 161, 226)
    Public ReadOnly cCurve7 As Color = Color.FromArgb(250, 104, 0)
    Public ReadOnly cCurve8 As Color = Color.FromArgb(244, 114, 208)

    Public ReadOnly cSettMe As Color = Color.FromArgb(0, 90, 158)
    Public ReadOnly cSettMeEnd As Color = Color.FromArgb(203, 225, 243)
    Public ReadOnly cSettMeSel As Color = Color.FromArgb(118, 169, 208)
    Public ReadOnly cSettSel As Color = Color.FromArgb(27, 116, 188)
    Public ReadOnly cSettPic As Color = Color.FromArgb(232, 234, 236)
    Public ReadOnly cSettForm As Color = Color.FromArgb(197, 203, 210)
    Public ReadOnly cSettCmds As Color = Color.FromArgb(194, 219, 239)
    Public ReadOnly cSettCmdsGray As Color = Color.FromArgb(145, 160, 181)
    Public ReadOnly cSettPanel As Color = Color.FromArgb(232, 234, 236)
    Public ReadOnly cSettTitel As Color = Color.FromArgb(206, 211, 216)
    Public ReadOnly cSettStatus As Color = Color.FromArgb(197, 203, 210)

    Public ReadOnly cMainMe As Color = Color.FromArgb(145, 160, 181)
    Public ReadOnly cMainMeEnd As Color = Color.FromArgb(145, 160, 181)
    Public ReadOnly cMainSel As Color = Color.FromArgb(224, 224, 224)
    Public ReadOnly cMainPic As Color = Color.FromArgb(232, 234, 236)
    Public ReadOnly cMainForm As Color = Color.FromArgb(227, 225, 219)
    Public ReadOnly cMainCmds As Color = Color.FromArgb(145, 160, 181)
    Public ReadOnly cMainCmdsEnd As Color = Color.FromArgb(210, 214, 217)
    Public ReadOnly cMainPanel As Color = Color.FromArgb(241, 240, 235)
    Public ReadOnly cMainPanelEnd As Color = Color.FromArgb(207, 203, 197)
    Public ReadOnly cMainTitel As Color = Color.FromArgb(208, 205, 196)
    Public ReadOnly cMainStatus As Color = Color.FromArgb(197, 203, 210)
    Public ReadOnly cMainAtm As Color = Color.FromArgb(231, 222, 216)
    Public ReadOnly cMainTemp As Color = Color.FromArgb(231, 222, 216)
    Public ReadOnly cMainO2 As Color = Color.FromArgb(223, 224, 223)

    Public ReadOnly TabUnsel As Color = Color.FromArgb(193, 204, 219)
    Public ReadOnly TabIsSel As Color = Color.FromArgb(227, 225, 219)

    Public ReadOnly cToolMe As Color = Color.FromArgb(45, 125, 154)
    Public ReadOnly cToolMeEnd As Color = Color.FromArgb(201, 232, 243)
    Public ReadOnly cToolSel As Color = Color.FromArgb(210, 240, 237)
    Public ReadOnly cToolPic As Color = Color.FromArgb(239, 250, 249)
    Public ReadOnly cToolCmds As Color = Color.FromArgb(187, 222, 235)
    Public ReadOnly cToolForm As Color = Color.FromArgb(214, 217, 220)
    Public ReadOnly cToolFormD As Color = Color.FromArgb(214, 217, 220)
    Public ReadOnly cToolPanel As Color = Color.FromArgb(237, 238, 239)
    Public ReadOnly cToolTitel As Color = Color.FromArgb(206, 211, 216)
    Public ReadOnly cToolStatus As Color = Color.FromArgb(197, 203, 210)

    Public ReadOnly cFileMe As Color = Color.FromArgb(31, 109, 100)
    Public ReadOnly cFileMeEnd As Color = Color.FromArgb(204, 240, 236)
    Public ReadOnly cFileSel As Color = Color.FromArgb(165, 208, 203)
    Public ReadOnly cFilePic As Color = Color.FromArgb(232, 234, 236)
    Public ReadOnly cFileCmds As Color = Color.FromArgb(193, 232, 228)
    Public ReadOnly cFileForm As Color = Color.FromArgb(214, 217, 220)
    Public ReadOnly cFileFormD As Color = Color.FromArgb(214, 217, 220)
    Public ReadOnly cFilePanel As Color = Color.FromArgb(241, 240, 235)
    Public ReadOnly cFileTitel As Color = Color.FromArgb(206, 211, 216)
    Public ReadOnly cFileStatus As Color = Color.FromArgb(197, 203, 210)

    Public ReadOnly cRalverio As Color = Color.FromArgb(0, 154, 147)
    Public ReadOnly cRalverioD As Color = Color.FromArgb(0, 115, 109)
    Public ReadOnly cRalverioM As Color = Color.FromArgb(147, 203, 200)
    Public ReadOnly cRalverioH As Color = Color.FromArgb(180, 222, 220)

    ''' <summary>
    ''' OLE colours are 0x00BBGGRR integers, so 255 is pure red, 65280 (&amp;HFF00) is green, and
    ''' 16711680 (&amp;HFF0000) is blue.
    ''' </summary>
    Public ReadOnly black As Color = ColorTranslator.FromOle(0)
    Public ReadOnly red As Color = ColorTranslator.FromOle(255)
    Public ReadOnly green As Color = ColorTranslator.FromOle(65280)
    Public ReadOnly yellow As Color = ColorTranslator.FromOle(65535)
    Public ReadOnly blue As Color = ColorTranslator.FromOle(16711680)
    Public ReadOnly magenta As Color = ColorTranslator.FromOle(16711935)
    Public ReadOnly cyan As Color = ColorTranslator.FromOle(16776960)
    Public ReadOnly white As Color = ColorTranslator.FromOle(16777215)
    Public ReadOnly dgray As Color = ColorTranslator.FromOle(8421504)
    Public ReadOnly gray As Color = ColorTranslator.FromOle(12632256)
    Public ReadOnly ccol As Color = ColorTranslator.FromOle(8421376)
    '==================================== USED ========================================================================
    Public ReadOnly dblue As Color = ColorTranslator.FromOle(8388608)
    Public ReadOnly dred As Color = ColorTranslator.FromOle(128)
    Public ReadOnly dgreen As Color = ColorTranslator.FromOle(32768)
    Public ReadOnly darkblue As Color = ColorTranslator.FromOle(8388608)
    Public ReadOnly darkgreen As Color = ColorTranslator.FromOle(32768)
    Public ReadOnly darkcyan As Color = ColorTranslator.FromOle(8421376)
    Public ReadOnly darkred As Color = ColorTranslator.FromOle(128)
    Public ReadOnly darkpurple As Color = ColorTranslator.FromOle(8388736)
    Public ReadOnly darkyellow As Color = ColorTranslator.FromOle(32896)
    Public ReadOnly darkgray As Color = ColorTranslator.FromOle(8421504)
    Public ReadOnly sYellow As Color = Color.FromArgb(254, 243, 192)

    'Mixes------------------------------------------------------------------------------------------------------------------------
    Public ReadOnly MixGray As Color = ColorTranslator.FromOle(14737632)
    Public ReadOnly LMixGray As Color = ColorTranslator.FromOle(15921906)
    Public ReadOnly LLMixYellow As Color = ColorTranslator.FromOle(14745599)
    Public ReadOnly LMixYellow As Color = ColorTranslator.FromOle(13697023)
    Public ReadOnly MixYellow As Color = ColorTranslator.FromOle(12648447)
    Public ReadOnly DMixYellow As Color = ColorTranslator.FromOle(11599871)
    Public ReadOnly LLMixGreen As Color = ColorTranslator.FromOle(14745568)
    Public ReadOnly LMixGreen As Color = ColorTranslator.FromOle(13696976)
    Public ReadOnly MixGreen As Color = ColorTranslator.FromOle(12648384)
    Public ReadOnly DMixGreen As Color = ColorTranslator.FromOle(11599792)
    Public ReadOnly MixOrange As Color = ColorTranslator.FromOle(12640511)
    Public ReadOnly MixBlue As Color = ColorTranslator.FromOle(16777152)
    Public ReadOnly MixDGray As Color = ColorTranslator.FromOle(11579568)
    ''' <summary>
    ''' LMixRed and MixRed are built from the same OLE value, so they render identically.
    ''' </summary>
    Public ReadOnly LMixRed As Color = ColorTranslator.FromOle(12632319)
    Public ReadOnly MixRed As Color = ColorTranslator.FromOle(12632319)


    '-------------------------------------------------------------Can------------------------------------------------------------------
    Public ReadOnly CanHeader As Color = Color.FromArgb(188, 192, 199)

    Public ReadOnly CanMback As Color = Color.FromArgb(224, 236, 254)
    Public ReadOnly CanMmod As Color = Color.FromArgb(146, 186, 245)
    Public ReadOnly CanMsel As Color = Color.FromArgb(40, 94, 174)

    Public ReadOnly CanPback As Color = Color.FromArgb(202, 221, 251)
    Public ReadOnly CanPmod As Color = Color.FromArgb(146, 186, 245)
    Public ReadOnly CanPsel As Color = Color.FromArgb(40, 94, 174)

    '===================================== CAN & User ======================================================================
    Public ReadOnly Color_Aut As Color = Color.FromArgb(187, 255, 187)
    Public ReadOnly Color_Alm As Color = Color.FromArgb(255, 249, 187)
    Public ReadOnly Color_Man As Color = Color.FromArgb(187, 249, 255)
    Public ReadOnly Color_Off As Color = Color.FromArgb(221, 221, 221)
    Public ReadOnly Color_Err As Color = Color.FromArgb(245, 197, 209)
    Public ReadOnly Color_OK As Color = Color.FromArgb(199, 241, 235)

    Public ReadOnly TestH As Color = Color.FromArgb(172, 168, 153)
    Public ReadOnly TestL As Color = Color.FromArgb(247, 233, 157)
    Public ReadOnly TestV As Color = Color.FromArgb(254, 243, 192)
    Public ReadOnly TestW As Color = Color.FromArgb(255, 253, 234)

    Public ReadOnly SelFill As Color = Color.FromArgb(196, 225, 255)
    Public ReadOnly SelBorder As Color = Color.FromArgb(51, 153, 255)
    ''' <summary>
    ''' These pens and brushes are created once, when the module is first used, and are shared by
    ''' every user. Anyone drawing with them must leave them undisposed.
    ''' </summary>
    Public ReadOnly PenSelFill As Pen = New Pen(SelFill)
    Public ReadOnly PenSelBorder As Pen = New Pen(SelBorder)
    Public ReadOnly BrushSelFill As SolidBrush = New SolidBrush(SelFill)

    ''' <summary>
    ''' Selection objects with their unselected counterparts: all three are white, used to paint
    ''' over a selection.
    ''' </summary>
    Public ReadOnly PenUnSelFill As Pen = New Pen(Color.White)
    Public ReadOnly PenUnSelBorder As Pen = New Pen(Color.White)
    Public ReadOnly BrushUnSelFill As SolidBrush = New SolidBrush(Color.White)

End Module
