' Keeps the PC's picture of a CAN network of modules and carries every read, write and command
' exchange with them, either through a PEAK adapter or along a simulated path. Each module is
' addressed by an index mi from 0 to 127. The index splits into cs = mi \ 8 and ch = mi Mod 8, and
' both are packed into the low seven bits of each CAN identifier. CommOpen_CAN picks the adapter
' and sets commState, which every send and read function checks; CAN_Read_Processing decodes the
' frame held in UcanRx into CanMod, into the parameter image reached through SetFun and GetFun,
' into the instance records and into the progress labels. The Task wrappers, SendCommand and
' CAN_ReadBuffer use the commBusy flag to keep their exchanges from overlapping. Read results come
' back through the com* globals rather than only through return values.
Option Strict Off
Option Explicit On
Friend Module I_CAN

    '*********************************************************
    '   Structure for PEAK devices
    '
    Structure CAN_device
        ''' <summary>
        ''' Adapter kind copied from the search result. commBusy_wait and InterfaceText compare it
        ''' with tPeakUSB and tPeakPCI.
        ''' </summary>
        Dim type As Integer
        ''' <summary>
        ''' open and flash are both cleared by CommOpen_CAN before the search. While flash is False,
        ''' flash-protocol frames also keep the addressed module valid in CAN_Read_Processing.
        ''' </summary>
        Dim open As Boolean
        Dim used As Boolean
        Dim flash As Boolean
        ''' <summary>
        ''' Set when the search finds an entry with the wanted uniqueID. Scan_Machine does nothing
        ''' until this is True.
        ''' </summary>
        Dim assigned As Boolean
        ''' <summary>
        ''' Outcome of the last Peak_Interface exchange, tested against ok. The send and read
        ''' functions copy it into the module-level comm after their retries.
        ''' </summary>
        Dim comm As Short
        Dim timeScan As Long
        Dim sync_cnt As Integer
        ''' <summary>
        ''' Renewed to RealTime(10.0) whenever a SYNC, STAT or flash frame arrives, or a PC_RX reply
        ''' whose identifier matches IDRx.
        ''' </summary>
        Dim expired As Long
        ''' <summary>
        ''' Identifiers of the current request and of the only reply that acknowledges it. Both are
        ''' rebuilt before each exchange from the module's cs and ch; for example, mi 19 gives IDTx
        ''' &amp;H4B2 and IDRx &amp;H532.
        ''' </summary>
        Dim IDTx As Integer
        Dim IDRx As Integer
        ''' <summary>
        ''' Set by SendFOCAN from the flash base identifier. Flash_IDRx is also overwritten with the
        ''' identifier of each flash frame received.
        ''' </summary>
        Dim Flash_IDTx As Integer
        Dim Flash_IDRx As Integer
        Dim description As String
        Dim uniqueID As Integer
        Dim reconnect_wait As Long
        Dim status As I_PEAK.TPCANStatus
        Dim Phandle As Byte
        '
        ' for Ethernet / TCP-IP only
        Dim device_no As Integer
        Dim Shandle As Byte
        Dim Ehandle As Integer
        Dim gateway_no As Integer
        Dim IP_addr As Integer
    End Structure
    '==========================================================

    Structure UcanMsgStruct
        ''' <summary>
        ''' CAN_Read_Processing ignores frames whose identifier is below CAN_SYNC.
        ''' </summary>
        Dim dwID As Integer    'or -1 for error message
        Dim bFF As Byte
        ''' <summary>
        ''' Payload length. A frame with length 0 is dropped before any decoding.
        ''' </summary>
        Dim bDLC As Byte
        ''' <summary>
        ''' Payload bytes. They are copied one to one into CAN_rx(1..8) or Flash_rx(1..8), with the
        ''' length placed in element 0.
        ''' </summary>
        Dim bData_1 As Byte
        Dim bData_2 As Byte
        Dim bData_3 As Byte
        Dim bData_4 As Byte
        Dim bData_5 As Byte
        Dim bData_6 As Byte
        Dim bData_7 As Byte
        Dim bData_8 As Byte
        Dim dwTime As Integer
    End Structure

    ''' <summary>
    ''' The frame that CAN_Read_Processing decodes; that routine reads nothing else from the bus.
    ''' </summary>
    Public UcanRx As UcanMsgStruct
    Public UcanTx As UcanMsgStruct

    ' COM port function results
    Public Const simulated As Integer = 0
    ''' <summary>
    ''' COM_is_closed is also the value CommOpen_CAN puts in FailNo when the wanted adapter is not
    ''' found.
    ''' </summary>
    Public Const COM_is_closed As Integer = 1
    Public Const COM_is_open As Integer = 2
    ''' <summary>
    ''' Result codes stored in comm and CAN.comm. Every caller tests for equality with ok, so any
    ''' other value counts as a failure.
    ''' </summary>
    Public Const ok As Integer = 1
    Public Const no_data As Integer = 0
    Public Const failcom As Integer = 2
    Public Const timeout As Integer = 3
    Public Const failCAN As Integer = 4
    Public Const failUSB As Integer = 5
    Public Const failETH As Integer = 6

    Public Const cWdyn As Integer = 10
    Public Const cTref As Integer = 20
    ''' <summary>
    ''' Values for dot_type in CAN_Read_Processing, choosing which tCRec fields a status frame
    ''' updates: cTx updates mean, max and rate, cPx only the mean, cPmax only the max and cdPmax
    ''' only the rate.
    ''' </summary>
    Public Const cTx As Integer = 30
    Public Const cPx As Integer = 40
    Public Const cPmax As Integer = 50
    Public Const cdPmax As Integer = 60


    ' CAN commands
    Public CAN As CAN_device
    ''' <summary>
    ''' Marked valid when a PC_RX reply echoes the request code with bit 7 set and carries the same
    ''' PC id.
    ''' </summary>
    Public CanPC As CAN_image
    ''' <summary>
    ''' valid shows that SYNC frames are arriving. sync_expired paces the Data_Acquisition calls
    ''' made from the SYNC handling.
    ''' </summary>
    Public CanSYNC As CAN_image
    ''' <summary>
    ''' valid is set by each flash-protocol frame received.
    ''' </summary>
    Public CanFlash As CAN_image

    ''' <summary>
    ''' Base identifiers. The low seven bits carry the module address, with ch in bits 4 to 6 and cs
    ''' in bits 0 to 3. Masking with &amp;HF80 removes these bits when a frame is classified.
    ''' </summary>
    Public Const CAN_Rx0 As Integer = &H0
    Public Const CAN_SYNC As Integer = &H200
    Public Const CAN_CMD As Integer = &H280
    Public Const CAN_IDTY As Integer = &H300
    Public Const CAN_STAT As Integer = &H400
    ''' <summary>
    ''' Request identifier used by ReadFan, ReadFun, SendFan and SendFun, and the reply identifier
    ''' they expect back.
    ''' </summary>
    Public Const PC_TX As Integer = &H480
    Public Const PC_RX As Integer = &H500

    ''' <summary>
    ''' Flash-protocol identifiers. Frames on these bases go to Flash_rx and set flashing_active
    ''' instead of going through the normal decoding.
    ''' </summary>
    Public Const FOCAN_Data As Integer = &H700
    Public Const FOCAN_Ctrl As Integer = &H780

    ' digital signals
    Public flashing_active As Boolean
    Public flashing_ll As Integer
    Public flashing_mm As Integer
    Public flashing_expired As Long

    ''' <summary>
    ''' Per-module state. The same layout also serves CanPC, CanSYNC and CanFlash, each of which
    ''' uses only some of the fields.
    ''' </summary>
    Structure CAN_image
        ''' <summary>
        ''' Deadline renewed to RealTime(12.0) by each STAT frame. Scan_Machine drops a module whose
        ''' deadline passes while psw is 0.
        ''' </summary>
        Dim expired As Long
        Dim valid As Boolean
        ''' <summary>
        ''' Set to RealTime(20.0) by a &amp;H1023 status frame. Scan_Machine discards a pending
        ''' tx_errno once Now.Ticks passes this deadline.
        ''' </summary>
        Dim err_expired As Long
        Dim sync_expired As Long
        Dim modul_exists As Boolean
        ''' <summary>
        ''' Status byte of the last STAT frame from this module.
        ''' </summary>
        Dim status_module As Byte
        ''' <summary>
        ''' err_* hold the error shown for the module, and rx_* collect the largest error seen
        ''' during a pass. Codes of 200 and above count as system errors; lower codes count as
        ''' module errors.
        ''' </summary>
        Dim err_module As Byte
        Dim rx_module As Byte
        Dim tx_errno As Byte
        Dim err_system As Byte
        Dim rx_system As Byte
        ''' <summary>
        ''' Kept outside the parameter image. SetFun and GetFunInt redirect function numbers
        ''' &amp;H202B and &amp;H202A to these two fields.
        ''' </summary>
        Dim flash_rev As Integer
        Dim flash_ID As Integer
    End Structure

    ''' <summary>
    ''' Indexed by mi = ch + 8 * cs. Sixteen cs values of eight ch each give indices 0 to 127.
    ''' </summary>
    Public CanMod(7 + 120) As CAN_image
    ''' <summary>
    ''' Element 0 holds the frame length and elements 1 to 8 the payload. Byte 1 is a code, byte 2
    ''' the PC id or module index, bytes 3 and 4 the function number or address (high byte first),
    ''' and bytes 5 to 8 the value (high byte first).
    ''' </summary>
    Public CAN_tx(8) As Byte
    Public CAN_rx(8) As Byte

    ''' <summary>
    ''' Flash-protocol frame buffers with the same layout. Element 0 is the length.
    ''' </summary>
    Public Flash_tx(8) As Byte
    Public Flash_rx(8) As Byte

    Public Structure vCan
        Dim vInt32 As Integer
        Dim vSingle As Single
    End Structure

    ''' <summary>
    ''' Result of the last ReadFan or ReadFun, given in every width at once, with comHx as a
    ''' zero-padded hexadecimal string. On failure all of them are reset except comSingle, which
    ''' keeps its previous value.
    ''' </summary>
    Public comHx As String
    Public comByte As Byte
    Public comShort As Short
    Public comInt32 As Integer
    Public comSingle As Single

    Public CanID As Integer  'CAN_ID unique (0 .. 10000)
    Public sync_received As Boolean
    Public sync_cnt As Integer

    Structure Search_device
        Dim type As Integer   'See PEAK-constants
        Dim used As Boolean  'already assigned ?
        Dim machine_no As Integer  '1 = CAN-node#1
        Dim assigned As Boolean
        Dim Phandle As Byte
        Dim description As String
        Dim uniqueID As Integer
    End Structure
    ''' <summary>
    ''' Filled by Peak_Search. CommOpen_CAN scans entries 1 up to the returned count, so entry 0 is
    ''' not read here.
    ''' </summary>
    Public CAN_search(16) As Search_device

    Public Can_error_message As String
    Public Can_error_count As Integer
    Public do_refresh_pnlCAN As Boolean = False

    Public Const do_scan As Integer = 0
    Public Const do_write As Integer = 1
    Public Const do_write_read As Integer = 2
    Public Const Message_empty As Integer = 1


    Public Const Read_Error As Integer = 2
    Public Const Write_Error As Integer = 3
    Public Const Reset_Error As Integer = 4
    Public Const getStatus_Error As Integer = 5
    Public Const Timeout_Error As Integer = 6
    Public Const Mailbox_Error As Integer = 7
    Public Const Validity_Error As Integer = 8
    Public Const Expired_Error As Integer = 9

    ''' <summary>
    ''' commState values. cRS232 stands for "no open adapter", so every exchange reports failcom
    ''' while it is set.
    ''' </summary>
    Public Const cSimulated As Short = 0
    Public Const cRS232 As Short = 1
    Public Const cPeak As Short = 2

    ''' <summary>
    ''' Adapter types matched against CAN.type. Both get the longer wait in commBusy_wait.
    ''' </summary>
    Public Const tPeakUSB As Integer = 10
    Public Const tPeakPCI As Integer = 11

    ''' <summary>
    ''' Sent in byte 2 of each PC request. A PC_RX reply must echo it before CanPC becomes valid.
    ''' Create_PC_id yields values in its range, 0 to 127.
    ''' </summary>
    Public myPCID As Byte

    ''' <summary>
    ''' Busy flag shared by CAN_ReadBuffer, the Task wrappers and SendCommand. Each sets it for one
    ''' exchange and clears it afterwards, and commBusy_wait polls it.
    ''' </summary>
    Public commBusy As Boolean = False
    Public commIsOpen As Boolean
    Public commMessage As String
    Public commCnt As Integer

    Public comm_fail As Boolean

    '=============================================
    ' Setup interface to TORRIREL unit
    Public Clay, Cmod As Short ' common TORRIREL machine and module to access -> must be initialized to 0
    Public lSel As Short
    Public mSel As Short
    Public miSel As Short
    ''' <summary>
    ''' Module-level result of the last exchange, kept separate from CAN.comm.
    ''' </summary>
    Public comm As Short
    Public InterfaceTxt As String
    '=============================================

    Public Sub CommOpen_CAN(ByVal myID As Integer)
        '
        Dim i As Integer
        ' Chooses commState. It becomes cPeak when an adapter whose uniqueID equals myID is found
        ' and opened, and cRS232 when none matches, so later sends and reads fail with failcom. It
        ' becomes cSimulated when InterfaceNo is cSimulated or viewer is set. FailNo and FailText
        ' report a missing adapter.
        Dim no_devices As Integer = 0
        Dim found As Boolean = False
        '
        On Error Resume Next
        '
        ' Init
        FailNo = 0
        '
        If InterfaceNo <> cSimulated And Not viewer Then
            '
            ' Intialize all device-drivers
            CAN.open = False
            CAN.flash = False
            no_devices = 0
            ' Peak_Search returns how many CAN_search entries it filled, counting from 1.
            no_devices = Peak_Search(no_devices)
            '
            If no_devices > 0 Then
                ' Only the first match is used; the loop exits as soon as one entry carries the
                ' wanted uniqueID, and that entry is flagged assigned.
                For i = 1 To no_devices
                    If myID = CAN_search(i).uniqueID Then
                        CAN_search(i).assigned = True
                        CAN.assigned = True
                        '
                        CAN.type = CAN_search(i).type
                        CAN.Phandle = CAN_search(i).Phandle
                        CAN.description = CAN_search(i).description
                        CAN.uniqueID = CAN_search(i).uniqueID
                        '
                        ' device for SIII is found !
                        Peak_All_Open()
                        '
                        commState = cPeak
                        InterfaceTxt = CAN.description
                        found = True
                        Exit For
                    End If
                Next i
            End If
            '
            If Not found Then
                commState = cRS232
                InterfaceTxt = "CAN ???"
                FailText = "CAN-device  <" & myID & ">  not found !"
                FailNo = COM_is_closed
            End If
        Else
            ' In simulated mode no frames arrive, so SYNC and all 128 modules are marked invalid
            ' at once rather than waiting for their deadlines.
            CanSYNC.valid = False
            For i = 0 To 127
                CanMod(i).valid = False
            Next i
            commState = cSimulated
            InterfaceTxt = "simulated"
        End If
        '
        For i = 0 To 127
            ' Runs on every path and clears the shown and collected system errors of all modules,
            ' so an open starts without system errors left over from before.
            With CanMod(i)
                .err_system = 0
                .rx_system = 0
            End With
        Next i
        '
    End Sub
    '

    Public Sub CommClose_CAN()
        '
        If commState = cPeak Then
            ' Only a PEAK connection is closed, and only while Peak_valid holds. Afterwards
            ' commState is cRS232, so every exchange reports failcom until CommOpen_CAN runs
            ' again.
            If Peak_valid Then Peak_All_Close()
            commState = cRS232
        End If
    End Sub

    ''' <summary>
    ''' Periodic bookkeeping in two stages. First, each module's pending tx_errno is folded into
    ''' err_system or err_module. Then, once traffic has been seen and comm_fail is clear, modules
    ''' whose STAT frames stopped are timed out and newly valid ones are marked as existing. Nothing
    ''' happens until CommOpen_CAN has set CAN.assigned.
    ''' </summary>
    Public Sub Scan_Machine()
        '
        Dim csID As Integer
        Dim may_start_synchronizing_machines As Boolean = False
        Dim may_stop_synchronizing_machines As Boolean = False
        Dim i As Integer
        Dim teDelta As Long
        Dim teNow As Long
        '
        teNow = Now.Ticks
        teDelta = Now.Ticks
        On Error Resume Next

        'Update error register
        If CAN.assigned Then
            For i = 0 To 127
                With CanMod(i)
                    ' The collectors restart at 0 each pass, so only errors still pending show
                    ' after this loop.
                    .rx_system = 0
                    .rx_module = 0
                    If .modul_exists Then
                        If .tx_errno <> 0 Then
                            ' An error code of 255 is treated as cleared and reset without being
                            ' reported.
                            If .tx_errno = 255 Then
                                .tx_errno = 0
                            ElseIf teDelta > .err_expired Then
                                .tx_errno = 0
                            Else
                                If .tx_errno >= 200 Then
                                    If .rx_system < .tx_errno Then .rx_system = .tx_errno
                                Else
                                    If .rx_module < .tx_errno Then .rx_module = .tx_errno
                                End If
                            End If
                        End If
                    End If
                    ' Copies the pass result into the shown error. rx_system is cleared again
                    ' right away, while rx_module keeps its value until the next pass.
                    If .err_system <> .rx_system Then .err_system = .rx_system
                    .rx_system = 0

                    If .err_module <> .rx_module Then .err_module = .rx_module
                End With
            Next i

            ' CAN.used is set by each decoded frame, so modules are only timed out once the bus
            ' has carried some traffic.
            If CAN.used And Not comm_fail Then
                For i = 0 To 127
                    csID = i \ 8
                    With CanMod(i)
                        If .valid Then
                            ' No module is timed out while flashing_active is set. When psw is
                            ' nonzero, an expired module gets another RealTime(12) instead of
                            ' being dropped.
                            If teNow > .expired And Not flashing_active Then
                                If psw = 0 Then
                                    .valid = False
                                    .modul_exists = False
                                    may_stop_synchronizing_machines = True
                                Else
                                    .expired = RealTime(12)
                                End If
                            ElseIf Not .modul_exists Then
                                .modul_exists = True
                                may_start_synchronizing_machines = True
                            End If
                        End If
                    End With
                Next i
            End If
        End If
    End Sub
    '

    Public Sub CAN_Read_Processing()
        '
        Dim i, ii As Integer
        ' Decodes the frame in UcanRx. The identifier is split into a base (IDY And &HF80) and the
        ' sender's ch and cs. The base chooses one of three paths: flash frames go to Flash_rx;
        ' SYNC and STAT frames update the image and records; PC_RX replies acknowledge the last
        ' request.
        Dim iilo As Integer
        Dim iiLo16 As Integer
        Dim iiUp16 As Integer
        Dim iiUp16Lo4 As Integer
        Dim iiUp16Up12 As Integer
        Dim new_fun_val As Single
        Dim status_byte As Byte
        Dim IDY As Integer
        Dim IDYflash As Integer
        Dim dot_type As Integer
        '
        Dim wrk_INT16 As Short
        Dim wrk_INT32 As Integer
        Dim wrk_FLOAT As Single
        Dim wrk_b As Byte
        Dim wrk_bytes(4) As Byte
        '
        On Error Resume Next

        ' Identifiers below &H200 and empty frames are ignored.
        If UcanRx.dwID < CAN_SYNC Then Exit Sub
        If UcanRx.bDLC = 0 Then Exit Sub

        IDY = UcanRx.dwID
        '
        IDYflash = IDY And &HF80
        '
        iiUp16Lo4 = (IDY And &H70) \ 16
        iiUp16Up12 = IDY And &HF
        '
        iiLo16 = iiUp16Lo4 + 8 * iiUp16Up12
        '
        If IDYflash = FOCAN_Data Or IDYflash = FOCAN_Ctrl Then
            flashing_active = True
            flashing_mm = iiUp16Up12
            flashing_ll = iiUp16Lo4
            flashing_expired = RealTime(5)
            '
            CAN.used = True
            Flash_rx(0) = UcanRx.bDLC
            Flash_rx(1) = UcanRx.bData_1
            Flash_rx(2) = UcanRx.bData_2
            Flash_rx(3) = UcanRx.bData_3
            Flash_rx(4) = UcanRx.bData_4
            Flash_rx(5) = UcanRx.bData_5
            Flash_rx(6) = UcanRx.bData_6
            Flash_rx(7) = UcanRx.bData_7
            Flash_rx(8) = UcanRx.bData_8
            CAN.Flash_IDRx = IDY
            CAN.expired = RealTime(10.0#)
            CanFlash.valid = True
            ' While CAN.flash is False, the flashing module is also kept valid, so Scan_Machine
            ' does not drop it while it answers only with flash frames.
            If Not CAN.flash Then
                CanMod(iiLo16).expired = RealTime(12.0#)
                CanMod(iiLo16).valid = True
            End If
            Exit Sub
        End If

        ' Checked only on non-flash frames, so flashing_active clears only when other traffic
        ' arrives after flashing_expired has passed.
        If flashing_active Then
            If Now.Ticks > flashing_expired Then flashing_active = False
        End If

        If IDYflash = CAN_SYNC Or IDYflash = CAN_STAT Then
            '
            CAN.used = True
            ' CAN_rx is the same buffer that ReadFan and ReadFun decode their replies from, and
            ' each SYNC, STAT or PC_RX frame overwrites it.
            CAN_rx(0) = UcanRx.bDLC
            CAN_rx(1) = UcanRx.bData_1
            CAN_rx(2) = UcanRx.bData_2
            CAN_rx(3) = UcanRx.bData_3
            CAN_rx(4) = UcanRx.bData_4
            CAN_rx(5) = UcanRx.bData_5
            CAN_rx(6) = UcanRx.bData_6
            CAN_rx(7) = UcanRx.bData_7
            CAN_rx(8) = UcanRx.bData_8
            '
            ' Decode message variables
            Dim wrk_DLC As Integer = CAN_rx(0)
            '
            Dim wrk_code As Integer = CAN_rx(1)
            '
            status_byte = CAN_rx(2)
            '
            wrk_bytes(1) = CAN_rx(3)
            ' BitConverter reads wrk_bytes in the machine's byte order, little-endian on x86.
            ' Storing byte 4 at index 0 therefore turns the big-endian pair &H42, &H60 into the
            ' function number &H4260.
            wrk_bytes(0) = CAN_rx(4)
            Dim wrk_UI16 As Integer = BitConverter.ToUInt16(wrk_bytes, 0)
            '
            Dim ok_mod As Boolean = True
            ' Frames shorter than 4 bytes cannot carry the code, status and function number, so
            ' ok_mod rejects them.
            If iiUp16Lo4 < 0 Then ok_mod = False
            If iiUp16Lo4 > 7 Then ok_mod = False
            If iiUp16Up12 < 0 Then ok_mod = False
            If iiUp16Up12 > 15 Then ok_mod = False
            If wrk_DLC < 4 Then ok_mod = False
            If ok_mod Then
                ' A SYNC frame stores its value for module iiLo16 under the function number it
                ' carries. The code byte gives the width: 2 for a byte, 4 for 16 bits, 6 for 32
                ' bits and 8 for a float, each high byte first from byte 5.
                If IDYflash = CAN_SYNC Then
                    '===========================================
                    '^^^ SYNC commands and status
                    CAN.expired = RealTime(10.0#)
                    CanSYNC.valid = True

                    If wrk_code = 2 Then
                        wrk_b = CAN_rx(5)
                        SetFun(1, iiLo16, wrk_UI16, wrk_b)
                    ElseIf wrk_code = 4 Then
                        wrk_bytes(1) = CAN_rx(5)
                        wrk_bytes(0) = CAN_rx(6)
                        wrk_INT16 = BitConverter.ToInt16(wrk_bytes, 0)
                        SetFun(1, iiLo16, wrk_UI16, wrk_INT16)
                    ElseIf wrk_code = 6 Then
                        wrk_bytes(3) = CAN_rx(5)
                        wrk_bytes(2) = CAN_rx(6)
                        wrk_bytes(1) = CAN_rx(7)
                        wrk_bytes(0) = CAN_rx(8)
                        wrk_INT32 = BitConverter.ToInt32(wrk_bytes, 0)
                        SetFun(1, iiLo16, wrk_UI16, wrk_INT32)
                    ElseIf wrk_code = 8 Then
                        wrk_bytes(3) = CAN_rx(5)
                        wrk_bytes(2) = CAN_rx(6)
                        wrk_bytes(1) = CAN_rx(7)
                        wrk_bytes(0) = CAN_rx(8)
                        wrk_FLOAT = BitConverter.ToSingle(wrk_bytes, 0)
                        SetFun(1, iiLo16, wrk_UI16, wrk_FLOAT)
                    End If

                    ' Data_Acquisition and the refresh flags run at most once per RealTime(0.75)
                    ' interval, however many SYNC frames arrive.
                    If Now.Ticks > CanSYNC.sync_expired Then
                        '*****************************************
                        CanSYNC.sync_expired = RealTime(0.75)
                        Data_Acquisition()
                        do_refresh_Data = True
                        do_refresh_Actual = True
                        do_refresh_Program = True
                        do_refresh_Recorder = True
                        do_refresh_Controller = True
                    End If

                ElseIf IDYflash = CAN_STAT Then
                    iiLo16 = iiUp16Lo4 + 8 * iiUp16Up12
                    With CanMod(iiLo16)
                        .valid = True
                        .expired = RealTime(12.0#)
                        ' Each STAT frame renews both the module deadline and the adapter deadline
                        ' before its value is examined.
                        CAN.expired = RealTime(10.0#)
                        ' error handling on TORRIREL module
                        .status_module = status_byte
                    End With
                    ' Decodes the value by the code byte into the variable of that width. The
                    ' cases below choose which variable to use from the function number.
                    If wrk_code = 2 Then
                        wrk_b = CAN_rx(5)
                    ElseIf wrk_code = 4 Then
                        wrk_bytes(1) = CAN_rx(5)
                        wrk_bytes(0) = CAN_rx(6)
                        wrk_INT16 = BitConverter.ToInt16(wrk_bytes, 0)
                    ElseIf wrk_code = 6 Then
                        wrk_bytes(3) = CAN_rx(5)
                        wrk_bytes(2) = CAN_rx(6)
                        wrk_bytes(1) = CAN_rx(7)
                        wrk_bytes(0) = CAN_rx(8)
                        wrk_INT32 = BitConverter.ToInt32(wrk_bytes, 0)
                    ElseIf wrk_code = 8 Then
                        wrk_bytes(3) = CAN_rx(5)
                        wrk_bytes(2) = CAN_rx(6)
                        wrk_bytes(1) = CAN_rx(7)
                        wrk_bytes(0) = CAN_rx(8)
                        wrk_FLOAT = BitConverter.ToSingle(wrk_bytes, 0)
                    End If
                    '--------------------------------
                    If wrk_UI16 = &H1023 Then
                        CanMod(iiLo16).err_expired = RealTime(20.0#)
                    End If

                    ' Only frames with cs 2 are stored in the parameter image; these are mi 16 to
                    ' 23, which Get_mno maps to image 1. Frames from any other cs only update
                    ' flash_ID and flash_rev.
                    Select Case iiUp16Up12
                        Case 2
                            dot_type = 0
                            Select Case wrk_UI16
                                Case &H1023
                                    ' &H1023 carries a byte that is stored under &H11E4, not under
                                    ' its own number.
                                    SetFun(1, iiLo16, &H11E4, wrk_b)
                                    ' &H1058 holds the last status byte; TORRIREL_status is read
                                    ' back from it after every cs 2 frame.
                                    SetFun(1, iiLo16, &H1058, status_byte)

                                Case &H101A
                                    SetFun(1, iiLo16, wrk_UI16, wrk_b)
                                    SetFun(1, iiLo16, &H1058, status_byte)

                                Case &H202A
                                    ' FlashCnt counts the &H202A and &H202B replies and is capped
                                    ' at 3 after the Select.
                                    FlashCnt += 1
                                    SetFun(1, iiLo16, wrk_UI16, wrk_INT16)
                                    SetFun(1, iiLo16, &H1058, status_byte)

                                Case &H202B
                                    FlashCnt += 1
                                    SetFun(1, iiLo16, wrk_UI16, wrk_INT16)
                                    SetFun(1, iiLo16, &H1058, status_byte)

                                Case &H325A
                                    SetFun(1, iiLo16, wrk_UI16, wrk_INT32)
                                    SetFun(1, iiLo16, &H1058, status_byte)

                                Case &H325B
                                    SetFun(1, iiLo16, wrk_UI16, wrk_INT32)
                                    SetFun(1, iiLo16, &H1058, status_byte)

                                Case &H325C
                                    SetFun(1, iiLo16, wrk_UI16, wrk_INT32)
                                    SetFun(1, iiLo16, &H1058, status_byte)

                                Case &H325D
                                    SetFun(1, iiLo16, wrk_UI16, wrk_INT32)
                                    SetFun(1, iiLo16, &H1058, status_byte)

                                ' Each parameter in these lists adds one to StatCnt, which drives
                                ' the percentage labels below.
                                Case &H1273, &H1274, &H1275, &H1276, &H1277, &H1278, &H1279, &H127A, &H127B, &H127C, &H127D, &H127E, &H127F, &H1280, &H1281, &H1282, &H1283, &H1284, &H1285, &H1287, &H1288, &H1289, &H128A, &H128B, &H128C, &H128D, &H128E, &H128F, &H1290, &H1291, &H1292, &H1293, &H1294, &H1295, &H1296, &H1297, &H1298, &H1299
                                    StatCnt += 1
                                    SetFun(1, iiLo16, wrk_UI16, wrk_b)

                                Case &H4366, &H4367, &H4368, &H4369, &H436A, &H436B, &H436C, &H436D, &H436E, &H436F, &H4370, &H4371, &H4372, &H4373, &H4374, &H4375, &H4376, &H4377, &H4378, &H437A, &H437B, &H437C, &H437D, &H437E, &H437F, &H4380, &H4381, &H4382, &H4383, &H4384, &H4385, &H4386, &H4387, &H4388, &H4389, &H438A, &H438B, &H438C, &H439B, &H439C, &H439D, &H439E
                                    StatCnt += 1
                                    SetFun(1, iiLo16, wrk_UI16, wrk_FLOAT)

                                Case &H239F, &H23A0, &H23A1, &H23A2, &H23A3, &H23A4, &H23A5, &H23A6
                                    StatCnt += 1
                                    SetFun(1, iiLo16, wrk_UI16, wrk_INT16)

                                Case &H4410, &H4411
                                    StatCnt += 1
                                    SetFun(1, iiLo16, wrk_UI16, wrk_FLOAT)

                                Case &H43B1
                                    SetFun(1, iiLo16, wrk_UI16, wrk_FLOAT)
                                    ' The status bytes of these four floats go to Cx_stat(0..3) in
                                    ' number order.
                                    Cx_stat(0) = status_byte
                                Case &H43B2
                                    SetFun(1, iiLo16, wrk_UI16, wrk_FLOAT)
                                    Cx_stat(1) = status_byte
                                Case &H43B3
                                    SetFun(1, iiLo16, wrk_UI16, wrk_FLOAT)
                                    Cx_stat(2) = status_byte
                                Case &H43B4
                                    SetFun(1, iiLo16, wrk_UI16, wrk_FLOAT)
                                    Cx_stat(3) = status_byte

                                Case &H43AC
                                    ' These four values, and the four Cx_Incr values below, are
                                    ' kept only in those arrays and not in the parameter image.
                                    Cx_Wiso(0) = wrk_FLOAT
                                Case &H43AD
                                    Cx_Wiso(1) = wrk_FLOAT
                                Case &H43AE
                                    Cx_Wiso(2) = wrk_FLOAT
                                Case &H43AF
                                    Cx_Wiso(3) = wrk_FLOAT

                                Case &H43A8
                                    Cx_Incr(0) = wrk_FLOAT
                                Case &H43A9
                                    Cx_Incr(1) = wrk_FLOAT
                                Case &H43AA
                                    Cx_Incr(2) = wrk_FLOAT
                                Case &H43AB
                                    Cx_Incr(3) = wrk_FLOAT

                                ' &H425F keeps its status under &H133E. The following numbers pair
                                ' each value with its own status slot, from &H4260 with &H133F up
                                ' to &H426F with &H134E.
                                Case &H425F
                                    SetFun(1, iiLo16, wrk_UI16, wrk_FLOAT)
                                    SetFun(1, iiLo16, &H133E, status_byte)

                                Case &H4260
                                    ' get_dYdt returns the change from the stored value and then
                                    ' stores the new value. For example, a stored 20.5 and a
                                    ' received 21.0 give 0.5.
                                    new_fun_val = get_dYdt(iiLo16, wrk_UI16, wrk_FLOAT, &H133F, status_byte)
                                    dot_type = cTx
                                Case &H4261
                                    new_fun_val = get_dYdt(iiLo16, wrk_UI16, wrk_FLOAT, &H1340, status_byte)
                                    dot_type = cTx
                                Case &H4262
                                    new_fun_val = get_dYdt(iiLo16, wrk_UI16, wrk_FLOAT, &H1341, status_byte)
                                    dot_type = cTx
                                Case &H4263
                                    new_fun_val = get_dYdt(iiLo16, wrk_UI16, wrk_FLOAT, &H1342, status_byte)
                                    dot_type = cTx
                                Case &H4264
                                    new_fun_val = get_dYdt(iiLo16, wrk_UI16, wrk_FLOAT, &H1343, status_byte)
                                    dot_type = cTx
                                Case &H4265
                                    new_fun_val = get_dYdt(iiLo16, wrk_UI16, wrk_FLOAT, &H1344, status_byte)
                                    dot_type = cTx
                                Case &H4266
                                    new_fun_val = get_dYdt(iiLo16, wrk_UI16, wrk_FLOAT, &H1345, status_byte)
                                    dot_type = cTx
                                Case &H4267
                                    new_fun_val = get_dYdt(iiLo16, wrk_UI16, wrk_FLOAT, &H1346, status_byte)
                                    dot_type = cTx
                                Case &H4268
                                    new_fun_val = get_dYdt(iiLo16, wrk_UI16, wrk_FLOAT, &H1347, status_byte)
                                    dot_type = cTx
                                Case &H4269
                                    new_fun_val = get_dYdt(iiLo16, wrk_UI16, wrk_FLOAT, &H1348, status_byte)
                                    dot_type = cTx
                                Case &H426A
                                    new_fun_val = get_dYdt(iiLo16, wrk_UI16, wrk_FLOAT, &H1349, status_byte)
                                    dot_type = cTx
                                Case &H426B
                                    new_fun_val = get_dYdt(iiLo16, wrk_UI16, wrk_FLOAT, &H134A, status_byte)
                                    dot_type = cTx
                                Case &H426C
                                    new_fun_val = get_dYdt(iiLo16, wrk_UI16, wrk_FLOAT, &H134B, status_byte)
                                    dot_type = cTx
                                Case &H426D
                                    new_fun_val = get_dYdt(iiLo16, wrk_UI16, wrk_FLOAT, &H134C, status_byte)
                                    dot_type = cTx
                                Case &H426E
                                    new_fun_val = get_dYdt(iiLo16, wrk_UI16, wrk_FLOAT, &H134D, status_byte)
                                    dot_type = cTx
                                Case &H426F
                                    new_fun_val = get_dYdt(iiLo16, wrk_UI16, wrk_FLOAT, &H134E, status_byte)
                                    dot_type = cTx

                                ' The two cPx values share status slots &H134F and &H1350 with the
                                ' cPmax and cdPmax values in the same position.
                                Case &H4270
                                    SetFun(1, iiLo16, wrk_UI16, wrk_FLOAT)
                                    SetFun(1, iiLo16, &H134F, status_byte)
                                    dot_type = cPx
                                Case &H4271
                                    SetFun(1, iiLo16, wrk_UI16, wrk_FLOAT)
                                    SetFun(1, iiLo16, &H1350, status_byte)
                                    dot_type = cPx

                                Case &H429B
                                    SetFun(1, iiLo16, wrk_UI16, wrk_FLOAT)
                                    SetFun(1, iiLo16, &H134F, status_byte)
                                    dot_type = cPmax
                                Case &H429C
                                    SetFun(1, iiLo16, wrk_UI16, wrk_FLOAT)
                                    SetFun(1, iiLo16, &H1350, status_byte)
                                    dot_type = cPmax

                                Case &H4417
                                    SetFun(1, iiLo16, wrk_UI16, wrk_FLOAT)
                                    SetFun(1, iiLo16, &H134F, status_byte)
                                    dot_type = cdPmax
                                Case &H4418
                                    SetFun(1, iiLo16, wrk_UI16, wrk_FLOAT)
                                    SetFun(1, iiLo16, &H1350, status_byte)
                                    dot_type = cdPmax

                                Case &H2392, &H2393, &H2394, &H2395, &H2396, &H2397, &H2398, &H2399
                                    SetFun(1, iiLo16, wrk_UI16, wrk_INT16)

                                Case &H3258
                                    SetFun(1, iiLo16, wrk_UI16, wrk_INT32)

                                    ' Serial and unit numbers are mirrored into TORRIREL_serial
                                    ' and TORRIREL_unit. User_modified is set only when the value
                                    ' actually changes.
                                    If TORRIREL_serial <> wrk_INT32 Then
                                        TORRIREL_serial = wrk_INT32
                                        User_modified = True
                                    End If

                                Case &H3259
                                    SetFun(1, iiLo16, wrk_UI16, wrk_INT32)

                                    If TORRIREL_unit <> wrk_INT32 Then
                                        TORRIREL_unit = wrk_INT32
                                        User_modified = True
                                    End If

                                ' Numbers not listed are stored at the width given by their code
                                ' byte.
                                Case Else
                                    If wrk_code = 2 Then
                                        SetFun(1, iiLo16, wrk_UI16, wrk_b)
                                    ElseIf wrk_code = 4 Then
                                        SetFun(1, iiLo16, wrk_UI16, wrk_INT16)
                                    ElseIf wrk_code = 6 Then
                                        SetFun(1, iiLo16, wrk_UI16, wrk_INT32)
                                    ElseIf wrk_code = 8 Then
                                        SetFun(1, iiLo16, wrk_UI16, wrk_FLOAT)
                                    End If

                            End Select
                            '--------------------------------------
                            ' mark progress for parameter reading
                            If FlashCnt > 3 Then FlashCnt = 3

                            ' While StatCnt is below 100, it is shown as a percentage on each form
                            ' whose Show flag is set. At 100 it is pinned, and each form's labels
                            ' are hidden once by clearing its Show flag.
                            If StatCnt < 100 Then
                                If ShowMainParamCnt Then
                                    S8_MAIN.lbLoaded.Text = StatCnt & "%"
                                    S8_MAIN.lbLoaded.Visible = True
                                    S8_MAIN.lbParam.Visible = True
                                End If
                                If ShowWorkParamCnt Then
                                    S8_WORK.lbLoaded.Text = StatCnt & "%"
                                    S8_WORK.lbLoaded.Visible = True
                                    S8_WORK.lbParam.Visible = True
                                End If
                            Else
                                StatCnt = 100
                                If ShowMainParamCnt Then
                                    ShowMainParamCnt = False
                                    S8_MAIN.lbLoaded.Visible = False
                                    S8_MAIN.lbParam.Visible = False
                                End If
                                If ShowWorkParamCnt Then
                                    ShowWorkParamCnt = False
                                    S8_WORK.lbLoaded.Visible = False
                                    S8_WORK.lbParam.Visible = False
                                End If
                            End If
                            '
                            TORRIREL_status = GetFunInt(1, iiLo16, &H1058)
                            ' dot_type feeds the value into the record of each valid instance, for
                            ' every Hitem slot whose fun_Y matches the function number.
                            Select Case dot_type
                                Case cTx
                                    ' Values are clamped to -100..1000. vMean and cnt_mean hold a
                                    ' running sum and a count, and vMax keeps the largest value
                                    ' seen.
                                    For i = 1 To 4
                                        If Inst(i).valid Then
                                            For ii = 0 To 31
                                                If wrk_UI16 = Hitem(i, ii).fun_Y Then
                                                    iilo = Hitem(i, ii).icrec  'parameter position within record
                                                    tCRec(i).vStatus(iilo) = status_byte

                                                    ' The clamp rewrites wrk_FLOAT itself, so later
                                                    ' matches in the same loop see the clamped value.
                                                    If wrk_FLOAT > 1000 Then wrk_FLOAT = 1000
                                                    If wrk_FLOAT < -100 Then wrk_FLOAT = -100

                                                    If tCRec(i).vMax(iilo) < wrk_FLOAT Then tCRec(i).vMax(iilo) = wrk_FLOAT
                                                    tCRec(i).vMean(iilo) += wrk_FLOAT

                                                    tCRec(i).vdYdt(iilo) = new_fun_val

                                                    tCRec(i).valid_dYdt(iilo) = True
                                                    tCRec(i).valid_mean(iilo) = True
                                                    tCRec(i).valid_max(iilo) = True

                                                    tCRec(i).cnt_mean(iilo) += 1
                                                End If
                                            Next ii
                                        End If
                                    Next i
                                Case cPx
                                    For i = 1 To 4
                                        If Inst(i).valid Then
                                            For ii = 0 To 31
                                                If wrk_UI16 = Hitem(i, ii).fun_Y Then
                                                    iilo = Hitem(i, ii).icrec  'parameter position within record
                                                    tCRec(i).vStatus(iilo) = status_byte

                                                    If wrk_FLOAT > 1000 Then wrk_FLOAT = 1000
                                                    If wrk_FLOAT < -100 Then wrk_FLOAT = -100

                                                    tCRec(i).vMean(iilo) += wrk_FLOAT
                                                    tCRec(i).valid_mean(iilo) = True
                                                    tCRec(i).cnt_mean(iilo) += 1
                                                End If
                                            Next ii
                                        End If
                                    Next i

                                Case cPmax
                                    For i = 1 To 4
                                        If Inst(i).valid Then
                                            For ii = 0 To 31
                                                ' Each cPmax value lands in the slot whose fun_Y is
                                                ' its cPx partner: &H429B in the &H4270 slot and
                                                ' &H429C in the &H4271 slot. And binds tighter than
                                                ' Or, so each pair is tested as a unit.
                                                If Hitem(i, ii).fun_Y = &H4270 And wrk_UI16 = &H429B Or Hitem(i, ii).fun_Y = &H4271 And wrk_UI16 = &H429C Then
                                                    iilo = Hitem(i, ii).icrec   'parameter position within record
                                                    tCRec(i).vStatus(iilo) = status_byte

                                                    If wrk_FLOAT > 1000 Then wrk_FLOAT = 1000
                                                    If wrk_FLOAT < -100 Then wrk_FLOAT = -100

                                                    tCRec(i).vMax(iilo) = wrk_FLOAT
                                                    tCRec(i).valid_max(iilo) = True
                                                End If
                                            Next ii
                                        End If
                                    Next i

                                Case cdPmax
                                    For i = 1 To 4
                                        If Inst(i).valid Then
                                            For ii = 0 To 31
                                                If Hitem(i, ii).fun_Y = &H4270 And wrk_UI16 = &H4417 Or Hitem(i, ii).fun_Y = &H4271 And wrk_UI16 = &H4418 Then
                                                    iilo = Hitem(i, ii).icrec   'parameter position within record
                                                    tCRec(i).vStatus(iilo) = status_byte

                                                    ' Rate maxima are clamped to -100..5000, a wider
                                                    ' upper bound than the other values get.
                                                    If wrk_FLOAT > 5000 Then wrk_FLOAT = 5000
                                                    If wrk_FLOAT < -100 Then wrk_FLOAT = -100

                                                    tCRec(i).vdYdt(iilo) = wrk_FLOAT
                                                    tCRec(i).valid_dYdt(iilo) = True
                                                End If
                                            Next ii
                                        End If
                                    Next i

                            End Select

                        Case Else
                            ' For cs values other than 2, only the flash id and revision are taken
                            ' from the frame.
                            If wrk_UI16 = &H202A Then
                                CanMod(iiLo16).flash_ID = wrk_INT16

                            ElseIf wrk_UI16 = &H202B Then
                                CanMod(iiLo16).flash_rev = wrk_INT16

                            End If
                    End Select
                End If
                '
            End If   'ok_mod
            '
        ElseIf IDYflash = PC_RX Then
            '^^^ Acknowledge reply as module number ^^^^
            CAN.used = True
            '
            CAN_rx(0) = UcanRx.bDLC
            CAN_rx(1) = UcanRx.bData_1
            CAN_rx(2) = UcanRx.bData_2
            CAN_rx(3) = UcanRx.bData_3
            CAN_rx(4) = UcanRx.bData_4
            CAN_rx(5) = UcanRx.bData_5
            CAN_rx(6) = UcanRx.bData_6
            CAN_rx(7) = UcanRx.bData_7
            CAN_rx(8) = UcanRx.bData_8
            '
            If IDY = CAN.IDRx Then
                CAN.expired = RealTime(10.0#)
                If CAN_rx(1) = (CAN_tx(1) Or 128) And CAN_rx(2) = CAN_tx(2) Then
                    CanPC.valid = True
                End If
            End If
        End If
        '
    End Sub
    '

    Private Function get_dYdt(ByVal mi As Integer, ByVal FUNfloat As Integer, ByVal dFloat As Single, ByVal FUNstatus As Integer, ByVal status As Byte) As Single
        '
        On Error Resume Next
        '
        get_dYdt = dFloat - GetFun(1, mi, FUNfloat)
        ' The difference is taken before the new value is stored, so each call returns the change
        ' since the previous value held under the same number. GetFun has already clamped infinite
        ' or NaN stored values at that point.
        SetFun(1, mi, FUNfloat, dFloat)
        SetFun(1, mi, FUNstatus, status)
        '
    End Function

    ''' <summary>
    ''' Schedules samples for each valid instance recording in mode 2. When next_date has passed, it
    ''' advances by one sampling interval and writes a dot; if more than one interval was missed, it
    ''' either restarts the schedule or skips ahead and writes catch-up dots. Called from the SYNC
    ''' handling of CAN_Read_Processing at most once per RealTime(0.75).
    ''' </summary>
    Public Sub Data_Acquisition()
        '
        Dim i As Integer
        Dim sDelay As Double
        Dim done_sync As Boolean = False
        '
        On Error Resume Next
        For i = 1 To 4
            If Inst(i).valid Then
                If Hmach(i).RecMode = 2 Then
                    If Hmach(i).next_date < Now Then
                        sDelay = Hmach(i).sampling
                        ' Advancing from the old date instead of from Now keeps the samples on a
                        ' fixed grid as long as they run at most one interval late.
                        Hmach(i).next_date = Hmach(i).next_date.AddSeconds(sDelay)
                        '
                        ' sampling time missed ?
                        If Hmach(i).next_date >= Now Then
                            ' S8_Write_Dot is called with 2 for a regular sample and with 1 when
                            ' the schedule was too far behind to catch up.
                            S8_Write_Dot(i, 2)
                        Else
                            '
                            ' when more than a single date missed
                            ' acquire sync-signal AND measured values
                            Dim lDot As Integer = Hmach(i).last_rec
                            ' The catch-up only runs when last_rec is a record index from 0 to
                            ' 7200. Otherwise next_date stays in the past and the next call tries
                            ' again.
                            If 0 <= lDot And lDot <= 7200 Then
                                '
                                If CRec(i, lDot).csType = 1 Then
                                    ' If the last record has csType 1, no catch-up dot is written
                                    ' and the schedule simply restarts one interval from now.
                                    Hmach(i).next_date = Now.AddSeconds(sDelay)
                                Else
                                    ' The skip is twice the interval but at least 6 seconds.
                                    ' Example: sampling 1 s with next_date 10 s behind now. Adding
                                    ' 1 leaves it 9 s behind and adding 6 leaves it 3 s behind, so
                                    ' one mode 1 dot is written and the schedule restarts from
                                    ' now.
                                    If 2.0# * sDelay < 6.0# Then
                                        Hmach(i).next_date = Hmach(i).next_date.AddSeconds(6.0#)
                                    Else
                                        Hmach(i).next_date = Hmach(i).next_date.AddSeconds(2.0# * sDelay)
                                    End If
                                    If Hmach(i).next_date < Now Then
                                        S8_Write_Dot(i, 1)
                                        Hmach(i).next_date = Now.AddSeconds(sDelay)
                                    Else
                                        ' When the skip lands in the future, two regular dots are
                                        ' written. Example: sampling 1 s and 3.5 s behind. Adding
                                        ' 1 and then 6 lands 3.5 s ahead.
                                        S8_Write_Dot(i, 2)
                                        S8_Write_Dot(i, 2)
                                    End If
                                End If
                                '
                            End If
                        End If
                    End If   'Hmach(i).next_date < Now
                End If   'Hmach(i).RecMode = 2
                '
            End If   'Inst(i).valid
        Next i   'For i = 1 To 4
        '
    End Sub

    ''' <summary>
    ''' Records an error for module mi in its pass collector and keeps only the largest. Codes from
    ''' 200 (&amp;HC8) up go to rx_system and lower codes to rx_module; for example, 210 replaces a
    ''' stored 205. The stored byte is errno And &amp;HFF.
    ''' </summary>
    Public Sub Collect_errors(ByVal mi As Integer, ByVal errno As Integer)
        '
        On Error Resume Next
        If errno >= &HC8S Then
            If CanMod(mi).rx_system < errno Then CanMod(mi).rx_system = errno And &HFF
        Else
            If CanMod(mi).rx_module < errno Then CanMod(mi).rx_module = errno And &HFF
        End If
    End Sub
    '

    Public Sub CAN_ReadBuffer()
        '
        If commBusy Then Exit Sub
        ' The flag is checked and set before polling so that a poll never starts while another
        ' exchange holds commBusy. In cRS232 state nothing is polled.
        commBusy = True
        If commState = cPeak Then
            Peak_Interface(0)
        ElseIf commState = cSimulated Then
            CAN_ReadBuffer_Simulated()
        End If

        commBusy = False
    End Sub
    '

    Public Function Get_mno(ByVal mi As Integer) As Integer
        '
        Dim sid As Integer
        '
        sid = mi \ 8

        ' Only indices 16 to 23 (cs 2) map to image 1; every other index uses image 0. For
        ' example, 19 gives 1 and 5 gives 0.
        Get_mno = 0
        Select Case sid
            Case 2
                Get_mno = 1
        End Select
        '
    End Function

    ''' <summary>
    ''' Inverse of Get_mno for channel ll: image 1 adds 16, so Get_mi(3, 1) is 19. Any other mno
    ''' returns ll unchanged.
    ''' </summary>
    Public Function Get_mi(ByVal ll As Integer, ByVal mno As Integer) As Integer
        '
        Dim l As Integer
        '
        l = ll
        Select Case mno
            Case 1
                l = ll + 16
        End Select
        Get_mi = l
        '
    End Function
    '

    Public Function ReadFanTask(ByVal mi As Integer, ByVal gVxPx As Integer, ByVal gVPii As Integer) As Boolean
        '
        If commBusy Then commBusy_wait()
        ' Runs ReadFan under the commBusy flag. If the flag is still set after commBusy_wait gives
        ' up, the read is not attempted, comm becomes failcom and the result is False.
        ' ReadFunTask, SendFanTask and SendFunTask follow the same pattern.
        If commBusy Then
            comm = failcom
            ReadFanTask = False
        Else
            commBusy = True
            ReadFanTask = ReadFan(mi, gVxPx, gVPii)
            commBusy = False
        End If
        '
    End Function
    '

    Public Function ReadFunTask(ByVal mi As Integer, ByVal gFUN As Integer) As Boolean
        '
        If commBusy Then commBusy_wait()
        If commBusy Then
            comm = failcom
            ReadFunTask = False
        Else
            commBusy = True
            ReadFunTask = ReadFun(mi, gFUN)
            commBusy = False
        End If
        '
    End Function
    '

    Public Function SendFanTask(ByVal mi As Integer, ByVal sVxPx As Integer, ByVal sVPii As Integer, ByVal num As Object) As Boolean
        '
        If commBusy Then commBusy_wait()
        If commBusy Then
            comm = failcom
            SendFanTask = False
        Else
            commBusy = True
            SendFanTask = SendFan(mi, sVxPx, sVPii, num)
            commBusy = False
        End If
        '
    End Function
    '

    Public Sub commBusy_wait()
        '
        Dim teDelta As Long
        '
        If commState = cSimulated Then
            ' In simulated mode the flag is forced clear instead of being waited for.
            commBusy = False
            Exit Sub
        End If
        '
        Select Case CAN.type
            Case tPeakUSB
                ' Waits until RealTime(0.8) for PEAK USB and PCI adapters and RealTime(0.1) for
                ' other types, pumping window messages so the holder of commBusy can finish. The
                ' loop also ends on timeout, so the caller must check commBusy again.
                teDelta = RealTime(0.8)
            Case tPeakPCI
                teDelta = RealTime(0.8)
            Case Else
                teDelta = RealTime(0.1)
        End Select
        '
        Do
            Application.DoEvents()
        Loop While commBusy And teDelta > Now.Ticks
        '
    End Sub
    '

    Public Function SendFunTask(ByVal mi As Integer, ByVal sFUN As Integer, ByVal num As Object) As Boolean
        '
        If commBusy Then commBusy_wait()
        If commBusy Then
            comm = failcom
            SendFunTask = False
        Else
            commBusy = True
            SendFunTask = SendFun(mi, sFUN, num)
            commBusy = False
        End If
        '
    End Function
    '

    Public Function ReadFan(ByVal mi As Integer, ByVal gVxPx As Integer, ByVal gVPii As Integer) As Boolean
        '
        On Error Resume Next
        '
        Dim i, ii, cs, ch As Integer
        Dim tx_code As Byte
        '
        comm = ok
        ' Reads a value by raw address. gVxPx picks the width and the request code, gVPii is sent
        ' as a 16-bit address, and the reply is decoded from CAN_rx(5..8) into the com* globals.
        ' In cRS232 state, or with an unknown gVxPx, nothing is sent and False is returned.
        If commState = cRS232 Then
            comm = failcom
        End If

        ' mi splits into cs and ch. For example, mi 19 gives cs 2 and ch 3, so the request goes to
        ' PC_TX + 3 * 16 + 2 = &H4B2.
        cs = mi \ 8
        ch = mi Mod 8
        If ch < 0 Or ch > 7 Then comm = failcom
        If cs < 0 Or cs > 15 Then comm = failcom
        '
        Select Case gVxPx
            ' Values 1, 2, 3 and 7 select byte, 16-bit, 32-bit and float reads with codes &H50 to
            ' &H5C; values 4, 5, 6 and 8 select the same widths with codes &H60 to &H6C. Any other
            ' value fails with failcom.
            Case 1
                ii = 1
                tx_code = &H50  'v/10/30/50
            Case 2
                ii = 2
                tx_code = &H54  'vb/11
            Case 3
                ii = 4
                tx_code = &H58
            Case 7
                ii = 4     'vo/17
                tx_code = &H5C
            Case 4
                ii = 1
                tx_code = &H60
            Case 5
                ii = 2
                tx_code = &H64
            Case 6
                ii = 4
                tx_code = &H68
            Case 8
                ii = 4     'po/18
                tx_code = &H6C
            Case Else
                comm = failcom
        End Select
        '
        If commState = cPeak And comm = ok Then
            ' IDRx is set before sending, so the PC_RX branch of CAN_Read_Processing accepts only
            ' this module's reply.
            CAN.IDTx = PC_TX + ch * 16 + cs
            CAN.IDRx = PC_RX + ch * 16 + cs
            If comm = ok Then
                Dim wrk_VPii(4) As Byte
                ' GetBytes gives little-endian bytes, so index 1 goes into byte 3 to send the
                ' address high byte first. Only the low 16 bits of gVPii are sent.
                wrk_VPii = BitConverter.GetBytes(gVPii)
                CAN_tx(1) = tx_code
                CAN_tx(2) = myPCID
                CAN_tx(3) = wrk_VPii(1)
                CAN_tx(4) = wrk_VPii(0)
                CAN_tx(0) = 4
                '
                For i = 0 To 1
                    ' Peak_Interface(2) is tried at most twice, stopping at the first ok. CAN.comm
                    ' from the last attempt becomes the result.
                    Peak_Interface(2)
                    If CAN.comm = ok Then Exit For
                Next i
                comm = CAN.comm
            End If
        ElseIf commState = cSimulated And comm = ok Then
            ' In simulated mode GetCAN_simulated gets the same addressing, and the decoding below
            ' reads CAN_rx just as it would a real reply.
            GetCAN_simulated(ch, cs, gVxPx, gVPii)
        End If
        '
        If comm = ok Then
            Dim wrk_bytes(4) As Byte
            Select Case gVxPx
                ' A byte result is copied into every com* field. For example, CAN_rx(5) = &HAB
                ' gives comByte 171 and comHx AB.
                Case 1, 4
                    comByte = CAN_rx(5)
                    comShort = CAN_rx(5)
                    comInt32 = CAN_rx(5)
                    comSingle = CAN_rx(5)
                    comHx = Stuff(Hex(comByte), 2)

                ' 16-bit results are signed. For example, bytes &HFF, &HFE give comShort -2 and
                ' comHx FFFE.
                Case 2, 5
                    wrk_bytes(1) = CAN_rx(5)
                    wrk_bytes(0) = CAN_rx(6)
                    comByte = CAN_rx(6)
                    comShort = BitConverter.ToInt16(wrk_bytes, 0)
                    comInt32 = BitConverter.ToInt16(wrk_bytes, 0)
                    comSingle = BitConverter.ToInt16(wrk_bytes, 0)
                    comHx = Stuff(Hex(comShort), 4)

                ' For 32-bit reads, comShort takes only the low 16 bits and comSingle the integer
                ' value converted to a float.
                Case 3, 6
                    wrk_bytes(3) = CAN_rx(5)
                    wrk_bytes(2) = CAN_rx(6)
                    wrk_bytes(1) = CAN_rx(7)
                    wrk_bytes(0) = CAN_rx(8)
                    comByte = CAN_rx(8)
                    comShort = BitConverter.ToInt16(wrk_bytes, 0)
                    comInt32 = BitConverter.ToInt32(wrk_bytes, 0)
                    comSingle = BitConverter.ToInt32(wrk_bytes, 0)
                    comHx = Stuff(Hex(comInt32), 8)

                ' Float reads leave comByte and comShort at 0 and report the raw bit pattern in
                ' comInt32 and comHx.
                Case 7, 8
                    wrk_bytes(3) = CAN_rx(5)
                    wrk_bytes(2) = CAN_rx(6)
                    wrk_bytes(1) = CAN_rx(7)
                    wrk_bytes(0) = CAN_rx(8)
                    comSingle = BitConverter.ToSingle(wrk_bytes, 0)
                    comByte = 0
                    comShort = 0
                    comInt32 = BitConverter.ToInt32(wrk_bytes, 0)
                    comHx = Stuff(Hex(comInt32), 8)
            End Select
            ReadFan = True
        Else
            comByte = 0
            comShort = 0
            comInt32 = 0
            comHx = ""
            ReadFan = False
        End If
        '
    End Function
    '
    '-----------------------------------------------------------------

    Public Function ReadFun(ByVal mi As Integer, ByVal gFUN As Integer) As Boolean
        '
        Dim i As Integer
        Dim ii As Integer
        Dim cs, ch As Integer
        Dim wrk_bytes(4) As Byte
        Dim wrk_VPii(4) As Byte
        Dim funcF As Integer
        Dim funcI As Integer
        Dim tx_code As Byte
        Dim wrk_Single As Single

        On Error Resume Next
        '
        comm = ok
        ' Reads a parameter by function number. gFUN And &H7000 gives the type (&H1000 byte,
        ' &H2000 16-bit, &H3000 32-bit, &H4000 float), which picks request code &H40, &H44, &H48
        ' or &H4C. A successful value is returned in the com* globals and also written to the
        ' image through SetFun.
        If commState = cRS232 Then
            comm = failcom
        End If
        '
        cs = mi \ 8
        ch = mi Mod 8
        If ch < 0 Or ch > 7 Then comm = failcom
        If cs < 0 Or cs > 15 Then comm = failcom
        '
        funcI = gFUN And &H7000  'FunTyp = mid1000 + mid100
        ' For example, &H4260 gives type &H4000 and index &H260. The whole gFUN, type bits
        ' included, is sent in bytes 3 and 4.
        funcF = gFUN And &HFFF
        '
        If commState = cPeak And comm = ok Then
            CAN.IDTx = PC_TX + ch * 16 + cs
            CAN.IDRx = PC_RX + ch * 16 + cs
            Select Case funcI
                Case &H1000S
                    tx_code = &H40S
                Case &H2000S
                    tx_code = &H44S
                Case &H3000S
                    tx_code = &H48S
                Case &H4000S
                    tx_code = &H4CS
            End Select
            '
            If comm = ok Then
                wrk_VPii = BitConverter.GetBytes(gFUN)
                CAN_tx(0) = 4
                CAN_tx(1) = tx_code
                CAN_tx(2) = myPCID
                CAN_tx(3) = wrk_VPii(1)
                CAN_tx(4) = wrk_VPii(0)
                For i = 0 To 1
                    Peak_Interface(2)
                    If CAN.comm = ok Then Exit For
                Next i
                comm = CAN.comm
            End If
        ElseIf commState = cSimulated And comm = ok Then
            ' In simulated mode the image value is laid into CAN_rx high byte first, so the shared
            ' decoding below runs unchanged and writes the same value back.
            Select Case funcI
                Case &H1000S
                    ii = GetFunInt(1, mi, gFUN)
                    wrk_bytes = BitConverter.GetBytes(ii)
                    CAN_rx(5) = wrk_bytes(0)
                Case &H2000S
                    ii = GetFunInt(1, mi, gFUN)
                    wrk_bytes = BitConverter.GetBytes(ii)
                    CAN_rx(5) = wrk_bytes(1)
                    CAN_rx(6) = wrk_bytes(0)
                Case &H3000S
                    ii = GetFunInt(1, mi, gFUN)
                    wrk_bytes = BitConverter.GetBytes(ii)
                    CAN_rx(5) = wrk_bytes(3)
                    CAN_rx(6) = wrk_bytes(2)
                    CAN_rx(7) = wrk_bytes(1)
                    CAN_rx(8) = wrk_bytes(0)
                Case &H4000S
                    wrk_Single = GetFun(1, mi, gFUN)
                    wrk_bytes = BitConverter.GetBytes(wrk_Single)
                    CAN_rx(5) = wrk_bytes(3)
                    CAN_rx(6) = wrk_bytes(2)
                    CAN_rx(7) = wrk_bytes(1)
                    CAN_rx(8) = wrk_bytes(0)
            End Select
        End If
        '
        If comm = ok Then
            Select Case funcI
                Case &H1000S
                    comByte = CAN_rx(5)
                    comShort = CAN_rx(5)
                    comInt32 = CAN_rx(5)
                    comSingle = CAN_rx(5)
                    comHx = Stuff(Hex(comByte), 2)
                    SetFun(1, mi, gFUN, comByte)
                Case &H2000S
                    wrk_bytes(1) = CAN_rx(5)
                    wrk_bytes(0) = CAN_rx(6)
                    comByte = CAN_rx(6)
                    comShort = BitConverter.ToInt16(wrk_bytes, 0)
                    comInt32 = BitConverter.ToInt16(wrk_bytes, 0)
                    comSingle = BitConverter.ToInt16(wrk_bytes, 0)
                    comHx = Stuff(Hex(comShort), 4)
                    SetFun(1, mi, gFUN, comShort)
                Case &H3000S
                    wrk_bytes(3) = CAN_rx(5)
                    wrk_bytes(2) = CAN_rx(6)
                    wrk_bytes(1) = CAN_rx(7)
                    wrk_bytes(0) = CAN_rx(8)
                    comByte = CAN_rx(8)
                    comShort = BitConverter.ToInt16(wrk_bytes, 0)
                    comInt32 = BitConverter.ToInt32(wrk_bytes, 0)
                    comSingle = BitConverter.ToInt32(wrk_bytes, 0)
                    comHx = Stuff(Hex(comInt32), 8)
                    SetFun(1, mi, gFUN, comInt32)
                Case &H4000S
                    wrk_bytes(3) = CAN_rx(5)
                    wrk_bytes(2) = CAN_rx(6)
                    wrk_bytes(1) = CAN_rx(7)
                    wrk_bytes(0) = CAN_rx(8)
                    comSingle = BitConverter.ToSingle(wrk_bytes, 0)
                    comByte = 0
                    comShort = 0
                    comInt32 = BitConverter.ToInt32(wrk_bytes, 0)
                    comHx = Stuff(Hex(comInt32), 8)
                    ' Infinite and NaN floats are clamped to Single.MaxValue or Single.MinValue
                    ' before being stored, matching GetFun.
                    If comSingle = Single.PositiveInfinity Then
                        comSingle = Single.MaxValue
                    ElseIf comSingle = Single.NegativeInfinity Or Single.IsNaN(comSingle) Then
                        comSingle = Single.MinValue
                    End If
                    '
                    SetFun(1, mi, gFUN, comSingle)
            End Select
            ReadFun = True
        Else
            comByte = 0
            comShort = 0
            comInt32 = 0
            comHx = ""
            ReadFun = False
        End If
        '
    End Function
    '
    '-----------------------------------------------------------------

    Public Function SendFan(ByVal mi As Integer, ByVal sVxPx As Integer, ByVal sVPii As Integer, ByVal vnum As Object) As Boolean
        '
        On Error Resume Next
        '
        Dim double_val As Double
        Dim single_val As Single
        Dim wrk_single As Single
        Dim INT32_val As Integer
        '
        Dim i, ii, cs, ch As Integer
        Dim wrk_bytes(4) As Byte
        Dim wrk_vnum(4) As Byte
        Dim mytype As System.Type

        ' Converts vnum once into a 32-bit integer and a float. A Double that is NaN, infinite or
        ' outside the Single range becomes 0. A value outside the Int32 range gives INT32_val 0
        ' while single_val keeps it; for example, 3.0E9 sends 0 as an integer but 3.0E9 as a
        ' float.
        mytype = vnum.GetType()
        If mytype.Equals(GetType(Double)) Then
            double_val = vnum
            If Double.IsNaN(double_val) Then double_val = 0.0#
            If Double.IsInfinity(double_val) Then double_val = 0.0#
            If double_val > Single.MaxValue Then double_val = 0.0#
            If double_val < Single.MinValue Then double_val = 0.0#
            single_val = double_val
            If double_val > Int32.MaxValue Then double_val = 0.0#
            If double_val < Int32.MinValue Then double_val = 0.0#
            ' The implicit Double to Integer conversion rounds to nearest with ties to even, so
            ' 2.5 becomes 2 and 3.5 becomes 4.
            INT32_val = double_val
            '
        ElseIf mytype.Equals(GetType(Single)) Then
            wrk_single = vnum
            If Single.IsNaN(wrk_single) Then wrk_single = 0.0#
            If Single.IsInfinity(wrk_single) Then wrk_single = 0.0#
            single_val = wrk_single
            If wrk_single > Int32.MaxValue Then wrk_single = 0.0#
            If wrk_single < Int32.MinValue Then wrk_single = 0.0#
            INT32_val = wrk_single
        Else
            ' Any other type is converted to Integer implicitly. single_val then stays 0, so a
            ' float write of such a value sends 0.
            INT32_val = vnum
        End If
        '
        comm = ok
        If commState = cRS232 Then
            comm = failcom
        End If
        '
        cs = mi \ 8
        ch = mi Mod 8
        If ch < 0 Or ch > 7 Then comm = failcom
        If cs < 0 Or cs > 15 Then comm = failcom
        '
        If commState = cPeak And comm = ok Then
            CAN.IDTx = PC_TX + ch * 16 + cs
            CAN.IDRx = PC_RX + ch * 16 + cs
            If comm = ok Then
                ' Frame layout: byte 1 the write code, byte 2 myPCID, bytes 3 and 4 the address
                ' high byte first, then 1, 2 or 4 value bytes high byte first. The length is 4
                ' plus the value width.
                wrk_bytes = BitConverter.GetBytes(sVPii)
                CAN_tx(2) = myPCID
                CAN_tx(3) = wrk_bytes(1)
                CAN_tx(4) = wrk_bytes(0)
                '
                Select Case sVxPx
                    Case 1
                        wrk_vnum = BitConverter.GetBytes(INT32_val)
                        ' The write codes &H10, &H14, &H18, &H1C and &H20, &H24, &H28, &H2C are
                        ' ReadFan's read codes minus &H40 for the same sVxPx.
                        CAN_tx(1) = &H10S  '11
                        CAN_tx(5) = wrk_vnum(0)
                        CAN_tx(0) = 5
                    Case 4
                        wrk_vnum = BitConverter.GetBytes(INT32_val)
                        CAN_tx(1) = &H20S  '31/41
                        CAN_tx(5) = wrk_vnum(0)
                        CAN_tx(0) = 5
                    Case 2
                        wrk_vnum = BitConverter.GetBytes(INT32_val)
                        CAN_tx(1) = &H14S   '12
                        CAN_tx(5) = wrk_vnum(1)
                        CAN_tx(6) = wrk_vnum(0)
                        CAN_tx(0) = 6
                    Case 5
                        wrk_vnum = BitConverter.GetBytes(INT32_val)
                        CAN_tx(1) = &H24S  '32/42
                        CAN_tx(5) = wrk_vnum(1)
                        CAN_tx(6) = wrk_vnum(0)
                        CAN_tx(0) = 6
                    Case 3
                        wrk_vnum = BitConverter.GetBytes(INT32_val)
                        CAN_tx(1) = &H18S   '13
                        CAN_tx(5) = wrk_vnum(3)
                        CAN_tx(6) = wrk_vnum(2)
                        CAN_tx(7) = wrk_vnum(1)
                        CAN_tx(8) = wrk_vnum(0)
                        CAN_tx(0) = 8
                    Case 6
                        wrk_vnum = BitConverter.GetBytes(INT32_val)
                        CAN_tx(1) = &H28S
                        CAN_tx(5) = wrk_vnum(3)
                        CAN_tx(6) = wrk_vnum(2)
                        CAN_tx(7) = wrk_vnum(1)
                        CAN_tx(8) = wrk_vnum(0)
                        CAN_tx(0) = 8
                    Case 7
                        wrk_vnum = BitConverter.GetBytes(single_val)
                        CAN_tx(1) = &H1CS   '17
                        CAN_tx(5) = wrk_vnum(3)
                        CAN_tx(6) = wrk_vnum(2)
                        CAN_tx(7) = wrk_vnum(1)
                        CAN_tx(8) = wrk_vnum(0)
                        CAN_tx(0) = 8
                    Case 8
                        wrk_vnum = BitConverter.GetBytes(single_val)
                        CAN_tx(1) = &H2CS   '18
                        CAN_tx(5) = wrk_vnum(3)
                        CAN_tx(6) = wrk_vnum(2)
                        CAN_tx(7) = wrk_vnum(1)
                        CAN_tx(8) = wrk_vnum(0)
                        CAN_tx(0) = 8
                    Case Else
                        comm = failcom
                End Select
                '
                If comm = ok Then
                    For i = 0 To 1
                        Peak_Interface(2)
                        If CAN.comm = ok Then Exit For
                    Next i
                    comm = CAN.comm
                End If
            End If
        ElseIf commState = cSimulated And comm = ok Then
            ' In simulated mode sVPii is passed to SetFun as a function number, and SetFun applies
            ' its own range and type checks to it.
            SetFun(1, mi, sVPii, vnum)
        End If

        If comm = ok Then
            SendFan = True
        Else
            SendFan = False
        End If
        '
    End Function
    '
    '-----------------------------------------------------------------

    Public Function SendFun(ByVal mi As Integer, ByVal sFUN As Integer, ByVal vnum As Object) As Boolean
        '
        On Error Resume Next
        '
        Dim i As Integer
        ' Same conversion and framing as SendFan, with the write code taken from the parameter
        ' type: 0, 4, 8 or &HC. ReadFun uses this value plus &H40. The image copy is written from
        ' vnum, as in simulated mode.
        Dim FunTyp, FunIdx As Integer
        Dim cs, ch As Integer
        Dim DLCtax As Integer
        Dim ff As Byte
        Dim wrk_vnum(4) As Byte
        Dim wrk_VPii(4) As Byte
        Dim double_val As Double
        Dim single_val As Single
        Dim wrk_single As Single
        Dim INT32_val As Integer
        Dim mytype As System.Type
        '
        mytype = vnum.GetType()
        If mytype.Equals(GetType(Double)) Then
            double_val = vnum
            If Double.IsNaN(double_val) Then double_val = 0.0#
            If Double.IsInfinity(double_val) Then double_val = 0.0#
            If double_val > Single.MaxValue Then double_val = 0.0#
            If double_val < Single.MinValue Then double_val = 0.0#
            single_val = double_val
            If double_val > Int32.MaxValue Then double_val = 0.0#
            If double_val < Int32.MinValue Then double_val = 0.0#
            INT32_val = double_val
            '
        ElseIf mytype.Equals(GetType(Single)) Then
            wrk_single = vnum
            If Single.IsNaN(wrk_single) Then wrk_single = 0.0#
            If Single.IsInfinity(wrk_single) Then wrk_single = 0.0#
            single_val = wrk_single
            If wrk_single > Int32.MaxValue Then wrk_single = 0.0#
            If wrk_single < Int32.MinValue Then wrk_single = 0.0#
            INT32_val = wrk_single
        Else
            INT32_val = vnum
        End If
        '
        comm = ok
        If commState = cRS232 Then
            comm = failcom
        End If
        '
        cs = mi \ 8
        ch = mi Mod 8
        If ch < 0 Or ch > 7 Then comm = failcom
        If cs < 0 Or cs > 15 Then comm = failcom
        '
        FunTyp = sFUN And &H7000S   'FunTyp = mid1000 + mid100
        FunIdx = sFUN And &HFFF
        ' Function indices above 1099 make the call return False before anything is sent or
        ' stored.
        If FunIdx > 1099 Then Exit Function
        If commState = cPeak And comm = ok Then
            CAN.IDTx = PC_TX + ch * 16 + cs
            CAN.IDRx = PC_RX + ch * 16 + cs
            Select Case FunTyp
                Case &H1000S
                    DLCtax = 1
                    ff = &H0S
                Case &H2000S
                    DLCtax = 2
                    ff = &H4S
                Case &H3000S
                    DLCtax = 4
                    ff = &H8S
                Case &H4000S
                    DLCtax = 4
                    ff = &HCS
            End Select
            '
            If comm = ok Then
                wrk_VPii = BitConverter.GetBytes(sFUN)
                CAN_tx(1) = ff
                CAN_tx(2) = myPCID
                CAN_tx(3) = wrk_VPii(1)
                CAN_tx(4) = wrk_VPii(0)
                ' The value width follows the type: 1, 2, 4 and 4 bytes, giving frame lengths 5,
                ' 6, 8 and 8.
                Select Case FunTyp
                    Case &H1000S
                        wrk_vnum = BitConverter.GetBytes(INT32_val)
                        CAN_tx(5) = wrk_vnum(0)
                        CAN_tx(0) = 5
                    Case &H2000S
                        wrk_vnum = BitConverter.GetBytes(INT32_val)
                        CAN_tx(5) = wrk_vnum(1)
                        CAN_tx(6) = wrk_vnum(0)
                        CAN_tx(0) = 6
                    Case &H3000S
                        wrk_vnum = BitConverter.GetBytes(INT32_val)
                        CAN_tx(5) = wrk_vnum(3)
                        CAN_tx(6) = wrk_vnum(2)
                        CAN_tx(7) = wrk_vnum(1)
                        CAN_tx(8) = wrk_vnum(0)
                        CAN_tx(0) = 8
                    Case &H4000S
                        wrk_vnum = BitConverter.GetBytes(single_val)
                        CAN_tx(5) = wrk_vnum(3)
                        CAN_tx(6) = wrk_vnum(2)
                        CAN_tx(7) = wrk_vnum(1)
                        CAN_tx(8) = wrk_vnum(0)
                        CAN_tx(0) = 8
                End Select
                '
                For i = 0 To 1
                    Peak_Interface(2)
                    If CAN.comm = ok Then Exit For
                Next i
                comm = CAN.comm
            End If
            '
            If comm = ok Then
                ' With the adapter, the image is updated only after a successful send, so a failed
                ' write leaves the local copy unchanged.
                SetFun(1, mi, sFUN, vnum)
            End If
        ElseIf commState = cSimulated And comm = ok Then
            Dim mno As Integer = Get_mno(mi)
            SetFun(1, mi, sFUN, vnum)
        End If
        '
        If comm = ok Then
            SendFun = True
        Else
            SendFun = False
        End If
        '
    End Function
    '
    '-----------------------------------------------------------------

    Public Sub SetFun(ByVal fx As Integer, ByVal mi As Integer, ByVal sFUN As Integer, ByVal vnum As Object)
        '
        On Error Resume Next
        '
        Dim double_val As Double
        ' Stores a value in the parameter image FunAll(fx, image, index, byte). The image comes
        ' from Get_mno(mi), the index from the low 12 bits of sFUN and the layout from its type
        ' bits, least significant byte first. vnum is converted the same way as in SendFan.
        Dim single_val As Single
        Dim wrk_single As Single
        Dim INT32_val As Integer
        '
        Dim FunIdx As Integer
        Dim mno As Integer
        Dim mytype As System.Type
        '
        mytype = vnum.GetType()
        If mytype.Equals(GetType(Double)) Then
            double_val = vnum
            If Double.IsNaN(double_val) Then double_val = 0.0#
            If Double.IsInfinity(double_val) Then double_val = 0.0#
            If double_val > Single.MaxValue Then double_val = 0.0#
            If double_val < Single.MinValue Then double_val = 0.0#
            single_val = double_val
            If double_val > Int32.MaxValue Then double_val = 0.0#
            If double_val < Int32.MinValue Then double_val = 0.0#
            INT32_val = double_val
            '
        ElseIf mytype.Equals(GetType(Single)) Then
            wrk_single = vnum
            If Single.IsNaN(wrk_single) Then wrk_single = 0.0#
            If Single.IsInfinity(wrk_single) Then wrk_single = 0.0#
            single_val = wrk_single
            If wrk_single > Int32.MaxValue Then wrk_single = 0.0#
            If wrk_single < Int32.MinValue Then wrk_single = 0.0#
            INT32_val = wrk_single
        Else
            INT32_val = vnum
        End If
        '
        mno = Get_mno(mi)
        FunIdx = sFUN And &HFFF
        ' &H202A and &H202B are also copied to the module's flash_ID and flash_rev, which is where
        ' GetFunInt reads them from.
        If sFUN = &H202A Then
            CanMod(mi).flash_ID = INT32_val
        ElseIf sFUN = &H202B Then
            CanMod(mi).flash_rev = INT32_val
        End If
        ' Index 0 and indices of 1099 and above are ignored, and fx is capped at 1. For example,
        ' sFUN &H2392 stores a 16-bit value in bytes 0 and 1 at index &H392.
        If FunIdx <= 0 Or FunIdx >= 1099 Then Exit Sub
        If fx > 1 Then fx = 1
        '
        Select Case sFUN And &H7000S  'FunTyp = mid1000 + mid100
            Case &H1000S
                ' Byte parameters keep only the low 8 bits, so 300 is stored as 44.
                FunAll(fx, mno, FunIdx, 0) = INT32_val And 255
            Case &H2000S
                Dim wrk_array16(2) As Byte
                ' 16-bit parameters keep the low 16 bits, so -1 is stored as &HFF, &HFF and reads
                ' back as -1.
                wrk_array16 = BitConverter.GetBytes(INT32_val And 65535)
                FunAll(fx, mno, FunIdx, 0) = wrk_array16(0)
                FunAll(fx, mno, FunIdx, 1) = wrk_array16(1)
            Case &H3000S
                Dim wrk_array32(4) As Byte
                wrk_array32 = BitConverter.GetBytes(INT32_val)
                FunAll(fx, mno, FunIdx, 0) = wrk_array32(0)
                FunAll(fx, mno, FunIdx, 1) = wrk_array32(1)
                FunAll(fx, mno, FunIdx, 2) = wrk_array32(2)
                FunAll(fx, mno, FunIdx, 3) = wrk_array32(3)
            Case &H4000S
                Dim wrk_arraySingle(4) As Byte
                wrk_arraySingle = BitConverter.GetBytes(single_val)
                FunAll(fx, mno, FunIdx, 0) = wrk_arraySingle(0)
                FunAll(fx, mno, FunIdx, 1) = wrk_arraySingle(1)
                FunAll(fx, mno, FunIdx, 2) = wrk_arraySingle(2)
                FunAll(fx, mno, FunIdx, 3) = wrk_arraySingle(3)
        End Select
        '
    End Sub
    '
    '-----------------------------------------------------------------

    Public Function GetFunInt(ByVal fx As Integer, ByVal mi As Integer, ByVal sFUN As Integer) As Integer
        '
        On Error Resume Next
        '
        Dim mno As Integer
        ' Reads a parameter from the image as an Integer, undoing SetFun's layout. 16-bit values
        ' are sign-extended, and floats are rounded to the nearest integer with ties to even.
        ' &H202A and &H202B come from CanMod instead; an index out of range or an unknown type
        ' gives 0.
        Dim FunIdx As Integer
        Dim wrk_Int16 As Short
        Dim wrk_Int32 As Integer
        Dim wrk_Single As Single

        mno = Get_mno(mi)
        If sFUN = &H202A Then
            GetFunInt = CanMod(mi).flash_ID
            Exit Function
        ElseIf sFUN = &H202B Then
            GetFunInt = CanMod(mi).flash_rev
            Exit Function
        End If
        GetFunInt = 0
        FunIdx = sFUN And &HFFF
        If FunIdx <= 0 Or FunIdx >= 1099 Then Exit Function
        If fx > 1 Then fx = 1
        '
        Select Case sFUN And &H7000S  'FunTyp = mid1000 + mid100
            Case &H1000S
                wrk_Int32 = FunAll(fx, mno, FunIdx, 0)
                GetFunInt = wrk_Int32
            Case &H2000S
                Dim wrk_array16(2) As Byte
                wrk_array16(0) = FunAll(fx, mno, FunIdx, 0)
                wrk_array16(1) = FunAll(fx, mno, FunIdx, 1)
                wrk_Int16 = BitConverter.ToInt16(wrk_array16, 0)
                wrk_Int32 = wrk_Int16
                GetFunInt = wrk_Int32
            Case &H3000S
                Dim wrk_array32(4) As Byte
                wrk_array32(0) = FunAll(fx, mno, FunIdx, 0)
                wrk_array32(1) = FunAll(fx, mno, FunIdx, 1)
                wrk_array32(2) = FunAll(fx, mno, FunIdx, 2)
                wrk_array32(3) = FunAll(fx, mno, FunIdx, 3)
                wrk_Int32 = BitConverter.ToInt32(wrk_array32, 0)
                GetFunInt = wrk_Int32
            Case &H4000S
                Dim wrk_arraySingle(4) As Byte
                wrk_arraySingle(0) = FunAll(fx, mno, FunIdx, 0)
                wrk_arraySingle(1) = FunAll(fx, mno, FunIdx, 1)
                wrk_arraySingle(2) = FunAll(fx, mno, FunIdx, 2)
                wrk_arraySingle(3) = FunAll(fx, mno, FunIdx, 3)
                wrk_Single = BitConverter.ToSingle(wrk_arraySingle, 0)
                GetFunInt = wrk_Single
        End Select
        '
    End Function
    '
    '-----------------------------------------------------------------

    Public Function GetFun(ByVal fx As Integer, ByVal mi As Integer, ByVal sFUN As Integer) As Single
        '
        On Error Resume Next
        '
        Dim mno As Integer
        ' Same decoding as GetFunInt, but returning a Single. Integers above 2^24 lose precision
        ' in that conversion, and infinite or NaN floats are clamped to Single.MaxValue or
        ' Single.MinValue. Unlike GetFunInt, it does not redirect &H202A and &H202B to CanMod.
        Dim FunIdx As Integer
        Dim wrk_Int16 As Short
        Dim wrk_Int32 As Integer

        Dim wrk_INT45 As Integer
        Dim wrk_Single As Single

        mno = Get_mno(mi)
        GetFun = 0
        FunIdx = sFUN And &HFFF
        If FunIdx <= 0 Or FunIdx >= 1099 Then Exit Function
        If fx > 1 Then fx = 1
        '
        Select Case sFUN And &H7000S  'FunTyp = mid1000 + mid100
            Case &H1000S
                wrk_INT45 = FunAll(fx, mno, FunIdx, 0)
                GetFun = wrk_INT45
            Case &H2000S
                Dim wrk_array16(2) As Byte
                wrk_array16(0) = FunAll(fx, mno, FunIdx, 0)
                wrk_array16(1) = FunAll(fx, mno, FunIdx, 1)
                wrk_Int16 = BitConverter.ToInt16(wrk_array16, 0)
                wrk_INT45 = wrk_Int16
                GetFun = wrk_INT45
            Case &H3000S
                Dim wrk_array32(4) As Byte
                wrk_array32(0) = FunAll(fx, mno, FunIdx, 0)
                wrk_array32(1) = FunAll(fx, mno, FunIdx, 1)
                wrk_array32(2) = FunAll(fx, mno, FunIdx, 2)
                wrk_array32(3) = FunAll(fx, mno, FunIdx, 3)
                wrk_Int32 = BitConverter.ToInt32(wrk_array32, 0)
                wrk_INT45 = wrk_Int32
                GetFun = wrk_INT45
            Case &H4000S
                Dim wrk_arraySingle(4) As Byte
                wrk_arraySingle(0) = FunAll(fx, mno, FunIdx, 0)
                wrk_arraySingle(1) = FunAll(fx, mno, FunIdx, 1)
                wrk_arraySingle(2) = FunAll(fx, mno, FunIdx, 2)
                wrk_arraySingle(3) = FunAll(fx, mno, FunIdx, 3)
                wrk_Single = BitConverter.ToSingle(wrk_arraySingle, 0)
                If wrk_Single = Single.PositiveInfinity Then
                    wrk_Single = Single.MaxValue
                ElseIf wrk_Single = Single.NegativeInfinity Or Single.IsNaN(wrk_Single) Then
                    wrk_Single = Single.MinValue
                End If

                GetFun = wrk_Single
        End Select
        '
    End Function

    Public Function GetFunMach(ByVal fx As Integer, ByVal mi As Integer, ByVal rFUN As Integer) As Single
        '
        Dim wrk_Single As Single

        ' Passes straight through to GetFun with the same arguments.
        wrk_Single = GetFun(fx, mi, rFUN)
        GetFunMach = wrk_Single

    End Function
    '

    Public Function GetFunMachInt(ByVal fx As Integer, ByVal mi As Integer, ByVal rFUN As Integer) As Integer
        '
        Select Case rFUN
            ' Four numbers are answered from Hmach(fx) instead of the image: the serial, the unit
            ' and two dates. The dates are given as OLE Automation day numbers rounded to the
            ' nearest whole day. All other numbers go to GetFunInt.
            Case &H3258
                GetFunMachInt = Hmach(fx).TORRIREL_serial

            Case &H3259
                GetFunMachInt = Hmach(fx).TORRIREL_unit

            Case &H325A
                GetFunMachInt = Hmach(fx).TORRIREL_setup_date.ToOADate

            Case &H325C
                GetFunMachInt = Hmach(fx).TORRIREL_cali_date.ToOADate

            Case Else
                GetFunMachInt = GetFunInt(fx, mi, rFUN)
        End Select
        '
    End Function
    '

    Public Function SendCommand(ByVal mi As Integer, ByVal sTo As Short, ByVal command As Integer, ByVal value As Integer) As Boolean
        '
        On Error Resume Next
        '
        Dim i As Integer
        ' Sends a command frame on the CAN_CMD base instead of PC_TX, holding commBusy for its
        ' length like the Task wrappers. Byte 1 is 8 Or sTo, byte 2 the module index mi itself and
        ' bytes 3 and 4 the number &H300F. Bytes 5 to 8 carry the low 16 bits of command and then
        ' of value, each high byte first.
        Dim cs, ch As Integer
        Dim wrk_bytes(4) As Byte
        Dim cmd_bytes(4) As Byte
        Dim val_bytes(4) As Byte
        '
        Dim tx_msg As Boolean
        '
        If commBusy Then commBusy_wait()
        If commBusy Then
            comm = failcom
            SendCommand = False
        Else
            commBusy = True
            '
            cs = mi \ 8S
            ch = mi Mod 8S
            '
            If commState = cPeak Then
                ' The identifier is CAN_CMD + ch * 16 plus an offset chosen by cs: 1 for cs 7, 9
                ' for cs 15, 7 for other cs below 8 and &HF otherwise. For example, mi 19 (cs 2,
                ' ch 3) gives &H280 + &H30 + 7 = &H2B7. Case 7 comes before Is < 8, so cs 7 takes
                ' offset 1.
                CAN.IDTx = CAN_CMD + ch * &H10S
                Select Case cs
                    Case 7
                        CAN.IDTx += 1
                    Case 15
                        CAN.IDTx += 9
                    Case Is < 8
                        CAN.IDTx += 7
                    Case Else
                        CAN.IDTx += &HFS
                End Select
                ' command
                wrk_bytes = BitConverter.GetBytes(&H300FUS)   'argument 0
                cmd_bytes = BitConverter.GetBytes(command)
                val_bytes = BitConverter.GetBytes(value)
                CAN_tx(0) = 8
                CAN_tx(1) = &H8S Or sTo
                CAN_tx(2) = mi
                CAN_tx(3) = wrk_bytes(1)
                CAN_tx(4) = wrk_bytes(0)
                CAN_tx(5) = cmd_bytes(1)
                CAN_tx(6) = cmd_bytes(0)
                CAN_tx(7) = val_bytes(1)
                CAN_tx(8) = val_bytes(0)
                '
                For i = 0 To 1
                    ' Peak_Interface(1) is tried at most twice. In simulated mode the command
                    ' counts as sent without any effect.
                    Peak_Interface(1)
                    If CAN.comm = ok Then Exit For
                Next i
                '
                comm = CAN.comm
            ElseIf commState = cSimulated Then
                comm = ok
            Else
                comm = failcom
            End If
            '
            ' return code
            If comm = ok Then
                tx_msg = True
            Else
                tx_msg = False
            End If
            commBusy = False
            SendCommand = tx_msg
        End If
        '
    End Function
    '
    ' new programming format with automatic acknowledgement !!

    Public Function SendCmd(ByVal myID As Integer, ByVal cmdno As Integer, ByVal data32 As Integer) As Boolean
        '
        Static command_num As Integer
        ' Meant to be called repeatedly with the same arguments. The Static state moves from
        ' sending the command (step 0) to polling &H300F until it reads 0 (step 1), and the call
        ' that sees 0 returns True. Any change of myID, cmdno or data32 restarts at step 0. The
        ' target is Clay + 8 * Cmod, so Clay acts as ch and Cmod as cs.
        Static last_myID As Integer
        Static last_data32 As Integer
        Static tx_cmdno As Integer
        '
        On Error Resume Next
        '
        If tx_cmdno <> cmdno Or last_myID <> myID Or last_data32 <> data32 Then
            last_data32 = data32
            tx_cmdno = cmdno
            last_myID = myID
            command_num = 0
        End If
        '
        SendCmd = False
        Select Case command_num
            Case 0
                If SendCommand(Clay + 8S * Cmod, 3S, cmdno, data32) Then
                    command_num += 1
                End If
                '
            Case 1
                If ReadFunTask(Clay + 8S * Cmod, &H300FS) Then
                    If comInt32 = 0 Then
                        SendCmd = True
                        ' Clearing tx_cmdno and last_myID makes the next call with the same
                        ' arguments start a new command instead of polling again.
                        tx_cmdno = 0
                        last_myID = 0
                    End If
                End If
        End Select
        '
    End Function
    ' new programming format with automatic acknowledgement !!

    Public Function ReadCmd(ByVal myID As Integer, ByVal cmdno As Integer, ByVal data32 As Integer) As Boolean
        '
        Static command_num As Integer
        ' Uses the same stepping as SendCmd, with a third step that reads &H2010; the caller takes
        ' that value from the com* globals. If &H300F is still nonzero after more than 100 polls,
        ' the command is sent again.
        Static last_myID As Integer
        Static last_data32 As Integer
        Static rx_cmdno As Integer
        Static reply_num As Integer
        '
        On Error Resume Next
        '
        If rx_cmdno <> cmdno Or last_myID <> myID Or last_data32 <> data32 Then
            last_data32 = data32
            rx_cmdno = cmdno
            last_myID = myID
            command_num = 0
        End If
        '
        ReadCmd = False
        Select Case command_num
            Case 0
                If SendCommand(Clay + 8S * Cmod, 3S, cmdno, data32) Then
                    command_num = 1
                    reply_num = 0
                End If
                '
            Case 1
                If ReadFunTask(Clay + 8S * Cmod, &H300FS) Then
                    If comInt32 = 0 Then
                        command_num = 2
                    Else
                        reply_num += 1
                        ' reply_num counts nonzero polls since the last send, and the 101st such
                        ' poll resends.
                        If reply_num > 100 Then
                            command_num = 0
                        End If
                    End If
                End If

            Case 2
                If ReadFunTask(Clay + 8S * Cmod, &H2010) Then
                    ReadCmd = True
                    rx_cmdno = 0
                    last_myID = 0
                End If
        End Select
        '
    End Function
    ' ascii string for dialogs and panels

    Public Function InterfaceText() As String
        '
        If InterfaceNo = cSimulated Then
            ' Builds the same text CommOpen_CAN puts in InterfaceTxt, but works it out from
            ' InterfaceNo and CAN.type on each call. Any adapter type other than USB or PCI shows
            ' ?.
            InterfaceText = "simulated"
        Else
            Select Case CAN.type
                Case tPeakUSB
                    InterfaceText = CAN.description
                Case tPeakPCI
                    InterfaceText = CAN.description
                Case Else
                    InterfaceText = "?"
            End Select
        End If

    End Function

    Public Function SendFOCAN(ByVal mi As Integer, ByVal FOCAN_ID As Integer) As Boolean
        '
        On Error Resume Next
        '
        Dim csID As Integer
        Dim chID As Integer
        '
        comm = ok
        ' Sends one flash-protocol frame on base FOCAN_ID addressed to mi, with a single
        ' Peak_Interface(1) attempt and no retry. In simulated mode comm stays ok, so the call
        ' reports success without sending.
        If commState = cRS232 Then
            comm = failcom
        End If
        '
        csID = mi \ 8
        chID = mi Mod 8
        If commState = cPeak Then
            ' Both identifiers use the same base + ch * 16 + cs addressing as the other requests.
            CAN.Flash_IDTx = FOCAN_ID + chID * 16 + csID
            CAN.Flash_IDRx = FOCAN_ID + chID * 16 + csID   ' reply with a STAT-message
            Peak_Interface(1)
            comm = CAN.comm
            ' Flash_rx(0) holds the length of the last flash frame CAN_Read_Processing received.
            ' Resetting it lets the caller tell a later reply from an earlier one.
            Flash_rx(0) = &H0S
        End If
        '
        SendFOCAN = comm = ok
        '
    End Function
    '

    Public Function myCShort(ByVal vv As Integer) As Short
        '
        myCShort = 0S
        ' Reinterprets an unsigned 16-bit value as signed: 65535 gives -1 and 40000 gives -25536,
        ' while 0 to 32767 pass unchanged. Values that still don't fit, such as 100000, give 0.
        ' The overflow from a negative input below -32768 is caught and also leaves 0.
        Try
            If vv > 32767S Then
                vv -= &H10000
                If vv < 32767S Then
                    myCShort = vv
                End If
            Else
                myCShort = vv
            End If
        Catch ex As Exception
        End Try
    End Function

    Public Function Create_PC_id() As Byte
        '
        Dim computerName As String
        ' Derives a 7-bit PC id from 0 to 127 by summing the low byte of each character code in
        ' the computer name and masking with &H7F. For example, the name AB gives 65 + 66 = 131,
        ' and 131 And 127 = 3. An empty name gives 0, and an exception keeps the sum reached so
        ' far.
        Dim n As Integer
        Dim i As Integer
        Dim lNum As Integer
        '--------------------------------
        Try
            computerName = System.Windows.Forms.SystemInformation.ComputerName
            lNum = 0
            n = Len(computerName)
            If n > 0 Then
                For i = 1 To n
                    ' Mid returns the rest of the name from position i, and AscW reads the first
                    ' character of that rest.
                    lNum += CByte(AscW(Mid(computerName, i)) And &HFFS)
                Next i
            End If
        Catch ex As Exception
        End Try

        Create_PC_id = lNum And &H7FS
        '
    End Function
    '

    Public Function Stuff(ByVal txt As String, ByVal txtlen As Integer) As String
        '
        Dim l As Integer
        On Error Resume Next
        ' Fits txt to txtlen characters. Shorter text is padded with leading zeros and longer text
        ' keeps its rightmost characters; for example, A to 2 gives 0A and 12345 to 4 gives 2345.
        l = Len(txt)
        If l < txtlen Then
            Stuff = New String("0"c, txtlen - l) & txt
        ElseIf l > txtlen Then
            Stuff = Right(txt, txtlen)
        Else
            Stuff = txt
        End If
        '
    End Function
    '

End Module
