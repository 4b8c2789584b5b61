' Runs a window that talks to a Torrirel 3 unit at address mi. It reads the unit's setup data and
' all defined parameters, lets the user edit, print, save or load them as .par files and write
' them back, and performs a two-point calibration of the reference RTD. All device traffic happens
' in Trigger_BackColorChanged, which advances one step each time the Trigger control's back colour
' changes: first the Sstep start-up sequence, then the endless Tstep polling cycle. Button
' handlers only set Tstep to a block number (50, 200, 800, 1000, 4000), and the next trigger pass
' runs that block; restarting the calibration is the one exception. Parameter values live in the
' shared SIP_Param list and SIP_Header, and Refresh_Info and Get_Info copy them to and from the
' text boxes.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System.IO

Friend Class C_SIP
	Inherits System.Windows.Forms.Form
	'*************************************************************************************************************
	' manage TORRIREL
	'*************************************************************************************************************

	Private Shared m_vb6FormDefInstance As C_SIP
	Private Shared m_InitializingDefInstance As Boolean

	Private CurrentPosition As New Point
	Private MouseButton As MouseButtons = MouseButtons.None
	''' <summary>
	''' psw as it was before Load set it to 212; FormClosing puts it back.
	''' </summary>
	Private prev_psw As Integer
	Private ILoad_calibrated As Boolean = False
	''' <summary>
	''' Set once the start-up command at Sstep 2 has been accepted; while it is set and comm = 1,
	''' closing is deferred so that the restart command is sent first.
	''' </summary>
	Private exitmode As Boolean = False
	Private reset_request As Boolean = False
	Private FormLoaded As Boolean = False
	''' <summary>
	''' Re-entrancy guard for the trigger handler, needed because the reset block calls
	''' Application.DoEvents, which can raise the trigger event again.
	''' </summary>
	Private TriggerBusy As Boolean = False
	''' <summary>
	''' mi is the device address passed to every read and send, computed in Load from Clay.
	''' </summary>
	Private ll, mm, mi As Integer
	''' <summary>
	''' Sstep drives the one-time start-up sequence and is -1 when done; Tstep selects the current
	''' block of the polling cycle, and cnt counts parameters written in the 4000 block.
	''' </summary>
	Private Sstep, Tstep, cnt As Integer
	''' <summary>
	''' Calibration progress: 0 waits for point A, 1 waits for point B, 2 means B was just taken,
	''' and any value above 1 displays as calibrated.
	''' </summary>
	Private cali As Byte
	Private Tref_stat As Byte
	''' <summary>
	''' Latest raw ADC pairs from the device: the A values are updated while cali is 0, the B values
	''' while cali is 1.
	''' </summary>
	Private AL, AH, BL, BH As Integer
	''' <summary>
	''' Ratios L / (H - L), frozen at the moment each calibration point is taken.
	''' </summary>
	Private AQ, BQ As Single
	Private calA, calB, gain, offset As Single
	Private Tref As Single

	''' <summary>
	''' Source of the values in SIP_Param (none, a .par file or the device); it controls button
	''' visibility and label colours.
	''' </summary>
	Private ParamStatus As Integer
	Private Const cNot As Integer = 0
	Private Const cFile As Integer = 1
	Private Const cTorrirel As Integer = 2

	''' <summary>
	''' Becomes the default instance when DefInstance is creating it, or when it is the first
	''' instance of the start-up form type; errors in that check are ignored.
	''' </summary>
	Public Sub New()
		MyBase.New()
		If m_vb6FormDefInstance Is Nothing Then
			If m_InitializingDefInstance Then
				m_vb6FormDefInstance = Me
			Else
				Try
					'For the start-up form, the first instance created is the default instance.
					If System.Reflection.Assembly.GetExecutingAssembly.EntryPoint.DeclaringType Is Me.GetType Then
						m_vb6FormDefInstance = Me
					End If
				Catch
				End Try
			End If
		End If
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub

	''' <summary>
	''' Returns the default instance, building a new one when none exists or the previous one was
	''' disposed; the flag set around New makes the constructor store itself as the default.
	''' </summary>
	Public Shared Property DefInstance() As C_SIP
		Get
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New C_SIP
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As C_SIP)
			m_vb6FormDefInstance = Value
		End Set
	End Property

	Private Sub C_SIP_Load(eventSender As Object, eventArgs As EventArgs) Handles MyBase.Load
		On Error Resume Next
		' psw is switched to 212 for the lifetime of this window and restored in FormClosing.
		prev_psw = psw
		psw = 212

		ll = Clay
		mm = 2
		' With mm = 2 the address is 16 above Clay; for example, Clay = 3 gives mi = 19.
		mi = 8 * mm + ll

		Top = MainTop
		Left = MainRight - Width

		Init_Panel_Color(pnlMe, cSettMe, cSettMeEnd, 4)
		cmdExit.Left = pnlMe.Width - cmdExit.Width - 6
		cmdExit.Visible = True
		lbMe.Text = "Torrirel 3"

		' initialize all lists
		ParamStatus = cNot
		myParFile = ""
		' The lists are rebuilt, then each defined entry gets a starting value from GetFunInt and
		' GetFun (arguments 1 and 16), so the panels have values to show before any read.
		SIP_Param_Clear()
		SIP_Param_Assignments()

		Dim i As Integer
		For i = 1 To 1999
			If SIP_Param(i).defined Then
				SIP_Param(i).vInt32 = GetFunInt(1, 16, SIP_Param(i).FUN)
				SIP_Param(i).vSingle = GetFun(1, 16, SIP_Param(i).FUN)
			End If
		Next i

		' The header is stamped with the release, the current time and the plant and user names;
		' cmdParamRead_Click repeats this, while cmdParamfileSave_Click takes company and
		' signature from the text boxes instead.
		SIP_Header.App_release = 9473
		SIP_Header.Backup_date = Now
		SIP_Header.company = datPlant
		SIP_Header.signature = datName

		Refresh_Info()
		' The calibration panel and parameter commands stay disabled until the start-up sequence
		' reaches Sstep 40; only reading from the device or opening a file is offered.
		Panels_enabled(False)
		Refresh_Buttons()

		cmdParamRead.Enabled = True
		cmdParamfileOpen.Enabled = True

		ILoad_calibrated = False
		TriggerBusy = False
		' Sstep = 1 starts the start-up sequence on the next trigger pass; Tstep stays 0, so
		' polling waits for it.
		Sstep = 1
		Tstep = 0
		comm = 1
		cmdReset.Focus()
		FormLoaded = True
	End Sub

	''' <summary>
	''' With exitmode set and comm = 1, the first close is cancelled and turned into reset_request.
	''' The trigger handler then sends the restart command, clears exitmode and calls Close again,
	''' which now takes the Else branch. While the send keeps failing, the window stays open.
	''' </summary>
	Private Sub C_SIP_FormClosing(eventSender As System.Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
		If exitmode And comm = 1 Then
			reset_request = True
			e.Cancel = True
		Else
			FormLoaded = False
			exitmode = False
			psw = prev_psw
		End If
	End Sub

	''' <summary>
	''' Escape goes through Close and therefore through the deferred-close logic of FormClosing;
	''' Enter is accepted and ignored.
	''' </summary>
	Protected Overrides Sub OnKeyDown(kea As KeyEventArgs)
		Select Case kea.KeyCode
			Case Keys.Escape
				Close()
			Case Keys.Enter
		End Select
	End Sub

	''' <summary>
	''' Runs at most one step per back-colour change of Trigger, and only when commState is 0 or 2.
	''' The order of priority is a pending restart request, then the start-up sequence while Sstep
	''' &gt; 0, then the block selected by Tstep. A step advances only when its read or send returns
	''' True, so a failed transfer is simply retried on the next pass.
	''' </summary>
	Private Sub Trigger_BackColorChanged(sender As Object, e As EventArgs) Handles Trigger.BackColorChanged
		On Error Resume Next
		If Not FormLoaded Then Return
		' TriggerBusy is cleared only at the end of the handler; with On Error Resume Next, an
		' error inside a step continues to the next statement, so the flag is still reset.
		If TriggerBusy Then Return
		TriggerBusy = True

		If (commState = 2 Or commState = 0) Then

			If reset_request Then
				If SendCommand(mi, 3, 616, 0) Then
					reset_request = False
					exitmode = False
					MsgBox("Torrirel will be restartet!", MsgBoxStyle.Information, "")
					Me.Close()
				End If

			ElseIf Sstep > 0 Then
				Select Case Sstep
					Case 1
						' Bit 16 of the status byte means setup is already active, but a byte of
						' 255 is not treated as running. Choosing No closes the window, which
						' FormClosing lets through because exitmode is still False.
						If ReadFunTask(mi, 4126) Then ' SipExtSt 
							If BitisH(16, comByte) And (comByte <> 255) Then
								If MsgBox("Setup already running!  Proceed ?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton2, lbMe.Text) = MsgBoxResult.Yes Then
									Sstep += 1
								Else
									Me.Close()
								End If
							Else
								Sstep += 1
							End If
						End If

					Case 2
						' Once this command is accepted, exitmode makes any later close send the
						' restart command first.
						If SendCommand(mi, 3, 600, 0) Then
							exitmode = True
							Sstep += 1
						End If

					Case 3
						' Waits, with one read per pass, until bit 16 shows setup mode before
						' reading the info fields.
						If ReadFunTask(mi, 4126) Then ' SipExtSt 
							If BitisH(16, comByte) Then
								Sstep += 1
							End If
						End If

					Case 4
						If ReadFunTask(mi, 12888) Then 'p_Serial:
							' Serial and unit arrive as comShort; the date and name fields in the
							' following steps use comInt32.
							SetParamInt(12888, comShort)
							Sstep += 1
						End If

					Case 5
						If ReadFunTask(mi, 12889) Then 'p_Unit:
							SetParamInt(12889, comShort)
							Sstep += 1
						End If

					Case 6
						If ReadFunTask(mi, 12890) Then 'p_Date_Setup:
							SetParamInt(12890, comInt32)
							Sstep += 1
						End If

					Case 7
						If ReadFunTask(mi, 12892) Then 'p_Date_Cali:
							SetParamInt(12892, comInt32)
							Sstep += 1
						End If

					Case 8
						If ReadFunTask(mi, 12891) Then 'p_Name_Setup:
							SetParamInt(12891, comInt32)
							Sstep += 1
						End If

					Case 9
						If ReadFunTask(mi, 12893) Then 'p_Name_Cali:
							SetParamInt(12893, comInt32)
							Sstep += 1
						End If

					Case 10
						If ReadFunTask(mi, 4743) Then ' znCalibMode:
							' The device's calibration mode becomes the local cali state, so a
							' unit that reports a value above 1 shows "new calibration".
							cali = comByte
							Sstep = 40
						End If

					Case 40
						' Start-up ends here: Sstep -1 disables this branch for good, and Tstep 10
						' starts the polling cycle.
						Panels_enabled(True)
						Refresh_Info()
						Sstep = -1
						Tstep = 10
				End Select

			ElseIf Tstep > 0 Then
				Dim b As Integer
				Dim c As System.Int64
				Select Case Tstep
					' Steps 10 to 14 read the status, Tref, the raw ADC pair and the RTD state,
					' then refresh the calibration panel on each cycle.
					Case 10
						If ReadFunTask(mi, 4126) Then
							Show_status(comByte)
							Tstep += 1
						End If

					Case 11
						If ReadFunTask(mi, 16991) Then
							Tref = comSingle
							Tstep += 1
						End If

					Case 12
						' Only the pair for the point being taken is updated: cali 0 fills AH/AL,
						' cali 1 fills BH/BL, and any other value leaves both pairs frozen.
						If ReadFunTask(mi, 13137) Then ' znIntRtdAdc:
							Select Case cali
								Case 0
									AH = comInt32
								Case 1
									BH = comInt32
							End Select
							Tstep += 1
						End If

					Case 13
						If ReadFunTask(mi, 13138) Then ' znIntRtdAdl:
							Select Case cali
								Case 0
									AL = comInt32
								Case 1
									BL = comInt32
							End Select
							Tstep += 1
						End If

					Case 14
						If ReadFunTask(mi, 4926) Then ' znRtdState:
							Tref_stat = comByte
							' This runs on every cycle, which is why Cali_show resets a text box
							' to "?" only when that box was disabled before.
							Cali_show(cali)
							Tstep = 20
						End If

					' Steps 20 to 28 keep nine device flags in line with the chk boxes, one per
					' pass. Command 817 is sent with the flag's code, 8208 is read back and
					' compared as comShort = 1, and only on a mismatch is 815 (box checked) or 816
					' (box cleared) sent. Step 29 restarts the cycle at 10.
					Case 20 To 29
						Select Case Tstep
							Case 20
								If SendCommand(mi, 3, 817, 987) Then
									If ReadFunTask(mi, 8208) Then  ' znAlarm1.H
										If (comShort = 1) <> chk0S.Checked Then
											If chk0S.Checked Then
												If SendCommand(mi, 3, 815, 987) Then
													Tstep += 1
												End If
											Else
												If SendCommand(mi, 3, 816, 987) Then
													Tstep += 1
												End If
											End If
										Else
											Tstep += 1
										End If
									End If
								End If

							Case 21
								If SendCommand(mi, 3, 817, 973) Then
									If ReadFunTask(mi, 8208) Then  ' znAlarm1.H
										If (comShort = 1) <> chk1S.Checked Then
											If chk1S.Checked Then
												If SendCommand(mi, 3, 815, 973) Then
													Tstep += 1
												End If
											Else
												If SendCommand(mi, 3, 816, 973) Then
													Tstep += 1
												End If
											End If
										Else
											Tstep += 1
										End If
									End If
								End If

							Case 22
								If SendCommand(mi, 3, 817, 977) Then
									If ReadFunTask(mi, 8208) Then  ' znAlarm1.H
										If (comShort = 1) <> chk1H.Checked Then
											If chk1H.Checked Then
												If SendCommand(mi, 3, 815, 977) Then
													Tstep += 1
												End If
											Else
												If SendCommand(mi, 3, 816, 977) Then
													Tstep += 1
												End If
											End If
										Else
											Tstep += 1
										End If
									End If
								End If

							Case 23
								If SendCommand(mi, 3, 817, 972) Then
									If ReadFunTask(mi, 8208) Then  ' znAlarm1.H
										If (comShort = 1) <> chk2S.Checked Then
											If chk2S.Checked Then
												If SendCommand(mi, 3, 815, 972) Then
													Tstep += 1
												End If
											Else
												If SendCommand(mi, 3, 816, 972) Then
													Tstep += 1
												End If
											End If
										Else
											Tstep += 1
										End If
									End If
								End If

							Case 24
								If SendCommand(mi, 3, 817, 976) Then
									If ReadFunTask(mi, 8208) Then  ' znAlarm1.H
										If (comShort = 1) <> chk2H.Checked Then
											If chk2H.Checked Then
												If SendCommand(mi, 3, 815, 976) Then
													Tstep += 1
												End If
											Else
												If SendCommand(mi, 3, 816, 976) Then
													Tstep += 1
												End If
											End If
										Else
											Tstep += 1
										End If
									End If
								End If

							Case 25
								If SendCommand(mi, 3, 817, 971) Then
									If ReadFunTask(mi, 8208) Then  ' znAlarm1.H
										If (comShort = 1) <> chk3S.Checked Then
											If chk3S.Checked Then
												If SendCommand(mi, 3, 815, 971) Then
													Tstep += 1
												End If
											Else
												If SendCommand(mi, 3, 816, 971) Then
													Tstep += 1
												End If
											End If
										Else
											Tstep += 1
										End If
									End If
								End If

							Case 26
								If SendCommand(mi, 3, 817, 975) Then
									If ReadFunTask(mi, 8208) Then  ' znAlarm1.H
										If (comShort = 1) <> chk3H.Checked Then
											If chk3H.Checked Then
												If SendCommand(mi, 3, 815, 975) Then
													Tstep += 1
												End If
											Else
												If SendCommand(mi, 3, 816, 975) Then
													Tstep += 1
												End If
											End If
										Else
											Tstep += 1
										End If
									End If
								End If

							Case 27
								If SendCommand(mi, 3, 817, 970) Then
									If ReadFunTask(mi, 8208) Then  ' znAlarm1.H
										If (comShort = 1) <> chk4S.Checked Then
											If chk4S.Checked Then
												If SendCommand(mi, 3, 815, 970) Then
													Tstep += 1
												End If
											Else
												If SendCommand(mi, 3, 816, 970) Then
													Tstep += 1
												End If
											End If
										Else
											Tstep += 1
										End If
									End If
								End If

							Case 28
								If SendCommand(mi, 3, 817, 974) Then
									If ReadFunTask(mi, 8208) Then  ' znAlarm1.H
										If (comShort = 1) <> chk4H.Checked Then
											If chk4H.Checked Then
												If SendCommand(mi, 3, 815, 974) Then
													Tstep += 1
												End If
											Else
												If SendCommand(mi, 3, 816, 974) Then
													Tstep += 1
												End If
											End If
										Else
											Tstep += 1
										End If
									End If
								End If

							Case 29
								Tstep = 10
						End Select

					Case 50
						' Reset block, started by cmdReset: it sends the same command as the exit
						' path, lets the label repaint, then blocks for 5 s. Step 51 resends the
						' start-up command before polling resumes.
						If SendCommand(mi, 3, 616, 0) Then
							lbStatus.Text = "wait 5s"
							lbStatus.BackColor = Color_Off
							lbStatus.Refresh()
							Application.DoEvents()
							Wait_ms(5000)
							Tstep += 1
						End If

					Case 51
						If SendCommand(mi, 3, 600, 0) Then
							Tstep = 10
						End If


					' Entered from cali_RTD_Click, which has already advanced cali; cali 1 here
					' means point A was just taken, and cali 2 means point B.
					Case 200
						Select Case cali
							Case 1
								' AQ uses the AL/AH pair captured while cali was 0; for example,
								' AL = 1000 and AH = 5000 give AQ = 0.25.
								AQ = AL / (AH - AL)
								calA = GetNumberS(txt_A.Text)
								Cali_show(cali)
								Tstep = 10

							Case 2
								BQ = BL / (BH - BL)
								calB = GetNumberS(txt_B.Text)
								' This is the line through both points: with AQ = 0.25, BQ = 1.0,
								' calA = 0 and calB = 100, gain = 100 / 0.75 = 133.33 and offset =
								' 33.33, so gain * Q - offset gives 0 at AQ and 100 at BQ.
								gain = (calB - calA) / (BQ - AQ)
								offset = gain * AQ - calA

								' cali becomes 3 only after offset, gain, mode and command are all
								' accepted. A failed send repeats the whole case 2 on the next pass,
								' including the recalculation.
								If SendFunTask(mi, 17254, offset) Then ' znTrefOffset:
									If SendFunTask(mi, 17274, gain) Then ' znTrefGain:
										If SendFunTask(mi, 4743, CByte(3)) Then ' znCalibMode:
											If SendFunTask(mi, 4723, CUShort(2)) Then ' znCmd:
												cali = 3
												Cali_show(cali)
												MsgBox("Tref calibrated !", MsgBoxStyle.Information, "")
												Tstep = 10
											End If
										End If
									End If
								End If

						End Select

					Case 800
						' Info write block: Get_Info first moves the text boxes into the parameter
						' list, then one field is sent per pass; the two name fields use the Int64
						' variable c.
						Get_Info()
						b = GetParamInt(12888)
						If SendFunTask(mi, 12888, b) Then
							Tstep += 1
						End If

					Case 801
						b = GetParamInt(12889)
						If SendFunTask(mi, 12889, b) Then 'p_Unit:
							Tstep += 1
						End If

					Case 802
						b = GetParamInt(12890)
						If SendFunTask(mi, 12890, b) Then 'p_Date_Setup:
							Tstep += 1
						End If

					Case 803
						b = GetParamInt(12892)
						If SendFunTask(mi, 12892, b) Then 'p_Date_Cali:
							Tstep += 1
						End If

					Case 804
						c = GetParamInt(12891)
						If SendFunTask(mi, 12891, c) Then 'p_Name_Setup:
							Tstep += 1
						End If

					Case 805
						c = GetParamInt(12893)
						If SendFunTask(mi, 12893, c) Then 'p_Name_Cali:
							cmdSetupWrite.Enabled = True
							Refresh_Info()
							MsgBox("Data written to Torrirel !", MsgBoxStyle.Information, "")
							Tstep = 10
						End If


					Case 1000 To 2999
						' Read block: Tstep - 1000 is the next index to try. Undefined entries are
						' skipped within the same pass, and a defined one is read with up to 11
						' attempts in this pass before giving up. On success Tstep points at the
						' following index; for example, reading index 5 sets Tstep to 1006.
						Dim k As Integer = Tstep - 1000
						Dim n As Integer = 0
						Do
							If SIP_Param(k).defined Then
								lbParameters.Text = CStr(k) & "  parameters loaded"
								lbParameters.BackColor = LLMixYellow
								lbParameters.Visible = True
								lbParameters.Refresh()
								If ReadFunTask(mi, SIP_Param(k).FUN) Then
									SIP_Param(k).vInt32 = comInt32
									SIP_Param(k).vSingle = comSingle
									SIP_Param(k).valid = True
									Tstep = k + 1001
									Exit Do
								End If
								n += 1
							Else
								k += 1
								' Reaching index 1999 by skipping ends the read successfully;
								' Tstep = 1 serves only as an end marker and is replaced by 10
								' below.
								If k = 1999 Then
									Tstep = 1
									Exit Do
								End If
							End If
							If n > 10 Then
								Tstep = 1
								Exit Do
							End If
						Loop

						' After 11 failed reads the source is marked cNot, which hides save, print
						' and write; otherwise the list counts as read from the device.
						If (Tstep = 1) Then
							Beep()
							If n > 10 Then
								MsgBox("Cannot load the parameter:  " & SIP_Param(k).ParMnemo, MsgBoxStyle.Exclamation, "")
								ParamStatus = cNot
							Else
								ParamStatus = cTorrirel
							End If
							cmdParamRead.Enabled = True
							Refresh_Buttons()
							Refresh_Info()
							Panels_enabled(True)
							Tstep = 10
						End If

					Case 4000 To 5999
						' Write block: the same walk as the read block, except that indices up to
						' 127 are never sent, and cnt counts successful writes across passes.
						Dim k As Integer = Tstep - 4000
						Dim n As Integer = 0
						Dim success As Boolean
						Do
							If SIP_Param(k).defined And k > 127 Then
								success = False
								With SIP_Param(k)
									' Bits &H7000 select the value type: a FUN whose masked bits
									' equal &H4000 sends vSingle, and any other sends vInt32. For
									' example, a FUN of 16991 is &H425F, which masks to &H4000 and
									' is sent as a single; 12888 is &H3258, which masks to &H3000
									' and is sent as an integer.
									Select Case (.FUN And &H7000)
										Case &H4000
											success = SendFunTask(mi, .FUN, .vSingle)
										Case Else
											success = SendFunTask(mi, .FUN, .vInt32)
									End Select
								End With
								If success Then
									cnt += 1
									lbParameters.Text = CStr(cnt) & "  parameters written"
									lbParameters.BackColor = LLMixYellow
									lbParameters.Visible = True
									lbParameters.Refresh()
									Tstep = k + 1 + 4000
									Exit Do
								End If
								n += 1
							Else
								k += 1
								If k = 1999 Then
									Tstep = 1
									Exit Do
								End If
							End If
							If n > 10 Then
								Tstep = 1
								Exit Do
							End If
						Loop

						' Whether the write failed or succeeded, the write button and panels come
						' back and polling resumes at step 10.
						If (Tstep = 1) Then
							Beep()
							If n > 10 Then
								MsgBox("Cannot write the parameter:  " & SIP_Param(k).ParMnemo, MsgBoxStyle.Exclamation, "")
								lbParameters.Text = "not written"
								lbParameters.BackColor = Color_Err
								lbParameters.Refresh()
							Else
								MsgBox("Torrirel3 parameters are written !" & vbNewLine & vbNewLine _
								 & "Please reset Torrirel 3 ...", MsgBoxStyle.Information, "")
								lbParameters.Text = "all parameters written"
								lbParameters.BackColor = Color_OK
								lbParameters.Refresh()
							End If
							cmdParamWrite.Enabled = True
							Panels_enabled(True)
							Tstep = 10
						End If
				End Select
			End If
		End If
		TriggerBusy = False
	End Sub

	''' <summary>
	''' Bit 128 takes precedence over bit 64; with neither set, both status labels are hidden.
	''' </summary>
	Private Sub Show_status(state As Byte)
		On Error Resume Next
		If BitisH(128, state) Then
			lbStatus.BackColor = Color_Man
			lbStatus.Text = "setup"
			lbStatus.Visible = True
			lbStatus1.Visible = True
			lbStatus.Refresh()
		ElseIf BitisH(64, state) Then
			lbStatus.BackColor = Color_Err
			lbStatus.Text = "error"
			lbStatus.Visible = True
			lbStatus1.Visible = True
			lbStatus.Refresh()
		Else
			lbStatus.Visible = False
			lbStatus1.Visible = False
		End If
	End Sub

	Private Sub cmdExit_Click(sender As Object, e As EventArgs) Handles cmdExit.Click
		Me.Close()
	End Sub

	''' <summary>
	''' Drag support: the press point within pnlMe is kept so that MouseMove can place the form with
	''' that point under the cursor; nothing happens unless movable is set.
	''' </summary>
	Private Sub pnlMe_MouseDown(sender As Object, e As MouseEventArgs) Handles pnlMe.MouseDown
		If Not movable Then Return
		MouseButton = e.Button
		CurrentPosition.X = e.X
		CurrentPosition.Y = e.Y
	End Sub

	Private Sub pnlMe_MouseMove(sender As Object, e As MouseEventArgs) Handles pnlMe.MouseMove
		If Not movable Then Return
		Select Case MouseButton
			Case MouseButtons.Left
				Me.Top = Cursor.Position.Y - CurrentPosition.Y
				Me.Left = Cursor.Position.X - CurrentPosition.X
			Case MouseButtons.None
			Case Else
		End Select
	End Sub

	Private Sub pnlMe_MouseUp(sender As Object, e As MouseEventArgs) Handles pnlMe.MouseUp
		If Not movable Then Return
		MouseButton = MouseButtons.None
	End Sub

	Private Sub cmdExit_MouseEnter(sender As Object, e As EventArgs) Handles cmdExit.MouseEnter
		cmdExit.ImageIndex = 1
	End Sub

	Private Sub cmdExit_MouseLeave(sender As Object, e As EventArgs) Handles cmdExit.MouseLeave
		cmdExit.ImageIndex = 0
	End Sub


	''' <summary>
	''' Bit 64 of the RTD state blocks every calibration action. For point A or B, the button is
	''' disabled and Tstep 200 computes the point on the next pass, after which Cali_show re-enables
	''' it. Restarting sends calibration mode 0 directly from this handler rather than through the
	''' trigger steps.
	''' </summary>
	Private Sub cali_RTD_Click(sender As System.Object, e As System.EventArgs) Handles cali_RTD.Click
		If BitisH(64, Tref_stat) Then
			All_MsgBox("Check RTD-connection !", MsgBoxStyle.Exclamation, "SIP")
		Else
			Select Case cali
				Case 0
					' "?" is the placeholder Cali_show puts into an empty field, so it counts as
					' no value entered.
					If txt_A.Text = "?" Then
						All_MsgBox("Enter a value for point A !", MsgBoxStyle.Information, "SIP")
					Else
						cali_RTD.Enabled = False
						cali = 1
						Tstep = 200
					End If

				Case 1
					If txt_B.Text = "?" Then
						All_MsgBox("Enter a value for point B !", MsgBoxStyle.Information, "SIP")
					Else
						cali_RTD.Enabled = False
						cali = 2
						Tstep = 200
					End If

				Case Else
					If All_MsgBox("new calibration?", MsgBoxStyle.Question Or MsgBoxStyle.OkCancel, "SIP") = MsgBoxResult.Ok Then
						If SendFunTask(mi, 4743, 0) Then ' znCalibMode:
							cali = 0
							Cali_show(cali)
						End If
					End If
			End Select
		End If
	End Sub

	''' <summary>
	''' The live reading in states 0 and 1 is 100 * L / (H - L); for example, L = 1000 and H = 5000
	''' show "( 25 )". In the calibrated state it shows Tref, coloured by bit 64 of the RTD state.
	''' </summary>
	Private Sub Cali_show(cState As Byte)
		Select Case cState
			Case 0
				cali_RTD.Text = "calibrate  A"
				If Not txt_A.Enabled Then
					txt_A.Enabled = True
					txt_A.Text = "?"
					txt_A.BackColor = Color.White
					txt_A.Focus()
				End If
				txt_B.Text = ""
				txt_B.Enabled = False
				txt_B.BackColor = Color.WhiteSmoke
				lb_actual.BackColor = Color.WhiteSmoke
				lb_actual.Text = "( " & Format(100 * AL / (AH - AL), "#0") & " )"

			Case 1
				cali_RTD.Text = "calibrate  B"
				If Not txt_B.Enabled Then
					txt_B.Enabled = True
					txt_B.Text = "?"
					txt_B.BackColor = Color.White
					txt_B.Focus()
				End If
				txt_A.Text = Format(calA, "#0.00")
				txt_A.Enabled = False
				txt_A.BackColor = Color.WhiteSmoke
				lb_actual.BackColor = Color.WhiteSmoke
				lb_actual.Text = "( " & Format(100 * BL / (BH - BL), "#0.") & " )"

			Case Else
				cali_RTD.Text = "new calibration"
				txt_A.Text = Format(calA, "#0.00")
				txt_A.Enabled = False
				txt_A.BackColor = Color.WhiteSmoke
				txt_B.Text = Format(calB, "#0.00")
				txt_B.Enabled = False
				txt_B.BackColor = Color.WhiteSmoke
				If BitisH(64, Tref_stat) Then
					lb_actual.BackColor = Color_Err
				Else
					lb_actual.BackColor = Color_OK
				End If
				lb_actual.Text = Format(Tref, "#0.000")
		End Select
		' Every state ends with the button enabled again, undoing the disable in cali_RTD_Click.
		cali_RTD.Enabled = True
	End Sub

	''' <summary>
	''' The text box values are copied into the list first, then Tstep 4000 writes from index 0; the
	''' panels stay disabled until the write block finishes.
	''' </summary>
	Private Sub cmdParamWrite_Click(sender As System.Object, e As System.EventArgs) Handles cmdParamWrite.Click
		cmdParamWrite.Enabled = False
		Panels_enabled(False)
		Get_Info()
		cnt = 0
		Tstep = 4000
		cmdExit.Focus()
	End Sub

	''' <summary>
	''' Rebuilds the lists and header before Tstep 1000 reads every defined parameter from index 0;
	''' ParamStatus is set when the read block ends.
	''' </summary>
	Private Sub cmdParamRead_Click(sender As System.Object, e As System.EventArgs) Handles cmdParamRead.Click
		cmdParamRead.Enabled = False
		Panels_enabled(False)
		SIP_Param_Clear()
		SIP_Param_Assignments()
		SIP_Header.App_release = 9473
		SIP_Header.Backup_date = Now
		SIP_Header.company = datPlant
		SIP_Header.signature = datName
		Tstep = 1000
		cmdExit.Focus()
	End Sub

	Private Sub cmdParamPrint_Click(sender As System.Object, e As System.EventArgs) Handles cmdParamPrint.Click
		cmdParamPrint.Enabled = False
		' With SIP_Param_max = 100 this gives 3 pages, with 88 two.
		Dim pages As Integer = (SIP_Param_max + 43) \ 44
		Get_Info()
		Print_Document(120, pages, datPlant)
		cmdParamPrint.Enabled = True
		cmdExit.Focus()
	End Sub

	Private Sub cmdReset_Click(sender As System.Object, e As System.EventArgs) Handles cmdReset.Click
		' This only sets Tstep, so the reset runs on the next trigger pass and replaces whatever
		' block was active.
		Tstep = 50
		cmdExit.Focus()
	End Sub

	''' <summary>
	''' pnlSip and pnlParam stay enabled in every case; only the calibration panel and the parameter
	''' commands follow state.
	''' </summary>
	Private Sub Panels_enabled(state As Boolean)
		pnlSip.Enabled = True
		pnlParam.Enabled = True

		pnlCali.Enabled = state
		pnlParamCmds.Enabled = state

	End Sub

	Private Sub cmdNow_Click(sender As System.Object, e As System.EventArgs) Handles cmdNow.Click
		' The first click fills the setup date; once that field holds a date GetDate can read,
		' further clicks fill the calibration date.
		If GetDate(txtDate_setup.Text) = DateTime.MinValue Then
			txtDate_setup.Text = Now.ToShortDateString
		Else
			txtDate_cali.Text = Now.ToShortDateString
		End If
	End Sub

	''' <summary>
	''' The button is re-enabled only when block 805 succeeds.
	''' </summary>
	Private Sub cmdSetupWrite_Click(sender As System.Object, e As System.EventArgs) Handles cmdSetupWrite.Click
		cmdSetupWrite.Enabled = False
		cmdExit.Focus()
		Tstep = 800
	End Sub

	''' <summary>
	''' The dialog is prepared here and run through Menu_Branch(250); sOpen.ok then reports whether
	''' a file was chosen. The lists are rebuilt before Param_File_Read, so the file's values land
	''' in fresh lists.
	''' </summary>
	Private Sub cmdParamfileOpen_Click(sender As System.Object, e As System.EventArgs) Handles cmdParamfileOpen.Click
		Dim OKPressed As Boolean = False
		On Error Resume Next
		cmdParamfileOpen.Enabled = False

		sOpen.Title = "Load a parameter-file"
		sOpen.DefaultExt = "par"
		sOpen.Filter = "*.par"
		If File.Exists(ParFile) Then
			sOpen.FileName = ParFile
			sOpen.DefaultPath = Get_Path(ParFile)
		Else
			sOpen.FileName = Create_ParFilename() & ".par"
			sOpen.DefaultPath = myPath
		End If

		Menu_Branch(250)

		If sOpen.ok Then
			' User_modified is raised only when a different file is chosen.
			If ParFile <> sOpen.FileName Then
				ParFile = sOpen.FileName
				User_modified = True
			End If
			OKPressed = True
		End If

		If OKPressed Then
			SIP_Param_Clear()
			SIP_Param_Assignments()
			If Param_File_Read(ParFile, 2, SIP_Header, SIP_Param) Then
				myParFile = Get_FileName(ParFile)
				ParamStatus = cFile
				lbParameters.Text = myParFile
				lbParameters.BackColor = Color_OK
				lbParameters.Refresh()
				Refresh_Buttons()
				Refresh_Info()
			Else
				myParFile = ""
				ParamStatus = cNot
				lbParameters.Text = myParFile
				lbParameters.BackColor = Color_Err
				lbParameters.Refresh()
				MsgBox("Cannot read:  " & ParFile, MsgBoxStyle.Exclamation, Nothing)
			End If
		End If
		cmdParamfileOpen.Enabled = True
		cmdExit.Focus()
	End Sub

	Private Sub cmdParamfileSave_Click(sender As System.Object, e As System.EventArgs) Handles cmdParamfileSave.Click
		Dim FilePath As String = ""
		Dim FileTmp As String = ""
		Dim FileName As String = ""
		Dim OKPressed As Boolean = False

		On Error Resume Next


		' The default name comes from Create_ParFilename and is placed in the current file's
		' folder, or in myPath when that folder does not exist.
		FileName = Create_ParFilename() & ".par"
		sSave.DefaultExt = "par"
		sSave.Title = "Write a parameter-file"
		sSave.Filter = "*.par"
		FileTmp = Get_Path(ParFile)
		If Not My.Computer.FileSystem.DirectoryExists(FileTmp) Then
			FileTmp = myPath
		End If
		FilePath = (FileTmp & FileName)
		sSave.FileName = FilePath
		sSave.DefaultPath = FileTmp

		Menu_Branch(260)

		If sSave.ok Then
			ParFile = sSave.FileName
			OKPressed = True
		End If

		If OKPressed Then
			' Text box edits are stored before writing, and company and signature come from the
			' text boxes rather than from datPlant and datName.
			Get_Info()
			FileName = Get_FileName(ParFile)
			SIP_Header.App_release = 9473
			SIP_Header.Backup_date = Now
			SIP_Header.company = txt_company.Text.Trim
			SIP_Header.signature = txt_signature.Text.Trim()
			If Param_File_Write(ParFile, 2, SIP_Header, SIP_Param) Then
				myParFile = FileName
				lbParameters.Text = myParFile
				lbParameters.BackColor = Color_OK
				lbParameters.Refresh()
				All_MsgBox("Parameters written to  " + FileName, MsgBoxStyle.Information, "")
			End If
		End If
	End Sub

	''' <summary>
	''' Save, print and write are shown only once values have come from a file or from the device.
	''' </summary>
	Private Sub Refresh_Buttons()
		Dim b As Boolean
		On Error Resume Next
		b = Not (ParamStatus = cNot)
		cmdParamfileSave.Visible = b
		cmdParamfileSave.Enabled = b
		cmdParamPrint.Visible = b
		cmdParamPrint.Enabled = b
		cmdParamWrite.Visible = b
		cmdParamWrite.Enabled = b
	End Sub

	''' <summary>
	''' A zero serial or unit shows as "?", and a yellow background marks values taken from a file.
	''' </summary>
	Private Sub Refresh_Info()
		On Error Resume Next
		Dim cBack As Color = Color.White
		If ParamStatus = cFile Then
			cBack = LLMixYellow
		End If

		Dim iTemp As Integer

		iTemp = GetParamInt(12888) ' p_Serial
		If iTemp = 0 Then
			txtSerial.Text = "?"
		Else
			txtSerial.Text = CStr(iTemp)
		End If
		txtSerial.BackColor = cBack

		iTemp = GetParamInt(12889) ' p_Unit
		If iTemp = 0 Then
			txtUnit.Text = "?"
		Else
			txtUnit.Text = CStr(iTemp)
		End If
		txtUnit.BackColor = cBack

		txtDate_setup.Text = GetParamDate(12890) ' p_Date_Setup
		txtDate_setup.BackColor = cBack

		txtDate_cali.Text = GetParamDate(12892) ' p_Date_Cali
		txtDate_cali.BackColor = cBack

		txtName_setup.Text = GetParamInit(12891) ' p_Name_Setup
		txtName_setup.BackColor = cBack

		txtName_cali.Text = GetParamInit(12893) ' p_Name_Cali
		txtName_cali.BackColor = cBack

		txt_company.Text = SIP_Header.company
		txt_company.BackColor = cBack
		txt_signature.Text = SIP_Header.signature
		txt_signature.BackColor = cBack

		If ParamStatus = cTorrirel Then
			lbParameters.Text = "from Torrirel"
			lbParameters.BackColor = Color_OK
			lbParameters.Visible = True
		ElseIf ParamStatus = cFile Then
			lbParameters.Text = myParFile
			lbParameters.BackColor = LLMixYellow
			lbParameters.Visible = True
		Else
			lbParameters.Visible = False
		End If

		cmdExit.Focus()
	End Sub

	''' <summary>
	''' Reverse of Refresh_Info: parses the text boxes back into the six info parameters and the
	''' header. A date for which GetDate returns DateTime.MinValue is stored as 0, and any other
	''' date as its OLE Automation value rounded by CInt to a whole number. Names go through
	''' Characters_to_Long into 64-bit values.
	''' </summary>
	Private Sub Get_Info()
		On Error Resume Next

		SetParamInt(12888, GetInteger(txtSerial.Text))
		SetParamInt(12889, GetInteger(txtUnit.Text))

		Dim myDate As DateTime
		Dim myInt As Integer
		Dim myDbl As Double

		myDate = GetDate(txtDate_setup.Text)
		myInt = 0
		If myDate <> DateTime.MinValue Then
			myDbl = myDate.ToOADate
			myInt = CInt(myDbl)
		End If
		SetParamInt(12890, myInt)


		myDate = GetDate(txtDate_cali.Text)
		myInt = 0
		If myDate <> DateTime.MinValue Then
			myDbl = myDate.ToOADate
			myInt = CInt(myDbl)
		End If
		SetParamInt(12892, myInt)

		Dim myLon As System.Int64
		myLon = Characters_to_Long(txtName_setup.Text)
		SetParamInt(12891, myLon)

		myLon = Characters_to_Long(txtName_cali.Text)
		SetParamInt(12893, myLon)

		SIP_Header.company = txt_company.Text.Trim
		SIP_Header.signature = txt_signature.Text.Trim()
	End Sub

End Class
