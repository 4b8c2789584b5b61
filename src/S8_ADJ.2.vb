' Runs a calibration dialog for eighteen channels: sixteen thermocouples and two pressures. It
' offers a final value adjustment, an offset step and a 20 mA step. Loading lays out the form,
' builds the channel grid and two thermocouple linearisation tables, and swaps the global password
' for show_gain; closing puts the old password back. Each OK handler moves the shared adj_step
' forward only from the step it expects, and hides its buttons and shows a progress bar when a
' measurement begins. Each cancel handler, while Chann_function is above -1, resets adj_step to 2
' and Chann_function to -1, which is the state set on load.
Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic.Compatibility
Partial Public Class S8_ADJ
	Inherits System.Windows.Forms.Form
	'---------------------------------------------------------------------------------------
	' Modul   :  S8_RADJ_B.FRM
	'
	' Date    : 04.11.2003
	' Modif.  : 10.01.2012  calibra-function changed
	' System  : TELBENO
	'
	' Purpose :
	'           Make calibration
	'---------------------------------------------------------------------------------------
	'---------------------------------------------------------------------------------------
	' Controls
	Public WithEvents cmdHelp As System.Windows.Forms.Button
	Public WithEvents ToolTip1 As System.Windows.Forms.ToolTip

	'---------------------------------------------------------------------------------------
	' Declarations
	' locale variables

	'---------------------------------------------------------------------------------------
	' Load event of S8_ADJ
	'
	Private Sub S8_ADJ_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		'---------------------------------------------------------------------------------------
		' 09.08.2005 colors for panels
		' 20.09.2005 move the form to main screen
		' 06.02.2010 password
		' 22.12.2011 help
		' 30.01.2012 final changes
		' 18.09.2012 button transparent

		On Error Resume Next

		' The form keeps the main window's top, and its right edge lines up with S8_GBL.MainRight,
		' so Width must already be final here.
		Top = S8_USER.MainTop
		Left = S8_GBL.MainRight - Width

		BackColor = S8_GBL.cSettForm

		Call S8_SUBS.Init_Panel_Color(pnlMe, S8_GBL.cSettMe, S8_GBL.cSettMeEnd, 4)

		Call S8_SUBS.Init_Panel_Color(pnlCmd, S8_GBL.cSettMe, S8_GBL.cSettMeEnd, 7)
		Call S8_SUBS.Init_Panel_Color(pnlTKtop, S8_GBL.cSettMe, S8_GBL.cSettMeEnd, 4)
		Call S8_SUBS.Init_Panel_Color(pnlCmdTK, S8_GBL.cSettMe, S8_GBL.cSettMeEnd, 7)
		Call S8_SUBS.Init_Panel_Color(pnlPrTop, S8_GBL.cSettMe, S8_GBL.cSettMeEnd, 4)
		Call S8_SUBS.Init_Panel_Color(pnlCmdPr, S8_GBL.cSettMe, S8_GBL.cSettMeEnd, 7)

		'----------- Close and help icon - buttons
		cmdExit.Left = pnlMe.Width - cmdExit.Width - 6
		cmdExit.Visible = True
		Call S8_SUBS.Make_button_transparent(cmdHelp)

		' German tooltips are set only when HelpLang is 1; otherwise the controls keep whatever
		' tooltips they already have.
		If S8_USER.HelpLang = 1 Then
			ToolTip1.SetToolTip(cmdOkTK, " nächster Schritt ")
			ToolTip1.SetToolTip(cmdOkPr, " nächster Schritt ")
			ToolTip1.SetToolTip(cmdOkOffset, " nächster Schritt ")
			ToolTip1.SetToolTip(cmdCancelTK, " abbrechen ")
			ToolTip1.SetToolTip(cmdCancelPr, " abbrechen ")
			ToolTip1.SetToolTip(cmdCancelOffset, " abbrechen ")

			ToolTip1.SetToolTip(txt_BS, " Kalibrierdaten des Sensors ")
			ToolTip1.SetToolTip(txt_FS, " Kalibrierdaten des Sensors ")
		End If

		'----- for password protection
		prev_psw = S8_GBL.psw
		' prev_psw must be saved before the overwrite, because FormClosed writes it back; while
		' the dialog is open the global password is show_gain.
		S8_GBL.psw = show_gain

		Call Init_Table()

		' channels 0 to 17 (16 thermocouples, 2 pressures); adj_* for the 16 thermocouples
		ReDim ch_def(17), ch_cali(17), ch_gain(17), ch_offset(17), adjust(17), offset(17), gain(17)
		ReDim adj_selected(15), adj_offset(15), adj_gain(15), adj_cnt(15)
		' Both tables are rebuilt on every load, each with 1251 Short entries covering 0 to 1000
		' °C in 0.8 °C steps.
		Lin_FeCuNi = Lin_Table(AddressOf Emf_FeCuNi)
		Lin_NiCrNi = Lin_Table(AddressOf Emf_NiCrNi)

		' Step 2 with channel function -1 is the idle state, the same one the cancel handlers
		' restore.
		adj_step = 2
		Chann_function = -1
		MnuCali.Enabled = True

		Show_TK_Instruction(0)
		Show_Pr_Instruction(0)
		cmdHelp.Visible = True

		' FormLoaded is true only from the end of loading until the close event.
		FormLoaded = True

	End Sub
	'---------------------------------------------------------------------------------------
	' Formunload event of S8_ADJ
	'
	Private Sub S8_ADJ_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
		'---------------------------------------------------------------------------------------
		' 06.02.2010 password
		' 31.01.2012 correct error

		S8_GBL.next_branch = 0
		FormLoaded = False

		' Undoes the swap to show_gain made on load.
		S8_GBL.psw = prev_psw

	End Sub
	'---------------------------------------------------------------------------------------
	' Linearisation for the final value adjustment, in the units of TK_final_store: 20 per °C,
	' entry cc for T = 0.8 * cc °C, 0 to 1000 °C. The gain there divides the raw signal by
	' 20 * final - 20 * Tx_ref - lin, so 20 * T - lin(cc) must be the thermocouple voltage E(T)
	' in the same units: lin(cc) = 20 * (T - E(T) / S0), with E the ITS-90 reference function
	' of the type (IEC 60584-1, NIST) and S0 = dE/dT at 0 °C, its sensitivity at the cold end.
	' For example type J: lin = 0, -92, -874, -3006 at 0, 100, 500, 1000 °C.
	'
	Private Function Lin_Table(ByVal Emf As Func(Of Double, Double)) As Short()
		' The upper bound 1250 gives 1251 entries, indexes 0 to 1250.
		Dim tab(1250) As Short
		' S0 is a forward difference over 0.001 °C, close to the slope at 0 °C; for type J it
		' comes out near 50.38 µV per °C, the first-order coefficient.
		Dim S0 As Double = (Emf(0.001) - Emf(0)) / 0.001
		Dim T As Double
		For cc As Integer = 0 To 1250
			' cc = 125 gives T = 100 °C, and cc = 1250 gives 1000 °C.
			T = 0.8 * cc
			' Subtracting Emf(0) makes entry 0 exactly 0 for both types: T = 0 gives 20 * (0 - 0)
			' = 0. Math.Round rounds halves to even, and CShort raises an overflow error if a
			' value leaves the Short range.
			tab(cc) = CShort(Math.Round(20 * (T - (Emf(T) - Emf(0)) / S0)))
		Next
		Return tab
	End Function

	' Type J (Fe-CuNi) reference function, µV, 0 to 1200 °C
	Private Function Emf_FeCuNi(ByVal T As Double) As Double
		Dim c() As Double
		' The coefficient set switches at 760 °C; 760 itself still uses the lower set.
		If T <= 760 Then
			c = {0, 50.381187815, 0.03047583693, -0.0000856810657, 0.00000013228195295, -1.7052958337E-10, 2.0948090697E-13, -1.2538395336E-16, 1.5631725697E-20}
		Else
			c = {296456.25681, -1497.6127786, 3.1787103924, -0.0031847686701, 0.0000015720819004, -3.0691369056E-10}
		End If
		' Poly takes c(0) as the constant term, so each array lists the lowest power first.
		Return Poly(c, T)
	End Function

	' Type K (NiCr-Ni) reference function, µV, 0 to 1372 °C
	Private Function Emf_NiCrNi(ByVal T As Double) As Double
		Dim c() As Double = {-17.600413686, 38.921204975, 0.018558770032, -0.000099457592874, 0.00000031840945719, -5.6072844889E-10, 5.6075059059E-13, -3.2020720003E-16, 9.7151147152E-20, -1.2104721275E-23}
		' The exponential term is added at every T; at 0 °C it almost exactly cancels the constant
		' -17.6, so the result there is near 0.
		Return Poly(c, T) + 118.5976 * Math.Exp(-0.0001183432 * (T - 126.9686) ^ 2)
	End Function

	''' <summary>
	''' Horner's scheme: it starts from the return variable's implicit 0 and works down from the
	''' highest coefficient. For c = {1, 2, 3} and T = 2 it gives 3, then 3*2+2 = 8, then 8*2+1 = 17
	''' = 1 + 2*2 + 3*4. An empty array returns 0.
	''' </summary>
	Private Function Poly(ByVal c() As Double, ByVal T As Double) As Double
		For i As Integer = c.Length - 1 To 0 Step -1
			Poly = Poly * T + c(i)
		Next
	End Function
	'---------------------------------------------------------------------------------------
	' KeyDown event of S8_ADJ
	'
	Protected Overrides Sub OnKeyDown(ByVal kea As KeyEventArgs)
		' Only the thermocouple buttons are reached from the keyboard. CmdOkTK_Click leaves at
		' once while cmdOkTK is hidden, so Enter does nothing during a measurement.
		Dim KeyCode As System.Windows.Forms.Keys = kea.KeyCode
		'---------------------------------------------------------------------------------------
		Select Case KeyCode
			Case System.Windows.Forms.Keys.Return
				Call CmdOkTK_Click(cmdOkTK, New System.EventArgs())
			Case System.Windows.Forms.Keys.Escape
				' Escape can use the thermocouple cancel for any procedure, because all three
				' cancel handlers reset the same state.
				Call cmdCancelTK_Click(cmdCancelTK, New System.EventArgs())

		End Select

	End Sub
	'---------------------------------------------------------------------------------------
	' Init_Table
	Private Sub Init_Table()
		'---------------------------------------------------------------------------------------
		' 09.08.2005 color for font
		Dim i As Integer
		Dim FontHeight As Double
		Dim ScaleWidth As Double
		Dim lbFontC As System.Drawing.Font
		Dim lbFontT As System.Drawing.Font
		'---------------------------------------------------------------------------------------
		lbFontC = New System.Drawing.Font(lbFontColor.Font, System.Drawing.FontStyle.Bold)
		lbFontT = New System.Drawing.Font(lbFontText.Font, System.Drawing.FontStyle.Regular)

		' This comes after the fonts are created, so a font failure still raises; from here on, a
		' failing grid setting is skipped.
		On Error Resume Next

		' The grid stays hidden during layout so it is not redrawn for each of the many style
		' changes below.
		With fgTable
			.Visible = False

			.Rows.Clear()
			.Rows.Add(18)

			' The column widths add up to 10 + 30 + 25 + 25 + 25 = 115 units, so the five columns
			' fill the grid width.
			ScaleWidth = .Width / 115

			' Divides the space below the header among 18 rows, so every channel shows without
			' scrolling.
			FontHeight = (.Height - .ColumnHeadersHeight) / 18

			'------------------------------Breite --------------------------------
			.Columns(0).Width = 10 * ScaleWidth
			.Columns(1).Width = 30 * ScaleWidth
			.Columns(2).Width = 25 * ScaleWidth
			.Columns(3).Width = 25 * ScaleWidth
			.Columns(4).Width = 25 * ScaleWidth

			For i = 0 To 17
				.Rows.Item(i).Height = FontHeight

				'--------- Channel number
				.Rows.Item(i).Cells.Item(0).Style.BackColor = S8_GBL.cToolForm
				.Rows.Item(i).Cells.Item(0).Style.SelectionBackColor = S8_GBL.cToolForm
				.Rows.Item(i).Cells.Item(0).Style.Font = lbFontT
				.Rows.Item(i).Cells.Item(0).ReadOnly = True

				' Row indexes 0 to 17 are shown as channel numbers 1 to 18.
				.Rows.Item(i).Cells.Item(0).Value = CStr(i + 1)

				'--------- 'ShortCut
				.Rows.Item(i).Cells.Item(1).Style.BackColor = S8_GBL.cToolPanel
				.Rows.Item(i).Cells.Item(1).Style.SelectionBackColor = S8_GBL.cToolPanel
				.Rows.Item(i).Cells.Item(1).Style.Font = lbFontT
				.Rows.Item(i).Cells.Item(1).ReadOnly = True

				'--------- Step value for 20mA - 'final/12 (+%)
				.Rows.Item(i).Cells.Item(2).Style.BackColor = S8_GBL.cToolPanel
				.Rows.Item(i).Cells.Item(2).Style.SelectionBackColor = S8_GBL.cToolPanel
				.Rows.Item(i).Cells.Item(2).Style.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
				.Rows.Item(i).Cells.Item(2).Style.Font = lbFontT
				.Rows.Item(i).Cells.Item(2).ReadOnly = True

				'--------- Sensor mV at 0%
				.Rows.Item(i).Cells.Item(3).Style.BackColor = S8_GBL.cToolForm
				.Rows.Item(i).Cells.Item(3).Style.SelectionBackColor = S8_GBL.cToolForm
				.Rows.Item(i).Cells.Item(3).Style.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
				.Rows.Item(i).Cells.Item(3).Style.Font = lbFontT
				.Rows.Item(i).Cells.Item(3).ReadOnly = True

				'--------- Sensor mV at 400%
				.Rows.Item(i).Cells.Item(4).Style.BackColor = S8_GBL.cToolForm
				.Rows.Item(i).Cells.Item(4).Style.SelectionBackColor = S8_GBL.cToolForm
				.Rows.Item(i).Cells.Item(4).Style.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
				.Rows.Item(i).Cells.Item(4).Style.Font = lbFontT
				.Rows.Item(i).Cells.Item(4).ReadOnly = True
			Next

			' The height is recomputed from the row height actually applied, plus the header and
			' 2, so rounded row heights leave no partial row or gap.
			.Height = 18 * .Rows.Item(1).Height + .ColumnHeadersHeight + 2
			.Visible = True
		End With

	End Sub
	'---------------------------------------------------------------------------------------
	' keep the table at the first row
	'
	Private Sub fgTable_Scroll(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.ScrollEventArgs) Handles fgTable.Scroll
		'---------------------------------------------------------------------------------------

		fgTable.FirstDisplayedCell = fgTable.Rows(0).Cells(0)

	End Sub
	'---------------------------------------------------------------------------------------
	' cancel final value adjustment
	'
	Private Sub cmdCancelTK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancelTK.Click
		'---------------------------------------------------------------------------------------

		If Chann_function > -1 Then
			' Acts only while a channel function is active; otherwise adj_step is left as it is.
			Chann_function = -1
			adj_step = 2
		End If

	End Sub
	''' <summary>
	''' Same reset as cmdCancelTK_Click, for the offset procedure.
	''' </summary>
	Private Sub cmdCancelOffset_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancelOffset.Click
		'---------------------------------------------------------------------------------------
		' 20.09.2005

		If Chann_function > -1 Then
			Chann_function = -1
			adj_step = 2
		End If

	End Sub
	' --------------------------------------------------------------------
	' next step of final value adjustment
	'
	' 18.08.2003 format adjust
	Private Sub CmdOkTK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOkTK.Click
		'---------------------------------------------------------------------------------------
		' 05.09.2005 disabel function

		On Error Resume Next

		' This guard matters for calls from OnKeyDown, which reach this handler even while the
		' button is hidden.
		If Not cmdOkTK.Visible Then Exit Sub

		' Each case moves adj_step one stage forward, only from its matching ...ok step; any other
		' value of adj_step is left unchanged.
		Select Case adj_step

			Case row_sel_ok
				adj_step = TK_final_start

			Case TK_final_start_ok
				Call Show_TK_Instruction(3)

				PrgBarTK.Value = 1
				PrgBarTK.Visible = True
				cmdOkTK.Visible = False
				cmdCancelTK.Visible = False

				' The time is taken just before adj_step becomes TK_final_values, the measuring
				' stage.
				adj_time = S8_SUBS.RealTime(1)
				adj_step = TK_final_values

			Case TK_final_text_ok
				' The range check is inclusive: 20 and 1000 pass, while 1001 or 15 shows the
				' message and leaves adj_step on TK_final_text_ok so the user can retype. 1000 is
				' also the highest temperature in the linearisation tables.
				final = S8_SUBS.GetNumber(txt_Final.Text)
				minlim = 20
				maxlim = 1000

				If final < minlim Or final > maxlim Then
					MsgBox("range: " & minlim & " ..." & maxlim, MsgBoxStyle.Information, "final value")
				Else
					adj_step = TK_final_store
				End If

		End Select

	End Sub

	Private Sub CmdOkOffset_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOkOffset.Click
		'---------------------------------------------------------------------------------------
		' 18.08.2003 format adjust

		On Error Resume Next

		If Not cmdOkOffset.Visible Then Exit Sub

		' The warning comes before the step check, so confirming it changes nothing unless
		' adj_step is offset_start.
		If MsgBox("Previous calibration values are overwritten!", MsgBoxStyle.OkCancel + MsgBoxStyle.Exclamation Or MsgBoxStyle.ApplicationModal) = MsgBoxResult.Ok Then
			Select Case adj_step

				Case offset_start
					Call Show_Offset_Instruction(2)
					' The offset and thermocouple bars start at 1; the 20 mA bar starts at 0.
					PrgBarOffset.Value = 1
					PrgBarOffset.Visible = True
					cmdOkOffset.Visible = False
					cmdCancelOffset.Visible = False

					adj_time = S8_SUBS.RealTime(1)
					adj_step = offset_values
			End Select
		End If

	End Sub
	'---------------------------------------------------------------------------------------
	' cancel 20mA calibration
	'
	Private Sub cmdCancelPr_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancelPr.Click
		'---------------------------------------------------------------------------------------
		' 20.09.2005

		If Chann_function > -1 Then
			Chann_function = -1
			adj_step = 2
		End If

	End Sub
	'---------------------------------------------------------------------------------------
	' next step of 20mA calibration
	'
	Private Sub cmdOkPr_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOkPr.Click
		'---------------------------------------------------------------------------------------
		' 20.09.2005

		On Error Resume Next

		' Same visibility guard as CmdOkTK_Click, so clicks during the 20 mA measurement are
		' ignored.
		If Not cmdOkPr.Visible Then Exit Sub

		Select Case adj_step
			Case Pr_row_ok
				adj_step = Pr_type

			Case Pr_type_ok
				adj_step = Pr_type_save

			Case Pr_20mA_ok
				Call Show_Pr_Instruction(4)

				prgBarPr.Value = 0
				prgBarPr.Visible = True
				cmdOkPr.Visible = False
				cmdCancelPr.Visible = False

				' The count and sum are cleared so a repeated 20 mA step does not add onto a
				' previous run's values.
				Pr_cnt = 0
				Sum_20mA = 0

				adj_time = S8_SUBS.RealTime(0.1)
				adj_step = Pr_20mA_values

		End Select

	End Sub
	'---------------------------------------------------------------------------------------
	' close the form
	'
	Private Sub cmdExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdExit.Click
		'---------------------------------------------------------------------------------------

		Me.Close()

	End Sub
	''' <summary>
	''' The button shows image 1 while the pointer is over it and image 0 again on leave.
	''' </summary>
	Private Sub cmdExit_MouseEnter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdExit.MouseEnter
		'---------------------------------------------------------------------------------------

		cmdExit.ImageIndex = 1

	End Sub

	Private Sub cmdExit_MouseLeave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdExit.MouseLeave
		'---------------------------------------------------------------------------------------

		cmdExit.ImageIndex = 0

	End Sub

End Class
