' Fills in the mnemonic and description texts of entries in the shared VxPx table, chosen by the
' numeric kind passed as mm, with one method per area (Vs, Vl, Vf, Pc, Ps, Pl, Pf). Each method is
' a Select Case on mm. Only Vs_Assignments and Vl_Assignments write anything, and only for kinds
' 2, 4 and 5; every other kind, listed or not, returns without touching the table. Nothing is
' cleared first, so an entry that a branch does not name keeps whatever text it held before the
' call. Vs_Assignments and Vl_Assignments both write into the same VxPx array, so when both run on
' it, the later call's texts win at every index that call names.
Partial Module C_GEN
    'varnames changed to deal with gen-Modules (vm, vx, vc)
    'general registers

    Public Sub Vs_Assignments(ByVal mm As Integer)
        ' A Visual Basic Select Case runs at most one branch and never falls through. An empty
        ' Case therefore does nothing, and a value matching no Case (for example 8, 9, 12 to 14,
        ' or 19 and above) does nothing as well.
        Select Case mm
            ' Kinds 0, 1 and 3 name no slots, so the table keeps its existing texts for them.
            Case 0, 1, 3
            Case 2
                ' Slots 0 to 9 form a header that kinds 4 and 5 repeat word for word. Slot 0 is
                ' the command and slots 1 to 9 are the numbered set/return values, so edits here
                ' usually need to be mirrored in the other two kinds.
                VxPx(0).mnemo = "M_command" : VxPx(0).descr = "command"
                VxPx(1).mnemo = "return_1" : VxPx(1).descr = "set / return  1"
                VxPx(2).mnemo = "return_2" : VxPx(2).descr = "set / return  2"
                VxPx(3).mnemo = "return_3" : VxPx(3).descr = "set / return  3"
                VxPx(4).mnemo = "return_4" : VxPx(4).descr = "set / return  4"
                VxPx(5).mnemo = "return_5" : VxPx(5).descr = "set / return  5"
                VxPx(6).mnemo = "return_6" : VxPx(6).descr = "set / return  6"
                VxPx(7).mnemo = "return_7" : VxPx(7).descr = "set / return  7"
                VxPx(8).mnemo = "return_8" : VxPx(8).descr = "set / return  8"
                VxPx(9).mnemo = "return_9" : VxPx(9).descr = "set / return  9"
                ' Slot 10 is named only for kind 2. For kinds 4 and 5 it is skipped, and kind 2's
                ' ssw description carries a range that the other kinds' ssw text lacks.
                VxPx(10).mnemo = "ssw_stat" : VxPx(10).descr = "sync-status (0..500)"
                VxPx(11).mnemo = "ssw" : VxPx(11).descr = "sync-status (0..250)"
                VxPx(12).mnemo = "sync" : VxPx(12).descr = "send-status (ssw=sync)"
                ' Slots 13 to 28 carry the same mnemonics and descriptions in kinds 2, 4 and 5. A
                ' change to one kind's texts here leaves the others as they are unless it is
                ' copied by hand.
                VxPx(13).mnemo = "ct1" : VxPx(13).descr = "can start-delay"
                VxPx(14).mnemo = "start_dly" : VxPx(14).descr = "start delay counter"
                VxPx(15).mnemo = "cnt_psw_0" : VxPx(15).descr = "counter for psw0"
                VxPx(16).mnemo = "cnt_psw_1" : VxPx(16).descr = "counter for psw1"
                VxPx(17).mnemo = "cnt_psw_2" : VxPx(17).descr = "counter for psw2"
                VxPx(18).mnemo = "cnt_psw_3" : VxPx(18).descr = "counter for psw3"
                VxPx(19).mnemo = "cnt_psw_4" : VxPx(19).descr = "counter for psw4"
                VxPx(20).mnemo = "cnt_psw_5" : VxPx(20).descr = "counter for psw5"
                VxPx(21).mnemo = "cnt_psw_6" : VxPx(21).descr = "counter for psw6"
                VxPx(22).mnemo = "cnt_psw_7" : VxPx(22).descr = "counter for psw7"
                VxPx(23).mnemo = "can_cnt_error" : VxPx(23).descr = "counter for can-errors"
                VxPx(24).mnemo = "slot_step" : VxPx(24).descr = "slot width (2ms)"
                VxPx(25).mnemo = "slot_total" : VxPx(25).descr = "slot number total"
                VxPx(26).mnemo = "slot_before" : VxPx(26).descr = "slot number before me"
                VxPx(27).mnemo = "slot_valid" : VxPx(27).descr = "slot numbers are valid"
                VxPx(28).mnemo = "heartbeat" : VxPx(28).descr = "heartbeat 0=off"
                ' Slots 29 to 31 and 36 are not named for kind 2. The highest index written is 40,
                ' so VxPx must have at least 41 entries or this assignment raises an
                ' index-out-of-range error.
                VxPx(32).mnemo = "P1_raw" : VxPx(32).descr = "P1  raw data"
                VxPx(33).mnemo = "P2_raw" : VxPx(33).descr = "P2  raw data"
                VxPx(34).mnemo = "dP1_raw" : VxPx(34).descr = "dP1 raw data"
                VxPx(35).mnemo = "dP2_raw" : VxPx(35).descr = "dP2 raw data"
                ' The same slot number means different things per kind. Slot 37 is "cnt_heat_1"
                ' here, "pwmTon" in kind 4 and "T2_CS_raw" in kind 5. Slot 35 is "dP2_raw" here,
                ' "P0_raw" in kind 4 and unnamed in kind 5.
                VxPx(37).mnemo = "cnt_heat_1" : VxPx(37).descr = "controller 1 pwm"
                VxPx(38).mnemo = "cnt_heat_2" : VxPx(38).descr = "controller 2 pwm"
                VxPx(39).mnemo = "cnt_heat_3" : VxPx(39).descr = "controller 3 pwm"
                VxPx(40).mnemo = "cnt_heat_4" : VxPx(40).descr = "controller 4 pwm"
            ' These empty branches for 15 and 7 do not fall into Case 4 below. Kinds 15 and 7
            ' leave the table unchanged.
            Case 15
            Case 7
            Case 4
                ' Kind 4 writes up to index 55, so the table needs at least 56 entries for it.
                VxPx(0).mnemo = "M_command" : VxPx(0).descr = "command"
                VxPx(1).mnemo = "return_1" : VxPx(1).descr = "set / return  1"
                VxPx(2).mnemo = "return_2" : VxPx(2).descr = "set / return  2"
                VxPx(3).mnemo = "return_3" : VxPx(3).descr = "set / return  3"
                VxPx(4).mnemo = "return_4" : VxPx(4).descr = "set / return  4"
                VxPx(5).mnemo = "return_5" : VxPx(5).descr = "set / return  5"
                VxPx(6).mnemo = "return_6" : VxPx(6).descr = "set / return  6"
                VxPx(7).mnemo = "return_7" : VxPx(7).descr = "set / return  7"
                VxPx(8).mnemo = "return_8" : VxPx(8).descr = "set / return  8"
                VxPx(9).mnemo = "return_9" : VxPx(9).descr = "set / return  9"
                ' Slot 10 is skipped for this kind, so it keeps any "ssw_stat" text left by an
                ' earlier kind-2 call.
                VxPx(11).mnemo = "ssw" : VxPx(11).descr = "sync-status"
                VxPx(12).mnemo = "sync" : VxPx(12).descr = "send-status (ssw=sync)"
                VxPx(13).mnemo = "ct1" : VxPx(13).descr = "can start-delay"
                VxPx(14).mnemo = "start_dly" : VxPx(14).descr = "start delay counter"
                VxPx(15).mnemo = "cnt_psw_0" : VxPx(15).descr = "counter for psw0"
                VxPx(16).mnemo = "cnt_psw_1" : VxPx(16).descr = "counter for psw1"
                VxPx(17).mnemo = "cnt_psw_2" : VxPx(17).descr = "counter for psw2"
                VxPx(18).mnemo = "cnt_psw_3" : VxPx(18).descr = "counter for psw3"
                VxPx(19).mnemo = "cnt_psw_4" : VxPx(19).descr = "counter for psw4"
                VxPx(20).mnemo = "cnt_psw_5" : VxPx(20).descr = "counter for psw5"
                VxPx(21).mnemo = "cnt_psw_6" : VxPx(21).descr = "counter for psw6"
                VxPx(22).mnemo = "cnt_psw_7" : VxPx(22).descr = "counter for psw7"
                VxPx(23).mnemo = "can_cnt_error" : VxPx(23).descr = "counter for can-errors"
                VxPx(24).mnemo = "slot_step" : VxPx(24).descr = "slot width (2ms)"
                VxPx(25).mnemo = "slot_total" : VxPx(25).descr = "slot number total"
                VxPx(26).mnemo = "slot_before" : VxPx(26).descr = "slot number before me"
                VxPx(27).mnemo = "slot_valid" : VxPx(27).descr = "slot numbers are valid"
                VxPx(28).mnemo = "heartbeat" : VxPx(28).descr = "heartbeat 0=off"
                ' Slots 30, 31 and 35 hold kind-4-specific raw readings. Slots 32 to 34 and 41 are
                ' left unnamed.
                VxPx(30).mnemo = "Iload_raw" : VxPx(30).descr = "Iload   raw data"
                VxPx(31).mnemo = "U24S_raw" : VxPx(31).descr = "24V-HV  raw data"
                VxPx(35).mnemo = "P0_raw" : VxPx(35).descr = "P0 raw data"
                VxPx(36).mnemo = "pwmPin" : VxPx(36).descr = "pwm pin"
                VxPx(37).mnemo = "pwmTon" : VxPx(37).descr = "pwm Ton      [1ms]"
                VxPx(38).mnemo = "pwmTotal" : VxPx(38).descr = "pwm Ton+Toff [1ms]"
                VxPx(39).mnemo = "pwmCnt" : VxPx(39).descr = "pwm counter  [1ms]"
                VxPx(40).mnemo = "omon_img" : VxPx(40).descr = "output monitor image"
                ' The MV names are not slot indices. MV10 to MV17 sit at 42 to 49 and MV20 to MV24
                ' at 51 to 55, leaving slot 50 unnamed between the two runs.
                VxPx(42).mnemo = "MV10" : VxPx(42).descr = "t10: tv set value"
                VxPx(43).mnemo = "MV11" : VxPx(43).descr = "t11: charge on"
                VxPx(44).mnemo = "MV12" : VxPx(44).descr = "t12: inlet  off"
                VxPx(45).mnemo = "MV13" : VxPx(45).descr = "t13: outlet on"
                VxPx(46).mnemo = "MV14" : VxPx(46).descr = "t14: LE-switch on / ME on"
                VxPx(47).mnemo = "MV15" : VxPx(47).descr = "t15: outlet off"
                VxPx(48).mnemo = "MV16" : VxPx(48).descr = "t16: all    off"
                VxPx(49).mnemo = "MV17" : VxPx(49).descr = "t17: charge off"
                VxPx(51).mnemo = "MV20" : VxPx(51).descr = "IE (mJ)"
                VxPx(52).mnemo = "MV21" : VxPx(52).descr = "Induct. : 0=no, 1=with"
                VxPx(53).mnemo = "MV22" : VxPx(53).descr = "ME-cycle: 0=no, 1=yes"
                VxPx(54).mnemo = "MV23" : VxPx(54).descr = "HV15KV  : 0=no, 1=yes"
                VxPx(55).mnemo = "MV24" : VxPx(55).descr = "Dust    : 0=no, 1=yes"
            ' Like 15 and 7 above, 11 and 10 end their own empty branch and do not reach Case 5.
            Case 11
            Case 10
            Case 5
                ' The header block for kind 5 matches kind 4 exactly, including the shorter ssw
                ' description and the missing slot 10.
                VxPx(0).mnemo = "M_command" : VxPx(0).descr = "command"
                VxPx(1).mnemo = "return_1" : VxPx(1).descr = "set / return  1"
                VxPx(2).mnemo = "return_2" : VxPx(2).descr = "set / return  2"
                VxPx(3).mnemo = "return_3" : VxPx(3).descr = "set / return  3"
                VxPx(4).mnemo = "return_4" : VxPx(4).descr = "set / return  4"
                VxPx(5).mnemo = "return_5" : VxPx(5).descr = "set / return  5"
                VxPx(6).mnemo = "return_6" : VxPx(6).descr = "set / return  6"
                VxPx(7).mnemo = "return_7" : VxPx(7).descr = "set / return  7"
                VxPx(8).mnemo = "return_8" : VxPx(8).descr = "set / return  8"
                VxPx(9).mnemo = "return_9" : VxPx(9).descr = "set / return  9"
                VxPx(11).mnemo = "ssw" : VxPx(11).descr = "sync-status"
                VxPx(12).mnemo = "sync" : VxPx(12).descr = "send-status (ssw=sync)"
                VxPx(13).mnemo = "ct1" : VxPx(13).descr = "can start-delay"
                VxPx(14).mnemo = "start_dly" : VxPx(14).descr = "start delay counter"
                VxPx(15).mnemo = "cnt_psw_0" : VxPx(15).descr = "counter for psw0"
                VxPx(16).mnemo = "cnt_psw_1" : VxPx(16).descr = "counter for psw1"
                VxPx(17).mnemo = "cnt_psw_2" : VxPx(17).descr = "counter for psw2"
                VxPx(18).mnemo = "cnt_psw_3" : VxPx(18).descr = "counter for psw3"
                VxPx(19).mnemo = "cnt_psw_4" : VxPx(19).descr = "counter for psw4"
                VxPx(20).mnemo = "cnt_psw_5" : VxPx(20).descr = "counter for psw5"
                VxPx(21).mnemo = "cnt_psw_6" : VxPx(21).descr = "counter for psw6"
                VxPx(22).mnemo = "cnt_psw_7" : VxPx(22).descr = "counter for psw7"
                VxPx(23).mnemo = "can_cnt_error" : VxPx(23).descr = "counter for can-errors"
                VxPx(24).mnemo = "slot_step" : VxPx(24).descr = "slot width (2ms)"
                VxPx(25).mnemo = "slot_total" : VxPx(25).descr = "slot number total"
                VxPx(26).mnemo = "slot_before" : VxPx(26).descr = "slot number before me"
                VxPx(27).mnemo = "slot_valid" : VxPx(27).descr = "slot numbers are valid"
                VxPx(28).mnemo = "heartbeat" : VxPx(28).descr = "heartbeat 0=off"
                ' Slots 29 and 30 share one description, so only the mnemonic tells them apart in
                ' the table.
                VxPx(29).mnemo = "cnt_tube" : VxPx(29).descr = "pwm- & PID-counter"
                VxPx(30).mnemo = "cnt_base" : VxPx(30).descr = "pwm- & PID-counter"
                ' Slots 36 to 39 are named in the order tube 1, tube 2, base 1, base 2. Slot 40 is
                ' skipped, and the highest index written is 42, so this kind needs at least 43
                ' entries.
                VxPx(36).mnemo = "T1_CS_raw" : VxPx(36).descr = "tube 1  raw data"
                VxPx(37).mnemo = "T2_CS_raw" : VxPx(37).descr = "tube 2  raw data"
                VxPx(38).mnemo = "B1_CS_raw" : VxPx(38).descr = "base 1  raw data"
                VxPx(39).mnemo = "B2_CS_raw" : VxPx(39).descr = "base 2  raw data"
                VxPx(41).mnemo = "P1_raw" : VxPx(41).descr = "P1  raw data"
                VxPx(42).mnemo = "P2_raw" : VxPx(42).descr = "P2  raw data"
            ' Kinds 6, 16, 17 and 18 are listed but name nothing, the same as unlisted values.
            Case 6
            Case 16, 17, 18
        End Select
    End Sub
    Public Sub Vl_Assignments(ByVal mm As Integer)
        ' Vl_Assignments uses the same list of kinds as Vs_Assignments but writes into the same
        ' VxPx array. Running both for one kind overwrites overlapping indices: for kind 2, slot
        ' 11 becomes "TrH_raw2" instead of "ssw" if this method runs second.
        Select Case mm
            Case 0, 1, 3
            Case 2
                ' Slots 0 to 2 are the same in kinds 2, 4 and 5: command with data, its return
                ' data, and a CAN-channel test.
                VxPx(0).mnemo = "mycmd" : VxPx(0).descr = "command + data"
                VxPx(1).mnemo = "ret_data" : VxPx(1).descr = "cmd-return data"
                VxPx(2).mnemo = "com_CAN" : VxPx(2).descr = "com-test on CAN-channel"
                ' Slots 8 to 15 hold two reference channels, H then L, each as a mean followed by
                ' three history values labelled -1s, -2s and -3s.
                VxPx(8).mnemo = "TrH_raw" : VxPx(8).descr = "Tref-H raw mean"
                VxPx(9).mnemo = "TrH_raw0" : VxPx(9).descr = "Tref-H raw -1s"
                VxPx(10).mnemo = "TrH_raw1" : VxPx(10).descr = "Tref-H raw -2s"
                VxPx(11).mnemo = "TrH_raw2" : VxPx(11).descr = "Tref-H raw -3s"
                VxPx(12).mnemo = "TrL_raw" : VxPx(12).descr = "Tref-L raw mean"
                VxPx(13).mnemo = "TrL_raw0" : VxPx(13).descr = "Tref-L raw -1s"
                VxPx(14).mnemo = "TrL_raw1" : VxPx(14).descr = "Tref-L raw -2s"
                VxPx(15).mnemo = "TrL_raw2" : VxPx(15).descr = "Tref-L raw -3s"
                ' From here, channels T1 to T16 take three consecutive slots each, with channel n
                ' starting at 16 + 3(n - 1). For example T10 starts at 16 + 27 = 43, and T16 at 61
                ' ends with T16_raw2 at 63, so the table needs at least 64 entries.
                VxPx(16).mnemo = "T1_raw" : VxPx(16).descr = "T1  raw -1s"
                VxPx(17).mnemo = "T1_raw1" : VxPx(17).descr = "T1  raw -2s"
                VxPx(18).mnemo = "T1_raw2" : VxPx(18).descr = "T1  raw -3s"
                VxPx(19).mnemo = "T2_raw" : VxPx(19).descr = "T2  raw -1s"
                VxPx(20).mnemo = "T2_raw1" : VxPx(20).descr = "T2  raw -2s"
                VxPx(21).mnemo = "T2_raw2" : VxPx(21).descr = "T2  raw -3s"
                VxPx(22).mnemo = "T3_raw" : VxPx(22).descr = "T3  raw -1s"
                VxPx(23).mnemo = "T3_raw1" : VxPx(23).descr = "T3  raw -2s"
                VxPx(24).mnemo = "T3_raw2" : VxPx(24).descr = "T3  raw -3s"
                VxPx(25).mnemo = "T4_raw" : VxPx(25).descr = "T4  raw -1s"
                VxPx(26).mnemo = "T4_raw1" : VxPx(26).descr = "T4  raw -2s"
                VxPx(27).mnemo = "T4_raw2" : VxPx(27).descr = "T4  raw -3s"
                VxPx(28).mnemo = "T5_raw" : VxPx(28).descr = "T5  raw -1s"
                VxPx(29).mnemo = "T5_raw1" : VxPx(29).descr = "T5  raw -2s"
                VxPx(30).mnemo = "T5_raw2" : VxPx(30).descr = "T5  raw -3s"
                VxPx(31).mnemo = "T6_raw" : VxPx(31).descr = "T6  raw -1s"
                VxPx(32).mnemo = "T6_raw1" : VxPx(32).descr = "T6  raw -2s"
                VxPx(33).mnemo = "T6_raw2" : VxPx(33).descr = "T6  raw -3s"
                VxPx(34).mnemo = "T7_raw" : VxPx(34).descr = "T7  raw -1s"
                VxPx(35).mnemo = "T7_raw1" : VxPx(35).descr = "T7  raw -2s"
                VxPx(36).mnemo = "T7_raw2" : VxPx(36).descr = "T7  raw -3s"
                VxPx(37).mnemo = "T8_raw" : VxPx(37).descr = "T8  raw -1s"
                VxPx(38).mnemo = "T8_raw1" : VxPx(38).descr = "T8  raw -2s"
                VxPx(39).mnemo = "T8_raw2" : VxPx(39).descr = "T8  raw -3s"
                VxPx(40).mnemo = "T9_raw" : VxPx(40).descr = "T9  raw -1s"
                VxPx(41).mnemo = "T9_raw1" : VxPx(41).descr = "T9  raw -2s"
                VxPx(42).mnemo = "T9_raw2" : VxPx(42).descr = "T9  raw -3s"
                ' The double space after single-digit channel names keeps "T9  raw -1s" and "T10
                ' raw -1s" the same length. Keep that padding when adding channels.
                VxPx(43).mnemo = "T10_raw" : VxPx(43).descr = "T10 raw -1s"
                VxPx(44).mnemo = "T10_raw1" : VxPx(44).descr = "T10 raw -2s"
                VxPx(45).mnemo = "T10_raw2" : VxPx(45).descr = "T10 raw -3s"
                VxPx(46).mnemo = "T11_raw" : VxPx(46).descr = "T11 raw -1s"
                VxPx(47).mnemo = "T11_raw1" : VxPx(47).descr = "T11 raw -2s"
                VxPx(48).mnemo = "T11_raw2" : VxPx(48).descr = "T11 raw -3s"
                VxPx(49).mnemo = "T12_raw" : VxPx(49).descr = "T12 raw -1s"
                VxPx(50).mnemo = "T12_raw1" : VxPx(50).descr = "T12 raw -2s"
                VxPx(51).mnemo = "T12_raw2" : VxPx(51).descr = "T12 raw -3s"
                VxPx(52).mnemo = "T13_raw" : VxPx(52).descr = "T13 raw -1s"
                VxPx(53).mnemo = "T13_raw1" : VxPx(53).descr = "T13 raw -2s"
                VxPx(54).mnemo = "T13_raw2" : VxPx(54).descr = "T13 raw -3s"
                VxPx(55).mnemo = "T14_raw" : VxPx(55).descr = "T14 raw -1s"
                VxPx(56).mnemo = "T14_raw1" : VxPx(56).descr = "T14 raw -2s"
                VxPx(57).mnemo = "T14_raw2" : VxPx(57).descr = "T14 raw -3s"
                VxPx(58).mnemo = "T15_raw" : VxPx(58).descr = "T15 raw -1s"
                VxPx(59).mnemo = "T15_raw1" : VxPx(59).descr = "T15 raw -2s"
                VxPx(60).mnemo = "T15_raw2" : VxPx(60).descr = "T15 raw -3s"
                VxPx(61).mnemo = "T16_raw" : VxPx(61).descr = "T16 raw -1s"
                VxPx(62).mnemo = "T16_raw1" : VxPx(62).descr = "T16 raw -2s"
                VxPx(63).mnemo = "T16_raw2" : VxPx(63).descr = "T16 raw -3s"
            Case 15
            Case 7
            Case 4
                ' Kind 4 names only the three header slots. Every slot from 3 upward keeps its
                ' previous text.
                VxPx(0).mnemo = "mycmd" : VxPx(0).descr = "command + data"
                VxPx(1).mnemo = "ret_data" : VxPx(1).descr = "cmd-return data"
                VxPx(2).mnemo = "com_CAN" : VxPx(2).descr = "com-test on CAN-channel"
            Case 11
            Case 10
            Case 5
                VxPx(0).mnemo = "mycmd" : VxPx(0).descr = "command + data"
                VxPx(1).mnemo = "ret_data" : VxPx(1).descr = "cmd-return data"
                VxPx(2).mnemo = "com_CAN" : VxPx(2).descr = "com-test on CAN-channel"

                ' Channels T1 to T4 each take a block of eight slots: H0 to H3, then L0 to L3, at
                ' latest, -250ms, -500ms and -750ms. Blocks start every nine slots, at 4 + 9(n -
                ' 1), so T4 starts at 31, and slots 3, 12, 21, 30 and 39 stay unnamed.
                VxPx(4).mnemo = "T1H0_raw" : VxPx(4).descr = "T1 latest AIN0"
                VxPx(5).mnemo = "T1H1_raw" : VxPx(5).descr = "T1 -250ms"
                VxPx(6).mnemo = "T1H2_raw" : VxPx(6).descr = "T1 -500ms"
                VxPx(7).mnemo = "T1H3_raw" : VxPx(7).descr = "T1 -750ms"
                VxPx(8).mnemo = "T1L0_raw" : VxPx(8).descr = "T1 latest AIN1"
                VxPx(9).mnemo = "T1L1_raw" : VxPx(9).descr = "T1 -250ms"
                VxPx(10).mnemo = "T1L2_raw" : VxPx(10).descr = "T1 -500ms"
                VxPx(11).mnemo = "T1L3_raw" : VxPx(11).descr = "T1 -750ms"

                VxPx(13).mnemo = "T2H0_raw" : VxPx(13).descr = "T2 latest AIN0"
                VxPx(14).mnemo = "T2H1_raw" : VxPx(14).descr = "T2 -250ms"
                VxPx(15).mnemo = "T2H2_raw" : VxPx(15).descr = "T2 -500ms"
                VxPx(16).mnemo = "T2H3_raw" : VxPx(16).descr = "T2 -750ms"
                VxPx(17).mnemo = "T2L0_raw" : VxPx(17).descr = "T2 latest AIN1"
                VxPx(18).mnemo = "T2L1_raw" : VxPx(18).descr = "T2 -250ms"
                VxPx(19).mnemo = "T2L2_raw" : VxPx(19).descr = "T2 -500ms"
                VxPx(20).mnemo = "T2L3_raw" : VxPx(20).descr = "T2 -750ms"

                VxPx(22).mnemo = "T3H0_raw" : VxPx(22).descr = "T3 latest AIN0"
                VxPx(23).mnemo = "T3H1_raw" : VxPx(23).descr = "T3 -250ms"
                VxPx(24).mnemo = "T3H2_raw" : VxPx(24).descr = "T3 -500ms"
                VxPx(25).mnemo = "T3H3_raw" : VxPx(25).descr = "T3 -750ms"
                VxPx(26).mnemo = "T3L0_raw" : VxPx(26).descr = "T3 latest AIN1"
                VxPx(27).mnemo = "T3L1_raw" : VxPx(27).descr = "T3 -250ms"
                VxPx(28).mnemo = "T3L2_raw" : VxPx(28).descr = "T3 -500ms"
                VxPx(29).mnemo = "T3L3_raw" : VxPx(29).descr = "T3 -750ms"

                VxPx(31).mnemo = "T4H0_raw" : VxPx(31).descr = "T4 latest AIN0"
                VxPx(32).mnemo = "T4H1_raw" : VxPx(32).descr = "T4 -250ms"
                VxPx(33).mnemo = "T4H2_raw" : VxPx(33).descr = "T4 -500ms"
                VxPx(34).mnemo = "T4H3_raw" : VxPx(34).descr = "T4 -750ms"
                VxPx(35).mnemo = "T4L0_raw" : VxPx(35).descr = "T4 latest AIN1"
                VxPx(36).mnemo = "T4L1_raw" : VxPx(36).descr = "T4 -250ms"
                VxPx(37).mnemo = "T4L2_raw" : VxPx(37).descr = "T4 -500ms"
                VxPx(38).mnemo = "T4L3_raw" : VxPx(38).descr = "T4 -750ms"


                ' From 40 to 51 there are four groups of three (back, front, base, tube), each a
                ' sum followed by an A and a B reading. Group k starts at 40 + 3k, so tube starts
                ' at 49.
                VxPx(40).mnemo = "T_back_raw" : VxPx(40).descr = "T back raw sum(10)"
                VxPx(41).mnemo = "T_back_raw_A" : VxPx(41).descr = "T back raw A"
                VxPx(42).mnemo = "T_back_raw_B" : VxPx(42).descr = "T back raw B"

                VxPx(43).mnemo = "T_front_raw" : VxPx(43).descr = "T front raw sum(10)"
                VxPx(44).mnemo = "T_front_raw_A" : VxPx(44).descr = "T front raw A"
                VxPx(45).mnemo = "T_front_raw_B" : VxPx(45).descr = "T front raw B"

                VxPx(46).mnemo = "T_base_raw" : VxPx(46).descr = "T base raw sum(10)"
                VxPx(47).mnemo = "T_base_raw_A" : VxPx(47).descr = "T base raw A"
                VxPx(48).mnemo = "T_base_raw_B" : VxPx(48).descr = "T base raw B"

                VxPx(49).mnemo = "T_tube_raw" : VxPx(49).descr = "T tube raw sum(10)"
                VxPx(50).mnemo = "T_tube_raw_A" : VxPx(50).descr = "T tube raw A"
                VxPx(51).mnemo = "T_tube_raw_B" : VxPx(51).descr = "T tube raw B"


            ' As in Vs_Assignments, kinds 6 and 16 to 18 leave the table unchanged.
            Case 6
            Case 16, 17, 18
        End Select

    End Sub

    ''' <summary>
    ''' Follows the same rules as Vs_Assignments for the Vf area. No kind names its slots, so the
    ''' table is left unchanged.
    ''' </summary>
    Public Sub Vf_Assignments(ByVal mm As Integer)
        Select Case mm
            Case 0, 1, 3
            ' Kinds 2, 4 and 5 share one empty branch here. Giving one of them its own texts means
            ' splitting it onto its own Case line first, or the others would receive the same
            ' names.
            Case 2, 4, 5
            Case 6
            Case 16, 17, 18
        End Select

    End Sub

    ''' <summary>
    ''' Follows the same rules as Vs_Assignments for the Pc area. No kind names its slots, so the
    ''' table is left unchanged.
    ''' </summary>
    Public Sub Pc_Assignments(ByVal mm As Integer)
        ' Every branch is empty, so the call has no effect for any mm, including values not
        ' listed.
        Select Case mm
            Case 0, 1, 3
            Case 2, 4, 5
            Case 6
            Case 16, 17, 18
        End Select

    End Sub

    ''' <summary>
    ''' Follows the same rules as Vs_Assignments for the Ps area. No kind names its slots, so the
    ''' table is left unchanged.
    ''' </summary>
    Public Sub Ps_Assignments(ByVal mm As Integer)
        ' As with the Pc area, kinds 2, 4 and 5 share a branch; they would need separate Case
        ' lines before any of them can get distinct names.
        Select Case mm
            Case 0, 1, 3
            Case 2, 4, 5
            Case 6
            Case 16, 17, 18
        End Select

    End Sub

    ''' <summary>
    ''' Follows the same rules as Vs_Assignments for the Pl area. No kind names its slots, so the
    ''' table is left unchanged.
    ''' </summary>
    Public Sub Pl_Assignments(ByVal mm As Integer)
        ' No branch writes to VxPx, so calling this before or after Vs_Assignments or
        ' Vl_Assignments does not change their texts.
        Select Case mm
            Case 0, 1, 3
            Case 2, 4, 5
            Case 6
            Case 16, 17, 18
        End Select

    End Sub

    ''' <summary>
    ''' Follows the same rules as Vs_Assignments for the Pf area. No kind names its slots, so the
    ''' table is left unchanged.
    ''' </summary>
    Public Sub Pf_Assignments(ByVal mm As Integer)
        ' All four branches and any unlisted mm end the call without side effects.
        Select Case mm
            Case 0, 1, 3
            Case 2, 4, 5
            Case 6
            Case 16, 17, 18
        End Select

    End Sub

End Module
