' Drives a CAN channel through the PCAN-Basic native library. It reads the library and channel
' versions, lists the attached PCI, USB and PC-Card channels in CAN_search, and opens, reconnects
' and closes the channel held in the shared CAN record. It also polls that channel to receive and
' send frames. Check_Peak sets Peak_valid, which Peak_All_Open needs before it opens anything, and
' every open path uses 125 kbit/s with bus-off auto-reset turned on. Peak_Interface is the polling
' entry point: it recovers the channel, passes received frames through UcanRx to
' CAN_Read_Processing, then may write one frame from CAN_tx or Flash_tx. The declarations at the
' end map the library's exports, status codes, parameters and message layout for interop.
Option Strict Off
Option Explicit On 

Imports System.Text
Imports System.Runtime.InteropServices

Module I_PEAK

    Public Peak_message As String
    Public Peak_count As Integer

    '------ interface for PEAK-System PCAN-Basic -------------------------
    Public pVersion As String

    ''' <summary>
    ''' Asks for the library version with channel 0 (PCAN_NONEBUS) and tidies the text by turning
    ''' commas into dots and dropping spaces, so "a, b" becomes "a.b". Peak_valid is cleared first
    ''' and set only after a successful query. If the DLL cannot be loaded, the exception is
    ''' swallowed, so Peak_valid stays False and the result stays empty.
    ''' </summary>
    Public Function Check_Peak() As String

        Peak_valid = False
        Check_Peak = ""

        Dim err As TPCANStatus
        Dim buffer As New StringBuilder(256)
        Try

            ' Gets the API version
            err = PCANBasic.GetValue(0, TPCANParameter.PCAN_API_VERSION, buffer, 256)
            If (err = TPCANStatus.PCAN_ERROR_OK) Then
                Check_Peak = buffer.ToString
                Check_Peak = Replace(Check_Peak, ",", ".")
                Check_Peak = Replace(Check_Peak, " ", "")
                Peak_valid = True
            End If

        Catch
        End Try

    End Function

    ''' <summary>
    ''' Reads the version text of the channel in CAN.Phandle and returns only the part before the
    ''' first line feed, so "first" &amp; vbLf &amp; "second" yields "first". A failing status or
    ''' any exception returns an empty string.
    ''' </summary>
    Public Function Check_PCAN_Driver() As String
        Check_PCAN_Driver = ""
        Try
            Dim cpt_Phandle As Byte = CAN.Phandle

            Dim buffer As New StringBuilder(256)

            Dim result_string As String() 'stores the result 2 of string

            ' Gets the channel version
            Dim err As TPCANStatus = PCANBasic.GetValue(cpt_Phandle, TPCANParameter.PCAN_CHANNEL_VERSION, buffer, 256)

            If (err = TPCANStatus.PCAN_ERROR_OK) Then

                result_string = buffer.ToString.Split(New Char() {vbLf})

                Check_PCAN_Driver = result_string(0)

            End If

        Catch
        End Try

    End Function

    ''' <summary>
    ''' Probes each of the 18 handles in the table and appends each usable channel to CAN_search
    ''' after index ptr, then returns the new last index. ptr is incremented before each write, so
    ''' with ptr = 0 and two usable channels, entries 1 and 2 are written and 2 is returned. The ptr
    ''' &lt; 16 tests stop writing at index 16.
    ''' </summary>
    Public Function Peak_Search(ptr As Integer) As Integer

        Dim cpt_Phandle() As Byte 'PCI 1-8, USB 1-8, PCC 1-2
        Dim cpt_Phandle1 As Byte

        Dim myID As UInteger
        Dim myID_int As Integer
        Peak_Search = 0

        Dim err As TPCANStatus
        Dim ix As Integer


        ' The order of this table is the order in which entries are added: PCI 1-8, then USB 1-8,
        ' then PC-Card 1-2.
        cpt_Phandle = New Byte(17) {PCANBasic.PCAN_PCIBUS1, PCANBasic.PCAN_PCIBUS2, PCANBasic.PCAN_PCIBUS3, PCANBasic.PCAN_PCIBUS4, _
               PCANBasic.PCAN_PCIBUS5, PCANBasic.PCAN_PCIBUS6, PCANBasic.PCAN_PCIBUS7, PCANBasic.PCAN_PCIBUS8, _
               PCANBasic.PCAN_USBBUS1, PCANBasic.PCAN_USBBUS2, PCANBasic.PCAN_USBBUS3, PCANBasic.PCAN_USBBUS4, _
               PCANBasic.PCAN_USBBUS5, PCANBasic.PCAN_USBBUS6, PCANBasic.PCAN_USBBUS7, PCANBasic.PCAN_USBBUS8, _
               PCANBasic.PCAN_PCCBUS1, PCANBasic.PCAN_PCCBUS2}

        Try

            For ix = 0 To cpt_Phandle.Length - 1
                cpt_Phandle1 = cpt_Phandle(ix)

                ' First,  uses the PCAN-Basic API to find out if the PCAN-Channel exists (plugged ?)
                err = PCANBasic.GetValue(cpt_Phandle1, TPCANParameter.PCAN_CHANNEL_CONDITION, myID, Marshal.SizeOf(myID))

                If err = TPCANStatus.PCAN_ERROR_OK AndAlso myID = PCANBasic.PCAN_CHANNEL_AVAILABLE Then

                    ' uses the PCAN-Basic API to find out if the PCAN-Channel is ready to use, i.E. if its not in use yet
                    err = PCANBasic.Initialize(cpt_Phandle1, TPCANBaudrate.PCAN_BAUD_125K)

                    ' Only channels that open here are recorded. USB handles run from &H51 to &H58
                    ' without gaps, so the range test below picks them out; every other handle in
                    ' the table is PCI or PC-Card.
                    If (err = TPCANStatus.PCAN_ERROR_OK) Then

                        ' the PCAN-Channel is ready to use

                        If (cpt_Phandle1 >= PCANBasic.PCAN_USBBUS1 And cpt_Phandle1 <= PCANBasic.PCAN_USBBUS8) Then
                            'PCAN-USB

                            err = PCANBasic.GetValue(cpt_Phandle1, _
                                                     TPCANParameter.PCAN_DEVICE_NUMBER, _
                                                     myID, _
                                                     Marshal.SizeOf(myID))

                            ' USB entries use the device number stored on the adapter as their
                            ' uniqueID.
                            If (err = TPCANStatus.PCAN_ERROR_OK And ptr < 16) Then

                                ' Option Strict Off lets the UInteger device number go into an
                                ' Integer without a cast. Numbers outside 1 to 255 are not
                                ' recorded.
                                myID_int = myID 'getting the device number

                                If (myID_int >= 1 And myID_int <= 255 And ptr < 16) Then
                                    ptr += 1
                                    ' Type 10 marks a USB entry; Peak_All_Open accepts it
                                    ' alongside type 11.
                                    CAN_search(ptr).type = 10
                                    CAN_search(ptr).description = "CAN"
                                    CAN_search(ptr).uniqueID = myID_int
                                    CAN_search(ptr).Phandle = cpt_Phandle1
                                End If

                            End If

                        Else
                            ' PCAN-PCI or PC-Card
                            Select Case cpt_Phandle1
                                ' it´s easier to use a switch-case statement
                                Case PCANBasic.PCAN_PCIBUS1
                                    ' PCI and PC-Card channels have no device number read here, so
                                    ' uniqueID comes from the handle. PCI n gives 1000 + n and
                                    ' PC-Card n gives 1008 + n; for example, PCAN_PCCBUS2 gives
                                    ' 1010. These values stay clear of the USB range 1 to 255.
                                    myID_int = 1001
                                Case PCANBasic.PCAN_PCIBUS2
                                    myID_int = 1002
                                Case PCANBasic.PCAN_PCIBUS3
                                    myID_int = 1003
                                Case PCANBasic.PCAN_PCIBUS4
                                    myID_int = 1004
                                Case PCANBasic.PCAN_PCIBUS5
                                    myID_int = 1005
                                Case PCANBasic.PCAN_PCIBUS6
                                    myID_int = 1006
                                Case PCANBasic.PCAN_PCIBUS7
                                    myID_int = 1007
                                Case PCANBasic.PCAN_PCIBUS8
                                    myID_int = 1008
                                Case PCANBasic.PCAN_PCCBUS1
                                    myID_int = 1009
                                Case PCANBasic.PCAN_PCCBUS2
                                    myID_int = 1010

                                ' No handle in the table reaches this branch, and 0 keeps any
                                ' other handle out of the list.
                                Case Else
                                    myID_int = 0
                            End Select

                            If (myID_int > 0 And ptr < 16) Then
                                ptr = ptr + 1
                                ' Type 11 and this description are shared by PCI and PC-Card
                                ' entries.
                                CAN_search(ptr).type = 11
                                CAN_search(ptr).description = "Peak CAN-PCI"
                                CAN_search(ptr).uniqueID = myID_int
                                CAN_search(ptr).Phandle = cpt_Phandle1
                            End If
                        End If

                    End If
                End If
                ' Each probed handle is released whether or not it was opened, so the search
                ' leaves no channel initialized. Peak_All_Open or Peak_OpenDevice has to open the
                ' chosen one again.
                err = PCANBasic.Uninitialize(cpt_Phandle1)
            Next
        Catch
            ' An exception ends the whole scan. Only the handle being probed is released, and the
            ' entries already written are still counted through ptr.
            err = PCANBasic.Uninitialize(cpt_Phandle1)

        End Try
        Peak_Search = ptr
    End Function


    ''' <summary>
    ''' Opens the single channel in the CAN record and returns how many were opened, 1 or 0. It acts
    ''' only when Peak_valid is set and the record is assigned to a type 10 or 11 entry. Under On
    ''' Error Resume Next, a failing statement moves on instead of raising.
    ''' </summary>
    Public Function Peak_All_Open() As Integer
        Dim ix As Integer
        Dim Value As UInteger
        Dim cpt_Phandle As Byte
        Dim err As TPCANStatus


        Peak_All_Open = 0
        On Error Resume Next
        If Peak_valid = True Then

            If (CAN.assigned And (CAN.type = 10 Or CAN.type = 11)) = True Then

                ' CAN.used is cleared before the open attempt, whether or not the attempt
                ' succeeds.
                CAN.used = False

                cpt_Phandle = CAN.Phandle

                err = PCANBasic.Initialize(cpt_Phandle, TPCANBaudrate.PCAN_BAUD_125K)

                If (err = TPCANStatus.PCAN_ERROR_OK) Then

                    Value = PCANBasic.PCAN_PARAMETER_ON

                    ' The status of this SetValue is not checked; the channel is marked open once
                    ' Initialize has succeeded.
                    err = PCANBasic.SetValue(cpt_Phandle, TPCANParameter.PCAN_BUSOFF_AUTORESET, Value, CUInt(Marshal.SizeOf(Value)))

                    CAN.open = True
                    ' A fresh open discards earlier state: the SYNC record and all 128 module
                    ' entries, indices 0 to 127, are marked not valid.
                    CanSYNC.valid = False

                    For ix = 0 To 127
                        CanMod(ix).valid = False
                    Next
                    Peak_All_Open = Peak_All_Open + 1
                Else
                    ' Initialize failed, so the handle is released and the count stays 0.
                    err = PCANBasic.Uninitialize(cpt_Phandle)
                End If
            End If

        End If

    End Function

    ''' <summary>
    ''' Closes and reopens CAN.Phandle at 125 kbit/s, turns bus-off auto-reset back on, and returns
    ''' True only when Initialize succeeds. On failure it logs through Peak_Diagnostic and sets
    ''' CAN.reconnect_wait from RealTime(10). Peak_Interface returns at once while that value is
    ''' greater than Now.Ticks.
    ''' </summary>
    Public Function Peak_Reconnect() As Boolean
        Dim cpt_Phandle As Byte = CAN.Phandle
        Dim err As TPCANStatus

        Peak_Reconnect = False

        Try

            ' tries to re-init CAN handle

            err = PCANBasic.Uninitialize(cpt_Phandle)
            ' The Uninitialize status is overwritten here, so only the Initialize result decides
            ' success. The SetValue status below is not checked either.
            err = PCANBasic.Initialize(cpt_Phandle, TPCANBaudrate.PCAN_BAUD_125K)

            If (err = TPCANStatus.PCAN_ERROR_OK) Then

                ' handle re-initiated. Now set auto-reset on bus-off same as before

                Dim Vi As UInteger = PCANBasic.PCAN_PARAMETER_ON
                err = PCANBasic.SetValue(cpt_Phandle, TPCANParameter.PCAN_BUSOFF_AUTORESET, Vi, CUInt(Marshal.SizeOf(Vi)))

                Peak_Diagnostic("reconnected")
                Peak_Reconnect = True
            Else

                err = PCANBasic.Uninitialize(cpt_Phandle)

            End If

        Catch ex As Exception

        End Try
        ' This is reached both after a failed Initialize and after an exception, so every failure
        ' is logged and delays the next poll.
        If Peak_Reconnect = False Then
            Peak_Diagnostic("reconnect failed")
            CAN.reconnect_wait = RealTime(10)
        End If
    End Function

    ''' <summary>
    ''' Writes newID as the device number of the channel at CAN_search(ptr) and returns True only
    ''' when both Initialize and SetValue report OK. The channel is uninitialized afterwards on
    ''' every path, so it is left closed even on success. A negative newID makes Convert.ToUInt32
    ''' throw OverflowException, which is caught and gives False.
    ''' </summary>
    Public Function Peak_ChangeID(ByVal newID As Integer, ptr As Integer) As Boolean
        Dim cpt_Phandle As Byte = CAN_search(ptr).Phandle
        Dim err As TPCANStatus

        Peak_ChangeID = False

        Try

            ' tries to init CAN handle

            err = PCANBasic.Initialize(cpt_Phandle, TPCANBaudrate.PCAN_BAUD_125K)

            If (err = TPCANStatus.PCAN_ERROR_OK) Then

                ' handle initiated. Now set the new device number
                Dim Vi As UInteger = Convert.ToUInt32(newID)
                ' Peak_Search later reads this number back as uniqueID for USB channels and lists
                ' only values from 1 to 255.
                err = PCANBasic.SetValue(cpt_Phandle, TPCANParameter.PCAN_DEVICE_NUMBER, Vi, CUInt(Marshal.SizeOf(Vi)))

                If (err = TPCANStatus.PCAN_ERROR_OK) Then

                    Peak_Diagnostic("new ID = " & CStr(newID))
                    Peak_ChangeID = True

                End If
            End If

        Catch ex As Exception

        End Try
        err = PCANBasic.Uninitialize(cpt_Phandle)
        If Peak_ChangeID = False Then
            Peak_Diagnostic("ID not changed")
            ' The delay is set on the CAN record, which pauses Peak_Interface, although the
            ' channel changed here was taken from CAN_search.
            CAN.reconnect_wait = RealTime(10)
        End If
    End Function

    ''' <summary>
    ''' Counts every diagnostic but keeps only the latest text; each call overwrites the previous
    ''' message.
    ''' </summary>
    Public Sub Peak_Diagnostic(ByVal Message As String)

        Can_error_count = Can_error_count + 1
        Can_error_message = Message
    End Sub

    ''' <summary>
    ''' Runs one polling step. It checks the bus status and recovers the channel, drains the receive
    ''' queue through CAN_Read_Processing, then writes one standard frame when myfunction is 1 or 2.
    ''' CAN.comm holds the outcome: 4 at entry and on errors, 1 after frames were handled, 0 when
    ''' the queue was found empty. Sending is skipped while comm is 4 or 5, and mode 2 then waits
    ''' for a reply until a short deadline.
    ''' </summary>
    Public Sub Peak_Interface(ByVal myfunction As Integer)

        ' myfunction 0 = nothing to send
        ' myfunction 1 = send CAN_tx data with async read
        ' myfunction 2 = send CAN_tx data with sync read

        Dim cpt_Phandle As Byte
        ' One message structure serves every read and the outgoing frame.
        Dim CANReadMsg As New TPCANMsg
        Dim err As TPCANStatus

        ' While a reconnect delay is pending, the whole step is skipped, sending included.
        If CAN.reconnect_wait > Now.Ticks Then Exit Sub

        cpt_Phandle = CAN.Phandle

        CANReadMsg = New TPCANMsg

        On Error Resume Next
        ' Because comm starts at 4, sending stays skipped unless a read below sets 0 or 1. A first
        ' read that returns a frame with LEN 0 or ID 0, or any status other than OK or QRCVEMPTY,
        ' leaves it at 4.
        CAN.comm = 4

        ' check PEAK status for error conditions

        err = PCANBasic.GetStatus(cpt_Phandle)

        ' Select Case compares the whole status value, so only exactly OK or exactly BUSLIGHT
        ' count as usable. A combined status such as BUSLIGHT with OVERRUN takes the re-initialize
        ' path.
        Select Case err

            Case TPCANStatus.PCAN_ERROR_OK, TPCANStatus.PCAN_ERROR_BUSLIGHT

                ' The CAN-Bus is in a usable state

                CAN.open = True

            Case Else

                ' any other state: re-initialize the channel

                err = PCANBasic.Uninitialize(cpt_Phandle)
                ' When this Initialize succeeds, the step goes straight on to reading.
                err = PCANBasic.Initialize(cpt_Phandle, TPCANBaudrate.PCAN_BAUD_125K)

                If (err <> TPCANStatus.PCAN_ERROR_OK) Then

                    CAN.comm = 4
                    ' Peak_Reconnect tries once more. If it fails, it sets the delay that stops
                    ' the next calls at the top.
                    CAN.open = Peak_Reconnect()
                    Exit Sub
                End If

        End Select

        ' The first read decides whether the drain loop runs: a valid frame sets comm to 1, and an
        ' empty queue sets it to 0.
        err = PCANBasic.Read(cpt_Phandle, CANReadMsg)

        If (err = TPCANStatus.PCAN_ERROR_OK) Then

            ' at least 1 message has been read ...
            ' does it contain a valid message?

            If Not (CANReadMsg.LEN = 0 Or CANReadMsg.ID = 0) Then

                ' Frames with zero length or ID 0 are dropped unprocessed. Valid frames are copied
                ' field by field into the shared UcanRx record before CAN_Read_Processing runs.
                UcanRx.dwID = CANReadMsg.ID

                ' message set the extended bit if it isn't standard
                If (CANReadMsg.MSGTYPE = TPCANMessageType.PCAN_MESSAGE_STANDARD) Then
                    UcanRx.bFF = 0
                Else
                    ' Any type other than exactly STANDARD, including RTR or extended, gives bFF =
                    ' 12; standard frames give 0.
                    UcanRx.bFF = 12
                End If

                ' All eight data bytes are copied regardless of LEN; bDLC carries the real length.
                UcanRx.bDLC = CANReadMsg.LEN
                UcanRx.bData_1 = CANReadMsg.DATA(0)
                UcanRx.bData_2 = CANReadMsg.DATA(1)
                UcanRx.bData_3 = CANReadMsg.DATA(2)
                UcanRx.bData_4 = CANReadMsg.DATA(3)
                UcanRx.bData_5 = CANReadMsg.DATA(4)
                UcanRx.bData_6 = CANReadMsg.DATA(5)
                UcanRx.bData_7 = CANReadMsg.DATA(6)
                UcanRx.bData_8 = CANReadMsg.DATA(7)

                CAN.comm = 1

                CAN_Read_Processing()

            End If
        ElseIf (err = TPCANStatus.PCAN_ERROR_QRCVEMPTY) Then
            ' no messages are pending
            CAN.comm = 0
        End If


        If CAN.comm = 1 Then

            ' Keeps reading until the queue reports empty, which sets comm to 0 so sending is
            ' allowed. Any other error logs "poll failed" and sets comm to 4, so sending is
            ' skipped. Invalid frames inside the loop are skipped without ending it.
            Do While True

                ' attempt a further read

                err = PCANBasic.Read(cpt_Phandle, CANReadMsg)

                If (err = TPCANStatus.PCAN_ERROR_OK) Then


                    ' at least 1 message has been read ...
                    ' does it contain a valid message?
                    If Not (CANReadMsg.LEN = 0 Or CANReadMsg.ID = 0) Then

                        UcanRx.dwID = CANReadMsg.ID

                        ' message set the extended bit if it isn't standard
                        If (CANReadMsg.MSGTYPE = TPCANMessageType.PCAN_MESSAGE_STANDARD) Then
                            UcanRx.bFF = 0
                        Else
                            UcanRx.bFF = 12
                        End If

                        UcanRx.bDLC = CANReadMsg.LEN
                        UcanRx.bData_1 = CANReadMsg.DATA(0)
                        UcanRx.bData_2 = CANReadMsg.DATA(1)
                        UcanRx.bData_3 = CANReadMsg.DATA(2)
                        UcanRx.bData_4 = CANReadMsg.DATA(3)
                        UcanRx.bData_5 = CANReadMsg.DATA(4)
                        UcanRx.bData_6 = CANReadMsg.DATA(5)
                        UcanRx.bData_7 = CANReadMsg.DATA(6)
                        UcanRx.bData_8 = CANReadMsg.DATA(7)

                        CAN_Read_Processing()

                    End If
                ElseIf (err = TPCANStatus.PCAN_ERROR_QRCVEMPTY) Then
                    ' no messages are pending. 
                    CAN.comm = 0

                    Exit Do
                Else

                    ' if the read was in error, something serious is wrong

                    Peak_Diagnostic("poll failed")

                    CAN.comm = 4

                    Exit Do
                End If
            Loop


        End If

        '--------------------------------------------------sending---------------------------------------------------------
        ' INTERFACE is now ready to send

        ' is there anything to send ?
        If CAN.comm = 5 Or CAN.comm = 4 Then Exit Sub

        ' Mode 0 only receives.
        If myfunction = 0 Then
            Exit Sub
        End If

        If myfunction = 1 Or myfunction = 2 Then

            ' CAN.flash chooses the source: CAN_tx with CAN.IDTx, or Flash_tx with CAN.Flash_IDTx.
            ' In both buffers element 0 is the length and elements 1 to 8 are the data bytes.
            If CAN.flash = False Then
                CANReadMsg.ID = CAN.IDTx

                CANReadMsg.LEN = CAN_tx(0)
                CANReadMsg.DATA(0) = CAN_tx(1)
                CANReadMsg.DATA(1) = CAN_tx(2)
                CANReadMsg.DATA(2) = CAN_tx(3)
                CANReadMsg.DATA(3) = CAN_tx(4)
                CANReadMsg.DATA(4) = CAN_tx(5)
                CANReadMsg.DATA(5) = CAN_tx(6)
                CANReadMsg.DATA(6) = CAN_tx(7)
                CANReadMsg.DATA(7) = CAN_tx(8)
            Else
                CANReadMsg.ID = CAN.Flash_IDTx

                CANReadMsg.LEN = Flash_tx(0)
                CANReadMsg.DATA(0) = Flash_tx(1)
                CANReadMsg.DATA(1) = Flash_tx(2)
                CANReadMsg.DATA(2) = Flash_tx(3)
                CANReadMsg.DATA(3) = Flash_tx(4)
                CANReadMsg.DATA(4) = Flash_tx(5)
                CANReadMsg.DATA(5) = Flash_tx(6)
                CANReadMsg.DATA(6) = Flash_tx(7)
                CANReadMsg.DATA(7) = Flash_tx(8)
            End If

            ' Frames are always sent as standard frames, whatever ID has been set.
            CANReadMsg.MSGTYPE = TPCANMessageType.PCAN_MESSAGE_STANDARD

            'sending....

            err = PCANBasic.Write(cpt_Phandle, CANReadMsg)

            ' A failed write logs "write failed" and leaves comm at 4, so mode 2 never starts
            ' waiting.
            If (err <> TPCANStatus.PCAN_ERROR_OK) Then

                Peak_Diagnostic("write failed")
                CAN.comm = 4

                Exit Sub
            End If

        End If

        '--------------------------------------------------sending complete---------------------------------------------------------

        If myfunction = 1 Then
            ' Asynchronous mode returns right after the write. An empty-queue value of 0 is raised
            ' to 1 first, and replies are left for later calls.
            If CAN.comm = 0 Then CAN.comm = 1
            Exit Sub
        End If

        If myfunction = 2 Then

            ' Both reply flags are cleared before waiting, so only a reply processed inside this
            ' loop can end it early.
            CanFlash.valid = False
            CanPC.valid = False
            ' This deadline is compared against Now.Ticks below. Wait_ms(2) pauses before the
            ' first read.
            Dim SyncComplete As Long = RealTime(0.2F)

            Wait_ms(2)

            Do

                ' wait for reply(s) to arrive
                err = PCANBasic.Read(cpt_Phandle, CANReadMsg)

                If (err = TPCANStatus.PCAN_ERROR_OK) Then

                    If Not (CANReadMsg.LEN = 0 Or CANReadMsg.ID = 0) Then

                        UcanRx.dwID = CANReadMsg.ID

                        If (CANReadMsg.MSGTYPE = TPCANMessageType.PCAN_MESSAGE_STANDARD) Then UcanRx.bFF = 0 Else UcanRx.bFF = 12

                        UcanRx.bDLC = CANReadMsg.LEN
                        UcanRx.bData_1 = CANReadMsg.DATA(0)
                        UcanRx.bData_2 = CANReadMsg.DATA(1)
                        UcanRx.bData_3 = CANReadMsg.DATA(2)
                        UcanRx.bData_4 = CANReadMsg.DATA(3)
                        UcanRx.bData_5 = CANReadMsg.DATA(4)
                        UcanRx.bData_6 = CANReadMsg.DATA(5)
                        UcanRx.bData_7 = CANReadMsg.DATA(6)
                        UcanRx.bData_8 = CANReadMsg.DATA(7)

                        CAN_Read_Processing()

                        ' Only the flag that matches the current mode ends the loop:
                        ' CanFlash.valid in flash mode, CanPC.valid otherwise.
                        If CAN.flash = True And CanFlash.valid = True Then Exit Do
                        If CAN.flash = False And CanPC.valid = True Then Exit Do

                    End If

                End If

                ' Reaching the deadline sets comm to 4, even if some frames were processed.
                If Now.Ticks >= SyncComplete Then
                    CAN.comm = 4

                    Exit Do
                End If

            Loop

            ' Final state: comm is 1 if either reply flag is set. Otherwise a comm of 1 drops to
            ' 0, and the 4 left by a timeout is kept.
            If CanPC.valid = True Or CanFlash.valid = True Then CAN.comm = 1 Else If CAN.comm = 1 Then CAN.comm = 0

        End If

    End Sub

    ''' <summary>
    ''' Opens CAN.Phandle at 125 kbit/s with bus-off auto-reset only when CAN.open is False. It
    ''' returns True when the channel was already open or has just been opened, and False only when
    ''' Initialize fails. On success it invalidates the SYNC record and module entries 0 to 127, as
    ''' Peak_All_Open does.
    ''' </summary>
    Public Function Peak_OpenDevice() As Boolean
        Dim ix As Integer
        Dim value As UInteger
        Dim cpt_Phandle As Byte = CAN.Phandle
        Dim err As TPCANStatus

        On Error Resume Next

        Peak_OpenDevice = True

        If Not CAN.open Then

            ' Connects the selected PCAN-Basic channel

            ' Initializes a PCAN Channel 
            err = PCANBasic.Initialize(cpt_Phandle, TPCANBaudrate.PCAN_BAUD_125K)

            If err = TPCANStatus.PCAN_ERROR_OK Then

                ' Sets the connected channel to auto-reset on bus-off
                value = PCANBasic.PCAN_PARAMETER_ON
                err = PCANBasic.SetValue(cpt_Phandle, TPCANParameter.PCAN_BUSOFF_AUTORESET, value, CUInt(Marshal.SizeOf(value)))
                CAN.open = True
                CanSYNC.valid = False

                For ix = 0 To 127
                    CanMod(ix).valid = False
                Next
            Else
                'An error occured, uninitializes channel PCAN-Basic
                err = PCANBasic.Uninitialize(cpt_Phandle)
                Peak_OpenDevice = False
            End If
        End If

    End Function

    ''' <summary>
    ''' Releases the channel in the CAN record and clears its open and flash flags. The loop runs 8
    ''' times over the same record, so only the first pass finds CAN.open True. A channel not marked
    ''' open is not uninitialized.
    ''' </summary>
    Public Sub Peak_All_Close()
        Dim can_test As Integer
        Dim err As TPCANStatus

        On Error Resume Next

        For can_test = 0 To 7
            'For all 8 ports

            If CAN.open Then

                CAN.open = False
                CAN.flash = False

                Dim cpt_Phandle As Byte = CAN.Phandle

                ' unintializes CAN channel
                err = PCANBasic.Uninitialize(cpt_Phandle)
            End If

        Next

    End Sub

    ''' <summary>
    ''' Turns a status into text with GetErrorText, using language 0 and a 256-character buffer. If
    ''' that call fails, it returns a message that holds the status in hex; for example, &amp;H20
    ''' shows as 20.
    ''' </summary>
    Public Function GetFormatedError(ByVal [error] As TPCANStatus) As String
        ' Create a buffer
        Dim sTemp As New StringBuilder(256)

        ' Gets the text using the GetErrorText API function
        ' If the function success, the translated error is returned. If it fails,
        ' a text describing the current error is returned.
        '
        If PCANBasic.GetErrorText([error], 0, sTemp) <> TPCANStatus.PCAN_ERROR_OK Then
            Return String.Format("An error occurred. Error-code's text ({0:X}) couldn't be retrieved", [error])
        Else
            Return sTemp.ToString()
        End If
    End Function

    ''' <summary>
    ''' Declares the PCANBasic.dll exports, plus the channel-handle and parameter constants. For the
    ''' named handles, the high nibble groups the bus type (&amp;H4x PCI, &amp;H5x USB, &amp;H6x
    ''' PC-Card) and the low nibble is the channel number.
    ''' </summary>
    Public NotInheritable Class PCANBasic

        Public Const PCAN_NONEBUS As Byte = 0
        Public Const PCAN_ISABUS1 As Byte = &H21
        Public Const PCAN_ISABUS2 As Byte = &H22
        Public Const PCAN_ISABUS3 As Byte = &H23
        Public Const PCAN_ISABUS4 As Byte = &H24
        Public Const PCAN_ISABUS5 As Byte = &H25
        Public Const PCAN_ISABUS6 As Byte = &H26
        Public Const PCAN_ISABUS7 As Byte = &H27
        Public Const PCAN_ISABUS8 As Byte = &H28
        Public Const PCAN_DNGBUS1 As Byte = &H31
        Public Const PCAN_PCIBUS1 As Byte = &H41
        Public Const PCAN_PCIBUS2 As Byte = &H42
        Public Const PCAN_PCIBUS3 As Byte = &H43
        Public Const PCAN_PCIBUS4 As Byte = &H44
        Public Const PCAN_PCIBUS5 As Byte = &H45
        Public Const PCAN_PCIBUS6 As Byte = &H46
        Public Const PCAN_PCIBUS7 As Byte = &H47
        Public Const PCAN_PCIBUS8 As Byte = &H48
        Public Const PCAN_USBBUS1 As Byte = &H51
        Public Const PCAN_USBBUS2 As Byte = &H52
        Public Const PCAN_USBBUS3 As Byte = &H53
        Public Const PCAN_USBBUS4 As Byte = &H54
        Public Const PCAN_USBBUS5 As Byte = &H55
        Public Const PCAN_USBBUS6 As Byte = &H56
        Public Const PCAN_USBBUS7 As Byte = &H57
        Public Const PCAN_USBBUS8 As Byte = &H58
        Public Const PCAN_PCCBUS1 As Byte = &H61
        Public Const PCAN_PCCBUS2 As Byte = &H62
        ''' <summary>
        ''' These are the values written or read through the numeric SetValue and GetValue
        ''' overloads. Peak_Search compares the channel condition with PCAN_CHANNEL_AVAILABLE.
        ''' </summary>
        Public Const PCAN_PARAMETER_OFF As Integer = 0
        Public Const PCAN_PARAMETER_ON As Integer = 1
        Public Const PCAN_FILTER_CLOSE As Integer = 0
        Public Const PCAN_FILTER_OPEN As Integer = 1
        Public Const PCAN_FILTER_CUSTOM As Integer = 2
        Public Const PCAN_CHANNEL_UNAVAILABLE As Integer = 0
        Public Const PCAN_CHANNEL_AVAILABLE As Integer = 1
        Public Const PCAN_CHANNEL_OCCUPIED As Integer = 2
        ''' <summary>
        ''' Each log flag is a single bit and flags can be combined with Or; LOG_FUNCTION_ALL sets
        ''' the low 16 bits.
        ''' </summary>
        Public Const LOG_FUNCTION_DEFAULT As Integer = 0 '/// Default Logging
        Public Const LOG_FUNCTION_ENTRY As Integer = &H1 '/// Function entry
        Public Const LOG_FUNCTION_PARAMETERS As Integer = &H2 '/// Function parameters
        Public Const LOG_FUNCTION_LEAVE As Integer = &H4 '/// Function leave
        Public Const LOG_FUNCTION_WRITE As Integer = &H8 '/// Write function
        Public Const LOG_FUNCTION_READ As Integer = &H10 '/// Read function
        Public Const LOG_FUNCTION_ALL As Integer = &HFFFF '/// All functions
        Public Declare Function Initialize Lib "PCANBasic.dll" Alias "CAN_Initialize" (<MarshalAs(UnmanagedType.U1)> ByVal Channel As Byte, <MarshalAs(UnmanagedType.U2)> ByVal Btr0Btr1 As TPCANBaudrate, <MarshalAs(UnmanagedType.U1)> ByVal HwType As TPCANType, ByVal IOPort As UInteger, ByVal Interrupt As UShort) As TPCANStatus

        ''' <summary>
        ''' Every open in this module calls this overload with only channel and baud rate; the
        ''' hardware type, I/O port and interrupt go to the native call as 0.
        ''' </summary>
        Public Shared Function Initialize(ByVal Channel As Byte, ByVal Btr0Btr1 As TPCANBaudrate) As TPCANStatus
            Return Initialize(Channel, Btr0Btr1, 0, 0, 0)
        End Function

        Public Declare Function Uninitialize Lib "PCANBasic.dll" Alias "CAN_Uninitialize" (<MarshalAs(UnmanagedType.U1)> ByVal Channel As Byte) As TPCANStatus


        Public Declare Function Reset Lib "PCANBasic.dll" Alias "CAN_Reset" (<MarshalAs(UnmanagedType.U1)> ByVal Channel As Byte) As TPCANStatus


        Public Declare Function GetStatus Lib "PCANBasic.dll" Alias "CAN_GetStatus" (<MarshalAs(UnmanagedType.U1)> ByVal Channel As Byte) As TPCANStatus


        Public Declare Function Read Lib "PCANBasic.dll" Alias "CAN_Read" (<MarshalAs(UnmanagedType.U1)> ByVal Channel As Byte, ByRef MessageBuffer As TPCANMsg, ByRef TimestampBuffer As TPCANTimestamp) As TPCANStatus


        ''' <summary>
        ''' This private overload takes a raw pointer, so the public two-argument Read can pass
        ''' IntPtr.Zero instead of a timestamp buffer.
        ''' </summary>
        Private Declare Function Read Lib "PCANBasic.dll" Alias "CAN_Read" (<MarshalAs(UnmanagedType.U1)> ByVal Channel As Byte, ByRef MessageBuffer As TPCANMsg, ByVal BufferPointer As IntPtr) As TPCANStatus

        Public Shared Function Read(ByVal Channel As Byte, ByRef MessageBuffer As TPCANMsg) As TPCANStatus
            Return PCANBasic.Read(Channel, MessageBuffer, IntPtr.Zero)
        End Function

        Public Declare Function Write Lib "PCANBasic.dll" Alias "CAN_Write" (<MarshalAs(UnmanagedType.U1)> ByVal Channel As Byte, ByRef MessageBuffer As TPCANMsg) As TPCANStatus

        Public Declare Function FilterMessages Lib "PCANBasic.dll" Alias "CAN_FilterMessages" (<MarshalAs(UnmanagedType.U1)> ByVal Channel As Byte, ByVal FromID As UInteger, ByVal ToID As UInteger, <MarshalAs(UnmanagedType.U1)> ByVal Mode As TPCANMode) As TPCANStatus


        ''' <summary>
        ''' String overload: the caller supplies a StringBuilder and its capacity; Check_Peak and
        ''' Check_PCAN_Driver both pass 256.
        ''' </summary>
        Public Declare Function GetValue Lib "PCANBasic.dll" Alias "CAN_GetValue" (<MarshalAs(UnmanagedType.U1)> ByVal Channel As Byte, <MarshalAs(UnmanagedType.U1)> ByVal Parameter As TPCANParameter, ByVal StringBuffer As StringBuilder, ByVal BufferLength As UInteger) As TPCANStatus


        ''' <summary>
        ''' Numeric overload: callers pass Marshal.SizeOf of a UInteger, which is 4, as the length.
        ''' </summary>
        Public Declare Function GetValue Lib "PCANBasic.dll" Alias "CAN_GetValue" (<MarshalAs(UnmanagedType.U1)> ByVal Channel As Byte, <MarshalAs(UnmanagedType.U1)> ByVal Parameter As TPCANParameter, ByRef NumericBuffer As UInteger, ByVal BufferLength As UInteger) As TPCANStatus


        Public Declare Function SetValue Lib "PCANBasic.dll" Alias "CAN_SetValue" (<MarshalAs(UnmanagedType.U1)> ByVal Channel As Byte, <MarshalAs(UnmanagedType.U1)> ByVal Parameter As TPCANParameter, ByRef NumericBuffer As UInteger, ByVal BufferLength As UInteger) As TPCANStatus

        Public Declare Function SetValue Lib "PCANBasic.dll" Alias "CAN_SetValue" (<MarshalAs(UnmanagedType.U1)> ByVal Channel As Byte, <MarshalAs(UnmanagedType.U1)> ByVal Parameter As TPCANParameter, <MarshalAs(UnmanagedType.LPStr)> ByVal StringBuffer As String, ByVal BufferLength As UInteger) As TPCANStatus


        Public Declare Function GetErrorText Lib "PCANBasic.dll" Alias "CAN_GetErrorText" (<MarshalAs(UnmanagedType.U4)> ByVal anError As TPCANStatus, ByVal Language As UShort, ByVal StringBuffer As StringBuilder) As TPCANStatus

    End Class

    ''' <summary>
    ''' Each baud rate is a 16-bit value passed straight to Initialize; this module uses only
    ''' PCAN_BAUD_125K.
    ''' </summary>
    Public Enum TPCANBaudrate As UShort
        PCAN_BAUD_1M = &H14
        PCAN_BAUD_800K = &H16
        PCAN_BAUD_500K = &H1C
        PCAN_BAUD_250K = &H11C
        PCAN_BAUD_125K = &H31C
        PCAN_BAUD_100K = &H432F
        PCAN_BAUD_95K = &HC35E
        PCAN_BAUD_83K = &H4B14
        PCAN_BAUD_50K = &H472F
        PCAN_BAUD_47K = &H141C
        PCAN_BAUD_33K = &H1D14
        PCAN_BAUD_20K = &H532F
        PCAN_BAUD_10K = &H672F
        PCAN_BAUD_5K = &H7F7F
    End Enum

    Public Enum TPCANDevice As Byte
        PCAN_NONE = &H0
        PCAN_PEAKCAN = &H1
        PCAN_ISA = &H2
        PCAN_DNG = &H3
        PCAN_PCI = &H4
        PCAN_USB = &H5
        PCAN_PCC = &H6
    End Enum

    ''' <summary>
    ''' Flags enum: RTR and EXTENDED can be combined, so any value other than exactly STANDARD
    ''' reaches UcanRx.bFF as 12.
    ''' </summary>
    <Flags()> _
    Public Enum TPCANMessageType As Byte
        PCAN_MESSAGE_STANDARD = &H0
        PCAN_MESSAGE_RTR = &H1
        PCAN_MESSAGE_EXTENDED = &H2
        PCAN_MESSAGE_STATUS = &H80
    End Enum

    Public Enum TPCANMode As Byte
        PCAN_MODE_STANDARD = PCANBasic.PCAN_PARAMETER_OFF
        PCAN_MODE_EXTENDED = &H2
    End Enum

    ''' <summary>
    ''' This layout mirrors the native message: a 32-bit ID, a one-byte type, a one-byte length and
    ''' a fixed 8-byte data array. The marshaller fills DATA on Read.
    ''' </summary>
    Public Structure TPCANMsg
        Public ID As UInteger
        <MarshalAs(UnmanagedType.U1)> _
        Public MSGTYPE As TPCANMessageType
        Public LEN As Byte
        <MarshalAs(UnmanagedType.ByValArray, SizeConst:=8)> _
        Public DATA() As Byte
    End Structure

    ''' <summary>
    ''' Parameter codes are sent as a single byte. This module uses DEVICE_NUMBER, API_VERSION,
    ''' CHANNEL_VERSION, BUSOFF_AUTORESET and CHANNEL_CONDITION.
    ''' </summary>
    Public Enum TPCANParameter As Byte
        PCAN_DEVICE_NUMBER = &H1
        PCAN_5VOLTS_POWER = &H2
        PCAN_RECEIVE_EVENT = &H3
        PCAN_MESSAGE_FILTER = &H4
        PCAN_API_VERSION = &H5
        PCAN_CHANNEL_VERSION = &H6
        PCAN_BUSOFF_AUTORESET = &H7
        PCAN_LISTEN_ONLY = &H8
        PCAN_LOG_LOCATION = &H9
        PCAN_LOG_STATUS = &HA
        PCAN_LOG_CONFIGURE = &HB
        PCAN_LOG_TEXT = &HC
        PCAN_CHANNEL_CONDITION = &HD
        PCAN_HARDWARE_NAME = &HE
        PCAN_RECEIVE_STATUS = &HF
        PCAN_CONTROLLER_NUMBER = &H10
    End Enum

    ''' <summary>
    ''' Status is a flags enum, so one result can carry several bits; ANYBUSERR (&amp;H1C) is
    ''' BUSLIGHT, BUSHEAVY and BUSOFF together.
    ''' </summary>
    <Flags()> _
    Public Enum TPCANStatus As UInteger
        PCAN_ERROR_OK = &H0UI
        PCAN_ERROR_XMTFULL = &H1UI
        PCAN_ERROR_OVERRUN = &H2UI
        PCAN_ERROR_BUSLIGHT = &H4UI
        PCAN_ERROR_BUSHEAVY = &H8UI
        PCAN_ERROR_BUSOFF = &H10UI
        PCAN_ERROR_ANYBUSERR = &H1CUI
        PCAN_ERROR_QRCVEMPTY = &H20UI
        PCAN_ERROR_QOVERRUN = &H40UI
        PCAN_ERROR_QXMTFULL = &H80UI
        PCAN_ERROR_REGTEST = &H100UI
        PCAN_ERROR_NODRIVER = &H200UI
        PCAN_ERROR_HWINUSE = &H400UI
        PCAN_ERROR_NETINUSE = &H800UI
        PCAN_ERROR_ILLHW = &H1400UI
        PCAN_ERROR_ILLNET = &H1800UI
        PCAN_ERROR_ILLCLIENT = &H1C00UI
        PCAN_ERROR_ILLHANDLE = &H1C00UI
        PCAN_ERROR_RESOURCE = &H2000UI
        PCAN_ERROR_ILLPARAMTYPE = &H4000UI
        PCAN_ERROR_ILLPARAMVAL = &H8000UI
        PCAN_ERROR_UNKNOWN = &H10000UI
        PCAN_ERROR_ILLDATA = &H20000UI
        PCAN_ERROR_INITIALIZE = &H40000UI
    End Enum

    ''' <summary>
    ''' Only the public three-argument Read fills this; the reads in this module skip timestamps.
    ''' </summary>
    Public Structure TPCANTimestamp
        Public millis As UInteger '/// Base-value: milliseconds: 0.. 2^32-1
        Public millis_overflow As UShort '/// Roll-arounds of millis
        Public micros As UShort '/// Microseconds: 0..999
    End Structure

    ''' <summary>
    ''' Hardware type codes for the full Initialize; the two-argument overload passes 0, which is
    ''' not one of these values.
    ''' </summary>
    Public Enum TPCANType As Byte
        PCAN_TYPE_ISA = &H1
        PCAN_TYPE_ISA_SJA = &H9
        PCAN_TYPE_ISA_PHYTEC = &H4
        PCAN_TYPE_DNG = &H2
        PCAN_TYPE_DNG_EPP = &H3
        PCAN_TYPE_DNG_SJA = &H5
        PCAN_TYPE_DNG_SJA_EPP = &H6
    End Enum

End Module
