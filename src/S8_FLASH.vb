''' <summary>
''' Loads a Motorola S-record (.mot) file into a controller over CAN. On load the form reads the
''' controller's current board, flash ID and revision into fgMot. Project_Open_Dialog and
''' MOTfile_Read then cache every nonempty file line in m_Lines and pick the same three values out
''' of the file for comparison. cmdFlash_Click sends an unlock frame and starts Timer1, whose Tick
''' polls for one-byte replies on ID &amp;H780 and calls TransferData once per confirmation, so the
''' file goes out one frame per reply: a header frame for each S1–S3 line on &amp;H780 (1920), then
''' data frames of up to 8 bytes on &amp;H700 (1792). m_iNextLine, m_iCurrLineBytesRemaining and
''' m_iDataOffset carry the position between ticks, m_bUnlock keeps TransferData idle until the
''' erase confirmation arrives, and when the lines run out a reset frame is sent and lbLoaded is
''' shown.
''' </summary>
Public Class S8_FLASH
#Region " lokale Variablen "

    ' lokale Variablen, gültig nur im Forms-Modul 

    Dim CurrentPosition As Point = New Point
    ''' <summary>
    ''' Holds the button pressed on pnlMe together with CurrentPosition (the grab point inside the
    ''' panel), so pnlMe_MouseMove drags the form only while the left button is held.
    ''' </summary>
    Dim MouseButton As MouseButtons = MouseButtons.None

    ''' <summary>
    ''' Checked by cmdFlash_Click and Timer1_Tick, so neither acts before S8_flash_Load has finished
    ''' or after the form begins closing.
    ''' </summary>
    Private FormLoaded As Boolean = False
    ''' <summary>
    ''' ll and mm pick the CAN node and mi combines them into the index passed to every I_CAN call;
    ''' prev_psw keeps the global psw so FormClosing can restore it.
    ''' </summary>
    Private ll, mm, mi, prev_psw As Integer

    ''' <summary>
    ''' The fields from here to m_lCANBitRate include several that this form only declares or resets
    ''' and never reads.
    ''' </summary>
    Private m_pUsbCanModul As Integer
    Private m_sCANBitRate As String
    Private m_sCANMsgID As String
    Private m_fInitOk As Integer
    Private m_sUnlockCode As String

    ''' <summary>
    ''' Number of nonempty lines stored in m_Lines; TransferData treats m_iNextLine reaching this
    ''' value as the end of the file.
    ''' </summary>
    Private m_sLineCount As Integer
    ''' <summary>
    ''' Indices 0..10000 give room for 10001 lines; a longer file raises an index error inside
    ''' MOTfile_Read, which its Catch reports as a read error.
    ''' </summary>
    Private m_Lines(10000) As String

    ''' <summary>
    ''' Tick count taken when Timer1 starts, from which Timer1_Tick shows the elapsed minutes and
    ''' seconds.
    ''' </summary>
    Dim time_start As Long
    ''' <summary>
    ''' Deadline compared against DateTime.Now.Ticks in Timer1_Tick; it is renewed from RealTime(1)
    ''' on every received frame, so only a silence longer than that span triggers the "No answer"
    ''' path.
    ''' </summary>
    Dim flash_wait As Long
    Private m_iCANIDFormat As Byte
    Private m_iCANIDOption As Integer
    Private m_bUnlock As Integer
    Private m_bDownloadEnable As Integer

    Private m_ctlFileDisplay As TextBox

    Private m_cFileDownload() As Button
    Private m_sStatus As String
    Private status_line1_written As Integer
    ''' <summary>
    ''' Index, in bytes of the S-record line, of the next data byte to send; the character position
    ''' is twice this value.
    ''' </summary>
    Private m_iDataOffset As Integer
    ''' <summary>
    ''' Data bytes of the current line not yet sent; zero means TransferData must send the next
    ''' line's header frame instead of data.
    ''' </summary>
    Private m_iCurrLineBytesRemaining As Integer
    Private m_sLine As String
    ''' <summary>
    ''' Index into m_Lines of the next line whose header is to be sent.
    ''' </summary>
    Private m_iNextLine As Integer
    Private m_iCANBitRate As UShort
    Private m_lCANBitRate As Integer

    Dim Mdown_valid As Boolean = False
    Dim Mdown_row As Integer
    Dim Mup_row As Integer

    Private mot_pcb As Integer
    Private mot_Flash_ID As Integer
    Private mot_Flash_rev As Integer

    Private app_pcb As Integer
    Private app_Flash_ID As Integer
    Private app_Flash_rev As Integer

    ''' <summary>
    ''' Set at load when the controller's flash ID matches the &amp;H300 pattern; it allows exactly
    ''' one automatic resend of the unlock frame after a timeout.
    ''' </summary>
    Private repeat As Boolean

    ''' <summary>
    ''' The *_DLC_* values go into Flash_tx(0) as the byte count of the frame being built; the
    ''' header DLC grows with the address width of S1, S2 and S3 lines.
    ''' </summary>
    Const UNLOCK_DLC_8 As Integer = &H8
    Const RESET_DLC_1 As Integer = &H1
    Const SREC_LINE_HEAD_DLC_4 As Integer = &H4
    Const SREC_LINE_HEAD_DLC_5 As Integer = &H5
    Const SREC_LINE_HEAD_DLC_6 As Integer = &H6

    ''' <summary>
    ''' Values of the single reply byte that Timer1_Tick dispatches on.
    ''' </summary>
    Const ERASE_ERR As Integer = 240       '&HF0

    Const ERASE_CONFIRM As Integer = &H55
    Const CONFIRM_MOTLINE_HEAD As Integer = &HAA
    Const REQUEST_MORE_FLASHDATA As Integer = &H22
    Const FLASH_ERROR As Integer = &HF
    Const FLASH_REPEAT As Integer = &HCC
#End Region '==================================================================================================

#Region " Form-Handling "
'-----------------------------------------------------------------------------
    Private Sub S8_flash_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' With Resume Next, a failing step such as an I_CAN read is skipped and the form still
        ' opens with whatever values were set.
        On Error Resume Next

        FormLoaded = False
        prev_psw = psw
        ' The current psw is saved first so FormClosing can put it back.
        psw = 1015

        ll = I_CAN.Clay
        mm = I_CAN.Cmod
        ' Example: mm = 2 and ll = 3 give mi = 8 * 2 + 3 = 19.
        mi = 8 * mm + ll                          '0..63: I_CAN.can_tx: Schreiben in: CCP-Cal.: ECU <- PDM

        Me.Top = MainTop
        Me.Left = MainRight - Me.Width

        Init_Panel_Color(pnlMe, cSettMe, cSettMeEnd, 4)
        Init_Panel_Color(pnlCmd, cSettMeEnd, cSettMe, 4)

        cmdExit.Left = pnlMe.Width - cmdExit.Width - 6
        cmdExit.Visible = True
        '--------------------------------------

        Dim col_width As Double
        With fg
            .Visible = False
            .SuspendLayout()

            ' Four equal columns filling the grid width; fg has one row used for file name, line
            ' count, sent-line count and elapsed time.
            col_width = .Width / 4
            .Rows.Clear()
            .Rows.Add(1)
            .Columns(0).Width = col_width
            .Columns(1).Width = col_width
            .Columns(2).Width = col_width
            .Columns(3).Width = col_width

            .Columns(0).DefaultCellStyle = Style_TestW
            .Columns(1).DefaultCellStyle = Style_TestW
            .Columns(2).DefaultCellStyle = Style_TestW
            .Columns(3).DefaultCellStyle = Style_TestW
            .Rows(0).Height = row_height
            .Rows(0).Cells(0).Value = ""
            .Rows(0).Cells(1).Value = ""
            .Rows(0).Cells(2).Value = ""
            .Rows(0).Cells(3).Value = ""
            ' Sizes the grid to the header plus one row so no scrollbar or empty area appears.
            .Height = .ColumnHeadersHeight + .Rows(0).Height

            .FirstDisplayedCell = .Rows(0).Cells(0)
            .ResumeLayout()
        End With

        ' The board code comes from I_CAN.comByte when ReadFunTask succeeds; otherwise it falls
        ' back to GetFunInt with the same index.
        If I_CAN.ReadFunTask(mi, &H100A) Then
            app_pcb = I_CAN.comByte
        Else
            app_pcb = I_CAN.GetFunInt(1, mi, &H100A)
        End If

        app_Flash_ID = I_CAN.GetFunInt(1, mi, &H202A)                  'Flash.ID
        app_Flash_rev = I_CAN.GetFunInt(1, mi, &H202B)                 'Flash.revision

        ' Masking keeps bits 4 to 11, so for example &H0305 and &H03F0 set repeat while &H0405
        ' does not.
        If (app_Flash_ID And &HFF0) = &H300 Then
            repeat = True
        Else
            repeat = False
        End If

        ' The file values start at zero so a file without the marker addresses shows zeros in the
        ' "new" row.
        mot_pcb = 0
        mot_Flash_ID = 0
        mot_Flash_rev = 0

        With fgMot
            .Visible = False
            .SuspendLayout()

            col_width = .Width / 4
            .Rows.Clear()
            .Rows.Add(2)
            .Columns(0).Width = col_width
            .Columns(1).Width = col_width
            .Columns(2).Width = col_width
            .Columns(3).Width = col_width

            .Columns(0).DefaultCellStyle = Style_TestW
            .Columns(1).DefaultCellStyle = Style_TestW
            .Columns(2).DefaultCellStyle = Style_TestW
            .Columns(3).DefaultCellStyle = Style_TestW
            .Rows(0).Height = row_height
            .Rows(0).Cells(0).Value = "actual"
            .Rows(0).Cells(1).Value = GetPcbName(app_pcb)
            .Rows(0).Cells(2).Value = GetFlashID(app_Flash_ID)
            .Rows(0).Cells(3).Value = Hex(app_Flash_rev).PadLeft(4, "0"c)
            .Rows(1).Height = row_height
            .Rows(1).Cells(0).Value = "new"
            .Rows(1).Cells(1).Value = ""
            .Rows(1).Cells(2).Value = ""
            .Rows(1).Cells(3).Value = ""

            ' Only the "actual" row is visible until MOTfile_Read grows the grid to two rows.
            .Height = .ColumnHeadersHeight + .Rows(0).Height

            .FirstDisplayedCell = .Rows(0).Cells(0)
            .ResumeLayout()
            .Visible = True ' nötig, sonst bleibt es rot!
        End With

        cmdOpen.Visible = True
        cmdFlash.Visible = False
        lbLoaded.Visible = False

        ' Clears the transfer state so TransferData does nothing until a new unlock has been
        ' confirmed.
        m_fInitOk = 0
        m_iCANIDFormat = 0
        m_iCANIDOption = 0
        m_bUnlock = 0
        m_bDownloadEnable = 0

        m_ctlProgress.Visible = False
        m_ctlProgress.Value = 0

        Timer1.Enabled = False

        FormLoaded = True
    End Sub
'-----------------------------------------------------------------------------
    Private Sub S8_FLASH_FormClosing(ByVal eventSender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Clearing the flash flag, next_branch and psw hands control back to the rest of the
        ' program; Timer1 is stopped so no further ticks touch the closed form.
        I_CAN.CAN.flash = False
        Timer1.Enabled = False
        lbLoaded.Visible = False
        next_branch = 0
        FormLoaded = False
        psw = prev_psw
    End Sub
#End Region '==================================================================================================

#Region " File Open & Read "
' ----------------------------------------------------
    Private Sub cmdOpen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdOpen.Click
        ' Hidden while the dialog runs so it cannot be pressed twice; it comes back only if no
        ' file was loaded.
        cmdOpen.Visible = False
        lbLoaded.Visible = False

        Dim success As Boolean = Project_Open_Dialog()

        If success Then
            cmdFlash.Visible = True
        Else
            cmdFlash.Visible = False
            cmdOpen.Visible = True
        End If
    End Sub
'-----------------------------------------------------------------------------
    Function Project_Open_Dialog() As Boolean

        ' Stays False if the dialog is cancelled or any step fails under Resume Next, so the
        ' caller keeps the Open button.
        Dim success As Boolean = False
        Dim filename_only, path_only As String

        On Error Resume Next

        sOpen.DefaultExt = "mot"
        sOpen.Title = "Select a Flash-file  (.mot)"
        sOpen.Filter = "*.mot"

        ' Preselects C_SIP.mot when it exists in FlashPath; otherwise the dialog opens in that
        ' folder with no file name.
        Dim fn As String = FlashPath & "C_SIP.mot"

        If System.IO.File.Exists(fn) Then
            sOpen.FileName = fn
            sOpen.DefaultPath = FlashPath
        Else
            sOpen.FileName = ""
            sOpen.DefaultPath = FlashPath
        End If

        Menu_Branch(250)

        ' The choice is read from sOpen after Menu_Branch(250) returns.
        If sOpen.ok Then
            fn = sOpen.FileName
            filename_only = Get_FileName(fn)
            path_only = Get_Path(fn)                                        ' path  with \ at the end

            ' A new folder is stored in FlashPath and User_modified is set, so the next dialog
            ' starts there.
            If FlashPath <> path_only Then  ' only directory/path 
                FlashPath = path_only
                User_modified = True
            End If

            success = MOTfile_Read(fn)
        End If

        Return success
    End Function
'-----------------------------------------------------------------------------
    Function MOTfile_Read(ByVal fullname As String) As Boolean

        Dim address As UInt32
        Dim tmp As UInt16
        Dim ii As Integer
        Dim inputLine As String
        Dim stopp As Integer
        Dim Mot_open As Boolean
        Dim offset As UInt32 = 0

        Dim objReader As System.IO.StreamReader = Nothing

        ' READ FROM FILE, LOAD
        ' --------------------

        inputLine = ""
        ' Resetting the count makes each read replace the cached lines from index 0; entries
        ' beyond the new count are left in place but never read.
        m_sLineCount = 0

        Try
            With fg
                .Rows(0).Cells(0).Value = Get_FileName(fullname)
                .Rows(0).Cells(1).Value = "loading ..."
                .Rows(0).Cells(2).Value = "0"
                .Rows(0).Cells(3).Value = "00:00"
                .Visible = True
            End With

            ' Open the file to read from.
            objReader = New System.IO.StreamReader(fullname)

            ' Empty lines are neither stored nor counted, so m_Lines holds only nonempty lines.
            Do
                '--------
                inputLine = objReader.ReadLine()
                '--------
                If inputLine Is Nothing Then Exit Do
                If inputLine.Length > 0 Then
                    m_Lines(m_sLineCount) = inputLine
                    ' Only S3 lines are scanned for the board, flash ID and revision words; all
                    ' lines, S3 or not, are cached for sending.
                    If inputLine.Chars(0) = "S"c And inputLine.Chars(1) = "3"c Then                  ' S3 Motorola Record
                        ' Count byte = address (4) + data + checksum (1) bytes; example &H09 means
                        ' 4 data bytes.
                        stopp = CInt("&H" & inputLine.Chars(2) & inputLine.Chars(3))                             ' count Byte
                        address = CUInt("&H" & inputLine.Chars(4) & inputLine.Chars(5) & inputLine.Chars(6) & inputLine.Chars(7) & inputLine.Chars(8) & inputLine.Chars(9) & inputLine.Chars(10) & inputLine.Chars(11))
                        offset = 0
                        ' Data starts at character 12; with count 9 the loop runs for ii = 12 and
                        ' 16, covering the data characters 12..19 and stopping before the checksum
                        ' at 20..21.
                        For ii = 12 To stopp * 2 - 2 Step 4                                                 ' Word L-H
                            ' Bytes are swapped to read each little-endian word: characters "3412"
                            ' give &H1234.
                            tmp = CUShort("&H" & inputLine.Chars(ii + 2) & inputLine.Chars(ii + 3) & inputLine.Chars(ii + 0) & inputLine.Chars(ii + 1))
                            ' Each word's address is the record address plus 2 per word, so a word
                            ' at &HFFFF7FE0, &HFFFF7FE2 or &HFFFF7FE4 lands in the matching mot_
                            ' field; a field not found keeps its earlier value.
                            Select Case address + offset
                                Case &HFFFF7FE0UI
                                    mot_pcb = tmp
                                Case &HFFFF7FE2UI
                                    mot_Flash_ID = tmp
                                Case &HFFFF7FE4UI
                                    mot_Flash_rev = tmp
                            End Select
                            offset = offset + 2
                        Next
                    End If
                    m_sLineCount = m_sLineCount + 1
                End If
                ' The progress maximum is the line count plus one, so TransferData can set Value
                ' to any index up to m_sLineCount without exceeding it.
                m_ctlProgress.Value = 0
                m_ctlProgress.Maximum = m_sLineCount + 1

            Loop Until inputLine Is Nothing
            '--------

            fg.Rows(0).Cells(1).Value = CStr(m_sLineCount)

            fgMot.Rows(1).Cells(1).Value = GetPcbName(mot_pcb)
            fgMot.Rows(1).Cells(2).Value = GetFlashID(mot_Flash_ID)
            fgMot.Rows(1).Cells(3).Value = Hex(mot_Flash_rev).PadLeft(4, "0"c)

            ' Grows fgMot to show both the "actual" and "new" rows for comparison before flashing.
            fgMot.Height = fgMot.ColumnHeadersHeight + 2 * fgMot.Rows(0).Height

            Mot_open = True

            ' Close the file.
            objReader.Close()

        Catch ex As Exception

            ' The reader is closed here because the Try has no Finally block.
            If Not objReader Is Nothing Then
                objReader.Close()
            End If

            Error_Message("MOTfile_Read" & Chr(13) & Chr(10) & fullname)
            fg.Rows(0).Cells(1).Value = "error"
            Mot_open = False
        End Try

        Return Mot_open
    End Function
#End Region '==================================================================================================

#Region " Flash-Daten"
    '-----------------------------------------------------------------------------
    Private Sub cmdFlash_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdFlash.Click

        If Not FormLoaded Then Exit Sub

        m_bDownloadEnable = 0

        ' Flashing starts only when commState is 2; otherwise the user is told there is no
        ' connection.
        If commState = 2 Then
            I_CAN.CAN.flash = True

            m_bUnlock = 0

            ' Unlock frame: 8 payload bytes with the fixed values below, sent on ID &H780.
            I_CAN.Flash_tx(0) = UNLOCK_DLC_8
            I_CAN.Flash_tx(1) = 17 '&H11            'DP
            I_CAN.Flash_tx(2) = 17 '&H11            'snth(2)      1
            I_CAN.Flash_tx(3) = 17 '&H11            'snth(3)      2
            I_CAN.Flash_tx(4) = 17 '&H11            'snth(4)      3
            I_CAN.Flash_tx(5) = 17 '&H11            'snth(5)      4
            I_CAN.Flash_tx(6) = 17 '&H11            'snth(6)      5
            I_CAN.Flash_tx(7) = 17 '&H11            'snth(7)      6
            I_CAN.Flash_tx(8) = 25 '&H19            'snth(8)      7
            ' The flashing_* fields record which node is being flashed and when the session
            ' expires.
            If I_CAN.SendFOCAN(mi, &H780) Then
                I_CAN.flashing_active = True
                I_CAN.flashing_mm = mm
                I_CAN.flashing_ll = ll
                I_CAN.flashing_expired = RealTime(5)
                ' Starts the first reply deadline; without a reply before it, Timer1_Tick resends
                ' once (if repeat) or gives up.
                flash_wait = RealTime(1)

                cmdFlash.Visible = False

                ' Waits 500 ms before polling starts so the controller can answer the unlock.
                Wait_ms(500)

                Timer1.Enabled = True
                time_start = Now.Ticks
            Else
                MsgBox("CAN write error", MsgBoxStyle.Information)
            End If
        Else
            Beep()
            MsgBox("no connection", MsgBoxStyle.Information)
        End If

    End Sub
    '-----------------------------------------------------------------------------
    Function TransferData() As Boolean
        ' Sends exactly one CAN frame per call, a line header or up to 8 data bytes, and returns
        ' False when the transfer must stop (end of file or error), which makes Timer1_Tick leave
        ' the timer off.
        Dim j As Integer
        Dim s As Integer
        Dim byteCount As Integer
        Dim success As Boolean

        success = True

        Try
            ' Before the erase confirmation has set m_bUnlock, nothing is sent and True keeps the
            ' timer running.
            If m_bUnlock = 0 Then
                Return success
            End If

            If m_iCurrLineBytesRemaining = 0 Then   'Get next hex line to be transfered
                m_sLine = m_Lines(m_iNextLine)
                ' Only the first fetched line is checked for a leading "S"; the loop then skips
                ' lines that are not S1, S2 or S3 (for example S0 headers or S7–S9 end records).
                If m_sLine.Chars(0) = "S"c Then             'hex line must start with S
                    Do
                        If m_iNextLine >= m_sLineCount Then
                            Exit Do
                        End If
                        If m_sLine.Chars(1) >= "1"c And m_sLine.Chars(1) <= "3"c Then
                            Exit Do
                        End If
                        m_iNextLine = m_iNextLine + 1
                        m_sLine = m_Lines(m_iNextLine)
                        ' An unset slot reads as Nothing, which equals "" in VB; this ends the
                        ' search at the end of the cached lines.
                        If (m_sLine = "") Then
                            Exit Do
                        End If
                    Loop

                    ' Centres the progress bar vertically in the gap between fgMot and fg.
                    s = fgMot.Top + fgMot.Height
                    j = (fg.Top - s - m_ctlProgress.Height) \ 2
                    m_ctlProgress.Top = s + j
                    m_ctlProgress.Value = m_iNextLine
                    m_ctlProgress.Visible = True
                    lbLoaded.Visible = False
                    ' An index equal to m_sLineCount means every data line has been sent and the
                    ' else branch ends the session.
                    If m_iNextLine < m_sLineCount Then
                        ' Byte count of the record, covering address, data and checksum; the
                        ' checksum sits at characters byteCount*2+2 and +3.
                        byteCount = CByte("&H" & m_sLine.Chars(2) & m_sLine.Chars(3))

                        Select Case (m_sLine.Chars(1))  'Format of transfer command depends on data address which is specified in the SREC line
                            Case "1"c  'Data bytes to be written to a 16-bit address
                                I_CAN.Flash_tx(2) = CByte("&H" & m_sLine.Chars(4) & m_sLine.Chars(5))            	'[2] Adresse High  	A8-A15
                                I_CAN.Flash_tx(3) = CByte("&H" & m_sLine.Chars(6) & m_sLine.Chars(7))            	'[3] Adresse Low   	A0-A7
                                I_CAN.Flash_tx(4) = CByte("&H" & m_sLine.Chars(byteCount * 2 + 2) & m_sLine.Chars(byteCount * 2 + 3))   '[4] Checksum
                                ' Header frame layout: Flash_tx(0) is the frame length,
                                ' Flash_tx(1) is the number of data bytes that will follow, then
                                ' the address bytes and the checksum.
                                I_CAN.Flash_tx(0) = CByte(SREC_LINE_HEAD_DLC_4)
                                I_CAN.Flash_tx(1) = CByte(byteCount - 3)                                     	'DLC
                                m_iCurrLineBytesRemaining = byteCount - 3
                                m_iDataOffset = 4
                                m_sStatus = ""
                            Case "2"c  'Data bytes to be written to a 24-bit address
                                I_CAN.Flash_tx(2) = CByte("&H" & m_sLine.Chars(4) & m_sLine.Chars(5))       	'[2] Adresse High  	A16-A23
                                I_CAN.Flash_tx(3) = CByte("&H" & m_sLine.Chars(6) & m_sLine.Chars(7))       	'[3] Adresse MSB   	A8-A15
                                I_CAN.Flash_tx(4) = CByte("&H" & m_sLine.Chars(8) & m_sLine.Chars(9))       	'[4] Adresse LSB   	A0-A7
                                I_CAN.Flash_tx(5) = CByte("&H" & m_sLine.Chars(byteCount * 2 + 2) & m_sLine.Chars(byteCount * 2 + 3))   '[5] Checksum
                                I_CAN.Flash_tx(0) = CByte(SREC_LINE_HEAD_DLC_5)
                                I_CAN.Flash_tx(1) = CByte(byteCount - 4)                                     	'DLC
                                m_iCurrLineBytesRemaining = byteCount - 4
                                m_iDataOffset = 5
                                m_sStatus = ""
                            Case "3"c  'Data bytes to be written to a 32-bit address
                                m_sStatus = ""
                                I_CAN.Flash_tx(0) = CByte(SREC_LINE_HEAD_DLC_6)
                                ' Example: count &H15 (21) gives 21 - 5 = 16 data bytes, sent
                                ' later as two 8-byte frames starting at byte 6 (character 12).
                                I_CAN.Flash_tx(1) = CByte(byteCount - 5)                                                             'DLC

                                I_CAN.Flash_tx(2) = CByte("&H" & m_sLine.Chars(4) & m_sLine.Chars(5))      	    	                                         '[1] Destination
                                I_CAN.Flash_tx(3) = CByte("&H" & m_sLine.Chars(6) & m_sLine.Chars(7))                                        '[2] Version 16-Bit / 32-Bit
                                I_CAN.Flash_tx(4) = CByte("&H" & m_sLine.Chars(8) & m_sLine.Chars(9))        	                                         '[3] Adresse High  	A20-A23
                                I_CAN.Flash_tx(5) = CByte("&H" & m_sLine.Chars(10) & m_sLine.Chars(11))       	                                         '[4] Adresse MSB   	A12-A19
                                I_CAN.Flash_tx(6) = CByte("&H" & m_sLine.Chars(byteCount * 2 + 2) & m_sLine.Chars(byteCount * 2 + 3))   '[5] Adresse LSB   	A0-A11
                                m_iCurrLineBytesRemaining = byteCount - 5
                                m_iDataOffset = 6
                                m_sStatus = ""
                            ' Only reached when the search loop stopped on a line that is not S1
                            ' to S3.
                            Case Else
                                m_iNextLine = m_iNextLine + 1
                                MsgBox("Error? Only S1-S3 possible?", MsgBoxStyle.Information)
                                success = False
                                Return success
                        End Select

                        ' 1920 is &H780; the line index advances only when the send succeeds, and
                        ' the controller's CONFIRM_MOTLINE_HEAD reply triggers the first data
                        ' frame.
                        If I_CAN.SendFOCAN(mi, 1920) Then                               'Send HEX line head message
                            m_iNextLine = m_iNextLine + 1
                        Else
                            MsgBox("CAN write error", MsgBoxStyle.Information)
                            success = False
                        End If
                    Else
                        ' End of file: state is cleared and the reset frame (&H5C) is sent;
                        ' returning False stops Timer1 while transfer_failed stays False there.
                        m_bUnlock = 0
                        m_bDownloadEnable = 0
                        m_ctlProgress.Visible = False
                        I_CAN.Flash_tx(0) = RESET_DLC_1
                        I_CAN.Flash_tx(1) = &H5C          'Reset to leave Flash Loader    1

                        If Not I_CAN.SendFOCAN(mi, 1920) Then
                            MsgBox("CAN write error", MsgBoxStyle.Information)
                        Else
                            I_CAN.flashing_expired = RealTime(0)
                            lbLoaded.Visible = True
                        End If
                        success = False
                    End If
                Else
                    MsgBox("Unknown file format", MsgBoxStyle.Information)
                    m_bUnlock = 0
                    m_bDownloadEnable = 0
                    m_ctlProgress.Visible = False
                    success = False
                    Return success
                End If
            Else                  'Get bytes from current hex line
                ' Splits the line into frames of at most 8 bytes; example: 16 bytes give 8 and 8,
                ' 13 bytes give 8 and 5.
                If m_iCurrLineBytesRemaining >= 8 Then
                    byteCount = 8
                    m_iCurrLineBytesRemaining = m_iCurrLineBytesRemaining - 8
                Else
                    ' Remaining is set to 0 before sending, so the next call fetches the next
                    ' line's header.
                    byteCount = m_iCurrLineBytesRemaining
                    m_iCurrLineBytesRemaining = 0
                End If

                I_CAN.Flash_tx(0) = CType(byteCount, Byte)

                For j = 0 To byteCount - 1
                    ' Byte j of the chunk sits at characters (m_iDataOffset + j) * 2 and the
                    ' following character, since each byte is two hex digits.
                    Dim b As Byte = CByte("&H" & m_sLine.Chars((m_iDataOffset + j) * 2) & m_sLine.Chars((m_iDataOffset + j) * 2 + 1))
                    ' Chunk byte j goes to Flash_tx(j + 1), after the length in Flash_tx(0).
                    Select Case j
                        Case 0
                            I_CAN.Flash_tx(1) = b
                        Case 1
                            I_CAN.Flash_tx(2) = b
                        Case 2
                            I_CAN.Flash_tx(3) = b
                        Case 3
                            I_CAN.Flash_tx(4) = b
                        Case 4
                            I_CAN.Flash_tx(5) = b
                        Case 5
                            I_CAN.Flash_tx(6) = b
                        Case 6
                            I_CAN.Flash_tx(7) = b
                        Case 7
                            I_CAN.Flash_tx(8) = b
                    End Select
                Next
                ' 1792 is &H700; the offset advances only on a successful send, while the
                ' remaining count was already reduced above.
                If I_CAN.SendFOCAN(mi, 1792) Then  'Send byte values message
                    m_iDataOffset = m_iDataOffset + byteCount
                End If
            End If

        Catch ex As Exception
            ' Any exception, such as a too-short line, ends the session with the reset frame and
            ' brings back the Open button.
            m_bUnlock = 0
            m_bDownloadEnable = 0
            m_ctlProgress.Visible = False
            I_CAN.Flash_tx(0) = RESET_DLC_1
            I_CAN.Flash_tx(1) = &H5C          'Reset to leave Flash Loader    1
            I_CAN.flashing_expired = RealTime(0)
            I_CAN.SendFOCAN(mi, 1920)
            MsgBox("Download unsuccessful", MsgBoxStyle.Information)
            cmdOpen.Visible = True
            success = False
        End Try

        Return success
    End Function
    '-----------------------------------------------------------------------------
    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Dim new_time As Long
        Dim success As Boolean
        Dim transfer_failed As Boolean
        Dim msecs, minutes, seconds As Long
        Dim curr_clockTime As Date

        If Not FormLoaded Then Exit Sub

        success = True                                               ' 2016
        transfer_failed = False

        ' The timer is off while the tick runs, so a slow MsgBox or CAN call cannot overlap
        ' another tick; it restarts only when success stays True.
        Timer1.Enabled = False

        On Error Resume Next

        ' Polls the CAN interface before Flash_rx is examined.
        I_PEAK.Peak_Interface(0)

        ' Flash_rx(0) holds the received frame length; zero means nothing has arrived since the
        ' last tick.
        If I_CAN.Flash_rx(0) > 0 Then
            flash_wait = RealTime(1)

            ' Only IDs with all bits of &H780 set are handled as loader replies; any other ID just
            ' beeps.
            Select Case I_CAN.CAN.Flash_IDRx And &H780
                Case &H780

                    ' Only one-byte replies are dispatched; other lengths pass without action and
                    ' the timer keeps running.
                    Select Case I_CAN.Flash_rx(0)
                        Case &H1
                            Select Case I_CAN.Flash_rx(1)
                                Case ERASE_CONFIRM
                                    If m_bUnlock <> 1 Then
                                        m_bUnlock = 1
                                    End If
                                    ' The erase confirmation starts the file from the first line
                                    ' with no pending data bytes.
                                    m_iNextLine = 0
                                    m_iCurrLineBytesRemaining = 0
                                    success = TransferData()
                                Case CONFIRM_MOTLINE_HEAD
                                    success = TransferData()
                                Case REQUEST_MORE_FLASHDATA
                                    success = TransferData()
                                Case ERASE_ERR
                                    MsgBox("Erase error", MsgBoxStyle.Information)
                                    transfer_failed = True
                                    success = False
                                Case FLASH_ERROR
                                    MsgBox("Flash error", MsgBoxStyle.Information)
                                    transfer_failed = True
                                    success = False
                                Case Else
                                    MsgBox("Download unsuccessful", MsgBoxStyle.Information)
                                    transfer_failed = True
                                    success = False
                            End Select
                    End Select

                Case Else
                    Beep()

            End Select
            '--------------------------------------
            I_CAN.Flash_rx(0) = 0
            curr_clockTime = System.DateTime.Now

            ' A tick is 100 ns, so dividing by 10,000,000 gives whole seconds despite the name;
            ' example 754 s shows as "12:34".
            msecs = (curr_clockTime.Ticks - time_start) / (1000 * 1000 * 10)
            minutes = CInt(msecs) \ 60
            seconds = CInt(msecs) - 60 * minutes

            fg.Rows(0).Cells(2).Value = CStr(m_iNextLine)
            ' "###00" pads to at least two digits, so 5 minutes shows as "05".
            fg.Rows(0).Cells(3).Value = minutes.ToString("###00") & ":" & seconds.ToString("00")

        Else
            curr_clockTime = System.DateTime.Now
            new_time = curr_clockTime.Ticks
            ' No reply has arrived and the deadline from flash_wait has passed.
            If new_time > flash_wait Then
                If repeat Then
                    repeat = False
                    ' A single automatic retry: cmdFlash_Click resends the unlock and re-enables
                    ' Timer1, and repeat is cleared so a second timeout reports failure.
                    cmdFlash_Click(cmdFlash, New System.EventArgs)
                    success = True
                Else
                    MsgBox("No answer from CPU." & Chr(13) & Chr(10) & "Please try it again.", MsgBoxStyle.Information)
                    transfer_failed = True
                    success = False
                End If
            End If
        End If

        If success Then
            Timer1.Enabled = True
        Else
            m_ctlProgress.Visible = False
            ' On normal completion transfer_failed stays False, so cmdOpen remains hidden and only
            ' lbLoaded shows. After an error, here or in TransferData, the user may open a file again.
            cmdOpen.Visible = transfer_failed Or cmdOpen.Visible
        End If
    End Sub
#End Region '==================================================================================================

#Region " Form close & Exit "
    '-----------------------------------------------------------------------------
    Private Sub cmdExit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdExit.Click
        ' The progress bar is visible only while a transfer is running, so it is used as the
        ' "flashing active" test.
        If m_ctlProgress.Visible Then
            ' Ticks are paused while the question is shown, so no frame is sent before the answer.
            Timer1.Enabled = False

            If MsgBox("Cancel flashing ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, lbMe.Text) = MsgBoxResult.Yes Then
                m_ctlProgress.Visible = False
                m_bDownloadEnable = 0
                m_bUnlock = 0
                ' On cancel the reset frame leaves the loader before the form closes.
                I_CAN.Flash_tx(0) = RESET_DLC_1
                I_CAN.Flash_tx(1) = &H5C          'Reset to leave Flash Loader    1
                I_CAN.flashing_expired = RealTime(0)

                If Not I_CAN.SendFOCAN(mi, 1920) Then
                    MsgBox("CAN write error" & vbCrLf & "Restart the machine ...", MsgBoxStyle.Information)
                End If
                Me.Close()
            Else
                ' Declining resumes the transfer from where it stopped.
                Timer1.Enabled = True
            End If
        Else
            Me.Close()
        End If

    End Sub
    '-----------------------------------------------------------------------------
    Private Sub cmdExit_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdExit.MouseEnter
        ' Swaps the exit button image on hover; index 0 is restored on leave.
        cmdExit.ImageIndex = 1
    End Sub
    '-----------------------------------------------------------------------------
    Private Sub cmdExit_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdExit.MouseLeave
        cmdExit.ImageIndex = 0
    End Sub
#End Region '==================================================================================================

#Region " Form moving "
    '-----------------------------------------------------------------------------
    Private Sub pnlMe_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlMe.MouseDown
        ' Stores the grab point inside the panel, used only while movable is True.
        If movable Then
            MouseButton = e.Button
            CurrentPosition.X = e.X
            CurrentPosition.Y = e.Y
        End If
    End Sub
    '-----------------------------------------------------------------------------
    Private Sub pnlMe_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlMe.MouseMove
        If movable Then
            Select Case MouseButton
                Case System.Windows.Forms.MouseButtons.Left
                    ' Keeps the grab point under the cursor; example: grab at (10, 5) and cursor
                    ' at (300, 200) give Left 290 and Top 195.
                    Me.Top = System.Windows.Forms.Cursor.Position.Y - CurrentPosition.Y
                    Me.Left = System.Windows.Forms.Cursor.Position.X - CurrentPosition.X
                Case System.Windows.Forms.MouseButtons.None
                Case Else
            End Select
        End If
    End Sub
    '-----------------------------------------------------------------------------
    Private Sub pnlMe_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlMe.MouseUp
        ' Clearing the button ends the drag so later mouse moves do not shift the form.
        If movable Then MouseButton = MouseButtons.None
    End Sub
#End Region '==================================================================================================

End Class
