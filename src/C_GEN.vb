' Defines the shared numeric vocabulary of the program: function addresses, board and module
' identifiers, firmware and CPU codes, error numbers, display layout values, protocol command
' codes and parameter limits, plus six module-level fields for parameter headers and counts. A
' function address keeps a range type in bits 12 to 14 and a 12-bit pointer in bits 0 to 11,
' leaving bit 15 for BitAudit, so Mask_Typ and Mask_Ptr split any FUN_ constant back into its
' parts. Many tables are laid out in parallel, so an entry in one can be reached from its partner
' by adding a fixed offset, as traced below. Everything except the six fields is a compile-time
' constant; the fields are shared mutable state and start at their type's default value.
Partial Module C_GEN
    'address=TMR (4 bit) & ERRs (4Bit) & FUN (12Bit)------------
    Public Const FUN_Item As UShort = &H0
    ''' <summary>
    ''' The four range bases differ only in bits 12 to 14 (values 1 to 4 there), and FUN_Item, at
    ''' zero, is the bare pointer range. Adding a pointer below &amp;H1000 to a base never carries
    ''' into the type field, so FUN_T_back = FUN_F + &amp;H1C2 = &amp;H41C2 splits cleanly back into
    ''' &amp;H4000 and &amp;H1C2.
    ''' </summary>
    Public Const FUN_C As UShort = &H1000   'Range Command
    Public Const FUN_S As UShort = &H2000   'Range Status
    Public Const FUN_L As UShort = &H3000   'Range Log
    Public Const FUN_F As UShort = &H4000   'Range Fun
    ''' <summary>
    ''' Bit 15 lies outside both Mask_Typ and Mask_Ptr, so it can be set on an address without
    ''' changing either decoded part. No FUN_ constant in this module has it set; the largest is
    ''' FUN_F + &amp;H42A = &amp;H442A.
    ''' </summary>
    Public Const BitAudit As UShort = &H8000
    ''' <summary>
    ''' Three bits wide, so the range field could hold 0 to 7, although only 0 to 4 are named.
    ''' And-ing &amp;H442A with it yields &amp;H4000, which equals FUN_F.
    ''' </summary>
    Public Const Mask_Typ As UShort = &H7000
    ''' <summary>
    ''' Keeps the low 12 bits, giving pointers 0 to 4095; for example &amp;H442A And &amp;HFFF =
    ''' &amp;H42A. The pin_ constants further down equal exactly this pointer part of their FUN_pin_
    ''' partners.
    ''' </summary>
    Public Const Mask_Ptr As UShort = &HFFF

    ''' <summary>
    ''' Declared as Integer rather than UShort. Its value &amp;H44B (1099) lies above every pointer
    ''' part used in this module; the highest is &amp;H42A (1066), for FUN_cD_heat. A table indexed
    ''' by pointer from 0 to FUN_All_max therefore has a slot for each of them.
    ''' </summary>
    Public Const FUN_All_max As Integer = (FUN_Item + &H44B)
    'CPU=Mainbord & FUN=Module------------------------------
    Public Const pcb_CTI60 As UShort = &H0
    ''' <summary>
    ''' Board codes run from 0 to &amp;H1F, a 5-bit range. Names carrying only a number hold slots
    ''' with no board name, and pcb_23 to pcb_31 are marked not defined in their comments.
    ''' pcb_MMC81A (2) and pcb_MMC81 (&amp;H14) are distinct codes, as are pcb_MTC81A (3) and
    ''' pcb_MTC81 (&amp;H15).
    ''' </summary>
    Public Const pcb_CTI80 As UShort = &H1
    Public Const pcb_MMC81A As UShort = &H2
    Public Const pcb_MTC81A As UShort = &H3
    Public Const pcb_MMI80 As UShort = &H4
    Public Const pcb_EMI80 As UShort = &H5
    Public Const pcb_UMS80 As UShort = &H6
    Public Const pcb_EMR80 As UShort = &H7
    Public Const pcb_SIP81 As UShort = &H8
    Public Const pcb_9 As UShort = &H9
    Public Const pcb_UNR80 As UShort = &HA
    Public Const pcb_KMC81 As UShort = &HB
    Public Const pcb_KAI81 As UShort = &HC
    Public Const pcb_BPR80 As UShort = &HD
    Public Const pcb_BPM80 As UShort = &HE
    Public Const pcb_NET80 As UShort = &HF
    Public Const pcb_16 As UShort = &H10
    Public Const pcb_17 As UShort = &H11
    Public Const pcb_18 As UShort = &H12
    Public Const pcb_19 As UShort = &H13
    Public Const pcb_MMC81 As UShort = &H14
    Public Const pcb_MTC81 As UShort = &H15
    Public Const pcb_22 As UShort = &H16                ' MMC81+MTC81 in 2004
    Public Const pcb_23 As UShort = &H17                ' not defined
    Public Const pcb_24 As UShort = &H18                ' not defined
    Public Const pcb_25 As UShort = &H19                ' not defined
    Public Const pcb_26 As UShort = &H1A                ' not defined
    Public Const pcb_27 As UShort = &H1B                ' not defined
    Public Const pcb_28 As UShort = &H1C                ' not defined
    Public Const pcb_29 As UShort = &H1D                ' not defined
    Public Const pcb_30 As UShort = &H1E                ' not defined
    Public Const pcb_31 As UShort = &H1F                ' not defined

    ''' <summary>
    ''' B80 and CTI share the value 0, so a value of 0 alone cannot tell them apart. From CTI to NET
    ''' (0 to &amp;HF), the module indices follow the same order as the FUN_status_ and FUN_errno_
    ''' tables, so an index can be added to the first entry of either table. BOOT, SOL, ALM and NA
    ''' (&amp;H10 to &amp;H13) lie past that shared order.
    ''' </summary>
    Public Const B80 As UShort = &H0
    Public Const CTI As UShort = &H0
    Public Const MMI As UShort = &H1
    Public Const SIP As UShort = &H2
    Public Const UNR As UShort = &H3
    Public Const MMC As UShort = &H4
    Public Const MTC As UShort = &H5
    Public Const UMS As UShort = &H6
    Public Const EMI As UShort = &H7
    Public Const MX8 As UShort = &H8
    Public Const MX9 As UShort = &H9
    Public Const KMC As UShort = &HA
    Public Const KAI As UShort = &HB
    Public Const MX12 As UShort = &HC
    Public Const MX13 As UShort = &HD
    Public Const MX14 As UShort = &HE
    Public Const NET As UShort = &HF
    Public Const BOOT As UShort = &H10
    Public Const SOL As UShort = &H11
    Public Const ALM As UShort = &H12
    Public Const NA As UShort = &H13

    ''' <summary>
    ''' These are analog channel numbers, as the AN comments show. Temperature uses AN1, while the
    ''' solar and alarm inputs occupy the top of the range, AN28 to AN31.
    ''' </summary>
    Public Const Temperature As UShort = 1 ' AN1
    Public Const Solar_Outside As UShort = 28 ' AN28
    Public Const Solar_Inside As UShort = 29 ' AN29
    Public Const Alarm_H As UShort = 30 ' AN30
    Public Const Alarm_G As UShort = 31 ' AN31

    ''' <summary>
    ''' CPU generations occupy only the top nibble selected by CPU_mask, while the flash_ codes
    ''' below stay inside bits 4 to 11, so one of each can be joined with Or and recovered with a
    ''' mask. For example, CPU81 Or flash_MMCA = &amp;H3000 Or &amp;H510 = &amp;H3510, and
    ''' &amp;H3510 And CPU_mask = &amp;H3000. Since CPU60X is 0, a zero top nibble means that
    ''' generation.
    ''' </summary>
    Public Const CPU_mask As UShort = &HF000
    Public Const CPU60X As UShort = &H0 'LCD-Software EA
    Public Const CPU80 As UShort = &H1000 'Dot-Matrix
    Public Const CPU80A As UShort = &H2000 'Dot-Matrix Tools
    Public Const CPU81 As UShort = &H3000 'VGA-Display

    'an flash_mask=0x0F00 anhängen--------------------
    Public Const flash_CTI As UShort = &H100
    ''' <summary>
    ''' For CTI through EMI, the flash code's high nibble is the module index plus one; for example,
    ''' UMS has index 6 and gives &amp;H700. The relation stops at MX8, which uses &amp;HA00
    ''' although its index is 8. Nibble &amp;H9 goes to SOL and ALM instead, and KMC and NET follow
    ''' with &amp;HB00 and &amp;HC00.
    ''' </summary>
    Public Const flash_MMI As UShort = &H200
    Public Const flash_SIP As UShort = &H300
    Public Const flash_UNR As UShort = &H400
    Public Const flash_MMC As UShort = &H500
    ''' <summary>
    ''' A variant adds &amp;H10, using bits 4 to 7 inside the same nibble, so flash_MMCA is
    ''' &amp;H510 and flash_MTCA is &amp;H610. Masking a variant with &amp;HF00 gives back its base
    ''' code.
    ''' </summary>
    Public Const flash_MMCA As UShort = flash_MMC + &H10
    Public Const flash_MTC As UShort = &H600
    Public Const flash_MTCA As UShort = flash_MTC + &H10
    Public Const flash_UMS As UShort = &H700
    Public Const flash_EMI As UShort = &H800
    Public Const flash_MX8 As UShort = &HA00
    Public Const flash_MX9 As UShort = &HA10
    Public Const flash_KMC As UShort = &HB00
    Public Const flash_KMCA As UShort = flash_KMC + &H10
    ''' <summary>
    ''' Defined as flash_KMCA, so both are &amp;HB10, and a code of &amp;HB10 alone does not say
    ''' which of the two is meant. The same &amp;H10 stepping under nibble &amp;HB gives MX12 to
    ''' MX14 at &amp;HB20 to &amp;HB40.
    ''' </summary>
    Public Const flash_MX11 As UShort = flash_KMCA 'already used in EDIACRAN7
    '----------same Number used for different PCB
    Public Const flash_MX12 As UShort = &HB20
    Public Const flash_MX13 As UShort = &HB30
    Public Const flash_MX14 As UShort = &HB40
    Public Const flash_NET As UShort = &HC00
    '----------Mainbord
    Public Const flash_SOL As UShort = &H900
    ''' <summary>
    ''' SOL and ALM share nibble &amp;H9 and differ only in bits 4 to 7: &amp;H900 versus &amp;H910.
    ''' </summary>
    Public Const flash_ALM As UShort = &H910

    ''' <summary>
    ''' The MT_ and PN_ lists pair by name. Every pair holds the same number except KSEP, which is
    ''' 10 as MT_ and 0 as PN_.
    ''' </summary>
    Public Const MT_KSEP As UShort = 10
    Public Const MT_TORRIREL As UShort = 14
    Public Const MT_MIKE As UShort = 22
    Public Const MT_Alarm As UShort = 98
    Public Const MT_Solar As UShort = 99

    Public Const PN_KSEP As UShort = 0
    Public Const PN_TORRIREL As UShort = 14
    Public Const PN_MIKE As UShort = 22
    Public Const PN_Alarm As UShort = 98
    Public Const PN_Solar As UShort = 99
    '1 Fehlernummer------------
    Public Const e_layer As UShort = 255 '&HFF '
    ''' <summary>
    ''' Error numbers all fit in one byte and are grouped under letter headings in falling order,
    ''' from 255 at the layer error down to 89 at the safety error. Each trailing hex comment
    ''' matches its decimal value. The value 98, used for e_short_ST, also appears as MT_Alarm and
    ''' PN_Alarm, so a bare number does not say which list it came from.
    ''' </summary>
    Public Const e_no_comm As UShort = 254 '&HFE '
    Public Const e_no_master As UShort = 252 '&HFC '
    'K Keyfile-----------------
    Public Const e_flash_ID As UShort = 197 '&HC5 '
    Public Const e_flash_rev As UShort = 196 '&HC4 '
    'B Bootfehler--------------
    Public Const e_boot As UShort = 195 '&HC3 '
    'H Hardwarefehler----------
    Public Const e_mod_H As UShort = 179 '&HB3 '
    'L Parameterfehler---------
    Public Const e_mod_L As UShort = 178 '&HB2 '
    'R Ausnahmevorgaenge-------
    Public Const e_nommi As UShort = 159 '&H9F '
    Public Const e_noxxr As UShort = 158 '&H9E '
    Public Const e_can As UShort = 157 '&H9D '
    Public Const e_no_ctrl As UShort = 155 '&H9B '
    'M Netzwerk----------------
    'F Firmwarefehler----------
    Public Const e_checksum As UShort = 139 '&H8B '
    Public Const e_flash As UShort = 131 '&H83 '
    Public Const e_test_cpu As UShort = 130 '&H82 '
    Public Const e_test_mod As UShort = 129 '&H81 '
    'N Naeherungsfehler--------

    Public Const e_ums_multi As UShort = 121 '&H79 '
    ''' <summary>
    ''' The approximation group runs from 121 down to 111 and leaves 114 to 112 unassigned. The RTD
    ''' and IP entries that follow continue downward from 107 to 104 before the interlock group
    ''' begins at 99.
    ''' </summary>
    Public Const e_lcorr As UShort = 120 '&H78 '
    Public Const e_toohigh As UShort = 119 '&H77 '
    Public Const e_toolow As UShort = 118 '&H76 '
    Public Const e_RTD_upper As UShort = 117 '&H75 '
    Public Const e_RTD_lower As UShort = 116 '&H74 '
    Public Const e_RTD_base As UShort = 115 '&H73 '
    Public Const e_no_sensor As UShort = 111 '&H6f '

    Public Const e_RTD1 As UShort = 107 '&H6B '
    Public Const e_RTD2 As UShort = 106 '&H6A '
    Public Const e_RTD3 As UShort = 105 '&H69 '
    Public Const e_IP As UShort = 104 '&H68 '
    'B Sicherheitschaltung/Interlock-
    Public Const e_watchdog As UShort = 99 '&H63 '
    ''' <summary>
    ''' The interlock group uses 99, 98 and 97, then jumps to 89, leaving 96 to 90 unassigned.
    ''' </summary>
    Public Const e_short_ST As UShort = 98 '&H62 '
    Public Const e_short_24S As UShort = 97 '&H61 '
    Public Const e_safety As UShort = 89 '&H59 '

    'MenuCtrl--Language------------------------
    Public Const cEngl As UShort = 0
    ''' <summary>
    ''' Language codes are contiguous from 0 to 5, so there are cCAG + 1 = 6 of them.
    ''' </summary>
    Public Const cGerm As UShort = 1
    Public Const cFren As UShort = 2
    Public Const cSpan As UShort = 3
    Public Const cItal As UShort = 4
    Public Const cCAG As UShort = 5
    'MenuCtrl--NoYes------------------------
    Public Const cNo As UShort = 0
    ''' <summary>
    ''' No/Yes and Off/On use the same two values, so cNo equals cOff (0) and cYes equals cOn (1).
    ''' </summary>
    Public Const cYes As UShort = 1
    'MenuCtrl--OffOn------------------------
    Public Const cOff As UShort = 0
    Public Const cOn As UShort = 1
    'MenuCtrl--Align------------------------
    Public Const align_left As UShort = 0
    Public Const align_right As UShort = 1
    Public Const align_center As UShort = 2
    '-----------------------------
    Public Const visible_rows As UShort = 5
    '-----------------------------
    Public Const bit_on As UShort = 1
    ''' <summary>
    ''' Each bit_ value is a distinct power of two below 256, so several states fit in one byte:
    ''' they are combined with Or and tested with And. For example, bit_on Or bit_error = 1 + 64 =
    ''' 65, and 65 And bit_error = 64, which is non-zero.
    ''' </summary>
    Public Const bit_nopower As UShort = 2
    Public Const bit_rinse As UShort = 4
    Public Const bit_task As UShort = 8
    Public Const bit_test As UShort = 16
    Public Const bit_open As UShort = 32
    Public Const bit_error As UShort = 64
    Public Const bit_setup As UShort = 128
    '-----------------------------
    Public Const bit_T_base As UShort = 1
    ''' <summary>
    ''' These are also single bits within one byte. The four T_ flags take bits 0 to 3, P1 and P2
    ''' take bits 4 and 5, and back and front take bits 6 and 7.
    ''' </summary>
    Public Const bit_T_back As UShort = 2
    Public Const bit_T_front As UShort = 4
    Public Const bit_T_tube As UShort = 8
    Public Const bit_P1 As UShort = 16
    Public Const bit_P2 As UShort = 32
    Public Const bit_back As UShort = 64
    Public Const bit_front As UShort = 128
    '-----------------------------------
    Public Const rbit_off As UShort = 1
    ''' <summary>
    ''' The rbit_ set uses bits 0, 1, 4, 5, 6 and 7 and leaves the values 4 and 8 unused. rbit_open
    ''' and rbit_error have the same values as bit_open and bit_error (32 and 64), and rbit_ok_on
    ''' equals bit_setup (128). A byte must therefore be read against the right set.
    ''' </summary>
    Public Const rbit_stopped As UShort = 2
    Public Const rbit_alarm As UShort = 16
    Public Const rbit_open As UShort = 32
    Public Const rbit_error As UShort = 64
    Public Const rbit_ok_on As UShort = 128
    '-----------------------------
    Public Const inp_no_function As UShort = 0
    ''' <summary>
    ''' These are selector values 0 to 2, not bits, so they are compared for equality rather than
    ''' masked.
    ''' </summary>
    Public Const inp_closed_stop As UShort = 1
    Public Const inp_open_stop As UShort = 2

    '-----------------------------
    Public Const def_no As UShort = 0
    ''' <summary>
    ''' Sensor definitions are selector values 0 to 6. def_linear's comment names both current
    ''' ranges, while def_0_20 and def_4_20 name one range each, so three codes concern current
    ''' inputs.
    ''' </summary>
    Public Const def_linear As UShort = 1 '0..20mA / 4..20mA
    Public Const def_Pt100 As UShort = 2
    Public Const def_FeCuNi As UShort = 3
    Public Const def_NiCrNi As UShort = 4
    Public Const def_0_20 As UShort = 5
    Public Const def_4_20 As UShort = 6

    '----------Linefeed--------------------
    Public Const m_wait As UShort = 0
    ''' <summary>
    ''' After wait, off and failure (0 to 2), each element has an on/off pair: on is odd and off is
    ''' the following even number, from menu (3 and 4) through message (15 and 16). m_calibration_l
    ''' (17) has no partner. The m_ prefix is reused below for m_aoff to m_alarm, whose values 0 to
    ''' 3 overlap this list.
    ''' </summary>
    Public Const m_off As UShort = 1
    Public Const m_failure As UShort = 2

    Public Const m_menu_on As UShort = 3
    Public Const m_menu_off As UShort = 4

    Public Const m_actual_on As UShort = 5
    Public Const m_actual_off As UShort = 6

    Public Const m_setpoint_on As UShort = 7
    Public Const m_setpoint_off As UShort = 8

    Public Const m_value_on As UShort = 9
    Public Const m_value_off As UShort = 10

    Public Const m_yesno_on As UShort = 11
    Public Const m_yesno_off As UShort = 12

    Public Const m_status_on As UShort = 13
    Public Const m_status_off As UShort = 14

    Public Const m_message_on As UShort = 15
    Public Const m_message_off As UShort = 16

    Public Const m_calibration_l As UShort = 17

    '-----------Column--------------------
    Public Const lcol_max As UShort = 127
    '-----------Banknr---------------
    Public Const bank_max As UShort = 9

    '-----------------------------
    Public Const cnum32top As UShort = 24
    ''' <summary>
    ''' The number field and the unit field share top row 24. Numbers end at column 100 and units at
    ''' column 127, which equals lcol_max, the last column.
    ''' </summary>
    Public Const cnum32right As UShort = 100

    Public Const cunittop As UShort = 24
    Public Const cunitright As UShort = 127

    Public Const TButtonTop As UShort = 0

    Public Const BButtonTop As UShort = 59
    ''' <summary>
    ''' Buttons start at column 108 and are 19 wide, so 108 + 19 = 127 = lcol_max puts their right
    ''' edge on the last column. Counting 20 rows from each top, the top button spans rows 0 to 19
    ''' and the bottom one rows 59 to 78.
    ''' </summary>
    Public Const ButtonLeft As UShort = 108
    Public Const ButtonWidth As UShort = 19
    Public Const ButtonHeight As UShort = 20

    '-----------------------------
    Public Const BTop As UShort = 1
    Public Const BBottom As UShort = 0
    Public Const MenuLeft As UShort = 0
    ''' <summary>
    ''' Menu and item text end at column 102, six columns left of ButtonLeft (108), so the text area
    ''' stops before the buttons. Numbers end earlier, at column 88, which leaves 14 columns up to
    ''' MenuRight. Text itself starts at column 1, one right of MenuLeft.
    ''' </summary>
    Public Const MenuRight As UShort = 102
    Public Const ItemRight As UShort = 102
    Public Const NumbRight As UShort = 88
    Public Const TextLeft As UShort = 1
    ' 3     : V = virtuelle Parameter
    '                C = Comand
    '                S = Status
    '                L = Logfile
    '                F = Funktion
    '        : E = existente Parameter  
    '                X = Int2Ascii
    '                B = Byte
    '                I = Integer
    '                L = Long
    '                F = Float
    '                o = Ohne compress
    '                c = Compress
    '---------32 Char---------------------
    Public Const CmdGetFunChar As UShort = &H40 'Read function char
    ''' <summary>
    ''' Each command code is the sum of three parts. The first is &amp;H40 for a read, or nothing
    ''' for a write. The second is &amp;H00 for a function, &amp;H10 for a current value or &amp;H20
    ''' for a memory parameter. The third is 0, 4, 8 or &amp;HC for char, short, long or float. For
    ''' example, CmdGetVarFloat = &amp;H40 + &amp;H10 + &amp;HC = &amp;H5C.
    ''' </summary>
    Public Const CmdGetFunShort As UShort = &H44 'Read function short
    Public Const CmdGetFunLong As UShort = &H48 'Read function long
    Public Const CmdGetFunFloat As UShort = &H4C 'Read function float

    Public Const CmdGetVarChar As UShort = &H50 'Read current par int2char
    Public Const CmdGetVarShort As UShort = &H54 'Read current par short
    Public Const CmdGetVarLong As UShort = &H58 'Read current par long
    Public Const CmdGetVarFloat As UShort = &H5C 'Read current par float

    Public Const CmdGetParChar As UShort = &H60 'Read memory par int2char
    Public Const CmdGetParShort As UShort = &H64 'Read memory par short
    Public Const CmdGetParLong As UShort = &H68 'Read memory par long
    Public Const CmdGetParFloat As UShort = &H6C 'Read memory par float
    '---------32 Char---------------------
    Public Const CmdSetFunChar As UShort = &H0 'Write function char
    ''' <summary>
    ''' The write codes use the same layout without &amp;H40. Their highest value is &amp;H2C, so
    ''' bit 6 alone marks a read. For example, CmdSetParLong = &amp;H20 + &amp;H8 = &amp;H28, and
    ''' its read partner is &amp;H68.
    ''' </summary>
    Public Const CmdSetFunShort As UShort = &H4 'Write function short
    Public Const CmdSetFunLong As UShort = &H8 'Write function long
    Public Const CmdSetFunFloat As UShort = &HC 'Write function float

    Public Const CmdSetVarChar As UShort = &H10 'Write current par char
    Public Const CmdSetVarShort As UShort = &H14 'Write current par short
    Public Const CmdSetVarLong As UShort = &H18 'Write current par long
    Public Const CmdSetVarFloat As UShort = &H1C 'Write current par float

    Public Const CmdSetParChar As UShort = &H20 'Write memory par char
    Public Const CmdSetParShort As UShort = &H24 'Write memory par short
    Public Const CmdSetParLong As UShort = &H28 'Write memory par long
    Public Const CmdSetParFloat As UShort = &H2C 'Write memory par float

    ' t-Anfang: Global, Modul oder Bank-Ende -------------------------------------
    Public Const to_all As UShort = &H0
    ''' <summary>
    ''' These scope selectors are plain values 0 to 3, not bits.
    ''' </summary>
    Public Const to_modul As UShort = &H1
    Public Const to_layer As UShort = &H2
    Public Const to_one_modul As UShort = &H3

    ' tt-Datentyp: Text, Int, Long, Float oder Calc
    Public Const typ_char As UShort = &H2
    ''' <summary>
    ''' Data type codes step by 2 (2, 4, 6, 8), while the Cmd codes step by 4. Adding a typ_ value
    ''' to a Cmd base lands on the matching command only for short: &amp;H40 + 4 = &amp;H44 =
    ''' CmdGetFunShort. Char and long give &amp;H42 and &amp;H46, which are unnamed. Float gives
    ''' &amp;H48, which is CmdGetFunLong.
    ''' </summary>
    Public Const typ_short As UShort = &H4
    Public Const typ_long As UShort = &H6
    Public Const typ_float As UShort = &H8

    '------Common-------------------
    Public Const cmd_onoff As UShort = 500
    '--------------------
    Public Const cmd_machine_changed As UShort = 501
    ''' <summary>
    ''' Command numbers are decimal and grouped by hundreds: the 500s for the changed-setting
    ''' notices, the 600s for test, flashing and network, and the 800s for display, kernel pins and
    ''' heater. cmd_setDDR (610) and cmd_set_DDR (811) are different numbers despite their similar
    ''' names, as are cmd_setPin (611) and cmd_set_Pin (815).
    ''' </summary>
    Public Const cmd_language_changed As UShort = 502
    Public Const cmd_controller_changed As UShort = 503
    Public Const cmd_menutime_changed As UShort = 506
    Public Const cmd_mac_series_changed As UShort = 507
    Public Const cmd_mac_unit_changed As UShort = 508
    '--------------------
    Public Const cmd_set_ID As UShort = 510
    '--------------------
    Public Const cmd_enter_test As UShort = 600
    '-----------------------------
    Public Const cmd_test_RAM As UShort = 601
    Public Const cmd_flash_checksum As UShort = 604
    Public Const cmd_write_and_compare As UShort = 605
    '--------------------
    Public Const cmd_setDDR As UShort = 610
    Public Const cmd_setPin As UShort = 611
    Public Const cmd_readPin As UShort = 612
    Public Const cmd_writePort As UShort = 613
    Public Const cmd_ANx_conversion As UShort = 614
    Public Const cmd_testWatchdog As UShort = 615
    Public Const cmd_reset As UShort = 616
    '--------------------
    Public Const cmd_reset_errors As UShort = 618
    '--------------------
    Public Const cmd_task As UShort = 620
    Public Const cmd_test As UShort = 621
    '--------------------
    Public Const cmd_test_failure As UShort = 630
    Public Const cmd_test_alarm As UShort = 631
    Public Const cmd_test_actual As UShort = 632
    '--------------------
    Public Const cmd_flashing_begin As UShort = 650
    Public Const cmd_flashing_end As UShort = 651
    '--------------------
    Public Const net_set_IP As UShort = 660
    Public Const net_set_subnet As UShort = 661
    Public Const net_refresh As UShort = 662
    '-----MMI-binary(char) and XXI-hexstring(string of char)----------------------
    Public Const mmi_LCD_display As UShort = 801
    Public Const mmi_illumination As UShort = 802
    Public Const mmi_LED_red As UShort = 803
    Public Const mmi_LED_green As UShort = 804
    Public Const mmi_a_menu As UShort = 805

    '------Kernel-------------------
    Public Const cmd_set_DDR As UShort = 811
    ''' <summary>
    ''' The kernel pin commands come in set/clear pairs: 811 and 812 for DDR, 813 and 814 for ICR,
    ''' and 815 and 816 for the pin itself. The two reads follow at 817 and 818.
    ''' </summary>
    Public Const cmd_clr_DDR As UShort = 812
    Public Const cmd_set_ICR As UShort = 813
    Public Const cmd_clr_ICR As UShort = 814
    Public Const cmd_set_Pin As UShort = 815
    Public Const cmd_clr_Pin As UShort = 816
    Public Const cmd_read_Pin As UShort = 817
    Public Const cmd_read_ANx As UShort = 818

    '------Heater-------------------
    Public Const cmd_heartbeat As UShort = 820
    ''' <summary>
    ''' The heater switches are consecutive, 830 to 832 for tube, base and heat, and sit apart from
    ''' the heartbeat at 820.
    ''' </summary>
    Public Const cmd_tube_onoff As UShort = 830
    Public Const cmd_base_onoff As UShort = 831
    Public Const cmd_heat_onoff As UShort = 832
    '------------
    Public Const test_none As UShort = 0
    Public Const test_module As UShort = 1
    Public Const test_power As UShort = 2

    Public Const m_aoff As UShort = 0
    ''' <summary>
    ''' Mode values run from 0 to 3. m_aoff (0) has the same value as m_wait from the line state
    ''' list, so the prefix alone does not say which list a value belongs to.
    ''' </summary>
    Public Const m_manual As UShort = 1
    Public Const m_auto As UShort = 2
    Public Const m_alarm As UShort = 3

    Public Const a_off As UShort = 0
    ''' <summary>
    ''' Alarm display states run from 0 to 8. From a_ready (4) onward, each value also names a text,
    ''' according to the comments.
    ''' </summary>
    Public Const a_man_on As UShort = 1
    Public Const a_aut_on As UShort = 2
    Public Const a_aut_off As UShort = 3
    Public Const a_ready As UShort = 4 'Text ready
    Public Const a_sharp As UShort = 5 'Text sharp
    Public Const a_wait As UShort = 6 'Text wait
    Public Const a_siren As UShort = 7 'Text siren
    Public Const a_repeat As UShort = 8 'Text repeat

    '------Type---------------------
    Public Const t_none As UShort = 10
    '----------
    Public Const t_solar As UShort = 100
    ''' <summary>
    ''' Apart from t_none at 10, the type codes run from 100 to t_alarm at 105 with no gaps.
    ''' </summary>
    Public Const t_buffer As UShort = 101
    Public Const t_water As UShort = 102
    Public Const t_heater As UShort = 103
    Public Const t_oil As UShort = 104
    '----------
    Public Const t_alarm As UShort = 105 ' Nr 4,5 and 6 used in 2004
    Public Const dNone As UShort = 0
    ''' <summary>
    ''' Display format codes are sequential from 0 to 34, with these gaps: 35 to 39 before dBatch
    ''' (40), 58 to 63 before dProcess (64), and 69 between dEOM_srno and dPhase2 (70). After
    ''' dPhase2 they run without gaps up to dO2 at 83.
    ''' </summary>
    Public Const dOK As UShort = 1
    Public Const dYN As UShort = 2
    Public Const dItem As UShort = 3
    Public Const dSelect As UShort = 4
    Public Const dNum0 As UShort = 5
    Public Const dNum1 As UShort = 6
    Public Const dNum2 As UShort = 7
    Public Const dNum3 As UShort = 8
    Public Const dSeries As UShort = 9
    '----------
    Public Const dTempC As UShort = 10
    Public Const dTempCs As UShort = 11
    Public Const dTempF As UShort = 12
    Public Const dHumi As UShort = 13
    Public Const dCO2 As UShort = 14
    Public Const dShaker As UShort = 15
    Public Const dPercent As UShort = 16
    Public Const dVolt As UShort = 17
    Public Const dPcb As UShort = 18
    Public Const dOnOff As UShort = 19
    Public Const dHex As UShort = 20
    Public Const dMotion As UShort = 21
    Public Const dRefr As UShort = 22
    Public Const dUnit As UShort = 23 ' 1=Menge
    Public Const dhrs As UShort = 24 ' 17=Zeit
    Public Const dmin As UShort = 25 ' 17=Zeit
    Public Const dsec As UShort = 26 ' 17=Zeit
    Public Const dmsec As UShort = 27 ' 17=Zeit
    Public Const dPercent1 As UShort = 28
    Public Const dPercent2 As UShort = 29
    Public Const dWatt As UShort = 30
    Public Const dOxygen As UShort = 31
    Public Const dAmplitude As UShort = 32
    Public Const dPhase As UShort = 33
    Public Const dpH As UShort = 34
    Public Const dBatch As UShort = 40
    Public Const dController As UShort = 41
    Public Const dDrive As UShort = 42
    Public Const dDate As UShort = 43
    Public Const dError As UShort = 44
    Public Const dLanguage As UShort = 45
    Public Const dMachine As UShort = 46
    Public Const dModule As UShort = 47
    Public Const dPort As UShort = 48
    Public Const dRotation As UShort = 49
    '--------------------
    Public Const dStatus As UShort = 50
    Public Const dYW As UShort = 51 ' Year und Week
    Public Const dKeyFile As UShort = 52
    Public Const dFileError As UShort = 53
    Public Const dPCError As UShort = 54
    Public Const dApplError As UShort = 55
    Public Const dInterface As UShort = 56
    Public Const dTypeBatch As UShort = 57
    '--------------------
    Public Const dProcess As UShort = 64
    Public Const dEOM_type As UShort = 65
    Public Const dEOM_sens As UShort = 66
    Public Const dEOM_phbn As UShort = 67
    Public Const dEOM_srno As UShort = 68
    Public Const dPhase2 As UShort = 70

    Public Const dTemp0 As UShort = 71
    Public Const dTemp1 As UShort = 72
    Public Const dpH2 As UShort = 73
    Public Const dml As UShort = 74
    Public Const dmlpm As UShort = 75
    Public Const dLiter As UShort = 76
    Public Const dLiterpm As UShort = 77
    Public Const dGasPercent As UShort = 78
    Public Const dGasFlow As UShort = 79
    Public Const dGasSum As UShort = 80
    Public Const dmbar As UShort = 81
    Public Const dCool As UShort = 82
    Public Const dO2 As UShort = 83
    '------Types in Mac_Ctrl pcb_CTI80------
    Public Const typNone As UShort = 0
    ''' <summary>
    ''' Parameter type codes run from 1 to 16, with typNone at 0. The first eight combine V or P
    ''' with c, s, l or f, but not in a regular order: the float forms typVf (7) and typPf (8) come
    ''' after typPl (6). mnuMachType, at 23, stands apart from this run.
    ''' </summary>
    Public Const typVc As UShort = 1
    Public Const typVs As UShort = 2
    Public Const typVl As UShort = 3
    Public Const typPc As UShort = 4
    Public Const typPs As UShort = 5
    Public Const typPl As UShort = 6
    Public Const typVf As UShort = 7
    Public Const typPf As UShort = 8
    Public Const typIO As UShort = 9
    Public Const typText As UShort = 10
    Public Const typValue As UShort = 11
    Public Const typConst As UShort = 12
    Public Const typYesNo As UShort = 13
    Public Const typOnOff As UShort = 14
    Public Const typSelect As UShort = 15
    Public Const typReset As UShort = 16
    Public Const mnuMachType As UShort = 23

    '---------------------------------------

    Public Const FUN_machine As UShort = FUN_C + 1 'actual machine no
    ''' <summary>
    ''' FUN_machine and FUN_macstatus are pointers 1 and 2 in the command range, giving &amp;H1001
    ''' and &amp;H1002. FUN_mycmd is pointer &amp;HF in the log range, giving &amp;H300F.
    ''' </summary>
    Public Const FUN_macstatus As UShort = FUN_C + 2 'machine status (on/failure/off)
    Public Const FUN_mycmd As UShort = FUN_L + &HF

    '-----------ERROR------------
    Public Const FUN_return_1 As UShort = FUN_S + &H10
    ''' <summary>
    ''' The nine return slots are consecutive status pointers &amp;H10 to &amp;H18, so slot n is
    ''' FUN_return_1 + (n - 1). For n = 9 this gives &amp;H2010 + 8 = &amp;H2018 = FUN_return_9.
    ''' </summary>
    Public Const FUN_return_2 As UShort = FUN_S + &H11
    Public Const FUN_return_3 As UShort = FUN_S + &H12
    Public Const FUN_return_4 As UShort = FUN_S + &H13
    Public Const FUN_return_5 As UShort = FUN_S + &H14
    Public Const FUN_return_6 As UShort = FUN_S + &H15
    Public Const FUN_return_7 As UShort = FUN_S + &H16
    Public Const FUN_return_8 As UShort = FUN_S + &H17
    Public Const FUN_return_9 As UShort = FUN_S + &H18

    '--------------------
    Public Const FUN_pcb As UShort = FUN_C + &H1A
    '--------------------
    Public Const FUN_modul As UShort = FUN_C + &H1D
    Public Const FUN_txstatus As UShort = FUN_C + &H1E
    '--------------------
    Public Const FUN_cpu_setup As UShort = FUN_C + &H1F
    Public Const FUN_mod_setup As UShort = FUN_C + &H20
    Public Const FUN_last_error As UShort = FUN_C + &H21
    Public Const FUN_is_reset As UShort = FUN_C + &H22
    Public Const FUN_tx_errno As UShort = FUN_C + &H23
    Public Const FUN_service As UShort = FUN_C + &H24
    '--------------------
    Public Const FUN_default_para As UShort = FUN_S + &H26
    '--------------------
    Public Const FUN_ID_switch As UShort = FUN_C + &H27
    Public Const FUN_ID_eeprom As UShort = FUN_C + &H28
    Public Const FUN_ID_can As UShort = FUN_C + &H29
    Public Const FUN_flash_ID As UShort = FUN_S + &H2A '0..FF  xx.y=Version of Filename
    Public Const FUN_flash_rev As UShort = FUN_S + &H2B '0..FF
    Public Const FUN_mod_batch As UShort = FUN_S + &H2F '0..FF
    Public Const FUN_com_CAN As UShort = FUN_L + &H31
    '--------------------
    Public Const FUN_cpu_time As UShort = FUN_L + &H38
    Public Const FUN_cpu_date As UShort = FUN_L + &H39
    ''' <summary>
    ''' The status entries &amp;H56 to &amp;H65 follow the module index order from CTI (0) to NET
    ''' (&amp;HF), so FUN_status_xxi plus an index reaches that module's entry. UMS has index 6, and
    ''' &amp;H1056 + 6 = &amp;H105C = FUN_status_ums.
    ''' </summary>
    Public Const FUN_status_xxi As UShort = FUN_C + &H56
    Public Const FUN_status_mmi As UShort = FUN_C + &H57
    Public Const FUN_status_sip As UShort = FUN_C + &H58
    Public Const FUN_status_unr As UShort = FUN_C + &H59
    Public Const FUN_status_mmc As UShort = FUN_C + &H5A
    Public Const FUN_status_mtc As UShort = FUN_C + &H5B
    Public Const FUN_status_ums As UShort = FUN_C + &H5C
    Public Const FUN_status_emi As UShort = FUN_C + &H5D
    Public Const FUN_status_mx8 As UShort = FUN_C + &H5E
    Public Const FUN_status_mx9 As UShort = FUN_C + &H5F
    Public Const FUN_status_kmc As UShort = FUN_C + &H60
    Public Const FUN_status_kai As UShort = FUN_C + &H61
    Public Const FUN_status_mx12 As UShort = FUN_C + &H62
    Public Const FUN_status_mx13 As UShort = FUN_C + &H63
    Public Const FUN_status_mx14 As UShort = FUN_C + &H64
    Public Const FUN_status_net As UShort = FUN_C + &H65
    Public Const FUN_slot_step As UShort = FUN_S + &H7D
    Public Const FUN_slot_total As UShort = FUN_S + &H7E

    '-----------Voltage-Current  MMC, MTC, UMS
    'MMC/MTC
    Public Const FUN_Ucpu As UShort = FUN_F + &H86
    Public Const FUN_U3_3 As UShort = FUN_F + &H87
    Public Const FUN_U5 As UShort = FUN_F + &H88
    Public Const FUN_U24 As UShort = FUN_F + &H89
    'UMS
    Public Const FUN_U24S As UShort = FUN_F + &H8A
    ''' <summary>
    ''' The U24S reading above and the SIP load current FUN_Iload each have raw (S), gain (F) and
    ''' cali (C) entries further down, stepping by 4 pointers. These are &amp;H122, &amp;H126 and
    ''' &amp;H12A for U24S, and &amp;H11F, &amp;H123 and &amp;H127 for Iload.
    ''' </summary>
    Public Const FUN_U12V As UShort = FUN_F + &H8B
    'M80A
    Public Const FUN_UCAN As UShort = FUN_F + &H8C

    '-----------Module
    '---------SIP
    Public Const FUN_Iload As UShort = FUN_F + &H8E
    '---------MTC
    Public Const FUN_T1_CS As UShort = FUN_F + &H8F
    ''' <summary>
    ''' The four CS readings are ordered T1, T2, B1, B2 here and in the raw, gain and cali lists
    ''' near the end. Those lists start at &amp;H3FF, &amp;H403 and &amp;H407, four pointers apart,
    ''' so for example FUN_B1_CS_gain = FUN_B1_CS_raw pointer + 4.
    ''' </summary>
    Public Const FUN_T2_CS As UShort = FUN_F + &H90
    Public Const FUN_B1_CS As UShort = FUN_F + &H91
    Public Const FUN_B2_CS As UShort = FUN_F + &H92

    'MIKE65-Info
    Public Const FUN_MIKE_serial As UShort = FUN_L + &H118
    ''' <summary>
    ''' The six MIKE entries have the same order as the FUN_Mod_ entries further down, and all
    ''' twelve are in the log range. Each FUN_Mod_ pointer is its MIKE partner plus &amp;H140; for
    ''' the serial, &amp;H118 + &amp;H140 = &amp;H258.
    ''' </summary>
    Public Const FUN_MIKE_unit As UShort = FUN_L + &H119
    Public Const FUN_MIKE_setup_date As UShort = FUN_L + &H11A
    Public Const FUN_MIKE_setup_name As UShort = FUN_L + &H11B
    Public Const FUN_MIKE_cali_date As UShort = FUN_L + &H11C
    Public Const FUN_MIKE_cali_name As UShort = FUN_L + &H11D

    'Analog_Raw
    'SIP
    Public Const FUN_Iload_raw As UShort = FUN_S + &H11F
    'UMS
    Public Const FUN_U24S_raw As UShort = FUN_S + &H122
    'Analog_Gain
    'SIP
    Public Const FUN_Iload_gain As UShort = FUN_F + &H123
    'UMS
    Public Const FUN_U24S_gain As UShort = FUN_F + &H126

    '-----------CAL
    'SIP
    Public Const FUN_Iload_cali As UShort = FUN_C + &H127
    'UMS
    Public Const FUN_U24S_cali As UShort = FUN_C + &H12A

    'Output-Pin----------
    'SIP
    Public Const FUN_pwmPin As UShort = FUN_S + &H12C
    Public Const FUN_pwmTon As UShort = FUN_S + &H12D
    Public Const FUN_pwmTotal As UShort = FUN_S + &H12E
    Public Const FUN_pwmCnt As UShort = FUN_S + &H12F

    'PutMultiValue
    Public Const FUN_M_command As UShort = FUN_S + &H131
    'MV1 (Valve)
    Public Const FUN_MV10 As UShort = FUN_S + &H132
    ''' <summary>
    ''' The MV lists use consecutive status pointers: MV10 to MV17 at &amp;H132 to &amp;H139, and
    ''' MV20 to MV24 at &amp;H13A to &amp;H13E. Within each list, the last digit is the offset from
    ''' the list start. FUN_M_command sits just before them, at &amp;H131.
    ''' </summary>
    Public Const FUN_MV11 As UShort = FUN_S + &H133
    Public Const FUN_MV12 As UShort = FUN_S + &H134
    Public Const FUN_MV13 As UShort = FUN_S + &H135
    Public Const FUN_MV14 As UShort = FUN_S + &H136
    Public Const FUN_MV15 As UShort = FUN_S + &H137
    Public Const FUN_MV16 As UShort = FUN_S + &H138
    Public Const FUN_MV17 As UShort = FUN_S + &H139
    'MV2 (Valve)
    Public Const FUN_MV20 As UShort = FUN_S + &H13A
    Public Const FUN_MV21 As UShort = FUN_S + &H13B
    Public Const FUN_MV22 As UShort = FUN_S + &H13C
    Public Const FUN_MV23 As UShort = FUN_S + &H13D
    Public Const FUN_MV24 As UShort = FUN_S + &H13E
    'MP1 (Input)
    Public Const FUN_MP10 As UShort = FUN_S + &H140
    Public Const FUN_MP11 As UShort = FUN_S + &H141
    Public Const FUN_MP12 As UShort = FUN_S + &H142
    Public Const FUN_MP13 As UShort = FUN_S + &H143
    Public Const FUN_MP14 As UShort = FUN_S + &H144
    Public Const FUN_MP15 As UShort = FUN_S + &H145
    Public Const FUN_MP16 As UShort = FUN_S + &H146
    Public Const FUN_MP17 As UShort = FUN_S + &H147
    Public Const FUN_MP18 As UShort = FUN_S + &H148
    'MP2 (Input)
    Public Const FUN_MP20 As UShort = FUN_S + &H149
    ''' <summary>
    ''' MP10 to MP18 keep suffix equal to offset (&amp;H140 to &amp;H148). In the second list,
    ''' however, the suffixes skip 22 and 25: FUN_MP20 + 3 = &amp;H2149 + 3 = &amp;H214C = FUN_MP24,
    ''' while FUN_MP23 is &amp;H214B.
    ''' </summary>
    Public Const FUN_MP21 As UShort = FUN_S + &H14A
    Public Const FUN_MP23 As UShort = FUN_S + &H14B
    Public Const FUN_MP24 As UShort = FUN_S + &H14C
    Public Const FUN_MP26 As UShort = FUN_S + &H14D
    Public Const FUN_MP27 As UShort = FUN_S + &H14E

    'Debug
    'UMS
    Public Const FUN_omon_on As UShort = FUN_C + &H150
    'SIP
    Public Const FUN_omon_img As UShort = FUN_S + &H151
    Public Const FUN_no_cyl_check As UShort = FUN_C + &H152
    Public Const FUN_spark_sim As UShort = FUN_C + &H153

    'UMS
    Public Const FUN_Imax_raw As UShort = FUN_S + &H156
    Public Const FUN_Imax_mA As UShort = FUN_S + &H157
    ''' <summary>
    ''' The eighteen typ_ entries at &amp;H158 to &amp;H169 name the same outputs as the UMS pins at
    ''' &amp;H17A to &amp;H18B. Through FUN_typ_OUT, the pin pointer is the typ_ pointer plus
    ''' &amp;H22 (&amp;H158 + &amp;H22 = &amp;H17A for 1J). The last two are swapped: 24S comes
    ''' before BEEP among the typ_ entries, but BEEP comes before 24S among the pins.
    ''' </summary>
    Public Const FUN_typ_1J As UShort = FUN_S + &H158
    Public Const FUN_typ_300M As UShort = FUN_S + &H159
    Public Const FUN_typ_100M As UShort = FUN_S + &H15A
    Public Const FUN_typ_30M As UShort = FUN_S + &H15B
    Public Const FUN_typ_10M As UShort = FUN_S + &H15C
    Public Const FUN_typ_3M As UShort = FUN_S + &H15D
    Public Const FUN_typ_HESW As UShort = FUN_S + &H15E
    Public Const FUN_typ_IND As UShort = FUN_S + &H15F
    Public Const FUN_typ_SAF As UShort = FUN_S + &H160
    Public Const FUN_typ_FLS As UShort = FUN_S + &H161
    Public Const FUN_typ_ME As UShort = FUN_S + &H162
    Public Const FUN_typ_CHARGE As UShort = FUN_S + &H163
    Public Const FUN_typ_15KV As UShort = FUN_S + &H164
    Public Const FUN_typ_LESW As UShort = FUN_S + &H165
    Public Const FUN_typ_IN As UShort = FUN_S + &H166
    Public Const FUN_typ_OUT As UShort = FUN_S + &H167
    Public Const FUN_typ_24S As UShort = FUN_S + &H168
    Public Const FUN_typ_BEEP As UShort = FUN_S + &H169
    '----------KERNEL------------------
    Public Const FUN_pin_O_GN As UShort = FUN_C + &H16B
    ''' <summary>
    ''' All pin entries are in the command range, and their pointers repeat as the pin_ numbers
    ''' below. ID_1 to ID_8 and HW_1 to HW_8 sit at consecutive pointers &amp;H16E to &amp;H175,
    ''' while HW_16 is far away, at &amp;H250.
    ''' </summary>
    Public Const FUN_pin_O_RD As UShort = FUN_C + &H16C
    Public Const FUN_pin_I_PSOKB As UShort = FUN_C + &H16D
    Public Const FUN_pin_ID_1 As UShort = FUN_C + &H16E
    Public Const FUN_pin_ID_2 As UShort = FUN_C + &H16F
    Public Const FUN_pin_ID_4 As UShort = FUN_C + &H170
    Public Const FUN_pin_ID_8 As UShort = FUN_C + &H171
    Public Const FUN_pin_HW_1 As UShort = FUN_C + &H172
    Public Const FUN_pin_HW_2 As UShort = FUN_C + &H173
    Public Const FUN_pin_HW_4 As UShort = FUN_C + &H174
    Public Const FUN_pin_HW_8 As UShort = FUN_C + &H175
    Public Const FUN_pin_CAN_STB As UShort = FUN_C + &H176
    Public Const FUN_pin_CAN_RXD As UShort = FUN_C + &H177
    Public Const FUN_pin_CAN_TXD As UShort = FUN_C + &H178
    'UMS
    Public Const FUN_pin_O_1JB As UShort = FUN_C + &H17A
    Public Const FUN_pin_O_300MB As UShort = FUN_C + &H17B
    Public Const FUN_pin_O_100MB As UShort = FUN_C + &H17C
    Public Const FUN_pin_O_30MB As UShort = FUN_C + &H17D
    Public Const FUN_pin_O_10MB As UShort = FUN_C + &H17E
    Public Const FUN_pin_O_3MB As UShort = FUN_C + &H17F
    Public Const FUN_pin_O_HESWB As UShort = FUN_C + &H180
    Public Const FUN_pin_O_INDB As UShort = FUN_C + &H181
    Public Const FUN_pin_O_SAFB As UShort = FUN_C + &H182
    Public Const FUN_pin_O_FLSB As UShort = FUN_C + &H183
    Public Const FUN_pin_O_MEB As UShort = FUN_C + &H184
    Public Const FUN_pin_O_CHARGEB As UShort = FUN_C + &H185
    Public Const FUN_pin_O_15KVB As UShort = FUN_C + &H186
    Public Const FUN_pin_O_LESWB As UShort = FUN_C + &H187
    Public Const FUN_pin_O_INB As UShort = FUN_C + &H188
    Public Const FUN_pin_O_OUTB As UShort = FUN_C + &H189
    Public Const FUN_pin_O_BEEP As UShort = FUN_C + &H18A
    Public Const FUN_pin_O_24S As UShort = FUN_C + &H18B
    'MTC
    Public Const FUN_pin_I_DLB As UShort = FUN_C + &H18D
    ''' <summary>
    ''' The MTC input pins take &amp;H18D to &amp;H19F. The 3MB to 1JB run here is the reverse of
    ''' the UMS output order, so no single offset links an input to the output of the same name: 3MB
    ''' differs by &amp;H18 and 1JB by &amp;H22.
    ''' </summary>
    Public Const FUN_pin_I_PBOB As UShort = FUN_C + &H18E
    Public Const FUN_pin_I_PBIB As UShort = FUN_C + &H18F
    Public Const FUN_pin_I_PBMB As UShort = FUN_C + &H190
    Public Const FUN_pin_I_PREB As UShort = FUN_C + &H191
    Public Const FUN_pin_I_LCB As UShort = FUN_C + &H192
    Public Const FUN_pin_I_HCB As UShort = FUN_C + &H193
    Public Const FUN_pin_I_SAFB As UShort = FUN_C + &H194
    Public Const FUN_pin_I_INDB As UShort = FUN_C + &H195
    Public Const FUN_pin_I_HESWB As UShort = FUN_C + &H196
    Public Const FUN_pin_I_3MB As UShort = FUN_C + &H197
    Public Const FUN_pin_I_10MB As UShort = FUN_C + &H198
    Public Const FUN_pin_I_30MB As UShort = FUN_C + &H199
    Public Const FUN_pin_I_100MB As UShort = FUN_C + &H19A
    Public Const FUN_pin_I_300MB As UShort = FUN_C + &H19B
    Public Const FUN_pin_I_1JB As UShort = FUN_C + &H19C
    Public Const FUN_pin_I_ST As UShort = FUN_C + &H19D
    Public Const FUN_pin_I_ST24S As UShort = FUN_C + &H19E
    Public Const FUN_pin_I_PBPB As UShort = FUN_C + &H19F
    '-----------Temperature
    'heiz
    Public Const FUN_T_back_gain As UShort = FUN_F + &H1A4

    ''' <summary>
    ''' Each channel block holds nine entries: gain, offset and corr (F), cali (C), cal_A and cal_B
    ''' (F), then raw, raw_A and raw_B (L). The back, front and base blocks start at &amp;H1A4,
    ''' &amp;H1AE and &amp;H1B8, &amp;HA apart. A front pointer is therefore the back pointer plus
    ''' &amp;HA, and a base pointer the back pointer plus &amp;H14; for raw_B, &amp;H1AC + &amp;H14
    ''' = &amp;H1C0.
    ''' </summary>
    Public Const FUN_T_back_offset As UShort = FUN_F + &H1A5
    Public Const FUN_T_back_corr As UShort = FUN_F + &H1A6
    Public Const FUN_T_back_cali As UShort = FUN_C + &H1A7

    Public Const FUN_T_back_cal_A As UShort = FUN_F + &H1A8
    Public Const FUN_T_back_cal_B As UShort = FUN_F + &H1A9

    Public Const FUN_T_back_raw As UShort = FUN_L + &H1AA
    Public Const FUN_T_back_raw_A As UShort = FUN_L + &H1AB
    Public Const FUN_T_back_raw_B As UShort = FUN_L + &H1AC

    Public Const FUN_T_front_gain As UShort = FUN_F + &H1AE
    Public Const FUN_T_front_offset As UShort = FUN_F + &H1AF
    Public Const FUN_T_front_corr As UShort = FUN_F + &H1B0
    Public Const FUN_T_front_cali As UShort = FUN_C + &H1B1

    Public Const FUN_T_front_cal_A As UShort = FUN_F + &H1B2
    Public Const FUN_T_front_cal_B As UShort = FUN_F + &H1B3

    Public Const FUN_T_front_raw As UShort = FUN_L + &H1B4
    Public Const FUN_T_front_raw_A As UShort = FUN_L + &H1B5
    Public Const FUN_T_front_raw_B As UShort = FUN_L + &H1B6

    Public Const FUN_T_base_gain As UShort = FUN_F + &H1B8
    Public Const FUN_T_base_offset As UShort = FUN_F + &H1B9
    Public Const FUN_T_base_corr As UShort = FUN_F + &H1BA
    Public Const FUN_T_base_cali As UShort = FUN_C + &H1BB

    Public Const FUN_T_base_cal_A As UShort = FUN_F + &H1BC
    Public Const FUN_T_base_cal_B As UShort = FUN_F + &H1BD

    Public Const FUN_T_base_raw As UShort = FUN_L + &H1BE
    Public Const FUN_T_base_raw_A As UShort = FUN_L + &H1BF
    Public Const FUN_T_base_raw_B As UShort = FUN_L + &H1C0
    '-----------Temperature---------20Xh-----------------
    'heiz
    Public Const FUN_T_back As UShort = FUN_F + &H1C2
    ''' <summary>
    ''' The channel readings do not follow the block stepping. Back and front are adjacent at
    ''' &amp;H1C2 and &amp;H1C3, while base is at &amp;H1D0 and tube at &amp;H3DE.
    ''' </summary>
    Public Const FUN_T_front As UShort = FUN_F + &H1C3
    '-----------Temperature---------21Xh-----------------

    'D-Werte ab 30-----------------
    Public Const FUN_status_ctrl As UShort = FUN_C + &H1C4

    ''' <summary>
    ''' The tube and base sets share one layout: W, U, P, I, D, cP, cI and cD, all in the F range,
    ''' followed by an output pin in the C range. Each base pointer is the tube pointer plus
    ''' &amp;HC: &amp;H1C5 + &amp;HC = &amp;H1D1 for W, and &amp;H1CE + &amp;HC = &amp;H1DA for the
    ''' pin.
    ''' </summary>
    Public Const FUN_W_tube As UShort = FUN_F + &H1C5
    Public Const FUN_U_tube As UShort = FUN_F + &H1C6
    Public Const FUN_P_tube As UShort = FUN_F + &H1C7
    Public Const FUN_I_tube As UShort = FUN_F + &H1C8
    Public Const FUN_D_tube As UShort = FUN_F + &H1C9
    '------------------
    Public Const FUN_cP_tube As UShort = FUN_F + &H1CA
    Public Const FUN_cI_tube As UShort = FUN_F + &H1CB
    Public Const FUN_cD_tube As UShort = FUN_F + &H1CC

    Public Const FUN_pin_O_tube As UShort = FUN_C + &H1CE
    '--------------------
    Public Const FUN_T_base As UShort = FUN_F + &H1D0
    Public Const FUN_W_base As UShort = FUN_F + &H1D1
    Public Const FUN_U_base As UShort = FUN_F + &H1D2
    Public Const FUN_P_base As UShort = FUN_F + &H1D3
    Public Const FUN_I_base As UShort = FUN_F + &H1D4
    Public Const FUN_D_base As UShort = FUN_F + &H1D5
    '------------------
    Public Const FUN_cP_base As UShort = FUN_F + &H1D6
    Public Const FUN_cI_base As UShort = FUN_F + &H1D7
    Public Const FUN_cD_base As UShort = FUN_F + &H1D8
    Public Const FUN_pin_O_base As UShort = FUN_C + &H1DA
    '------------------
    Public Const FUN_pin_O_rinse As UShort = FUN_C + &H1DE
    Public Const FUN_heartbeat As UShort = FUN_S + &H1DF
    Public Const FUN_status_heat As UShort = FUN_C + &H1E0
    ''' <summary>
    ''' The errno entries &amp;H1E2 to &amp;H1F1 follow the same module index order as the status
    ''' entries, and lie &amp;H18C pointers after them. KMC has index &amp;HA, and &amp;H11E2 +
    ''' &amp;HA = &amp;H11EC = FUN_errno_kmc.
    ''' </summary>
    Public Const FUN_errno_xxi As UShort = FUN_C + &H1E2
    Public Const FUN_errno_mmi As UShort = FUN_C + &H1E3
    Public Const FUN_errno_sip As UShort = FUN_C + &H1E4
    Public Const FUN_errno_unr As UShort = FUN_C + &H1E5
    Public Const FUN_errno_mmc As UShort = FUN_C + &H1E6
    Public Const FUN_errno_mtc As UShort = FUN_C + &H1E7
    Public Const FUN_errno_ums As UShort = FUN_C + &H1E8
    Public Const FUN_errno_emi As UShort = FUN_C + &H1E9
    Public Const FUN_errno_mx8 As UShort = FUN_C + &H1EA
    Public Const FUN_errno_mx9 As UShort = FUN_C + &H1EB
    Public Const FUN_errno_kmc As UShort = FUN_C + &H1EC
    Public Const FUN_errno_kai As UShort = FUN_C + &H1ED
    Public Const FUN_errno_mx12 As UShort = FUN_C + &H1EE
    Public Const FUN_errno_mx13 As UShort = FUN_C + &H1EF
    Public Const FUN_errno_mx14 As UShort = FUN_C + &H1F0
    Public Const FUN_errno_net As UShort = FUN_C + &H1F1

    Public Const FUN_pin_HW_16 As UShort = FUN_C + &H250
    Public Const FUN_pin_SW_1 As UShort = FUN_C + &H251
    Public Const FUN_pin_SW_2 As UShort = FUN_C + &H252
    Public Const FUN_pin_SW_3 As UShort = FUN_C + &H253
    Public Const FUN_pin_SW_4 As UShort = FUN_C + &H254
    '-------------------------
    Public Const FUN_pcb_rev As UShort = FUN_S + &H256
    Public Const FUN_pcb_nr As UShort = FUN_S + &H257
    ''' <summary>
    ''' The module identity entries use two ranges: pcb_rev and pcb_nr are in the status range,
    ''' while serial, unit, and the setup and cali date and name entries are in the log range.
    ''' </summary>
    Public Const FUN_Mod_serial As UShort = FUN_L + &H258
    Public Const FUN_Mod_unit As UShort = FUN_L + &H259
    Public Const FUN_Mod_setup_date As UShort = FUN_L + &H25A
    Public Const FUN_Mod_setup_name As UShort = FUN_L + &H25B
    Public Const FUN_Mod_cali_date As UShort = FUN_L + &H25C
    Public Const FUN_Mod_cali_name As UShort = FUN_L + &H25D
    'Refresh
    Public Const FUN_Tx_ref As UShort = FUN_F + &H25F

    ''' <summary>
    ''' FUN_Tx_ref is at &amp;H25F, and channel n is at &amp;H25F + n for n from 1 to 16, so
    ''' FUN_Tx_16 = FUN_F + &amp;H26F. The two pressure readings continue at &amp;H270 and
    ''' &amp;H271, while FUN_Px_0 is separate, at &amp;H41F.
    ''' </summary>
    Public Const FUN_Tx_1 As UShort = FUN_F + &H260
    Public Const FUN_Tx_2 As UShort = FUN_F + &H261
    Public Const FUN_Tx_3 As UShort = FUN_F + &H262
    Public Const FUN_Tx_4 As UShort = FUN_F + &H263
    Public Const FUN_Tx_5 As UShort = FUN_F + &H264
    Public Const FUN_Tx_6 As UShort = FUN_F + &H265
    Public Const FUN_Tx_7 As UShort = FUN_F + &H266
    Public Const FUN_Tx_8 As UShort = FUN_F + &H267
    Public Const FUN_Tx_9 As UShort = FUN_F + &H268
    Public Const FUN_Tx_10 As UShort = FUN_F + &H269
    Public Const FUN_Tx_11 As UShort = FUN_F + &H26A
    Public Const FUN_Tx_12 As UShort = FUN_F + &H26B
    Public Const FUN_Tx_13 As UShort = FUN_F + &H26C
    Public Const FUN_Tx_14 As UShort = FUN_F + &H26D
    Public Const FUN_Tx_15 As UShort = FUN_F + &H26E
    Public Const FUN_Tx_16 As UShort = FUN_F + &H26F
    Public Const FUN_Px_1 As UShort = FUN_F + &H270
    Public Const FUN_Px_2 As UShort = FUN_F + &H271

    'Default
    Public Const FUN_Tref_def As UShort = FUN_C + &H273
    ''' <summary>
    ''' The default, cali, stat, offset and gain tables share one layout: the reference entry, then
    ''' T1 to T16, then two pressure slots. Sensor n is the reference plus n, and the pressure slots
    ''' are the reference plus 17 and plus 18. The references sit at &amp;H273, &amp;H287,
    ''' &amp;H33E, &amp;H366 and &amp;H37A; for example, FUN_T5_gain = &amp;H437A + 5 = &amp;H437F.
    ''' </summary>
    Public Const FUN_T1_def As UShort = FUN_C + &H274
    Public Const FUN_T2_def As UShort = FUN_C + &H275
    Public Const FUN_T3_def As UShort = FUN_C + &H276
    Public Const FUN_T4_def As UShort = FUN_C + &H277
    Public Const FUN_T5_def As UShort = FUN_C + &H278
    Public Const FUN_T6_def As UShort = FUN_C + &H279
    Public Const FUN_T7_def As UShort = FUN_C + &H27A
    Public Const FUN_T8_def As UShort = FUN_C + &H27B
    Public Const FUN_T9_def As UShort = FUN_C + &H27C
    Public Const FUN_T10_def As UShort = FUN_C + &H27D
    Public Const FUN_T11_def As UShort = FUN_C + &H27E
    Public Const FUN_T12_def As UShort = FUN_C + &H27F
    Public Const FUN_T13_def As UShort = FUN_C + &H280
    Public Const FUN_T14_def As UShort = FUN_C + &H281
    Public Const FUN_T15_def As UShort = FUN_C + &H282
    Public Const FUN_T16_def As UShort = FUN_C + &H283
    Public Const FUN_P1_def As UShort = FUN_C + &H284
    Public Const FUN_P2_def As UShort = FUN_C + &H285
    'Calibration
    Public Const FUN_Tref_cali As UShort = FUN_C + &H287
    Public Const FUN_T1_cali As UShort = FUN_C + &H288
    Public Const FUN_T2_cali As UShort = FUN_C + &H289
    Public Const FUN_T3_cali As UShort = FUN_C + &H28A
    Public Const FUN_T4_cali As UShort = FUN_C + &H28B
    Public Const FUN_T5_cali As UShort = FUN_C + &H28C
    Public Const FUN_T6_cali As UShort = FUN_C + &H28D
    Public Const FUN_T7_cali As UShort = FUN_C + &H28E
    Public Const FUN_T8_cali As UShort = FUN_C + &H28F
    Public Const FUN_T9_cali As UShort = FUN_C + &H290
    Public Const FUN_T10_cali As UShort = FUN_C + &H291
    Public Const FUN_T11_cali As UShort = FUN_C + &H292
    Public Const FUN_T12_cali As UShort = FUN_C + &H293
    Public Const FUN_T13_cali As UShort = FUN_C + &H294
    Public Const FUN_T14_cali As UShort = FUN_C + &H295
    Public Const FUN_T15_cali As UShort = FUN_C + &H296
    Public Const FUN_T16_cali As UShort = FUN_C + &H297
    Public Const FUN_P1_cali As UShort = FUN_C + &H298
    Public Const FUN_P2_cali As UShort = FUN_C + &H299
    '-----------
    Public Const FUN_Tref_fix As UShort = FUN_F + &H29A
    Public Const FUN_Pmax_1 As UShort = FUN_F + &H29B
    Public Const FUN_Pmax_2 As UShort = FUN_F + &H29C
    'Status
    Public Const FUN_Tref_stat As UShort = FUN_C + &H33E
    Public Const FUN_T1_stat As UShort = FUN_C + &H33F
    Public Const FUN_T2_stat As UShort = FUN_C + &H340
    Public Const FUN_T3_stat As UShort = FUN_C + &H341
    Public Const FUN_T4_stat As UShort = FUN_C + &H342
    Public Const FUN_T5_stat As UShort = FUN_C + &H343
    Public Const FUN_T6_stat As UShort = FUN_C + &H344
    Public Const FUN_T7_stat As UShort = FUN_C + &H345
    Public Const FUN_T8_stat As UShort = FUN_C + &H346
    Public Const FUN_T9_stat As UShort = FUN_C + &H347
    Public Const FUN_T10_stat As UShort = FUN_C + &H348
    Public Const FUN_T11_stat As UShort = FUN_C + &H349
    Public Const FUN_T12_stat As UShort = FUN_C + &H34A
    Public Const FUN_T13_stat As UShort = FUN_C + &H34B
    Public Const FUN_T14_stat As UShort = FUN_C + &H34C
    Public Const FUN_T15_stat As UShort = FUN_C + &H34D
    Public Const FUN_T16_stat As UShort = FUN_C + &H34E
    Public Const FUN_P1_stat As UShort = FUN_C + &H34F
    Public Const FUN_P2_stat As UShort = FUN_C + &H350
    'Raw
    Public Const FUN_TrH_raw As UShort = FUN_L + &H351
    ''' <summary>
    ''' The raw table has two reference entries, TrH and TrL, so sensor n is at &amp;H351 + n + 1
    ''' and T1 is at &amp;H353. The temperature raws are in the L range, but P1_raw and P2_raw are
    ''' in the S range, so Mask_Typ returns different ranges within this one table.
    ''' </summary>
    Public Const FUN_TrL_raw As UShort = FUN_L + &H352
    Public Const FUN_T1_raw As UShort = FUN_L + &H353
    Public Const FUN_T2_raw As UShort = FUN_L + &H354
    Public Const FUN_T3_raw As UShort = FUN_L + &H355
    Public Const FUN_T4_raw As UShort = FUN_L + &H356
    Public Const FUN_T5_raw As UShort = FUN_L + &H357
    Public Const FUN_T6_raw As UShort = FUN_L + &H358
    Public Const FUN_T7_raw As UShort = FUN_L + &H359
    Public Const FUN_T8_raw As UShort = FUN_L + &H35A
    Public Const FUN_T9_raw As UShort = FUN_L + &H35B
    Public Const FUN_T10_raw As UShort = FUN_L + &H35C
    Public Const FUN_T11_raw As UShort = FUN_L + &H35D
    Public Const FUN_T12_raw As UShort = FUN_L + &H35E
    Public Const FUN_T13_raw As UShort = FUN_L + &H35F
    Public Const FUN_T14_raw As UShort = FUN_L + &H360
    Public Const FUN_T15_raw As UShort = FUN_L + &H361
    Public Const FUN_T16_raw As UShort = FUN_L + &H362
    Public Const FUN_P1_raw As UShort = FUN_S + &H363
    Public Const FUN_P2_raw As UShort = FUN_S + &H364
    'Offset
    Public Const FUN_Tref_offset As UShort = FUN_F + &H366
    Public Const FUN_T1_offset As UShort = FUN_F + &H367
    Public Const FUN_T2_offset As UShort = FUN_F + &H368
    Public Const FUN_T3_offset As UShort = FUN_F + &H369
    Public Const FUN_T4_offset As UShort = FUN_F + &H36A
    Public Const FUN_T5_offset As UShort = FUN_F + &H36B
    Public Const FUN_T6_offset As UShort = FUN_F + &H36C
    Public Const FUN_T7_offset As UShort = FUN_F + &H36D
    Public Const FUN_T8_offset As UShort = FUN_F + &H36E
    Public Const FUN_T9_offset As UShort = FUN_F + &H36F
    Public Const FUN_T10_offset As UShort = FUN_F + &H370
    Public Const FUN_T11_offset As UShort = FUN_F + &H371
    Public Const FUN_T12_offset As UShort = FUN_F + &H372
    Public Const FUN_T13_offset As UShort = FUN_F + &H373
    Public Const FUN_T14_offset As UShort = FUN_F + &H374
    Public Const FUN_T15_offset As UShort = FUN_F + &H375
    Public Const FUN_T16_offset As UShort = FUN_F + &H376
    ''' <summary>
    ''' In the offset and gain tables, the pressure slots at reference plus 17 and plus 18 hold the
    ''' BS and FS entries.
    ''' </summary>
    Public Const FUN_P1_BS As UShort = FUN_F + &H377
    Public Const FUN_P2_BS As UShort = FUN_F + &H378
    'Gain
    Public Const FUN_Tref_gain As UShort = FUN_F + &H37A
    Public Const FUN_T1_gain As UShort = FUN_F + &H37B
    Public Const FUN_T2_gain As UShort = FUN_F + &H37C
    Public Const FUN_T3_gain As UShort = FUN_F + &H37D
    Public Const FUN_T4_gain As UShort = FUN_F + &H37E
    Public Const FUN_T5_gain As UShort = FUN_F + &H37F
    Public Const FUN_T6_gain As UShort = FUN_F + &H380
    Public Const FUN_T7_gain As UShort = FUN_F + &H381
    Public Const FUN_T8_gain As UShort = FUN_F + &H382
    Public Const FUN_T9_gain As UShort = FUN_F + &H383
    Public Const FUN_T10_gain As UShort = FUN_F + &H384
    Public Const FUN_T11_gain As UShort = FUN_F + &H385
    Public Const FUN_T12_gain As UShort = FUN_F + &H386
    Public Const FUN_T13_gain As UShort = FUN_F + &H387
    Public Const FUN_T14_gain As UShort = FUN_F + &H388
    Public Const FUN_T15_gain As UShort = FUN_F + &H389
    Public Const FUN_T16_gain As UShort = FUN_F + &H38A
    Public Const FUN_P1_FS As UShort = FUN_F + &H38B
    Public Const FUN_P2_FS As UShort = FUN_F + &H38C
    'Controller
    Public Const FUN_C1_stat As UShort = FUN_C + &H38E
    ''' <summary>
    ''' Each of four controllers has one entry in every list, in order 1 to 4. The lists are stat
    ''' (C), Ulim and Llim (S), cP (F), cI and cD (S), then Incr, Wiso, Wdyn, Y and U (F). They
    ''' follow each other without gaps except at &amp;H39A, &amp;H3A7 and &amp;H3B0, so controller k
    ''' is the list's first entry plus k - 1; for example, FUN_Wdyn_1 + 3 = &amp;H43B4 = FUN_Wdyn_4.
    ''' </summary>
    Public Const FUN_C2_stat As UShort = FUN_C + &H38F
    Public Const FUN_C3_stat As UShort = FUN_C + &H390
    Public Const FUN_C4_stat As UShort = FUN_C + &H391
    Public Const FUN_Ulim_1 As UShort = FUN_S + &H392
    Public Const FUN_Ulim_2 As UShort = FUN_S + &H393
    Public Const FUN_Ulim_3 As UShort = FUN_S + &H394
    Public Const FUN_Ulim_4 As UShort = FUN_S + &H395
    Public Const FUN_Llim_1 As UShort = FUN_S + &H396
    Public Const FUN_Llim_2 As UShort = FUN_S + &H397
    Public Const FUN_Llim_3 As UShort = FUN_S + &H398
    Public Const FUN_Llim_4 As UShort = FUN_S + &H399
    ''' <summary>
    ''' Here cP is in the F range while cI and cD are in the S range, whereas in the tube, base and
    ''' heat sets all three are in the F range.
    ''' </summary>
    Public Const FUN_cP_1 As UShort = FUN_F + &H39B
    Public Const FUN_cP_2 As UShort = FUN_F + &H39C
    Public Const FUN_cP_3 As UShort = FUN_F + &H39D
    Public Const FUN_cP_4 As UShort = FUN_F + &H39E
    Public Const FUN_cI_1 As UShort = FUN_S + &H39F
    Public Const FUN_cI_2 As UShort = FUN_S + &H3A0
    Public Const FUN_cI_3 As UShort = FUN_S + &H3A1
    Public Const FUN_cI_4 As UShort = FUN_S + &H3A2
    Public Const FUN_cD_1 As UShort = FUN_S + &H3A3
    Public Const FUN_cD_2 As UShort = FUN_S + &H3A4
    Public Const FUN_cD_3 As UShort = FUN_S + &H3A5
    Public Const FUN_cD_4 As UShort = FUN_S + &H3A6
    Public Const FUN_Incr_1 As UShort = FUN_F + &H3A8
    Public Const FUN_Incr_2 As UShort = FUN_F + &H3A9
    Public Const FUN_Incr_3 As UShort = FUN_F + &H3AA
    Public Const FUN_Incr_4 As UShort = FUN_F + &H3AB
    Public Const FUN_Wiso_1 As UShort = FUN_F + &H3AC
    Public Const FUN_Wiso_2 As UShort = FUN_F + &H3AD
    Public Const FUN_Wiso_3 As UShort = FUN_F + &H3AE
    Public Const FUN_Wiso_4 As UShort = FUN_F + &H3AF
    Public Const FUN_Wdyn_1 As UShort = FUN_F + &H3B1
    Public Const FUN_Wdyn_2 As UShort = FUN_F + &H3B2
    Public Const FUN_Wdyn_3 As UShort = FUN_F + &H3B3
    Public Const FUN_Wdyn_4 As UShort = FUN_F + &H3B4
    Public Const FUN_Y_1 As UShort = FUN_F + &H3B5
    Public Const FUN_Y_2 As UShort = FUN_F + &H3B6
    Public Const FUN_Y_3 As UShort = FUN_F + &H3B7
    Public Const FUN_Y_4 As UShort = FUN_F + &H3B8
    Public Const FUN_U_1 As UShort = FUN_F + &H3B9
    Public Const FUN_U_2 As UShort = FUN_F + &H3BA
    Public Const FUN_U_3 As UShort = FUN_F + &H3BB
    Public Const FUN_U_4 As UShort = FUN_F + &H3BC

    ''' <summary>
    ''' These command-range entries, &amp;H3BE to &amp;H3DB, pair one-to-one by name with the pin_
    ''' numbers in the last pin block, which uses the same pointers.
    ''' </summary>
    Public Const FUN_pin_I_DRDY As UShort = FUN_C + &H3BE
    Public Const FUN_pin_I_SDA As UShort = FUN_C + &H3BF
    Public Const FUN_pin_O_SDA As UShort = FUN_C + &H3C0
    Public Const FUN_pin_O_SCL As UShort = FUN_C + &H3C1
    Public Const FUN_pin_O_A12 As UShort = FUN_C + &H3C2
    Public Const FUN_pin_O_A11 As UShort = FUN_C + &H3C3
    Public Const FUN_pin_O_A10 As UShort = FUN_C + &H3C4
    Public Const FUN_pin_O_EN1 As UShort = FUN_C + &H3C5
    Public Const FUN_pin_O_A02 As UShort = FUN_C + &H3C6
    Public Const FUN_pin_O_A01 As UShort = FUN_C + &H3C7
    Public Const FUN_pin_O_A00 As UShort = FUN_C + &H3C8
    Public Const FUN_pin_O_EN0 As UShort = FUN_C + &H3C9
    Public Const FUN_pin_O3_SAFETY As UShort = FUN_C + &H3CA
    Public Const FUN_pin_O2_SAFETY As UShort = FUN_C + &H3CB
    Public Const FUN_pin_O1_SAFETY As UShort = FUN_C + &H3CC
    Public Const FUN_pin_O0_SAFETY As UShort = FUN_C + &H3CD
    Public Const FUN_pin_O3_HEAT As UShort = FUN_C + &H3CE
    Public Const FUN_pin_O2_HEAT As UShort = FUN_C + &H3CF
    Public Const FUN_pin_O1_HEAT As UShort = FUN_C + &H3D0
    Public Const FUN_pin_O0_HEAT As UShort = FUN_C + &H3D1
    Public Const FUN_pin_I_1B As UShort = FUN_C + &H3D2
    Public Const FUN_pin_I_2B As UShort = FUN_C + &H3D3
    Public Const FUN_pin_O_EN As UShort = FUN_C + &H3D4
    Public Const FUN_pin_O_A0 As UShort = FUN_C + &H3D5
    Public Const FUN_pin_O_A1 As UShort = FUN_C + &H3D6
    Public Const FUN_pin_O_1B As UShort = FUN_C + &H3D7
    Public Const FUN_pin_O_B_IN As UShort = FUN_C + &H3D8
    Public Const FUN_pin_O_T_IN As UShort = FUN_C + &H3D9
    Public Const FUN_pin_O_RELAY As UShort = FUN_C + &H3DA
    Public Const FUN_pin_O_SAFETY As UShort = FUN_C + &H3DB
    'MMI-4xxx-2No1
    Public Const FUN_cascade As UShort = FUN_C + &H3DD

    '------------------
    Public Const FUN_T_tube As UShort = FUN_F + &H3DE
    ''' <summary>
    ''' The tube channel has the same nine kinds of entry as the back, front and base blocks, plus
    ''' its reading. Its order differs, though: reading, the three raws, gain, offset, corr, cali,
    ''' cal_A and cal_B. The &amp;HA stepping of the other blocks does not extend to it.
    ''' </summary>
    Public Const FUN_T_tube_raw As UShort = FUN_L + &H3DF
    Public Const FUN_T_tube_raw_A As UShort = FUN_L + &H3E0
    Public Const FUN_T_tube_raw_B As UShort = FUN_L + &H3E1
    Public Const FUN_T_tube_gain As UShort = FUN_F + &H3E2
    Public Const FUN_T_tube_offset As UShort = FUN_F + &H3E3
    Public Const FUN_T_tube_corr As UShort = FUN_F + &H3E4
    Public Const FUN_T_tube_cali As UShort = FUN_C + &H3E5
    Public Const FUN_T_tube_cal_A As UShort = FUN_F + &H3E6
    Public Const FUN_T_tube_cal_B As UShort = FUN_F + &H3E7
    '------------------
    'MTC
    Public Const FUN_T1_CS_raw As UShort = FUN_S + &H3FF
    Public Const FUN_T2_CS_raw As UShort = FUN_S + &H400
    Public Const FUN_B1_CS_raw As UShort = FUN_S + &H401
    Public Const FUN_B2_CS_raw As UShort = FUN_S + &H402

    Public Const FUN_T1_CS_gain As UShort = FUN_F + &H403
    Public Const FUN_T2_CS_gain As UShort = FUN_F + &H404
    Public Const FUN_B1_CS_gain As UShort = FUN_F + &H405
    Public Const FUN_B2_CS_gain As UShort = FUN_F + &H406

    Public Const FUN_T1_CS_cali As UShort = FUN_C + &H407
    Public Const FUN_T2_CS_cali As UShort = FUN_C + &H408
    Public Const FUN_B1_CS_cali As UShort = FUN_C + &H409
    Public Const FUN_B2_CS_cali As UShort = FUN_C + &H40A

    ''' <summary>
    ''' The P0, P1 and P2 20 mA entries are consecutive at &amp;H40F to &amp;H411. After a gap at
    ''' &amp;H412 come the dP raws for channels 1 and 2 in the S range, then their values and maxima
    ''' in the F range, up to &amp;H418.
    ''' </summary>
    Public Const FUN_P0_20mA As UShort = FUN_F + &H40F
    Public Const FUN_P1_20mA As UShort = FUN_F + &H410
    Public Const FUN_P2_20mA As UShort = FUN_F + &H411
    Public Const FUN_dP1_raw As UShort = FUN_S + &H413
    Public Const FUN_dP2_raw As UShort = FUN_S + &H414
    Public Const FUN_dP_1 As UShort = FUN_F + &H415
    Public Const FUN_dP_2 As UShort = FUN_F + &H416
    Public Const FUN_dPmax_1 As UShort = FUN_F + &H417
    Public Const FUN_dPmax_2 As UShort = FUN_F + &H418
    'SIP
    Public Const FUN_P0_raw As UShort = FUN_S + &H41A
    ''' <summary>
    ''' The P0 sensor's raw, cali, BS, FS and reading entries (&amp;H41A to &amp;H41F) sit outside
    ''' the per-sensor tables above, which have slots only for P1 and P2.
    ''' </summary>
    Public Const FUN_P0_cali As UShort = FUN_C + &H41B
    Public Const FUN_P0_BS As UShort = FUN_F + &H41D
    Public Const FUN_P0_FS As UShort = FUN_F + &H41E
    Public Const FUN_Px_0 As UShort = FUN_F + &H41F

    'MMC-Out
    Public Const FUN_W_heat As UShort = FUN_F + &H422
    ''' <summary>
    ''' The heat set has one more entry than the tube and base sets: dW_heat, at &amp;H423. U_heat
    ''' is therefore two pointers after W_heat, where tube and base have U one pointer after W. No
    ''' pin entry follows cD_heat.
    ''' </summary>
    Public Const FUN_dW_heat As UShort = FUN_F + &H423
    Public Const FUN_U_heat As UShort = FUN_F + &H424
    Public Const FUN_P_heat As UShort = FUN_F + &H425
    Public Const FUN_I_heat As UShort = FUN_F + &H426
    Public Const FUN_D_heat As UShort = FUN_F + &H427

    Public Const FUN_cP_heat As UShort = FUN_F + &H428
    Public Const FUN_cI_heat As UShort = FUN_F + &H429
    Public Const FUN_cD_heat As UShort = FUN_F + &H42A

    '----------KERNEL------------------
    'pin numbers
    Public Const pin_O_GN As UShort = &H16B
    ''' <summary>
    ''' Each pin_ number equals the pointer part of the FUN_pin_ constant of the same name. For
    ''' example, FUN_pin_O_RD = &amp;H116C, and &amp;H116C And Mask_Ptr = &amp;H16C = pin_O_RD.
    ''' Changing one side without the other breaks the pairing.
    ''' </summary>
    Public Const pin_O_RD As UShort = &H16C
    Public Const pin_I_PSOKB As UShort = &H16D
    Public Const pin_ID_1 As UShort = &H16E
    Public Const pin_ID_2 As UShort = &H16F
    Public Const pin_ID_4 As UShort = &H170
    Public Const pin_ID_8 As UShort = &H171
    Public Const pin_HW_1 As UShort = &H172
    Public Const pin_HW_2 As UShort = &H173
    Public Const pin_HW_4 As UShort = &H174
    Public Const pin_HW_8 As UShort = &H175
    Public Const pin_CAN_STB As UShort = &H176
    Public Const pin_CAN_RXD As UShort = &H177
    Public Const pin_CAN_TXD As UShort = &H178
    'UMS
    Public Const pin_O_1JB As UShort = &H17A
    Public Const pin_O_300MB As UShort = &H17B
    Public Const pin_O_100MB As UShort = &H17C
    Public Const pin_O_30MB As UShort = &H17D
    Public Const pin_O_10MB As UShort = &H17E
    Public Const pin_O_3MB As UShort = &H17F
    Public Const pin_O_HESWB As UShort = &H180
    Public Const pin_O_INDB As UShort = &H181
    Public Const pin_O_SAFB As UShort = &H182
    Public Const pin_O_FLSB As UShort = &H183
    Public Const pin_O_MEB As UShort = &H184
    Public Const pin_O_CHARGEB As UShort = &H185
    Public Const pin_O_15KVB As UShort = &H186
    Public Const pin_O_LESWB As UShort = &H187
    Public Const pin_O_INB As UShort = &H188
    Public Const pin_O_OUTB As UShort = &H189
    Public Const pin_O_BEEP As UShort = &H18A
    Public Const pin_O_24S As UShort = &H18B
    'MTC
    Public Const pin_I_DLB As UShort = &H18D
    Public Const pin_I_PBOB As UShort = &H18E
    Public Const pin_I_PBIB As UShort = &H18F
    Public Const pin_I_PBMB As UShort = &H190
    Public Const pin_I_PREB As UShort = &H191
    Public Const pin_I_LCB As UShort = &H192
    Public Const pin_I_HCB As UShort = &H193
    Public Const pin_I_SAFB As UShort = &H194
    Public Const pin_I_INDB As UShort = &H195
    Public Const pin_I_HESWB As UShort = &H196
    Public Const pin_I_3MB As UShort = &H197
    Public Const pin_I_10MB As UShort = &H198
    Public Const pin_I_30MB As UShort = &H199
    Public Const pin_I_100MB As UShort = &H19A
    Public Const pin_I_300MB As UShort = &H19B
    Public Const pin_I_1JB As UShort = &H19C
    Public Const pin_I_ST As UShort = &H19D
    Public Const pin_I_ST24S As UShort = &H19E
    Public Const pin_I_PBPB As UShort = &H19F

    'Pin heater
    Public Const pin_O_tube As UShort = &H1CE
    '----------
    Public Const pin_O_base As UShort = &H1DA
    ''' <summary>
    ''' The heater pins follow the same rule. pin_O_tube (&amp;H1CE), pin_O_base (&amp;H1DA) and
    ''' pin_O_rinse (&amp;H1DE) are the pointers of their FUN_pin_ partners, and the base pin is the
    ''' tube pin plus &amp;HC.
    ''' </summary>
    Public Const pin_O_rinse As UShort = &H1DE

    '----------KERNEL------------------
    Public Const pin_HW_16 As UShort = &H250
    Public Const pin_SW_1 As UShort = &H251
    Public Const pin_SW_2 As UShort = &H252
    Public Const pin_SW_3 As UShort = &H253
    Public Const pin_SW_4 As UShort = &H254
    '-------------------------

    'MMI-4xxx-2No1
    Public Const pin_I_DRDY As UShort = &H3BE
    Public Const pin_I_SDA As UShort = &H3BF
    Public Const pin_O_SDA As UShort = &H3C0
    Public Const pin_O_SCL As UShort = &H3C1
    Public Const pin_O_A12 As UShort = &H3C2
    Public Const pin_O_A11 As UShort = &H3C3
    Public Const pin_O_A10 As UShort = &H3C4
    Public Const pin_O_EN1 As UShort = &H3C5
    Public Const pin_O_A02 As UShort = &H3C6
    Public Const pin_O_A01 As UShort = &H3C7
    Public Const pin_O_A00 As UShort = &H3C8
    Public Const pin_O_EN0 As UShort = &H3C9
    Public Const pin_O3_SAFETY As UShort = &H3CA
    Public Const pin_O2_SAFETY As UShort = &H3CB
    Public Const pin_O1_SAFETY As UShort = &H3CC
    Public Const pin_O0_SAFETY As UShort = &H3CD
    Public Const pin_O3_HEAT As UShort = &H3CE
    Public Const pin_O2_HEAT As UShort = &H3CF
    Public Const pin_O1_HEAT As UShort = &H3D0
    Public Const pin_O0_HEAT As UShort = &H3D1
    Public Const pin_I_1B As UShort = &H3D2
    Public Const pin_I_2B As UShort = &H3D3
    Public Const pin_O_EN As UShort = &H3D4
    Public Const pin_O_A0 As UShort = &H3D5
    Public Const pin_O_A1 As UShort = &H3D6
    Public Const pin_O_1B As UShort = &H3D7
    Public Const pin_O_B_IN As UShort = &H3D8
    Public Const pin_O_T_IN As UShort = &H3D9
    Public Const pin_O_RELAY As UShort = &H3DA
    Public Const pin_O_SAFETY As UShort = &H3DB
    '-------------------------

    Public Const Vc_max As UShort = 255
    ''' <summary>
    ''' These bounds pair by name with typVc to typPf: 255 for Vc and Vs, 127 for Vf, Pc and Ps, and
    ''' 63 for Vl, Pl and Pf.
    ''' </summary>
    Public Const Vs_max As UShort = 255
    Public Const Vl_max As UShort = 63
    Public Const Vf_max As UShort = 127
    Public Const Pc_max As UShort = 127
    Public Const Ps_max As UShort = 127
    Public Const Pl_max As UShort = 63
    Public Const Pf_max As UShort = 63
    '----------APPL1-Common------------

    'Record-Header orginal
    Public MMC_Header, MTC_Header, SIP_Header As Param_Header

    ''' <summary>
    ''' The three values agree with each other if Param_max is the last index counting from 0: that
    ''' gives 2000 sets, and 2000 × 128 = 256000 = Param_length. They are Integer rather than
    ''' UShort, since 256000 would not fit in a UShort.
    ''' </summary>
    Public Const Param_max As Integer = 1999 'Parameter int2char
    Public Const Param_set As Integer = 128 'sizeof(set)
    Public Const Param_length As Integer = 256000 'Parameter ab Flash+256000

    ''' <summary>
    ''' In VB a single As clause types every name before it in the list, so all three counts are
    ''' Integer, just as all three headers above are Param_Header. No value is given to them here,
    ''' so they start at zero.
    ''' </summary>
    Public MMC_Param_max, MTC_Param_max, SIP_Param_max As Integer

End Module
