''' <summary>
''' Shows and edits one device module's variables and parameters over CAN through I_CAN. On load it
''' reads a device id, maps it to a module number and a label, and builds a grid for the selected
''' tab from C_GEN's name tables. Rows are then filled one per call of Trigger_BackColorChanged,
''' which reads the row's value and advances Loadstep until every data row is done and DataLoaded is
''' set. Editing a decimal or hex cell sends the new value and reads it back. The busy, Loadstep,
''' row_max and DataLoaded fields coordinate these handlers, and S8_GBL.psw is saved on load and
''' restored on closing.
''' </summary>
Friend Class S8_VARS
	Inherits System.Windows.Forms.Form
	
#Region "Upgrade Support "
	Private Shared m_vb6FormDefInstance As S8_VARS
	Private Shared m_InitializingDefInstance As Boolean
	''' <summary>
	''' Returns the shared instance, creating a new form when there is none or the last one was
	''' disposed.
	''' </summary>
	Public Shared Property DefInstance() As S8_VARS
		Get
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New S8_VARS()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As S8_VARS)
			m_vb6FormDefInstance = Value
		End Set
	End Property
#End Region
	
	''' <summary>
	''' Drag state for moving the form by its header panel: the click offset within pnlMe and the
	''' button held.
	''' </summary>
	Dim CurrentPosition As New System.Drawing.Point
	Dim MouseButton As System.Windows.Forms.MouseButtons = System.Windows.Forms.MouseButtons.None
	
	''' <summary>
	''' Holds S8_GBL.psw from before load so FormClosing can restore it.
	''' </summary>
	Private prev_psw As Integer
	
	''' <summary>
	''' Loadstep is the 1-based number of the next row to read, so row Loadstep-1 is read; 0 means
	''' start over. item_sel is the item class code passed to ReadFanTask and SendFanTask, set by
	''' each Show_ method.
	''' </summary>
	Private Loadstep, item_sel As Integer
	''' <summary>
	''' mi combines the selection as ll + mm*8; for example ll=2, mm=1 gives mi=10.
	''' </summary>
	Private ll, mm, mi As Integer
	
	''' <summary>
	''' row_cnt is the next row ShowRow writes; row_max is the index of the last data row, with one
	''' empty row after it.
	''' </summary>
	Private row_cnt, row_max As Integer
	
	''' <summary>
	''' Name of the tab page the grid was built for; Init_Grid dispatches on it.
	''' </summary>
	Private tabsel As String
	
	''' <summary>
	''' True while the grid is rebuilt or an edit is exchanged, so the read handler skips its step.
	''' </summary>
	Private busy As Boolean
	Private host As Boolean
	
	''' <summary>
	''' Trimmed cell text captured when editing starts; used to skip unchanged edits and to restore
	''' the cell when a send fails.
	''' </summary>
	Private edit_value As String = ""
	
	''' <summary>
	''' Module number chosen from the device id and passed to the C_GEN assignment routines to pick
	''' the name tables.
	''' </summary>
	Private myModule As Integer
	
	''' <summary>
	''' The read handler does nothing until FormLoaded is set at the end of Load and until
	''' DataLoaded becomes true.
	''' </summary>
	Private FormLoaded As Boolean = False
	Private DataLoaded As Boolean = False
	
	Private Sub S8_VARS_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		
		Dim mod_type As String = ""
		Dim s As String
		Dim dev_id As Integer
		
		s = ""
		
		' Any error in a later step is skipped and execution continues on the next line.
		On Error Resume Next
		
		prev_psw = S8_GBL.psw
		' psw is set to 60 while this form is open; the previous value is kept in prev_psw.
		S8_GBL.psw = 60
		
		ll = I_CAN.lSel
		mm = I_CAN.mSel
		mi = ll + (mm * 8)

		' The id read (item 8234) is tried twice; if both fail the form returns before FormLoaded
		' is set, so no rows are ever read.
		If I_CAN.ReadFunTask(mi, 8234) Then
			dev_id = I_CAN.comInt32
		ElseIf I_CAN.ReadFunTask(mi, 8234) Then
			dev_id = I_CAN.comInt32
		Else
			MsgBox("No connection ?", MsgBoxStyle.Information, "Check")
			Exit Sub
		End If

		' An id of exactly &H3000 is module 0 with no CPU suffix, since s stays empty.
		If dev_id = &H3000 Then
			myModule = 0
			mod_type = "CPU81"
		Else
			' The top four bits of the low 16 pick the CPU label: dev_id &H1205 gives &H1000,
			' "CPU80", and its &HFF0 bits are &H200.
			Select Case dev_id And &HF000
				Case &H1000
					s = "CPU80"
				Case &H2000
					s = "CPU80A"
				Case Else
					s = "CPU81"
			End Select
			' mm is the expected module family and the &HFF0 bits refine it. With mm=0 only ll=0
			' is decoded; other ll values leave mod_type empty and myModule unchanged.
			Select Case mm
				Case 0
					If ll = 0 Then
						' For example dev_id &H1A15 masks to &HA10, giving myModule 9 and "MX9".
						' &HB10 maps to module 10, the same as &HB00.
						Select Case dev_id And &HFF0
							Case &H200
								myModule = 1
								mod_type = "CTI" & "   flash = MMI"
							Case &H300
								myModule = 2
								mod_type = "CTI" & "   flash = SIP"
							Case &H400
								myModule = 3
								mod_type = "CTI" & "   flash = UNR"
							Case &H500
								myModule = 4
								mod_type = "CTI" & "   flash = MMC"
							Case &H600
								myModule = 5
								mod_type = "CTI" & "   flash = MTC"
							Case &H700
								myModule = 6
								mod_type = "CTI" & "   flash = UMS"
							Case &H800
								myModule = 7
								mod_type = "CTI" & "   flash = EMI"
							Case &HA00
								myModule = 8
								mod_type = "CTI" & "   flash = MX8"
							Case &HA10
								myModule = 9
								mod_type = "CTI" & "   flash = MX9"
							Case &HB00
								myModule = 10
								mod_type = "CTI" & "   flash = KMC"
							Case &HB10
								myModule = 10
								mod_type = "CTI" & "   flash = KMCA"
							Case &HB20
								myModule = 12
								mod_type = "CTI" & "   flash = MX12"
							Case &HB30
								myModule = 13
								mod_type = "CTI" & "   flash = MX13"
							Case &HB40
								myModule = 14
								mod_type = "CTI" & "   flash = MX14"
							Case &HC00
								myModule = 15
								mod_type = "CTI" & "   flash = NET"
							Case &H900
								myModule = 17
								mod_type = "CTI" & "   flash = Solar"
							Case &H910
								myModule = 18
								mod_type = "CTI" & "   flash = Alarm"
							Case Else
								myModule = 0
								mod_type = "CTI" & "   flash = ???"
						End Select
					End If
				' &H900 and &H910 switch to modules 17 and 18 while keeping the MMI label; any
				' other code stays module 1 but is marked "???".
				Case 1
					Select Case dev_id And &HFF0
						Case &H200
							myModule = 1
							mod_type = "MMI"
						Case &H900
							myModule = 17
							mod_type = "MMI"
						Case &H910
							myModule = 18
							mod_type = "MMI"
						Case Else
							myModule = 1
							mod_type = "MMI" & "   flash = ???"
					End Select
				Case 2
					Select Case dev_id And &HFF0
						Case &H300
							myModule = 2
							mod_type = "SIP"
						Case Else
							myModule = 2
							mod_type = "SIP" & "   flash = ???"
					End Select
				Case 4
					Select Case dev_id And &HFF0
						Case &H500
							myModule = 4
							mod_type = "MMC"
						Case &H510
							myModule = 4
							mod_type = "MMCA"
						Case Else
							myModule = 4
							mod_type = "MMC" & "   flash = ???"
					End Select
				Case 5
					Select Case dev_id And &HFF0
						Case &H600
							myModule = 5
							mod_type = "MTC"
						Case &H610
							myModule = 5
							mod_type = "MTCA"
						Case Else
							myModule = 5
							mod_type = "MTC" & "   flash = ???"
					End Select
				Case 10
					Select Case dev_id And &HFF0
						Case &HB00
							myModule = 10
							mod_type = "KMC"
						Case &HB10
							myModule = 10
							mod_type = "KMCA"
						Case Else
							myModule = 10
							mod_type = "KMC" & "   flash = ???"
					End Select
				Case 6
					Select Case dev_id And &HFF0
						Case &H700
							myModule = 6
							mod_type = "UMS"
						Case Else
							myModule = 6
							mod_type = "UMS" & "   flash = ???"
					End Select
				Case 3
					Select Case dev_id And &HFF0
						Case &H400
							myModule = 3
							mod_type = "UNR"
						Case &H900
							myModule = 17
							mod_type = "UNR"
						Case &H910
							myModule = 18
							mod_type = "UNR"
						Case Else
							myModule = 3
							mod_type = "UNR" & "   flash = ???"
					End Select
				Case 7
					Select Case dev_id And &HFF0
						Case &H800
							myModule = 7
							mod_type = "EMI"
						Case Else
							myModule = 7
							mod_type = "EMI" & "   flash = ???"
					End Select
				Case 15
					Select Case dev_id And &HFF0
						Case &HC00
							myModule = 15
							mod_type = "NET"
						Case Else
							myModule = 15
							mod_type = "NET" & "   flash = ???"
					End Select
				' Any other mm value, such as 8, falls back to module 0 with an unknown label.
				Case Else
					myModule = 0
					mod_type = "???" & "   flash = ???"
			End Select
		End If

		' For example "SIP" with ll=2 and s="CPU80" becomes "SIP (2)  CPU80".
		mod_type = mod_type & " (" & ll & ")"
		mod_type = mod_type & "  " & s
		lbMe.Text = mod_type
		
		' Docks the form against the right edge of the main window, at the shared top and full
		' shared height.
		Me.Top = S8_GBL.MaxTop
		Me.Left = S8_GBL.MainRight - Me.Width
		Me.Height = S8_GBL.MaxHeight
		
		' HelpLang 1 switches the tooltips to German.
		If S8_USER.HelpLang = 1 Then
			ToolTip1.SetToolTip(CmdRefresh, " neu lesen ")
			ToolTip1.SetToolTip(ComIcon, " keine Verbindung ")
		End If

		S8_SUBS.Init_Panel_Color(pnlMe, S8_GBL.cSettMe, S8_GBL.cSettMeEnd, 4)
		' The command panel uses the same two colours as the header in reverse order.
		S8_SUBS.Init_Panel_Color(pnlCmd, S8_GBL.cSettMeEnd, S8_GBL.cSettMe, 4)


		S8_SUBS.Make_transparent(ComIcon)

		' Right-aligns the exit button in the header with a 6-pixel margin.
		cmdExit.Left = pnlMe.Width - cmdExit.Width - 6
		cmdExit.Visible = True
		
		' Every load opens on the long-variables tab; Init_Grid builds its rows before FormLoaded
		' lets reading begin.
		myTab.SelectedTab = tvarlong
		tabsel = "tvarlong"
		Init_Grid()
		
		FormLoaded = True
		
	End Sub
	
	''' <summary>
	''' Resets the tab, load flags and Loadstep so a reopened form starts fresh, clears next_branch,
	''' and restores the saved psw.
	''' </summary>
	Private Sub S8_VARS_FormClosing(ByVal eventSender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
		myTab.SelectedTab = tvarlong
		tabsel = "tvarlong"
		FormLoaded = False
		DataLoaded = False
		Loadstep = -1
		S8_GBL.next_branch = 0
		S8_GBL.psw = prev_psw
	End Sub
	
	''' <summary>
	''' Restarts reading from the first row without rebuilding the grid; old values stay visible
	''' until each row is reread.
	''' </summary>
	Private Sub CmdRefresh_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdRefresh.Click
		DataLoaded = False
		Loadstep = 0
		Cnt.Text = ""
		Cnt.Visible = True
	End Sub
	
	''' <summary>
	''' Escape closes the form. MyBase.OnKeyDown is not called, so the form's KeyDown event is not
	''' raised.
	''' </summary>
	Protected Overrides Sub OnKeyDown(ByVal kea As System.Windows.Forms.KeyEventArgs)
		
		Select Case kea.KeyCode
			Case System.Windows.Forms.Keys.Escape
				Me.Close()
		End Select
		
	End Sub
	
	''' <summary>
	''' Acts only when the tab really changed. An unfinished load is first pushed past row_max to
	''' stop it, then Init_Grid rebuilds and restarts from 0.
	''' </summary>
	Private Sub myTab_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles myTab.Click
		If tabsel <> myTab.SelectedTab.Name Then
			tabsel = myTab.SelectedTab.Name
			If Not DataLoaded Then
				Loadstep = row_max + 1
			End If
			Init_Grid()
		End If
	End Sub
	
	'read
	Private Sub Trigger_BackColorChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Trigger.BackColorChanged
		
		' Performs one step of the row-by-row read each time Trigger's BackColor changes. A failed
		' read leaves Loadstep unchanged, so the same row is retried on the next call.
		Dim varnr As Integer
		Dim varname, vv As String
		Dim k As Integer
		
		On Error Resume Next
		
		' Steps only when commState is 0 or 2, the form is loaded and data is still incomplete.
		If (((S8_USER.commState = 2) Or (S8_USER.commState = 0)) And FormLoaded And Not DataLoaded) Then
			
			If busy Then Exit Sub
			If Loadstep > row_max + 1 Then Exit Sub
			' A Loadstep of 0 is treated as 1 so the first call reads row 0.
			If Loadstep = 0 Then Loadstep = 1
			
			With fg
				.SuspendLayout()
				
				k = Loadstep - 1
				' A row without var text, such as the trailing empty row, jumps to cont: it is
				' counted as done without a read.
				If .Rows(k).Cells(1).Value IsNot Nothing Then
					vv = .Rows(k).Cells(1).Value.ToString.Trim
				Else
					GoTo cont
				End If
				
				' The var text looks like "Vl(1F)"; characters 4-5 are "1F", parsed as hex 31.
				varnr = Convert.ToInt32(Mid(vv, 4, 2), 16)
				varname = .Rows(k).Cells(0).Value.ToString.Trim
				
				' The type code in column 0 chooses which I_CAN result field is shown: "4f"
				' single, "4" Int32, "2" short, "1" byte.
				If varname = "4f" Then
					If I_CAN.ReadFanTask(mi, item_sel, varnr) Then
						If k > row_max Then
							Exit Sub
						End If
						.Rows(k).Cells(3).Value = I_CAN.comHx
						.Rows(k).Cells(2).Value = CStr(I_CAN.comSingle)
						Cnt.Text = Str(Loadstep)
						Loadstep += 1
					End If
				ElseIf varname = "4" Then
					If I_CAN.ReadFanTask(mi, item_sel, varnr) Then
						If k > row_max Then
							Exit Sub
						End If
						.Rows(k).Cells(3).Value = I_CAN.comHx
						.Rows(k).Cells(2).Value = CStr(I_CAN.comInt32)
						Cnt.Text = Str(Loadstep)
						Loadstep += 1
					End If
				ElseIf varname = "2" Then
					If I_CAN.ReadFanTask(mi, item_sel, varnr) Then
						If k > row_max Then
							Exit Sub
						End If
						.Rows(k).Cells(3).Value = I_CAN.comHx
						.Rows(k).Cells(2).Value = CStr(I_CAN.comShort)
						Cnt.Text = Str(Loadstep)
						Loadstep += 1
					End If
				ElseIf varname = "1" Then
					If I_CAN.ReadFanTask(mi, item_sel, varnr) Then
						If k > row_max Then
							Exit Sub
						End If
						.Rows(k).Cells(3).Value = I_CAN.comHx
						.Rows(k).Cells(2).Value = CStr(I_CAN.comByte)
						Cnt.Text = Str(Loadstep)
						Loadstep += 1
					End If
				End If
				
				GoTo ciao
				
cont:
				' increment
				Loadstep += 1
				' Marks the skipped row as a successful exchange so the check below resets the
				' error count.
				I_CAN.comm = 1
				
ciao:
				' Done once Loadstep passes row_max+1; with row_max 63, reading row 63 makes
				' Loadstep 65, which exceeds 64.
				If Loadstep > row_max + 1 Then
					DataLoaded = True
					Cnt.Text = ""
					Cnt.Visible = False
				End If
				
				.ResumeLayout()
			End With
			
			'-- check
			If I_CAN.comm <> 1 Then
				' Each step ending with comm not 1 raises commCnt; on the third in a row it is
				' capped at 2 and ComIcon shows, and every later failure keeps it shown. A step
				' with comm 1 resets the count and hides the icon.
				I_CAN.commCnt = I_CAN.commCnt + 1
				If I_CAN.commCnt > 2 Then
					I_CAN.commCnt = 2
					ComIcon.Visible = True
				End If
			Else
				I_CAN.commCnt = 0
				ComIcon.Visible = False
			End If
			
		End If
		
	End Sub
	
	
	''' <summary>
	''' Captures the value before editing so CellEndEdit can detect a change or roll back.
	''' </summary>
	Private Sub fg_CellBeginEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles fg.CellBeginEdit
		If fg.CurrentCell.Value IsNot Nothing Then
			edit_value = fg.CurrentCell.Value.ToString.Trim
		Else
			edit_value = ""
		End If
	End Sub
	
	''' <summary>
	''' Sends an edited decimal (column 2) or hex (column 3) value to the device. Other columns and
	''' rows without type or var text are ignored. busy blocks the read handler for the whole
	''' exchange, and Finally clears it even on Exit Sub.
	''' </summary>
	Private Sub fg_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles fg.CellEndEdit
		Dim raw_data As String
		Dim varname As String
		Dim varnr, row, col As Integer
		
		Try
			busy = True

			row = e.RowIndex
			col = e.ColumnIndex

			Select Case col
				Case 0, 1, 4, 5
					Exit Sub
			End Select

			If fg.Rows(row).Cells(0).Value Is Nothing Then
				Exit Sub
			End If
			If fg.Rows(row).Cells(1).Value Is Nothing Then
				Exit Sub
			End If
			If fg.Rows(row).Cells(col).Value Is Nothing Then
				' An emptied cell is sent as "00".
				raw_data = "00"
			Else
				raw_data = fg.Rows(row).Cells(col).Value.ToString.Trim
				If raw_data = edit_value Then
					Exit Sub
				End If
			End If

			varname = fg.Rows(row).Cells(0).Value.ToString.Trim
			Dim vv As String = fg.Rows(row).Cells(1).Value.ToString.Trim
			' The variable index is derived exactly as in the read handler.
			varnr = Convert.ToInt32(Mid(vv, 4, 2), 16)

			' Column 2 is parsed as decimal and column 3 as hex, with a converter matching the
			' type size. A parse failure lands in the Catch with "Input data !".
			Select Case varname
				Case "1"
					If col = 2 Then
						I_CAN.comByte = S8_SUBS.DecimalToByte(raw_data)
					Else
						I_CAN.comByte = S8_SUBS.HexToByte(raw_data)
					End If
					If I_CAN.SendFanTask(mi, item_sel, varnr, I_CAN.comByte) Then
						'-- send ok !
						If I_CAN.ReadFanTask(mi, item_sel, varnr) Then
							'-- read ok !
							fg.Rows(row).Cells(2).Value = CStr(I_CAN.comByte)
							' After a successful send the value is read back so both columns show
							' what the device holds. If the read back fails, the typed text
							' remains.
							fg.Rows(row).Cells(3).Value = I_CAN.comHx
						End If
					Else
						'-- send falsch !
						fg.Rows(row).Cells(col).Value = edit_value
						MsgBox("No connection ?", MsgBoxStyle.Information, "Check")
					End If
				Case "2"
					If col = 2 Then
						I_CAN.comShort = S8_SUBS.GetShort(raw_data)
					Else
						I_CAN.comShort = S8_SUBS.HexToShort(raw_data)
					End If
					If I_CAN.SendFanTask(mi, item_sel, varnr, I_CAN.comShort) Then
						'-- send ok !
						If I_CAN.ReadFanTask(mi, item_sel, varnr) Then
							'-- read ok !
							fg.Rows(row).Cells(2).Value = CStr(I_CAN.comShort)
							fg.Rows(row).Cells(3).Value = I_CAN.comHx
						End If
					Else
						'-- send falsch !
						fg.Rows(row).Cells(col).Value = edit_value
						MsgBox("No connection ?", MsgBoxStyle.Information, "Check")
					End If
				Case "4"
					If col = 2 Then
						I_CAN.comInt32 = S8_SUBS.GetInteger(raw_data)
					Else
						I_CAN.comInt32 = S8_SUBS.HexToInteger(raw_data)
					End If
					If I_CAN.SendFanTask(mi, item_sel, varnr, I_CAN.comInt32) Then
						'-- send ok !
						If I_CAN.ReadFanTask(mi, item_sel, varnr) Then
							'-- read ok !
							fg.Rows(row).Cells(2).Value = CStr(I_CAN.comInt32)
							fg.Rows(row).Cells(3).Value = I_CAN.comHx
						End If
					Else
						'-- send falsch !
						fg.Rows(row).Cells(col).Value = edit_value
						MsgBox("No connection ?", MsgBoxStyle.Information, "Check")
					End If
				Case "4f"
					If col = 2 Then
						I_CAN.comSingle = S8_SUBS.GetNumberS(raw_data)
					Else
						I_CAN.comSingle = S8_SUBS.HexToSingle(raw_data)
					End If
					If I_CAN.SendFanTask(mi, item_sel, varnr, I_CAN.comSingle) Then
						'-- send ok !
						If I_CAN.ReadFanTask(mi, item_sel, varnr) Then
							'-- read ok !
							fg.Rows(row).Cells(2).Value = CStr(I_CAN.comSingle)
							fg.Rows(row).Cells(3).Value = I_CAN.comHx
						End If
					Else
						'-- send falsch !
						fg.Rows(row).Cells(col).Value = edit_value
						MsgBox("No connection ?", MsgBoxStyle.Information, "Check")
					End If
			End Select
			Exit Sub
		Catch ex As Exception
			' The cell keeps its typed text here; only a failed send restores edit_value.
			MsgBox("Input data !", MsgBoxStyle.Information, "Check")
			Exit Sub
		Finally
			busy = False
		End Try
	End Sub
	
	''' <summary>
	''' Rebuilds fg with row_max+1 data rows plus one empty read-only row. Widths share
	''' fg.Width/166, and the six factors sum to 166: a width of 830 gives columns of 50, 70, 150,
	''' 110, 150 and 300.
	''' </summary>
	Private Sub New_Grid()
		
		On Error Resume Next
		
		Dim prop As Double
		Dim r As Integer
		
		With fg
			' sopprime repaint
			.SuspendLayout()
			
			prop = fg.Width / 166
			
			' Clearing drops all previous values; the Show_ methods refill names and the read
			' handler refills values.
			.Rows.Clear()
			.Rows.Add(row_max + 2)
			
			.Columns(0).Width = 10 * prop 'b
			.Columns(1).Width = 14 * prop 'var
			.Columns(2).Width = 30 * prop 'decimal
			.Columns(3).Width = 22 * prop 'hex
			.Columns(4).Width = 30 * prop 'mnemo
			.Columns(5).Width = 60 * prop 'descr
			
			.Columns(2).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
			.Columns(3).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
			.Columns(4).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
			.Columns(5).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft

			For r = 0 To row_max
				.Rows(r).Height = S8_GBL.row_height
				.Rows(r).Cells(0).Style = S8_GBL.Style_gray 'b
				.Rows(r).Cells(1).Style = S8_GBL.Style_PropV 'var
				.Rows(r).Cells(2).Style = S8_GBL.Style_white_right 'decimal
				.Rows(r).Cells(3).Style = S8_GBL.Style_white_right 'hex
				.Rows(r).Cells(4).Style = S8_GBL.Style_TestV_left 'mnemo
				.Rows(r).Cells(5).Style = S8_GBL.Style_TestL_left 'descr
			Next
			
			.Rows(row_max + 1).Cells(0).Style = S8_GBL.Style_empty
			.Rows(row_max + 1).Cells(1).Style = S8_GBL.Style_empty
			.Rows(row_max + 1).Cells(2).Style = S8_GBL.Style_empty
			.Rows(row_max + 1).Cells(3).Style = S8_GBL.Style_empty
			.Rows(row_max + 1).Cells(4).Style = S8_GBL.Style_empty
			.Rows(row_max + 1).Cells(5).Style = S8_GBL.Style_empty
			.Rows(row_max + 1).Cells(2).ReadOnly = True 'decimal
			.Rows(row_max + 1).Cells(3).ReadOnly = True 'hex
			
			' Scrolls back to the top after the rebuild.
			.FirstDisplayedCell = .Rows(0).Cells(0)
			
			.Visible = True
			.ResumeLayout()
		End With
	End Sub
	
	''' <summary>
	''' Resets the load state and rebuilds the grid for tabsel. busy is held so the read handler
	''' cannot step while rows are replaced. comm=1 makes the next check start from a clean state.
	''' An unknown tabsel leaves the grid unchanged.
	''' </summary>
	Private Sub Init_Grid()
		
		DataLoaded = False
		Loadstep = 0
		Cnt.Text = ""
		Cnt.Visible = True
		row_cnt = 0
		I_CAN.comm = 1
		busy = True
		
		Select Case tabsel
			Case "tvarchar"
				Show_VarChar()
			Case "tvarshort"
				Show_VarShort()
			Case "tvarlong"
				Show_VarLong()
			Case "tvarfloat"
				Show_VarFloat()
			Case "tparchar"
				Show_ParChar()
			Case "tparshort"
				Show_ParShort()
			Case "tparlong"
				Show_ParLong()
			Case "tparfloat"
				Show_ParFloat()
		End Select
		
		busy = False
	End Sub
	
	''' <summary>
	''' Writes one row at row_cnt and advances it. The value cells are blanked for the reader to
	''' fill, and mnemo and descr get a leading space.
	''' </summary>
	Private Sub ShowRow(ByVal n0 As String, ByVal n1 As String, ByVal n4 As String, ByVal n5 As String)
		On Error Resume Next

		With fg
			.Rows.Item(row_cnt).Cells(0).Value = Trim(n0)
			.Rows.Item(row_cnt).Cells(1).Value = Trim(n1)
			.Rows.Item(row_cnt).Cells(2).Value = ""
			.Rows.Item(row_cnt).Cells(3).Value = ""
			.Rows.Item(row_cnt).Cells(4).Value = " " & Trim(n4)
			.Rows.Item(row_cnt).Cells(5).Value = " " & Trim(n5)
		End With
		row_cnt = row_cnt + 1
		
	End Sub
	
	''' <summary>
	''' Byte variables: item_sel 1, 256 rows of type "1". The names in C_GEN.VxPx are cleared, then
	''' refilled for myModule; every branch passes the same myModule value.
	''' </summary>
	Private Sub Show_VarChar()
		On Error Resume Next
		
		item_sel = 1
		' row_max must match the loop bounds below, because both the reader and New_Grid size
		' themselves from it.
		row_max = 255
		
		New_Grid()
		
		Dim i As Integer
		
		For i = 0 To 255
			C_GEN.VxPx(i).mnemo = ""
			C_GEN.VxPx(i).descr = ""
		Next i
		
		Select Case myModule
			Case 18
				C_GEN.Vc_Assignments(18)
			Case 17
				C_GEN.Vc_Assignments(17)
			Case Else
				C_GEN.Vc_Assignments(myModule)
		End Select
		
		For i = 0 To 255
			' The label built from Hex(i) through I_CAN.Stuff becomes the var text whose
			' characters 4-5 the reader parses back as the index.
			ShowRow("1", "Vc(" & I_CAN.Stuff(Hex(i), 2) & ")", C_GEN.VxPx(i).mnemo, C_GEN.VxPx(i).descr)
		Next i
		
	End Sub
	
	''' <summary>
	''' Short variables: item_sel 2, 256 rows of type "2".
	''' </summary>
	Private Sub Show_VarShort()
		On Error Resume Next
		
		item_sel = 2
		row_max = 255
		
		New_Grid()
		
		Dim i As Integer
		
		For i = 0 To 255
			C_GEN.VxPx(i).mnemo = ""
			C_GEN.VxPx(i).descr = ""
		Next i
		
		Select Case myModule
			Case 18
				C_GEN.Vs_Assignments(18)
			Case 17
				C_GEN.Vs_Assignments(17)
			Case Else
				C_GEN.Vs_Assignments(myModule)
		End Select
		
		For i = 0 To 255
			ShowRow("2", "Vs(" & I_CAN.Stuff(Hex(i), 2) & ")", C_GEN.VxPx(i).mnemo, C_GEN.VxPx(i).descr)
		Next i
		
	End Sub
	
	''' <summary>
	''' Long variables: item_sel 3, 64 rows of type "4".
	''' </summary>
	Private Sub Show_VarLong()
		
		On Error Resume Next
		
		item_sel = 3
		row_max = 63
		
		New_Grid()
		
		Dim i As Integer
		
		For i = 0 To 63
			C_GEN.VxPx(i).mnemo = ""
			C_GEN.VxPx(i).descr = ""
		Next i
		
		Select Case myModule
			Case 18
				C_GEN.Vl_Assignments(18)
			Case 17
				C_GEN.Vl_Assignments(17)
			Case Else
				C_GEN.Vl_Assignments(myModule)
		End Select
		
		For i = 0 To 63
			ShowRow("4", "Vl(" & I_CAN.Stuff(Hex(i), 2) & ")", C_GEN.VxPx(i).mnemo, C_GEN.VxPx(i).descr)
		Next i
		
	End Sub
	
	''' <summary>
	''' Float variables: item_sel 7, 128 rows of type "4f".
	''' </summary>
	Private Sub Show_VarFloat()
		
		On Error Resume Next
		
		item_sel = 7
		row_max = 127
		
		New_Grid()
		
		Dim i As Integer
		
		For i = 0 To 127
			C_GEN.VxPx(i).mnemo = ""
			C_GEN.VxPx(i).descr = ""
		Next i
		
		Select Case myModule
			Case 18
				C_GEN.Vf_Assignments(18)
			Case 17
				C_GEN.Vf_Assignments(17)
			Case Else
				C_GEN.Vf_Assignments(myModule)
		End Select
		
		For i = 0 To 127
			ShowRow("4f", "Vf(" & I_CAN.Stuff(Hex(i), 2) & ")", C_GEN.VxPx(i).mnemo, C_GEN.VxPx(i).descr)
		Next i
		
	End Sub
	
	''' <summary>
	''' Byte parameters: item_sel 4, 128 rows of type "1".
	''' </summary>
	Private Sub Show_ParChar()
		On Error Resume Next
		
		item_sel = 4
		row_max = 127
		
		New_Grid()
		
		Dim i As Integer
		
		For i = 0 To 127
			C_GEN.VxPx(i).mnemo = ""
			C_GEN.VxPx(i).descr = ""
		Next i
		
		Select Case myModule
			Case 18
				C_GEN.Pc_Assignments(18)
			Case 17
				C_GEN.Pc_Assignments(17)
			Case Else
				C_GEN.Pc_Assignments(myModule)
		End Select
		
		For i = 0 To 127
			ShowRow("1", "Pc(" & I_CAN.Stuff(Hex(i), 2) & ")", C_GEN.VxPx(i).mnemo, C_GEN.VxPx(i).descr)
		Next i
		
	End Sub
	
	''' <summary>
	''' Short parameters: item_sel 5, 128 rows of type "2".
	''' </summary>
	Private Sub Show_ParShort()
		On Error Resume Next
		
		item_sel = 5
		row_max = 127
		
		New_Grid()
		
		Dim i As Integer
		
		For i = 0 To 127
			C_GEN.VxPx(i).mnemo = ""
			C_GEN.VxPx(i).descr = ""
		Next i
		
		Select Case myModule
			Case 18
				C_GEN.Ps_Assignments(18)
			Case 17
				C_GEN.Ps_Assignments(17)
			Case Else
				C_GEN.Ps_Assignments(myModule)
		End Select
		
		For i = 0 To 127
			ShowRow("2", "Ps(" & I_CAN.Stuff(Hex(i), 2) & ")", C_GEN.VxPx(i).mnemo, C_GEN.VxPx(i).descr)
		Next i
		
	End Sub
	
	''' <summary>
	''' Long parameters: item_sel 6, 64 rows of type "4".
	''' </summary>
	Private Sub Show_ParLong()
		On Error Resume Next
		
		item_sel = 6
		row_max = 63
		
		New_Grid()
		
		Dim i As Integer
		
		For i = 0 To 63
			C_GEN.VxPx(i).mnemo = ""
			C_GEN.VxPx(i).descr = ""
		Next i
		
		Select Case myModule
			Case 18
				C_GEN.Pl_Assignments(18)
			Case 17
				C_GEN.Pl_Assignments(17)
			Case Else
				C_GEN.Pl_Assignments(myModule)
		End Select
		
		For i = 0 To 63
			ShowRow("4", "Pl(" & I_CAN.Stuff(Hex(i), 2) & ")", C_GEN.VxPx(i).mnemo, C_GEN.VxPx(i).descr)
		Next i
		
	End Sub
	
	''' <summary>
	''' Float parameters: item_sel 8, 64 rows of type "4f".
	''' </summary>
	Private Sub Show_ParFloat()
		On Error Resume Next
		
		item_sel = 8
		row_max = 63
		
		New_Grid()
		
		Dim i As Integer
		
		For i = 0 To 63
			C_GEN.VxPx(i).mnemo = ""
			C_GEN.VxPx(i).descr = ""
		Next i
		
		Select Case myModule
			Case 18
				C_GEN.Pf_Assignments(18)
			Case 17
				C_GEN.Pf_Assignments(17)
			Case Else
				C_GEN.Pf_Assignments(myModule)
		End Select
		
		For i = 0 To 63
			ShowRow("4f", "Pf(" & I_CAN.Stuff(Hex(i), 2) & ")", C_GEN.VxPx(i).mnemo, C_GEN.VxPx(i).descr)
		Next i
		
	End Sub
	
	
	''' <summary>
	''' Closing runs FormClosing, which restores psw.
	''' </summary>
	Private Sub cmdExit_Click(ByVal sender As Object, ByVal eventArgs As System.EventArgs) Handles cmdExit.Click
		Me.Close()
	End Sub
	
	Private Sub cmdExit_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdExit.MouseEnter
		' Image 1 is shown while hovered and image 0 otherwise.
		cmdExit.ImageIndex = 1
	End Sub
	
	Private Sub cmdExit_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdExit.MouseLeave
		cmdExit.ImageIndex = 0
	End Sub
	
	''' <summary>
	''' When movable, records the button and the click offset inside pnlMe to start a drag.
	''' </summary>
	Private Sub pnlMe_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlMe.MouseDown
		If S8_GBL.movable Then
			MouseButton = e.Button
			CurrentPosition.X = e.X
			CurrentPosition.Y = e.Y
		End If
	End Sub

	''' <summary>
	''' With the left button held, keeps the grabbed point under the cursor: a cursor at (500,300)
	''' with offset (40,10) gives Left 460 and Top 290.
	''' </summary>
	Private Sub pnlMe_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlMe.MouseMove
		If S8_GBL.movable Then
			Select Case MouseButton
				Case System.Windows.Forms.MouseButtons.Left
					Me.Top = (System.Windows.Forms.Cursor.Position.Y) - CurrentPosition.Y
					Me.Left = (System.Windows.Forms.Cursor.Position.X) - CurrentPosition.X
				Case System.Windows.Forms.MouseButtons.None
					Exit Sub
			End Select
		End If
	End Sub
	
	''' <summary>
	''' Releasing the button ends the drag, so later moves fall into the None case.
	''' </summary>
	Private Sub pnlMe_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlMe.MouseUp
		If S8_GBL.movable Then
			MouseButton = System.Windows.Forms.MouseButtons.None
		End If
	End Sub

End Class
