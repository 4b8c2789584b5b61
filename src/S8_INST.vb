Public Class S8_INST

#Region "global variables"

   Private CurrentPosition As New Point()
   Private MouseButton As MouseButtons = MouseButtons.None

   Private prev_psw As Integer
   Private FormLoaded As Boolean = False

   Private MouseDataGrid As Integer
   Private MouseLocation As DataGridViewCellMouseEventArgs
   Private MnuSize As Size

   Private row_no As Integer
   Private inp_no As Integer

   Private tmpPath As String
   Private tmpFile As String
   Private tmpSipName As String
   Private tmpPathFile As String

#End Region

   '   this form is obsolete  -  use S8_EDIT instead
   '   description see below

   '   installation of Torrirel is the input/output - selection for the apparatuses
   '   it could be input for selection ( T/R/C/M/P )    (temperature/reference/controller/mass/pressure)
   '                    or output for selection ( F/B/S/L )     (flow/binary/stepping/levels)

   '   installation input will be stored in
   '      S8_USER.isel(4, 16)      (4 lines = apparatuses * 16 column types)
   '   plus 4 messages in
   '     S8_USER.Appar(1 to 4) :String
   '     S8_USER.Prefix(1 to 4) :String


   '   until now we have defined four different column types for T/R/C -input. This determines the valve mode to select.
   '
   '   the amount of single inputs depends on the column type
   '   for example: in ..   one 'T' in type 1  -  two 'T' in type 2  - three 'T' in type 3
   '                in ..   not more then 20 'C' in a row for type 1
   '
   '               controller- inputs '.. isel(1..4,1..16)...' are not more than 20
   '               defined via 20 cells for 'T' / 'R' / 'C'   (as 'F' for flows)
   '               in 4 rows for 4 apparatuses

   '               pressure-inputs are 2 (figure 'isel' for ) '.. isel(1 to 4, 17. to 18 ...)'
   '               defined via 2 cells for 'B' / 'S' / 'L'     (as 'M' for mass flows)
   '               in 4 rows for 4 apparatuses


   '   additionally to installation (input definition) there are defined
   '   valve types (A1, A2), valve modes, magnet-bits

   '   valve type is fix for apparatuses
   '   valve mode is fix for column type plus input type
   '   magnet bits is fix for valve type plus valve mode (A1, A2 plus 2, 21, 24, 251, ..)


   'This function is called once to load the initial table.

   Private Sub S8_INST_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

      Dim i As Integer
      Dim j As Integer

      ' A failing step is skipped and loading goes on with the next line.
      On Error Resume Next

      'first of all
      Me.Top = S8_USER.MainTop
      ' The right edge of the dialog is aligned with the main window's right edge.
      Me.Left = S8_GBL.MainRight - Me.Width
      S8_SUBS.Init_Panel_Color(pnlMe, S8_GBL.cSettMe, S8_GBL.cSettMeEnd, 4)   'moveable area
      S8_SUBS.Init_Panel_Color(pnlCmd, S8_GBL.cSettMe, S8_GBL.cSettMeEnd, 7)          'command panel

      cmdExit.Left = pnlMe.Width - cmdExit.Width - 6
      cmdExit.Visible = True

      ' The previous psw value is restored in FormClosed.
      prev_psw = S8_GBL.psw
      S8_GBL.psw = 150

      Call Init_Table()

      ' Edits go to tmpInst. Inst is changed only when cmdOK saves, and check_modified compares
      ' the two.
      For j = 1 To 4
         S8_USER.tmpInst(j).Appar = S8_USER.Inst(j).Appar
         S8_USER.tmpInst(j).Prefix = S8_USER.Inst(j).Prefix
         For i = 0 To 31
            S8_USER.tmpInst(j).itype(i) = S8_USER.Inst(j).itype(i)
         Next i
      Next j
      Call Show_Table()

      If S8_USER.HelpLang = 1 Then
         Me.ToolTip1.SetToolTip(Me.BuCancel, " Eintrag löschen ")
         Me.ToolTip1.SetToolTip(Me.BuC, " Regler ")
         Me.ToolTip1.SetToolTip(Me.BuR, " Referenz ")
         Me.ToolTip1.SetToolTip(Me.BuM, " Temperaturmessung ")
         Me.ToolTip1.SetToolTip(Me.BuP, " Druckmessung ")
         Me.ToolTip1.SetToolTip(Me.cmdOK, " Installation sichern ")
         Me.ToolTip1.SetToolTip(Me.cmdDefPath, " Verzeichnis der Torrirel-Dateien ")
      End If

      tmpPath = S8_USER.ActPath
      If Not IO.Directory.Exists(tmpPath) Then
         tmpPath = S8_GBL.myPath & "SIPDAT\"
      End If

      lbDefPath.Text = tmpPath

      tmpSipName = S8_USER.SipName
      txt_name.Text = tmpSipName

      S8_GBL.next_branch = 0      ' leave at once
      FormLoaded = True

   End Sub

   'This procedure initializes the table.
   Private Sub Init_Table()

      Dim fg As DataGridView
      Dim icol As Integer
      Dim iline As Integer
      Dim fontAD As New Font(Me.lbFontAD.Font, System.Drawing.FontStyle.Bold)
      Dim fontText As New Font(Me.lbFontText.Font, System.Drawing.FontStyle.Regular)
      Dim xnc As Integer
      Dim xpt As Integer
      Dim xref As Integer

      On Error Resume Next

      fg = Me.fgInst
      With fg

         .SuspendLayout()
         .Rows.Clear()
         .Rows.Add(4)                            ' add four rows (A..D)
         ' The header is two label heights tall, so the stacked group labels fit above the
         ' columns.
         .ColumnHeadersHeight = 2 * lbPress.Height

         ' Widths are given in 1/300 of the grid width. 15 + 80 + 20 + 18 × 10 = 295 units, so the
         ' columns fill almost the whole width. Example: a width of 1094 gives about 36 pixels per
         ' input column.
         Dim w_cf As Double = .Width / 300
         ' The height left under the header is shared by the four rows. Example: (185 − 36) / 4
         ' gives rows about 37 high.
         Dim h_cf As Double = (.Height - .ColumnHeadersHeight) / 4

         ' define column width
         .Columns.Item(0).Width = 15 * w_cf
         .Columns.Item(1).Width = 80 * w_cf
         .Columns.Item(2).Width = 20 * w_cf
         For icol = 3 To 20
            .Columns.Item(icol).Width = 10 * w_cf
         Next icol

         ' define row height
         For iline = 0 To 3
            ' Mono keeps every cell of a read-only row read-only; the cells below set their own.
            .Rows(iline).ReadOnly = False
            .Rows(iline).Height = h_cf
            ' define color row_header
            .Rows(iline).Cells(0).Style.BackColor = Color.FromArgb(220, 236, 250)
            .Rows(iline).Cells(0).Style.SelectionBackColor = Color.FromArgb(220, 236, 250)
            .Rows(iline).Cells(0).Style.ForeColor = Color.FromArgb(0, 120, 215)
            .Rows(iline).Cells(0).Style.SelectionForeColor = Color.FromArgb(0, 120, 215)
            .Rows(iline).Cells(0).Style.Font = fontAD
            .Rows(iline).Cells(0).ReadOnly = True
            ' define color apparatus
            .Rows(iline).Cells(1).Style.BackColor = Color.White
            .Rows(iline).Cells(1).Style.SelectionBackColor = Color.White
            .Rows(iline).Cells(1).Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Rows(iline).Cells(1).Style.Font = fontText
            .Rows(iline).Cells(1).ReadOnly = False
            ' define color prefix
            .Rows(iline).Cells(2).Style.BackColor = Color.White
            .Rows(iline).Cells(2).Style.SelectionBackColor = Color.White
            .Rows(iline).Cells(2).Style.Font = fontText
            .Rows(iline).Cells(2).ReadOnly = False
            ' define color inputs
            For icol = 3 To 20
               .Rows(iline).Cells(icol).Style.BackColor = Color.White
               .Rows(iline).Cells(icol).Style.SelectionBackColor = Color.White
               .Rows(iline).Cells(icol).Style.Font = fontAD
               .Rows(iline).Cells(icol).ReadOnly = True
            Next icol
         Next iline

         ' define row_header (A..D)
         .Rows(0).Cells(0).Value = "A"
         .Rows(1).Cells(0).Value = "B"
         .Rows(2).Cells(0).Value = "C"
         .Rows(3).Cells(0).Value = "D"

         xpt = 0
         For icol = 0 To 20
            xpt = xpt + .Columns.Item(icol).Width
         Next icol

         ' xnc is the left edge of the first input column, xref the edge after the four controller
         ' columns, and xpt the left edge of the two pressure columns. The labels are sized to
         ' span these groups.
         xnc = .Left + .Columns.Item(0).Width + .Columns.Item(1).Width + .Columns.Item(2).Width
         xref = xnc + .Columns.Item(3).Width + .Columns.Item(4).Width + .Columns.Item(5).Width + .Columns.Item(6).Width
         xpt = .Left + xpt - .Columns.Item(20).Width - .Columns.Item(19).Width
         lbCtrl.Left = xnc
         lbCtrl.Width = xref - xnc
         lbTemp.Left = xnc
         lbTemp.Width = xpt - xnc
         lbRef.Left = xnc
         lbRef.Width = xpt - xnc
         lbPress.Left = xpt
         lbPress.Width = .Columns.Item(19).Width + .Columns.Item(20).Width

         .ResumeLayout()

      End With

      ' This aligns the right edge of the path label with the right edge of the pressure columns.
      lbDefPath.Left = xpt + lbPress.Width - lbDefPath.Width

   End Sub

   'This procedure puts the information into the table.
   Private Sub Show_Table()

      Dim irow As Integer
      Dim icol As Integer

      On Error Resume Next
      With fgInst

         .SuspendLayout()

         For irow = 1 To 4
            .Rows(irow - 1).Cells(1).Value = S8_USER.tmpInst(irow).Appar
            .Rows(irow - 1).Cells(2).Value = S8_USER.tmpInst(irow).Prefix
            ' Only itype(0..17) is shown, in grid columns 3 to 20. Entries 18 to 31 are copied and
            ' compared but never displayed.
            For icol = 0 To 17
               Call Show_CRMP(irow, icol)
            Next icol
         Next irow

         If Not .Visible Then
            .Visible = True
         End If

         .ResumeLayout()

         ' Column 17 is a read-only input cell. Selecting it means EditOnEnter opens no text
         ' editor when the form appears.
         .Rows(3).Cells(17).Selected = True

      End With

   End Sub

   Private Sub S8_INST_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
      Me.Refresh()   'to enable edit
   End Sub

   Protected Overrides Sub OnKeyDown(ByVal kea As System.Windows.Forms.KeyEventArgs)

      Select Case kea.KeyCode

         Case Keys.Escape
            ' ESC:
            ' Close this box

            If pnlInst.Visible Then
               ' The first ESC only hides the menu panel. A second ESC closes the form.
               pnlInst.Visible = False
            Else
               Me.Close()
            End If
      End Select

   End Sub

   'This procedure prevents quitting if the data has been modified.
   Private Sub S8_INST_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

      Dim i_answer As MsgBoxResult = MsgBoxResult.Ok

      ' After a successful save, Inst already equals tmpInst. Any answer other than Yes keeps the
      ' dialog open.
      If check_modified() Then    'MsgBox shows question
         i_answer = S8_SUBS.All_MsgBox("Data modified. Quit anyway?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "")
         If i_answer <> MsgBoxResult.Yes Then
            e.Cancel = True
         End If
      End If

   End Sub

   Private Sub S8_INST_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
      S8_GBL.next_branch = 0     ' leave at once
      FormLoaded = False
      S8_GBL.psw = prev_psw
   End Sub

#Region " command exit "

   Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
      Me.Close()
   End Sub

   Private Sub cmdExit_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdExit.MouseEnter

      cmdExit.ImageIndex = 1

   End Sub

   Private Sub cmdExit_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdExit.MouseLeave

      cmdExit.ImageIndex = 0

   End Sub

#End Region

#Region " input / output"

   'This procedure controls the selected input ( T/R/C / F in old display )
   '   it discovers which cell has been clicked and displays the menu
   '   to allow the input or output to be selected.


   Private Sub fgInst_CellMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles fgInst.CellMouseClick

      Dim irow As Integer
      Dim icol As Integer
      Dim xx As Integer
      Dim yy As Integer

      Try

         ' column-zero  (numbers)
         ' Row-zero (titles)
         icol = e.ColumnIndex
         irow = e.RowIndex

         ' A click on the header row or on the number, name or prefix columns hides the menu.
         If irow < 0 Or icol < 3 Then
            pnlInst.Visible = False
            Exit Sub
         End If

         'columns 1 to 16 are for T/R/C/F  (temperature / reference / controller / flow)
         'columns 17 to 18 are for M/P/L     (pressure / mass flow / level)

         inp_no = icol - 3            ' input-no (column type)
         ' Grid cell (irow, icol) maps to tmpInst(irow + 1).itype(icol - 3). Example: row index 2,
         ' column 7 gives row_no 3 and inp_no 4.
         row_no = irow + 1            ' row-no   ( 1 to 4 )

         ' This decides which marks each column allows. Grid columns 3 to 6 (C1 to C4) allow C, R
         ' or T. Columns 7 to 18 allow only R or T, so a controller can only sit on the first four
         ' inputs. Columns 19 and 20 allow only P.
         Select Case e.ColumnIndex
            Case 3 To 6
               BuC.Visible = True
               BuR.Visible = True
               BuM.Visible = True
               BuP.Visible = False
            Case 7 To 18
               BuC.Visible = False
               BuR.Visible = True
               BuM.Visible = True
               BuP.Visible = False
            Case 19 To 20
               BuC.Visible = False
               BuR.Visible = False
               BuM.Visible = False
               BuP.Visible = True
            Case Else
               pnlInst.Visible = False
               Exit Sub
         End Select

         ' pnlInst first cell of row-header is not visible ( at the left margin )
         With fgInst
            ' xx is the horizontal middle of the clicked cell. This assumes all input columns are
            ' as wide as column 3. Example: with 36-pixel columns and inp_no 2, xx is the start of
            ' the input area plus 72 + 18.
            xx = .Left + .Columns.Item(0).Width + .Columns.Item(1).Width + .Columns.Item(2).Width _
                 + CInt(inp_no * .Columns.Item(3).Width) + .Columns.Item(3).Width \ 2
            ' yy is the bottom of the clicked row and assumes all rows have row 0's height. The
            ' panel's bottom then sits 1 pixel above it.
            yy = .Top + .ColumnHeadersHeight + CInt((irow + 1) * .Rows(0).Height)
            ' assign (smaller) pnlInst to (larger) fgInst
            pnlInst.Left = CInt(xx - pnlInst.Width)   ' menue right border will stay at midle of cell
            pnlInst.Top = CInt(yy - pnlInst.Height - 1)
         End With
         pnlInst.Visible = True
         pnlInst.BringToFront()

      Catch ex As Exception
      End Try

   End Sub

   'This procedure checks for consistency and saves the data.
   Private Sub cmdOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdOK.Click

      Dim i As Integer
      Dim c_count As Integer() = New Integer(4) {}
      Dim r_count As Integer() = New Integer(4) {}

      On Error Resume Next

      ' If nothing changed, the dialog closes without asking.
      If Not check_modified() Then
         Me.Close()
         Exit Sub
      End If

      If MsgBox("Check and save installation ?", MsgBoxStyle.DefaultButton1 + MsgBoxStyle.YesNo + MsgBoxStyle.Question, "") = MsgBoxResult.Yes Then

         Dim rmj As Integer

         ' update the list of entries

         For rmj = 1 To 4

            With fgInst.Rows(rmj - 1)

               If .Cells(1).Value Is Nothing Then
                  S8_USER.tmpInst(rmj).Appar = ""
               Else
                  S8_USER.tmpInst(rmj).Appar = .Cells(1).Value.ToString
               End If

               If .Cells(2).Value Is Nothing Then
                  S8_USER.tmpInst(rmj).Prefix = ""
               Else
                  S8_USER.tmpInst(rmj).Prefix = .Cells(2).Value.ToString
               End If

            End With

         Next rmj

         ' C (itype 1) and R (itype 2) are counted over all 32 entries, not just the 18 shown. The
         ' arrays have size 5 and are indexed 1 to 4, so index 0 stays unused.
         For rmj = 1 To 4                 ' default  =  no CRMP -input is found
            c_count(rmj) = 0
            r_count(rmj) = 0
            For i = 0 To 31
               If S8_USER.tmpInst(rmj).itype(i) = 1 Then       '   'C'
                  c_count(rmj) += 1
               End If
               If S8_USER.tmpInst(rmj).itype(i) = 2 Then       '   'R'
                  r_count(rmj) += 1
               End If
            Next i
            ' the entry is valid  if  exact one 'C' and one 'R' is found
            S8_USER.tmpInst(rmj).valid = (c_count(rmj) = 1) And (r_count(rmj) = 1)
         Next rmj

         ' A row with an empty name or an empty prefix is invalid, even if its C and R marks are
         ' correct.
         For rmj = 1 To 4
            If S8_USER.tmpInst(rmj).Appar = "" Then              'no apparatus is defined
               S8_USER.tmpInst(rmj).valid = False
            End If
            If S8_USER.tmpInst(rmj).Prefix = "" Then             'no prefix is defined
               S8_USER.tmpInst(rmj).valid = False
            End If
         Next rmj

         ' Only rows that have a name block the save. A row left without a name stays invalid
         ' without any message, yet its marks are still copied into Inst below.
         If ((S8_USER.tmpInst(1).Appar <> "") And (Not S8_USER.tmpInst(1).valid)) Then
            MsgBox("Please check row 'A':" & vbCrLf & vbCrLf & _
                   "One input must be defined as controller ( C )." & vbCrLf & _
                   "One input must be defined as reference  ( R ).", MsgBoxStyle.Information)
            Exit Sub
         End If
         If ((S8_USER.tmpInst(2).Appar <> "") And (Not S8_USER.tmpInst(2).valid)) Then
            MsgBox("Please check row 'B':" & vbCrLf & vbCrLf & _
                   "One input must be defined as controller ( C )." & vbCrLf & _
                   "One input must be defined as reference  ( R ).", MsgBoxStyle.Information)
            Exit Sub
         End If
         If ((S8_USER.tmpInst(3).Appar <> "") And (Not S8_USER.tmpInst(3).valid)) Then
            MsgBox("Please check row 'C':" & vbCrLf & vbCrLf & _
                   "One input must be defined as controller ( C )." & vbCrLf & _
                   "One input must be defined as reference  ( R ).", MsgBoxStyle.Information)
            Exit Sub
         End If
         If ((S8_USER.tmpInst(4).Appar <> "") And (Not S8_USER.tmpInst(4).valid)) Then
            MsgBox("Please check row 'D':" & vbCrLf & vbCrLf & _
                   "One input must be defined as controller ( C )." & vbCrLf & _
                   "One input must be defined as reference  ( R ).", MsgBoxStyle.Information)
            Exit Sub
         End If
         ' The save also needs at least one valid row. So after this point ActPath is always set
         ' to tmpPath in the loop below.
         If S8_USER.tmpInst(1).valid = False And S8_USER.tmpInst(2).valid = False And _
                                           S8_USER.tmpInst(3).valid = False And S8_USER.tmpInst(4).valid = False Then
            MsgBox("No valid row found!", MsgBoxStyle.Information)
            Exit Sub
         End If

         For rmj = 1 To 4
            S8_USER.Inst(rmj).valid = S8_USER.tmpInst(rmj).valid
            S8_USER.Inst(rmj).Appar = S8_USER.tmpInst(rmj).Appar
            S8_USER.Inst(rmj).Prefix = S8_SUBS.Adjust_Filename(S8_USER.tmpInst(rmj).Prefix)
            fgInst.Rows(rmj - 1).Cells(2).Value = S8_USER.Inst(rmj).Prefix
            For i = 0 To 31
               S8_USER.Inst(rmj).itype(i) = S8_USER.tmpInst(rmj).itype(i)
            Next i
         Next rmj

         ' Every row's active file is closed first. Only valid rows get a new file under tmpPath
         ' with a fresh header. Invalid rows get an empty ActFile.
         For rmj = 1 To 4
            Call S8_FILE.S8_ActFile_Close(rmj)
            If S8_USER.Inst(rmj).valid Then
               S8_USER.ActPath = tmpPath
               S8_USER.ActFile(rmj) = S8_FILE.S8_Filename_Create(rmj, S8_USER.ActPath)

               S8_FILE.S8_Header_New(rmj, True)
               S8_FILE.S8_ActFile_Write(rmj, S8_USER.ActFile(rmj), True)
            Else
               S8_USER.ActFile(rmj) = ""
            End If
         Next rmj

         tmpSipName = txt_name.Text.Trim
         S8_USER.SipName = tmpSipName

         'Write current S8_USER.dat into S8_USER.CurrentFile

         Dim s As String = S8_USER.User_Filename    ' save it

         ' The device file is written only when Peak_valid is set and Device_ID is in 1..255.
         ' User_Filename is swapped for this write and restored afterwards, so its value is
         ' unchanged when the method ends.
         If S8_USER.Peak_valid And S8_USER.Device_ID > 0 And S8_USER.Device_ID <= 255 Then
            S8_USER.User_Filename = "User_" & S8_USER.Device_ID & ".dat"
            S8_USER.USER_Write_File()     'Write CurrentFile, always
         End If

         S8_USER.User_Filename = s  ' restore it

         ' The default file is written as well whenever the current name is USER.DAT, in any
         ' letter case.
         If S8_USER.User_Filename.ToUpper = "USER.DAT" Then
            S8_USER.USER_Write_File()
         End If

         Me.Close()

      End If

   End Sub

   'This function checks for modifications that have not been saved.
   Private Function check_modified() As Boolean

      Dim rmc As Boolean
      Dim rmj As Integer
      Dim rmk As Integer
      Dim rml As Boolean

      '    rmc  modified data-input
      '    rml  invalid data
      '    rmj  WorkVar for line-no
      '    rmk  WorkVar for counting C/R/T/P/M - variables
      rml = False        ' set to false: no valide row

      On Error Resume Next
      rmc = False        ' set to false: no modification

      ' A folder chosen with cmdDefPath counts as a change. If ActPath no longer exists at load,
      ' tmpPath falls back to SIPDAT, which also shows as modified.
      If S8_USER.ActPath <> tmpPath Then
         rmc = True
      End If
      tmpSipName = txt_name.Text.Trim
      If S8_USER.SipName <> tmpSipName Then
         rmc = True
      End If

      For rmj = 1 To 4

         ' The grid text is written into tmpInst here, so calling this check also updates the
         ' working copy's names and prefixes.
         With fgInst.Rows(rmj - 1)

            If .Cells(1).Value Is Nothing Then
               S8_USER.tmpInst(rmj).Appar = ""
            Else
               S8_USER.tmpInst(rmj).Appar = .Cells(1).Value.ToString
            End If

            If .Cells(2).Value Is Nothing Then
               S8_USER.tmpInst(rmj).Prefix = ""
            Else
               S8_USER.tmpInst(rmj).Prefix = .Cells(2).Value.ToString
            End If
         End With

         If S8_USER.tmpInst(rmj).Appar <> S8_USER.Inst(rmj).Appar Then rmc = True
         If S8_USER.tmpInst(rmj).Prefix <> S8_USER.Inst(rmj).Prefix Then rmc = True
         For rmk = 0 To 31
            If S8_USER.tmpInst(rmj).itype(rmk) <> S8_USER.Inst(rmj).itype(rmk) Then rmc = True
         Next rmk

      Next rmj

      ' A valid row whose file is missing counts as modified. So does the case of no valid row at
      ' all. With no valid row, closing always asks and OK never closes without checking.
      For rmj = 1 To 4
         If S8_USER.Inst(rmj).valid Then    '  at least one row is valid
            rml = True
            If Not IO.File.Exists(S8_USER.ActFile(rmj)) Then  '  each valid row needs a file
               rmc = True
            End If
         End If
      Next rmj

      If rml = False Then   '  no valid row
         rmc = True         '  think at least that something was modified.
      End If

      ' return the information to caller.
      check_modified = rmc

   End Function

   ''' <summary>
   ''' rno is 1 to 4 and cno is 0 to 17, shown in grid column cno + 3. Codes are 1 = C, 2 = R, 3 = T
   ''' and 4 = P. Any other value shows a blank white cell.
   ''' </summary>
   Private Sub Show_CRMP(ByVal rno As Integer, ByVal cno As Integer)

      On Error Resume Next

      pnlInst.Visible = False

      ' print C/R/T/P - there is no item_ 'B'

      ' choose color and text

      Dim scolor As Color
      Dim srslt As String

      Select Case S8_USER.tmpInst(rno).itype(cno)
          Case 1
              srslt = "C"
              scolor = S8_GBL.colCtrl
          Case 2
              srslt = "R"
              scolor = S8_GBL.colRef
          Case 3
              srslt = "T"
              scolor = S8_GBL.colTemp
          Case 4
              srslt = "P"
              scolor = S8_GBL.colPress
          Case Else
              srslt = ""
              scolor = S8_GBL.white
      End Select

      ' set color and text

      With fgInst.Rows(rno - 1).Cells(cno + 3)
         .Value = srslt
         .Style.BackColor = scolor
         .Style.SelectionBackColor = scolor
      End With


   End Sub

   ''' <summary>
   ''' This clears only the clicked row. The other rows keep their marks for this input.
   ''' </summary>
   Private Sub BuCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BuCancel.Click
      S8_USER.tmpInst(row_no).itype(inp_no) = 0
      Call Show_CRMP(row_no, inp_no)
   End Sub

   ''' <summary>
   ''' An input index belongs to at most one row. Marking it in the clicked row clears the same
   ''' index in the other three rows, so one input cannot be C in row A and T in row B. BuR, BuM and
   ''' BuP follow the same rule.
   ''' </summary>
   Private Sub BuC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BuC.Click
      Dim i As Integer
      For i = 1 To 4
         If i = row_no Then
            S8_USER.tmpInst(i).itype(inp_no) = 1      ' 'C'
         Else
            S8_USER.tmpInst(i).itype(inp_no) = 0
         End If
         Call Show_CRMP(i, inp_no)
      Next i
   End Sub

   Private Sub BuR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BuR.Click
      Dim i As Integer
      For i = 1 To 4
         If i = row_no Then
            S8_USER.tmpInst(i).itype(inp_no) = 2      ' 'R'
         Else
            S8_USER.tmpInst(i).itype(inp_no) = 0
         End If
         Call Show_CRMP(i, inp_no)
      Next i
   End Sub

   Private Sub BuM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BuM.Click
      Dim i As Integer
      For i = 1 To 4
         If i = row_no Then
            S8_USER.tmpInst(i).itype(inp_no) = 3      ' 'T'
         Else
            S8_USER.tmpInst(i).itype(inp_no) = 0
         End If
         Call Show_CRMP(i, inp_no)
      Next i
   End Sub

   Private Sub BuP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BuP.Click
      Dim i As Integer
      For i = 1 To 4
         If i = row_no Then
            S8_USER.tmpInst(i).itype(inp_no) = 4      ' 'P'
         Else
            S8_USER.tmpInst(i).itype(inp_no) = 0
         End If
         Call Show_CRMP(i, inp_no)
      Next i
   End Sub

#End Region

#Region " folder selection "

   ' this form is only  a copy and change of
   ' VB-Sample: How to: Display the FolderBrowserDialog Control and Retrieve the Selected Path
   ' http://msdn.microsoft.com/en-us/library/ms150951(VS.90).aspx


   Private Sub cmdDefPath_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDefPath.Click

      On Error Resume Next

      ' Clicks that arrive before Load has finished are ignored.
      If FormLoaded Then
         With FolderBrowserDialog
            .Description = "Directory for Torrirel-files"
            .RootFolder = Environment.SpecialFolder.MyComputer
            .SelectedPath = lbDefPath.Text
            ' Without the new-folder button, only an existing folder can be chosen.
            .ShowNewFolderButton = False
            If .ShowDialog() = DialogResult.OK Then
               tmpPath = S8_SUBS.CreatePath(.SelectedPath)
               lbDefPath.Text = tmpPath
            End If
         End With
      End If

   End Sub

#End Region


#Region " scroll the StartingList "

   Private Sub fgInst_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles fgInst.Scroll

      ' Leave the column header in the space above the first row.
      fgInst.FirstDisplayedCell = fgInst.Rows(0).Cells(0)

   End Sub

   Private Sub fgInst_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles fgInst.Leave
      ' Typed text reaches Cell.Value only after the edit is committed. Without this,
      ' check_modified and cmdOK could read the old name or prefix.
      fgInst.EndEdit()
   End Sub

#End Region

#Region " me moveable "
   Private Sub pnlMe_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlMe.MouseDown
      If S8_GBL.movable Then
         MouseButton = e.Button
         CurrentPosition.X = e.X
         CurrentPosition.Y = e.Y
      End If
   End Sub

   Private Sub pnlMe_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlMe.MouseMove
      If S8_GBL.movable Then
         Select Case MouseButton
            Case MouseButtons.Left
               ' Subtracting the grab offset inside pnlMe keeps the grabbed point under the cursor
               ' while dragging.
               Me.Top = System.Windows.Forms.Cursor.Position.Y - CurrentPosition.Y
               Me.Left = System.Windows.Forms.Cursor.Position.X - CurrentPosition.X
            Case MouseButtons.None
               Exit Sub
         End Select
      End If
   End Sub

   Private Sub pnlMe_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles pnlMe.MouseUp
      If S8_GBL.movable Then
         MouseButton = MouseButtons.None
      End If
   End Sub
#End Region

End Class
