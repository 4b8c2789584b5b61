''' <summary>
''' A dialog that lists the files in a default or user-chosen folder for which
''' S6_FILE.Check_TORRIREL_file returns 1 or 2, and lets the user open or delete one. Input and
''' result both pass through S8_GBL.sOpen. Load reads the title, the last file name, both paths and
''' the folder choice, and Open_File writes back the full path, the format code and ok = True before
''' closing. Refresh_Selection sets tmpPath from the radio choice, then Refresh_fgFiles rebuilds the
''' grid from it, so every folder change calls them in that order. FormLoaded keeps the radio
''' handlers idle during Load, and the caller's S8_GBL.psw is restored on closing.
''' </summary>
Public Class S8_OPEN

    ''' <summary>
    ''' Cursor offset inside pnlMe at mouse-down, used by pnlMe_MouseMove to keep that point under
    ''' the cursor while dragging.
    ''' </summary>
    Dim CurrentPosition As Point = New Point()
    Dim MouseButton As MouseButtons = MouseButtons.None
    ''' <summary>
    ''' Holds the caller's password counter so FormClosing can put it back after Load replaces it
    ''' with 70.
    ''' </summary>
    Dim prev_psw As Integer

    ''' <summary>
    ''' tmpPath is one of these two folders, chosen by Refresh_Selection. File names are appended by
    ''' plain concatenation, so a folder must already end with a separator.
    ''' </summary>
    Dim tmpDefPath As String
    Dim tmpUsrPath As String
    Dim tmpFile As String
    Dim tmpPath As String
    Dim tmpPathFile As String
    Dim tmpFileWithoutExtension As String
    ''' <summary>
    ''' Format code from Check_TORRIREL_file: 2 is read as the older layout, 1 as the newer one, and
    ''' any other value skips the file.
    ''' </summary>
    Dim check As Integer
    Dim cnt As Integer

    ''' <summary>
    ''' Stays False until Load ends, so the CheckedChanged events raised when Refresh_Selection sets
    ''' the radio buttons do not refresh the grid a second time.
    ''' </summary>
    Dim FormLoaded As Boolean = False

    Private Sub S8_OPEN_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        On Error Resume Next

        prev_psw = S8_GBL.psw
        S8_GBL.psw = 70                                     ' set Password -counter

        FormLoaded = False

        Me.Top = S8_GBL.MaxTop
        ' Aligns the form's right edge with the main form's right edge and stretches it to the
        ' full allowed height.
        Me.Left = S8_GBL.MainRight - Me.Width
        Me.Height = S8_GBL.MaxHeight

        ' The grid fills the client area from its own top down to the bottom of the form.
        fgFiles.Height = Me.DisplayRectangle.Height - fgFiles.Top

        ' Pins the delete button 8 px above the bottom of pnlCmd and places the file-count label
        ' 48 px above it.
        cmdDelete.Top = pnlCmd.Height - cmdDelete.Height - 8
        lbSipFiles.Top = cmdDelete.Top - 48

        '==================================================================================================
        ' initialisation of panel-colors and main titlebar
        '--------------------------------------------------
        Call S8_SUBS.Init_Panel_Color(pnlMe, S8_GBL.cSettMe, S8_GBL.cSettMeEnd, 4)
        Call S8_SUBS.Init_Panel_Color(pnlCmd, S8_GBL.cSettMe, S8_GBL.cSettMeEnd, 7)
        cmdExit.Left = pnlMe.Width - cmdExit.Width - 6
        cmdExit.Visible = True
        '==================================================================================================

        lbMe.Text = S8_GBL.sOpen.Title

        tmpFile = S8_GBL.sOpen.FileName
        tmpFileWithoutExtension = S8_SUBS.Get_File_without_extension(tmpFile)

        tmpDefPath = S8_GBL.sOpen.DefaultPath
        tmpUsrPath = S8_GBL.sOpen.UserPath

        optDefault.Checked = Not S8_GBL.sOpen.optUserPath
        optUser.Checked = S8_GBL.sOpen.optUserPath

        ' The result is cleared up front, so closing by any path other than Open_File leaves ok
        ' False.
        S8_GBL.sOpen.ok = False

        ' An empty user path falls back to the default folder, so the user option never lists an
        ' empty path.
        If tmpUsrPath = "" Or tmpUsrPath = vbNullString Then tmpUsrPath = tmpDefPath

        tmpPathFile = tmpDefPath & tmpFile

        ' Must run before Refresh_fgFiles, because tmpPath is only set here.
        Call Refresh_Selection()

        cnt = 0
        lbSipFiles.Text = ""
        Call Init_fgFiles()

        Me.Refresh()
        Call Refresh_fgFiles()

        If S8_USER.HelpLang = 1 Then
            ToolTip1.SetToolTip(cmdOpen, " Datei öffnen ")
            ToolTip1.SetToolTip(cmdDelete, " Datei löschen ")
            ToolTip1.SetToolTip(cmdUsrPath, " Verzeichnis der Dateien ")
            ToolTip1.SetToolTip(optDefault, " Torrirel - Verzeichnis ")
            ToolTip1.SetToolTip(optUser, " Import - Verzeichnis ")
        End If

        FormLoaded = True

    End Sub

    Private Sub S8_OPEN_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        ' Runs on every close, even without opening a file, so a folder browsed for is still
        ' handed back through newUserPath.
        If S8_GBL.sOpen.UserPath <> tmpUsrPath Then                         ' check if user has new Path selected
            S8_GBL.sOpen.UserPath = tmpUsrPath
            S8_GBL.sOpen.newUserPath = True
        End If

        FormLoaded = False
        S8_GBL.psw = prev_psw ' prev psw

    End Sub

    Private Sub cmdUsrPath_Click(sender As Object, e As EventArgs) Handles cmdUsrPath.Click

        On Error Resume Next

        If FormLoaded Then

            ' Disabled while the folder dialog is open, so a second click cannot start another
            ' dialog.
            cmdUsrPath.Enabled = False

            With S8_MAIN.FolderBrowserDialog
                .Description = "Directory for TORRIREL-files"
                .RootFolder = System.Environment.SpecialFolder.MyComputer
                .SelectedPath = lbUsrPath.Text
                .ShowNewFolderButton = False

                If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                    ' The chosen folder becomes both the user path and the listed path. This
                    ' handler is only reachable while the user option is selected, because the
                    ' button is hidden otherwise.
                    tmpUsrPath = S8_SUBS.CreatePath(.SelectedPath)
                    lbUsrPath.Text = tmpUsrPath
                    tmpPath = tmpUsrPath
                    Call Refresh_fgFiles()
                End If
            End With

            cmdUsrPath.Enabled = True
        End If
    End Sub
    Private Sub Init_fgFiles()
        On Error Resume Next
        Dim sf As Double

        With fgFiles
            ' Widths are given in units of 1/180 of the grid width. For a width of 540, sf = 3
            ' gives columns of 210, 210 and 90 px, leaving 30 px spare.
            sf = .Width / 180
            .Columns(0).Width = 70 * sf
            .Columns(1).Width = 70 * sf
            .Columns(2).Width = 30 * sf
            .Columns(2).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            .MultiSelect = False
        End With
    End Sub

    Private Sub Refresh_fgFiles()

        Dim dir As New System.IO.DirectoryInfo(tmpPath)
        Dim dirs As System.IO.FileInfo()
        Dim f1 As System.IO.FileInfo
        Dim idx, j, N_bytes, n As Integer
        Dim it As String
        Dim Data(40) As Byte

        Dim fstream As System.IO.FileStream = Nothing
        Dim reader As System.IO.BinaryReader = Nothing

        ' cnt counts only the rows actually added, and it is shown in lbSipFiles.
        cnt = 0

        Try
            With fgFiles

                .SuspendLayout()
                .Rows.Clear()

                dirs = dir.GetFiles()

                For Each f1 In dirs

                    ' Files already held in S8_USER.ActFile(1..4) are hidden by forcing the code
                    ' to 0. The path comparison ignores case.
                    check = S6_FILE.Check_TORRIREL_file(f1.FullName)

                    For j = 1 To 4
                        If S8_USER.ActFile(j) <> "" AndAlso String.Equals(System.IO.Path.GetFullPath(S8_USER.ActFile(j)), f1.FullName, StringComparison.OrdinalIgnoreCase) Then
                            check = 0
                            Exit For
                        End If
                    Next

                    it = ""


                    '-------
                    ' older version (torrirel)

                    If check = 2 Then

                        Try
                            fstream = f1.OpenRead()
                            reader = New System.IO.BinaryReader(fstream)

                            ' Older layout: the title is the length-prefixed string that
                            ' BinaryReader.ReadString reads from the file start. An empty title is
                            ' shown as "?".
                            fstream.Position = 0
                            it = reader.ReadString
                            If it Is Nothing Or it = "" Then it = "?"


                            cnt = cnt + 1
                            ' The row is added only after the title has been read, so a file that
                            ' fails to read adds no row, and the Catch below just skips it.
                            .Rows.Add(1)
                            idx = .Rows.Count - 1
                            .Rows(idx).Height = S8_GBL.row_height

                            .Rows(idx).Cells(0).Value = "  " & f1.Name
                            .Rows(idx).Cells(1).Value = it
                            .Rows(idx).Cells(2).Value = Format(f1.LastWriteTime, "short date")

                        Catch ex As Exception
                        End Try
                        If reader IsNot Nothing Then reader.Close()
                        If fstream IsNot Nothing Then fstream.Close()

                        '-------
                        ' newer version (telbeno)

                    ElseIf check = 1 Then

                        Try
                            fstream = f1.OpenRead()
                            reader = New System.IO.BinaryReader(fstream)

                            ' Newer layout: the title is up to 16 raw bytes at offset 204. Each
                            ' byte becomes one character through Chr, and the padding is trimmed
                            ' when shown. A file that yields 0 or 1 bytes there gets no row.
                            fstream.Position = 204

                            N_bytes = fstream.Read(Data, 0, 16)    ' read title (max. 16 bytes)

                            If N_bytes > 1 Then
                                For j = 0 To N_bytes - 1
                                    it = it & Chr(Data(j))
                                Next j

                                If it Is Nothing Or it = "" Then it = "?"

                                cnt = cnt + 1
                                .Rows.Add(1)
                                idx = .Rows.Count - 1
                                .Rows(idx).Height = S8_GBL.row_height

                                .Rows(idx).Cells(0).Value = "  " & f1.Name
                                .Rows(idx).Cells(1).Value = it.Trim
                                .Rows(idx).Cells(2).Value = Format(f1.LastWriteTime, "short date")
                            End If

                        Catch ex As Exception
                        End Try
                        If fstream IsNot Nothing Then fstream.Close()
                    End If
                Next f1

                ' sort files by modification-date
                .Sort(.Columns(2), System.ComponentModel.ListSortDirection.Descending)

                ' Selects the first row whose name contains the file name given by the caller, so
                ' the last opened file is highlighted.
                If .Rows.Count > 0 And Not tmpFile = "" Then
                    For idx = 0 To .Rows.Count - 1
                        If .Rows(idx).Cells(0).Value.ToString.Contains(tmpFile) Then
                            n = idx
                            .Rows(n).Cells(0).Selected = True
                            ' Integer division gives the number of visible rows below the header.
                            ' For example, a height of 515 with a 23 px header and rows of 20
                            ' gives 24, and only a match at index 24 or later scrolls the grid.
                            If n < (.Height - .ColumnHeadersHeight) \ S8_GBL.row_height Then Exit For
                            .FirstDisplayedScrollingRowIndex = n
                            Exit For
                        End If
                    Next
                End If

                .ResumeLayout()
                .Visible = True

                lbSipFiles.Text = cnt

            End With
        Catch ex As Exception
            fgFiles.ResumeLayout()
            lbSipFiles.Text = cnt
            S8_SUBS.All_MsgBox("folder not readable: " & vbCrLf & tmpPath, vbInformation, "")       ' send MessageBox to MAIN-Form
        End Try
    End Sub

    ''' <summary>
    ''' Only columns after the first are compared here. Column 0 keeps the grid's default compare
    ''' because Handled stays False.
    ''' </summary>
    Private Sub fgFiles_SortCompare(sender As Object, e As DataGridViewSortCompareEventArgs) Handles fgFiles.SortCompare
        On Error Resume Next
        If e.Column.Index > 0 Then
            ' If either value is missing or empty, SortResult is left at 0, so the two rows count
            ' as equal.
            If Not e.CellValue1 Is Nothing And Not e.CellValue2 Is Nothing Then
                If Not e.CellValue1.ToString = "" And Not e.CellValue2.ToString = "" Then
                    Select Case e.Column.Index
                        Case 0, 1
                            e.SortResult = String.Compare(e.CellValue1.ToString, e.CellValue2.ToString)
                        Case 2       ' Date
                            e.SortResult = DateTime.Compare(CDate(e.CellValue1), CDate(e.CellValue2))
                    End Select
                End If
            End If
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Enter opens the current row and Escape closes. With no current row, the error from
    ''' CurrentRow.Index is skipped by On Error Resume Next.
    ''' </summary>
    Protected Overrides Sub OnKeyDown(kea As KeyEventArgs)
        On Error Resume Next

        Select Case kea.KeyCode
            Case Keys.Enter
                Call Open_File(Me.fgFiles.CurrentRow.Index)
            Case Keys.Escape
                Me.Close()
        End Select

    End Sub

    Private Sub cmdExit_Click(sender As Object, e As EventArgs) Handles cmdExit.Click
        Me.Close()
    End Sub

    Private Sub cmdOpen_Click(sender As Object, e As EventArgs) Handles cmdOpen.Click
        If Me.fgFiles.CurrentRow IsNot Nothing Then
            Open_File(Me.fgFiles.CurrentRow.Index)
        Else
            S8_SUBS.All_MsgBox("Nothing selected ! ", vbInformation, "")       ' send MessageBox to MAIN-Form
        End If
    End Sub

    Private Sub cmdDelete_Click(sender As Object, e As EventArgs) Handles cmdDelete.Click

        Dim r As Integer

        If Me.fgFiles.CurrentRow IsNot Nothing Then
            cmdDelete.Enabled = False
            Try
                r = Me.fgFiles.CurrentRow.Index
                If fgFiles.Rows(r).Cells(0).Value IsNot Nothing Then
                    ' Cells hold the name with two leading spaces, so Trim restores the bare file
                    ' name before the folder is prepended.
                    tmpFile = fgFiles.Rows(r).Cells(0).Value.ToString.Trim

                    tmpPathFile = tmpPath & tmpFile

                    If System.IO.File.Exists(tmpPathFile) Then

                        ' The file is deleted only after the user confirms, and the grid is then
                        ' reread from disk rather than having the row removed.
                        If MsgBox("Delete file?" & vbCrLf & tmpFile, MsgBoxStyle.Question + MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
                            System.IO.File.Delete(tmpPathFile)
                            Call Refresh_fgFiles()
                        End If
                    Else
                        S8_SUBS.All_MsgBox("file not found: " & vbCrLf & tmpPathFile, vbInformation, "")       ' send MessageBox to MAIN-Form
                    End If
                End If
            Catch ex As Exception
            End Try
            cmdDelete.Enabled = True
        Else
            S8_SUBS.All_MsgBox("Nothing selected ! ", vbInformation, "")       ' send MessageBox to MAIN-Form
        End If

    End Sub

    Private Sub fgFiles_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles fgFiles.CellDoubleClick
        On Error Resume Next

        If (fgFiles.RowCount = 0) Then Exit Sub

        ' A RowIndex of -1 is a double-click on the header, which opens nothing.
        If e.RowIndex >= 0 Then
            Open_File(e.RowIndex)
        End If

    End Sub

    Private Sub optDefault_CheckedChanged(sender As Object, e As EventArgs) Handles optDefault.CheckedChanged
        If Not FormLoaded Then Exit Sub
        ' Both radio buttons raise CheckedChanged on one switch. The first handler to see the flag
        ' differ updates it and refreshes, and the second finds it equal and does nothing.
        If S8_GBL.sOpen.optUserPath = optDefault.Checked Then
            S8_GBL.sOpen.optUserPath = Not optDefault.Checked

            Call Refresh_Selection()
            Call Refresh_fgFiles()
        End If
    End Sub

    Private Sub optUser_CheckedChanged(sender As Object, e As EventArgs) Handles optUser.CheckedChanged
        If Not FormLoaded Then Exit Sub
        If S8_GBL.sOpen.optUserPath <> optUser.Checked Then
            S8_GBL.sOpen.optUserPath = optUser.Checked

            Call Refresh_Selection()
            Call Refresh_fgFiles()
        End If
    End Sub

    Private Sub Refresh_Selection()
        If S8_GBL.sOpen.optUserPath Then
            optUser.Checked = True
            cmdUsrPath.Visible = True
            ' The user folder also shows the browse button, and the default folder hides it.
            tmpPath = tmpUsrPath
        Else
            optDefault.Checked = True
            cmdUsrPath.Visible = False
            tmpPath = tmpDefPath
        End If

        lbDefPath.Text = tmpDefPath
        lbUsrPath.Text = tmpUsrPath

    End Sub

    Private Sub Open_File(rr As Integer)
        Dim file As Boolean

        file = False

        Try
            If fgFiles.Rows(rr).Cells(0).Value IsNot Nothing Then
                tmpFile = fgFiles.Rows(rr).Cells(0).Value.ToString.Trim
                tmpPathFile = tmpPath & tmpFile

                If System.IO.File.Exists(tmpPathFile) Then

                    ' The caller receives the full path, not the name shown in the grid.
                    S8_GBL.sOpen.FileName = tmpPathFile

                    ' The format code is computed again at open time, so the caller knows which
                    ' layout to read.
                    S8_GBL.sOpen.check = S6_FILE.Check_TORRIREL_file(tmpPathFile)

                    ' A new user path is reported only when the file came from the user folder.
                    If S8_GBL.sOpen.UserPath <> tmpUsrPath And S8_GBL.sOpen.optUserPath Then
                        S8_GBL.sOpen.UserPath = tmpUsrPath
                        S8_GBL.sOpen.newUserPath = True
                    End If

                    S8_GBL.sOpen.ok = True
                    Me.Close()

                Else
                    S8_SUBS.All_MsgBox("file not found: " & vbCrLf & tmpPathFile, vbInformation, "")       ' send MessageBox to MAIN-Form
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub pnlMe_MouseDown(sender As Object, e As MouseEventArgs) Handles pnlMe.MouseDown

        If Not S8_GBL.movable Then Exit Sub

        MouseButton = e.Button
        CurrentPosition.X = e.X
        CurrentPosition.Y = e.Y

    End Sub

    Private Sub pnlMe_MouseMove(sender As Object, e As MouseEventArgs) Handles pnlMe.MouseMove

        If Not S8_GBL.movable Then Exit Sub

        Select Case MouseButton
            Case Windows.Forms.MouseButtons.Left
                ' Places the form so the grabbed point stays under the cursor. A grab at (30, 10)
                ' with the cursor at screen (500, 300) puts the form at left 470, top 290.
                Me.Top = Cursor.Position.Y - CurrentPosition.Y
                Me.Left = Cursor.Position.X - CurrentPosition.X
            Case Windows.Forms.MouseButtons.None
                Exit Sub
        End Select
    End Sub

    Private Sub pnlMe_MouseUp(sender As Object, e As MouseEventArgs) Handles pnlMe.MouseUp

        If Not S8_GBL.movable Then Exit Sub

        MouseButton = MouseButtons.None
    End Sub

    Private Sub cmdExit_MouseEnter(sender As Object, e As EventArgs) Handles cmdExit.MouseEnter
        ' Image 1 is the hover look and image 0 the normal look of the close button.
        cmdExit.ImageIndex = 1
    End Sub

    Private Sub cmdExit_MouseLeave(sender As Object, e As EventArgs) Handles cmdExit.MouseLeave
        cmdExit.ImageIndex = 0
    End Sub

End Class
