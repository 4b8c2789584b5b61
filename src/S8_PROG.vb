' Edits a controller program of up to 20 steps for the entry selected by S8_GBL.work_Ano. Each
' step holds a status (off, iso or dyn), an interval, a setpoint and an increment. Load copies the
' steps from Hprog into the tmpProg buffer. ProgFile_Show paints that buffer into the grid, and
' Read_fgProg refills it from the grid cells. Status is edited through an owner-drawn combo box
' laid over the grid. Check_Prog validates the buffer and sets Row_Max, and must succeed before
' cmdOK_Click copies rows back into Hprog or cmdSave_Click writes a .prg file. Check_Modi compares
' the buffer with Hprog so that closing asks before changes are discarded.
Option Strict On
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System.IO

Public Class S8_PROG

	''' <summary>
	''' Grab point inside pnlMe, stored on mouse down so dragging keeps that point under the cursor.
	''' </summary>
	Private CurrentPosition As New Point
	Private MouseButton As MouseButtons = MouseButtons.None

	''' <summary>
	''' Value of the shared psw on entry, put back in FormClosing after Load overwrote it.
	''' </summary>
	Private prev_psw As Integer
	''' <summary>
	''' Stays False until Load finishes, so grid clicks raised while the grid is built are ignored.
	''' </summary>
	Private FormLoaded As Boolean = False
	''' <summary>
	''' Only True while the combo overlay is open for a row, so SelectedIndex changes made in code
	''' do not write a status into tmpProg.
	''' </summary>
	Private cboStatValid As Boolean = False
	''' <summary>
	''' True when work_Ano is 0 or the entry's ProgMode is 2. The grid is then read-only and only
	''' saving to file is offered.
	''' </summary>
	Private DoNotModify As Boolean = False
	''' <summary>
	''' Pixel height of one step row. It is shared by the grid rows, the combo overlay position and
	''' the combo item height.
	''' </summary>
	Private rowHeight As Integer
	Private cbo_row As Integer

	''' <summary>
	''' Index of the last step that has any data, set by Check_Prog and used by cmdOK_Click. It is
	''' -1 for an empty program.
	''' </summary>
	Private Row_Max As Short

	Private myFontText As Font

	Private Sub S8_PROG_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		' cont picks the Hprog row block and Hmach entry that this form edits.
		Dim cont As Integer = S8_GBL.work_Ano

		On Error Resume Next
		Me.Top = MainTop
		Me.Left = MainRight - Me.Width

		Init_Panel_Color(pnlMe, cSettMe, cSettMeEnd, 4)
		Init_Panel_Color(pnlCmd, cSettMe, cSettMeEnd, 7)

		cmdExit.Left = pnlMe.Width - cmdExit.Width - 6
		cmdExit.Visible = True

		Make_button_transparent(cmdHelp)
		If HelpLang = 1 Then
			ToolTip1.SetToolTip(Me.cmdOK, " Programm prüfen und in Torrirel-Datei speichern ")
			ToolTip1.SetToolTip(Me.cmdNew, " neues Programm ")
			ToolTip1.SetToolTip(Me.cmdOpen, " Programm-Datei öffnen ")
			ToolTip1.SetToolTip(Me.cmdSave, " Programm prüfen und in Programm-Datei speichern ")
		End If

		' With nothing selected or ProgMode 2, the form is view-only. Save is moved up to fill the
		' gap left by the hidden buttons.
		DoNotModify = (cont = 0) Or (Hmach(cont).ProgMode = 2)
		If DoNotModify Then
			cmdSave.Top = 31
			cmdOK.Visible = False
			cmdNew.Visible = False
			cmdOpen.Visible = False
			cmdSave.Visible = True
		Else
			cmdSave.Top = 175
			cmdOK.Visible = True : cmdNew.Visible = True : cmdOpen.Visible = True : cmdSave.Visible = True
			cmdOK.Enabled = True : cmdNew.Enabled = True : cmdOpen.Enabled = True : cmdSave.Enabled = True
		End If

		cboStat.Visible = False

		' tmpProg is a working copy, so grid edits leave Hprog untouched until OK is confirmed.
		' The name is kept only in element 0.
		For idx As Integer = 0 To 19
			tmpProg(idx).valid = Hprog(cont, idx).valid
			tmpProg(idx).status = Hprog(cont, idx).status
			tmpProg(idx).interval = Hprog(cont, idx).interval
			tmpProg(idx).setpoint = Hprog(cont, idx).setpoint
			tmpProg(idx).increment = Hprog(cont, idx).increment
		Next
		tmpProg(0).progname = Hprog(cont, 0).progname

		myFontText = New Font(lbFontText.Font, FontStyle.Regular)
		Init_fgProg()
		ProgFile_Show()

		' psw is switched for the life of the form and restored from prev_psw when it closes.
		prev_psw = psw : psw = 140
        cmdHelp.Visible = True
		FormLoaded = True
	End Sub

	Private Sub Init_fgProg()
		On Error Resume Next
		With fgProg
			.Visible = False
			' Adds 21 rows: 20 step rows plus a blank read-only row 20 below them.
			.Rows.Clear()
			.Rows.Add(21)

            ' The column units sum to 132 (12 + 4 × 30), so the columns fill the grid width. For
            ' example, a width of 660 gives 60 for the step number column and 150 for each of the
            ' others.
            Dim wScl As Double = .Width / 132
            ' Dividing by 20.2 instead of 20 leaves a little spare height, so all 20 step rows fit
            ' under the header without scrolling.
            Dim hScl As Double = (.Height - .ColumnHeadersHeight) / 20.2
			rowHeight = CInt(hScl)

			.Columns(0).Width = CInt(12 * wScl)
			.Columns(1).Width = CInt(30 * wScl)
			.Columns(2).Width = CInt(30 * wScl)
			.Columns(3).Width = CInt(30 * wScl)
			.Columns(4).Width = CInt(30 * wScl)

			For idx As Integer = 0 To 19
				.Rows(idx).Height = rowHeight
				.Rows(idx).Cells(0).Style.BackColor = cToolForm
				.Rows(idx).Cells(0).Style.SelectionBackColor = cToolForm
				.Rows(idx).Cells(0).Style.Font = myFontText
				.Rows(idx).Cells(0).ReadOnly = True
				' Column 0 shows the 1-based step number and is never editable. Columns 1 to 4
				' hold interval, setpoint, status and increment.
				.Rows(idx).Cells(0).Value = CStr(idx + 1)

				.Rows(idx).Cells(1).Style.BackColor = white
				.Rows(idx).Cells(1).Style.SelectionBackColor = white
				.Rows(idx).Cells(1).Style.Font = myFontText
				.Rows(idx).Cells(1).ReadOnly = DoNotModify

				.Rows(idx).Cells(2).Style.BackColor = white
				.Rows(idx).Cells(2).Style.SelectionBackColor = white
				.Rows(idx).Cells(2).Style.Alignment = DataGridViewContentAlignment.MiddleCenter
				.Rows(idx).Cells(2).Style.Font = myFontText
				.Rows(idx).Cells(2).ReadOnly = DoNotModify

				.Rows(idx).Cells(3).Style.BackColor = white
				.Rows(idx).Cells(3).Style.SelectionBackColor = white
				.Rows(idx).Cells(3).Style.Alignment = DataGridViewContentAlignment.MiddleCenter
				.Rows(idx).Cells(3).Style.Font = myFontText
				.Rows(idx).Cells(3).ReadOnly = DoNotModify

				.Rows(idx).Cells(4).Style.BackColor = white
				.Rows(idx).Cells(4).Style.SelectionBackColor = white
				.Rows(idx).Cells(4).Style.Alignment = DataGridViewContentAlignment.MiddleCenter
				.Rows(idx).Cells(4).Style.Font = myFontText
				.Rows(idx).Cells(4).ReadOnly = DoNotModify
			Next

			For cnt As Integer = 0 To 4
				.Rows(20).Cells(cnt).Style.BackColor = cToolForm
				.Rows(20).Cells(cnt).Style.SelectionBackColor = cToolForm
				.Rows(20).Cells(cnt).ReadOnly = True
				.Rows(20).Cells(cnt).Value = ""
			Next

			.Visible = True
			.Rows(1).Cells(3).Value = eProgStatus.iso
		End With

		' Cleared before SelectedIndex is set so the guarded SelectedIndexChanged handler leaves
		' tmpProg alone.
		cboStatValid = False
		cboStat.Items.Clear()
		' Combo index 0 to 3 maps to undefined, off, iso and dyn in the SelectedIndexChanged and
		' CellClick handlers. The padded texts appear only in the drop-down, while the grid shows
		' the bare words.
		cboStat.Items.Add("        ")
		cboStat.Items.Add("     off")
		cboStat.Items.Add("     iso")
		cboStat.Items.Add("     dyn")
		cboStat.SelectedIndex = 0
		cboStat.DrawMode = DrawMode.OwnerDrawVariable
	End Sub

	Private Sub fgProg_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles fgProg.CellClick

		If Not FormLoaded Then Exit Sub
		If DoNotModify Then Exit Sub

		Dim rn As Integer = e.RowIndex
		Dim cn As Integer = e.ColumnIndex

		If rn < 0 Or rn > 19 Then Exit Sub

		On Error Resume Next
		With fgProg
			' Clicking the status column opens the combo over that cell. Any other column closes
			' the combo and returns focus to the grid.
			If cn = 3 Then

				cbo_row = rn
				' Left is the summed width of columns 0 to 2. Top assumes row 0 is the first
				' visible row, which the Scroll handler enforces. For example, row 3 with
				' rowHeight 20 and a 25-pixel header gives Top = grid top + 83.
				cboStat.Left = .Left + .Columns(0).Width + .Columns(1).Width + .Columns(2).Width
				cboStat.Width = .Columns(3).Width
				cboStat.Top = .Top + rn * rowHeight + .ColumnHeadersHeight - 2
				cboStat.Height = rowHeight
				' Preselected from tmpProg before cboStatValid turns True, so this assignment does
				' not count as a user choice.
				Select Case tmpProg(rn).status
					Case eProgStatus.off
						cboStat.SelectedIndex = 1
					Case eProgStatus.iso
						cboStat.SelectedIndex = 2
					Case eProgStatus.dyn
						cboStat.SelectedIndex = 3
					Case Else
						cboStat.SelectedIndex = 0
				End Select
				cboStat.Visible = True
				cboStatValid = True
				cboStat.Refresh()
				cboStat.Focus()

			Else
				cboStat.Visible = False
				cboStatValid = False
				.Focus()

			End If
		End With
	End Sub

	Private Sub fgProg_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles fgProg.Scroll
		On Error Resume Next
		' Pins the view to row 0 so the fixed row offsets used to place the combo stay correct.
		fgProg.FirstDisplayedCell = fgProg.Rows(0).Cells(0)
	End Sub

	Private Function Check_Prog() As Boolean
		Dim errstr As String = ""

		On Error Resume Next
		' Row_Max ends at the last step with any status at or above off, or any interval, setpoint
		' or increment of at least 1. For example, data in steps 1 to 3 and a setpoint in step 5
		' gives Row_Max 4, and the empty step 4 then fails with "missing: controller on step 4".
		Row_Max = -1
		Check_Prog = True

		Read_fgProg()
		' allgemeine Tests
		For idx As Short = 0 To 19
			' Every valid flag is cleared first, so only steps that pass the detailed tests are
			' marked valid again.
			tmpProg(idx).valid = False
			If (tmpProg(idx).status >= eProgStatus.off) Then Row_Max = idx
			If (tmpProg(idx).setpoint >= 1) Then Row_Max = idx
			If (tmpProg(idx).interval >= 1) Then Row_Max = idx
			If (tmpProg(idx).increment >= 1) Then Row_Max = idx
		Next

		' Steps up to Row_Max are checked in order. The first failure stops the loop and its
		' message names the 1-based step. An off step needs no values, dyn needs an increment of
		' at least 0.01, and iso and dyn need a setpoint of at least 1 and an interval of at least
		' 0.1.
		If Row_Max >= 0 Then
			' detaillierte Tests
			For idx As Short = 0 To Row_Max

				' status
				If (tmpProg(idx).status < eProgStatus.off) Then
					errstr = "missing: controller on step " & (idx + 1)
					Check_Prog = False : Exit For
				End If

				' increment
				If (tmpProg(idx).status = eProgStatus.dyn) And (tmpProg(idx).increment < 0.01) Then
					errstr = "missing: increment [°C/min] on step " & (idx + 1)
					Check_Prog = False : Exit For
				End If

				' setpoint
				If (tmpProg(idx).setpoint < 1) And ((tmpProg(idx).status = eProgStatus.iso) Or (tmpProg(idx).status = eProgStatus.dyn)) Then
					errstr = "missing: setpoint [°C] on step " & (idx + 1)
					Check_Prog = False : Exit For
				End If

				' interval
				If (tmpProg(idx).interval < 0.1) And ((tmpProg(idx).status = eProgStatus.iso) Or (tmpProg(idx).status = eProgStatus.dyn)) Then
					errstr = "missing: interval [min] on step " & (idx + 1)
					Check_Prog = False : Exit For
				End If

				' A step only becomes valid when it and every earlier step passed. Steps after a
				' failure keep valid False.
				If Check_Prog Then tmpProg(idx).valid = True
			Next
		End If

		If Not Check_Prog Then
			MsgBox(errstr, MsgBoxStyle.Information, "check of program")
			Exit Function
		End If

		If Row_Max < 0 Then
			MsgBox("program is empty", MsgBoxStyle.Information, "check of program")
			Check_Prog = False
			Exit Function
		End If

		' Repaints only on success, so the grid shows the newly valid steps in their highlight
		' colours.
		ProgFile_Show()
	End Function

	Private Sub CmdNew_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdNew.Click
		cmdNew.Enabled = False
		If MsgBox("New program?", MsgBoxStyle.OkCancel Or MsgBoxStyle.Question) = MsgBoxResult.Ok Then
			tmpProg(0).progname = ""
			ProgFile_Clear()
			ProgFile_Show()
		End If
		cmdNew.Enabled = True
	End Sub

	Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSave.Click
		' Validation comes first, so a program that fails the checks is never written to a file.
		If Not Check_Prog() Then Exit Sub
		cmdSave.Enabled = False

		Dim fname, fpath, fullname As String
		On Error Resume Next
		sSave.DefaultExt = "prg"
		sSave.Title = "Save Program-file as ..."
		sSave.Filter = "*.prg"
		' The previous name is offered in the dialog only if that file still exists in PrgPath.
		fullname = PrgPath & tmpProg(0).progname & ".prg"
		If File.Exists(fullname) Then
			sSave.FileName = fullname
			sSave.DefaultPath = PrgPath
		Else
			sSave.FileName = ""
			sSave.DefaultPath = PrgPath
		End If

		Menu_Branch(260)
		' The dialog outcome is read back from sSave after Menu_Branch returns.
		If sSave.ok Then
			fullname = sSave.FileName
			fname = Get_FileName(fullname)
			fpath = Get_Path(fullname)
			' Choosing another folder makes it the new PrgPath and sets User_modified.
			If PrgPath <> fpath Then
				PrgPath = fpath
				User_modified = True
			End If

			If IsValidFileNameOrPath(fullname) Then
				ProgFile_Write(fullname)
				' After a write, the form title and tmpProg name follow the chosen file name.
				tmpProg(0).progname = Path.GetFileNameWithoutExtension(fullname)
				ProgFile_Show()
			End If
		End If

		cmdSave.Enabled = True
	End Sub

	Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
		Dim succeed As Boolean
		Dim cont As Integer = S8_GBL.work_Ano

		On Error Resume Next
		succeed = Check_Prog()
		If Not succeed Then Exit Sub

		' Nothing is written to Hprog if the buffer and its name equal the current Hprog contents.
		succeed = Check_Modi()
		If Not succeed Then Exit Sub
		If MsgBox("Write program to  " & Get_FileName(S8_USER.ActFile(cont)) & " ?", MsgBoxStyle.OkCancel Or MsgBoxStyle.Question) <> MsgBoxResult.Ok Then Exit Sub

		' delete old prog in Hprog
		Dim sum_t As Integer = 0
		' All 20 Hprog steps are reset first, so steps from a longer earlier program do not remain
		' after a shorter one is stored.
		For idx1 As Integer = 0 To 19
			Hprog(cont, idx1).valid = False
			Hprog(cont, idx1).status = eProgStatus.undefined
			Hprog(cont, idx1).interval = 0
			Hprog(cont, idx1).elapsed = 0
			Hprog(cont, idx1).setpoint = 0
			Hprog(cont, idx1).increment = 0
		Next

		' save tmpProg to Hprog
		' Row_Max was fixed in Check_Prog()
		If Row_Max < 0 Then
			Hprog(cont, 0).progname = ""
		Else
			For idx1 As Integer = 0 To Row_Max

					With Hprog(cont, idx1)
						.valid = tmpProg(idx1).valid
						.status = tmpProg(idx1).status
						.interval = tmpProg(idx1).interval
						' elapsed is a running total of 60 × interval. For example, intervals 10
						' and 5 give elapsed 600 and 900.
						sum_t += (60 * .interval)
						.elapsed = sum_t
						.setpoint = tmpProg(idx1).setpoint
						.increment = tmpProg(idx1).increment
						' Max step finden
						If Not .valid Then
							Hmach(cont).max_step = CShort(idx1 - 1)
							Exit For
						End If
					End With

			Next
		End If

		' The name is copied even when Row_Max is negative, overwriting the empty name set above.
		Hprog(cont, 0).progname = tmpProg(0).progname

		' The stored program restarts: ProgMode 0, step 0 and the last step set to Row_Max.
		Hmach(cont).ProgMode = 0
		Hmach(cont).max_step = Row_Max
		Hmach(cont).act_step = 0

		S8_ActFile_Update(cont, False, False, False, True, False, False, True, False, False)
		' Hprog now matches tmpProg, so the Check_Modi call in FormClosing finds no change and
		' closes without asking.
		Me.Close()
	End Sub

	Private Function Check_Modi() As Boolean
		Dim cont As Integer = S8_GBL.work_Ano

		On Error Resume Next
		Check_Modi = False

		' Reads the grid first so unsaved cell edits count. Returns True on the first differing
		' field in any of the 20 steps, or when the name differs.
		Read_fgProg()
		For idx As Integer = 0 To 19
			If Hprog(cont, idx).valid <> tmpProg(idx).valid Then Check_Modi = True
			If Hprog(cont, idx).status <> tmpProg(idx).status Then Check_Modi = True
			If Hprog(cont, idx).interval <> tmpProg(idx).interval Then Check_Modi = True
			If Hprog(cont, idx).setpoint <> tmpProg(idx).setpoint Then Check_Modi = True
			If Hprog(cont, idx).increment <> tmpProg(idx).increment Then Check_Modi = True
			If Check_Modi Then Exit For
		Next
		If Hprog(cont, 0).progname <> tmpProg(0).progname Then Check_Modi = True
	End Function

	Private Sub CmdOpen_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOpen.Click
		Dim fname, fpath, fullname As String
		Dim succeed As Boolean

		On Error Resume Next
		cmdOpen.Enabled = False

		sOpen.DefaultExt = "prg"
		sOpen.Title = "Select a Program-file  (.prg)"
		sOpen.Filter = "*.prg"
		fullname = PrgPath & tmpProg(0).progname & ".prg"
		If File.Exists(fullname) Then
			sOpen.FileName = fullname
			sOpen.DefaultPath = PrgPath
		Else
			sOpen.FileName = ""
			sOpen.DefaultPath = PrgPath
		End If

        Menu_Branch(250)
		If sOpen.ok Then
			fullname = sOpen.FileName
			fname = Get_FileName(fullname)
			fpath = Get_Path(fullname)
			If PrgPath <> fpath Then
				PrgPath = fpath
				User_modified = True
			End If

			' The title and name change only when ProgFile_Read reports success.
			succeed = ProgFile_Read(fullname)
			If succeed Then
				tmpProg(0).progname = Path.GetFileNameWithoutExtension(fullname)
				ProgFile_Show()
			End If
		End If

		cmdOpen.Enabled = True
	End Sub

	Private Sub ProgFile_Show()

		On Error Resume Next
		' An empty name shows a generic caption instead of a blank title.
		If tmpProg(0).progname = "" Then
			lbMe.Text = "Controller Program"
		Else
			lbMe.Text = tmpProg(0).progname
		End If

		With fgProg
			.Visible = False
			.ClearSelection()
			For idx As Integer = 0 To 19
				' The step number cell is highlighted only when an entry is selected, because
				' Show_ActualStep reads Hmach for it.
				If S8_GBL.work_Ano > 0 Then Show_ActualStep(idx)
				Show_Time(idx)
				Show_Setpoint(idx)
				Show_Status(idx)
				Show_Increment(idx)
			Next
			.Visible = True
		End With
	End Sub

	Private Sub Show_ActualStep(ByVal sn As Integer)
		Dim cont As Integer = S8_GBL.work_Ano
		On Error Resume Next
		With fgProg.Rows(sn).Cells(0)
			' Marks the current step only while ProgMode is 2. Every other step number cell keeps
			' the normal colour.
			If (Hmach(cont).ProgMode = 2) And (Hmach(cont).act_step = sn) Then
				.Style.BackColor = cSettMeSel
				.Style.SelectionBackColor = cSettMeSel
			Else
				.Style.BackColor = cToolForm
				.Style.SelectionBackColor = cToolForm
			End If
		End With
	End Sub
	Private Sub Show_Time(ByVal sn As Integer)
		On Error Resume Next
		With fgProg.Rows(sn).Cells(1)
			' A zero interval shows an empty cell. Interval is formatted as a whole number,
			' setpoint with one decimal and increment with two.
			If tmpProg(sn).interval > 0 Then
				.Value = VB.Format(tmpProg(sn).interval, "#####0")
				.Style.BackColor = LMixGray : .Style.SelectionBackColor = LMixGray
			Else
				.Value = ""
				.Style.BackColor = white : .Style.SelectionBackColor = white
			End If
		End With
	End Sub

	Private Sub Show_Setpoint(ByVal sn As Integer)
		On Error Resume Next
		With fgProg.Rows(sn).Cells(2)
			If tmpProg(sn).setpoint > 0 Then
				.Value = VB.Format(tmpProg(sn).setpoint, "###0.0")
			Else
				.Value = ""
			End If

			' Setpoint and increment are shaded only after Check_Prog marked the step valid.
			' Interval is shaded whenever it is above zero.
			If (tmpProg(sn).setpoint > 0) And tmpProg(sn).valid Then
				.Style.BackColor = LMixGray : .Style.SelectionBackColor = LMixGray
			Else
				.Style.BackColor = white : .Style.SelectionBackColor = white
			End If
		End With
	End Sub

	Private Sub Show_Status(ByVal sn As Integer)
		On Error Resume Next
		With fgProg.Rows(sn).Cells(3)
			Select Case tmpProg(sn).status
				Case eProgStatus.off
					.Value = "off"
				Case eProgStatus.iso
					.Value = "iso"
				Case eProgStatus.dyn
					.Value = "dyn"
				Case Else
					.Value = ""
			End Select

			' Status colour also depends on valid: off and the two controlled modes get different
			' colours, and unchecked steps stay white.
			If tmpProg(sn).valid Then
				Select Case tmpProg(sn).status
					Case eProgStatus.off
						.Style.BackColor = Color_OffSel : .Style.SelectionBackColor = Color_OffSel
					Case eProgStatus.iso
						.Style.BackColor = LMixGreen : .Style.SelectionBackColor = LMixGreen
					Case eProgStatus.dyn
						.Style.BackColor = LMixGreen : .Style.SelectionBackColor = LMixGreen
					Case Else
						.Style.BackColor = white : .Style.SelectionBackColor = white
				End Select
			Else
				.Style.BackColor = white : .Style.SelectionBackColor = white
			End If
		End With
	End Sub

	Private Sub Show_Increment(ByVal sn As Integer)
		On Error Resume Next
		With fgProg.Rows(sn).Cells(4)
			If tmpProg(sn).increment > 0 Then
				.Value = VB.Format(tmpProg(sn).increment, "###0.00")
			Else
				.Value = ""
			End If

			If (tmpProg(sn).increment > 0) And tmpProg(sn).valid Then
				.Style.BackColor = LMixGray : .Style.SelectionBackColor = LMixGray
			Else
				.Style.BackColor = white : .Style.SelectionBackColor = white
			End If
		End With
	End Sub

	''' <summary>
	''' Reverses the Show_ routines by reading every step from the grid. Empty cells give 0, and any
	''' status text other than exactly "off", "iso" or "dyn" gives undefined.
	''' </summary>
	Private Sub Read_fgProg()
		On Error Resume Next
		With fgProg
			For idx As Integer = 0 To 19
				With .Rows(idx)
					If .Cells(1).Value IsNot Nothing Then
						tmpProg(idx).interval = GetInteger(.Cells(1).Value.ToString())
					Else
						tmpProg(idx).interval = 0
					End If

					If .Cells(2).Value IsNot Nothing Then
						tmpProg(idx).setpoint = GetSingle(.Cells(2).Value.ToString())
					Else
						tmpProg(idx).setpoint = 0
					End If

					If .Cells(3).Value IsNot Nothing Then
						Select Case .Cells(3).Value.ToString()
							Case "off"
                                tmpProg(idx).status = eProgStatus.off
							Case "iso"
                                tmpProg(idx).status = eProgStatus.iso
							Case "dyn"
                                tmpProg(idx).status = eProgStatus.dyn
							Case Else
                                tmpProg(idx).status = eProgStatus.undefined
						End Select
					Else
                        tmpProg(idx).status = eProgStatus.undefined
					End If

					If .Cells(4).Value IsNot Nothing Then
						tmpProg(idx).increment = GetSingle(.Cells(4).Value.ToString())
					Else
						tmpProg(idx).increment = 0
					End If
				End With
			Next
		End With
	End Sub

	Private Sub cboStat_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboStat.SelectedIndexChanged

		On Error Resume Next
		' The overlay closes after one choice, and only the status cell of cbo_row is repainted.
		If Not cboStatValid Then Exit Sub
		Select Case cboStat.SelectedIndex
			Case 0
                tmpProg(cbo_row).status = eProgStatus.undefined
			Case 1
                tmpProg(cbo_row).status = eProgStatus.off
			Case 2
                tmpProg(cbo_row).status = eProgStatus.iso
			Case 3
                tmpProg(cbo_row).status = eProgStatus.dyn
			Case Else
                tmpProg(cbo_row).status = eProgStatus.undefined
		End Select
		cboStat.Visible = False
		cboStatValid = False
		Show_Status(cbo_row)
	End Sub

	Private Sub cboStat_MeasureItem(ByVal sender As Object, ByVal e As System.Windows.Forms.MeasureItemEventArgs) Handles cboStat.MeasureItem
		On Error Resume Next
		' Drop-down items take the grid row height so the list matches the grid.
		e.ItemHeight = rowHeight
		e.ItemWidth = cboStat.Width
	End Sub

	Private Sub cboStat_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles cboStat.DrawItem
		On Error Resume Next

		Dim rct As New Rectangle(1, e.Bounds.Top, e.Bounds.Width + 1, e.Bounds.Height)
		' An item is drawn highlighted when it is either selected or hot-tracked.
		Dim selected As Boolean = (e.State And (DrawItemState.HotLight Or DrawItemState.Selected)) <> 0

		e.DrawBackground()
		e.DrawFocusRectangle()

		If selected Then
			e.Graphics.DrawRectangle(PenSelFill, rct)
			e.Graphics.FillRectangle(BrushSelFill, rct)
			rct.Inflate(1, 1)
			e.Graphics.DrawRectangle(PenSelBorder, rct)

		Else
			e.Graphics.DrawRectangle(PenUnSelFill, rct)
			e.Graphics.FillRectangle(BrushUnSelFill, rct)
			rct.Inflate(1, 1)
			e.Graphics.DrawRectangle(PenUnSelBorder, rct)
		End If

		' The text is centred vertically with 2 pixels taken off the item height. For example, a
		' height of 24 and a font height of 16 place the text 3 pixels below the item top.
		e.Graphics.DrawString(cboStat.Items(e.Index).ToString(), myFontText, Brushes.Black _
			, e.Bounds.X + 2, _
			CSng(e.Bounds.Y + ((e.Bounds.Height - 2 - myFontText.Height) / 2)))
	End Sub

	Private Sub S8_PROG_FormClosing(ByVal eventSender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
		Dim ans As MsgBoxResult = MsgBoxResult.Ok
		' Compares the grid with Hprog, so unsaved edits or a loaded but unstored program trigger
		' a confirmation. Cancel keeps the form open.
		If Check_Modi() Then ans = All_MsgBox("Data modified. Quit anyway?", MsgBoxStyle.OkCancel Or MsgBoxStyle.Question, "")

		If ans = MsgBoxResult.Ok Then
			' On closing, psw is restored from its value at load.
			next_branch = eBranch.exit_branch
			FormLoaded = False
			psw = prev_psw
		Else
			e.Cancel = True
		End If
	End Sub
	Protected Overrides Sub OnKeyDown(ByVal kea As System.Windows.Forms.KeyEventArgs)
		Select Case kea.KeyCode
			Case Keys.Escape
				' Escape goes through Close, so the FormClosing prompt still applies.
				Me.Close()
		End Select
	End Sub
	Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
		Me.Close()
	End Sub

	Private Sub cmdExit_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.MouseEnter
		cmdExit.ImageIndex = 1
	End Sub
	Private Sub cmdExit_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.MouseLeave
		cmdExit.ImageIndex = 0
	End Sub

	Private Sub pnlMe_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlMe.MouseDown
		' Dragging is possible only while movable is set. The three pnlMe handlers together move
		' the form by its title panel.
		If Not movable Then Exit Sub

		MouseButton = e.Button
		CurrentPosition.X = e.X
		CurrentPosition.Y = e.Y
	End Sub
	Private Sub pnlMe_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlMe.MouseMove
		If Not movable Then Exit Sub

		Select Case MouseButton
			Case MouseButtons.Left
				' Keeps the grab point under the cursor. For example, grabbing at (30,10) with the
				' cursor at (500,200) gives Left 470 and Top 190.
				Me.Top = Cursor.Position.Y - CurrentPosition.Y
				Me.Left = Cursor.Position.X - CurrentPosition.X
			Case MouseButtons.None
			Case Else
		End Select
	End Sub
	Private Sub pnlMe_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlMe.MouseUp
		If Not movable Then Exit Sub
		MouseButton = MouseButtons.None
	End Sub

    Private Sub cmdHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdHelp.Click
        HelpManual(HelpLang)
    End Sub
End Class
