Imports System.IO

Module S8_PARAM

    '////////////////////////////////////////////////////////////////////////////////
    '// UNIT        : S8_PARAM
    '//
    '// CHANGE LOG
    '// DATE      DESCRIPTION
    '// 22/08/03  File-Version modified to 1 for TORRIREL4
    '// 24/07/08  Translated from S4_PARAM
    '//           Modified for record size 256000 Bytes
    '//           Call by Value in ByRef modified
    '// 25/07/08  Read function shortened and simplified
    '// 25/07/08  Modified Read and Write functions
    '//           For TCP/IP-access to onboard Parameter-File
    '////////////////////////////////////////////////////////////////////////////////

#Region "Module-global Variables"
    ''' <summary>
    ''' Module code written into and checked in the .par header (App_module).
    ''' </summary>
    Public Enum ModType As UShort
        Mbase = 2
    End Enum

#Region "Bytestreams"
    ' Stream for Input to SIP Parameter file
    Private Ifs As FileStream
    ' BinaryWriter for Output to SIP Parameter file    
    Private Iw As BinaryWriter
    ' BinaryReader for input to SIP Parameter file
    Private Ir As BinaryReader
#End Region

#End Region

#Region "Param_File_Open"
    ''' <summary>
    ''' Only one file is open at a time, because the module-level reader, writer and stream are
    ''' closed before new ones are made. Reading needs an existing file of the exact size, and
    ''' writing creates the file if it is missing.
    ''' </summary>
    Public Function Param_File_Open(ByVal myPathFile As String, ByVal Write As Boolean) As Boolean
        On Error Resume Next

        Param_File_Open = False

        ' Close Data-Files
        If Ir IsNot Nothing Then Ir.Close()
        If Iw IsNot Nothing Then Iw.Close()
        If Ifs IsNot Nothing Then Ifs.Close()

        If Write = False Then

            If Not File.Exists(myPathFile) Then Exit Function

            Dim Sipfile As New FileInfo(myPathFile)
            ' Only files of exactly 256000 bytes are accepted: a 128-byte header slot plus 1999
            ' records of 128 bytes (128 + 1999 * 128 = 256000). A wrong or missing file returns
            ' False without a message.
            If Sipfile.Length <> 256000 Then Exit Function

            ' open stream for input to SIP Parameter file
            Ifs = New FileStream(myPathFile, FileMode.Open, FileAccess.Read)
        Else
            ' open stream for output to SIP Parameter file
            Ifs = New FileStream(myPathFile, FileMode.OpenOrCreate)
        End If
        If Err.Number <> 0 Then Exit Function

        ' BinaryReader for input to SIP file
        Ir = New BinaryReader(Ifs)
        ' BinaryWriter for Output to SIP file; a stream opened for reading takes none
        If Write Then Iw = New BinaryWriter(Ifs)

        ' Write_String and Read_String do nothing while FailNo is nonzero, and it is shared with the
        ' CAN and S6 code, so a newly opened file starts clear.
        FailNo = 0
        Param_File_Open = True
    End Function
#End Region

#Region "Param_File_Close"
    Public Sub Param_File_Close()
        Try
            If Ir IsNot Nothing Then Ir.Close()
            If Iw IsNot Nothing Then Iw.Close()
            If Ifs IsNot Nothing Then Ifs.Close()
        Catch e As Exception
            All_MsgBox("The process failed:  Param_File_Close" & vbCrLf + vbCrLf & e.ToString(), MsgBoxStyle.Exclamation, "")
        End Try
    End Sub
#End Region

#Region "Param_File_Read"
    ''' <summary>
    ''' pRecord is filled at indexes 1 to 1999, so it needs an upper bound of at least 1999; index 0
    ''' is not touched. The file is closed in every case.
    ''' </summary>
    Public Function Param_File_Read(ByVal PathFile As String, _
                                    ByVal myModule As UShort, _
                                    ByRef pHeader As Param_Header, _
                                    ByRef pRecord() As Param_Record) As Boolean

        Param_File_Read = False

        Dim myPos As Integer                ' active reading position

        Dim Veto As Boolean = False         ' Enabling parameter-file use for modul
        Dim myMsg As String = ""            ' Veto reason

        ' Open parameter file
        If Not Param_File_Open(PathFile, False) Then Exit Function

        Try
            '############################################################################
            '#                                                                          #
            '#  READ parameter from PC-File into TPL                                    #
            '#                                                                          #
            '############################################################################

            myPos = 0                           ' start position

            ' The header fills slot 0. Four 2-byte fields and an 8-byte OLE date take bytes 0 to
            ' 15, Company is read at offset 20 and Signature at offset 72.
            Ifs.Position = CLng(myPos)

            ' defined   I2
            pHeader.defined = CBool(Ir.ReadInt16())
            ' TypeSel   UI2
            pHeader.TypeSel = Ir.ReadUInt16()
            ' App_module    UI2
            pHeader.App_module = Ir.ReadUInt16()
            ' App_release   UI2
            pHeader.App_release = Ir.ReadUInt16()
            ' Backup_date   DT8
            pHeader.Backup_date = Date.FromOADate(Ir.ReadDouble())
            ' Company       C20
            pHeader.company = Read_String(myPos + 20)
            ' Signature     C20
            pHeader.signature = Read_String(myPos + 20 + 52)

            ' defined wrong or no SIP_Parameters written
            If Not pHeader.defined Then
                Veto = True
                myMsg = "undefined"
            End If

            ' parameter-file for wrong SIP-type (TORRIREL5++)
            If pHeader.TypeSel <> 3 Then
                Veto = True
                myMsg = "not for Torrirel3"
            End If

            ' parameter-file for wrong module
            If pHeader.App_module <> myModule Then
                ' Each failed check overwrites myMsg, so when several fail the message names the
                ' module check over the type check, and the type check over undefined.
                Veto = True
                myMsg = "not for my module"
            End If

            ' reading parameters from file if no veto
            If Not Veto Then

                ' record position is incremented by 128 from record to record
                myPos = 128

                ' Read Parameter Record
                For idx As Integer = 1 To 1999
                    Ifs.Position = CLng(myPos)

                    ' Each record starts at 128 * idx with 14 bytes of fixed fields. ParMnemo is a
                    ' length-prefixed string at record offset 22 and ParDescr at offset 58, so the
                    ' mnemonic spans 36 bytes and the description the remaining 70 bytes of the
                    ' slot.
                    With pRecord(idx)
                        ' DEFINED I2
                        .defined = CBool(Ir.ReadInt16())
                        ' valid I2
                        .valid = CBool(Ir.ReadInt16())
                        ' Fun UI2
                        .FUN = Ir.ReadUInt16()
                        ' I32 I32
                        .vInt32 = Ir.ReadInt32()
                        ' R32 R32
                        .vSingle = Ir.ReadSingle()
                        ' ParMnemo C16
                        .ParMnemo = Read_String(myPos + 22)
                        ' ParDescr C32
                        .ParDescr = Read_String(myPos + 22 + 36)
                    End With
                    myPos += 128
                Next
            Else
                MsgBox("Parameter-File is " & myMsg, MsgBoxStyle.Exclamation)
            End If
            ' True only when the records were read; after a veto pRecord is left as it was.
            Param_File_Read = Not Veto

        Catch e As Exception
            Param_File_Read = False
            All_MsgBox("Param_File_Read" & vbCrLf + vbCrLf & e.ToString(), MsgBoxStyle.Exclamation, "")
        Finally
            Param_File_Close()
        End Try
    End Function
#End Region

#Region "Param_File_Write"
    ''' <summary>
    ''' Writes pRecord(1) to pRecord(1999), so the array needs an upper bound of at least 1999.
    ''' </summary>
    Public Function Param_File_Write(ByVal PathFile As String, _
                                     ByVal myModule As UShort, _
                                     ByRef pHeader As Param_Header, _
                                     ByRef pRecord() As Param_Record) As Boolean
        ' Stays 0 until the record loop, so the header strings go to absolute offsets 20 and 72,
        ' the same as on read.
        Dim myPos As Integer

        Param_File_Write = False

        ' Open parameter file
        If Not Param_File_Open(PathFile, True) Then Exit Function

        Try

            ' The header written here passes the read checks: defined is -1 (read back as True),
            ' type is 3 and the module is the one passed in. A file is therefore only loaded again
            ' by the same module.
            Ifs.Position = 0

            '############################################################################
            '#                                                                          #
            '#  WRITE parameter  File  records                                          #
            '#                                                                          #
            '############################################################################

            ' Version I2
            Iw.Write(CShort(-1))
            ' Type I2
            Iw.Write(CUShort(3))
            ' Modul I2
            Iw.Write(CUShort(myModule))
            ' Release I2
            Iw.Write(CUShort(9473))

            ' Date   DT8
            Iw.Write(Now.ToOADate)

            ' Company C24
            Write_String(myPos + 20, 24, pHeader.company)
            ' Name    C24
            Write_String(myPos + 20 + 52, 24, pHeader.signature)

            ' record position is incremented by 128 from record to record 
            myPos = 128

            '############################################################################
            ' parameter loop
            '############################################################################
            For idx As Integer = 1 To 1999

                ' Every record is written from the start of its own slot, so the length of one
                ' record's strings never shifts the next record.
                Ifs.Position = CLng(myPos)

                With pRecord(idx)
                    ' DEFINED I2
                    Iw.Write(CShort(.defined))
                    ' valid I2
                    Iw.Write(CShort(.valid))
                    ' Fun UI2
                    Iw.Write(.FUN)
                    ' I32 I32
                    Iw.Write(.vInt32)
                    ' R32 R32
                    Iw.Write(.vSingle)
                    ' ParMnemo C16
                    Write_String(myPos + 22, 16, .ParMnemo)
                    ' ParDescr C32
                    Write_String(myPos + 22 + 36, 32, .ParDescr)
                End With
                myPos += 128
            Next

            '############################################################################
            ' write last word to disk to let the Bounds-checker by easy fooled
            '############################################################################
            Ifs.Position = 255999
            ' BinaryWriter.Write(Boolean) writes one byte at offset 255999, so the file ends at
            ' exactly 256000 bytes. That is the only length the read check in Param_File_Open
            ' accepts, even when the strings of record 1999 stop short of the end.
            Iw.Write(True)

            Param_File_Write = (FailNo = 0)

        Catch e As Exception
            Param_File_Write = False
            All_MsgBox("Param_File_Write" & vbCrLf + vbCrLf & e.ToString(), MsgBoxStyle.Exclamation, "")
        Finally
            Param_File_Close()
        End Try

    End Function
#End Region

#Region "Save parameter files "
    ''' <summary>
    ''' Only ModType.Mbase gets a file name and a write, and other modules write nothing. Example:
    ''' serial "123" and unit "A" give "SIP_123_A.par".
    ''' </summary>
    Public Sub Backup_Parameters(ByVal myModule As UShort, ByVal serial As String, ByVal unit As String)
        Dim FileSuccess As Boolean
        Dim FilePath As String = ""
        Dim mySip_PCPath As String = ""
        Dim myFile As String = ""

        FileSuccess = False
        On Error Resume Next

        '------ Set Filename and Filepath

        Select Case myModule

            Case (ModType.Mbase)
                myFile = "SIP_" & serial & "_" & unit & ".par"

        End Select

        sSave.DefaultExt = "par"
        sSave.Title = "Write a parameter-file"
        sSave.Filter = "*.par"

        mySip_PCPath = Get_Path(ParFile)

        If Not My.Computer.FileSystem.DirectoryExists(mySip_PCPath) Then
            ' Falls back to myPath when the folder of the last parameter file does not exist.
            mySip_PCPath = myPath
        End If

        FilePath = mySip_PCPath & myFile

        sSave.FileName = FilePath
        sSave.DefaultPath = mySip_PCPath
        Menu_Branch(260)
        If sSave.ok Then
            ' ParFile keeps the chosen path even if the write then fails, and Get_Path(ParFile)
            ' takes its folder the next time.
            ParFile = sSave.FileName
            FileSuccess = True
        End If

        '------ Write parameter file

        If FileSuccess Then
            FileSuccess = False
            myFile = Get_FileName(ParFile)
            Select Case myModule
                Case (ModType.Mbase)
                    FileSuccess = Param_File_Write(ParFile, ModType.Mbase, SIP_Header, SIP_Param)
            End Select
            If FileSuccess Then All_MsgBox("Parameters written to  " & myFile, MsgBoxStyle.Information, "")
        End If

    End Sub
#End Region

#Region "Write_String"
    ''' <summary>
    ''' Writes a length-prefixed string at an absolute offset and is skipped while FailNo is
    ''' nonzero. An error sets FailNo, which also makes every later Read_String return an empty
    ''' string.
    ''' </summary>
    Private Sub Write_String(ByVal position As Integer, ByVal maxlen As Integer, ByVal myString As String)
        'Unicode String SIZE * 2 + 2
        If FailNo <> 0 Then Exit Sub

        Try
            If myString Is Nothing Then myString = ""

            Ifs.Position = CLng(position)
            If myString.Length > maxlen Then
                Iw.Write(myString.Substring(0, maxlen - 1))
            Else
                Iw.Write(myString)
            End If
        Catch e As Exception
            FailNo = Err.Number
            All_MsgBox("Unexpected error " & vbCrLf & vbCrLf & e.Message, MsgBoxStyle.Exclamation, "TORRIREL-file:  Write_String")
        End Try

    End Sub
#End Region

#Region "Read_String"
    ''' <summary>
    ''' Reads a length-prefixed string as written by BinaryWriter at an absolute offset. Returns an
    ''' empty string while FailNo is nonzero or on any read error, including reading past the end.
    ''' </summary>
    Private Function Read_String(ByVal position As Integer) As String

        Read_String = ""
        If FailNo <> 0 Then Exit Function

        Try
            Ifs.Position = CLng(position)

            Read_String = Ir.ReadString()
            If Read_String Is Nothing Then Read_String = ""
        Catch e As Exception
            Read_String = ""
        End Try

    End Function
#End Region

    '////////////////////////////////////////////////////////////////////////////////
    '// DESCRIPTION : Hole einen Kommando-Parameter aus SIP_Param-Struktur
    '//
    '// CHANGE LOG
    '// DATE       DESCRIPTION
    '// 09.08.2007 Neue Version für Torrirel7
    '////////////////////////////////////////////////////////////////////////////////

#Region "SIP_Param"

#Region "GetParam"
    ''' <summary>
    ''' Linear search over slots 1 to 1999, where the first record with a matching FUN wins. Returns
    ''' 0 when none matches, the same as a stored 0.
    ''' </summary>
    Function GetParam(ByVal FUN As Integer) As Single
        Dim FindP As Integer

        GetParam = 0
        For FindP = 1 To 1999
            If C_GEN.SIP_Param(FindP).FUN = FUN Then
                GetParam = C_GEN.SIP_Param(FindP).vSingle
                Exit For
            End If
        Next

    End Function
#End Region

#Region "SetParam"
    ''' <summary>
    ''' Changes only the first matching record and marks it valid. An unknown FUN is ignored without
    ''' notice.
    ''' </summary>
    Sub SetParam(ByVal FUN As Integer, ByVal vs As Single)
        Dim FindP As Integer

        For FindP = 1 To 1999
            If C_GEN.SIP_Param(FindP).FUN = FUN Then
                C_GEN.SIP_Param(FindP).vSingle = vs
                C_GEN.SIP_Param(FindP).valid = True
                Exit For
            End If
        Next

    End Sub
#End Region

#Region "GetParamInt"
    ''' <summary>
    ''' Same search rules as GetParam, returning the Int32 value.
    ''' </summary>
    Function GetParamInt(ByVal FUN As Integer) As Integer
        Dim FindP As Integer

        GetParamInt = 0
        For FindP = 1 To 1999
            If C_GEN.SIP_Param(FindP).FUN = FUN Then
                GetParamInt = C_GEN.SIP_Param(FindP).vInt32
                Exit For
            End If
        Next

    End Function
#End Region

#Region "SetParamInt"
    ''' <summary>
    ''' Same rules as SetParam for the Int32 value, also marking the record valid.
    ''' </summary>
    Sub SetParamInt(ByVal FUN As Integer, ByVal vi As Integer)
        Dim FindP As Integer

        For FindP = 1 To 1999
            If C_GEN.SIP_Param(FindP).FUN = FUN Then
                C_GEN.SIP_Param(FindP).vInt32 = vi
                C_GEN.SIP_Param(FindP).valid = True
                Exit For
            End If
        Next

    End Sub
#End Region

#Region "GetParamDate"
    Function GetParamDate(ByVal FUN As Integer) As String
        On Error Resume Next
        Dim myDate As Date
        Dim myInt32 As Long
        Dim FindP As Integer
        Dim myDouble As Double

        myInt32 = 0
        GetParamDate = "?"
        For FindP = 1 To 1999
            If C_GEN.SIP_Param(FindP).FUN = FUN Then
                myInt32 = C_GEN.SIP_Param(FindP).vInt32
                Exit For
            End If
        Next

        ' vInt32 is taken as whole days of an OLE date, so 2 gives 1 January 1900. A missing FUN
        ' or a value of 0 or less gives "?".
        myDouble = myInt32
        myDate = Date.FromOADate(myDouble)

        If IsDate(myDate) And myDouble > 0 Then GetParamDate = myDate.ToShortDateString

    End Function
#End Region

#Region "GetParamInit"
    Function GetParamInit(ByVal FUN As Integer) As String
        Dim myInt32 As Integer
        Dim FindP As Integer

        myInt32 = 0
        GetParamInit = "?"
        For FindP = 1 To 1999
            If C_GEN.SIP_Param(FindP).FUN = FUN Then
                myInt32 = C_GEN.SIP_Param(FindP).vInt32
                Exit For
            End If
        Next

        ' Hex gives upper-case digits without leading zeros, so 255 gives "FF". A negative value
        ' gives eight digits, and a missing FUN gives "0".
        GetParamInit = Hex_to_Characters(Hex(myInt32))

    End Function
#End Region

    Public Function Create_ParFilename() As String

        ' A stored value of 5 for FUN 12889 gives "P014_105", and a missing FUN gives "P014_100".
        Create_ParFilename = "P014_" & CStr(100 + GetParamInt(12889))

    End Function

#End Region

End Module
