''' <summary>
''' A modal-style save dialog that lets the user pick a file name and one of two folders (a default
''' path and an optional user path) taken from S8_GBL.sSave, and writes the chosen full path back
''' there. Load copies the request into private fields, sets sSave.ok to False, and fills the grid
''' with matching files from whichever folder DefaultSelected points at. The option buttons and
''' folder button change that folder and refill the grid. cmdSave_Click validates the name, refuses
''' to overwrite an active file, asks before overwriting, and only then sets sSave.FileName and
''' sSave.ok to True. S8_GBL.psw is switched to 130 while the form is open and restored on closing.
''' </summary>
Public Class S8_SAVE

    Dim CurrentPosition As Point = New Point()
    Dim MouseButton As MouseButtons = MouseButtons.None

    Dim prev_psw As Integer

    Dim tmpFile As String
    Dim tmpFileWithoutExtension As String
    Dim tmpDefPath As String
    Dim tmpUsrPath As String
    Dim tmpPathFile As String

    Dim DefaultSelected As Boolean = True
    Dim FormLoaded As Boolean = False

    Private Sub S8_SAVE_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Any failing statement is skipped, so the form still opens with whatever state was set
        ' before the failure.
        On Error Resume Next

        prev_psw = S8_GBL.psw
        S8_GBL.psw = 130

        ' FormLoaded stays False until setup ends, so the option handlers ignore the
        ' CheckedChanged events that Refresh_Selection raises while setting the buttons here.
        FormLoaded = False

        lbMe.Text = S8_GBL.sSave.Title
        lbExtension.Text = "." & S8_GBL.sSave.DefaultExt

        tmpFile = S8_GBL.sSave.FileName
        tmpFileWithoutExtension = S8_SUBS.Get_File_without_extension(tmpFile)

        tmpDefPath = S8_GBL.sSave.DefaultPath
        tmpUsrPath = S8_GBL.sSave.UserPath

        ' ok starts False, and only the end of cmdSave_Click sets it True, so closing by Escape,
        ' cmdExit or the window leaves it False.
        S8_GBL.sSave.ok = False

        Me.Top = S8_GBL.MaxTop
        Me.Left = S8_GBL.MainRight - Me.Width
        Me.Height = S8_GBL.MaxHeight

        S8_SUBS.Init_Panel_Color(pnlMe, S8_GBL.cSettMe, S8_GBL.cSettMeEnd, 4)
        S8_SUBS.Init_Panel_Color(pnlCmd, S8_GBL.cSettMe, S8_GBL.cSettMeEnd, 7)

        cmdExit.Left = pnlMe.Width - cmdExit.Width - 6
        cmdExit.Visible = True

        ' With no user path the folder panel is hidden and DefaultSelected keeps its initial True,
        ' so only the default folder can be used and the Save button moves up to the top.
        If tmpUsrPath = "" Then
            pnlPath.Visible = False
            cmdUsrPath.Visible = False
            cmdSave.Top = 8
        Else
            pnlPath.Visible = True
            Refresh_Selection()
            cmdSave.Top = pnlPath.Height + 8
        End If

        txtFilename.Text = tmpFileWithoutExtension
        Init_fgFiles()
        Me.Refresh()

        Refresh_fgFiles()

        If S8_USER.HelpLang = 1 Then
            ToolTip1.SetToolTip(cmdSave, " Datei speichern ")
            ToolTip1.SetToolTip(cmdUsrPath, " Verzeichnis für Dateien ")
            ToolTip1.SetToolTip(optDefault, " Torrirel - Verzeichnis ")
            ToolTip1.SetToolTip(optUser, " Verzeichnis für den Export ")
        End If

        FormLoaded = True

        txtFilename.Focus()

    End Sub

    Private Sub S8_SAVE_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        FormLoaded = False

        S8_GBL.psw = prev_psw
    End Sub

    Private Sub cmdUsrPath_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUsrPath.Click
        On Error Resume Next

        If FormLoaded Then

            With S8_MAIN.FolderBrowserDialog
                .Description = "Directory for files"
                .RootFolder = Environment.SpecialFolder.MyComputer
                .SelectedPath = lbUsrPath.Text
                .ShowNewFolderButton = False

                If .ShowDialog = Windows.Forms.DialogResult.OK Then
                    ' The chosen folder is written to sSave.UserPath at once, so it is kept even
                    ' if the dialog is later closed without saving.
                    tmpUsrPath = S8_SUBS.CreatePath(.SelectedPath)
                    lbUsrPath.Text = tmpUsrPath
                    S8_GBL.sSave.UserPath = tmpUsrPath
                    Refresh_fgFiles()
                End If
            End With

        End If

        txtFilename.Focus()

    End Sub

    Private Sub Init_fgFiles()
        On Error Resume Next
        Dim col As Double

        With fgFiles
            ' Column widths are scaled from a 475-wide design; a grid 950 wide gives col = 2, so
            ' widths of 660 and 240.
            col = .Width / 475
            .Columns(0).Width = 330 * col
            .Columns(1).Width = 120 * col

            .Columns(1).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns(1).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter

            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            .MultiSelect = False


        End With

    End Sub

    Private Sub Refresh_fgFiles()

        Dim tmpPath As String
        Dim rowindex As Integer

        If DefaultSelected Then
            tmpPath = tmpDefPath
        Else
            tmpPath = tmpUsrPath
        End If

        ' The grid lists the folder DefaultSelected points at, filtered by sSave.Filter, showing
        ' names without extension and the last-write date.
        Dim tmpDir As New System.IO.DirectoryInfo(tmpPath)

        With fgFiles
            .SuspendLayout()
            .Rows.Clear()


            For Each fi As System.IO.FileInfo In tmpDir.GetFiles(S8_GBL.sSave.Filter)
                ' A file whose row cannot be filled only beeps and is skipped; the rest of the
                ' listing goes on.
                Try
                    .Rows.Add(1)
                    rowindex = .Rows.Count - 1
                    .Rows(rowindex).Height = S8_GBL.row_height
                    .Rows(rowindex).Cells(0).Value = "  " & System.IO.Path.GetFileNameWithoutExtension(fi.Name)
                    .Rows(rowindex).Cells(1).Value = Format(fi.LastWriteTime, "short date")
                Catch ex As Exception
                    Beep()
                    Continue For
                End Try
            Next fi


            ' The dates are stored as short-date strings, so this sort relies on
            ' fgFiles_SortCompare to compare them as dates, giving newest first.
            .Sort(.Columns(1), System.ComponentModel.ListSortDirection.Descending)
            .ResumeLayout()
            .Visible = True

        End With

    End Sub

    Private Sub fgFiles_SortCompare(ByVal sender As Object, ByVal e As DataGridViewSortCompareEventArgs) Handles fgFiles.SortCompare
        On Error Resume Next

        ' Only the date column gets custom comparison; other columns fall back to the grid's
        ' default text sort.
        If e.Column.Index > 0 Then

            If Not ((e.CellValue1 Is Nothing) Or (e.CellValue2 Is Nothing)) Then
                If ((e.CellValue1.ToString <> "") And (e.CellValue2.ToString <> "")) Then
                    Select Case e.Column.Index
                        Case 0
                            e.SortResult = String.Compare(e.CellValue1.ToString, e.CellValue2.ToString)
                        Case 1
                            e.SortResult = Date.Compare(CDate(e.CellValue1), CDate(e.CellValue2))
                    End Select
                End If
            End If

            ' Handled is set even when a value is missing or empty, in which case SortResult stays
            ' 0 and the two rows are treated as equal.
            e.Handled = True

        End If

    End Sub

    ''' <summary>
    ''' Refresh_Selection syncs the option buttons, the folder button's visibility and both path
    ''' labels with DefaultSelected and the stored paths.
    ''' </summary>
    Private Sub Refresh_Selection()

        If DefaultSelected Then
            optDefault.Checked = True
            cmdUsrPath.Visible = False
        Else
            optUser.Checked = True
            cmdUsrPath.Visible = True
        End If

        lbDefPath.Text = tmpDefPath
        lbUsrPath.Text = tmpUsrPath

    End Sub

    Protected Overrides Sub OnKeyDown(ByVal kea As System.Windows.Forms.KeyEventArgs)
        On Error Resume Next

        Select Case kea.KeyCode
            Case Windows.Forms.Keys.Return
                ' Enter runs the same checks as clicking Save.
                cmdSave_Click(cmdSave, New System.EventArgs)

            Case Windows.Forms.Keys.Escape
                Me.Close()

        End Select

    End Sub

    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click

        Me.Close()

    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        On Error Resume Next

        Dim tmpFilename As String = txtFilename.Text.Trim
        Dim tmpPathFile As String

        Dim errmsg As String

        Dim i As Integer

        errmsg = ""

        If Not S8_SUBS.IsValidFileNameOrPath(tmpFilename) Then
            errmsg = "'" & tmpFilename & "'  is not a valid filename !"
        ElseIf tmpFilename.Length < 2 Then
            errmsg = "'" & tmpFilename & "'  is not a valid filename !"
        Else
            ' The typed extension is replaced by DefaultExt: "report.txt" with DefaultExt "dat"
            ' becomes "report.dat". Names under 2 characters, such as "a", are rejected above.
            tmpFilename = System.IO.Path.GetFileNameWithoutExtension(tmpFilename) & "." & S8_GBL.sSave.DefaultExt

            For i = 1 To 4
                ' The full target path is compared, an exact, case-sensitive match of the file
                ' in the chosen folder.
                If S8_USER.ActFile(i) = If(DefaultSelected, tmpDefPath, tmpUsrPath) & tmpFilename Then
                    ' A matching open file blocks the save only when its last_rec is greater than
                    ' 1.
                    If S8_FILE.Hmach(i).last_rec > 1 Then
                        errmsg = "It is not allowed to overwrite an active file!"
                        Exit For
                    End If
                End If
            Next i

        End If

        If errmsg <> "" Then
            MsgBox(errmsg, MsgBoxStyle.Information, "")
            txtFilename.Focus()
            Exit Sub
        End If

        If DefaultSelected Then
            ' Folder and name are joined by plain concatenation, so the stored path must already
            ' end with a separator for the file to land inside the folder.
            tmpPathFile = tmpDefPath & tmpFilename
        Else
            tmpPathFile = tmpUsrPath & tmpFilename
        End If

        Dim doOK As Boolean

        doOK = True
        ' Only an existing target triggers the question; Cancel keeps the dialog open with ok
        ' still False.
        If System.IO.File.Exists(tmpPathFile) Then
            If (S8_SUBS.All_MsgBox("Overwrite existing file  '" & tmpFilename & "' ?", MsgBoxStyle.OkCancel + MsgBoxStyle.Question, S8_GBL.sSave.Title) = MsgBoxResult.Cancel) Then
                doOK = False
            End If
        End If

        If doOK Then
            ' The full path replaces the plain name passed in, and the current user path is stored
            ' with it.
            S8_GBL.sSave.FileName = tmpPathFile
            S8_GBL.sSave.UserPath = tmpUsrPath
            S8_GBL.sSave.ok = True

            Me.Close()
        End If

    End Sub


    Private Sub pnlMe_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlMe.MouseDown
        If S8_GBL.movable = False Then Exit Sub
        ' The grab offset inside the panel is kept, so dragging moves the window without jumping.
        MouseButton = e.Button
        CurrentPosition.X = e.X
        CurrentPosition.Y = e.Y
    End Sub

    Private Sub pnlMe_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlMe.MouseMove
        If S8_GBL.movable = False Then Exit Sub
        Select Case MouseButton
            Case MouseButtons.Left
                ' The window is placed so the grab point stays under the cursor: a grab at (10,5)
                ' with the cursor at screen (300,200) gives Left 290, Top 195.
                Me.Top = Cursor.Position.Y - CurrentPosition.Y
                Me.Left = Cursor.Position.X - CurrentPosition.X

            Case MouseButtons.None
            Case Else
                Exit Select
        End Select
    End Sub

    Private Sub pnlMe_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlMe.MouseUp
        If S8_GBL.movable = False Then Exit Sub
        MouseButton = MouseButtons.None
    End Sub

    Private Sub cmdExit_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdExit.MouseEnter
        cmdExit.ImageIndex = 1
    End Sub

    Private Sub cmdExit_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdExit.MouseLeave
        cmdExit.ImageIndex = 0
    End Sub

    Private Sub optDefault_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optDefault.CheckedChanged
        On Error Resume Next
        If FormLoaded = False Then Exit Sub

        ' Setting Checked in Refresh_Selection fires the other button's handler; because
        ' DefaultSelected is already updated, that comparison fails there and the refresh is not
        ' repeated.
        If DefaultSelected <> optDefault.Checked Then
            DefaultSelected = optDefault.Checked
            Refresh_Selection()
            Refresh_fgFiles()
        End If
    End Sub

    Private Sub optUser_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optUser.CheckedChanged
        On Error Resume Next
        If FormLoaded = False Then Exit Sub

        If DefaultSelected = optUser.Checked Then
            ' This assigns the comparison result, so DefaultSelected becomes True when optUser is
            ' unchecked and False when it is checked.
            DefaultSelected = optUser.Checked = False
            Refresh_Selection()
            Refresh_fgFiles()
        End If

    End Sub

End Class
