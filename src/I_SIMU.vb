' Simulates the controller modules on the CAN bus by keeping their parameters in the local image
' that SetFun and GetFun use. Init_Simulated_TORRIREL seeds module 16 on networks 0 to 4 with
' starting values and sets the master slot that the read pass uses. Each CAN_ReadBuffer_Simulated
' pass first calls CAN_SYNC_Simulated, which copies one of five rotating parameters across the
' module slots of network 1 and builds a frame in I_CAN.UcanRx. It then calls CAN_Read_Processing.
' Once the refresh_temperature deadline has passed, it also steps a simple temperature model for
' units 1 to 4, writes readings and recorder statistics back, and raises the refresh flags.
' GetCAN_simulated answers a single parameter read from the same image, and get_FUN_typ and
' get_FUN_len derive a parameter's value type and frame length from its number.
Option Strict Off
Option Explicit On

Imports TELBENO.My.Resources
Module I_SIMU
    ''' <summary>
    ''' Step of the five-step SYNC rotation; CAN_SYNC_Simulated reads it to pick the parameter and
    ''' stores the next step, so it stays within 0 to 4.
    ''' </summary>
    Private Sim_sync_cnt As Integer
    ''' <summary>
    ''' Module slot passed to CAN_SYNC_Simulated on each read pass; it is 0 until
    ''' Init_Simulated_TORRIREL sets it to 16.
    ''' </summary>
    Private Sim_master_mi As Integer
    ''' <summary>
    ''' One flag per module slot 0 to 127; Init_Simulated_TORRIREL clears all of them and then sets
    ''' only slot 16.
    ''' </summary>
    Private Simulate_modul(127) As Boolean
    ''' <summary>
    ''' Tick deadline for the next temperature step; it starts at 0, so the first read pass runs the
    ''' model.
    ''' </summary>
    Private refresh_temperature As Long
    ' Units A to D are 1 to 4; a sensor status of 0 means no alarm.
    Public Const NO_MAX_MODULS As Integer = 4
    Public Const ALM_OK As Byte = 0

    ''' <summary>
    ''' Writes one fixed set of starting values into module 16 for mi 0 to 4, so units 1 to 4 read
    ''' by CAN_ReadBuffer_Simulated find their parameters there. Each value reaches SetFun boxed as
    ''' Object with its literal's type: UShort for the first, Integer for whole numbers and Double
    ''' for decimals.
    ''' </summary>
    Public Sub Init_Simulated_TORRIREL()

        Dim mod_i, mi As Integer

        For mod_i = 0 To 127
            Simulate_modul(mod_i) = False
        Next

        ' The range 16 To 16 runs once; a wider range would seed more slots, and Sim_master_mi
        ' would end on the last one.
        For mod_i = 16 To 16
            Sim_master_mi = mod_i
            Simulate_modul(mod_i) = True
            For mi = 0 To 4

                'calibration
                SetFun(mi, mod_i, 4097, CObj(CUShort(14)))              'control
                ' Parameter numbers carry their value size: 4126 And 28672 is 4096, so get_FUN_typ
                ' calls it type 2 with one value byte; the 8230 group gives type 4, the 12344
                ' group type 6 and the 17050 group type 8.
                SetFun(mi, mod_i, 4126, CObj(16))                       'tset
                SetFun(mi, mod_i, 4127, CObj(1))                        'fan speed
                SetFun(mi, mod_i, 4128, CObj(1))                        'loop
                SetFun(mi, mod_i, 4129, CObj(196))                      'deadband
                SetFun(mi, mod_i, 4130, CObj(0))                        'fan auto
                SetFun(mi, mod_i, 4132, CObj(0))                        'FTC ?
                SetFun(mi, mod_i, 8230, CObj(0))                        'Cooling mode: 0-intl choice,1-heat only,2-cool only,3-HC
                SetFun(mi, mod_i, 4136, CObj(0))                        'date start calibration
                'temperature control parameter (0-F,1-C)
                SetFun(mi, mod_i, 8234, CObj(13056))
                SetFun(mi, mod_i, 8235, CObj(6424))                     'incr power
                SetFun(mi, mod_i, 8239, CObj(0))
                SetFun(mi, mod_i, 12344, CObj(0))
                SetFun(mi, mod_i, 12345, CObj(0))
                SetFun(mi, mod_i, 12888, CObj(14002))                   'summer-winter limit, low temp
                SetFun(mi, mod_i, 12889, CObj(1))                       'summer-winter status. 1-winter,2-summer
                SetFun(mi, mod_i, 12890, CObj(43570))                   'low winter limit
                SetFun(mi, mod_i, 12891, CObj(538985283))
                SetFun(mi, mod_i, 12892, CObj(43572))                   'low summer limit
                SetFun(mi, mod_i, 12893, CObj(538985283))
                SetFun(mi, mod_i, 4723, CObj(2))                        'max val table
                SetFun(mi, mod_i, 4724, CObj(3))                        'max val table
                SetFun(mi, mod_i, 4725, CObj(3))                        'max val table
                SetFun(mi, mod_i, 4726, CObj(3))                        'max val table
                SetFun(mi, mod_i, 4727, CObj(3))                        'max val table
                SetFun(mi, mod_i, 4728, CObj(3))                        'max val table
                SetFun(mi, mod_i, 4729, CObj(3))                        'max val table
                SetFun(mi, mod_i, 4730, CObj(3))                        'max val table
                SetFun(mi, mod_i, 4731, CObj(3))                        'max val table
                SetFun(mi, mod_i, 4732, CObj(3))                        'max val table
                SetFun(mi, mod_i, 4733, CObj(3))                        'max val table
                SetFun(mi, mod_i, 4734, CObj(3))                        'max val table
                SetFun(mi, mod_i, 4735, CObj(3))                        'max val table
                SetFun(mi, mod_i, 4736, CObj(3))                        'max val table
                SetFun(mi, mod_i, 4737, CObj(3))                        'max val table
                SetFun(mi, mod_i, 4738, CObj(3))                        'max val table
                SetFun(mi, mod_i, 4739, CObj(3))                        'max val table
                SetFun(mi, mod_i, 4740, CObj(6))                        'max val table
                SetFun(mi, mod_i, 4741, CObj(6))                        'max val table
                ' The run of numbers skips 4742, so that slot keeps whatever value it already
                ' held.
                SetFun(mi, mod_i, 4743, CObj(4))                        'max val table
                SetFun(mi, mod_i, 4744, CObj(3))                        'max val table
                SetFun(mi, mod_i, 4745, CObj(3))                        'max val table
                SetFun(mi, mod_i, 4746, CObj(3))                        'max val table
                SetFun(mi, mod_i, 4747, CObj(3))                        'max val table
                SetFun(mi, mod_i, 4748, CObj(3))                        'max val table
                SetFun(mi, mod_i, 4749, CObj(3))                        'max val table
                SetFun(mi, mod_i, 4750, CObj(3))                        'max val table
                SetFun(mi, mod_i, 4751, CObj(3))                        'max val table
                SetFun(mi, mod_i, 4752, CObj(3))                        'max val table
                SetFun(mi, mod_i, 4753, CObj(3))                        'max val table
                SetFun(mi, mod_i, 4754, CObj(3))                        'max val table
                SetFun(mi, mod_i, 4755, CObj(3))                        'max val table
                SetFun(mi, mod_i, 4756, CObj(3))                        'max val table
                SetFun(mi, mod_i, 4757, CObj(3))                        'max val table
                SetFun(mi, mod_i, 4758, CObj(3))                        'max val table
                SetFun(mi, mod_i, 4759, CObj(3))                        'max val table
                SetFun(mi, mod_i, 4760, CObj(3))                        'max val table
                SetFun(mi, mod_i, 4761, CObj(3))                        'max val table
                'inputs
                SetFun(mi, mod_i, 17050, CObj(20))                      'pressurestat
                SetFun(mi, mod_i, 17254, CObj(257.1251))                'hot water boiler temp
                SetFun(mi, mod_i, 17255, CObj(1132.9))                  'Output connection for audit display
                SetFun(mi, mod_i, 17256, CObj(1132.9))
                SetFun(mi, mod_i, 17257, CObj(1132.9))
                SetFun(mi, mod_i, 17258, CObj(1132.9))
                SetFun(mi, mod_i, 17259, CObj(1132.9))
                SetFun(mi, mod_i, 17260, CObj(1132.9))
                SetFun(mi, mod_i, 17261, CObj(1132.9))
                SetFun(mi, mod_i, 17262, CObj(1132.9))                  'Output connection for audit display
                SetFun(mi, mod_i, 17263, CObj(1132.9))
                SetFun(mi, mod_i, 17264, CObj(1132.9))
                SetFun(mi, mod_i, 17265, CObj(1132.9))
                SetFun(mi, mod_i, 17266, CObj(1132.9))
                SetFun(mi, mod_i, 17267, CObj(1132.9))
                SetFun(mi, mod_i, 17268, CObj(1132.9))
                SetFun(mi, mod_i, 17269, CObj(1132.9))
                SetFun(mi, mod_i, 17270, CObj(1132.9))                  'Output connection for audit display
                SetFun(mi, mod_i, 17271, CObj(0))                       'Compressor delay
                SetFun(mi, mod_i, 17272, CObj(0))                       'Heating delay
                ' 17273 is skipped in this run and is left as it was.
                SetFun(mi, mod_i, 17274, CObj(308.4408))
                SetFun(mi, mod_i, 17275, CObj(45.2673))
                SetFun(mi, mod_i, 17276, CObj(45.2673))
                SetFun(mi, mod_i, 17277, CObj(45.2673))
                SetFun(mi, mod_i, 17278, CObj(45.2673))
                SetFun(mi, mod_i, 17279, CObj(45.2673))
                SetFun(mi, mod_i, 17280, CObj(45.2673))
                SetFun(mi, mod_i, 17281, CObj(45.2673))
                SetFun(mi, mod_i, 17282, CObj(45.2673))
                SetFun(mi, mod_i, 17283, CObj(45.2673))
                SetFun(mi, mod_i, 17284, CObj(45.2673))
                SetFun(mi, mod_i, 17285, CObj(45.2673))
                SetFun(mi, mod_i, 17286, CObj(45.2673))
                SetFun(mi, mod_i, 17287, CObj(45.2673))
                SetFun(mi, mod_i, 17288, CObj(45.2673))
                SetFun(mi, mod_i, 17289, CObj(45.2673))
                SetFun(mi, mod_i, 17290, CObj(45.2673))
                SetFun(mi, mod_i, 17291, CObj(10))
                SetFun(mi, mod_i, 17292, CObj(10))                      'sampling rate

                'alarms
                SetFun(mi, mod_i, 5006, CObj(2))                        'alarm overhead
                SetFun(mi, mod_i, 5007, CObj(2))                        'alarm overhead
                SetFun(mi, mod_i, 5008, CObj(2))                        'alarm overhead
                SetFun(mi, mod_i, 5009, CObj(2))                        'alarm overhead
                SetFun(mi, mod_i, 9106, CObj(350))                      'low alarm overhead
                SetFun(mi, mod_i, 9107, CObj(100))                      'low alarm overhead
                SetFun(mi, mod_i, 9108, CObj(350))                      'low alarm overhead
                SetFun(mi, mod_i, 9109, CObj(160))                      'low alarm overhead
                ' 9110 falls in the type 4 group; read through the 16-bit branch of
                ' GetCAN_simulated, -20 goes out as the two bytes 255 and 236.
                SetFun(mi, mod_i, 9110, CObj(-20))                      'low alarm overhead
                SetFun(mi, mod_i, 9111, CObj(-5))                       'low alarm overhead
                SetFun(mi, mod_i, 9112, CObj(0))                        'low alarm overhead
                SetFun(mi, mod_i, 9113, CObj(-20))                      'low alarm overhead
                SetFun(mi, mod_i, 17307, CObj(2))
                SetFun(mi, mod_i, 17308, CObj(3))
                SetFun(mi, mod_i, 17309, CObj(4))
                SetFun(mi, mod_i, 17310, CObj(5))                       'CwjI - general alarm
                ' reset timers

                SetFun(mi, mod_i, 9119, CObj(0))                        'global canc timer
                SetFun(mi, mod_i, 9120, CObj(0))                        'global canc timer
                SetFun(mi, mod_i, 9121, CObj(0))                        'global canc timer
                SetFun(mi, mod_i, 9122, CObj(0))                        'global canc timer
                SetFun(mi, mod_i, 9123, CObj(0))                        'global canc timer
                SetFun(mi, mod_i, 9124, CObj(0))                        'global canc timer
                SetFun(mi, mod_i, 9125, CObj(0))                        'global canc timer
                SetFun(mi, mod_i, 9126, CObj(0))                        'global canc timer

                'sensors
                SetFun(mi, mod_i, 17320, CObj(0.0208))
                SetFun(mi, mod_i, 17321, CObj(0.0208))
                SetFun(mi, mod_i, 17322, CObj(0.0417))
                SetFun(mi, mod_i, 17323, CObj(0.025))
                SetFun(mi, mod_i, 17324, CObj(120))                     'deg/sec heat
                SetFun(mi, mod_i, 17325, CObj(90))
                SetFun(mi, mod_i, 17326, CObj(250))
                SetFun(mi, mod_i, 17327, CObj(150))                     'deg/sec cool

                'power
                SetFun(mi, mod_i, 17424, CObj(3605))                    'power limit in watts
                SetFun(mi, mod_i, 17425, CObj(3610))
            Next mi
        Next mod_i


    End Sub
    ''' <summary>
    ''' Each call marks the bus used, renews the expiry and feeds a simulated SYNC frame to
    ''' CAN_Read_Processing; once the deadline has passed, it also steps the model and triggers
    ''' Data_Acquisition.
    ''' </summary>
    Public Sub CAN_ReadBuffer_Simulated()
        Dim fun As Integer
        Dim Tmax As Single
        Dim Tmin As Single
        Dim inc_fun As Single
        Dim Tset As Single
        Dim ctrl As Integer
        Dim delta_T As Single
        Dim Tval As Single
        Dim mi As Integer
        Dim temp_display As Integer
        Dim gi As Integer
        Dim dYdt As Single
        Dim res As Single
        Dim temp_alarm As Boolean
        Dim inetK As Integer
        Dim CoolM As Integer

        ' A runtime error skips only the failing statement and the pass carries on, so a bad index
        ' leaves that value unchanged instead of ending the read.
        On Error Resume Next

        CAN.used = True
        ' Renewed on every pass, so the expiry keeps moving ahead for as long as the simulation
        ' keeps calling.
        CAN.expired = RealTime(10)

        ' The simulated module's SYNC frame arrives on each read pass, as the real one would.
        CAN_SYNC_Simulated(Sim_master_mi)
        ' Runs after CAN_SYNC_Simulated has refreshed I_CAN.UcanRx and the copied parameter
        ' values.
        CAN_Read_Processing()

        ' refresh_temperature holds a RealTime(0.5) result and is compared with Now.Ticks; until
        ' that time passes, the model, Data_Acquisition and the refresh flags are all skipped.
        If refresh_temperature < Now.Ticks Then
            refresh_temperature = RealTime(0.5)

            ' Only units 1 to 4 are stepped; the values Init seeded for network 0 are never read
            ' here.
            For inetK = 1 To NO_MAX_MODULS

                ' The active controller index picks one of the four parameter sets and also serves
                ' as the item index whose fun_Y holds the controlled temperature.
                ctrl = S8_FILE.Hmach(inetK).myCtrl

                fun = S8_FILE.Hitem(inetK, ctrl).fun_Y

                Tval = I_CAN.GetFun(inetK, 16, fun)

                ' Only ctrl 0 to 3 load values; for any other ctrl the locals keep what the
                ' previous unit loaded, or 0 for the first unit of the call.
                Select Case ctrl

                    Case 0
                        CoolM = GetFunInt(inetK, 16, FUN_C1_stat)
                        Tmin = GetFunInt(inetK, 16, FUN_Llim_1)
                        Tmax = GetFunInt(inetK, 16, FUN_Ulim_1)
                        Tset = I_CAN.GetFun(inetK, 16, FUN_Wiso_1)
                        delta_T = GetFun(inetK, 16, FUN_Wdyn_1)
                        inc_fun = I_CAN.GetFun(inetK, 16, FUN_Incr_1)

                    Case 1
                        CoolM = GetFunInt(inetK, 16, FUN_C2_stat)
                        Tmin = GetFunInt(inetK, 16, FUN_Llim_2)
                        Tmax = GetFunInt(inetK, 16, FUN_Ulim_2)
                        Tset = I_CAN.GetFun(inetK, 16, FUN_Wiso_2)
                        delta_T = GetFun(inetK, 16, FUN_Wdyn_2)
                        inc_fun = I_CAN.GetFun(inetK, 16, FUN_Incr_2)

                    Case 2
                        CoolM = GetFunInt(inetK, 16, FUN_C3_stat)
                        Tmin = GetFunInt(inetK, 16, FUN_Llim_3)
                        Tmax = GetFunInt(inetK, 16, FUN_Ulim_3)
                        Tset = I_CAN.GetFun(inetK, 16, FUN_Wiso_3)
                        delta_T = GetFun(inetK, 16, FUN_Wdyn_3)
                        inc_fun = I_CAN.GetFun(inetK, 16, FUN_Incr_3)

                    Case 3
                        CoolM = GetFunInt(inetK, 16, FUN_C4_stat)
                        Tmin = GetFunInt(inetK, 16, FUN_Llim_4)
                        Tmax = GetFunInt(inetK, 16, FUN_Ulim_4)
                        Tset = I_CAN.GetFun(inetK, 16, FUN_Wiso_4)
                        delta_T = GetFun(inetK, 16, FUN_Wdyn_4)
                        inc_fun = I_CAN.GetFun(inetK, 16, FUN_Incr_4)

                End Select
                ' A reading outside the Tmin to Tmax band forces mode 1, which the next block
                ' turns into the fixed 21.4 target.
                If Tval > Tmax Or Tval < Tmin Then
                    CoolM = 1
                End If

                ' Mode 1 or below gives a fixed target of 21.4 and mode 2 uses Tset. Mode 3 ramps
                ' by inc_fun and switches to mode 2 once it passes Tset: delta_T 19.8, inc_fun 0.5
                ' and Tset 20 give 20.3, clamped to 20. With inc_fun 0 the ramp neither moves nor
                ' ends, and modes above 3 keep delta_T as read.
                If CoolM <= 1 Then
                    delta_T = 21.4
                ElseIf CoolM = 2 Then
                    If delta_T <> Tset Then delta_T = Tset

                ElseIf CoolM = 3 Then
                    delta_T = delta_T + inc_fun

                    If inc_fun > 0 Then
                        If delta_T > Tset Then
                            delta_T = Tset
                            CoolM = 2
                        End If
                    ElseIf inc_fun < 0 Then
                        If delta_T < Tset Then
                            delta_T = Tset
                            CoolM = 2
                        End If
                    End If
                End If

                ' These arrays are indexed by ctrl, not by unit, so after the loop they hold the
                ' values of the last unit processed for each ctrl.
                Cx_stat(ctrl) = CoolM
                Cx_Wiso(ctrl) = Tset
                Cx_Incr(ctrl) = inc_fun

                ' Storing the mode and the target lets the mode 3 ramp continue on the next step
                ' from FUN_Wdyn.
                Select Case ctrl
                    Case 0
                        SetFun(inetK, 16, FUN_C1_stat, CObj(CoolM))
                        SetFun(inetK, 16, FUN_Wdyn_1, CObj(delta_T))

                    Case 1
                        SetFun(inetK, 16, FUN_C2_stat, CObj(CoolM))
                        SetFun(inetK, 16, FUN_Wdyn_2, CObj(delta_T))

                    Case 2
                        SetFun(inetK, 16, FUN_C3_stat, CObj(CoolM))
                        SetFun(inetK, 16, FUN_Wdyn_3, CObj(delta_T))

                    Case 3
                        SetFun(inetK, 16, FUN_C4_stat, CObj(CoolM))
                        SetFun(inetK, 16, FUN_Wdyn_4, CObj(delta_T))
                End Select

                ' First-order lag that closes a tenth of the gap per step: Tval 15 with target
                ' 21.4 gives res 6.4, so the new Tval is 15.64.
                res = delta_T - Tval
                Tval = Tval + res / 10
                SetFun(inetK, 16, S8_FILE.Hitem(inetK, ctrl).fun_Y, CObj(Tval))
                ' Each item of the unit is recomputed from the new Tval; res keeps the item's
                ' previous value so that the change per step can be recorded.
                For gi = 0 To S8_FILE.NO_MAX_ITM - 1

                    temp_alarm = False

                    fun = S8_FILE.Hitem(inetK, gi).fun_Y

                    res = GetFun(inetK, 16, fun)
                    ' itype 1 copies Tval, itype 2 sits 0.15 below it and itype 3 sits gi/10 above
                    ' it, so item 3 gets Tval + 0.3.
                    If S8_FILE.Hitem(inetK, gi).itype = 1 Then 'TSi
                        temp_alarm = True
                        dYdt = Tval
                        SetFun(inetK, 16, fun, CObj(dYdt))
                    ElseIf S8_FILE.Hitem(inetK, gi).itype = 2 Then 'TSe
                        temp_alarm = True
                        dYdt = Tval - 0.15
                        SetFun(inetK, 16, fun, CObj(dYdt))
                    ElseIf S8_FILE.Hitem(inetK, gi).itype = 3 Then 'TSi2
                        temp_alarm = True
                        dYdt = Tval + gi / 10
                        SetFun(inetK, 16, fun, CObj(dYdt))
                    ElseIf S8_FILE.Hitem(inetK, gi).itype = 4 Then 'PIcm
                        temp_alarm = True
                        temp_display = S8_FILE.Hitem(inetK, gi).icrec
                        ' For the itype 4 item, icrec 16 takes the first 20 mA input as its
                        ' target, and any other icrec takes 0.98 times the second.
                        If temp_display = 16 Then
                            dYdt = GetFun(inetK, 16, FUN_P1_20mA)
                        Else
                            dYdt = (0.98 * GetFun(inetK, 16, FUN_P2_20mA))
                        End If
                        ' The target drops to 0 outside the window from 0.2*Tset+20 to
                        ' 0.5*Tset+20; with Tset 16 that window is 23.2 to 28.
                        If Tval < (0.2 * Tset + 20) Then
                            dYdt = 0
                        End If
                        If Tval > (0.5 * Tset + 20) Then
                            dYdt = 0
                        End If
                        ' delta_T serves as scratch here, after the controller target was already
                        ' written back; the value moves 1/50 of the way toward the target, so from
                        ' 0 toward 10 it becomes 0.2.
                        delta_T = dYdt - res
                        dYdt = res + delta_T / 50
                        SetFun(inetK, 16, fun, CObj(dYdt))
                    End If
                    ' The status of every item is cleared to 0, whatever its type.
                    fun = S8_FILE.Hitem(inetK, gi).fun_stat
                    SetFun(inetK, 16, fun, CObj(CSng(0)))

                    ' Only itypes 1 to 4 feed the recorder statistics, keyed by the item's icrec
                    ' slot, so items that share an icrec add to the same totals.
                    If temp_alarm Then
                        temp_display = S8_FILE.Hitem(inetK, gi).icrec
                        tCRec(inetK).vStatus(temp_display) = ALM_OK

                        ' vMax only rises, and valid_max is set only when a new maximum is
                        ' recorded.
                        If tCRec(inetK).vMax(temp_display) < dYdt Then
                            tCRec(inetK).vMax(temp_display) = dYdt

                            tCRec(inetK).valid_max(temp_display) = True
                        End If

                        ' vMean accumulates a sum and cnt_mean counts the additions; vdYdt is this
                        ' step's change, the new value minus res.
                        tCRec(inetK).vMean(temp_display) = tCRec(inetK).vMean(temp_display) + CSng(dYdt)
                        tCRec(inetK).vdYdt(temp_display) = dYdt - res
                        tCRec(inetK).valid_mean(temp_display) = True
                        tCRec(inetK).valid_dYdt(temp_display) = True
                        tCRec(inetK).cnt_mean(temp_display) = tCRec(inetK).cnt_mean(temp_display) + 1

                    End If

                Next gi


            Next inetK
            ' Runs once all four units have been stepped, and then the five refresh flags are
            ' raised together.
            Data_Acquisition()
            do_refresh_Data = True
            do_refresh_Actual = True
            do_refresh_Program = True
            do_refresh_Recorder = True
            do_refresh_Controller = True
        End If


    End Sub
    ''' <summary>
    ''' Builds one simulated receive frame in I_CAN.UcanRx for module slot mi, rotating through five
    ''' parameters over successive calls. Before building it, the chosen parameter's value is copied
    ''' from slot mi to the other slots of network 1.
    ''' </summary>
    Public Sub CAN_SYNC_Simulated(ByVal mi As Integer)
        Dim txt1 As String
        Dim fun As Integer
        Dim IFUN1 As Integer
        Dim vpic As Integer
        Dim gi As Integer
        Dim SINTX(4) As Byte
        Dim decIn As Integer
        Dim m_time As Long
        Dim inet As Integer
        Dim g As Integer
        Dim ga As Integer

        On Error Resume Next

        m_time = RealTime(1)       'system to be used for optimization
        ' mi splits into inet (mi Mod 8) and group gi (mi / 8 truncated), so 16 gives inet 0 and
        ' gi 2, the reverse of gInet + 8*gModul in GetCAN_simulated.
        inet = mi Mod 8
        gi = Int(mi / 8)
        vpic = Sim_sync_cnt
        ' Cases 0 to 4 map to five parameters, and because Sim_sync_cnt never leaves that range,
        ' fun is always set.
        Select Case vpic

            Case 0 'megaplex

                fun = 4097

            Case 1
                fun = 12888
            Case 2
                fun = 12889
            Case 3
                fun = 12890
            Case 4
                fun = 12892

        End Select

        ' Step 4 wraps to 0, so each parameter recurs on every fifth call.
        If vpic >= 4 Then
            vpic = 0
        Else
            vpic += 1
        End If
        Sim_sync_cnt = vpic
        ' decIn is an Integer, so the copies receive a whole number.
        decIn = I_CAN.GetFunMach(1, mi, fun)
        ' g + 8*ga covers slots 8 to 127, leaving slots 0 to 7 untouched; slot mi itself is
        ' rewritten with its own value.
        For g = 0 To 7
            For ga = 1 To 15
                I_CAN.SetFun(1, g + 8 * ga, fun, decIn)
            Next ga
        Next g
        ' The ID is 512 + inet*16 + gi, so mi 16 gives 514.
        I_CAN.UcanRx.dwID = 512 + inet * 16 + gi         '(receive message not working for group=0
        ' The length follows the parameter number: 4097 gives type 2 and length 5, which is four
        ' header bytes plus one value byte. Types 4, 6 and 8 carry 2, 4 and 4 value bytes in
        ' lengths 6, 8 and 8.
        I_CAN.UcanRx.bDLC = get_FUN_len(fun)
        I_CAN.UcanRx.bData_1 = get_FUN_typ(fun)
        I_CAN.UcanRx.bData_2 = CInt(255 And I_CAN.GetFunMachInt(1, mi, 4098))       'unit number
        ' BitConverter yields the low byte first on little-endian platforms, so taking SINTX(1)
        ' then SINTX(0) sends the number high byte first; 4097 goes out as 16 and then 1.
        SINTX = System.BitConverter.GetBytes(fun)
        I_CAN.UcanRx.bData_3 = SINTX(1) 'param id MSB
        I_CAN.UcanRx.bData_4 = SINTX(0)  'params id LSB
        ' Values are packed high byte first; a type 0 parameter matches no case and leaves bData_5
        ' to bData_8 as they were.
        Select Case get_FUN_typ(fun)

            Case 2

                ' Type 2 sends only the lowest byte of the value.
                IFUN1 = I_CAN.GetFunMachInt(1, mi, fun)

                SINTX = System.BitConverter.GetBytes(IFUN1)   'value from param Id - LSB
                I_CAN.UcanRx.bData_5 = (SINTX(0) And 255)

            Case 4

                IFUN1 = I_CAN.GetFunMachInt(1, mi, fun)

                SINTX = System.BitConverter.GetBytes(IFUN1)   'value from param Id - LSB
                I_CAN.UcanRx.bData_5 = (SINTX(1) And 255)
                I_CAN.UcanRx.bData_6 = (SINTX(0) And 255) 'param id LSB

            Case 6

                IFUN1 = I_CAN.GetFunMachInt(1, mi, fun)
                SINTX = System.BitConverter.GetBytes(IFUN1)   'value from param Id - LSB
                I_CAN.UcanRx.bData_5 = (SINTX(3) And 255)
                I_CAN.UcanRx.bData_6 = (SINTX(2) And 255) 'param id LSB
                I_CAN.UcanRx.bData_7 = (SINTX(1) And 255)
                I_CAN.UcanRx.bData_8 = (SINTX(0) And 255)

            Case 8

                Dim fun1 As Single

                ' Type 8 is read as a Single and sent as its four bytes, high byte first.
                fun1 = I_CAN.GetFunMach(1, mi, fun)

                SINTX = System.BitConverter.GetBytes(fun1)
                I_CAN.UcanRx.bData_5 = (SINTX(3) And 255)
                I_CAN.UcanRx.bData_6 = (SINTX(2) And 255) 'param id LSB
                I_CAN.UcanRx.bData_7 = (SINTX(1) And 255)
                I_CAN.UcanRx.bData_8 = (SINTX(0) And 255)

        End Select

    End Sub

    ''' <summary>
    ''' Packs the value of parameter gVPii for network gInet and module gModul into CAN_rx(5)
    ''' onward, high byte first; gVxPx selects the width, and any other gVxPx leaves CAN_rx
    ''' untouched.
    ''' </summary>
    Public Sub GetCAN_simulated(ByVal gInet As Integer, ByVal gModul As Integer, ByVal gVxPx As Integer, ByVal gVPii As Integer)
        Dim clongret As Byte
        Dim cselectcontrol As Integer
        Dim iret As Short
        Dim lret As Integer
        Dim sngret As Single
        Dim txt1 As String
        Dim SINTX(4) As Byte
        Dim gItem As Integer
        Dim ii As Integer
        Dim vpic As Integer
        Dim mi As Integer

        On Error Resume Next

        ' The value is read back from the local image that the simulated SendFan writes into.
        mi = gInet + 8 * gModul

        Select Case gVxPx
            Case 1, 4
                ' Widths 1 and 4 send only the low byte.
                clongret = GetFunInt(1, mi, gVPii) And 255
                CAN_rx(5) = clongret
            Case 2, 5
                ' The shift pair sign-extends the low 16 bits, so values from 32768 to 65535 fit a
                ' Short without overflow: 65535 becomes -1 and goes out as 255, 255.
                iret = (GetFunInt(1, mi, gVPii) << 16) >> 16
                SINTX = System.BitConverter.GetBytes(iret)
                CAN_rx(5) = SINTX(1)
                CAN_rx(6) = SINTX(0)

            Case 3, 6
                ' Widths 3 and 6 send all four bytes of the Integer.
                lret = GetFunInt(1, mi, gVPii)
                SINTX = System.BitConverter.GetBytes(lret)
                CAN_rx(5) = SINTX(3)
                CAN_rx(6) = SINTX(2)
                CAN_rx(7) = SINTX(1)
                CAN_rx(8) = SINTX(0)

            Case 7, 8
                ' Widths 7 and 8 read the value as a Single and send its four bytes.
                sngret = GetFun(1, mi, gVPii)
                SINTX = System.BitConverter.GetBytes(sngret)
                CAN_rx(5) = SINTX(3)
                CAN_rx(6) = SINTX(2)
                CAN_rx(7) = SINTX(1)
                CAN_rx(8) = SINTX(0)

        End Select

    End Sub
    ''' <summary>
    ''' Masking with 28672 keeps three bits of the number; the results 4096, 8192, 12288 and 16384
    ''' give types 2, 4, 6 and 8, and anything else gives 0, so 12888 And 28672 = 12288 gives 6.
    ''' </summary>
    Public Function get_FUN_typ(ByVal FUN As Integer) As Byte
        Dim vtype As Integer

        get_FUN_typ = 0
        vtype = FUN And 28672
        If vtype = 4096 Then
            get_FUN_typ = 2
        ElseIf vtype = 8192 Then
            get_FUN_typ = 4
        ElseIf vtype = 12288 Then
            get_FUN_typ = 6
        ElseIf vtype = 16384 Then
            get_FUN_typ = 8
        End If

    End Function

    ''' <summary>
    ''' Uses the same mask to give frame lengths 5, 6, 8 and 8, or 0 otherwise; 17254 And 28672 =
    ''' 16384 gives 8.
    ''' </summary>
    Public Function get_FUN_len(ByVal FUN As Integer) As Byte
        Dim vtyp As Integer

        get_FUN_len = 0
        vtyp = FUN And 28672
        If vtyp = 4096 Then
            get_FUN_len = 5
        ElseIf vtyp = 8192 Then
            get_FUN_len = 6
        ElseIf vtyp = 12288 Then
            get_FUN_len = 8
        ElseIf vtyp = 16384 Then
            get_FUN_len = 8
        End If

    End Function

End Module
