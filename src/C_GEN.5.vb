' Declares the record layouts for parameters and fills SIP_Param, a table indexed by parameter
' number, with the definition of every parameter listed here. SIP_Param_Clear resets each slot to
' its default, so any index left out of the table reads as not defined. SIP_Param_Assignments then
' writes defined, FUN, a mnemonic and a one-line description into fixed slots, and it sets
' SIP_Param_max. Call order matters: clearing after assigning erases the table. Assigning without
' clearing first keeps whatever earlier code left in unassigned slots and in the valid, vInt32 and
' vSingle fields. Param_Header and VxPx_Record are declared here, but neither of these two methods
' uses them.
Partial Module C_GEN
#Region " PARAMETERS / PLAUSIBILITY / EXTREMAS DEFINITION"

    ''' <summary>
    ''' Holds one parameter: two flags, its FUN code, an integer and a float value slot, and the
    ''' text shown for it. SIP_Param_Assignments writes only defined, FUN, ParMnemo and ParDescr.
    ''' valid, vInt32 and vSingle keep whatever Array.Clear or other code put there.
    ''' </summary>
    Structure Param_Record
        Dim defined As Boolean          'has this param been defined in C_GEN?
        Dim valid As Boolean            'is this param copy valid

        ''' <summary>
        ''' In every entry set below, the low 12 bits of this code equal the array index and the top
        ''' hex digit is 1, 2, 3 or 4. For example, &amp;H3258 at index 600 has low part &amp;H258 =
        ''' 600. A new entry that breaks this pattern would be the only one that does.
        ''' </summary>
        Dim FUN As UInt16               'Funktionsnummer
        Dim vInt32 As Int32             'the parameter's value: integer
        Dim vSingle As Single             'the parameter's value: float

        ''' <summary>
        ''' Filled with strings beginning "FUN_" below. Mnemonics are written once per index and are
        ''' not checked for duplicates here.
        ''' </summary>
        Dim ParMnemo As String          'Mnemotechnic single word

        Dim ParDescr As String          'one line description

    End Structure

    'Param_Header defines the TypeSel value
    Structure Param_Header
        ''' <summary>
        ''' Same role as the defined flag in Param_Record. As a Boolean it starts False until code
        ''' sets it.
        ''' </summary>
        Dim defined As Boolean

        Dim TypeSel As UInt16
        Dim App_module As UInt16
        Dim App_release As UInt16
        Dim Backup_date As Date
        Dim company As String
        Dim signature As String
    End Structure


    ''' <summary>
    ''' Carries only a mnemonic and a description, the same pair as ParMnemo and ParDescr, but
    ''' without a function code or value slot.
    ''' </summary>
    Structure VxPx_Record
        Dim mnemo As String
        Dim descr As String      'one line description
    End Structure

    ''' <summary>
    ''' Array.Clear resets each element over the whole length, index 0 included: Booleans become
    ''' False, numbers 0 and strings Nothing. Run this before SIP_Param_Assignments so that indexes
    ''' the table skips (0, 2 to 29, 35, 646, 889 and others) read as defined = False. If SIP_Param
    ''' is Nothing, reading its Length throws before any clearing happens.
    ''' </summary>
    Public Sub SIP_Param_Clear()
        Array.Clear(SIP_Param, 0, SIP_Param.Length)
    End Sub

    ''' <summary>
    ''' Writes a fixed table, one With block per parameter, each setting the same four fields. Every
    ''' index must lie within SIP_Param, so the array needs an upper bound of at least 1041. Calling
    ''' it twice writes the same values to the same slots. Indexes are grouped by purpose: 1 to 57
    ''' module and CPU status, 600 to 605 module identity, 627 to 666 channel definitions and
    ''' calibration, 870 to 908 offsets and gains, 910 to 943 four controller channels, and 1040 to
    ''' 1041 raw current values.
    ''' </summary>
    Public Sub SIP_Param_Assignments()
        ' Index 1 is the only entry below 30. Index 0 is never assigned and stays at its cleared
        ' default.
        With SIP_Param(1)
            .defined = True
            .FUN = &H1001
            .ParMnemo = "FUN_machine"
            .ParDescr = "machine"
        End With

        ' Indexes 30 to 34 run consecutively. After them 35, 37, 39, 41 and 44 to 46 are skipped
        ' and remain undefined.
        With SIP_Param(30)
            .defined = True
            .FUN = &H101E
            .ParMnemo = "FUN_txstatus"
            .ParDescr = "status of module"
        End With

        With SIP_Param(31)
            .defined = True
            .FUN = &H101F
            .ParMnemo = "FUN_cpu_setup"
            .ParDescr = "cpu60 is setup"
        End With

        With SIP_Param(32)
            .defined = True
            .FUN = &H1020
            .ParMnemo = "FUN_mod_setup"
            .ParDescr = "module is setup"
        End With

        With SIP_Param(33)
            .defined = True
            .FUN = &H1021
            .ParMnemo = "FUN_last_error"
            .ParDescr = "last serious error"
        End With

        With SIP_Param(34)
            .defined = True
            .FUN = &H1022
            .ParMnemo = "FUN_is_reset"
            .ParDescr = "true: software reset"
        End With

        With SIP_Param(36)
            .defined = True
            .FUN = &H1024
            .ParMnemo = "FUN_service"
            .ParDescr = "enabled: service settings"
        End With

        ' From this entry onward the top hex digit of FUN changes among 1, 2, 3 and 4, while the
        ' low 12 bits still track the index: &H2026 gives &H026 = 38.
        With SIP_Param(38)
            .defined = True
            .FUN = &H2026
            .ParMnemo = "FUN_default_para"
            .ParDescr = "default parameters"
        End With

        With SIP_Param(40)
            .defined = True
            .FUN = &H1028
            .ParMnemo = "FUN_ID_eeprom"
            .ParDescr = "ID stored in EEPROM"
        End With

        With SIP_Param(42)
            .defined = True
            .FUN = &H202A
            .ParMnemo = "FUN_flash_ID"
            .ParDescr = "flash identity (by firmware)"
        End With

        With SIP_Param(43)
            .defined = True
            .FUN = &H202B
            .ParMnemo = "FUN_flash_rev"
            .ParDescr = "flash revision (by firmware)"
        End With

        With SIP_Param(47)
            .defined = True
            .FUN = &H202F
            .ParMnemo = "FUN_mod_batch"
            .ParDescr = "module: batch number"
        End With

        ' Calibration time and date sit at 56 and 57, both with top digit 3. Indexes 58 to 599 get
        ' no entry.
        With SIP_Param(56)
            .defined = True
            .FUN = &H3038
            .ParMnemo = "FUN_cpu_time"
            .ParDescr = "CPU: time of calibration"
        End With

        With SIP_Param(57)
            .defined = True
            .FUN = &H3039
            .ParMnemo = "FUN_cpu_date"
            .ParDescr = "CPU: date of calibration"
        End With

        ' Six consecutive module identity entries, 600 to 605, all with top digit 3. The code
        ' continues at 627.
        With SIP_Param(600)
            .defined = True
            .FUN = &H3258
            .ParMnemo = "FUN_Mod_serial"
            .ParDescr = "Module serial no"
        End With

        With SIP_Param(601)
            .defined = True
            .FUN = &H3259
            .ParMnemo = "FUN_Mod_unit"
            .ParDescr = "Module unit no"
        End With

        With SIP_Param(602)
            .defined = True
            .FUN = &H325A
            .ParMnemo = "FUN_Mod_setup_date"
            .ParDescr = "Module setup date"
        End With

        With SIP_Param(603)
            .defined = True
            .FUN = &H325B
            .ParMnemo = "FUN_Mod_setup_name"
            .ParDescr = "Module setup name"
        End With

        With SIP_Param(604)
            .defined = True
            .FUN = &H325C
            .ParMnemo = "FUN_Mod_cali_date"
            .ParDescr = "Module calibration date"
        End With

        With SIP_Param(605)
            .defined = True
            .FUN = &H325D
            .ParMnemo = "FUN_Mod_cali_name"
            .ParDescr = "Module calibration name"
        End With

        ' The definition block covers 627 to 645 in the order Tref, T1 to T16, P1, P2, which is 19
        ' entries. Channel Tn sits at 627 + n, so T5 is at 632.
        With SIP_Param(627)
            .defined = True
            .FUN = &H1273
            .ParMnemo = "FUN_Tref_def"
            .ParDescr = "Tref definition"
        End With

        With SIP_Param(628)
            .defined = True
            .FUN = &H1274
            .ParMnemo = "FUN_T1_def"
            .ParDescr = "T1  definition"
        End With

        With SIP_Param(629)
            .defined = True
            .FUN = &H1275
            .ParMnemo = "FUN_T2_def"
            .ParDescr = "T2  definition"
        End With

        With SIP_Param(630)
            .defined = True
            .FUN = &H1276
            .ParMnemo = "FUN_T3_def"
            .ParDescr = "T3  definition"
        End With

        With SIP_Param(631)
            .defined = True
            .FUN = &H1277
            .ParMnemo = "FUN_T4_def"
            .ParDescr = "T4  definition"
        End With

        With SIP_Param(632)
            .defined = True
            .FUN = &H1278
            .ParMnemo = "FUN_T5_def"
            .ParDescr = "T5  definition"
        End With

        With SIP_Param(633)
            .defined = True
            .FUN = &H1279
            .ParMnemo = "FUN_T6_def"
            .ParDescr = "T6  definition"
        End With

        With SIP_Param(634)
            .defined = True
            .FUN = &H127A
            .ParMnemo = "FUN_T7_def"
            .ParDescr = "T7  definition"
        End With

        With SIP_Param(635)
            .defined = True
            .FUN = &H127B
            .ParMnemo = "FUN_T8_def"
            .ParDescr = "T8  definition"
        End With

        With SIP_Param(636)
            .defined = True
            .FUN = &H127C
            .ParMnemo = "FUN_T9_def"
            .ParDescr = "T9  definition"
        End With

        With SIP_Param(637)
            .defined = True
            .FUN = &H127D
            .ParMnemo = "FUN_T10_def"
            .ParDescr = "T10 definition"
        End With

        With SIP_Param(638)
            .defined = True
            .FUN = &H127E
            .ParMnemo = "FUN_T11_def"
            .ParDescr = "T11 definition"
        End With

        With SIP_Param(639)
            .defined = True
            .FUN = &H127F
            .ParMnemo = "FUN_T12_def"
            .ParDescr = "T12 definition"
        End With

        With SIP_Param(640)
            .defined = True
            .FUN = &H1280
            .ParMnemo = "FUN_T13_def"
            .ParDescr = "T13 definition"
        End With

        With SIP_Param(641)
            .defined = True
            .FUN = &H1281
            .ParMnemo = "FUN_T14_def"
            .ParDescr = "T14 definition"
        End With

        With SIP_Param(642)
            .defined = True
            .FUN = &H1282
            .ParMnemo = "FUN_T15_def"
            .ParDescr = "T15 definition"
        End With

        With SIP_Param(643)
            .defined = True
            .FUN = &H1283
            .ParMnemo = "FUN_T16_def"
            .ParDescr = "T16 definition"
        End With

        ' The two P channels follow the 16 T channels directly in each block. Here they sit at 644
        ' and 645, and index 646 is skipped.
        With SIP_Param(644)
            .defined = True
            .FUN = &H1284
            .ParMnemo = "FUN_P1_def"
            .ParDescr = "P1  definition"
        End With

        With SIP_Param(645)
            .defined = True
            .FUN = &H1285
            .ParMnemo = "FUN_P2_def"
            .ParDescr = "P2  definition"
        End With

        ' The calibrated block repeats the definition order exactly 20 indexes later. For example,
        ' T5 definition at 632 maps to T5 calibrated at 652, and P2 at 645 maps to 665.
        With SIP_Param(647)
            .defined = True
            .FUN = &H1287
            .ParMnemo = "FUN_Tref_cali"
            .ParDescr = "Tref calibrated"
        End With

        With SIP_Param(648)
            .defined = True
            .FUN = &H1288
            .ParMnemo = "FUN_T1_cali"
            .ParDescr = "T1  calibrated"
        End With

        With SIP_Param(649)
            .defined = True
            .FUN = &H1289
            .ParMnemo = "FUN_T2_cali"
            .ParDescr = "T2  calibrated"
        End With

        With SIP_Param(650)
            .defined = True
            .FUN = &H128A
            .ParMnemo = "FUN_T3_cali"
            .ParDescr = "T3  calibrated"
        End With

        With SIP_Param(651)
            .defined = True
            .FUN = &H128B
            .ParMnemo = "FUN_T4_cali"
            .ParDescr = "T4  calibrated"
        End With


        With SIP_Param(652)
            .defined = True
            .FUN = &H128C
            .ParMnemo = "FUN_T5_cali"
            .ParDescr = "T5  calibrated"
        End With

        With SIP_Param(653)
            .defined = True
            .FUN = &H128D
            .ParMnemo = "FUN_T6_cali"
            .ParDescr = "T6  calibrated"
        End With

        With SIP_Param(654)
            .defined = True
            .FUN = &H128E
            .ParMnemo = "FUN_T7_cali"
            .ParDescr = "T7  calibrated"
        End With

        With SIP_Param(655)
            .defined = True
            .FUN = &H128F
            .ParMnemo = "FUN_T8_cali"
            .ParDescr = "T8  calibrated"
        End With

        With SIP_Param(656)
            .defined = True
            .FUN = &H1290
            .ParMnemo = "FUN_T9_cali"
            .ParDescr = "T9  calibrated"
        End With

        With SIP_Param(657)
            .defined = True
            .FUN = &H1291
            .ParMnemo = "FUN_T10_cali"
            .ParDescr = "T10 calibrated"
        End With

        With SIP_Param(658)
            .defined = True
            .FUN = &H1292
            .ParMnemo = "FUN_T11_cali"
            .ParDescr = "T11 calibrated"
        End With

        With SIP_Param(659)
            .defined = True
            .FUN = &H1293
            .ParMnemo = "FUN_T12_cali"
            .ParDescr = "T12 calibrated"
        End With

        With SIP_Param(660)
            .defined = True
            .FUN = &H1294
            .ParMnemo = "FUN_T13_cali"
            .ParDescr = "T13 calibrated"
        End With

        With SIP_Param(661)
            .defined = True
            .FUN = &H1295
            .ParMnemo = "FUN_T14_cali"
            .ParDescr = "T14 calibrated"
        End With

        With SIP_Param(662)
            .defined = True
            .FUN = &H1296
            .ParMnemo = "FUN_T15_cali"
            .ParDescr = "T15 calibrated"
        End With

        With SIP_Param(663)
            .defined = True
            .FUN = &H1297
            .ParMnemo = "FUN_T16_cali"
            .ParDescr = "T16 calibrated"
        End With

        With SIP_Param(664)
            .defined = True
            .FUN = &H1298
            .ParMnemo = "FUN_P1_cali"
            .ParDescr = "P1  calibrated"
        End With

        With SIP_Param(665)
            .defined = True
            .FUN = &H1299
            .ParMnemo = "FUN_P2_cali"
            .ParDescr = "P2  calibrated"
        End With

        ' Index 666 closes the calibrated block but has top digit 4, where 647 to 665 use 1. Its
        ' FUN is therefore &H429A, not &H129A.
        With SIP_Param(666)
            .defined = True
            .FUN = &H429A
            .ParMnemo = "FUN_Tref_fix"
            .ParDescr = "Tref fixed"
        End With

        ' The offset block starts at 870 in the same Tref, T1 to T16 order as above, so T5 offset
        ' is 870 + 5 = 875. The matching gain block repeats this layout 20 indexes later, starting
        ' at 890.
        With SIP_Param(870)
            .defined = True
            .FUN = &H4366
            .ParMnemo = "FUN_Tref_offset"
            .ParDescr = "Tref cal offset"
        End With

        With SIP_Param(871)
            .defined = True
            .FUN = &H4367
            .ParMnemo = "FUN_T1_offset"
            .ParDescr = "T1  cal offset"
        End With

        With SIP_Param(872)
            .defined = True
            .FUN = &H4368
            .ParMnemo = "FUN_T2_offset"
            .ParDescr = "T2  cal offset"
        End With

        With SIP_Param(873)
            .defined = True
            .FUN = &H4369
            .ParMnemo = "FUN_T3_offset"
            .ParDescr = "T3  cal offset"
        End With

        With SIP_Param(874)
            .defined = True
            .FUN = &H436A
            .ParMnemo = "FUN_T4_offset"
            .ParDescr = "T4  cal offset"
        End With

        With SIP_Param(875)
            .defined = True
            .FUN = &H436B
            .ParMnemo = "FUN_T5_offset"
            .ParDescr = "T5  cal offset"
        End With

        With SIP_Param(876)
            .defined = True
            .FUN = &H436C
            .ParMnemo = "FUN_T6_offset"
            .ParDescr = "T6  cal offset"
        End With

        With SIP_Param(877)
            .defined = True
            .FUN = &H436D
            .ParMnemo = "FUN_T7_offset"
            .ParDescr = "T7  cal offset"
        End With

        With SIP_Param(878)
            .defined = True
            .FUN = &H436E
            .ParMnemo = "FUN_T8_offset"
            .ParDescr = "T8  cal offset"
        End With

        With SIP_Param(879)
            .defined = True
            .FUN = &H436F
            .ParMnemo = "FUN_T9_offset"
            .ParDescr = "T9  cal offset"
        End With

        With SIP_Param(880)
            .defined = True
            .FUN = &H4370
            .ParMnemo = "FUN_T10_offset"
            .ParDescr = "T10 cal offset"
        End With

        With SIP_Param(881)
            .defined = True
            .FUN = &H4371
            .ParMnemo = "FUN_T11_offset"
            .ParDescr = "T11 cal offset"
        End With

        With SIP_Param(882)
            .defined = True
            .FUN = &H4372
            .ParMnemo = "FUN_T12_offset"
            .ParDescr = "T12 cal offset"
        End With

        With SIP_Param(883)
            .defined = True
            .FUN = &H4373
            .ParMnemo = "FUN_T13_offset"
            .ParDescr = "T13 cal offset"
        End With

        With SIP_Param(884)
            .defined = True
            .FUN = &H4374
            .ParMnemo = "FUN_T14_offset"
            .ParDescr = "T14 cal offset"
        End With

        With SIP_Param(885)
            .defined = True
            .FUN = &H4375
            .ParMnemo = "FUN_T15_offset"
            .ParDescr = "T15 cal offset"
        End With

        With SIP_Param(886)
            .defined = True
            .FUN = &H4376
            .ParMnemo = "FUN_T16_offset"
            .ParDescr = "T16 cal offset"
        End With

        ' For P1 and P2 this block holds a begin scale at 887 and 888 instead of an offset. The
        ' matching full scale values sit 20 further on, at 907 and 908.
        With SIP_Param(887)
            .defined = True
            .FUN = &H4377
            .ParMnemo = "FUN_P1_BS"
            .ParDescr = "P1 begin scale"
        End With

        With SIP_Param(888)
            .defined = True
            .FUN = &H4378
            .ParMnemo = "FUN_P2_BS"
            .ParDescr = "P2 begin scale"
        End With

        ' Index 889 is skipped. Gains run from 890 in the offset order, so T5 gain is 875 + 20 =
        ' 895.
        With SIP_Param(890)
            .defined = True
            .FUN = &H437A
            .ParMnemo = "FUN_Tref_gain"
            .ParDescr = "Tref cal gain"
        End With

        With SIP_Param(891)
            .defined = True
            .FUN = &H437B
            .ParMnemo = "FUN_T1_gain"
            .ParDescr = "T1  cal gain"
        End With

        With SIP_Param(892)
            .defined = True
            .FUN = &H437C
            .ParMnemo = "FUN_T2_gain"
            .ParDescr = "T2  cal gain"
        End With

        With SIP_Param(893)
            .defined = True
            .FUN = &H437D
            .ParMnemo = "FUN_T3_gain"
            .ParDescr = "T3  cal gain"
        End With

        With SIP_Param(894)
            .defined = True
            .FUN = &H437E
            .ParMnemo = "FUN_T4_gain"
            .ParDescr = "T4  cal gain"
        End With

        With SIP_Param(895)
            .defined = True
            .FUN = &H437F
            .ParMnemo = "FUN_T5_gain"
            .ParDescr = "T5  cal gain"
        End With

        With SIP_Param(896)
            .defined = True
            .FUN = &H4380
            .ParMnemo = "FUN_T6_gain"
            .ParDescr = "T6  cal gain"
        End With

        With SIP_Param(897)
            .defined = True
            .FUN = &H4381
            .ParMnemo = "FUN_T7_gain"
            .ParDescr = "T7  cal gain"
        End With

        With SIP_Param(898)
            .defined = True
            .FUN = &H4382
            .ParMnemo = "FUN_T8_gain"
            .ParDescr = "T8  cal gain"
        End With

        With SIP_Param(899)
            .defined = True
            .FUN = &H4383
            .ParMnemo = "FUN_T9_gain"
            .ParDescr = "T9  cal gain"
        End With

        With SIP_Param(900)
            .defined = True
            .FUN = &H4384
            .ParMnemo = "FUN_T10_gain"
            .ParDescr = "T10 cal gain"
        End With

        With SIP_Param(901)
            .defined = True
            .FUN = &H4385
            .ParMnemo = "FUN_T11_gain"
            .ParDescr = "T11 cal gain"
        End With

        With SIP_Param(902)
            .defined = True
            .FUN = &H4386
            .ParMnemo = "FUN_T12_gain"
            .ParDescr = "T12 cal gain"
        End With

        With SIP_Param(903)
            .defined = True
            .FUN = &H4387
            .ParMnemo = "FUN_T13_gain"
            .ParDescr = "T13 cal gain"
        End With

        With SIP_Param(904)
            .defined = True
            .FUN = &H4388
            .ParMnemo = "FUN_T14_gain"
            .ParDescr = "T14 cal gain"
        End With

        With SIP_Param(905)
            .defined = True
            .FUN = &H4389
            .ParMnemo = "FUN_T15_gain"
            .ParDescr = "T15 cal gain"
        End With

        With SIP_Param(906)
            .defined = True
            .FUN = &H438A
            .ParMnemo = "FUN_T16_gain"
            .ParDescr = "T16 cal gain"
        End With

        ' Full scale for P1 and P2 closes the gain block and pairs with the begin scale entries at
        ' 887 and 888.
        With SIP_Param(907)
            .defined = True
            .FUN = &H438B
            .ParMnemo = "FUN_P1_FS"
            .ParDescr = "P1 full scale"
        End With

        With SIP_Param(908)
            .defined = True
            .FUN = &H438C
            .ParMnemo = "FUN_P2_FS"
            .ParDescr = "P2 full scale"
        End With

        ' Controller settings for four channels occupy 910 to 943 in groups of four consecutive
        ' indexes: status, upper limit, lower limit, cP, Tn, Tv, increment and W iso. Channel c of
        ' a group sits at the group start plus c - 1. For example, the lower limit of channel 3 is
        ' 918 + 2 = 920.
        With SIP_Param(910)
            .defined = True
            .FUN = &H138E
            .ParMnemo = "FUN_C1_stat"
            .ParDescr = "C1 status (off,iso,dyn)"
        End With

        With SIP_Param(911)
            .defined = True
            .FUN = &H138F
            .ParMnemo = "FUN_C2_stat"
            .ParDescr = "C2 status (off,iso,dyn)"
        End With

        With SIP_Param(912)
            .defined = True
            .FUN = &H1390
            .ParMnemo = "FUN_C3_stat"
            .ParDescr = "C3 status (off,iso,dyn)"
        End With

        With SIP_Param(913)
            .defined = True
            .FUN = &H1391
            .ParMnemo = "FUN_C4_stat"
            .ParDescr = "C4 status (off,iso,dyn)"
        End With

        ' Upper limits begin at 914 and use top digit 2, while the status entries just before them
        ' use 1.
        With SIP_Param(914)
            .defined = True
            .FUN = &H2392
            .ParMnemo = "FUN_Ulim_1"
            .ParDescr = "upper limit 1 [°C]"
        End With

        With SIP_Param(915)
            .defined = True
            .FUN = &H2393
            .ParMnemo = "FUN_Ulim_2"
            .ParDescr = "upper limit 2 [°C]"
        End With

        With SIP_Param(916)
            .defined = True
            .FUN = &H2394
            .ParMnemo = "FUN_Ulim_3"
            .ParDescr = "upper limit 3 [°C]"
        End With

        With SIP_Param(917)
            .defined = True
            .FUN = &H2395
            .ParMnemo = "FUN_Ulim_4"
            .ParDescr = "upper limit 4 [°C]"
        End With

        ' Lower limits follow directly at 918 to 921. Index 922 is then skipped before the cP
        ' group.
        With SIP_Param(918)
            .defined = True
            .FUN = &H2396
            .ParMnemo = "FUN_Llim_1"
            .ParDescr = "lower limit 1 [°C]"
        End With

        With SIP_Param(919)
            .defined = True
            .FUN = &H2397
            .ParMnemo = "FUN_Llim_2"
            .ParDescr = "lower limit 2 [°C]"
        End With

        With SIP_Param(920)
            .defined = True
            .FUN = &H2398
            .ParMnemo = "FUN_Llim_3"
            .ParDescr = "lower limit 3 [°C]"
        End With

        With SIP_Param(921)
            .defined = True
            .FUN = &H2399
            .ParMnemo = "FUN_Llim_4"
            .ParDescr = "lower limit 4 [°C]"
        End With

        ' The cP group at 923 to 926 uses top digit 4, while the limits before it and the Tn and
        ' Tv groups after it use 2.
        With SIP_Param(923)
            .defined = True
            .FUN = &H439B
            .ParMnemo = "FUN_cP_1"
            .ParDescr = "cP ctrl 1 [°C]"
        End With

        With SIP_Param(924)
            .defined = True
            .FUN = &H439C
            .ParMnemo = "FUN_cP_2"
            .ParDescr = "cP ctrl 2 [°C]"
        End With

        With SIP_Param(925)
            .defined = True
            .FUN = &H439D
            .ParMnemo = "FUN_cP_3"
            .ParDescr = "cP ctrl 3 [°C]"
        End With

        With SIP_Param(926)
            .defined = True
            .FUN = &H439E
            .ParMnemo = "FUN_cP_4"
            .ParDescr = "cP ctrl 4 [°C]"
        End With

        ' From here the descriptions say Tn and Tv, while the mnemonics say cI and cD. Code that
        ' searches by text must match the right field, ParMnemo or ParDescr.
        With SIP_Param(927)
            .defined = True
            .FUN = &H239F
            .ParMnemo = "FUN_cI_1"
            .ParDescr = "Tn ctrl 1 [s]"
        End With

        With SIP_Param(928)
            .defined = True
            .FUN = &H23A0
            .ParMnemo = "FUN_cI_2"
            .ParDescr = "Tn ctrl 2 [s]"
        End With

        With SIP_Param(929)
            .defined = True
            .FUN = &H23A1
            .ParMnemo = "FUN_cI_3"
            .ParDescr = "Tn ctrl 3 [s]"
        End With

        With SIP_Param(930)
            .defined = True
            .FUN = &H23A2
            .ParMnemo = "FUN_cI_4"
            .ParDescr = "Tn ctrl 4 [s]"
        End With

        With SIP_Param(931)
            .defined = True
            .FUN = &H23A3
            .ParMnemo = "FUN_cD_1"
            .ParDescr = "Tv ctrl 1 [s]"
        End With

        With SIP_Param(932)
            .defined = True
            .FUN = &H23A4
            .ParMnemo = "FUN_cD_2"
            .ParDescr = "Tv ctrl 2 [s]"
        End With

        With SIP_Param(933)
            .defined = True
            .FUN = &H23A5
            .ParMnemo = "FUN_cD_3"
            .ParDescr = "Tv ctrl 3 [s]"
        End With

        With SIP_Param(934)
            .defined = True
            .FUN = &H23A6
            .ParMnemo = "FUN_cD_4"
            .ParDescr = "Tv ctrl 4 [s]"
        End With

        ' Index 935 is skipped, so the increment group starts at 936. W iso follows at 940 to 943.
        With SIP_Param(936)
            .defined = True
            .FUN = &H43A8
            .ParMnemo = "FUN_Incr_1"
            .ParDescr = "increment 1 [°C/s]"
        End With

        With SIP_Param(937)
            .defined = True
            .FUN = &H43A9
            .ParMnemo = "FUN_Incr_2"
            .ParDescr = "increment 2 [°C/s]"
        End With

        With SIP_Param(938)
            .defined = True
            .FUN = &H43AA
            .ParMnemo = "FUN_Incr_3"
            .ParDescr = "increment 3 [°C/s]"
        End With

        With SIP_Param(939)
            .defined = True
            .FUN = &H43AB
            .ParMnemo = "FUN_Incr_4"
            .ParDescr = "increment 4 [°C/s]"
        End With

        With SIP_Param(940)
            .defined = True
            .FUN = &H43AC
            .ParMnemo = "FUN_Wiso_1"
            .ParDescr = "W iso     1 [°C]"
        End With

        With SIP_Param(941)
            .defined = True
            .FUN = &H43AD
            .ParMnemo = "FUN_Wiso_2"
            .ParDescr = "W iso     2 [°C]"
        End With

        With SIP_Param(942)
            .defined = True
            .FUN = &H43AE
            .ParMnemo = "FUN_Wiso_3"
            .ParDescr = "W iso     3 [°C]"
        End With

        With SIP_Param(943)
            .defined = True
            .FUN = &H43AF
            .ParMnemo = "FUN_Wiso_4"
            .ParDescr = "W iso     4 [°C]"
        End With

        ' These two entries hold the highest indexes in the table. They are the reason SIP_Param
        ' must reach at least 1041, or this assignment throws IndexOutOfRangeException.
        With SIP_Param(1040)
            .defined = True
            .FUN = &H4410
            .ParMnemo = "FUN_P1_20mA"
            .ParDescr = "P1 raw @ 20mA"
        End With

        With SIP_Param(1041)
            .defined = True
            .FUN = &H4411
            .ParMnemo = "FUN_P2_20mA"
            .ParDescr = "P2 raw @ 20mA"
        End With

        ' 131 is the number of entries written above, not the highest index (1041). By block: 12
        ' from 1 to 47, 2 at 56 to 57, 6 at 600 to 605, 19 definitions, 20 calibrated, 19 offsets,
        ' 19 gains, 12 status and limits, 12 cP, Tn and Tv, 8 increment and W iso, and 2 raw
        ' values. Adding or removing an entry changes that count, and this value no longer matches
        ' it unless it is updated.
        SIP_Param_max = 131     'limit to reactivate other param indeces

    End Sub


#End Region

End Module
