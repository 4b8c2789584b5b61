Partial Module C_GEN
    ''' <summary>
    ''' An upper bound of 256 gives 257 slots, 0 to 256; the lists in Vc_Assignments reach index 79
    ''' at most.
    ''' </summary>
    Public VxPx(256) As VxPx_Record
    ''' <summary>
    ''' Each Param table has 2001 entries, indices 0 to 2000.
    ''' </summary>
    Public MMC_Param(2000) As Param_Record
    ''' <summary>
    ''' Declared with the same Param_Record type and the same upper bound of 2000 as MMC_Param. A
    ''' loop bounded by one table's UBound therefore stays in range for this table too.
    ''' Vc_Assignments below neither reads nor writes any of the three Param tables; it fills only
    ''' VxPx.
    ''' </summary>
    Public MTC_Param(2000) As Param_Record
    ''' <summary>
    ''' Because all three tables share the bound of 2000, one index from 0 to 2000 is valid in each
    ''' of them at once. Changing only this bound would break code that walks the three tables with
    ''' a shared counter.
    ''' </summary>
    Public SIP_Param(2000) As Param_Record
    ''' <summary>
    ''' Fills mnemo and descr of VxPx for module type mm. Only the listed indices are written and
    ''' nothing is cleared first, so any slot a case skips keeps what an earlier call or the default
    ''' left. For example, a Case 4 call followed by a Case 2 call still leaves Case 4's labels at
    ''' 32, 33, 38, 41, 56 and 76 to 79. A value of mm with no case, or with an empty case, changes
    ''' nothing.
    ''' </summary>
    Sub Vc_Assignments(ByVal mm As Integer)
        ' Each Case value appears once, so the order of the branches does not decide which one
        ' runs. A value repeated in a later Case would make that later branch unreachable, because
        ' only the first match runs. With no Case Else, mm values such as 8, 9, 12 to 14,
        ' negatives or anything above 18 fall out of the Select silently.
        Select Case mm
            ' Module types 0 and 1 write nothing. A caller that needs VxPx free of labels from an
            ' earlier type must clear mnemo and descr itself, because this Sub has no clearing
            ' step.
            Case 0
            Case 1
            ' Visual Basic cases never fall through, so this empty Case 3 does nothing and does
            ' not share the Case 2 list below it. The same holds for every empty case in this
            ' Select.
            Case 3
            ' Case 2 writes 70 slots: 0 to 31, 35 to 37, 39 to 40, 42 to 55 and 57 to 75. Slots 32
            ' to 34, 38, 41, 56 and 76 to 79 are never touched here. Of all the cases, only this
            ' one puts the temperature and P status names at 57 to 75.
            Case 2
                ' Slots 0 to 31 carry the same header labels in Case 2, 4 and 5. Editing one copy
                ' without the others makes the same index read differently depending on the module
                ' type.
                VxPx(0).mnemo = "master" : VxPx(0).descr = "0=false, 1=true"
                ' The descr strings are display text only. Nothing in this Sub parses them, so
                ' rewording an example inside one does not move any index.
                VxPx(1).mnemo = "pcb" : VxPx(1).descr = "pcb   (e.g.20=pcb_MMC81)"
                VxPx(2).mnemo = "modul" : VxPx(2).descr = "modul (e.g. 4=MMC)"
                VxPx(3).mnemo = "canlayer" : VxPx(3).descr = "can-layer (0...7)"
                VxPx(4).mnemo = "psw" : VxPx(4).descr = "program status"
                VxPx(5).mnemo = "tsw" : VxPx(5).descr = "test-status"
                VxPx(6).mnemo = "csw" : VxPx(6).descr = "can -status"
                VxPx(7).mnemo = "fun_cnt" : VxPx(7).descr = "send-status (fun-data)"
                VxPx(8).mnemo = "fun_cnt_m" : VxPx(8).descr = "send-status (master)"
                VxPx(9).mnemo = "rx_status" : VxPx(9).descr = "status, received"
                VxPx(10).mnemo = "rx_layer" : VxPx(10).descr = "collect for err_layer"
                VxPx(11).mnemo = "rx_system" : VxPx(11).descr = "collect for err_system"
                VxPx(12).mnemo = "tx_errno" : VxPx(12).descr = "send errno of my module"
                VxPx(13).mnemo = "err_system" : VxPx(13).descr = "e.g. e_master"
                VxPx(14).mnemo = "err_layer" : VxPx(14).descr = "e.g. see below"
                VxPx(15).mnemo = "err_start" : VxPx(15).descr = "e.g. e_modul"
                VxPx(16).mnemo = "err_comm" : VxPx(16).descr = "e.g. e_nommi"
                VxPx(17).mnemo = "err_supply" : VxPx(17).descr = "e.g. e_mod_L"
                VxPx(18).mnemo = "err_latched" : VxPx(18).descr = "e.g. e_flash_mmi"
                VxPx(19).mnemo = "err_recover" : VxPx(19).descr = "e.g. e_no_rtd"
                VxPx(20).mnemo = "err_manual" : VxPx(20).descr = "e.g. e_refr1"
                VxPx(21).mnemo = "err_exists" : VxPx(21).descr = "true/false"
                VxPx(22).mnemo = "error_busy" : VxPx(22).descr = "error processing"
                VxPx(23).mnemo = "PC_busy" : VxPx(23).descr = "PC processing"
                VxPx(24).mnemo = "focan_busy" : VxPx(24).descr = "program loading"
                VxPx(25).mnemo = "adc_setup" : VxPx(25).descr = "adc-setup counter"
                VxPx(26).mnemo = "mystatus" : VxPx(26).descr = "status of my module"
                VxPx(27).mnemo = "macstatus" : VxPx(27).descr = "status of machine"
                VxPx(28).mnemo = "canVxPx" : VxPx(28).descr = "get from VxPx"
                VxPx(29).mnemo = "canVPii" : VxPx(29).descr = "get from VPii"
                VxPx(30).mnemo = "ID_switch" : VxPx(30).descr = "ID of rotary switch"
                VxPx(31).mnemo = "ID_can" : VxPx(31).descr = "ID actual"
                ' The send counters start one slot later here than in Case 5. Case 2 has three
                ' counters at 35 to 37 with no fun3_cnt, while Case 5 has four at 34 to 37. After
                ' a Case 5 call, slot 34 therefore still reads fun0_cnt under type 2.
                VxPx(35).mnemo = "fun0_cnt" : VxPx(35).descr = "send @ ssw"
                VxPx(36).mnemo = "fun1_cnt" : VxPx(36).descr = "controllers"
                VxPx(37).mnemo = "fun2_cnt" : VxPx(37).descr = "---"
                ' Same adjacent pairing as in Case 5: status at 39, errno at 40.
                VxPx(39).mnemo = "status_sip" : VxPx(39).descr = "txstatus"
                VxPx(40).mnemo = "errno_sip" : VxPx(40).descr = "tx_errno"
                ' The fourteen iic labels from iic_tmr to iic_rcv_cnt use the same names in the
                ' same order as in Case 5, but they start at 42 instead of 44. Every iic index is
                ' two lower here; for example, iic_cmd is 47 here and 49 in Case 5.
                VxPx(42).mnemo = "iic_tmr" : VxPx(42).descr = "iic timer"
                VxPx(43).mnemo = "iic_mux" : VxPx(43).descr = "iic multiplexer"
                VxPx(44).mnemo = "iic_status" : VxPx(44).descr = "iic status"
                VxPx(45).mnemo = "iic_error" : VxPx(45).descr = "iic error"
                VxPx(46).mnemo = "iic_mode" : VxPx(46).descr = "iic mode"
                VxPx(47).mnemo = "iic_cmd" : VxPx(47).descr = "iic command"
                VxPx(48).mnemo = "iic_rwcnt" : VxPx(48).descr = "iic rw-counter"
                VxPx(49).mnemo = "iic_wdata" : VxPx(49).descr = "iic write data"
                VxPx(50).mnemo = "iic_rdata" : VxPx(50).descr = "iic read  data"
                VxPx(51).mnemo = "iic_msb" : VxPx(51).descr = "iic msb-conversion"
                VxPx(52).mnemo = "iic_mib" : VxPx(52).descr = "iic mib-conversion"
                VxPx(53).mnemo = "iic_lsb" : VxPx(53).descr = "iic lsb-conversion"
                VxPx(54).mnemo = "iic_trm_cnt" : VxPx(54).descr = "iic Tx-counter"
                VxPx(55).mnemo = "iic_rcv_cnt" : VxPx(55).descr = "iic Rx-counter"
                ' Tref takes 57, and each sensor Tn then sits at 57 + n. For example, T5 is at 62
                ' and T16 at 73, so the block covers 17 slots from 57 to 73.
                VxPx(57).mnemo = "Tref_stat" : VxPx(57).descr = "Tref status"
                VxPx(58).mnemo = "T1_stat" : VxPx(58).descr = "T1  status"
                VxPx(59).mnemo = "T2_stat" : VxPx(59).descr = "T2  status"
                VxPx(60).mnemo = "T3_stat" : VxPx(60).descr = "T3  status"
                VxPx(61).mnemo = "T4_stat" : VxPx(61).descr = "T4  status"
                VxPx(62).mnemo = "T5_stat" : VxPx(62).descr = "T5  status"
                VxPx(63).mnemo = "T6_stat" : VxPx(63).descr = "T6  status"
                VxPx(64).mnemo = "T7_stat" : VxPx(64).descr = "T7  status"
                VxPx(65).mnemo = "T8_stat" : VxPx(65).descr = "T8  status"
                VxPx(66).mnemo = "T9_stat" : VxPx(66).descr = "T9  status"
                VxPx(67).mnemo = "T10_stat" : VxPx(67).descr = "T10 status"
                VxPx(68).mnemo = "T11_stat" : VxPx(68).descr = "T11 status"
                VxPx(69).mnemo = "T12_stat" : VxPx(69).descr = "T12 status"
                VxPx(70).mnemo = "T13_stat" : VxPx(70).descr = "T13 status"
                VxPx(71).mnemo = "T14_stat" : VxPx(71).descr = "T14 status"
                VxPx(72).mnemo = "T15_stat" : VxPx(72).descr = "T15 status"
                VxPx(73).mnemo = "T16_stat" : VxPx(73).descr = "T16 status"
                ' P1 and P2 follow directly after T16 at 74 and 75, so 75 is the highest index
                ' Case 2 writes. Adding a sixteenth or later T sensor before them would shift both
                ' P slots.
                VxPx(74).mnemo = "P1_stat" : VxPx(74).descr = "P1  status"
                VxPx(75).mnemo = "P2_stat" : VxPx(75).descr = "P2  status"
            ' mm = 15 or 7 leaves VxPx exactly as the last non-empty call left it. The labels
            ' shown for these types therefore depend on which type was loaded before.
            Case 15
            Case 7
            ' Case 4 writes 0 to 33, 35 to 36, 38 to 45 and 48 to 79, and skips 34, 37, 46 and 47.
            ' If Case 5 ran before Case 4, slot 34 still reads fun0_cnt, 37 reads fun3_cnt, 46
            ' reads iic_status and 47 reads iic_error.
            Case 4
                ' Same 0 to 31 header as Case 2 and Case 5.
                VxPx(0).mnemo = "master" : VxPx(0).descr = "0=false, 1=true"
                VxPx(1).mnemo = "pcb" : VxPx(1).descr = "pcb   (e.g.20=pcb_MMC81)"
                VxPx(2).mnemo = "modul" : VxPx(2).descr = "modul (e.g. 4=MMC)"
                VxPx(3).mnemo = "canlayer" : VxPx(3).descr = "can-layer (0...7)"
                VxPx(4).mnemo = "psw" : VxPx(4).descr = "program status"
                VxPx(5).mnemo = "tsw" : VxPx(5).descr = "test-status"
                VxPx(6).mnemo = "csw" : VxPx(6).descr = "can -status"
                VxPx(7).mnemo = "fun_cnt" : VxPx(7).descr = "send-status (fun-data)"
                VxPx(8).mnemo = "fun_cnt_m" : VxPx(8).descr = "send-status (master)"
                VxPx(9).mnemo = "rx_status" : VxPx(9).descr = "status, received"
                VxPx(10).mnemo = "rx_layer" : VxPx(10).descr = "collect for err_layer"
                VxPx(11).mnemo = "rx_system" : VxPx(11).descr = "collect for err_system"
                VxPx(12).mnemo = "tx_errno" : VxPx(12).descr = "send errno of my module"
                VxPx(13).mnemo = "err_system" : VxPx(13).descr = "e.g. e_master"
                VxPx(14).mnemo = "err_layer" : VxPx(14).descr = "e.g. see below"
                VxPx(15).mnemo = "err_start" : VxPx(15).descr = "e.g. e_modul"
                VxPx(16).mnemo = "err_comm" : VxPx(16).descr = "e.g. e_nommi"
                VxPx(17).mnemo = "err_supply" : VxPx(17).descr = "e.g. e_mod_L"
                VxPx(18).mnemo = "err_latched" : VxPx(18).descr = "e.g. e_flash_mmi"
                VxPx(19).mnemo = "err_recover" : VxPx(19).descr = "e.g. e_no_rtd"
                VxPx(20).mnemo = "err_manual" : VxPx(20).descr = "e.g. e_refr1"
                VxPx(21).mnemo = "err_exists" : VxPx(21).descr = "true/false"
                VxPx(22).mnemo = "error_busy" : VxPx(22).descr = "error processing"
                VxPx(23).mnemo = "PC_busy" : VxPx(23).descr = "PC processing"
                VxPx(24).mnemo = "focan_busy" : VxPx(24).descr = "program loading"
                VxPx(25).mnemo = "adc_setup" : VxPx(25).descr = "adc-setup counter"
                VxPx(26).mnemo = "mystatus" : VxPx(26).descr = "status of my module"
                VxPx(27).mnemo = "macstatus" : VxPx(27).descr = "status of machine"
                VxPx(28).mnemo = "canVxPx" : VxPx(28).descr = "get from VxPx"
                VxPx(29).mnemo = "canVPii" : VxPx(29).descr = "get from VPii"
                VxPx(30).mnemo = "ID_switch" : VxPx(30).descr = "ID of rotary switch"
                VxPx(31).mnemo = "ID_can" : VxPx(31).descr = "ID actual"
                ' Case 4 labels mmc and mtc status twice: here at 32 and 33, and again as
                ' status_mmc and status_mtc at 52 and 53 in the status block below. They are
                ' separate slots, and editing one name does not rename the other.
                VxPx(32).mnemo = "mmc_status" : VxPx(32).descr = "status of mmc"
                VxPx(33).mnemo = "mtc_status" : VxPx(33).descr = "status of mtc"
                ' Slots 35 and 36 hold counters in Case 2 and Case 5 but different names here. A
                ' slot number above 31 has to be read together with the module type that filled
                ' VxPx.
                VxPx(35).mnemo = "omon_on" : VxPx(35).descr = "output monitor on/off"
                VxPx(36).mnemo = "ME_toggle" : VxPx(36).descr = "PBME: toggle ME"
                'Debounce-Funktion
                VxPx(38).mnemo = "img_DLB" : VxPx(38).descr = "I_DLB  image"
                VxPx(39).mnemo = "img_PBIB" : VxPx(39).descr = "I_PBIB image"
                VxPx(40).mnemo = "img_PBOB" : VxPx(40).descr = "I_PBOB image"
                VxPx(41).mnemo = "img_PBMB" : VxPx(41).descr = "I_PBMB image"
                ' Each debounced value sits four slots after its raw image, e.g. img_PBIB 39 and
                ' deb_PBIB 43, so both blocks must move together.
                VxPx(42).mnemo = "deb_DLB" : VxPx(42).descr = "I_DLB  debounced"
                VxPx(43).mnemo = "deb_PBIB" : VxPx(43).descr = "I_PBIB debounced"
                VxPx(44).mnemo = "deb_PBOB" : VxPx(44).descr = "I_PBOB debounced"
                VxPx(45).mnemo = "deb_PBMB" : VxPx(45).descr = "I_PBMB debounced"
                ' Status slots 48 to 63 and errno slots 64 to 79 list the modules in the same
                ' order, so each errno sits 16 slots after its status (status_mmc 52, errno_mmc
                ' 68). Inserting or reordering in one block needs the same change in the other.
                VxPx(48).mnemo = "status_xxi" : VxPx(48).descr = "txstatus"
                VxPx(49).mnemo = "status_mmi" : VxPx(49).descr = "txstatus"
                VxPx(50).mnemo = "status_mx2" : VxPx(50).descr = "txstatus"
                VxPx(51).mnemo = "status_unr" : VxPx(51).descr = "txstatus"
                VxPx(52).mnemo = "status_mmc" : VxPx(52).descr = "txstatus"
                VxPx(53).mnemo = "status_mtc" : VxPx(53).descr = "txstatus"
                VxPx(54).mnemo = "status_ums" : VxPx(54).descr = "txstatus"
                VxPx(55).mnemo = "status_emi" : VxPx(55).descr = "txstatus"
                VxPx(56).mnemo = "status_mx8" : VxPx(56).descr = "txstatus"
                VxPx(57).mnemo = "status_mx9" : VxPx(57).descr = "txstatus"
                VxPx(58).mnemo = "status_kmc" : VxPx(58).descr = "txstatus"
                VxPx(59).mnemo = "status_kai" : VxPx(59).descr = "txstatus"
                VxPx(60).mnemo = "status_mx12" : VxPx(60).descr = "txstatus"
                VxPx(61).mnemo = "status_mx13" : VxPx(61).descr = "txstatus"
                VxPx(62).mnemo = "status_mx14" : VxPx(62).descr = "txstatus"
                VxPx(63).mnemo = "status_net" : VxPx(63).descr = "txstatus"
                ' The errno block opens at 64 = 48 + 16, directly after status_net at 63. Its
                ' first entry matches status_xxi, the first entry of the status block.
                VxPx(64).mnemo = "errno_xxi" : VxPx(64).descr = "tx_errno"
                VxPx(65).mnemo = "errno_mmi" : VxPx(65).descr = "tx_errno"
                VxPx(66).mnemo = "errno_mx2" : VxPx(66).descr = "tx_errno"
                VxPx(67).mnemo = "errno_unr" : VxPx(67).descr = "tx_errno"
                VxPx(68).mnemo = "errno_mmc" : VxPx(68).descr = "tx_errno"
                VxPx(69).mnemo = "errno_mtc" : VxPx(69).descr = "tx_errno"
                VxPx(70).mnemo = "errno_ums" : VxPx(70).descr = "tx_errno"
                VxPx(71).mnemo = "errno_emi" : VxPx(71).descr = "tx_errno"
                VxPx(72).mnemo = "errno_mx8" : VxPx(72).descr = "tx_errno"
                VxPx(73).mnemo = "errno_mx9" : VxPx(73).descr = "tx_errno"
                VxPx(74).mnemo = "errno_kmc" : VxPx(74).descr = "tx_errno"
                VxPx(75).mnemo = "errno_kai" : VxPx(75).descr = "tx_errno"
                VxPx(76).mnemo = "errno_mx12" : VxPx(76).descr = "tx_errno"
                VxPx(77).mnemo = "errno_mx13" : VxPx(77).descr = "tx_errno"
                VxPx(78).mnemo = "errno_mx14" : VxPx(78).descr = "tx_errno"
                ' Slot 79 is the highest index written by any case in this Sub. Slots 80 to 256 of
                ' VxPx are never labelled here and keep whatever they already held.
                VxPx(79).mnemo = "errno_net" : VxPx(79).descr = "tx_errno"
            ' mm = 11 or 10 leaves VxPx unchanged, like the other empty branches. These types show
            ' whatever labels the most recent non-empty call wrote.
            Case 11
            Case 10
            ' Case 5 writes 0 to 31, 34 to 37, 39 to 42, 44 to 57 and 59 to 60. It skips 32, 33,
            ' 38, 43, 58 and everything from 61 upward. After a Case 4 call, slots 32 and 33 still
            ' read mmc_status and mtc_status.
            Case 5
                ' Same 0 to 31 header as Case 2 and Case 4.
                VxPx(0).mnemo = "master" : VxPx(0).descr = "0=false, 1=true"
                VxPx(1).mnemo = "pcb" : VxPx(1).descr = "pcb   (e.g.20=pcb_MMC81)"
                VxPx(2).mnemo = "modul" : VxPx(2).descr = "modul (e.g. 4=MMC)"
                VxPx(3).mnemo = "canlayer" : VxPx(3).descr = "can-layer (0...7)"
                VxPx(4).mnemo = "psw" : VxPx(4).descr = "program status"
                VxPx(5).mnemo = "tsw" : VxPx(5).descr = "test-status"
                VxPx(6).mnemo = "csw" : VxPx(6).descr = "can -status"
                VxPx(7).mnemo = "fun_cnt" : VxPx(7).descr = "send-status (fun-data)"
                VxPx(8).mnemo = "fun_cnt_m" : VxPx(8).descr = "send-status (master)"
                VxPx(9).mnemo = "rx_status" : VxPx(9).descr = "status, received"
                VxPx(10).mnemo = "rx_layer" : VxPx(10).descr = "collect for err_layer"
                VxPx(11).mnemo = "rx_system" : VxPx(11).descr = "collect for err_system"
                VxPx(12).mnemo = "tx_errno" : VxPx(12).descr = "send errno of my module"
                VxPx(13).mnemo = "err_system" : VxPx(13).descr = "e.g. e_master"
                VxPx(14).mnemo = "err_layer" : VxPx(14).descr = "e.g. see below"
                VxPx(15).mnemo = "err_start" : VxPx(15).descr = "e.g. e_modul"
                VxPx(16).mnemo = "err_comm" : VxPx(16).descr = "e.g. e_nommi"
                VxPx(17).mnemo = "err_supply" : VxPx(17).descr = "e.g. e_mod_L"
                VxPx(18).mnemo = "err_latched" : VxPx(18).descr = "e.g. e_flash_mmi"
                VxPx(19).mnemo = "err_recover" : VxPx(19).descr = "e.g. e_no_rtd"
                VxPx(20).mnemo = "err_manual" : VxPx(20).descr = "e.g. e_refr1"
                VxPx(21).mnemo = "err_exists" : VxPx(21).descr = "true/false"
                VxPx(22).mnemo = "error_busy" : VxPx(22).descr = "error processing"
                VxPx(23).mnemo = "PC_busy" : VxPx(23).descr = "PC processing"
                VxPx(24).mnemo = "focan_busy" : VxPx(24).descr = "program loading"
                VxPx(25).mnemo = "adc_setup" : VxPx(25).descr = "adc-setup counter"
                VxPx(26).mnemo = "mystatus" : VxPx(26).descr = "status of my module"
                VxPx(27).mnemo = "macstatus" : VxPx(27).descr = "status of machine"
                VxPx(28).mnemo = "canVxPx" : VxPx(28).descr = "get from VxPx"
                VxPx(29).mnemo = "canVPii" : VxPx(29).descr = "get from VPii"
                VxPx(30).mnemo = "ID_switch" : VxPx(30).descr = "ID of rotary switch"
                VxPx(31).mnemo = "ID_can" : VxPx(31).descr = "ID actual"
                ' The four send slots step by slot_step from sync, so fun3 is three steps after
                ' fun0.
                VxPx(34).mnemo = "fun0_cnt" : VxPx(34).descr = "send @ sync"
                VxPx(35).mnemo = "fun1_cnt" : VxPx(35).descr = "send @ sync + slot_step"
                VxPx(36).mnemo = "fun2_cnt" : VxPx(36).descr = "send @ sync + 2*slot_step"
                VxPx(37).mnemo = "fun3_cnt" : VxPx(37).descr = "send @ sync + 3*slot_step"
                ' Here each module's status and errno are adjacent, status at the lower index (mtc
                ' 39/40, mmc 41/42). This layout differs from Case 4, so an index above 31 means
                ' different things for different module types.
                VxPx(39).mnemo = "status_mtc" : VxPx(39).descr = "txstatus of mtc"
                VxPx(40).mnemo = "errno_mtc" : VxPx(40).descr = "tx_errno of mtc"
                VxPx(41).mnemo = "status_mmc" : VxPx(41).descr = "txstatus of mmc"
                VxPx(42).mnemo = "errno_mmc" : VxPx(42).descr = "tx_errno of mmc"
                ' This iic block is Case 2's list moved up by two slots, 44 to 57 instead of 42 to
                ' 55. The move leaves room for the status and errno pairs at 39 to 42 and a gap at
                ' 43.
                VxPx(44).mnemo = "iic_tmr" : VxPx(44).descr = "iic timer"
                VxPx(45).mnemo = "iic_mux" : VxPx(45).descr = "iic multiplexer"
                VxPx(46).mnemo = "iic_status" : VxPx(46).descr = "iic status"
                VxPx(47).mnemo = "iic_error" : VxPx(47).descr = "iic error"
                VxPx(48).mnemo = "iic_mode" : VxPx(48).descr = "iic mode"
                VxPx(49).mnemo = "iic_cmd" : VxPx(49).descr = "iic command"
                VxPx(50).mnemo = "iic_rwcnt" : VxPx(50).descr = "iic rw-counter"
                VxPx(51).mnemo = "iic_wdata" : VxPx(51).descr = "iic write data"
                VxPx(52).mnemo = "iic_rdata" : VxPx(52).descr = "iic read  data"
                VxPx(53).mnemo = "iic_msb" : VxPx(53).descr = "iic msb-conversion"
                VxPx(54).mnemo = "iic_mib" : VxPx(54).descr = "iic mib-conversion"
                VxPx(55).mnemo = "iic_lsb" : VxPx(55).descr = "iic lsb-conversion"
                VxPx(56).mnemo = "iic_trm_cnt" : VxPx(56).descr = "iic Tx-counter"
                VxPx(57).mnemo = "iic_rcv_cnt" : VxPx(57).descr = "iic Rx-counter"
                ' Slot 60 is the last one Case 5 writes. After a Case 4 call, slots 61 to 79 under
                ' type 5 still hold Case 4's labels, for example status_mx13 at 61 and errno_net
                ' at 79.
                VxPx(59).mnemo = "status_ctrl" : VxPx(59).descr = "status controllers"
                VxPx(60).mnemo = "status_heat" : VxPx(60).descr = "status heaters"
            ' Types 6, 16, 17 and 18 reach empty branches at the end of the Select, so the Sub
            ' returns with VxPx unchanged for them.
            Case 6
            Case 16
            Case 17
            Case 18
        End Select
    End Sub
End Module
