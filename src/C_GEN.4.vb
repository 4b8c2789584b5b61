' Fills two sparse lookup tables of module parameters. MMC_Param_Assignments fills MMC_Param and
' MTC_Param_Assignments fills MTC_Param, which are arrays declared outside these routines. Each
' entry it touches gets defined = True, a numeric FUN code, a short mnemonic and a text
' description. It then records how many entries it set in MMC_Param_max or MTC_Param_max. Neither
' routine reads anything or clears unlisted slots, so the arrays must already be sized before
' either routine runs, and calling a routine again only rewrites the same values.
Partial Module C_GEN

    ''' <summary>
    ''' Sets 62 entries of MMC_Param at fixed, non-contiguous indices from 30 up to 1054. If the
    ''' array's upper bound is below 1054, the first out-of-range assignment throws and every entry
    ''' after it stays unset, including MMC_Param_max. Slots not named here keep whatever defined
    ''' value they already had, because this routine never writes False.
    ''' </summary>
    Sub MMC_Param_Assignments()

        ' In every entry of both tables, the low 12 bits of FUN equal the array index and the
        ' upper hex digit is 1, 2, 3 or 4. For example, 4126 = 1*4096 + 30 = 0x101E, and 0x01E is
        ' 30, the slot it sits in. Changing an index without changing FUN, or the reverse, breaks
        ' that match.
        MMC_Param(30).defined = True
        MMC_Param(30).FUN = 4126 ' 0x101E
        MMC_Param(30).ParMnemo = "FUN_txstatus"
        MMC_Param(30).ParDescr = "status of module"
        MMC_Param(32).defined = True
        MMC_Param(32).FUN = 4128 ' 0x1020
        MMC_Param(32).ParMnemo = "FUN_mod_setup"
        MMC_Param(32).ParDescr = "module is setup"
        MMC_Param(33).defined = True
        MMC_Param(33).FUN = 4129 ' 0x1021
        MMC_Param(33).ParMnemo = "FUN_last_error"
        MMC_Param(33).ParDescr = "last serious error"
        MMC_Param(34).defined = True
        MMC_Param(34).FUN = 4130 ' 0x1022
        MMC_Param(34).ParMnemo = "FUN_is_reset"
        MMC_Param(34).ParDescr = "true: software reset"
        ' Here the upper digit is 2 rather than 1, but the index still comes out of the low bits:
        ' 8230 = 2*4096 + 38 = 0x2026, and 0x026 is 38. The upper digit is stored as given and is
        ' not derived from anything in this routine.
        MMC_Param(38).defined = True
        MMC_Param(38).FUN = 8230 ' 0x2026
        MMC_Param(38).ParMnemo = "FUN_default_para"
        MMC_Param(38).ParDescr = "default parameters"
        MMC_Param(40).defined = True
        MMC_Param(40).FUN = 4136 ' 0x1028
        MMC_Param(40).ParMnemo = "FUN_ID_eeprom"
        MMC_Param(40).ParDescr = "ID stored in EEPROM"
        MMC_Param(42).defined = True
        MMC_Param(42).FUN = 8234 ' 0x202A
        MMC_Param(42).ParMnemo = "FUN_flash_ID"
        MMC_Param(42).ParDescr = "flash identity (by firmware)"
        MMC_Param(43).defined = True
        MMC_Param(43).FUN = 8235 ' 0x202B
        MMC_Param(43).ParMnemo = "FUN_flash_rev"
        MMC_Param(43).ParDescr = "flash revision (by firmware)"
        ' 12345 = 3*4096 + 57 = 0x3039. The nine entries from index 30 to 57 are repeated with the
        ' same FUN, mnemonic and description at the start of MTC_Param_Assignments, so each table
        ' keeps its own copy.
        MMC_Param(57).defined = True
        MMC_Param(57).FUN = 12345 ' 0x3039
        MMC_Param(57).ParMnemo = "FUN_cpu_date"
        MMC_Param(57).ParDescr = "CPU: date of calibration"
        ' Six consecutive indices, 280 to 285, map to six consecutive FUN codes, 0x3118 to 0x311D.
        ' Inserting an entry inside this run means choosing an unused index, because the index
        ' also fixes the FUN's low bits.
        MMC_Param(280).defined = True
        MMC_Param(280).FUN = 12568 ' 0x3118
        MMC_Param(280).ParMnemo = "FUN_MIKE_serial"
        MMC_Param(280).ParDescr = "MIKE serial no"
        MMC_Param(281).defined = True
        MMC_Param(281).FUN = 12569 ' 0x3119
        MMC_Param(281).ParMnemo = "FUN_MIKE_unit"
        MMC_Param(281).ParDescr = "MIKE unit no"
        MMC_Param(282).defined = True
        MMC_Param(282).FUN = 12570 ' 0x311A
        MMC_Param(282).ParMnemo = "FUN_MIKE_setup_date"
        MMC_Param(282).ParDescr = "MIKE setup date"
        MMC_Param(283).defined = True
        MMC_Param(283).FUN = 12571 ' 0x311B
        MMC_Param(283).ParMnemo = "FUN_MIKE_setup_name"
        MMC_Param(283).ParDescr = "MIKE setup name"
        MMC_Param(284).defined = True
        MMC_Param(284).FUN = 12572 ' 0x311C
        MMC_Param(284).ParMnemo = "FUN_MIKE_cali_date"
        MMC_Param(284).ParDescr = "MIKE calibration date"
        MMC_Param(285).defined = True
        MMC_Param(285).FUN = 12573 ' 0x311D
        MMC_Param(285).ParMnemo = "FUN_MIKE_cali_name"
        MMC_Param(285).ParDescr = "MIKE calibration name"
        ' Indices 291/295 and 294/298 form gain and calibrated pairs that sit 4 slots apart.
        ' Within a pair the low bits follow the index while the upper digit differs: 0x4123 for
        ' the gain and 0x1127 for the calibrated value.
        MMC_Param(291).defined = True
        MMC_Param(291).FUN = 16675 ' 0x4123
        MMC_Param(291).ParMnemo = "FUN_Iload_gain"
        ' The runs of spaces inside descriptions such as "Iload   gain" are part of the stored
        ' text, so they line up with "24V-HV  gain" wherever the description is shown as is.
        MMC_Param(291).ParDescr = "Iload   gain"
        MMC_Param(294).defined = True
        MMC_Param(294).FUN = 16678 ' 0x4126
        MMC_Param(294).ParMnemo = "FUN_U24S_gain"
        MMC_Param(294).ParDescr = "24V-HV  gain"
        MMC_Param(295).defined = True
        MMC_Param(295).FUN = 4391 ' 0x1127
        MMC_Param(295).ParMnemo = "FUN_Iload_cali"
        MMC_Param(295).ParDescr = "Iload   calibrated"
        MMC_Param(298).defined = True
        MMC_Param(298).FUN = 4394 ' 0x112A
        MMC_Param(298).ParMnemo = "FUN_U24S_cali"
        MMC_Param(298).ParDescr = "24V-HV  calibrated"
        ' Indices 320 to 328 take mnemonics FUN_MP10 to FUN_MP18 in order, so the index minus 310
        ' gives the mnemonic's number, e.g. 323 gives MP13. That pattern does not carry on past
        ' 328.
        MMC_Param(320).defined = True
        MMC_Param(320).FUN = 8512 ' 0x2140
        MMC_Param(320).ParMnemo = "FUN_MP10"
        MMC_Param(320).ParDescr = "tv: default"
        MMC_Param(321).defined = True
        MMC_Param(321).FUN = 8513 ' 0x2141
        MMC_Param(321).ParMnemo = "FUN_MP11"
        MMC_Param(321).ParDescr = "t1: safety - charge"
        MMC_Param(322).defined = True
        MMC_Param(322).FUN = 8514 ' 0x2142
        MMC_Param(322).ParMnemo = "FUN_MP12"
        MMC_Param(322).ParDescr = "t2: inlet  hold"
        MMC_Param(323).defined = True
        MMC_Param(323).FUN = 8515 ' 0x2143
        MMC_Param(323).ParMnemo = "FUN_MP13"
        MMC_Param(323).ParDescr = "t3: inlet  - outlet"
        MMC_Param(324).defined = True
        MMC_Param(324).FUN = 8516 ' 0x2144
        MMC_Param(324).ParMnemo = "FUN_MP14"
        MMC_Param(324).ParDescr = "t4: outlet hold"
        MMC_Param(325).defined = True
        MMC_Param(325).FUN = 8517 ' 0x2145
        MMC_Param(325).ParMnemo = "FUN_MP15"
        MMC_Param(325).ParDescr = "t5: flush"
        MMC_Param(326).defined = True
        MMC_Param(326).FUN = 8518 ' 0x2146
        MMC_Param(326).ParMnemo = "FUN_MP16"
        MMC_Param(326).ParDescr = "t6: tv - LE-switch"
        MMC_Param(327).defined = True
        MMC_Param(327).FUN = 8519 ' 0x2147
        MMC_Param(327).ParMnemo = "FUN_MP17"
        MMC_Param(327).ParDescr = "t7: tv - ME"
        MMC_Param(328).defined = True
        MMC_Param(328).FUN = 8520 ' 0x2148
        MMC_Param(328).ParMnemo = "FUN_MP18"
        MMC_Param(328).ParDescr = "t8: charge hold"
        ' From index 329 on, the mnemonic numbers skip: 329 is MP20, 330 is MP21, 331 is MP23, and
        ' 333 and 334 are MP26 and MP27. Lookups by index or FUN are unaffected, because the
        ' mnemonic is only a stored string.
        MMC_Param(329).defined = True
        MMC_Param(329).FUN = 8521 ' 0x2149
        MMC_Param(329).ParMnemo = "FUN_MP20"
        ' The "0=no,1=yes" wording exists only in the description. The table records no value
        ' range, so nothing here limits what value this parameter may take.
        MMC_Param(329).ParDescr = "1mJ:  ME-cycle: 0=no,1=yes"
        MMC_Param(330).defined = True
        MMC_Param(330).FUN = 8522 ' 0x214A
        MMC_Param(330).ParMnemo = "FUN_MP21"
        MMC_Param(330).ParDescr = "1mJ:  HV15KV  : 0=no,1=yes"
        MMC_Param(331).defined = True
        MMC_Param(331).FUN = 8523 ' 0x214B
        MMC_Param(331).ParMnemo = "FUN_MP23"
        MMC_Param(331).ParDescr = "3mJ:  ME-cycle: 0=no,1=yes"
        MMC_Param(332).defined = True
        MMC_Param(332).FUN = 8524 ' 0x214C
        MMC_Param(332).ParMnemo = "FUN_MP24"
        MMC_Param(332).ParDescr = "3mJ:  HV15KV  : 0=no,1=yes"
        MMC_Param(333).defined = True
        MMC_Param(333).FUN = 8525 ' 0x214D
        MMC_Param(333).ParMnemo = "FUN_MP26"
        MMC_Param(333).ParDescr = "10mJ: ME-cycle: 0=no,1=yes"
        MMC_Param(334).defined = True
        MMC_Param(334).FUN = 8526 ' 0x214E
        MMC_Param(334).ParMnemo = "FUN_MP27"
        MMC_Param(334).ParDescr = "10mJ: HV15KV  : 0=no,1=yes"
        ' Two entries with upper digit 1 at indices 338 and 339. The gap from 334 leaves slots 335
        ' to 337 untouched by this routine.
        MMC_Param(338).defined = True
        MMC_Param(338).FUN = 4434 ' 0x1152
        MMC_Param(338).ParMnemo = "FUN_no_cyl_check"
        MMC_Param(338).ParDescr = "no check of cylinders"
        MMC_Param(339).defined = True
        MMC_Param(339).FUN = 4435 ' 0x1153
        MMC_Param(339).ParMnemo = "FUN_spark_sim"
        MMC_Param(339).ParDescr = "spark simulated"
        MMC_Param(342).defined = True
        MMC_Param(342).FUN = 8534 ' 0x2156
        MMC_Param(342).ParMnemo = "FUN_Imax_raw"
        MMC_Param(342).ParDescr = "Iload maximum [raw]"
        MMC_Param(343).defined = True
        MMC_Param(343).FUN = 8535 ' 0x2157
        MMC_Param(343).ParMnemo = "FUN_Imax_mA"
        MMC_Param(343).ParDescr = "Iload maximum [mA]"
        MMC_Param(344).defined = True
        MMC_Param(344).FUN = 8536 ' 0x2158
        MMC_Param(344).ParMnemo = "FUN_typ_1J"
        MMC_Param(344).ParDescr = "I typical of 1J"
        MMC_Param(345).defined = True
        MMC_Param(345).FUN = 8537 ' 0x2159
        MMC_Param(345).ParMnemo = "FUN_typ_300M"
        MMC_Param(345).ParDescr = "I typical of 300M"
        MMC_Param(346).defined = True
        MMC_Param(346).FUN = 8538 ' 0x215A
        MMC_Param(346).ParMnemo = "FUN_typ_100M"
        MMC_Param(346).ParDescr = "I typical of 100M"
        MMC_Param(347).defined = True
        MMC_Param(347).FUN = 8539 ' 0x215B
        MMC_Param(347).ParMnemo = "FUN_typ_30M"
        MMC_Param(347).ParDescr = "I typical of 30M"
        MMC_Param(348).defined = True
        MMC_Param(348).FUN = 8540 ' 0x215C
        MMC_Param(348).ParMnemo = "FUN_typ_10M"
        MMC_Param(348).ParDescr = "I typical of 10M"
        MMC_Param(349).defined = True
        MMC_Param(349).FUN = 8541 ' 0x215D
        MMC_Param(349).ParMnemo = "FUN_typ_3M"
        MMC_Param(349).ParDescr = "I typical of 3M"
        MMC_Param(350).defined = True
        MMC_Param(350).FUN = 8542 ' 0x215E
        MMC_Param(350).ParMnemo = "FUN_typ_HESW"
        MMC_Param(350).ParDescr = "I typical of HESW"
        MMC_Param(351).defined = True
        MMC_Param(351).FUN = 8543 ' 0x215F
        MMC_Param(351).ParMnemo = "FUN_typ_IND"
        MMC_Param(351).ParDescr = "I typical of IND"
        MMC_Param(352).defined = True
        MMC_Param(352).FUN = 8544 ' 0x2160
        MMC_Param(352).ParMnemo = "FUN_typ_SAF"
        MMC_Param(352).ParDescr = "I typical of SAF"
        MMC_Param(353).defined = True
        MMC_Param(353).FUN = 8545 ' 0x2161
        MMC_Param(353).ParMnemo = "FUN_typ_FLS"
        MMC_Param(353).ParDescr = "I typical of FLS"
        MMC_Param(354).defined = True
        MMC_Param(354).FUN = 8546 ' 0x2162
        MMC_Param(354).ParMnemo = "FUN_typ_ME"
        MMC_Param(354).ParDescr = "I typical of ME"
        MMC_Param(355).defined = True
        MMC_Param(355).FUN = 8547 ' 0x2163
        MMC_Param(355).ParMnemo = "FUN_typ_CHARGE"
        MMC_Param(355).ParDescr = "I typical of CHARGE"
        MMC_Param(356).defined = True
        MMC_Param(356).FUN = 8548 ' 0x2164
        MMC_Param(356).ParMnemo = "FUN_typ_15KV"
        MMC_Param(356).ParDescr = "I typical of 15KV"
        MMC_Param(357).defined = True
        MMC_Param(357).FUN = 8549 ' 0x2165
        MMC_Param(357).ParMnemo = "FUN_typ_LESW"
        MMC_Param(357).ParDescr = "I typical of LESW"
        MMC_Param(358).defined = True
        MMC_Param(358).FUN = 8550 ' 0x2166
        MMC_Param(358).ParMnemo = "FUN_typ_IN"
        MMC_Param(358).ParDescr = "I typical of IN"
        MMC_Param(359).defined = True
        MMC_Param(359).FUN = 8551 ' 0x2167
        MMC_Param(359).ParMnemo = "FUN_typ_OUT"
        MMC_Param(359).ParDescr = "I typical of OUT"
        MMC_Param(360).defined = True
        MMC_Param(360).FUN = 8552 ' 0x2168
        MMC_Param(360).ParMnemo = "FUN_typ_24S"
        MMC_Param(360).ParDescr = "I typical of 24S"
        MMC_Param(361).defined = True
        MMC_Param(361).FUN = 8553 ' 0x2169
        MMC_Param(361).ParMnemo = "FUN_typ_BEEP"
        MMC_Param(361).ParDescr = "I typical of BEEP"
        ' Indices 598 and 599 also appear with identical content in MTC_Param_Assignments.
        MMC_Param(598).defined = True
        MMC_Param(598).FUN = 8790 ' 0x2256
        MMC_Param(598).ParMnemo = "FUN_pcb_rev"
        MMC_Param(598).ParDescr = "pcb revision"
        MMC_Param(599).defined = True
        MMC_Param(599).FUN = 8791 ' 0x2257
        MMC_Param(599).ParMnemo = "FUN_pcb_nr"
        MMC_Param(599).ParDescr = "pcb number"
        ' Index 1054 (0x441E, low bits 0x41E = 1054) is the highest slot this routine writes, so
        ' MMC_Param needs an upper bound of at least 1054. The P0 raw @ 20mA entry at 1039 sits
        ' next to the P1 and P2 ones at 1040 and 1041 in the MTC table.
        MMC_Param(1039).defined = True
        MMC_Param(1039).FUN = 17423 ' 0x440F
        MMC_Param(1039).ParMnemo = "FUN_P0_20mA"
        MMC_Param(1039).ParDescr = "P0 raw @ 20mA"
        MMC_Param(1051).defined = True
        MMC_Param(1051).FUN = 5147 ' 0x141B
        MMC_Param(1051).ParMnemo = "FUN_P0_cali"
        MMC_Param(1051).ParDescr = "P0 calibrated"
        MMC_Param(1053).defined = True
        MMC_Param(1053).FUN = 17437 ' 0x441D
        MMC_Param(1053).ParMnemo = "FUN_P0_BS"
        MMC_Param(1053).ParDescr = "P0 begin scale"
        MMC_Param(1054).defined = True
        MMC_Param(1054).FUN = 17438 ' 0x441E
        MMC_Param(1054).ParMnemo = "FUN_P0_FS"
        MMC_Param(1054).ParDescr = "P0 full scale"
        ' 62 is the number of entries assigned above (9 + 6 + 4 + 15 + 2 + 20 + 2 + 4), not the
        ' highest index, which is 1054. Adding or removing an entry needs this count adjusted by
        ' hand, since nothing computes it.
        MMC_Param_max = 62

    End Sub
    ''' <summary>
    ''' Sets 64 entries of MTC_Param at indices from 30 up to 1066 and then stores that count in
    ''' MTC_Param_max. It follows the same rules as the MMC routine: existing slots are overwritten,
    ''' unlisted slots are left alone, and an array bound below 1066 throws partway through.
    ''' </summary>
    Sub MTC_Param_Assignments()

        ' The first nine entries, indices 30 to 57, match the MMC table's first nine in FUN,
        ' mnemonic and description.
        MTC_Param(30).defined = True
        MTC_Param(30).FUN = 4126 ' 0x101E
        MTC_Param(30).ParMnemo = "FUN_txstatus"
        MTC_Param(30).ParDescr = "status of module"
        MTC_Param(32).defined = True
        MTC_Param(32).FUN = 4128 ' 0x1020
        MTC_Param(32).ParMnemo = "FUN_mod_setup"
        MTC_Param(32).ParDescr = "module is setup"
        MTC_Param(33).defined = True
        MTC_Param(33).FUN = 4129 ' 0x1021
        MTC_Param(33).ParMnemo = "FUN_last_error"
        MTC_Param(33).ParDescr = "last serious error"
        MTC_Param(34).defined = True
        MTC_Param(34).FUN = 4130 ' 0x1022
        MTC_Param(34).ParMnemo = "FUN_is_reset"
        MTC_Param(34).ParDescr = "true: software reset"
        MTC_Param(38).defined = True
        MTC_Param(38).FUN = 8230 ' 0x2026
        MTC_Param(38).ParMnemo = "FUN_default_para"
        MTC_Param(38).ParDescr = "default parameters"
        MTC_Param(40).defined = True
        MTC_Param(40).FUN = 4136 ' 0x1028
        MTC_Param(40).ParMnemo = "FUN_ID_eeprom"
        MTC_Param(40).ParDescr = "ID stored in EEPROM"
        MTC_Param(42).defined = True
        MTC_Param(42).FUN = 8234 ' 0x202A
        MTC_Param(42).ParMnemo = "FUN_flash_ID"
        MTC_Param(42).ParDescr = "flash identity (by firmware)"
        MTC_Param(43).defined = True
        MTC_Param(43).FUN = 8235 ' 0x202B
        MTC_Param(43).ParMnemo = "FUN_flash_rev"
        MTC_Param(43).ParDescr = "flash revision (by firmware)"
        MTC_Param(57).defined = True
        MTC_Param(57).FUN = 12345 ' 0x3039
        MTC_Param(57).ParMnemo = "FUN_cpu_date"
        MTC_Param(57).ParDescr = "CPU: date of calibration"
        ' A block of six with a fixed layout: gain, offset, correction, calibrated, cal A and cal
        ' B at base+0 to base+5. Only the calibrated slot (423, 0x11A7) uses upper digit 1, and
        ' the others use 4.
        MTC_Param(420).defined = True
        MTC_Param(420).FUN = 16804 ' 0x41A4
        MTC_Param(420).ParMnemo = "FUN_T_back_gain"
        MTC_Param(420).ParDescr = "T back gain"
        MTC_Param(421).defined = True
        MTC_Param(421).FUN = 16805 ' 0x41A5
        MTC_Param(421).ParMnemo = "FUN_T_back_offset"
        MTC_Param(421).ParDescr = "T back offset"
        MTC_Param(422).defined = True
        MTC_Param(422).FUN = 16806 ' 0x41A6
        MTC_Param(422).ParMnemo = "FUN_T_back_corr"
        MTC_Param(422).ParDescr = "T back correction"
        MTC_Param(423).defined = True
        MTC_Param(423).FUN = 4519 ' 0x11A7
        MTC_Param(423).ParMnemo = "FUN_T_back_cali"
        MTC_Param(423).ParDescr = "T back calibrated"
        MTC_Param(424).defined = True
        MTC_Param(424).FUN = 16808 ' 0x41A8
        MTC_Param(424).ParMnemo = "FUN_T_back_cal_A"
        MTC_Param(424).ParDescr = "T back cal A"
        MTC_Param(425).defined = True
        MTC_Param(425).FUN = 16809 ' 0x41A9
        MTC_Param(425).ParMnemo = "FUN_T_back_cal_B"
        MTC_Param(425).ParDescr = "T back cal B"
        ' The front block repeats the back block's six-slot layout shifted by 10 indices (420 to
        ' 430). Each FUN also shifts by 10, e.g. 0x41A4 to 0x41AE, because the low bits follow the
        ' index.
        MTC_Param(430).defined = True
        MTC_Param(430).FUN = 16814 ' 0x41AE
        MTC_Param(430).ParMnemo = "FUN_T_front_gain"
        MTC_Param(430).ParDescr = "T front gain"
        MTC_Param(431).defined = True
        MTC_Param(431).FUN = 16815 ' 0x41AF
        MTC_Param(431).ParMnemo = "FUN_T_front_offset"
        MTC_Param(431).ParDescr = "T front offset"
        MTC_Param(432).defined = True
        MTC_Param(432).FUN = 16816 ' 0x41B0
        MTC_Param(432).ParMnemo = "FUN_T_front_corr"
        MTC_Param(432).ParDescr = "T front correction"
        MTC_Param(433).defined = True
        MTC_Param(433).FUN = 4529 ' 0x11B1
        MTC_Param(433).ParMnemo = "FUN_T_front_cali"
        MTC_Param(433).ParDescr = "T front calibrated"
        MTC_Param(434).defined = True
        MTC_Param(434).FUN = 16818 ' 0x41B2
        MTC_Param(434).ParMnemo = "FUN_T_front_cal_A"
        MTC_Param(434).ParDescr = "T front cal A"
        MTC_Param(435).defined = True
        MTC_Param(435).FUN = 16819 ' 0x41B3
        MTC_Param(435).ParMnemo = "FUN_T_front_cal_B"
        MTC_Param(435).ParDescr = "T front cal B"
        ' The base block is shifted another 10 (440). Again the calibrated slot at base+3, 443 =
        ' 0x11BB, carries upper digit 1.
        MTC_Param(440).defined = True
        MTC_Param(440).FUN = 16824 ' 0x41B8
        MTC_Param(440).ParMnemo = "FUN_T_base_gain"
        MTC_Param(440).ParDescr = "T base gain"
        MTC_Param(441).defined = True
        MTC_Param(441).FUN = 16825 ' 0x41B9
        MTC_Param(441).ParMnemo = "FUN_T_base_offset"
        MTC_Param(441).ParDescr = "T base offset"
        MTC_Param(442).defined = True
        MTC_Param(442).FUN = 16826 ' 0x41BA
        MTC_Param(442).ParMnemo = "FUN_T_base_corr"
        MTC_Param(442).ParDescr = "T base correction"
        MTC_Param(443).defined = True
        MTC_Param(443).FUN = 4539 ' 0x11BB
        MTC_Param(443).ParMnemo = "FUN_T_base_cali"
        MTC_Param(443).ParDescr = "T base calibrated"
        MTC_Param(444).defined = True
        MTC_Param(444).FUN = 16828 ' 0x41BC
        MTC_Param(444).ParMnemo = "FUN_T_base_cal_A"
        MTC_Param(444).ParDescr = "T base cal A"
        MTC_Param(445).defined = True
        MTC_Param(445).FUN = 16829 ' 0x41BD
        MTC_Param(445).ParMnemo = "FUN_T_base_cal_B"
        MTC_Param(445).ParDescr = "T base cal B"
        ' The mnemonics use cI and cD while the descriptions say Tn and Tv. The two strings are
        ' independent, so a search by mnemonic and one by description use different words for the
        ' same slot.
        MTC_Param(453).defined = True
        MTC_Param(453).FUN = 16837 ' 0x41C5
        MTC_Param(453).ParMnemo = "FUN_W_tube"
        MTC_Param(453).ParDescr = "W tube"
        MTC_Param(458).defined = True
        MTC_Param(458).FUN = 16842 ' 0x41CA
        MTC_Param(458).ParMnemo = "FUN_cP_tube"
        MTC_Param(458).ParDescr = "cP tube [°C]"
        MTC_Param(459).defined = True
        MTC_Param(459).FUN = 16843 ' 0x41CB
        MTC_Param(459).ParMnemo = "FUN_cI_tube"
        MTC_Param(459).ParDescr = "Tn tube [s]"
        MTC_Param(460).defined = True
        MTC_Param(460).FUN = 16844 ' 0x41CC
        MTC_Param(460).ParMnemo = "FUN_cD_tube"
        MTC_Param(460).ParDescr = "Tv tube [s]"
        ' The base set mirrors the tube set 12 indices higher: 453 to 465 for W, and 458/459/460
        ' to 470/471/472 for cP/cI/cD.
        MTC_Param(465).defined = True
        MTC_Param(465).FUN = 16849 ' 0x41D1
        MTC_Param(465).ParMnemo = "FUN_W_base"
        MTC_Param(465).ParDescr = "W base"
        MTC_Param(470).defined = True
        MTC_Param(470).FUN = 16854 ' 0x41D6
        MTC_Param(470).ParMnemo = "FUN_cP_base"
        MTC_Param(470).ParDescr = "cP base [°C]"
        MTC_Param(471).defined = True
        MTC_Param(471).FUN = 16855 ' 0x41D7
        MTC_Param(471).ParMnemo = "FUN_cI_base"
        MTC_Param(471).ParDescr = "Tn base [s]"
        MTC_Param(472).defined = True
        MTC_Param(472).FUN = 16856 ' 0x41D8
        MTC_Param(472).ParMnemo = "FUN_cD_base"
        MTC_Param(472).ParDescr = "Tv base [s]"
        MTC_Param(598).defined = True
        MTC_Param(598).FUN = 8790 ' 0x2256
        MTC_Param(598).ParMnemo = "FUN_pcb_rev"
        MTC_Param(598).ParDescr = "pcb revision"
        MTC_Param(599).defined = True
        MTC_Param(599).FUN = 8791 ' 0x2257
        MTC_Param(599).ParMnemo = "FUN_pcb_nr"
        MTC_Param(599).ParDescr = "pcb number"
        ' P1 and P2 calibrated values sit at 664 and 665 with upper digit 1.
        MTC_Param(664).defined = True
        MTC_Param(664).FUN = 4760 ' 0x1298
        MTC_Param(664).ParMnemo = "FUN_P1_cali"
        MTC_Param(664).ParDescr = "P1  calibrated"
        MTC_Param(665).defined = True
        MTC_Param(665).FUN = 4761 ' 0x1299
        MTC_Param(665).ParMnemo = "FUN_P2_cali"
        MTC_Param(665).ParDescr = "P2  calibrated"
        ' Begin-scale entries are at 887 and 888, and full-scale entries are 20 slots later at 907
        ' and 908. So for sensor n, BS is at 886+n and FS at 906+n.
        MTC_Param(887).defined = True
        MTC_Param(887).FUN = 17271 ' 0x4377
        MTC_Param(887).ParMnemo = "FUN_P1_BS"
        MTC_Param(887).ParDescr = "P1 begin scale"
        MTC_Param(888).defined = True
        MTC_Param(888).FUN = 17272 ' 0x4378
        MTC_Param(888).ParMnemo = "FUN_P2_BS"
        MTC_Param(888).ParDescr = "P2 begin scale"
        MTC_Param(907).defined = True
        MTC_Param(907).FUN = 17291 ' 0x438B
        MTC_Param(907).ParMnemo = "FUN_P1_FS"
        MTC_Param(907).ParDescr = "P1 full scale"
        MTC_Param(908).defined = True
        MTC_Param(908).FUN = 17292 ' 0x438C
        MTC_Param(908).ParMnemo = "FUN_P2_FS"
        MTC_Param(908).ParDescr = "P2 full scale"
        ' 5085 = 1*4096 + 989 = 0x13DD. As with the other yes/no parameters, the 0/1 meaning lives
        ' only in the description text.
        MTC_Param(989).defined = True
        MTC_Param(989).FUN = 5085 ' 0x13DD
        MTC_Param(989).ParMnemo = "FUN_cascade"
        MTC_Param(989).ParDescr = "cascade (0=no, 1=yes)"
        ' The tube block uses the same six-slot layout as the back, front and base blocks,
        ' starting at 994. The calibrated slot at 997 (0x13E5) carries upper digit 1.
        MTC_Param(994).defined = True
        MTC_Param(994).FUN = 17378 ' 0x43E2
        MTC_Param(994).ParMnemo = "FUN_T_tube_gain"
        MTC_Param(994).ParDescr = "T tube gain"
        MTC_Param(995).defined = True
        MTC_Param(995).FUN = 17379 ' 0x43E3
        MTC_Param(995).ParMnemo = "FUN_T_tube_offset"
        MTC_Param(995).ParDescr = "T tube offset"
        MTC_Param(996).defined = True
        MTC_Param(996).FUN = 17380 ' 0x43E4
        MTC_Param(996).ParMnemo = "FUN_T_tube_corr"
        MTC_Param(996).ParDescr = "T tube correction"
        MTC_Param(997).defined = True
        MTC_Param(997).FUN = 5093 ' 0x13E5
        MTC_Param(997).ParMnemo = "FUN_T_tube_cali"
        MTC_Param(997).ParDescr = "T tube calibrated"
        MTC_Param(998).defined = True
        MTC_Param(998).FUN = 17382 ' 0x43E6
        MTC_Param(998).ParMnemo = "FUN_T_tube_cal_A"
        MTC_Param(998).ParDescr = "T tube cal A"
        MTC_Param(999).defined = True
        MTC_Param(999).FUN = 17383 ' 0x43E7
        MTC_Param(999).ParMnemo = "FUN_T_tube_cal_B"
        MTC_Param(999).ParDescr = "T tube cal B"
        ' Four gains at 1027 to 1030 in the order T1, T2, B1, B2, then four calibrated values at
        ' 1031 to 1034 in the same order. Each calibrated slot is therefore its gain slot + 4,
        ' e.g. 1028 and 1032 for tube 2.
        MTC_Param(1027).defined = True
        MTC_Param(1027).FUN = 17411 ' 0x4403
        MTC_Param(1027).ParMnemo = "FUN_T1_CS_gain"
        MTC_Param(1027).ParDescr = "tube 1 gain"
        MTC_Param(1028).defined = True
        MTC_Param(1028).FUN = 17412 ' 0x4404
        MTC_Param(1028).ParMnemo = "FUN_T2_CS_gain"
        MTC_Param(1028).ParDescr = "tube 2 gain"
        MTC_Param(1029).defined = True
        MTC_Param(1029).FUN = 17413 ' 0x4405
        MTC_Param(1029).ParMnemo = "FUN_B1_CS_gain"
        MTC_Param(1029).ParDescr = "base 1 gain"
        MTC_Param(1030).defined = True
        MTC_Param(1030).FUN = 17414 ' 0x4406
        MTC_Param(1030).ParMnemo = "FUN_B2_CS_gain"
        MTC_Param(1030).ParDescr = "base 2 gain"
        MTC_Param(1031).defined = True
        MTC_Param(1031).FUN = 5127 ' 0x1407
        MTC_Param(1031).ParMnemo = "FUN_T1_CS_cali"
        MTC_Param(1031).ParDescr = "tube 1 calibrated"
        MTC_Param(1032).defined = True
        MTC_Param(1032).FUN = 5128 ' 0x1408
        MTC_Param(1032).ParMnemo = "FUN_T2_CS_cali"
        MTC_Param(1032).ParDescr = "tube 2 calibrated"
        MTC_Param(1033).defined = True
        MTC_Param(1033).FUN = 5129 ' 0x1409
        MTC_Param(1033).ParMnemo = "FUN_B1_CS_cali"
        MTC_Param(1033).ParDescr = "base 1 calibrated"
        MTC_Param(1034).defined = True
        MTC_Param(1034).FUN = 5130 ' 0x140A
        MTC_Param(1034).ParMnemo = "FUN_B2_CS_cali"
        MTC_Param(1034).ParDescr = "base 2 calibrated"
        ' P1 and P2 raw @ 20mA occupy 1040 and 1041, directly after the P0 entry at 1039 in the
        ' MMC table.
        MTC_Param(1040).defined = True
        MTC_Param(1040).FUN = 17424 ' 0x4410
        MTC_Param(1040).ParMnemo = "FUN_P1_20mA"
        MTC_Param(1040).ParDescr = "P1 raw @ 20mA"
        MTC_Param(1041).defined = True
        MTC_Param(1041).FUN = 17425 ' 0x4411
        MTC_Param(1041).ParMnemo = "FUN_P2_20mA"
        MTC_Param(1041).ParDescr = "P2 raw @ 20mA"
        ' The heat entries follow the tube and base controller pattern: cP, cI and cD at 1064 to
        ' 1066, with dW five slots earlier at 1059.
        MTC_Param(1059).defined = True
        MTC_Param(1059).FUN = 17443 ' 0x4423
        MTC_Param(1059).ParMnemo = "FUN_dW_heat"
        MTC_Param(1059).ParDescr = "dW heat [°C]"
        MTC_Param(1064).defined = True
        MTC_Param(1064).FUN = 17448 ' 0x4428
        MTC_Param(1064).ParMnemo = "FUN_cP_heat"
        MTC_Param(1064).ParDescr = "cP heat [°C]"
        MTC_Param(1065).defined = True
        MTC_Param(1065).FUN = 17449 ' 0x4429
        MTC_Param(1065).ParMnemo = "FUN_cI_heat"
        MTC_Param(1065).ParDescr = "Tn heat [s]"
        MTC_Param(1066).defined = True
        MTC_Param(1066).FUN = 17450 ' 0x442A
        MTC_Param(1066).ParMnemo = "FUN_cD_heat"
        MTC_Param(1066).ParDescr = "Tv heat [s]"
        ' 64 is the count of entries assigned above (9 + 18 + 8 + 2 + 2 + 4 + 1 + 6 + 8 + 2 + 4),
        ' while the highest index written is 1066. This value has to be updated by hand whenever
        ' an entry is added or removed.
        MTC_Param_max = 64

    End Sub

End Module
