' Keeps the program's user settings in module-level variables and stores them in a binary file of
' exactly 16000 bytes, with each group of values at a fixed byte offset. USER_Read picks the file
' name from the CAN-ID and then reads an existing file, writes the current values, or seeds
' defaults through USER_Write_NewFile. Reading opens the shared fsr/r pair that USER_Read_80_File
' and Read_String use. Writing builds the whole image in the shared ms/w pair that Write_String
' fills, then copies it to disk. A byte sum in the first four bytes and a stored computer code let
' the reader reject a file.
Option Strict On
Option Explicit On 

Imports System.IO
Imports System.Drawing.ColorTranslator
Imports Microsoft.VisualBasic

Module S8_USER

    ''' <summary>
    ''' One instrument entry. Per instrument the file holds the two strings, the valid flag as
    ''' Int32, and only itype(0) to itype(20) as Int16.
    ''' </summary>
    Structure Inst_Record
        Dim valid As Boolean
        Dim Appar As String
        Dim Prefix As String
        ''' <summary>
        ''' itype stays Nothing until Initialize is called. The read, write and default routines
        ''' index it directly, so each Inst element must be initialized before they run.
        ''' </summary>
        <VBFixedArray(31)> Dim itype() As Short
        Public Sub Initialize()
            ReDim itype(31)
        End Sub
    End Structure

    ''' <summary>
    ''' Only set False here, for the 16000-byte format. When True, USER_Read_File marks the settings
    ''' as modified.
    ''' </summary>
    Dim doUpgrade As Boolean
    ''' <summary>
    ''' The writer uses fms, ms and w, and the reader uses fsr and r. Write_String and Read_String
    ''' take no stream parameter, so they work only while the matching pair is open.
    ''' </summary>
    Dim fms As FileStream
    Dim fsr As FileStream
    Dim ms As MemoryStream
    Dim w As BinaryWriter
    Dim r As BinaryReader

    Public MainTop As Integer, MainLeft As Integer, usrLogin As Integer, HelpLang As Integer
    Public WorkTop As Integer, WorkLeft As Integer
    Public maximized As Boolean, shutdown As Boolean, auto_login As Boolean, Windows_Dialog As Boolean
    Public design As Integer, video_help As Boolean, regStatus As Integer, LastFileUser As Integer, advSettings As Boolean

    Public RepMskCol As Integer, RepVarCol As Integer, RepErrCol As Integer
    Public MarginsTop As Integer, MarginsLeft As Integer, MarginsRight As Integer, MarginsBottom As Integer
    Public TextCode As Integer, DataCode As Integer, AddHeader As Boolean

    ''' <summary>
    ''' Five entries, index 0 to 4, matching the five 1000-byte instrument slots at offsets 1000 to
    ''' 5000.
    ''' </summary>
    Public Inst(4), tmpInst(4) As Inst_Record
    Public ActFile(4) As String

    Public InterfaceNo As Integer, Device_ID As Integer, COM_No As Integer
    Public Peak_valid As Boolean, COM_valid As Boolean

    Public TORRIREL_serial As Integer, TORRIREL_unit As Integer, TORRIREL_date As DateTime

    Public datPlant As String, datSite As String, datName As String, datEmail As String
    Public ActPath As String, UsrPath As String, PrgPath As String, RepFile As String, ParFile As String
    Public FlashPath As String, SipName As String

    Public datChecksum As Integer, datType As Integer, datVersion As Integer
    Public datRelease As Integer, datCode As Integer, datCoCode As Integer
    Public datStatus As Integer, datSetup As DateTime

    Public User_Filename As String
    Public User_modified As Boolean
    Public commState As Integer

    ''' <summary>
    ''' Byte sum computed while reading; USER_Read_File compares it with the stored datChecksum.
    ''' </summary>
    Private readChecksum As Integer
    Public Const cDemo_days As Integer = 14
    ''' <summary>
    ''' Used only as the MemoryStream capacity; the layout and length checks use the literal 16000.
    ''' </summary>
    Public Const User_length_80 As Integer = 16000
    Public Const code_start As Integer = 5432
    Public Const code_diff As Integer = 6

    Public Sub USER_Write_File()
        Dim f_name As String
        Dim ll As Long
        Dim i, ii As Integer, k As Integer
        ' User_Filename must already be set, normally by USER_Read.
        f_name = myPath + User_Filename
        fms = Nothing
        ms = Nothing
        w = Nothing
        ' In viewer mode nothing is written, and the settings count as saved.
        If viewer Then
            User_modified = False
            Return
        End If
        Try
            ' A read-only attribute would make opening for write fail, so it is cleared first.
            If File.Exists(f_name) AndAlso (File.GetAttributes(f_name) And FileAttributes.ReadOnly) = FileAttributes.ReadOnly Then File.SetAttributes(f_name, FileAttributes.Normal)
            fms = New FileStream(f_name, FileMode.OpenOrCreate)
            ms = New MemoryStream(User_length_80)
            w = New BinaryWriter(ms)

            ' The file is resized to the full image length before the buffer is copied over it.
            If fms.Length <> 16000 Then fms.SetLength(16000)

            datType = 196608
            datVersion = 128
            datRelease = 9473

            ' Recomputed on every write; USER_Read_File later rejects the file when
            ' Decode_Computername does not accept this value.
            datCoCode = Code_Computername()

            ' Version: 1 00 00 00  '
            ms.Position = 0
            ' Header: seven Int32 values and one OADate double, bytes 0 to 35. The checksum
            ' written here is a placeholder that is overwritten after the sum is taken.
            w.Write(datChecksum)
            w.Write(datType)
            w.Write(datVersion)
            w.Write(datRelease)
            w.Write(datCode)
            w.Write(datCoCode)
            w.Write(datStatus)
            w.Write(datSetup.ToOADate)

            ' Start values
            ms.Position = 100
            w.Write(MainTop)
            w.Write(MainLeft)
            w.Write(usrLogin)
            w.Write(HelpLang)
            w.Write(WorkTop)
            w.Write(WorkLeft)
            ' CInt(True) is -1 and CInt(False) is 0, each stored as Int32. The reader treats any
            ' nonzero value as True.
            w.Write(CInt(maximized))
            w.Write(CInt(shutdown))
            w.Write(CInt(auto_login))
            w.Write(CInt(Windows_Dialog))
            w.Write(design)
            w.Write(CInt(video_help))
            w.Write(regStatus)
            w.Write(LastFileUser)
            w.Write(CInt(advSettings))

            ' Report values
            ms.Position = 200
            w.Write(RepMskCol)
            w.Write(RepVarCol)
            w.Write(RepErrCol)
            w.Write(MarginsTop)
            w.Write(MarginsLeft)
            w.Write(MarginsRight)
            w.Write(MarginsBottom)
            w.Write(TextCode)
            w.Write(DataCode)
            w.Write(CInt(AddHeader))

            ' Interface values
            ms.Position = 300
            w.Write(InterfaceNo)
            w.Write(Device_ID)
            w.Write(COM_No)
            w.Write(CInt(Peak_valid))
            w.Write(CInt(COM_valid))

            ' TORRIREL_serial & unit & date
            ms.Position = 400
            w.Write(TORRIREL_serial)
            w.Write(TORRIREL_unit)
            w.Write(TORRIREL_date.ToOADate)

            ' 5 instruments 
            For i = 0 To 4
                ' Example: i = 2 puts Appar at 3000, Prefix at 3300, valid at 3600 and 21 Int16
                ' values at 3604 to 3645.
                ii = 1000 * (i + 1)
                Write_String(ii, 126, Inst(i).Appar)
                Write_String(ii + 300, 126, Inst(i).Prefix)
                ms.Position = ii + 600
                w.Write(CInt(Inst(i).valid))
                For k = 0 To 20
                    w.Write(Inst(i).itype(k))
                Next
            Next

            ' last actual files
            Write_String(6000, 248, ActFile(0))
            Write_String(6500, 248, ActFile(1))
            Write_String(7000, 248, ActFile(2))
            Write_String(7500, 248, ActFile(3))
            Write_String(8000, 248, ActFile(4))

            ' Actual values
            Write_String(9000, 248, datPlant)
            Write_String(9500, 248, datSite)
            Write_String(10000, 248, datName)
            Write_String(10500, 248, datEmail)

            ' Path & File
            Write_String(11000, 248, ActPath)
            Write_String(11500, 248, UsrPath)
            Write_String(12000, 248, PrgPath)
            Write_String(12500, 248, RepFile)
            Write_String(13000, 248, ParFile)
            Write_String(13500, 248, FlashPath)
            Write_String(14000, 248, SipName)

            ' create new checksum
            ms.Position = 15999
            ' Writing one byte at 15999 makes the buffer's Length 16000. All unwritten gaps stay
            ' zero, so the image always fills the whole file.
            w.Write(True)

            ' The sum covers offset 4 onward, so the checksum field does not count itself.
            datChecksum = 0
            ms.Position = 4
            ' The loop runs from 4 to 16000 inclusive, one step past the last byte, where ReadByte
            ' returns -1. The loop in USER_Read_80_File has the same bounds, so the two sums
            ' match; changing only one bound breaks every stored file.
            For ll = 4 To ms.Length
                datChecksum = datChecksum + ms.ReadByte
            Next
            ms.Position = 0
            w.Write(datChecksum)

            ' fms is still at position 0, so the whole 16000-byte buffer replaces the file
            ' contents.
            ms.WriteTo(fms)
            User_modified = False
        Catch ex As Exception
            ' If the write fails, the flag stays set so the settings are still seen as unsaved.
            User_modified = True
            All_MsgBox("User_Write_File" + vbCrLf + vbCrLf + ex.ToString, vbExclamation, "")
        Finally
            If w IsNot Nothing Then w.Close()
            If ms IsNot Nothing Then ms.Close()
            If fms IsNot Nothing Then fms.Close()
        End Try
    End Sub

    Private Function USER_Read_80_File() As Boolean
        Dim i As Long
        Dim ins, ind As Integer
        Dim ii As Integer

        Try
            ' Needs fsr and r already opened by USER_Read_File. An exception is reported and the
            ' function returns False.
            USER_Read_80_File = False

            fsr.Position = 0
            'Application
            datChecksum = r.ReadInt32
            datType = r.ReadInt32
            ' A wrong type marker stops reading early. The checksum and type are already
            ' overwritten, and all other values keep their previous contents.
            If datType <> 196608 Then
                All_MsgBox("'User.dat' is not for TORRIREL !" & vbCrLf & vbCrLf & "TORRIREL creates a new file ...", vbExclamation, "")
                Return False
            End If
            datVersion = r.ReadInt32
            datRelease = r.ReadInt32
            datCode = r.ReadInt32
            datCoCode = r.ReadInt32
            datStatus = r.ReadInt32
            ' The setup date is stored as an OLE Automation double and converted back here.
            datSetup = DateTime.FromOADate(r.ReadDouble)

            ' Start values
            fsr.Position = 100
            MainTop = r.ReadInt32
            MainLeft = r.ReadInt32
            usrLogin = r.ReadInt32
            HelpLang = r.ReadInt32
            WorkTop = r.ReadInt32
            WorkLeft = r.ReadInt32
            maximized = r.ReadInt32 <> 0
            shutdown = r.ReadInt32 <> 0
            auto_login = r.ReadInt32 <> 0
            Windows_Dialog = r.ReadInt32 <> 0
            design = r.ReadInt32
            video_help = r.ReadInt32 <> 0
            regStatus = r.ReadInt32
            LastFileUser = r.ReadInt32
            advSettings = r.ReadInt32 <> 0

            ' Report values
            fsr.Position = 200
            RepMskCol = r.ReadInt32
            RepVarCol = r.ReadInt32
            RepErrCol = r.ReadInt32
            MarginsTop = r.ReadInt32
            MarginsLeft = r.ReadInt32
            MarginsRight = r.ReadInt32
            MarginsBottom = r.ReadInt32
            TextCode = r.ReadInt32
            DataCode = r.ReadInt32
            AddHeader = r.ReadInt32 <> 0

            ' Interface values
            fsr.Position = 300
            InterfaceNo = r.ReadInt32
            Device_ID = r.ReadInt32
            COM_No = r.ReadInt32
            Peak_valid = r.ReadInt32 <> 0
            COM_valid = r.ReadInt32 <> 0

            ' TORRIREL_serial & unit & date
            fsr.Position = 400
            TORRIREL_serial = r.ReadInt32
            TORRIREL_unit = r.ReadInt32
            TORRIREL_date = DateTime.FromOADate(r.ReadDouble)

            ' 5 instruments 
            For ins = 0 To 4
                ii = 1000 * (ins + 1)
                Inst(ins).Appar = Read_String(ii)
                Inst(ins).Prefix = Read_String(ii + 300)
                ' Reading follows the same offsets as USER_Write_File: strings at ii and ii + 300,
                ' the flag at ii + 600, then 21 Int16 values.
                fsr.Position = ii + 600
                Inst(ins).valid = r.ReadInt32 <> 0
                For ind = 0 To 20
                    Inst(ins).itype(ind) = r.ReadInt16
                Next
            Next

            ' last actual files
            ActFile(0) = Read_String(6000)
            ActFile(1) = Read_String(6500)
            ActFile(2) = Read_String(7000)
            ActFile(3) = Read_String(7500)
            ActFile(4) = Read_String(8000)

            ' Actual values
            datPlant = Read_String(9000)
            datSite = Read_String(9500)
            datName = Read_String(10000)
            datEmail = Read_String(10500)

            ' Path & File
            ActPath = Read_String(11000)
            UsrPath = Read_String(11500)
            PrgPath = Read_String(12000)
            RepFile = Read_String(12500)
            ParFile = Read_String(13000)
            FlashPath = Read_String(13500)
            SipName = Read_String(14000)

            ' create new checksum
            readChecksum = 0
            fsr.Position = 4
            For i = 4 To 16000
                readChecksum = readChecksum + fsr.ReadByte
            Next

            USER_Read_80_File = True
        Catch ex As Exception
            All_MsgBox("USER_Read_80_File" + vbCrLf + vbCrLf + ex.ToString, vbExclamation, "")
        End Try
    End Function

    ''' <summary>
    ''' Returns True only when a CAN-ID file was just written, or when an existing file passed
    ''' USER_Read_File. Both rights flags are cleared first and are set again only on a successful
    ''' read.
    ''' </summary>
    Public Function USER_Read(ByVal myCAN_ID As Integer) As Boolean
        Try
            USER_Read = False

            MELLALIO_rights = False
            RTC_rights = False

            ' User file depends on the CAN-ID (1 - 255)
            If myCAN_ID > 0 And myCAN_ID <= 255 Then
                User_Filename = "User_" & myCAN_ID & ".dat"
                If Not File.Exists(myPath + User_Filename) Then
                    ' A missing per-ID file is created from the values already in memory, not from
                    ' defaults.
                    USER_Write_File()
                    USER_Read = True
                Else
                    If USER_Read_File() Then USER_Read = True
                End If
            Else
                User_Filename = "User.dat"
                If Not File.Exists(myPath + User_Filename) Then
                    ' USER_Read stays False here even though a default file is written.
                    USER_Write_NewFile()
                Else
                    If USER_Read_File() Then USER_Read = True
                End If
            End If

            ' This also clears a modified flag that USER_Read_File may have set.
            User_modified = False
        Catch ex As Exception
            All_MsgBox("USER_Read" + vbCrLf + vbCrLf + ex.ToString, vbExclamation, "")
        End Try
    End Function

    Private Function USER_Read_File() As Boolean
        Dim f_name As String
        Dim i As Integer
        Dim myPlant As String = "", myCountry As String = ""
        Dim ok As Boolean = False
        f_name = myPath + User_Filename

        Dim plant As String

        Try
            fsr = Nothing
            r = Nothing
            fsr = New FileStream(f_name, FileMode.Open, FileAccess.Read)
            r = New BinaryReader(fsr)

            ' Only a 16000-byte file is accepted. Any other length returns False without a
            ' message.
            Select Case fsr.Length

                Case 16000      ' Version: 1 00 00 00
                    ok = USER_Read_80_File()
                    doUpgrade = False

                Case Else
                    Return False

            End Select

            ' The computer check runs before the checksum check. On either rejection the values
            ' already read stay in memory; only datSetup and datStatus are reset.
            If ok And Not Decode_Computername(datCoCode) Then
                USER_Read_File = False
                All_MsgBox("'User.dat' " + " belongs to another computer ! " + vbCrLf + vbCrLf +
                           "TORRIREL creates a new file ...", vbExclamation, "")
                datSetup = Now()
                datStatus = 0
            ElseIf ok And datChecksum = readChecksum Then
                USER_Read_File = True
                plant = datPlant.Trim.ToUpper
                MELLALIO_rights = Get_CAG_rights(plant)
                RTC_rights = Get_RTC_rights(plant)
            Else
                USER_Read_File = False
                All_MsgBox("'User.dat' " + " corrupted or manipulated !" + vbCrLf + vbCrLf + "TORRIREL creates a new file ...", vbExclamation, "")
                datSetup = Now()
                datStatus = 0
            End If

            ' A setup date earlier than the cutoff is replaced with the current time, and the
            ' status is reset.
            If datSetup < #1/1/2007# Then
                datSetup = Now()
                datStatus = 0
            End If

            ' Each path that no longer exists falls back to the SIPDAT folder under myPath.
            If Not Directory.Exists(ActPath) Then ActPath = myPath + "SIPDAT\"
            If Not Directory.Exists(UsrPath) Then UsrPath = myPath + "SIPDAT\"
            If Not Directory.Exists(PrgPath) Then PrgPath = myPath + "SIPDAT\"
            ' ParFile is tested as a directory and falls back to myPath itself.
            If Not Directory.Exists(ParFile) Then ParFile = myPath

            For i = 0 To 4
                ' Recent files are kept only if the name contains ".SIP" and the file still
                ' exists. A dropped file that had a .SIP name marks the settings as modified.
                If ActFile(i) IsNot Nothing AndAlso ActFile(i).ToUpper.Contains(".SIP") Then
                    If Not File.Exists(ActFile(i)) Then
                        ActFile(i) = ""
                        User_modified = True
                    End If
                Else
                    ActFile(i) = ""
                End If
            Next
            If FlashPath = "" Or FlashPath Is Nothing Then FlashPath = myPath

            ' A missing report file falls back by language: HelpLang 1 gives the German file, any
            ' other value the English one.
            If Not File.Exists(RepFile) Then
                Select Case HelpLang
                    Case 1
                        RepFile = myPath + "S8_Deutsch.rtf"
                    Case Else
                        RepFile = myPath + "S8_English.rtf"
                End Select
            End If

            If doUpgrade Then User_modified = True
        Catch ex As Exception
            USER_Read_File = False
            All_MsgBox("USER_Read_File" + vbCrLf + vbCrLf + ex.ToString, vbExclamation, "")
        Finally
            If r IsNot Nothing Then r.Close()
            If fsr IsNot Nothing Then fsr.Close()
        End Try
    End Function

    ''' <summary>
    ''' Seeds defaults and writes them at once. Fields not assigned here, such as MainTop, usrLogin,
    ''' design, TextCode or the TORRIREL values, keep their current contents. The function returns
    ''' False because no result is assigned.
    ''' </summary>
    Private Function USER_Write_NewFile() As Boolean
        Dim i As Integer, k As Integer

        datPlant = ""
        datSite = ""
        datEmail = ""
        datName = ""
        SipName = ""
        HelpLang = 0  'no language selected
        InterfaceNo = 2
        Device_ID = -1
        Peak_valid = False
        COM_No = -1
        COM_valid = False
        datSetup = Now()
        datStatus = 0
        shutdown = False
        auto_login = True
        WorkTop = 0 : WorkLeft = 0
        Windows_Dialog = False
        video_help = False
        LastFileUser = 0
        advSettings = False

        ActFile(0) = "" : ActFile(1) = "" : ActFile(2) = "" : ActFile(3) = "" : ActFile(4) = ""

        ' Every instrument is blanked first, so only the seeded indexes below carry nonzero itype
        ' values.
        For i = 0 To 4
            Inst(i).Appar = ""
            Inst(i).Prefix = ""
            Inst(i).valid = False
            For k = 0 To 20
                Inst(i).itype(k) = 0
            Next
        Next

        ' Inst(0) is left empty; instruments 1 to 4 get a name, a prefix and a few nonzero itype
        ' slots.
        Inst(1).Appar = "Mini - Autoklav" : Inst(1).Prefix = "MA01" : Inst(1).itype(0) = 1 : Inst(1).itype(4) = 3 : Inst(1).itype(5) = 2 : Inst(1).itype(6) = 3 : Inst(1).itype(16) = 4 : Inst(1).itype(17) = 4
        Inst(2).Appar = "Lütolf - Oven" : Inst(2).Prefix = "LÜT01" : Inst(2).itype(1) = 1 : Inst(2).itype(7) = 2 : Inst(2).itype(8) = 3 : Inst(2).itype(9) = 3 : Inst(2).itype(10) = 3
        Inst(3).Appar = "Grewer - Oven" : Inst(3).Prefix = "GRE01" : Inst(3).itype(2) = 1 : Inst(3).itype(11) = 2 : Inst(3).itype(12) = 3 : Inst(3).itype(13) = 3 : Inst(3).itype(14) = 3
        Inst(4).Appar = "BAM - Oven" : Inst(4).Prefix = "BAM01" : Inst(4).itype(3) = 1 : Inst(4).itype(15) = 2

        ActPath = myPath + "SIPDAT\"
        UsrPath = myPath + "SIPDAT\"
        PrgPath = myPath + "SIPDAT\"
        FlashPath = myPath
        ParFile = myPath
        RepFile = myPath + "S8_English.rtf"

        ' Colours are stored as OLE colour integers so they fit the Int32 report slots.
        RepMskCol = ColorTranslator.ToOle(dblue)
        RepVarCol = ColorTranslator.ToOle(black)
        RepErrCol = ColorTranslator.ToOle(red)
        ' Default page margins.
        MarginsTop = 60 : MarginsLeft = 79 : MarginsRight = 60 : MarginsBottom = 60
        USER_Write_File()
    End Function

    ''' <summary>
    ''' BinaryWriter stores a length prefix followed by UTF-8 bytes. Prefix and text must fit before
    ''' the next slot offset: 300 bytes for 126-character slots and 500 for 248-character ones.
    ''' Example: a 300-character string with maxlen 248 is cut to 247 characters. Nothing becomes an
    ''' empty string.
    ''' </summary>
    Private Sub Write_String(ByVal position As Integer, ByVal maxlen As Integer, ByVal myString As String)
        Try
            If myString Is Nothing Then myString = ""
            ms.Position = position
            If myString.Length > maxlen Then
                w.Write(myString.Substring(0, maxlen - 1))
            Else
                w.Write(myString)
            End If
        Catch ex As Exception
            ' Errors are reported and swallowed, so writing continues with the next value.
            All_MsgBox("Unexpected error " & CStr(Err.Number) & vbCr & ErrorToString(Err.Number), vbExclamation, "User.dat:  Write_String")

        End Try
    End Sub

    ''' <summary>
    ''' Reads the length-prefixed string that Write_String stored at the same offset. On an error,
    ''' or if the result is Nothing, it returns an empty string.
    ''' </summary>
    Private Function Read_String(ByVal position As Integer) As String
        Read_String = ""
        Try
            fsr.Position = position
            Read_String = r.ReadString
            If Read_String Is Nothing Then Read_String = ""
        Catch ex As Exception
            All_MsgBox("Unexpected error " & CStr(Err.Number) & vbCr & ErrorToString(Err.Number), vbExclamation, "User.dat:  Read_String")

        End Try
    End Function

End Module
