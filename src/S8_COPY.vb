' Lets the user copy files in both directions between a default folder and a user-chosen folder,
' each shown in its own grid. Load lays out the panels, reads both paths from sCopy and fills the
' grids through Refresh_DefFiles and Refresh_UsrFiles, which list only files that
' Check_TORRIREL_file accepts, newest date first. The export and import buttons both call
' Copy_Files with a source folder, a destination folder and the grid whose selected rows are
' copied. Copy_Files checks and counts the selection first, then copies through doCopy, which
' raises the shared copy_cnt. Closing writes a changed user folder back to sCopy and restores psw.
Option Explicit On
Option Infer Off

Imports System.IO

Public Class S8_COPY

#Region "Form"
    ''' <summary>
    ''' CurrentPosition holds the cursor offset inside pnlMe at the moment of the press, and
    ''' MouseButton holds the button pressed; MouseUp resets it to None, so moving without a press
    ''' does nothing.
    ''' </summary>
    Dim CurrentPosition As New Point
    Dim MouseButton As New MouseButtons
    '-------------------------------------------------------------------------------------------------------
    ' Form-Functions
    '-------------------------------------------------------------------------------------------------------
    Private prev_psw As Int32
    ''' <summary>
    ''' Working copies of both folders. File names are appended to them directly, so each path must
    ''' end with a separator for the joined file paths to be valid.
    ''' </summary>
    Private tmpDefPath As String
    Private tmpUsrPath As String
    ''' <summary>
    ''' This flag is False while Load runs and after closing, so cmdUsrPath_Click ignores clicks
    ''' outside that window.
    ''' </summary>
    Private FormLoaded As Boolean = False
    ''' <summary>
    ''' Counts the files that File.Copy copied in the current Copy_Files call. Copy_Files resets it,
    ''' and only doCopy raises it, and only on success.
    ''' </summary>
    Private copy_cnt As Integer
    Private Sub S8_COPY_Load(ByVal sender As Object, _
                             ByVal e As System.EventArgs) Handles MyBase.Load
        ' Because of On Error Resume Next, a failing layout or setup step is skipped and loading
        ' goes on with the next line.
        On Error Resume Next

        ' psw is saved and set to 190 while this form is open; FormClosing restores the saved
        ' value.
        prev_psw = psw
        psw = 190
        FormLoaded = False

        Me.Top = MaxTop
        Me.Left = MainRight - Me.Width
        Me.Height = MaxHeight
        cmdExit.ImageIndex = 0
        cmdExit.Left = pnlMe.Width - cmdExit.Width - 6
        cmdExit.Visible = True

        If HelpLang = 1 Then
            ToolTip1.SetToolTip(cmdImport, " Datei(en) kopieren ")
            ToolTip1.SetToolTip(cmdExport, " Datei(en) kopieren ")
            ToolTip1.SetToolTip(cmdUsrPath, " Verzeichnis für Dateien ")
        End If

        Dim top1 As Int32 = cmdUsrPath.Top
        Dim bottom1 As Int32 = top1 + cmdUsrPath.Height


        pnlCmdImport.Top = pnlMe.Top + pnlMe.Height
        ' The space left below pnlMe and pnlExport is split in half by integer division. For
        ' example, with a display height of 600 and both panels 40 high, each command panel gets
        ' 260. pnlExport then starts at 300, and pnlCmdExport starts at 340 with a height of 600 -
        ' 300 - 40 = 260.
        pnlCmdImport.Height = (Me.DisplayRectangle.Height - pnlMe.Height - pnlExport.Height) \ 2

        pnlExport.Top = pnlMe.Height + pnlCmdImport.Height
        pnlCmdExport.Top = pnlExport.Top + pnlExport.Height
        pnlCmdExport.Height = Me.DisplayRectangle.Height - pnlExport.Top - pnlExport.Height


        lbDefPath.Top = pnlCmdImport.Top + 13
        lbUsrPath.Top = pnlCmdExport.Top + 13

        ' Each grid starts 49 pixels below its panel's top and fills down to the next panel or to
        ' the bottom of the form.
        fgDefFiles.Top = pnlCmdImport.Top + 49
        fgDefFiles.Height = pnlExport.Top - fgDefFiles.Top
        fgUsrFiles.Top = pnlCmdExport.Top + 49
        fgUsrFiles.Height = pnlCmdExport.Height - 49

        Init_Panel_Color(pnlMe, cFileMe, cFileMeEnd, 4)
        Init_Panel_Color(pnlExport, cFileMe, cFileMeEnd, 4)
        Init_Panel_Color(pnlCmdImport, cFileCmds, cFileMe, 6)
        Init_Panel_Color(pnlCmdExport, cFileCmds, cFileMe, 6)

        lbMe.Text = sCopy.Title

        tmpDefPath = sCopy.DefaultPath
        tmpUsrPath = sCopy.UserPath

        ' If the user folder no longer exists, it falls back to the default folder, so both grids
        ' then list the same folder.
        If Not Directory.Exists(tmpUsrPath) Then tmpUsrPath = tmpDefPath
        lbDefPath.Text = tmpDefPath
        lbUsrPath.Text = tmpUsrPath

        ' Column widths are set before the grids are filled, and the form is repainted before the
        ' file scans, which may take a while.
        Init_fgDefFiles()
        Init_fgUsrFiles()
        Me.Refresh()

        Refresh_DefFiles()
        Refresh_UsrFiles()

        FormLoaded = True

    End Sub
    Private Sub S8_COPY_FormClosing(ByVal sender As Object, _
                                    ByVal e As System.Windows.Forms.FormClosingEventArgs) _
                                    Handles Me.FormClosing
        ' sCopy is updated only when the folder really changed, and newUserPath flags that change
        ' to the code that reads sCopy.
        If Not sCopy.UserPath = tmpUsrPath Then
            sCopy.UserPath = tmpUsrPath
            sCopy.newUserPath = True
        End If
        FormLoaded = False
        psw = prev_psw
    End Sub
    Private Sub cmdUsrPath_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdUsrPath.Click
        On Error Resume Next

        If Not FormLoaded Then Exit Sub
        With Me.FolderBrowserDialog
            .Description = "Import from ...  or export to ..."
            .RootFolder = Environment.SpecialFolder.MyComputer
            .SelectedPath = lbUsrPath.Text
            .ShowNewFolderButton = False

            ' Only an OK answer changes the user folder; cancelling keeps the old path and file
            ' list.
            If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                tmpUsrPath = CreatePath(.SelectedPath)
                lbUsrPath.Text = tmpUsrPath
                Refresh_UsrFiles()
            End If

        End With
    End Sub
    Private Sub Init_fgDefFiles()
        On Error Resume Next
        With Me.fgDefFiles
            ' Widths are scaled from a 475-pixel design width. For example, a grid 950 wide gives
            ' Factor 2, so the columns become 660 and 240.
            Dim Factor As Double = .Width / 475

            .Columns(0).Width = CInt(330 * Factor)
            .Columns(1).Width = CInt(120 * Factor)

            .Columns(1).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns(1).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter

            ' Full-row, multi-row selection is what Copy_Files reads through SelectedRows.
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            .MultiSelect = True

        End With
    End Sub
    Private Sub Init_fgUsrFiles()
        On Error Resume Next
        With Me.fgUsrFiles
            Dim Factor As Double = .Width / 475

            .Columns(0).Width = CInt(330 * Factor)
            .Columns(1).Width = CInt(120 * Factor)

            .Columns(1).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns(1).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter

            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            .MultiSelect = True

        End With
    End Sub
    Private Sub Refresh_DefFiles()

        ' The grid is rebuilt from scratch on each call: cleared, refilled, then sorted by date
        ' descending so the newest files come first. idx counts the listed files for lbDefFiles.
        Dim di As New IO.DirectoryInfo(tmpDefPath)
        Dim rowcnt As Integer
        Dim fi As IO.FileInfo
        Dim err As Integer
        Dim idx As Int32 = 0
        With Me.fgDefFiles
            .SuspendLayout()
            .Rows.Clear()

            For Each fi In di.GetFiles
                Try
                    err = Check_TORRIREL_file(fi.FullName)
                    ' Only files for which Check_TORRIREL_file returns 1 or 2 are listed. An
                    ' exception on one file beeps and skips only that file.
                    If err = 2 Or err = 1 Then

                        .Rows.Add(1)
                        rowcnt = .Rows.Count - 1
                        .Rows(rowcnt).Height = row_height

                        ' The name gets two leading spaces for display, and Copy_Files trims them
                        ' before building paths; for example, "  a.dat" becomes "a.dat".
                        .Rows(rowcnt).Cells(0).Value = "  " & fi.Name
                        ' The date is stored as short-date text, so the date column is ordered by
                        ' the SortCompare handlers, which parse it back with CDate.
                        .Rows(rowcnt).Cells(1).Value = Format(fi.LastWriteTime, "short date")
                        idx = idx + 1
                    End If

                Catch ex As Exception
                    Beep()
                End Try

            Next fi
            .Sort(.Columns(1), System.ComponentModel.ListSortDirection.Descending)

            .ResumeLayout()
            .Visible = True
            ' Clearing the selection after filling means nothing is selected until the user
            ' clicks, so a copy always needs an explicit choice.
            .ClearSelection()
            .Refresh()
        End With
        Me.lbDefFiles.Text = idx
    End Sub
    ''' <summary>
    ''' Provides a custom comparison for the date column. For the name column the handler returns
    ''' without setting Handled, so the grid's own comparison applies.
    ''' </summary>
    Private Sub fgDefFiles_SortCompare(ByVal sender As Object, _
                                        ByVal e As System.Windows.Forms.DataGridViewSortCompareEventArgs) _
                                        Handles fgDefFiles.SortCompare
        ' https://msdn.microsoft.com/en-us/library/ms171612(v=vs.90).aspx
        ' https://msdn.microsoft.com/en-us/library/ms160880(v=vs.90).aspx

        On Error Resume Next
        If e.Column.Index = 0 Then Exit Sub

        ' If either cell is missing or empty, SortResult stays 0 while Handled is still set, so
        ' such rows count as equal.
        If Not (e.CellValue1 Is Nothing) And Not (e.CellValue2 Is Nothing) Then
            If Not (e.CellValue1.ToString = "") And Not (e.CellValue2.ToString = "") Then

                Select Case e.Column.Index
                    Case 0
                        e.SortResult = System.String.Compare(e.CellValue1.ToString, e.CellValue2.ToString)
                    Case 1
                        ' Comparing parsed dates keeps the order chronological; short-date strings
                        ' compared as text need not sort in date order.
                        e.SortResult = System.DateTime.Compare(CDate(e.CellValue1), CDate(e.CellValue2))
                End Select

            End If
        End If

        e.Handled = True
    End Sub
    ''' <summary>
    ''' Uses the same comparison rules as fgDefFiles_SortCompare, applied to the user grid.
    ''' </summary>
    Private Sub fgUsrFiles_SortCompare(ByVal sender As Object, _
                                       ByVal e As System.Windows.Forms.DataGridViewSortCompareEventArgs) _
                                       Handles fgUsrFiles.SortCompare
        On Error Resume Next
        If e.Column.Index = 0 Then Exit Sub

        If Not (e.CellValue1 Is Nothing) And Not (e.CellValue2 Is Nothing) Then
            If Not (e.CellValue1.ToString = "") And Not (e.CellValue2.ToString = "") Then

                Select Case e.Column.Index
                    Case 0
                        e.SortResult = System.String.Compare(e.CellValue1.ToString, e.CellValue2.ToString)
                    Case 1
                        e.SortResult = System.DateTime.Compare(CDate(e.CellValue1), CDate(e.CellValue2))
                End Select

            End If
        End If

        e.Handled = True
    End Sub
    ''' <summary>
    ''' Mirrors Refresh_DefFiles for tmpUsrPath and shows the count in lbUsrFiles.
    ''' </summary>
    Private Sub Refresh_UsrFiles()

        Dim di As New IO.DirectoryInfo(tmpUsrPath)
        Dim rowcnt As Integer
        Dim fi As IO.FileInfo
        Dim err As Integer
        Dim idx As Int32 = 0
        With Me.fgUsrFiles
            .SuspendLayout()
            .Rows.Clear()

            For Each fi In di.GetFiles
                Try
                    err = Check_TORRIREL_file(fi.FullName)
                    If err = 2 Or err = 1 Then

                        .Rows.Add(1)
                        rowcnt = .Rows.Count - 1
                        .Rows(rowcnt).Height = row_height

                        .Rows(rowcnt).Cells(0).Value = "  " & fi.Name
                        .Rows(rowcnt).Cells(1).Value = Format(fi.LastWriteTime, "short date")
                        idx = idx + 1
                    End If

                Catch ex As Exception
                    Beep()
                End Try

            Next fi

            .Sort(.Columns(1), System.ComponentModel.ListSortDirection.Descending)

            .ResumeLayout()
            .Visible = True
            .ClearSelection()
            .Refresh()
        End With
        Me.lbUsrFiles.Text = idx
    End Sub
    ''' <summary>
    ''' Clicking in one grid clears the other's selection, so selected rows show in only one grid at
    ''' a time.
    ''' </summary>
    Private Sub fgDefFiles_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles fgDefFiles.CellClick
        fgUsrFiles.ClearSelection()
        fgUsrFiles.Refresh()
    End Sub
    Private Sub fgUsrFiles_CellClick(ByVal sender As Object, _
                                     ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) _
                                     Handles fgUsrFiles.CellClick
        fgDefFiles.ClearSelection()
        fgDefFiles.Refresh()
    End Sub
    ''' <summary>
    ''' The selection is cleared after every sort, including the sort at the end of each refresh.
    ''' </summary>
    Private Sub fgDefFiles_Sorted(ByVal sender As Object, ByVal e As System.EventArgs) Handles fgDefFiles.Sorted
        fgDefFiles.ClearSelection()
        fgDefFiles.Refresh()
    End Sub
    Private Sub fgUsrFiles_Sorted(ByVal sender As Object, ByVal e As System.EventArgs) Handles fgUsrFiles.Sorted
        fgUsrFiles.ClearSelection()
        fgUsrFiles.Refresh()
    End Sub
    ''' <summary>
    ''' Pressing Escape closes the form, the same as cmdExit.
    ''' </summary>
    Protected Overrides Sub OnKeyDown(ByVal kea As System.Windows.Forms.KeyEventArgs)
        On Error Resume Next
        Select Case kea.KeyCode
            Case Keys.Escape
                Me.Close()
        End Select
    End Sub

    Private Sub cmdExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        Me.Close()
    End Sub

#Region "filecmds"
    ''' <summary>
    ''' Export copies from the default folder to the user folder using the default grid's selection;
    ''' import does the reverse.
    ''' </summary>
    Private Sub cmdExport_Click(ByVal sender As System.Object, _
                                ByVal e As System.EventArgs) Handles cmdExport.Click
        Copy_Files(tmpDefPath, tmpUsrPath, fgDefFiles)
    End Sub
    Private Sub cmdImport_Click(ByVal sender As System.Object, _
                                ByVal e As System.EventArgs) Handles cmdImport.Click
        Copy_Files(tmpUsrPath, tmpDefPath, fgUsrFiles)
    End Sub
    ''' <summary>
    ''' Runs in two passes over the selected rows. The first pass refuses the whole batch if any
    ''' file would land on an active file; it also counts existing sources in ubnd and
    ''' already-existing destinations in dest_cnt. The second pass copies, asking before each
    ''' overwrite. Both grids are refreshed afterwards, and any exception ends in Error_Message.
    ''' </summary>
    Private Sub Copy_Files(ByVal source_path As String, _
                           ByVal dest_path As String, _
                           ByRef fg As DataGridView)

        Dim src_file, dest_file As FileInfo
        Dim file_name, file_path, file_date, l_name, msg As String
        Dim ubnd, dest_cnt As Integer
        Dim res, ans As MsgBoxResult

        file_name = ""
        file_date = ""
        file_path = ""
        l_name = ""
        dest_cnt = 0
        ubnd = 0
        Dim all_yes As Boolean = False
        Dim skip As Boolean = False
        Try
            copy_cnt = 0
            With fg.SelectedRows()
                If .Count > 0 Then
                    ans = All_MsgBox("Do you want to copy the selected file(s) to:" & vbCrLf & vbCrLf & dest_path, _
                                     MsgBoxStyle.OkCancel Or MsgBoxStyle.Question, "Copy")
                    ' Any answer other than OK leaves before any file is checked or copied.
                    If ans <> MsgBoxResult.Ok Then
                        Exit Sub
                    End If

                    '---------------------------------------------------------------------------
                    ' check if dest file is the active file
                    '---------------------------------------------------------------------------
                    For Each R As DataGridViewRow In fg.SelectedRows
                        If Not (R.Cells(0).Value Is Nothing) Then
                            file_name = R.Cells(0).Value.ToString.Trim
                            file_path = source_path & file_name

                            If File.Exists(file_path) Then
                                'check if dest file is the active file
                                '------------------------------------------------------------------------------------
                                For i As Integer = 0 To 4
                                    ' The full destination path is compared with each of the five
                                    ' ActFile entries, and the destination folder with ActPath.
                                    ' Both must match for the copy to be refused.
                                    If dest_path & file_name = ActFile(i) And dest_path = ActPath Then

                                        All_MsgBox("I cannot overwrite the active file:" & vbCrLf & vbCrLf & file_path, _
                                                   MsgBoxStyle.Information, "Copy")
                                        skip = True
                                    End If
                                Next i
                                ' ubnd is the total shown in the "Copying n of m" label; it counts
                                ' the selected rows whose source file exists.
                                ubnd = ubnd + 1

                                l_name = dest_path & R.Cells(0).Value.ToString.Trim
                                If File.Exists(l_name) Then
                                    dest_cnt = dest_cnt + 1
                                End If
                            End If
                        End If
                        ' The scan stops at the first match, and with skip set the copy pass below
                        ' is left out entirely.
                        If skip Then GoTo exit_for_loop
                    Next

exit_for_loop:

                    If Not skip Then

                        '---------------------------------------------------------------------------
                        ' copy files 
                        '---------------------------------------------------------------------------
                        For Each R As DataGridViewRow In fg.SelectedRows
                            If Not (R.Cells(0).Value Is Nothing) Then
                                file_name = R.Cells(0).Value.ToString.Trim
                                file_path = source_path & file_name

                                If File.Exists(file_path) Then
                                    l_name = dest_path & R.Cells(0).Value.ToString.Trim

                                    If Not (R.Cells(1).Value Is Nothing) Then
                                        file_date = R.Cells(1).Value.ToString.Trim & "   "
                                    End If

                                    ' Once the user has chosen to overwrite all, existing
                                    ' destinations are replaced without asking.
                                    If File.Exists(l_name) And Not all_yes Then
                                        Dim info As New FileInfo(l_name)
                                        Dim dat As String = Format(info.LastWriteTime, "short date") & "   "
                                        Dim fn As String = "Replace:" & vbCrLf & l_name & vbCrLf & dat & vbCrLf & vbCrLf
                                        msg = fn & "With:" & vbCrLf & file_path & vbCrLf & file_date

                                        res = All_MsgBox(msg, MsgBoxStyle.YesNoCancel Or MsgBoxStyle.AbortRetryIgnore Or MsgBoxStyle.Question, "Copy")

                                        ' Any answer other than Yes or No ends the copy pass.
                                        ' Files already copied stay, and the grids are still
                                        ' refreshed.
                                        If res <> MsgBoxResult.Yes And res <> MsgBoxResult.No Then
                                            Exit For
                                        End If
                                        If res = MsgBoxResult.Yes Then

                                            ' dest_cnt is the number of collisions not yet
                                            ' answered, and the overwrite-all offer appears only
                                            ' while more than one remains. For example, with 3
                                            ' collisions the first Yes asks "Overwrite all files
                                            ' (3)", and then dest_cnt drops to 2.
                                            If dest_cnt > 1 Then
                                                msg = "Overwrite all files  (" & CStr(dest_cnt) & ")"
                                                all_yes = (MsgBox(msg, MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Copy") = MsgBoxResult.Yes)
                                            End If
                                            lbCopy.Text = "Copying " & CStr(copy_cnt + 1) & " of " & CStr(ubnd) & ":  " & file_name

                                            Me.Refresh()
                                            doCopy(file_path, l_name)
                                            dest_cnt = dest_cnt - 1
                                        Else
                                            ' Answering No skips this file but still lowers
                                            ' dest_cnt, so the later overwrite-all count stays
                                            ' right.
                                            dest_cnt = dest_cnt - 1
                                            GoTo next_file
                                        End If
                                    Else
                                        ' A destination that does not exist yet is copied without
                                        ' a prompt.
                                        lbCopy.Text = "Copying " & CStr(copy_cnt + 1) & " of " & CStr(ubnd) & ":  " & file_name
                                        Me.Refresh()
                                        doCopy(file_path, l_name)
                                    End If
next_file:
                                End If
                            End If
                        Next

                    End If
                    Refresh_DefFiles()
                    Refresh_UsrFiles()
                    ' The summary uses copy_cnt, so skipped or failed files are not counted.
                    If copy_cnt > 0 Then All_MsgBox(CStr(copy_cnt) & "  file(s) copied ...", MsgBoxStyle.Information, "Copy")
                Else
                    All_MsgBox("Please select row(s) ...", MsgBoxStyle.Information, "Copy")
                End If
            End With

        Catch ex As Exception
            Error_Message("Copy failed ...")
        End Try
    End Sub
    ''' <summary>
    ''' Copies one file, overwriting the destination, and counts it in copy_cnt only when File.Copy
    ''' returns normally.
    ''' </summary>
    Private Sub doCopy(ByVal source_file As String, ByVal dest_file As String)
        Try
            Application.UseWaitCursor = True
            ' DoEvents processes pending messages so the wait cursor and progress label can show
            ' before the copy blocks the UI thread.
            Application.DoEvents()

            File.Copy(source_file, dest_file, True)
            copy_cnt = copy_cnt + 1

        Catch ex As Exception
            Application.UseWaitCursor = False
            Error_Message("Copy failed ...")
        Finally
            ' The cursor is reset and the progress label cleared whether the copy worked or
            ' failed.
            Application.UseWaitCursor = False
            lbCopy.Text = ""
            Me.Refresh()

        End Try

    End Sub

#End Region

    '---------------------------------------------------------------------------
    ' Move Panel
    '---------------------------------------------------------------------------
    Private Sub pnlMe_MouseDown(ByVal sender As System.Object, _
                                ByVal e As System.Windows.Forms.MouseEventArgs) _
                                Handles pnlMe.MouseDown
        ' Dragging the form by pnlMe works only when movable is set.
        If Not movable Then Exit Sub
        MouseButton = e.Button
        CurrentPosition.X = e.X
        CurrentPosition.Y = e.Y
    End Sub
    Private Sub pnlMe_MouseMove(ByVal sender As System.Object, _
                                ByVal e As System.Windows.Forms.MouseEventArgs) _
                                Handles pnlMe.MouseMove
        If Not movable Then Exit Sub

        Select Case MouseButton
            Case System.Windows.Forms.MouseButtons.Left
                ' The form is placed so that the point grabbed on pnlMe stays under the cursor.
                Me.Top = (System.Windows.Forms.Cursor.Position.Y - CurrentPosition.Y)
                Me.Left = (System.Windows.Forms.Cursor.Position.X - CurrentPosition.X)

            Case System.Windows.Forms.MouseButtons.None
                Exit Sub
        End Select
    End Sub
    Private Sub pnlMe_MouseUp(ByVal sender As System.Object, _
                              ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlMe.MouseUp
        If Not movable Then Exit Sub
        MouseButton = MouseButtons.None
    End Sub

    '---------------------------------------------------------------------------
    ' cmdExit
    '---------------------------------------------------------------------------

    Private Sub cmdExit_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdExit.MouseEnter
        ' Hovering shows image 1, and leaving restores image 0.
        cmdExit.ImageIndex = 1
    End Sub
    Private Sub cmdExit_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdExit.MouseLeave
        cmdExit.ImageIndex = 0
    End Sub

#End Region

End Class
