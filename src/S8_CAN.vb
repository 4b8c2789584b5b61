' Shows the 128 CanMod entries as a 16-row by 8-column grid, where entry index maps to row index \
' 8 and column index Mod 8. Loading saves the shared psw value and sets it to 200, sets comm to 1,
' builds the empty grid and enables refreshing. Closing puts psw back. Repaints run only when the
' Trigger control's back colour changes while the form is loaded. Clicking an existing module
' selects it in mSel/lSel and Cmod/Clay and opens cmsC, whose items call Menu_Branch with fixed
' codes. Dragging pnlMe moves the form when movable is set.
Option Strict Off
Option Explicit On


Friend Class S8_CAN
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Cursor offset inside pnlMe at mouse-down, kept during a drag so the grab point stays under
	''' the cursor.
	''' </summary>
	Private CurrentPosition As New Point
	''' <summary>
	''' None means no drag is in progress; MouseDown sets it and MouseUp clears it.
	''' </summary>
	Private MouseButton As MouseButtons = MouseButtons.None

	''' <summary>
	''' psw value from before this form opened, restored in FormClosed.
	''' </summary>
	Dim prev_psw As Integer
	''' <summary>
	''' Keeps the Trigger handler from refreshing during setup or after the form has closed.
	''' </summary>
	Dim FormLoaded As Boolean = False

	Private MouseDataGrid As Integer
	''' <summary>
	''' Last clicked cell, saved by fgCAN_processing and read by cmsC_Opening to find the module
	''' index.
	''' </summary>
	Private MouseLocation As DataGridViewCellMouseEventArgs
	Dim MnuSize As Size


	Private Sub M_CAN_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

		' Any failing step is skipped and loading carries on.
		On Error Resume Next

		'------------------------------------------------------ init
		prev_psw = psw
		psw = 200 'Save current session and set Create session

        FormLoaded = False
        Me.Top = MainTop
        ' Lines up the form's right edge with MainRight.
        Me.Left = MainRight - Me.Width
        Me.BackColor = cSettForm
        Init_Panel_Color(pnlMe, cSettMe, cSettMeEnd, 4)
		' Keeps the exit button 6 pixels in from the panel's right edge.
		cmdExit.Left = pnlMe.Width - cmdExit.Width - 6 'position X
		cmdExit.Visible = True

		'---------------------------------------------------- form
		Init_pnlCAN(True)

		'------------------------------------------------- transfer
		comm = 1 '0=UM232;1=USBCAN
		do_refresh_pnlCAN = True

		' Set last so that Trigger events raised during setup are ignored.
		FormLoaded = True

	End Sub

 
	Protected Overrides Sub OnKeyDown(ByVal kea As System.Windows.Forms.KeyEventArgs)
		Select Case kea.KeyCode
            Case Keys.Escape : Me.Close()
        End Select
	End Sub

	Private Sub M_CAN_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

		do_refresh_pnlCAN = True

		FormLoaded = False

		psw = prev_psw

	End Sub

	Private Sub Trigger_BackColorChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Trigger.BackColorChanged

		' Besides this guard, the repaint also needs do_refresh_pnlCAN, which Refresh_pnlCAN
		' clears while it runs so a nested trigger is skipped.
		If Not FormLoaded Then Exit Sub

		'----------------------------------------------- refresh
		If do_refresh_pnlCAN Then Refresh_pnlCAN()

	End Sub

	Private Sub cmdExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdExit.Click
		Me.Close()
	End Sub

 
    ''' <summary>
    ''' Resets the grid to 16 empty rows of 8 equal columns and clears the selection. For example, a
    ''' width of 800 gives columns of 100, and a height of 500 with a 20 header gives rows of 30.
    ''' Rows 0-7 get the M background style and rows 8-15 the P style.
    ''' </summary>
    Public Sub Init_pnlCAN(ByVal visi As Boolean)

        On Error Resume Next

        Dim i As Integer
        Dim ColW As Double
        Dim RowH As Double
        Dim j As Integer

        With fgCAN

            .SuspendLayout()

            ColW = fgCAN.Width / 8 'column width
            RowH = (fgCAN.Height - fgCAN.ColumnHeadersHeight) / 16 'row height

            ' Clearing drops text left by modules that Refresh_pnlCAN no longer writes.
            .Rows.Clear() 'empty datagrid
            .Rows.Add(16) 'establish number of rows

            For i = 0 To 7
                .Columns.Item(i).Width = ColW
            Next i

            For j = 0 To 15
                .Rows.Item(j).Height = RowH
            Next j

            For j = 0 To 7
                For i = 0 To 7
                    .Rows.Item(j).Cells.Item(i).Style = Style_CanMback
                Next i
            Next j

            For j = 8 To 15
                For i = 0 To 7
                    .Rows.Item(j).Cells.Item(i).Style = Style_CanPback
                Next i
            Next j

            .FirstDisplayedCell = .Rows.Item(0).Cells.Item(0)
            .Visible = True

            .ResumeLayout()

        End With

        ' -1 tells Refresh_pnlCAN to select the first existing module it meets.
        mSel = -1
        lSel = -1


    End Sub

    ''' <summary>
    ''' Walks all 128 entries. It writes name and revision text for modules that exist, picks a
    ''' selection if none is set, and colours every cell that holds text. Because of On Error Resume
    ''' Next, the flag at the end is restored even after an error.
    ''' </summary>
    Public Sub Refresh_pnlCAN()

        On Error Resume Next

        Dim Index As Short
        Dim tmp As String
        dim mexists as boolean

        Dim ii As Short, jj As Short

        Const blank_space As String = "  "

        do_refresh_pnlCAN = False

        With fgCAN

            .SuspendLayout()

            For index = 0 To 127

                'on/off
                mexists=FALSE
                ' A module counts only if it both exists and is valid.
                If CanMod(index).modul_exists And CanMod(index).valid Then mexists = TRUE
                ' Index 19 gives column 3 in row 2.
                ii = index Mod 8
                jj = index \ 8

                'text
                If mexists Then
                    ' While FlashCnt is below 2, modules in row 2 show "wait ..." in place of
                    ' their name.
                    If FlashCnt < 2 And jj = 2 Then
                        tmp = "wait ..."
                    Else
                        tmp = GetModuleName(index) & blank_space & GetModuleRev(index)
                    End If

                    ' Writes only on change. The Nothing check avoids calling ToString on an empty
                    ' cell.
                    If .Rows(jj).Cells(ii).Value Is Nothing Then
                        .Rows(jj).Cells(ii).Value = tmp
                    Else
                        If .Rows(jj).Cells(ii).Value.ToString <> tmp Then .Rows(jj).Cells(ii).Value = tmp
                    End If

                    'if never selected, do it
                    If mSel = -1 Then
                        ' mSel and Cmod hold the row, lSel and Clay the column.
                        mSel = jj
                        Cmod = jj
                        lSel = ii
                        Clay = ii
                    End If

                End If

                'colour
                If Not (.Rows(jj).Cells(ii).Value Is Nothing) Then

                    ' The test is on cell text rather than mexists, so a cell keeps its text and
                    ' colour after its module disappears, until Init_pnlCAN clears the grid.
                    If jj = mSel And ii = lSel Then
                        Cmod = jj
                        Clay = ii
                    End If

                    ' Rows 0-7 use the M styles and rows 8-15 the P styles, matching the
                    ' backgrounds set in Init_pnlCAN.
                    If jj <= 7 Then
                        If jj = mSel And ii = lSel Then
                            .Rows(jj).Cells(ii).Style = Style_CanMsel
                        Else
                            .Rows(jj).Cells(ii).Style = Style_CanMmod
                        End If
                    Else
                        If jj = mSel And ii = lSel Then
                            .Rows(jj).Cells(ii).Style = Style_CanPsel
                        Else
                            .Rows(jj).Cells(ii).Style = Style_CanPmod
                        End If
                    End If

                End If

            Next

            .ResumeLayout()

        End With

        do_refresh_pnlCAN = True

    End Sub


	Private Sub fgCAN_CellMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles fgCAN.CellMouseClick
		fgCAN_processing(e)
	End Sub

	''' <summary>
	''' Maps the clicked cell to entry c + 8*r; row 2, column 3 gives 19. Here only modul_exists is
	''' checked, not valid. Header clicks have a row of -1, match no case and open nothing. Any
	''' exception is swallowed.
	''' </summary>
	Private Sub fgCAN_processing(ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs)

		Dim c As Integer, r As Integer
		Dim MousePosition As System.Drawing.Point
		Dim ok As Boolean

		Try

			ok = False

			' Saved before the checks, so even a click on an empty cell replaces it.
			MouseLocation = e 'save MouseLocation to be used by ContextMenu
			With fgCAN
				c = e.ColumnIndex
				r = e.RowIndex
				Select Case r
					Case 0
						If CanMod(c + 0).modul_exists Then ok = True
					Case 1
						If CanMod(c + 8).modul_exists Then ok = True
					Case 2
						If CanMod(c + 16).modul_exists Then ok = True
					Case 3
						If CanMod(c + 24).modul_exists Then ok = True
					Case 4
						If CanMod(c + 32).modul_exists Then ok = True
					Case 5
						If CanMod(c + 40).modul_exists Then ok = True
					Case 6
						If CanMod(c + 48).modul_exists Then ok = True
					Case 7
						If CanMod(c + 56).modul_exists Then ok = True
					Case 8
						If CanMod(c + 64).modul_exists Then ok = True
					Case 9
						If CanMod(c + 72).modul_exists Then ok = True
					Case 10
						If CanMod(c + 80).modul_exists Then ok = True
					Case 11
						If CanMod(c + 88).modul_exists Then ok = True
					Case 12
						If CanMod(c + 96).modul_exists Then ok = True
					Case 13
						If CanMod(c + 104).modul_exists Then ok = True
					Case 14
						If CanMod(c + 112).modul_exists Then ok = True
					Case 15
						If CanMod(c + 120).modul_exists Then ok = True
				End Select

				If ok Then
					mSel = r
					Cmod = r
					lSel = c
					Clay = c
					Refresh_pnlCAN()

					' Places the menu half a column left of the cell and 1.5 rows below its top.
					' For column 3 in an 800-wide grid, X = 2.5*100 = 250.
					MousePosition.X = CInt((c - 0.5) * (fgCAN.Width) / 8)
					MousePosition.Y = CInt((r + 1.5) * (fgCAN.Height) / 16.5)

					' Moves the menu up so its bottom stays inside the grid.
					If (MousePosition.Y + cmsC.Height) > fgCAN.Height Then
						MousePosition.Y = fgCAN.Height - cmsC.Height
					End If

					cmsC.Show(fgCAN, MousePosition, ToolStripDropDownDirection.Default)

				End If
			End With

		Catch ex As Exception

		End Try

	End Sub

	''' <summary>
	''' The menu is cancelled unless no flash is active and the clicked module exists. While
	''' flashing_active is set, ok stays False, so the menu never opens.
	''' </summary>
	Private Sub cmsC_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cmsC.Opening

		Dim lay As Integer
		Dim mod_ As Integer
		Dim i As Integer
		Dim ok As Boolean
		Dim test As Boolean
		Dim a As Integer
		Dim b As Integer

		ok = False
		test = False

		If Not flashing_active Then

			a = MouseLocation.ColumnIndex
			b = MouseLocation.RowIndex
			i = a + (b * 8)

			Select Case b
				Case 0
					test = True
				Case 2
					test = True

			End Select

			If CanMod(i).modul_exists Then
				ok = True
				mSel = b
				Cmod = b
				lSel = a
				Clay = a
				' Only sets the flag; the grid recolours on the next Trigger event.
				do_refresh_pnlCAN = True
			End If


			MnuSize.Height = 30
			MnuSize.Width = 200
			cmsC.Width = MnuSize.Width

			cmsC_Com.Size = MnuSize
			cmsC_Module.Size = MnuSize
			cmsC_Variables.Size = MnuSize
			cmsC_Flash.Size = MnuSize

			' The Module, Flash and Sep3 items appear only for rows 0 and 2.
			cmsC_Module.Visible = test
			cmsC_Com.Visible = True
			cmsC_Sep2.Visible = True
			cmsC_Variables.Visible = True
			cmsC_Sep3.Visible = test
			cmsC_Flash.Visible = test

		End If

		If Not ok Then
			e.Cancel = True
		End If

	End Sub


	Private Sub cmsC_Com_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmsC_Com.Click
        Menu_Branch(10)
    End Sub

	Private Sub cmsC_Module_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmsC_Module.Click
        ' Row 0 branches to 210 and row 2 to 212; other rows do nothing, and the item is hidden
        ' for them anyway.
        Select Case Cmod
            Case 0 : Menu_Branch(210)
            Case 2 : Menu_Branch(212)
        End Select
    End Sub

	Private Sub cmsC_Variables_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmsC_Variables.Click
        Menu_Branch(60)
    End Sub

    Private Sub cmsC_Flash_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmsC_Flash.Click

        Menu_Branch(1015)

        ' Rebuilds the grid and clears the selection after the flash branch returns.
        Init_pnlCAN(True)

    End Sub

	Private Sub pnlMe_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlMe.MouseDown
        ' When movable is off, none of the three drag handlers does anything.
        If Not movable Then Exit Sub
        MouseButton = e.Button
        CurrentPosition.X = e.X
        CurrentPosition.Y = e.Y
    End Sub

	Private Sub pnlMe_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlMe.MouseMove
        If Not movable Then Exit Sub
        Select Case MouseButton
            Case MouseButtons.Left
                ' A press at (10,5) with the cursor at screen (300,200) puts the form at Left 290,
                ' Top 195.
                Me.Top = Cursor.Position.Y - CurrentPosition.Y
                Me.Left = Cursor.Position.X - CurrentPosition.X
            Case MouseButtons.None
                Exit Sub
        End Select
    End Sub

	Private Sub pnlMe_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlMe.MouseUp
        If Not movable Then Exit Sub
        MouseButton = MouseButtons.None
    End Sub

	Private Sub cmdExit_MouseEnter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdExit.MouseEnter
		' Image 1 is shown while the pointer is over the button; MouseLeave restores image 0.
		cmdExit.ImageIndex = 1
	End Sub


	Private Sub cmdExit_MouseLeave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdExit.MouseLeave
		cmdExit.ImageIndex = 0
	End Sub

End Class
