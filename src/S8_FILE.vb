' Reads and writes fixed-layout binary data files for up to five slots, indexed fi 0 to 4, plus a
' separate program file. Each region of a data file sits at a fixed block address, block number
' times 256 bytes, and mirrors one module-level array such as Hinfo, Hitem, Hmach, Hscal, Hnote,
' Hprog, FunAll or CRec; the Rec8_ routines copy between these arrays and the stream Ifs(fi)
' through Iw(fi) and Ir(fi). The public entry points share one pattern: set
' S8_GBL.file_is_open(fi) as a busy flag, open with S8_ActFile_Open, call Rec8_ routines, close,
' then clear the flag. Each routine catches its own errors, shows a message box and stores the
' error number in S8_GBL.FileErr(fi); later routines for that slot return at once while it is
' nonzero, and S8_ActFile_Open and S8_ActFile_SaveAs set it back to 0. S8_Write_Dot builds one
' curve record from the accumulators in tCRec, while ProgFile_Read and ProgFile_Write move program
' steps between tmpProg and a program file in a compact or a block layout.
Imports System.IO

Module S8_FILE

'  =======================================================================
'                  WIN32 - Version
'    Module for(*) TORRIREL files with enhanced long scales
'
'               developed from  S6_FILE.BAS
'  =======================================================================

    Public Const SIP_sle As Integer = 256                   'String max Einheit
    ''' <summary>
    ''' Every file address is a block number times SIP_sle, so block n starts at byte n * 256;
    ''' SIP_set_max such blocks make up a full-size file.
    ''' </summary>
    Public Const SIP_set_max As Integer = 15000 'alt: 5000
    ''' <summary>
    ''' S8_Set_Length pads a file to 15000 * 256 = 3,840,000 bytes; the last curve record, number
    ''' 7199, ends well inside that size.
    ''' </summary>
    Public Const SIP_length As Integer = SIP_set_max * 256  '3840000

    'Headerrecord   Startadressen
    Public Const Start_Hinfo As Integer = 0         'max   3;  1
    ''' <summary>
    ''' These start values are block numbers, not bytes: the comment lands at 10 * 256 = 2560, and
    ''' its 2500-character limit keeps an ASCII comment short of the item blocks at byte 7680.
    ''' </summary>
    Public Const Start_Hcomment As Integer = 10         '     10
    ''' <summary>
    ''' One block per item and 32 items, so blocks 30 to 61 are used.
    ''' </summary>
    Public Const Start_Hitem As Integer = 30         '     34;  32 sets max
    ''' <summary>
    ''' Rec8_Hmach seeks to the literal 7 * 2560 = 17920, which equals this block times 256; a
    ''' change here has to be made there too.
    ''' </summary>
    Public Const Start_Hmach As Integer = 70         '    2 (PD);2
    ''' <summary>
    ''' Eight scale records in blocks 80 to 87. Rec8_Hitem also uses the value 80 as the maximum
    ''' length of an item description.
    ''' </summary>
    Public Const Start_Hscal As Integer = 80         '      2;  4
    ''' <summary>
    ''' Fifty notes in blocks 90 to 139. Rec8_Hitem also uses the value 90 as the byte offset of the
    ''' description inside each item block.
    ''' </summary>
    Public Const Start_Hnote As Integer = 90         '      5; 50 sets max
    ''' <summary>
    ''' Twenty program steps in blocks 180 to 199.
    ''' </summary>
    Public Const Start_Hprog As Integer = 180        '      1; 20 sets max
    ''' <summary>
    ''' Rec8_FunAll seeks to the literal 300 * SIP_sle = 76800 and moves 5 * 2048 entries of 5
    ''' bytes, 51200 bytes, which end exactly at byte 128000 where the curve records start.
    ''' </summary>
    Public Const Start_FunAll As Integer = 300        '  2049*(6x5Bytes)   5 = 180/4

    ''' <summary>
    ''' Curve record n starts at block 500 + 2 * (n - 1), so each record owns 512 bytes, of which
    ''' 428 are used.
    ''' </summary>
    Public Const Start_CRec As Integer = 500        'Rest bis 3840k =ca 1880  ( 7200 Record-Recno)

    ''' <summary>
    ''' Upper index, not a count: item loops run 0 to 31, so 32 items per slot and 32 value groups
    ''' per curve record.
    ''' </summary>
    Public Const Max_Hitem As Integer = 31          '  1 header + 31 items
    Public Const NO_MAX_ITM As Integer = Max_Hitem + 1
    ''' <summary>
    ''' Upper index, so eight scales, 0 to 7.
    ''' </summary>
    Public Const Max_Hscal As Integer = 7           '   max Scales
    ''' <summary>
    ''' Upper index, so fifty notes, 0 to 49.
    ''' </summary>
    Public Const Max_Hnote As Integer = 49          '  max Notes
    ''' <summary>
    ''' Upper index, so twenty program steps, 0 to 19, in both Hprog and tmpProg.
    ''' </summary>
    Public Const Max_Hprog As Integer = 19          '  max Prog steps
    ''' <summary>
    ''' Valid curve record numbers are 1 to Max_CRec - 1; Rec8_CRec ignores 0 and 7200, and
    ''' S8_Write_Dot wraps or ends once the next number reaches this value.
    ''' </summary>
    Public Const Max_CRec As Integer = 7200         '  try for 48h at 20 sec

    ''' <summary>
    ''' csType values of a curve record; S8_Curve_New marks every record dot_empty, and
    ''' S8_ActFile_Read treats a first record with a nonzero type as filled.
    ''' </summary>
    Public Const dot_empty As Short = 0
    Public Const dot_restart As Short = 1
    Public Const dot_curve As Short = 2

    ''' <summary>
    ''' With rec_continuous S8_Write_Dot wraps back to record 1 when the file is full; with
    ''' rec_single it ends the recording instead.
    ''' </summary>
    Public Const rec_single As Short = 0
    Public Const rec_continuous As Short = 1

    ''' <summary>
    ''' RecMode states; S8_Write_Dot adds no record once RecMode is rec_end.
    ''' </summary>
    Public Const rec_new As Short = 0
    Public Const rec_stop As Short = 1
    Public Const rec_run As Short = 2
    Public Const rec_end As Short = 3

    Public Const ProgMode_new As Short = 0
    Public Const ProgMode_stop As Short = 1
    Public Const ProgMode_run As Short = 2
    Public Const ProgMode_end As Short = 3

    ''' <summary>
    ''' One stream, writer and reader shared by all ProgFile_ routines; each ProgFile_Open replaces
    ''' them, so only one program file is handled at a time.
    ''' </summary>
    Public PrgFs As FileStream
    Public PrgW As BinaryWriter
    Public PrgR As BinaryReader
    ''' <summary>
    ''' Error number of the last program file operation; ProgFile_Open sets it to 0 before opening.
    ''' </summary>
    Public ProgErr As Integer

    ''' <summary>
    ''' itype values of an item; S8_Write_Dot records only items whose itype is above iUndef, and
    ''' S8_Header_New chooses the function numbers by this value.
    ''' </summary>
    Public Const iUndef As UShort = 0
    Public Const iCtrl As UShort = 1
    Public Const iTref As UShort = 2
    Public Const iTemp As UShort = 3
    Public Const iPress As UShort = 4

    Public Const p_none As Byte = 0
    Public Const p_PV As Byte = 1
    Public Const p_SP As Byte = 2

    Public Const s_none As Short = 0
    Public Const s_Tabs As Short = 1
    Public Const s_Trel As Short = 2
    Public Const s_dTdt As Short = 3
    Public Const s_Pabs As Short = 4
    Public Const s_dPdt As Short = 5

    Public Const c_abs_max As Short = 1     'absolute
    Public Const c_abs_min As Short = 2     'absolute
    Public Const c_abs_mean As Short = 3     'absolute
    Public Const c_rel_max As Short = 11 'relative
    Public Const c_rel_min As Short = 12 'relative
    Public Const c_rel_mean As Short = 13 'relative
    Public Const c_dYdt As Short = 20

    'user file Control: (local or public)    (S8_USER)
    Public Const cFailure As Short = 1
    Public Const cIso As Short = 2
    Public Const cDyn As Short = 3

    Public Const cOld As Integer = 0
    Public Const cAct As Integer = 1

    ''' <summary>
    ''' One stream, reader and writer per slot 0 to 4; reader and writer wrap the same FileStream,
    ''' so every read or write moves one shared position.
    ''' </summary>
    Public Ifs(4) As FileStream         'Filestream:  ProgFile, ActiveFile[0..4]
    Public Iw(4) As BinaryWriter
    Public Ir(4) As BinaryReader

    ''' <summary>
    ''' Each string goes into its own 256-byte block, blocks 0 to 9 in field order, as a
    ''' length-prefixed BinaryWriter string cut to at most 125 characters.
    ''' </summary>
    Public Structure Hinfo_Record                  'max 2262 Bytes
        Public Product As String                   'Produkt =""
        Public Appar As String                    'Travel limit 1 -7
        Public Sfname As String                    'selected file  (without ext !)
        Public Torrirel As String                     'Torrirel Softwareversion
        Public Plant As String                     'Travel limit 1 -7 (or scroll)
        Public Site As String                    '
        Public Name As String                        'Customer
        Public Email As String                       'Travel Limit 0,01" (or scroll)
        Public Prefix As String                      '
        Public Customer As String                      '
    End Structure
    Public Hinfo(4) As Hinfo_Record

    ''' <summary>
    ''' Free-text comment of each slot, stored at byte 2560 with a limit of 2500 characters.
    ''' </summary>
    Public Hcomment(4) As String

    ''' <summary>
    ''' In the file an item block holds 47 bytes of fields in declaration order, Booleans as 16-bit
    ''' values, followed by descr as a string at byte 90 of the block.
    ''' </summary>
    Public Structure Item_record                  'max 2362 Bytes
        Public icrec As Short             '   Position in CRecord
        Public itype As Short             '   Type: 1-Ctrl  2-Ref   3-T   4-P
        Public ptype As Byte              '   var typeP: 1-PV  2-SP
        Public ll As Byte                 '   old_leng:35-IP 40-100-200-300 45-IP1FI
        Public mm As Byte                 '   machine:  10-ISO 200-DYN 215- UND
        Public mi As Byte                 '   file_type: 6-CM4  16-S8 (6 not  used here)
        '    64-Ystat, 65-Phys.Umsch, 71-XYSTAT neue Versionen
        Public fun_Y As UShort            '   ist CRecord-Address
        ''' <summary>
        ''' The fun_ fields hold function numbers: S8_Header_New sets them as a base number plus the
        ''' item index, and S8_ActFile_Read hands fun_cstat, fun_Wiso and fun_Incr of the controller
        ''' item to I_CAN.
        ''' </summary>
        Public fun_Wiso As UShort         '
        Public fun_Wdyn As UShort         '
        Public fun_Incr As UShort            '
        Public fun_Ulim As UShort         '
        Public fun_Llim As UShort         '
        Public fun_def As UShort          '       Fun: 4700   ctrl00_defs
        Public fun_stat As UShort         '       Fun: 4903   ctrl01_stats
        Public fun_cstat As UShort        '       Fun: 4990   ctrl12_state
        Public fun_cP As UShort           '
        Public fun_cI As UShort           '
        Public fun_cD As UShort           '
        Public fun_U As UShort            '
        Public fun_cali As UShort         '       Fun: 4716  ctrl00_calib
        Public fun_gain As UShort         '       Fun: 17516 ctrl14_gain
        Public fun_offset As UShort       '       Fun: 17995 ctrl13_offset ??
        Public grsel As Byte              '   var GrType :  1,4,5 availabel
        Public scolor As Integer          '   ScreenColor of curve
        Public ctrl_loaded As Boolean     '   scaled parameters loaded with actControl
        Public descr As String            '   = max 31 Ascii Character
    End Structure
    ''' <summary>
    ''' Items of each slot; index 0 to 31 follows the block order in the file.
    ''' </summary>
    Public Hitem(4, Max_Hitem) As Item_record

    ''' <summary>
    ''' Stored as 130 bytes at byte 17920: Booleans as 16-bit values, dates as OLE Automation
    ''' doubles, the Long fields as 64-bit integers.
    ''' </summary>
    Public Structure Hmach_Record
        ''' <summary>
        ''' Rec8_Hmach sets this to 128 on every write, so each file written here carries 128
        ''' whatever the array held before.
        ''' </summary>
        Public File_version As Short        'erhöht bei Dateistrukturänderung
        ''' <summary>
        ''' S8_ActFile_Write skips slots above 0 when this flag is set; slot 0 is written anyway.
        ''' </summary>
        Public File_upgrade As Boolean      'File wurde auf neue Version gez.
        Public InterfaceNo As Short         'Interface-Adr PD/Sysconl1,2,..
        Public Device_ID As Short           'Dev-Id 1,3,7, old 2,8,12,13,25
        Public TORRIREL_serial As Integer     'TORRIREL Serialnumber
        Public TORRIREL_unit As Integer       '
        Public TORRIREL_cali_date As Date     'TORRIREL calibration date
        Public TORRIREL_setup_date As Date    'TORRIREL preconditioning
        Public RecType As Short             '0=single   1=continuous
        Public RecMode As Short             '0=new      1=stop 2=run  3=end
        Public loop_no As Short             '
        Public sampling As Short            'old: tempo_set
        ''' <summary>
        ''' Number of the most recently filled curve record; S8_Write_Dot fills the next number, and
        ''' S8_ActFile_Update writes the record at this number.
        ''' </summary>
        Public last_rec As Integer          'max. 3840k / 2+22  Records
        Public init_date As Date            'first record at this date
        Public last_date As Date            'last SYSCONL2 contact
        Public next_date As Date            'estimated next contact
        Public item_sel As Short            'current detail-selection
        Public part_sel As Short            'current part (detail)
        Public view_sel As Short            'current view selection (the item sel)
        Public date_time As Short           'current date-time selection
        Public part_Xmin As Single          'current part (detail)
        Public part_Xmax As Single          'current part (detail)
        Public scaleT_sel As Short          'Temp-Scale selection
        Public scaleP_sel As Short          'Press-Scale selection
        Public press_exists As Boolean      '
        ''' <summary>
        ''' Item index of the controller, set by S8_Header_New to the last item whose itype is
        ''' iCtrl; S8_ActFile_Read uses it to index Hitem and the S8_GBL.Cx_ arrays.
        ''' </summary>
        Public myCtrl As Short              'Indexnumber Controller
        Public myRef As Short               'Indexnumber Reference
        Public switch_off As Boolean        'record stops if next_date is reached
        ''' <summary>
        ''' Compared in S8_Write_Dot with sampling * last_rec / 3600 to end a single recording.
        ''' </summary>
        Public RecTime As Single            'max record-time in hours +1
        Public ProgMode As Short            '0: new    1: stop
        Public act_step As Short
        Public max_step As Short
        Public prog_start As Long
        Public prog_stop As Long
        Public prog_idle As Long
    End Structure
    Public Hmach(4) As Hmach_Record

    ''' <summary>
    ''' Stored as a 16-bit flag and four singles, 18 bytes at the start of each scale block.
    ''' </summary>
    Public Structure Scale_Record
        Public scUsed As Boolean
        Public scYmin As Single
        Public scYmax As Single
        Public part_Ymin As Single
        Public part_Ymax As Single
    End Structure
    Public Hscal(4, Max_Hscal) As Scale_Record

    ''' <summary>
    ''' Stored as 36 bytes of fields, then ntext as a string at byte 50 of the block, cut to 99
    ''' characters when longer than 100.
    ''' </summary>
    Public Structure Note_Record
        Public tool As Short        'not used
        Public nscale As Short      'not used
        Public pX1 As Date          '1. corner of note-move rectangle
        Public pY1 As Single        '
        Public pX2 As Date          '2. corner of note-move rectandgle
        Public pY2 As Single        '
        Public dXtext As Single     'text position
        Public dYtext As Single     'text position
        Public ntext As String      'max 30 Bytes
    End Structure
    Public Hnote(4, Max_Hnote) As Note_Record

    ''' <summary>
    ''' Stored as 20 bytes of fields per block; progname is stored only for step 0, at byte 50 of
    ''' its block. The same layout without the name is used for program files.
    ''' </summary>
    Public Structure Prog_Record
        Public valid As Boolean
        Public interval As Integer
        Public elapsed As Integer
        Public setpoint As Single
        Public increment As Single
        Public status As Short
        Public progname As String
    End Structure
    ''' <summary>
    ''' Status of a program step: -1 cleared, then the controller status that S8_MAIN sends.
    ''' </summary>
    Public Enum eProgStatus As Short
        undefined = -1
        off = 0
        iso = 2
        ''' <summary>
        ''' dyn shares the value 3 with rec_end, the status ProgFile_Read checks before keeping an
        ''' increment.
        ''' </summary>
        dyn = rec_end
    End Enum
    ''' <summary>
    ''' Program steps kept in each slot's data file.
    ''' </summary>
    Public Hprog(4, Max_Hprog) As Prog_Record
    ''' <summary>
    ''' Work copy for program files, kept separate from Hprog: ProgFile_Read fills it and
    ''' ProgFile_Write saves it.
    ''' </summary>
    Public tmpProg(Max_Hprog) As Prog_Record

    ''' <summary>
    ''' Indexed by set, block, entry and byte; slot 0 uses set 0 and every other slot set 1, so
    ''' slots 1 to 4 share one table and reading any of them overwrites it. Only indices 0 to 4, 0
    ''' to 2047 and 0 to 4 go to and from a file.
    ''' </summary>
    Public FunAll(1, 5, 2048, 5) As Byte    '2 Kassetten x 6 Bl. x 2049 items   5 bytes
    '                              6 Datatypes

    Structure Dot_Set                               'Struktur eines Datenpunkts
        Dim csDate As Date                          'Zeitpunkt
        Dim csType As Short                         'Typ des Datensatzes
        ''' <summary>
        ''' Read back from the file; on writing, Rec8_CRec stores the record's position number
        ''' instead of this field.
        ''' </summary>
        Dim recno As Short                          'running record number (1- ..)
        ''' <summary>
        ''' VBFixedArray does not allocate these arrays; Initialize has to run on a record before
        ''' Rec8_CRec or S8_Write_Dot uses it, or the first element access raises an error.
        ''' </summary>
        <VBFixedArray(Max_Hitem)> Dim vStatus() As Byte    'Status der Parameter
        <VBFixedArray(Max_Hitem)> Dim vMax() As Single     'Zwischenspeicher beim Sammeln
        <VBFixedArray(Max_Hitem)> Dim vMean() As Single    'Endwert: Mittel
        <VBFixedArray(Max_Hitem)> Dim vdYdt() As Single    '
        ''' <summary>
        ''' Allocates 32 elements per array, indices 0 to Max_Hitem, matching the 32 value groups
        ''' written per record.
        ''' </summary>
        Public Sub Initialize()
            ReDim vStatus(Max_Hitem)
            ReDim vMax(Max_Hitem)
            ReDim vMean(Max_Hitem)
            ReDim vdYdt(Max_Hitem)
        End Sub
    End Structure

    ''' <summary>
    ''' Curve records of each slot; indices 0 and 7200 exist in memory but Rec8_CRec never reads or
    ''' writes them.
    ''' </summary>
    Public CRec(4, Max_CRec) As Dot_Set

    ''' <summary>
    ''' Accumulators between two records: S8_Write_Dot takes vMean / cnt_mean as the mean and vMax
    ''' and vdYdt as they stand, each only where the matching valid_ flag is set, then clears the
    ''' flag and resets the value.
    ''' </summary>
    Structure TempDot8_Set
        <VBFixedArray(Max_Hitem)> Dim vStatus() As Byte    'Status der Parameter
        <VBFixedArray(Max_Hitem)> Dim vMax() As Single     'Zwischenspeicher beim Sammeln
        <VBFixedArray(Max_Hitem)> Dim vMean() As Single    'Endwert: Mittel
        <VBFixedArray(Max_Hitem)> Dim vdYdt() As Single
        <VBFixedArray(Max_Hitem)> Dim valid_max() As Boolean
        <VBFixedArray(Max_Hitem)> Dim valid_mean() As Boolean
        <VBFixedArray(Max_Hitem)> Dim valid_dYdt() As Boolean
        <VBFixedArray(Max_Hitem)> Dim cnt_mean() As Integer
        Public Sub Initialize()
            ReDim vStatus(Max_Hitem)
            ReDim vMax(Max_Hitem)
            ReDim vMean(Max_Hitem)
            ReDim vdYdt(Max_Hitem)
            ReDim valid_max(Max_Hitem)
            ReDim valid_mean(Max_Hitem)
            ReDim valid_dYdt(Max_Hitem)
            ReDim cnt_mean(Max_Hitem)
        End Sub
    End Structure
    ''' <summary>
    ''' One accumulator set per slot, indexed by each item's icrec.
    ''' </summary>
    Public tCRec(4) As TempDot8_Set

    'Headerrecord     Einsprung
    'Header Records info + Open   ----------------------------------------------
    Private Sub Rec8_Hinfo(ByVal fi As Integer, ByVal write As Boolean)

        Dim Zaddr As Integer    'tempor. Address
        Dim zNr As Integer
        ' FileErr holds an error number, and any nonzero value counts as True, so one earlier
        ' failure turns every following Rec8_ call for the slot into a no-op.
        If S8_GBL.FileErr(fi) Then Exit Sub
        Try
            Dim lfi As Integer = fi
            ' Each field sits at the start of its own block and Write_String and Read_String seek
            ' there first, so a field's position does not depend on the length of the one before
            ' it.
            If write Then
                Write_String(fi, 0, 126, Hinfo(lfi).Product)
                Write_String(fi, SIP_sle, 126, Hinfo(lfi).Appar)
                Write_String(fi, 2 * SIP_sle, 126, Hinfo(lfi).Sfname)
                Write_String(fi, 3 * SIP_sle, 126, Hinfo(lfi).Torrirel)
                Write_String(fi, 4 * SIP_sle, 126, Hinfo(lfi).Plant)
                Write_String(fi, 5 * SIP_sle, 126, Hinfo(lfi).Site)
                Write_String(fi, 6 * SIP_sle, 126, Hinfo(lfi).Name)
                Write_String(fi, 7 * SIP_sle, 126, Hinfo(lfi).Email)
                Write_String(fi, 8 * SIP_sle, 126, Hinfo(lfi).Prefix)
                Write_String(fi, 9 * SIP_sle, 126, Hinfo(lfi).Customer)
            Else
                Hinfo(lfi).Product = Read_String(fi, 0)
                Hinfo(lfi).Appar = Read_String(fi, SIP_sle)
                Hinfo(lfi).Sfname = Read_String(fi, 2 * SIP_sle)
                Hinfo(lfi).Torrirel = Read_String(fi, 3 * SIP_sle)
                Hinfo(lfi).Plant = Read_String(fi, 4 * SIP_sle)
                Hinfo(lfi).Site = Read_String(fi, 5 * SIP_sle)
                Hinfo(lfi).Name = Read_String(fi, 6 * SIP_sle)
                Hinfo(lfi).Email = Read_String(fi, 7 * SIP_sle)
                Hinfo(lfi).Prefix = Read_String(fi, 8 * SIP_sle)
                Hinfo(lfi).Customer = Read_String(fi, 9 * SIP_sle)
            End If
        Catch ex As Exception
            ' The caught exception sets Err.Number; storing it in FileErr(fi) makes every later
            ' routine for this slot skip.
            zNr = Err.Number
            S8_GBL.FileErr(fi) = zNr
            MsgBox("Unexpected error " & zNr & vbCr & ErrorToString(zNr), vbExclamation, fi & ":  Rec8_Hinfo")
        End Try
    End Sub

    Private Sub Rec8_Hcomment(ByVal fi As Integer, ByVal write As Boolean)
        Dim zNr As Integer

        If S8_GBL.FileErr(fi) Then Exit Sub
        Dim zAddr As Integer = Start_Hcomment * SIP_sle
        Try
            If write = True Then
                ' A comment longer than 2500 characters is cut to its first 2499.
                Write_String(fi, zAddr, 2500, Hcomment(fi))
            Else
                Hcomment(fi) = Read_String(fi, zAddr)
            End If
        Catch ex As Exception
            zNr = Err.Number
            S8_GBL.FileErr(fi) = zNr
            MsgBox("Unexpected error " & zNr & vbCr & ErrorToString(zNr), vbExclamation, fi & ":  Rec8_Hcomment")
        End Try
    End Sub

    Private Sub Rec8_Hitem(ByVal fi As Integer, ByVal write As Boolean)
        Dim zi As Integer
        Dim addr As Integer    'physical address
        Dim zNr As Integer

        If S8_GBL.FileErr(fi) Then Exit Sub
        Try
            ' Each item starts at its own block, (30 + zi) * 256; item 2, for example, starts at
            ' byte 8192.
            For zi = 0 To Max_Hitem
                ' Checked on each pass because Write_String and Read_String catch their own errors
                ' and only set FileErr, without raising into this loop.
                If S8_GBL.FileErr(fi) Then Exit Sub
                addr = (Start_Hitem + zi) * SIP_sle
                Ifs(fi).Position = addr
                Dim lfi As Integer = fi
                Dim lzi As Integer = zi
                If write = True Then
                    Iw(fi).Write(Hitem(lfi, lzi).icrec)
                    Iw(fi).Write(Hitem(lfi, lzi).itype)
                    Iw(fi).Write(Hitem(lfi, lzi).ptype)
                    Iw(fi).Write(Hitem(lfi, lzi).ll)
                    Iw(fi).Write(Hitem(lfi, lzi).mm)
                    Iw(fi).Write(Hitem(lfi, lzi).mi)
                    Iw(fi).Write(Hitem(lfi, lzi).fun_Y)
                    Iw(fi).Write(Hitem(lfi, lzi).fun_Wiso)
                    Iw(fi).Write(Hitem(lfi, lzi).fun_Wdyn)
                    Iw(fi).Write(Hitem(lfi, lzi).fun_Incr)
                    Iw(fi).Write(Hitem(lfi, lzi).fun_Ulim)
                    Iw(fi).Write(Hitem(lfi, lzi).fun_Llim)
                    Iw(fi).Write(Hitem(lfi, lzi).fun_def)
                    Iw(fi).Write(Hitem(lfi, lzi).fun_stat)
                    Iw(fi).Write(Hitem(lfi, lzi).fun_cstat)
                    Iw(fi).Write(Hitem(lfi, lzi).fun_cP)
                    Iw(fi).Write(Hitem(lfi, lzi).fun_cI)
                    Iw(fi).Write(Hitem(lfi, lzi).fun_cD)
                    Iw(fi).Write(Hitem(lfi, lzi).fun_U)
                    Iw(fi).Write(Hitem(lfi, lzi).fun_cali)
                    Iw(fi).Write(Hitem(lfi, lzi).fun_gain)
                    Iw(fi).Write(Hitem(lfi, lzi).fun_offset)
                    Iw(fi).Write(Hitem(lfi, lzi).grsel)
                    Iw(fi).Write(Hitem(lfi, lzi).scolor)
                    ' Booleans go out through CShort, -1 for True and 0 for False, and come back
                    ' through ReadInt16, where any nonzero value reads as True.
                    Iw(fi).Write(CShort(Hitem(lfi, lzi).ctrl_loaded))
                    'Spare
                    Write_String(fi, addr + Start_Hnote, Start_Hscal, Hitem(lfi, lzi).descr)
                Else
                    ' The reads have to match the write order and width field by field; one
                    ' mismatch shifts every later field of the item, though not the next item,
                    ' which seeks to its own block.
                    Hitem(lfi, lzi).icrec = Ir(fi).ReadInt16        'address in C_RECORD
                    Hitem(lfi, lzi).itype = Ir(fi).ReadInt16        'type
                    Hitem(lfi, lzi).ptype = Ir(fi).ReadByte         'type
                    Hitem(lfi, lzi).ll = Ir(fi).ReadByte            'old business
                    Hitem(lfi, lzi).mm = Ir(fi).ReadByte            'old business
                    Hitem(lfi, lzi).mi = Ir(fi).ReadByte            'function
                    Hitem(lfi, lzi).fun_Y = Ir(fi).ReadUInt16       'actual value
                    Hitem(lfi, lzi).fun_Wiso = Ir(fi).ReadUInt16    'iso; stationaer/pos
                    Hitem(lfi, lzi).fun_Wdyn = Ir(fi).ReadUInt16    'dyn
                    Hitem(lfi, lzi).fun_Incr = Ir(fi).ReadUInt16    'increment fun_btimed
                    Hitem(lfi, lzi).fun_Ulim = Ir(fi).ReadUInt16    'upper limit
                    Hitem(lfi, lzi).fun_Llim = Ir(fi).ReadUInt16    'lower limit
                    Hitem(lfi, lzi).fun_def = Ir(fi).ReadUInt16     'sensor definitions    4.
                    Hitem(lfi, lzi).fun_stat = Ir(fi).ReadUInt16    'sensor status         5.
                    Hitem(lfi, lzi).fun_cstat = Ir(fi).ReadUInt16   'controller state      13.
                    Hitem(lfi, lzi).fun_cP = Ir(fi).ReadUInt16      'PID actual value
                    Hitem(lfi, lzi).fun_cI = Ir(fi).ReadUInt16      'PID
                    Hitem(lfi, lzi).fun_cD = Ir(fi).ReadUInt16      'PID
                    Hitem(lfi, lzi).fun_U = Ir(fi).ReadUInt16       'PID
                    Hitem(lfi, lzi).fun_cali = Ir(fi).ReadUInt16    'sensor calibration    17.
                    Hitem(lfi, lzi).fun_gain = Ir(fi).ReadUInt16    'sensor calibration    15.
                    Hitem(lfi, lzi).fun_offset = Ir(fi).ReadUInt16  'sensor calibration    16. (not in syscona)
                    Hitem(lfi, lzi).grsel = Ir(fi).ReadByte         'Choose Grafic Type:1(11), 4,5,6
                    Hitem(lfi, lzi).scolor = Ir(fi).ReadInt32       'Screen-Color
                    Hitem(lfi, lzi).ctrl_loaded = Ir(fi).ReadInt16  'scaled values
                    'spares
                    Hitem(lfi, lzi).descr = Read_String(fi, addr + Start_Hnote)
                End If
            Next zi
        Catch ex As Exception
            zNr = Err.Number
            S8_GBL.FileErr(fi) = zNr
            MsgBox("Unexpected error " & zNr & vbCr & ErrorToString(zNr), vbExclamation, fi & ":  Rec8_Hitem")
        End Try
    End Sub

    Private Sub Rec8_Hmach(ByVal fi As Integer, ByVal write As Boolean)
        Dim Zaddr As Integer
        Dim zNr As Integer

        If S8_GBL.FileErr(fi) Then Exit Sub
        Try
            ' 17920 is block 70, Start_Hmach; all 130 bytes of the record follow one another from
            ' here.
            Ifs(fi).Position = 7 * 2560
            Dim lfi As Integer = fi
            If write Then
                ' The version is set before it is written, overwriting the value in memory as
                ' well.
                Hmach(lfi).File_version = 128
                Iw(fi).Write(Hmach(lfi).File_version)
                Iw(fi).Write(CShort(Hmach(lfi).File_upgrade))
                Iw(fi).Write(Hmach(lfi).InterfaceNo)
                Iw(fi).Write(Hmach(lfi).Device_ID)
                Iw(fi).Write(Hmach(lfi).TORRIREL_serial)
                Iw(fi).Write(Hmach(lfi).TORRIREL_unit)
                ' Dates go out as OLE Automation doubles and return through Date.FromOADate.
                Iw(fi).Write(Hmach(lfi).TORRIREL_cali_date.ToOADate)
                Iw(fi).Write(Hmach(lfi).TORRIREL_setup_date.ToOADate)
                Iw(fi).Write(Hmach(lfi).RecType)
                Iw(fi).Write(Hmach(lfi).RecMode)
                Iw(fi).Write(Hmach(lfi).loop_no)
                Iw(fi).Write(Hmach(lfi).sampling)
                Iw(fi).Write(Hmach(lfi).last_rec)
                Iw(fi).Write(Hmach(lfi).init_date.ToOADate)
                Iw(fi).Write(Hmach(lfi).last_date.ToOADate)
                Iw(fi).Write(Hmach(lfi).next_date.ToOADate)
                Iw(fi).Write(Hmach(lfi).item_sel)
                Iw(fi).Write(Hmach(lfi).part_sel)
                Iw(fi).Write(Hmach(lfi).view_sel)
                Iw(fi).Write(Hmach(lfi).date_time)
                Iw(fi).Write(Hmach(lfi).part_Xmin)
                Iw(fi).Write(Hmach(lfi).part_Xmax)
                Iw(fi).Write(Hmach(lfi).scaleT_sel)
                Iw(fi).Write(Hmach(lfi).scaleP_sel)
                Iw(fi).Write(CShort(Hmach(lfi).press_exists))
                Iw(fi).Write(Hmach(lfi).myCtrl)
                Iw(fi).Write(Hmach(lfi).myRef)
                Iw(fi).Write(CShort(Hmach(lfi).switch_off))
                Iw(fi).Write(Hmach(lfi).RecTime)
                Iw(fi).Write(Hmach(lfi).ProgMode)
                Iw(fi).Write(Hmach(lfi).act_step)
                Iw(fi).Write(Hmach(lfi).max_step)
                Iw(fi).Write(Hmach(lfi).prog_start)
                Iw(fi).Write(Hmach(lfi).prog_stop)
                Iw(fi).Write(Hmach(lfi).prog_idle)
            Else
                Hmach(lfi).File_version = Ir(fi).ReadInt16
                ' Short to Boolean conversion: any nonzero value gives True.
                Hmach(lfi).File_upgrade = Ir(fi).ReadInt16
                Hmach(lfi).InterfaceNo = Ir(fi).ReadInt16
                Hmach(lfi).Device_ID = Ir(fi).ReadInt16
                Hmach(lfi).TORRIREL_serial = Ir(fi).ReadInt32
                Hmach(lfi).TORRIREL_unit = Ir(fi).ReadInt32
                Hmach(lfi).TORRIREL_cali_date = Date.FromOADate(Ir(fi).ReadDouble)
                Hmach(lfi).TORRIREL_setup_date = Date.FromOADate(Ir(fi).ReadDouble)
                Hmach(lfi).RecType = Ir(fi).ReadInt16
                Hmach(lfi).RecMode = Ir(fi).ReadInt16
                Hmach(lfi).loop_no = Ir(fi).ReadInt16
                Hmach(lfi).sampling = Ir(fi).ReadInt16
                Hmach(lfi).last_rec = Ir(fi).ReadInt32
                Hmach(lfi).init_date = Date.FromOADate(Ir(fi).ReadDouble)
                Hmach(lfi).last_date = Date.FromOADate(Ir(fi).ReadDouble)
                Hmach(lfi).next_date = Date.FromOADate(Ir(fi).ReadDouble)
                Hmach(lfi).item_sel = Ir(fi).ReadInt16
                Hmach(lfi).part_sel = Ir(fi).ReadInt16
                Hmach(lfi).view_sel = Ir(fi).ReadInt16
                Hmach(lfi).date_time = Ir(fi).ReadInt16
                Hmach(lfi).part_Xmin = Ir(fi).ReadSingle
                Hmach(lfi).part_Xmax = Ir(fi).ReadSingle
                Hmach(lfi).scaleT_sel = Ir(fi).ReadInt16
                Hmach(lfi).scaleP_sel = Ir(fi).ReadInt16
                Hmach(lfi).press_exists = Ir(fi).ReadInt16
                Hmach(lfi).myCtrl = Ir(fi).ReadInt16
                Hmach(lfi).myRef = Ir(fi).ReadInt16
                Hmach(lfi).switch_off = Ir(fi).ReadInt16
                Hmach(lfi).RecTime = Ir(fi).ReadSingle
                Hmach(lfi).ProgMode = Ir(fi).ReadInt16
                Hmach(lfi).act_step = Ir(fi).ReadInt16
                Hmach(lfi).max_step = Ir(fi).ReadInt16
                ' Long in VB is 64 bits, matching the ReadInt64 calls and the Write(Long) calls
                ' above.
                Hmach(lfi).prog_start = Ir(fi).ReadInt64
                Hmach(lfi).prog_stop = Ir(fi).ReadInt64
                Hmach(lfi).prog_idle = Ir(fi).ReadInt64
            End If
        Catch ex As Exception
            zNr = Err.Number
            S8_GBL.FileErr(fi) = zNr
            MsgBox("Unexpected error " & zNr & vbCr & ErrorToString(zNr), vbExclamation, fi & ":  Rec8_Hmach")
        End Try
    End Sub

    Private Sub Rec8_Hscal(ByVal fi As Integer, ByVal write As Boolean)
        Dim zi As Integer
        Dim addr As Integer    'physical address
        Dim Zaddr As Integer
        Dim zNr As Integer

        If S8_GBL.FileErr(fi) Then Exit Sub
        Try
            ' Scale zi starts at block 80 + zi; only its first 18 bytes are used.
            For zi = 0 To Max_Hscal
                addr = (Start_Hscal + zi) * SIP_sle
                Ifs(fi).Position = addr
                Dim lfi As Integer = fi
                Dim lzi As Integer = zi
                If write Then
                    Iw(fi).Write(CShort(Hscal(lfi, lzi).scUsed))
                    Iw(fi).Write(Hscal(lfi, lzi).scYmin)
                    Iw(fi).Write(Hscal(lfi, lzi).scYmax)
                    Iw(fi).Write(Hscal(lfi, lzi).part_Ymin)
                    Iw(fi).Write(Hscal(lfi, lzi).part_Ymax)
                Else
                    Hscal(lfi, lzi).scUsed = Ir(fi).ReadInt16
                    Hscal(lfi, lzi).scYmin = Ir(fi).ReadSingle
                    Hscal(lfi, lzi).scYmax = Ir(fi).ReadSingle
                    Hscal(lfi, lzi).part_Ymin = Ir(fi).ReadSingle
                    Hscal(lfi, lzi).part_Ymax = Ir(fi).ReadSingle
                End If
            Next zi
        Catch ex As Exception
            zNr = Err.Number
            S8_GBL.FileErr(fi) = zNr
            MsgBox("Unexpected error " & zNr & vbCr & ErrorToString(zNr), vbExclamation, fi & ":  Rec8_Hscal")
        End Try
    End Sub

    Private Sub Rec8_Hnote(ByVal fi As Integer, ByVal write As Boolean)
        Dim zi As Integer
        Dim addr As Integer    'physical address
        Dim zNr As Integer

        If S8_GBL.FileErr(fi) Then Exit Sub
        Dim lfi As Integer = fi
        Try
            For zi = 0 To Max_Hnote
                ' Note zi starts at block 90 + zi; the fixed fields take 36 bytes, and the text
                ' begins at byte 50 of the block.
                addr = (Start_Hnote + zi) * SIP_sle
                Ifs(fi).Position = addr
                Dim lzi As Integer = zi
                If write Then
                    Iw(fi).Write(Hnote(lfi, lzi).tool)
                    Iw(fi).Write(Hnote(lfi, lzi).nscale)
                    Iw(fi).Write(Hnote(lfi, lzi).pX1.ToOADate)
                    Iw(fi).Write(Hnote(lfi, lzi).pY1)
                    Iw(fi).Write(Hnote(lfi, lzi).pX2.ToOADate)
                    Iw(fi).Write(Hnote(lfi, lzi).pY2)
                    Iw(fi).Write(Hnote(lfi, lzi).dXtext)
                    Iw(fi).Write(Hnote(lfi, lzi).dYtext)
                    ' A text longer than 100 characters is cut to its first 99.
                    Write_String(fi, addr + 50, 100, Hnote(lfi, lzi).ntext)
                Else
                    Hnote(lfi, lzi).tool = Ir(fi).ReadInt16
                    Hnote(lfi, lzi).nscale = Ir(fi).ReadInt16
                    Hnote(lfi, lzi).pX1 = Date.FromOADate(Ir(fi).ReadDouble)
                    Hnote(lfi, lzi).pY1 = Ir(fi).ReadSingle
                    Hnote(lfi, lzi).pX2 = Date.FromOADate(Ir(fi).ReadDouble)
                    Hnote(lfi, lzi).pY2 = Ir(fi).ReadSingle
                    Hnote(lfi, lzi).dXtext = Ir(fi).ReadSingle
                    Hnote(lfi, lzi).dYtext = Ir(fi).ReadSingle
                    Hnote(lfi, lzi).ntext = Read_String(fi, addr + 50)
                End If
            Next zi
        Catch ex As Exception
            zNr = Err.Number
            S8_GBL.FileErr(fi) = zNr
            MsgBox("Unexpected error " & zNr & vbCr & ErrorToString(zNr), vbExclamation, fi & ":  Rec8_Hnote")
        End Try
    End Sub

    Private Sub Rec8_Hprog(ByVal fi As Integer, ByVal write As Boolean)
        Dim zi As Integer
        Dim addr As Integer    'physical address
        Dim zNr As Integer

        If S8_GBL.FileErr(fi) Then Exit Sub
        Dim lfi As Integer = fi
        Try
            For zi = 0 To Max_Hprog
                ' Step zi starts at block 180 + zi with 20 bytes of fields.
                addr = (Start_Hprog + zi) * SIP_sle
                Ifs(fi).Position = addr
                Dim lzi As Integer = zi
                If write Then
                    Iw(fi).Write(CShort(Hprog(lfi, lzi).valid))
                    Iw(fi).Write(Hprog(lfi, lzi).interval)
                    Iw(fi).Write(Hprog(lfi, lzi).elapsed)
                    Iw(fi).Write(Hprog(lfi, lzi).setpoint)
                    Iw(fi).Write(Hprog(lfi, lzi).increment)
                    Iw(fi).Write(Hprog(lfi, lzi).status)
                    ' Only step 0 carries the program name; progname of the other steps is neither
                    ' written nor read.
                    If zi = 0 Then
                        Write_String(fi, addr + 50, 100, Hprog(lfi, lzi).progname)
                    End If
                Else
                    Hprog(lfi, lzi).valid = Ir(fi).ReadInt16
                    Hprog(lfi, lzi).interval = Ir(fi).ReadInt32
                    Hprog(lfi, lzi).elapsed = Ir(fi).ReadInt32
                    Hprog(lfi, lzi).setpoint = Ir(fi).ReadSingle
                    Hprog(lfi, lzi).increment = Ir(fi).ReadSingle
                    Hprog(lfi, lzi).status = Ir(fi).ReadInt16
                    If zi = 0 Then
                        Hprog(lfi, lzi).progname = Read_String(fi, addr + 50)
                    End If
                End If
            Next zi
        Catch ex As Exception
            zNr = Err.Number
            S8_GBL.FileErr(fi) = zNr
            MsgBox("Unexpected error " & zNr & vbCr & ErrorToString(zNr), vbExclamation, fi & ":  Rec8_Hprog")
        End Try
    End Sub

    ''' <summary>
    ''' Moves the whole table in one sequential run after a single seek, relying on the stream
    ''' advancing by exactly 5 bytes per entry.
    ''' </summary>
    Public Sub Rec8_FunAll(ByVal fi As Integer, ByVal write As Boolean)
        Dim addr As Integer    'physical address
        Dim Zaddr As Integer
        Dim lfi As Integer
        Dim lmi, lmm As Integer
        Dim zNr As Integer
        Dim zbytes(4) As Byte

        If S8_GBL.FileErr(fi) Then Exit Sub
        Try
            ' Slot 0 has its own set; every other slot maps to set 1.
            If fi = 0 Then
                lfi = 0
            Else
                lfi = 1
            End If
            ' 300 blocks is byte 76800; 5 * 2048 entries of 5 bytes end at byte 128000, the first
            ' curve record.
            addr = 300 * SIP_sle
            Ifs(fi).Position = addr
            For lmm = 0 To 4
                For lmi = 0 To 2047
                    If write = True Then
                        zbytes(0) = FunAll(lfi, lmm, lmi, 0)
                        zbytes(1) = FunAll(lfi, lmm, lmi, 1)
                        zbytes(2) = FunAll(lfi, lmm, lmi, 2)
                        zbytes(3) = FunAll(lfi, lmm, lmi, 3)
                        zbytes(4) = FunAll(lfi, lmm, lmi, 4)
                        Iw(fi).Write(zbytes, 0, 5)
                    Else
                        ' At end of file ReadBytes returns fewer than 5 bytes, and indexing the
                        ' short array then raises an error that the handler stores in FileErr.
                        zbytes = Ir(fi).ReadBytes(5)
                        FunAll(lfi, lmm, lmi, 0) = zbytes(0)
                        FunAll(lfi, lmm, lmi, 1) = zbytes(1)
                        FunAll(lfi, lmm, lmi, 2) = zbytes(2)
                        FunAll(lfi, lmm, lmi, 3) = zbytes(3)
                        FunAll(lfi, lmm, lmi, 4) = zbytes(4)
                    End If
                    If S8_GBL.FileErr(fi) Then Exit For
                Next lmi
                If S8_GBL.FileErr(fi) Then Exit For
            Next lmm
        Catch ex As Exception
            zNr = Err.Number
            S8_GBL.FileErr(fi) = zNr
            MsgBox("Unexpected error " & zNr & vbCr & ErrorToString(zNr), vbExclamation, fi & ":  Rec8_FunAll")
        End Try
    End Sub

    ''' <summary>
    ''' Reads or writes one curve record at its fixed address, using CRec(fi, recno) in memory for
    ''' the same number.
    ''' </summary>
    Private Sub Rec8_CRec(ByVal fi As Integer, ByVal write As Boolean, ByVal recno As Integer)
        Dim lzi As Integer
        Dim addr As Integer    'physical address
        Dim zNr As Integer
        Dim lfi As Integer

        If S8_GBL.FileErr(fi) Then Exit Sub
        Try
            ' Record numbers outside 1 to 7199 are ignored without error, which is how
            ' S8_Curve_Read and S8_Curve_Write pass over index 0.
            If recno < 1 Then Exit Sub
            If recno >= Max_CRec Then Exit Sub
            ' Two blocks per record: record 1 at byte 128000, record 2 at 128512, record 7199 at
            ' block 14896, byte 3,813,376.
            addr = (Start_CRec + 2 * (CInt(recno) - 1)) * SIP_sle
            Ifs(fi).Position = addr
            Dim lRecno As Integer = recno
            Dim lcr As Integer = fi
            If write = True Then
                Iw(fi).Write(CRec(lcr, lRecno).csDate.ToOADate)
                Iw(fi).Write(CRec(lcr, lRecno).csType)
                ' The stored record number is the position argument, not the recno field of the
                ' in-memory record.
                Iw(fi).Write(CShort(recno))
                ' After the 12-byte head come 32 groups of a status byte and three singles, 13
                ' bytes each, for 428 bytes per record.
                For lzi = 0 To Max_Hitem
                    Iw(fi).Write(CRec(lcr, lRecno).vStatus(lzi))
                    Iw(fi).Write(CRec(lcr, lRecno).vMax(lzi))
                    Iw(fi).Write(CRec(lcr, lRecno).vMean(lzi))
                    Iw(fi).Write(CRec(lcr, lRecno).vdYdt(lzi))
                Next lzi
            Else
                CRec(lcr, lRecno).csDate = Date.FromOADate(Ir(fi).ReadDouble)
                CRec(lcr, lRecno).csType = Ir(fi).ReadInt16
                CRec(lcr, lRecno).recno = Ir(fi).ReadInt16
                For lzi = 0 To Max_Hitem
                    CRec(lcr, lRecno).vStatus(lzi) = Ir(fi).ReadByte
                    CRec(lcr, lRecno).vMax(lzi) = Ir(fi).ReadSingle
                    CRec(lcr, lRecno).vMean(lzi) = Ir(fi).ReadSingle
                    CRec(lcr, lRecno).vdYdt(lzi) = Ir(fi).ReadSingle
                Next lzi
            End If
        Catch ex As Exception
            zNr = Err.Number
            S8_GBL.FileErr(fi) = zNr
            MsgBox("Unexpected error " & zNr & vbCr & ErrorToString(zNr), vbExclamation, fi & ":  Rec8_CRec")
        End Try
    End Sub

    '==============  new 6f =============or contouched

    Public Sub S8_ActFile_Read(ByVal fi As Integer, ByVal fullName As String)
        Dim ctrlNo As Integer

        ' Cleared first so that every early return leaves the slot invalid; it turns True at the
        ' end only if no file error is recorded.
        S8_USER.Inst(fi).valid = False
        If fullName = "" Then Exit Sub
        If Not System.IO.File.Exists(fullName) Then Exit Sub
        ' The busy flag prevents a second open of the same slot while Ifs(fi), Ir(fi) and Iw(fi)
        ' are in use; a busy slot makes this read return without loading anything.
        If S8_GBL.file_is_open(fi) Then Exit Sub
        S8_GBL.file_is_open(fi) = True

        ' S8_ActFile_Open sets FileErr(fi) to 0, so an error left from an earlier operation does
        ' not block this read.
        S8_ActFile_Open(fi, fullName)
        S8_Header_Read(fi)
        S8_Curve_Read(fi)

        ' When the file has not wrapped (loop_no 0), holds more than one record and record 1 is
        ' filled, init_date is moved forward to record 1's time if it was earlier; a later
        ' init_date is kept.
        If Hmach(fi).last_rec > 1 And Hmach(fi).loop_no = 0 _
            AndAlso CRec(fi, 1).csType <> 0 _
            AndAlso Hmach(fi).init_date < CRec(fi, 1).csDate Then Hmach(fi).init_date = CRec(fi, 1).csDate

        ' The controller's status, iso setpoint and increment go into the S8_GBL.Cx_ arrays at
        ' index myCtrl, fetched through I_CAN with the function numbers of the controller item.
        ctrlNo = Hmach(fi).myCtrl
        S8_GBL.Cx_stat(ctrlNo) = CByte(I_CAN.GetFunInt(fi, 16, Hitem(fi, ctrlNo).fun_cstat))
        S8_GBL.Cx_Wiso(ctrlNo) = I_CAN.GetFun(fi, 16, Hitem(fi, ctrlNo).fun_Wiso) 'Current setpoint
        S8_GBL.Cx_Incr(ctrlNo) = I_CAN.GetFun(fi, 16, Hitem(fi, ctrlNo).fun_Incr) 'heatrate

        S8_ActFile_Close(fi)
        S8_GBL.file_is_open(fi) = False
        ' True only when no step of open, read or close left an error number in FileErr(fi).
        S8_USER.Inst(fi).valid = S8_GBL.FileErr(fi) = 0
    End Sub

    Public Sub S8_ActFile_Write(ByVal fi As Integer, ByVal fullName As String, ByVal with_curve As Boolean)
        ' Slots above 0 with File_upgrade set are not written at all.
        If fi > 0 And Hmach(fi).File_upgrade Then Exit Sub
        ' A busy slot makes the call return without writing, so the data in memory stay unsaved.
        If S8_GBL.file_is_open(fi) Then Exit Sub
        S8_GBL.file_is_open(fi) = True
        S8_ActFile_Open(fi, fullName)
        S8_Header_Write(fi)
        ' Curves are optional; when they are written, S8_Set_Length also pads the file to
        ' 3,840,000 bytes.
        If with_curve Then
            S8_Curve_Write(fi)
            S8_Set_Length(fi)
        End If
        S8_ActFile_Close(fi)
        S8_GBL.file_is_open(fi) = False
    End Sub

    Public Sub S8_ActFile_Open(ByVal fi As Integer, ByVal fullName As String)
        ' The references are cleared first, so a failed open leaves Nothing in the slot rather
        ' than objects from an earlier open.
        Ifs(fi) = Nothing   'Filestream-Array
        Ir(fi) = Nothing    'Filestream-Read-Reader
        Iw(fi) = Nothing    'Filestream-Write-Writer

        Try
            ' Each open starts the slot with no recorded error.
            S8_GBL.FileErr(fi) = 0

            Dim lExist As Boolean = System.IO.File.Exists(fullName)
            ' OpenOrCreate with default read and write access: a missing file is created empty,
            ' and an existing one is not truncated, so writes overwrite in place and bytes beyond
            ' them stay as they were.
            Ifs(fi) = New FileStream(fullName, FileMode.OpenOrCreate)
            Ir(fi) = New BinaryReader(Ifs(fi))
            ' Reader and writer wrap the same stream and share its position.
            Iw(fi) = New BinaryWriter(Ifs(fi))
        Catch ex As Exception
            ' Whatever was created before the failure is closed, and FileErr(fi) is then set, so
            ' every Rec8_ routine for the slot skips until the next open.
            S8_ActFile_Close(fi)
            S8_GBL.FileErr(fi) = Err.Number
            MsgBox("S8_ActFile_Open(" & fi & ")" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly)
        End Try
    End Sub

    Public Sub S8_ActFile_Close(ByVal fi As Integer)
        Try
            ' Each object is closed only if it exists, so this can follow a partial or failed
            ' open.
            If Not Ir(fi) Is Nothing Then Ir(fi).Close()
            If Not Iw(fi) Is Nothing Then Iw(fi).Close()
            If Not Ifs(fi) Is Nothing Then Ifs(fi).Close()
        Catch ex As Exception
            S8_GBL.FileErr(fi) = Err.Number
            MsgBox("S8_ActFile_Close(" & fi & ")" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly)
        End Try
    End Sub

    Public Sub S8_Header_Read(ByVal fi As Integer)
        ' Sections are read in file order; each seeks to its own fixed address, and after a
        ' failure the following Rec8_ calls return at once through FileErr.
        If S8_GBL.FileErr(fi) Then Exit Sub
        Try
            Rec8_Hinfo(fi, False)
            Rec8_Hcomment(fi, False)
            Rec8_Hitem(fi, False)
            Rec8_Hmach(fi, False)
            Rec8_Hscal(fi, False)
            Rec8_Hnote(fi, False)
            Rec8_Hprog(fi, False)
            Rec8_FunAll(fi, False)
        Catch ex As Exception
            Dim ES As Integer = Err.Number
            S8_GBL.FileErr(fi) = ES
            MsgBox("Unexpected error " & ES & vbCr & ErrorToString(ES), vbExclamation, fi & ":  S8_Header_Read")
        End Try
    End Sub

    Public Sub S8_Header_Write(ByVal fi As Integer)
        ' Same sequence as S8_Header_Read with writing; the sections move independently, each
        ' seeking to its own address.
        If S8_GBL.FileErr(fi) Then Exit Sub
        Try
            Rec8_Hinfo(fi, True)
            Rec8_Hcomment(fi, True)
            Rec8_Hitem(fi, True)
            Rec8_Hmach(fi, True)
            Rec8_Hscal(fi, True)
            Rec8_Hnote(fi, True)
            Rec8_Hprog(fi, True)
            Rec8_FunAll(fi, True)
        Catch ex As Exception
            Dim ES As Integer = Err.Number
            S8_GBL.FileErr(fi) = ES
            MsgBox("Unexpected error " & ES & vbCr & ErrorToString(ES), vbExclamation, fi & ":  S8_Header_Write")
        End Try
    End Sub

    Public Sub S8_Header_New(ByVal fi As Integer, ByVal newInstallation As Boolean)
        ' With On Error Resume Next a failing statement is skipped and the routine carries on to
        ' the end.
        On Error Resume Next
        Dim zi As Integer, kk As Integer
        Dim lc_pos, lc_press As Integer
        lc_pos = 0
        lc_press = 0

        ' Product is cleared; Prefix and Customer keep whatever they held.
        With Hinfo(fi)
            .Product = ""
            .Appar = S8_USER.Inst(fi).Appar
            .Sfname = IO.Path.GetFileNameWithoutExtension(S8_USER.ActFile(fi))
            .Torrirel = "Torrirel3  " & S8_USER.SipName
            .Plant = S8_USER.datPlant
            .Site = S8_USER.datSite
            .Name = S8_USER.datName
            .Email = S8_USER.datEmail
        End With
        Hcomment(fi) = ""

        'sensors: imported from  S8_USER.Inst[vbMe.index].itype(zi)
        Hmach(fi).press_exists = False
        With Hitem(fi, 0)

            ' Each item takes its type from the user instance; function numbers are a base plus
            ' the item index, so item 3 as a controller gets fun_Y 16995 and fun_Wiso 17327.
            For zi = 0 To Max_Hitem
                Dim lfi As Integer = fi
                Dim lzi As Integer = zi

                Hitem(lfi, lzi).itype = S8_USER.Inst(fi).itype(zi)
                Hitem(lfi, lzi).mi = 16

                Select Case Hitem(lfi, lzi).itype

                    ' Controllers receive the full set of function numbers; myCtrl ends as the
                    ' index of the last controller item.
                    Case iCtrl
                        Hitem(lfi, lzi).icrec = zi
                        Hitem(lfi, lzi).ptype = p_SP

                        Hitem(lfi, lzi).fun_Y = 16992 + zi      '21881           'actual value
                        Hitem(lfi, lzi).fun_Wiso = 17324 + zi   '22200           'iso; stationaer/pos
                        Hitem(lfi, lzi).fun_Wdyn = 17329 + zi   '22210           'dyn
                        Hitem(lfi, lzi).fun_Incr = 17320 + zi   '22185           'increment fun_btimed
                        Hitem(lfi, lzi).fun_Ulim = 9106 + zi    '11104           'upper limit analog
                        Hitem(lfi, lzi).fun_Llim = 9110 + zi    '10702           'lower limit analog
                        Hitem(lfi, lzi).fun_def = 4724 + zi     ' 4724           'sensor definitions    4.1
                        Hitem(lfi, lzi).fun_stat = 4927 + zi    ' 4927           'sensor status         30.1
                        Hitem(lfi, lzi).fun_cstat = 5006 + zi   ' 5006           'controller state      16.1
                        Hitem(lfi, lzi).fun_cP = 17307 + zi     '22172           'PID actual value
                        Hitem(lfi, lzi).fun_cI = 9119 + zi      '11113           'PID
                        Hitem(lfi, lzi).fun_cD = 9123 + zi      '11122           'PID
                        Hitem(lfi, lzi).fun_U = 17337 + zi      '22226           'PID
                        Hitem(lfi, lzi).fun_cali = 4744 + zi    ' 4744           'sensor calibration    17.1
                        Hitem(lfi, lzi).fun_gain = 17275 + zi   '22134           'sensor calibration    15.1
                        Hitem(lfi, lzi).fun_offset = 17255 + zi   ' 1622           'sensor calibration    16.1

                        Hitem(lfi, lzi).grsel = 1
                        Hitem(lfi, lzi).ctrl_loaded = False 'need to load changed annot scales

                        Hmach(lfi).myCtrl = zi
                        ' descr and colour are set only for a new installation; otherwise the
                        ' values already in Hitem stay.
                        If newInstallation Then
                            Hitem(lfi, lzi).descr = "controller"
                            Hitem(lfi, lzi).scolor = ColorTranslator.ToOle(cCurveCtrl)
                        End If

                    ' Reference and temperature items receive only the measurement function
                    ' numbers; the setpoint, limit and PID numbers keep their previous values.
                    Case iTref
                        Hitem(lfi, lzi).icrec = zi
                        Hitem(lfi, lzi).ptype = p_PV

                        Hitem(lfi, lzi).fun_Y = 16992 + zi      '21881           'actual value
                        Hitem(lfi, lzi).fun_def = 4724 + zi     ' 4724           'sensor definitions    4.1
                        Hitem(lfi, lzi).fun_stat = 4927 + zi    ' 4927           'sensor status         30.1
                        Hitem(lfi, lzi).fun_cali = 4744 + zi    ' 4744           'sensor calibration    17.1
                        Hitem(lfi, lzi).fun_gain = 17275 + zi   '22134           'sensor calibration    15.1
                        Hitem(lfi, lzi).fun_offset = 17255 + zi   ' 1622           'sensor calibration    16.1

                        Hitem(lfi, lzi).grsel = 1

                        Hmach(lfi).myRef = zi
                        If newInstallation Then
                            Hitem(lfi, lzi).descr = "reference"
                            Hitem(lfi, lzi).scolor = ColorTranslator.ToOle(cCurveRef)
                        End If

                    Case iTemp
                        Hitem(lfi, lzi).icrec = zi
                        Hitem(lfi, lzi).ptype = p_PV

                        Hitem(lfi, lzi).fun_Y = 16992 + zi      '21881           'actual value
                        Hitem(lfi, lzi).fun_def = 4724 + zi     ' 4724           'sensor definitions    4.1
                        Hitem(lfi, lzi).fun_stat = 4927 + zi    ' 4927           'sensor status         30.1
                        Hitem(lfi, lzi).fun_cali = 4744 + zi    ' 4744           'sensor calibration    17.1
                        Hitem(lfi, lzi).fun_gain = 17275 + zi   '22134           'sensor calibration    15.1
                        Hitem(lfi, lzi).fun_offset = 17255 + zi   ' 1622           'sensor calibration    16.1

                        Hitem(lfi, lzi).grsel = 1
                        If newInstallation Then
                            Hitem(lfi, lzi).descr = "temperature"
                            ' Temperature items are counted in item order: the first gets
                            ' cCurveT1, the fourteenth cCurveT14, any further one white.
                            lc_pos = lc_pos + 1
                            Select Case lc_pos
                                Case 1
                                    Hitem(lfi, lzi).scolor = ColorTranslator.ToOle(cCurveT1)
                                Case 2
                                    Hitem(lfi, lzi).scolor = ColorTranslator.ToOle(cCurveT2)
                                Case 3
                                    Hitem(lfi, lzi).scolor = ColorTranslator.ToOle(cCurveT3)
                                Case 4
                                    Hitem(lfi, lzi).scolor = ColorTranslator.ToOle(cCurveT4)
                                Case 5
                                    Hitem(lfi, lzi).scolor = ColorTranslator.ToOle(cCurveT5)
                                Case 6
                                    Hitem(lfi, lzi).scolor = ColorTranslator.ToOle(cCurveT6)
                                Case 7
                                    Hitem(lfi, lzi).scolor = ColorTranslator.ToOle(cCurveT7)
                                Case 8
                                    Hitem(lfi, lzi).scolor = ColorTranslator.ToOle(cCurveT8)
                                Case 9
                                    Hitem(lfi, lzi).scolor = ColorTranslator.ToOle(cCurveT9)
                                Case 10
                                    Hitem(lfi, lzi).scolor = ColorTranslator.ToOle(cCurveT10)
                                Case 11
                                    Hitem(lfi, lzi).scolor = ColorTranslator.ToOle(cCurveT11)
                                Case 12
                                    Hitem(lfi, lzi).scolor = ColorTranslator.ToOle(cCurveT12)
                                Case 13
                                    Hitem(lfi, lzi).scolor = ColorTranslator.ToOle(cCurveT13)
                                Case 14
                                    Hitem(lfi, lzi).scolor = ColorTranslator.ToOle(cCurveT14)
                                Case Else
                                    Hitem(lfi, lzi).scolor = ColorTranslator.ToOle(white)
                            End Select
                        End If

                    ' Any pressure item sets press_exists, which later makes scaleP_sel 4.
                    Case iPress                                                ' 2= itype from PD-file: IANNsrcond
                        Hmach(lfi).press_exists = True
                        Hitem(lfi, lzi).icrec = zi
                        Hitem(lfi, lzi).ptype = p_PV

                        ' Item 16 uses offset 16 and a pressure item at any other index uses
                        ' offset 17, so two pressure items outside index 16 get the same function
                        ' numbers.
                        If zi = 16 Then
                            Hitem(lfi, lzi).fun_Y = 16992 + 16      '21881           'actual value
                            Hitem(lfi, lzi).fun_def = 4724 + 16     ' 4724           'sensor definitions    4.1
                            Hitem(lfi, lzi).fun_stat = 4927 + 16    ' 4927           'sensor status         30.1
                            Hitem(lfi, lzi).fun_cali = 4744 + 16    ' 4744           'sensor calibration    17.1
                            Hitem(lfi, lzi).fun_gain = 17275 + 16   '22134           'sensor calibration    15.1
                            Hitem(lfi, lzi).fun_offset = 17255 + 16   '1622           'sensor calibration    16.1
                        Else
                            Hitem(lfi, lzi).fun_Y = 16992 + 17      '21881           'actual value
                            Hitem(lfi, lzi).fun_def = 4724 + 17     ' 4724           'sensor definitions    4.1
                            Hitem(lfi, lzi).fun_stat = 4927 + 17    ' 4927           'sensor status         30.1
                            Hitem(lfi, lzi).fun_cali = 4744 + 17    ' 4744           'sensor calibration    17.1
                            Hitem(lfi, lzi).fun_gain = 17275 + 17   '22134           'sensor calibration    15.1
                            Hitem(lfi, lzi).fun_offset = 17255 + 17   '1622           'sensor calibration    16.1
                        End If


                        Hitem(lfi, lzi).grsel = 4
                        If newInstallation Then
                            Hitem(lfi, lzi).descr = "pressure"
                            ' The first two pressure items get cCurveP1 and cCurveP2, any further
                            ' one white.
                            lc_press = lc_press + 1
                            Select Case lc_press
                                Case 1
                                    Hitem(lfi, lzi).scolor = ColorTranslator.ToOle(cCurveP1)
                                Case 2
                                    Hitem(lfi, lzi).scolor = ColorTranslator.ToOle(cCurveP2)
                                Case Else
                                    Hitem(lfi, lzi).scolor = ColorTranslator.ToOle(white)
                            End Select
                        End If

                    ' For other types only these fields are reset; the remaining fun_ numbers and
                    ' ctrl_loaded keep their old values.
                    Case Else
                        Hitem(lfi, lzi).icrec = 0
                        Hitem(lfi, lzi).ptype = 0
                        Hitem(lfi, lzi).fun_Y = 0
                        Hitem(lfi, lzi).grsel = 0
                        Hitem(lfi, lzi).descr = ""
                        Hitem(lfi, lzi).scolor = ColorTranslator.ToOle(white)

                End Select 'end Select itype
            Next zi
        End With

        With Hmach(fi)
            .File_version = 128 ' S8_File_version
            .File_upgrade = False
            .InterfaceNo = S8_USER.InterfaceNo
            .Device_ID = S8_USER.Device_ID
            .TORRIREL_serial = S8_USER.TORRIREL_serial
            .TORRIREL_unit = S8_USER.TORRIREL_unit
            .TORRIREL_cali_date = S8_USER.TORRIREL_date
            .TORRIREL_setup_date = S8_USER.TORRIREL_date

            ' RecType, sampling and switch_off change only on a new installation; otherwise they
            ' keep the values in memory.
            If newInstallation Then
                .RecType = rec_single
                .sampling = 2
                .switch_off = True
            End If
            ' The recording restarts in every case: no records, mode new, and all three dates set
            ' to the current time.
            .RecMode = rec_new
            .loop_no = 0
            .last_rec = 0
            .init_date = Now
            .last_date = Now
            .next_date = Now
            .part_sel = 1
            .scaleT_sel = 1
            ' scaleP_sel becomes 4 when any item is pressure and 0 otherwise.
            If Hmach(fi).press_exists Then .scaleP_sel = 4 Else .scaleP_sel = 0
            .view_sel = 0 'HEADER1 now active
            .date_time = 1
            .part_Xmin = 10
            .part_Xmax = 90
            .ProgMode = S8_FILE.rec_new
            .act_step = 0
            .max_step = 0
            .prog_start = 0
            .prog_stop = 0
            .prog_idle = 0
        End With

        ' All eight scales get a 10 to 90 part range; on a new installation scales 1 to 5 are
        ' enabled with fixed ranges, e.g. scale 1 from 0 to 350, and scales 0, 6 and 7 are
        ' disabled.
        For kk = 0 To Max_Hscal
            Dim lfi As Integer = fi
            Dim lkk As Integer = kk
            Hscal(lfi, lkk).part_Ymin = 10
            Hscal(lfi, lkk).part_Ymax = 90
            If newInstallation Then
                Select Case kk
                    Case 1
                        Hscal(lfi, lkk).scUsed = True
                        Hscal(lfi, lkk).scYmax = 350
                        Hscal(lfi, lkk).scYmin = 0
                    Case 2
                        Hscal(lfi, lkk).scUsed = True
                        Hscal(lfi, lkk).scYmax = 20
                        Hscal(lfi, lkk).scYmin = 0
                    Case 3
                        Hscal(lfi, lkk).scUsed = True
                        Hscal(lfi, lkk).scYmax = 10
                        Hscal(lfi, lkk).scYmin = -10
                    Case 4
                        Hscal(lfi, lkk).scUsed = True
                        Hscal(lfi, lkk).scYmax = 20
                        Hscal(lfi, lkk).scYmin = -3

                    Case 5
                        Hscal(lfi, lkk).scUsed = True
                        Hscal(lfi, lkk).scYmax = 10
                        Hscal(lfi, lkk).scYmin = -10

                    Case Else
                        Hscal(lfi, lkk).scUsed = False
                End Select
            End If
        Next kk


        ' Only the tool field of each note is reset; positions and text stay.
        With Hnote(fi, 0)
            For kk = 0 To Max_Hnote
                Hnote(fi, kk).tool = 0
            Next kk
        End With

        With Hprog(fi, 0)
            ' Status -1 matches eProgStatus.undefined and the state ProgFile_Clear gives tmpProg.
            For kk = 0 To Max_Hprog
                Hprog(fi, kk).valid = False
                Hprog(fi, kk).interval = 0
                Hprog(fi, kk).elapsed = 0
                Hprog(fi, kk).setpoint = 0
                Hprog(fi, kk).status = -1
                Hprog(fi, kk).increment = 0
            Next kk
        End With

    End Sub

    Public Sub S8_Curve_New(ByVal fi As Integer)
        Dim zi As Integer

        With Hmach(fi)
            .RecMode = rec_new
            .loop_no = 0
            ' With last_rec at 1, S8_Write_Dot computes last_rec + 1 and so fills record 2 first.
            .last_rec = 1       'Start at Record 1
            .init_date = Now
            .next_date = Now
        End With
        ' Records 0 to 7199 are marked empty in memory only; nothing reaches the file here.
        For zi = 0 To Max_CRec - 1
            CRec(fi, zi).csType = dot_empty
        Next zi
    End Sub

    Public Sub S8_Curve_Read(ByVal fi As Integer)
        If S8_GBL.FileErr(fi) Then Exit Sub
        ' zi starts at 0, which Rec8_CRec rejects, so records 1 to 7199 are read; the loop stops
        ' at the first error.
        For zi As Integer = 0 To Max_CRec - 1
            Rec8_CRec(fi, False, zi)
            If S8_GBL.FileErr(fi) Then Exit For
        Next zi
    End Sub

    Public Sub S8_Curve_Write(ByVal fi As Integer)
        Dim zi As Integer
        If S8_GBL.FileErr(fi) Then Exit Sub
        ' As in S8_Curve_Read, index 0 is skipped inside Rec8_CRec, so records 1 to 7199 are
        ' written.
        For zi = 0 To Max_CRec - 1
            Rec8_CRec(fi, True, zi)
            If S8_GBL.FileErr(fi) Then Exit For
        Next zi
    End Sub

    Public Sub S8_Write_Dot(ByVal fi As Integer, ByVal myType As Short)
        ' With On Error Resume Next a failing statement is skipped and the rest of the record is
        ' still built.
        On Error Resume Next
        Dim loop_next As Date
        Dim last_r As Integer
        Dim zi As Integer, cnr As Integer
        Dim TimeElapsed As Double

        ' Example: last_rec 7199 gives 7200, which reaches the limit; a continuous recording
        ' restarts at record 1 and counts one more loop, while a single recording is ended and
        ' nothing is written.
        last_r = Hmach(fi).last_rec + 1
        If last_r >= Max_CRec Then 'Old Data has been overwritten
            If Hmach(fi).RecType = rec_continuous Then    'continuous recording
                last_r = 1
                Hmach(fi).loop_no += 1
            Else
                Hmach(fi).RecMode = rec_end
            End If
        End If
        ' No record is added once RecMode is rec_end, whatever set it.
        If Hmach(fi).RecMode <> rec_end Then
            'fill record
            Hmach(fi).last_rec = last_r
            With CRec(fi, last_r)
                .csType = myType
                .csDate = Now
                For zi = 0 To Max_Hitem
                    ' Only defined items are recorded, each at its icrec index both in the record
                    ' and in tCRec.
                    If Hitem(fi, zi).itype > iUndef Then
                        cnr = Hitem(fi, zi).icrec
                        .vStatus(cnr) = tCRec(fi).vStatus(cnr)
                        ' ---------------------------------------------------------------------
                        If tCRec(fi).valid_mean(cnr) And tCRec(fi).cnt_mean(cnr) > 0 Then
                            tCRec(fi).valid_mean(cnr) = False
                            .vMean(cnr) = tCRec(fi).vMean(cnr) / tCRec(fi).cnt_mean(cnr)
                            tCRec(fi).cnt_mean(cnr) = 0
                            tCRec(fi).vMean(cnr) = 0
                        Else
                            ' ---------------------------------------------------------------------
                            If last_r > 1 Then .vMean(cnr) = CRec(fi, last_r - 1).vMean(cnr)
                        End If
                        ' ----------------------------------------------------------------------------------
                        If tCRec(fi).valid_max(cnr) Then
                            tCRec(fi).valid_max(cnr) = False
                            .vMax(cnr) = tCRec(fi).vMax(cnr)
                            tCRec(fi).vMax(cnr) = 0
                        Else
                            ' ----------------------------------------------------------------------------------
                            If last_r > 1 Then .vMax(cnr) = CRec(fi, last_r - 1).vMax(cnr)
                        End If
                        ' ----------------------------------------------------------------------------------
                        If tCRec(fi).valid_dYdt(cnr) Then
                            tCRec(fi).valid_dYdt(cnr) = False
                            .vdYdt(cnr) = tCRec(fi).vdYdt(cnr)
                            tCRec(fi).vdYdt(cnr) = 500
                        Else
                            ' ----------------------------------------------------------------------------------
                            If last_r > 1 Then .vdYdt(cnr) = CRec(fi, last_r - 1).vdYdt(cnr)
                        End If

                    End If
                Next zi
            End With
            ' Recorded time as sampling times record count over 3600; e.g. sampling 20 and
            ' last_rec 180 give 20 * 180 / 3600 = 1.0, compared with RecTime.
            TimeElapsed = Hmach(fi).sampling * Hmach(fi).last_rec / 3600
            ' Only single recordings end on time; the update that follows writes the rec_end mode
            ' together with the new record.
            If TimeElapsed >= Hmach(fi).RecTime And Hmach(fi).RecType = rec_single Then
                Hmach(fi).RecMode = rec_end     'S8_PROGRAM.Exe  treats this
                'Active File has to be updated (incl. RecMode)
                S8_ActFile_Update(fi, _
                            False, _
                            False, _
                            False, _
                            True, _
                            False, _
                            False, _
                            False, _
                            False, _
                            True)
            Else
                ' The graph refresh flag is raised only for the slot in work_Ano; both branches
                ' then write Hmach and the record at last_rec.
                If fi = work_Ano Then do_refresh_Graph = True
                S8_ActFile_Update(fi, _
                            False, _
                            False, _
                            False, _
                            True, _
                            False, _
                            False, _
                            False, _
                            False, _
                            True)
            End If
        End If
    End Sub

    Public Sub S8_ActFile_Update(ByVal fi As Integer, _
                         ByVal cInfo As Boolean, _
                         ByVal cComment As Boolean, _
                         ByVal cItem As Boolean, _
                         ByVal cMach As Boolean, _
                         ByVal cScal As Boolean, _
                         ByVal cNote As Boolean, _
                         ByVal cProg As Boolean, _
                         ByVal cFunAll As Boolean, _
                         ByVal cRec As Boolean)

        ' A busy slot makes the whole update skip: nothing is written and no error is recorded.
        If S8_GBL.file_is_open(fi) Then Exit Sub    'file open ?
        S8_GBL.file_is_open(fi) = True

        ' Always opens the file named in S8_USER.ActFile(fi).
        S8_ActFile_Open(fi, S8_USER.ActFile(fi))
        If cInfo Then Rec8_Hinfo(fi, True)
        If cComment Then Rec8_Hcomment(fi, True)
        If cItem Then Rec8_Hitem(fi, True)
        If cMach Then Rec8_Hmach(fi, True)
        If cScal Then Rec8_Hscal(fi, True)
        If cNote Then Rec8_Hnote(fi, True)
        If cProg Then Rec8_Hprog(fi, True)
        If cFunAll Then Rec8_FunAll(fi, True)
        ' Only the record at last_rec is written, the one S8_Write_Dot has just filled.
        If cRec Then Rec8_CRec(fi, True, Hmach(fi).last_rec)

        S8_ActFile_Close(fi)
        S8_GBL.file_is_open(fi) = False
    End Sub

    Public Sub S8_ActFile_SaveAs(ByVal fi As Integer, ByVal PathFile As String) 'Save As.. -> Renames saved file
        Dim zi As Integer

        If S8_GBL.file_is_open(fi) Then Exit Sub    'file open ?
        S8_GBL.file_is_open(fi) = True

        Dim pFile As String = Get_FileName(PathFile)
        Try
            ' Opens the new path with the same steps as S8_ActFile_Open, written inline; the code
            ' here leaves S8_USER.ActFile(fi) unchanged.
            Ifs(fi) = Nothing   'Filestream-Array
            Ir(fi) = Nothing    'Filestream-Read-Reader
            Iw(fi) = Nothing    'Filestream-Write-Writer

            S8_GBL.FileErr(fi) = 0
            Ifs(fi) = New FileStream(PathFile, FileMode.OpenOrCreate)

            Ir(fi) = New BinaryReader(Ifs(fi))
            Iw(fi) = New BinaryWriter(Ifs(fi))

            ' Sfname takes the result of Get_FileName(PathFile) in memory as well and is written
            ' into header block 2.
            Hinfo(fi).Sfname = pFile
            Rec8_Hinfo(fi, True)
            Rec8_Hcomment(fi, True)
            Rec8_Hitem(fi, True)
            Rec8_Hmach(fi, True)
            Rec8_Hscal(fi, True)
            Rec8_Hnote(fi, True)
            Rec8_Hprog(fi, True)
            Rec8_FunAll(fi, True)
            ' Writes records 1 to 7199, index 0 being rejected by Rec8_CRec, and stops at the
            ' first error.
            For zi = 0 To Max_CRec - 1
                Rec8_CRec(fi, True, zi)
                If S8_GBL.FileErr(fi) Then Exit For
            Next zi
            ' Pads the new file to 3,840,000 bytes if it is shorter.
            S8_Set_Length(fi)
        Catch ex As Exception
            S8_GBL.FileErr(fi) = Err.Number
            MsgBox("S8_ActFile_SaveAs(" & pFile & ")" & vbCrLf & vbCrLf & ex.Message, _
                MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly)
        End Try
        ' The objects are closed after the Try, so the stream is released after an error as well.
        If Not Ir(fi) Is Nothing Then Ir(fi).Close()
        If Not Iw(fi) Is Nothing Then Iw(fi).Close()
        If Not Ifs(fi) Is Nothing Then Ifs(fi).Close()

        ' The confirmation appears only when no error was recorded during the save.
        If S8_GBL.FileErr(fi) = 0 Then MsgBox("File saved as:  " & pFile, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "")
        S8_GBL.file_is_open(fi) = False
    End Sub

    Public Function S8_Filename_Create(ByVal fi As Integer, ByVal newPath As String) As String
        Dim fName As String
        ' 97 is the character code of a; the loop tries a, b, c and so on until no file of that
        ' name exists in newPath.
        Dim uAscii As Integer = 97
        Dim dat As String = Format(Now, "yyMMdd")
        Try
            ' Name pattern: prefix, underscore, two-digit year, month and day, one letter, then
            ' .SIP; newPath is joined without a separator, so it has to end with one.
            Dim lfName = S8_USER.Inst(fi).Prefix & "_" & dat
            Do
                fName = lfName & Chr(uAscii) & ".SIP"
                If Not System.IO.File.Exists(newPath & fName) Then Exit Do
                uAscii += 1
            Loop
            Return newPath & fName
        Catch ex As Exception
            ' An empty string signals that no name could be built.
            Return ""
        End Try
    End Function

    Public Sub S8_Set_Length(ByVal fi As Integer)
        Dim zNr As Integer

        Try
            ' Only grows a file: one that is already 3,840,000 bytes or longer, or a slot with a
            ' recorded error, is left alone.
            If Ifs(fi).Length < SIP_length And S8_GBL.FileErr(fi) = 0 Then
                ' Writing one Boolean byte at offset 3,839,999 extends the file to exactly
                ' SIP_length bytes.
                Ifs(fi).Position = SIP_length - 1
                Iw(fi).Write(True)
            End If
        Catch ex As Exception
            zNr = Err.Number
            S8_GBL.FileErr(fi) = zNr
            MsgBox("Unexpected error " & zNr & vbCr & ErrorToString(zNr), vbExclamation, fi & ":  S8_Set_Length")
        End Try
    End Sub

    Private Sub Write_String(ByVal fi As Integer, ByVal position As Integer, ByVal maxlen As Integer, ByVal myString As String)
        Dim zNr As Integer

        If S8_GBL.FileErr(fi) Then Exit Sub
        Try
            ' Nothing is written as an empty string, so Read_String returns an empty string for
            ' it.
            If myString Is Nothing Then myString = ""
            Ifs(fi).Position = position
            ' BinaryWriter writes a length prefix and then the characters; a string longer than
            ' maxlen is cut to its first maxlen - 1 characters, e.g. 130 characters with maxlen
            ' 126 become 125.
            If myString.Length > maxlen Then
                Iw(fi).Write(myString.Substring(0, maxlen - 1))
            Else
                Iw(fi).Write(myString)
            End If
        Catch ex As Exception
            zNr = Err.Number
            S8_GBL.FileErr(fi) = zNr
            MsgBox("Unexpected error " & zNr & vbCr & ErrorToString(zNr), vbExclamation, fi & ":  S8: Write_String")
        End Try
    End Sub

    Private Function Read_String(ByVal fi As Integer, ByVal position As Integer) As String
        Dim zNr As Integer
        Dim LineString As String = ""
        ' After an earlier error the stream is not touched and an empty string is returned.
        If S8_GBL.FileErr(fi) Then Return LineString
        Try
            Ifs(fi).Position = position
            ' Reads the length prefix written by Write_String and then that many bytes from the
            ' given position.
            LineString = Ir(fi).ReadString
            If LineString Is Nothing Then LineString = ""
        Catch ex As Exception
            zNr = Err.Number
            S8_GBL.FileErr(fi) = zNr
            MsgBox("Unexpected error " & zNr & vbCr & ErrorToString(zNr), vbExclamation, fi & ":  S8: Read_String")
        End Try
        Return LineString
    End Function
    '
    Public Function ProgFile_Read(ByVal fname As String) As Boolean
        Dim ii As Integer, twoByte As Short, nsteps As Integer
        Dim fileSize As Long, i As Integer, pAdr As Integer, zNr As Integer
        ' Stays False unless one of the two layouts is read to the end without an error.
        ProgFile_Read = False
        If Not System.IO.File.Exists(fname) Then Exit Function
        ' ProgFile_Open uses OpenOrCreate, which would create a missing file; the existence check
        ' above keeps that from happening here.
        ProgFile_Open(fname)
        If ProgErr = 0 Then
            ' tmpProg is cleared first, so steps beyond those in a compact file stay invalid with
            ' status -1.
            ProgFile_Clear()
            Try
                fileSize = PrgFs.Length
                ' Files of 16 to 400 bytes use the compact layout: an 8-byte head followed by
                ' 8-byte steps of four 16-bit values; every other size is read with the block
                ' layout below.
                If fileSize >= 16 And fileSize <= 400 Then  '50*8  new File-format 25 steps = 400
                    ' Example: 40 bytes give 40 \ 8 - 2 = 3, and the loop reads steps 0 to 3 from
                    ' bytes 8 to 39; 400 bytes give 48, capped to 19, so steps 0 to 19.
                    nsteps = CInt(fileSize \ 8) - 2       'remove header & last 0 SP
                    If nsteps > Max_Hprog Then nsteps = Max_Hprog

                    ' The four head values are read only to move past the head.
                    twoByte = PrgR.ReadInt16
                    twoByte = PrgR.ReadInt16
                    twoByte = PrgR.ReadInt16
                    twoByte = PrgR.ReadInt16

                    ii = 0

                    For i = 0 To nsteps
                        With tmpProg(i)
                            .valid = True
                            .status = PrgR.ReadInt16
                            ' Stored values are scaled: a raw increment of 100 becomes 60.0 and a
                            ' raw setpoint of 2000 becomes 100.0.
                            .increment = CSng(0.6 * PrgR.ReadInt16)
                            .setpoint = CSng(0.05 * PrgR.ReadInt16)
                            .interval = PrgR.ReadInt16
                            ' The increment is kept only for steps whose status is rec_end, the
                            ' value eProgStatus.dyn also has; all other steps get 0.
                            If .status <> rec_end Then .increment = 0
                        End With
                    Next i
                    ProgFile_Read = True
                    ' Exit Try leaves the block layout unread; ProgFile_Close after the Try still
                    ' runs.
                    Exit Try
                End If

                ' Block layout: step ii at byte ii * 256 with the same 20-byte fields as
                ' Rec8_Hprog but no name; a file shorter than 4884 bytes makes a read fail, so
                ' ProgErr is set, the result stays False and tmpProg is left partly filled.
                For ii = 0 To Max_Hprog
                    pAdr = ii * SIP_sle
                    PrgFs.Position = pAdr
                    With tmpProg(ii)    ' 34*5=170
                        ' Short to Boolean: any nonzero value marks the step valid.
                        .valid = PrgR.ReadInt16
                        .interval = PrgR.ReadInt32
                        .elapsed = PrgR.ReadInt32
                        .setpoint = PrgR.ReadSingle
                        .increment = PrgR.ReadSingle
                        .status = PrgR.ReadInt16
                    End With
                Next ii
                ProgFile_Read = True
            Catch ex As Exception
                zNr = Err.Number
                ProgErr = zNr
                MsgBox("Unexpected error " & zNr & vbCr & ErrorToString(zNr), vbExclamation, "  ProgFile_Read")
            End Try
        End If
        ProgFile_Close()
    End Function

    Public Sub ProgFile_Write(ByVal fname As String)
        Dim ii As Integer, twoByte As Short
        Dim Zaddr As Integer
        Dim sName As String = Path.GetFileNameWithoutExtension(fname)
        Dim zNr As Integer

        ' OpenOrCreate does not truncate: an existing longer file keeps its bytes beyond what is
        ' written here.
        ProgFile_Open(fname)
        If ProgErr = 0 Then
            Try
                ' Only the block layout is written; a new file ends at byte 4884, above 400, so
                ' ProgFile_Read reads it back as blocks.
                For ii = 0 To Max_Hprog
                    Zaddr = ii * SIP_sle
                    PrgFs.Position = Zaddr
                    With tmpProg(ii)
                        ' True is stored as -1, which ProgFile_Read turns back into True.
                        PrgW.Write(CShort(.valid))
                        PrgW.Write(.interval)
                        PrgW.Write(.elapsed)
                        PrgW.Write(.setpoint)
                        PrgW.Write(.increment)
                        PrgW.Write(.status)
                    End With
                Next ii

            Catch ex As Exception
                zNr = Err.Number
                ProgErr = zNr
                MsgBox("Unexpected error " & zNr & vbCr & ErrorToString(zNr), vbExclamation, "  ProgFile_Write")
            End Try
        End If
        ProgFile_Close()
    End Sub

    Public Sub ProgFile_Open(ByVal fname As String)
        PrgFs = Nothing
        PrgR = Nothing
        PrgW = Nothing
        Try
            ' Reset before opening so callers can test ProgErr = 0 right after the call.
            ProgErr = 0
            Dim x As Boolean = System.IO.File.Exists(fname)
            PrgFs = New FileStream(fname, FileMode.OpenOrCreate)
            PrgR = New BinaryReader(PrgFs)
            PrgW = New BinaryWriter(PrgFs)
        Catch ex As Exception
            ProgFile_Close()
            ProgErr = Err.Number
            MsgBox("ProgFile_Open:  " & ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly)
        End Try
    End Sub

    Public Sub ProgFile_Close()
        Try
            ' Each object is closed only if it exists, so this can follow a failed open.
            If Not PrgR Is Nothing Then PrgR.Close()
            If Not PrgW Is Nothing Then PrgW.Close()
            If Not PrgFs Is Nothing Then PrgFs.Close()
        Catch ex As Exception
            ProgErr = Err.Number
            MsgBox("ProgFile_Close:  " & ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly)
        End Try
    End Sub
    Public Sub ProgFile_Clear()
        Dim i As Integer
        ' Puts all 20 steps into the same empty state that S8_Header_New gives Hprog: invalid,
        ' zero values and status -1.
        For i = 0 To Max_Hprog
            With tmpProg(i)
                .valid = False
                .interval = 0
                .elapsed = 0
                .setpoint = 0
                .status = -1
                .increment = 0
            End With
        Next i
    End Sub

End Module
