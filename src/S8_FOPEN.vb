''' <summary>
''' Lets the user pick one file from a directory in a grid and reports the choice back through the
''' shared sOpen object. Load reads sOpen's title, default path, start file and filter, resets
''' sOpen.ok, and fills the grid through Refresh_fgFiles. That method is rerun whenever the folder
''' button picks a new directory. Enter, the open button or a double-click all go through Open_File,
''' which alone writes sOpen.FileName, sets sOpen.ok to True and closes the form. While the form is
''' open the shared psw value is held at 250, and it is restored when the form closes.
''' </summary>
Public Class S8_FOPEN
    ''' <summary>
    ''' Offset of the mouse inside pnlMe at the moment of the press, kept so the drag keeps the
    ''' cursor on the same spot of the panel.
    ''' </summary>
    Private CurrentPosition As New Point
    ''' <summary>
    ''' Button held during a panel drag; None means no drag is in progress.
    ''' </summary>
    Private MouseButton As MouseButtons = MouseButtons.None
    '***********************************************************************************************
    Private prev_psw As Integer
    Private tmpPath As String
    Private tmpFile As String
    Private tmpPathFile As String
    ''' <summary>
    ''' False until Load has finished, so the folder button does nothing while the form is still
    ''' being set up.
    ''' </summary>
    Private FormLoaded As Boolean = False
    Private file_cnt As Integer
    '***********************************************************************************************
    Private Sub S_FOPEN_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        On Error Resume Next
        ' psw is saved before being set to 250, and FormClosing restores it.
        prev_psw = psw
        psw = 250
        FormLoaded = False
        ' Places the form at the top edge of the main window, with its right edge on the main
        ' window's right edge.
        Me.Top = MainTop
        Me.Left = MainRight - Me.Width
        With fgFiles
            ' Stretches the grid from its top down to the bottom of the client area.
            .Height = Me.DisplayRectangle.Height - fgFiles.Top
        End With
        Init_Panel_Color(pnlMe, cSettMe, cSettMeEnd, 4)
        Init_Panel_Color(pnlCmd, cSettMe, cSettMeEnd, 7)
        cmdExit.Left = pnlMe.Width - cmdExit.Width - 6
        cmdExit.Visible = True
        If HelpLang = 1 Then
            Me.ToolTip1.SetToolTip(cmdOpen, " Datei öffnen ")
            Me.ToolTip1.SetToolTip(cmdOpenPath, " Verzeichnis für Dateien ")
        End If
        Init_fgFiles()
        lbFiles.Text = ""
        lbMe.Text = sOpen.Title
        ' With no start file, the list opens in the default path and nothing is preselected;
        ' otherwise the file's folder is listed and its name is used for the preselection in
        ' Refresh_fgFiles.
        If sOpen.FileName = "" Then
            tmpPathFile = ""
            tmpPath = sOpen.DefaultPath
            tmpFile = ""
        Else
            tmpPathFile = sOpen.FileName
            tmpPath = Get_Path(tmpPathFile)
            tmpFile = Get_FileName(tmpPathFile)
        End If
        ' Cleared here so any close that does not pass through Open_File, such as Escape or the
        ' exit button, reports that nothing was chosen.
        sOpen.ok = False
        lbOpenPath.Text = tmpPath
        Me.Refresh()
        Refresh_fgFiles()
        FormLoaded = True
    End Sub
    '************************************************************************************************
    Private Sub S_FOPEN_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        FormLoaded = False
        psw = prev_psw
    End Sub
    '************************************************************************************************
    Private Sub cmdOpenPath_Click(sender As System.Object, e As System.EventArgs) Handles cmdOpenPath.Click
        On Error Resume Next
        If FormLoaded Then
            With FolderBrowserDialog
                .Description = "Directory for " & sOpen.DefaultExt & "-files"
                .RootFolder = Environment.SpecialFolder.MyComputer
                .SelectedPath = tmpPath
                .ShowNewFolderButton = False
                If .ShowDialog = Windows.Forms.DialogResult.OK Then
                    ' The chosen folder is passed through CreatePath before it is stored, because
                    ' Open_File appends the file name to tmpPath directly.
                    tmpPath = CreatePath(.SelectedPath)
                    lbOpenPath.Text = tmpPath
                    lbFiles.Text = ""
                    Refresh_fgFiles()
                End If
            End With
        End If
    End Sub
    '****************************************************************************************************
    Private Sub Init_fgFiles()
        On Error Resume Next
        Dim cw As Double
        With fgFiles
            ' Divides the width into 110 units, giving 80 to the name column and 20 to the date
            ' column. For example, a width of 550 gives 5 per unit, so the columns are 400 and 100
            ' wide and 50 is left over.
            cw = .Width / 110
            .Columns(0).Width = 80 * cw
            .Columns(1).Width = 20 * cw
            .Columns(1).HeaderCell.Style.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
            .Columns(1).HeaderCell.Style.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
            .SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
            .MultiSelect = False
        End With
    End Sub
    '****************************************************************************************************
    Private Sub Refresh_fgFiles()
        Try
            Dim di As New System.IO.DirectoryInfo(tmpPath)
            Dim fil As System.IO.FileInfo
            Dim v_mon As Boolean = False
            Dim row_sel As Integer
            Dim rr As Integer
            Dim filnam As String
            ' The count and label are cleared first, so if the directory cannot be read, the label
            ' stays empty and the Catch only resumes layout.
            file_cnt = 0
            lbFiles.Text = ""
            lbFiles.Refresh()
            With fgFiles
                .SuspendLayout()
                .Rows.Clear()
                For Each fil In di.GetFiles(sOpen.Filter)
                    .Rows.Add(1)
                    file_cnt = file_cnt + 1
                    rr = .Rows.Count - 1
                    .Rows(rr).Height = row_height
                    ' The leading space is for display only, and Open_File trims it away before
                    ' building the path.
                    .Rows(rr).Cells(0).Value = " " & Get_FileName(fil.Name)
                    .Rows(rr).Cells(1).Value = fil.LastWriteTime.ToShortDateString
                Next
                ' Sorting descending on the date column puts the newest files at the top, with the
                ' comparison done by fgFiles_SortCompare.
                .Sort(.Columns(1), System.ComponentModel.ListSortDirection.Descending)
                If .Rows.Count > 0 And tmpFile <> "" Then
                    ' The extension is dropped and Contains is used, so the first row in sorted
                    ' order whose name includes that text is selected.
                    filnam = Get_File_without_extension(tmpFile)
                    For rr = 0 To .Rows.Count - 1
                        If .Rows(rr).Cells(0).Value.ToString.Contains(filnam) Then
                            row_sel = rr
                            .Rows(row_sel).Cells(0).Selected = True
                            ' Only scroll when the row lies below the rows visible under the
                            ' header. For example, a height of 608 with a 32 px header and rows of
                            ' 20 gives 28 rows, so a match at index 28 or later scrolls the grid.
                            If row_sel < (.Height - .ColumnHeadersHeight) \ row_height Then Exit For
                            .FirstDisplayedScrollingRowIndex = row_sel
                            Exit For
                        End If
                    Next
                End If
                .ResumeLayout()
                .Visible = True
                lbFiles.Text = CStr(file_cnt)
            End With
        Catch ex As Exception
            fgFiles.ResumeLayout()
        End Try
    End Sub
    '****************************************************************************************************
    Private Sub fgFiles_SortCompare(sender As Object, e As System.Windows.Forms.DataGridViewSortCompareEventArgs) Handles fgFiles.SortCompare
        ' Only the date column is handled here, and name sorting is left to the grid. If either
        ' value is missing or empty, SortResult keeps its default of 0, so the two rows count as
        ' equal.
        If e.Column.Index > 0 Then
            If e.CellValue1 IsNot Nothing And e.CellValue2 IsNot Nothing Then
                If e.CellValue1.ToString <> "" And e.CellValue2.ToString <> "" Then
                    Select Case e.Column.Index
                        Case 0
                            e.SortResult = String.Compare(e.CellValue1.ToString, e.CellValue2.ToString)
                        Case 1
                            ' Both cells hold short date strings, and they are compared as dates
                            ' so that, for example, a later day sorts above an earlier one
                            ' regardless of how the text orders.
                            e.SortResult = Date.Compare(e.CellValue1, e.CellValue2)
                    End Select
                End If
            End If
            e.Handled = True
        End If
    End Sub
    '****************************************************************************************************
    Private Sub fgFiles_Sorted(sender As Object, e As System.EventArgs) Handles fgFiles.Sorted
        On Error Resume Next
        With fgFiles.SelectedRows
            If .Count > 0 Then
                ' Only the first selected row is checked, and the grid scrolls to it if its name
                ' cell is not visible after the sort.
                For Each row As DataGridViewRow In fgFiles.SelectedRows
                    If Not row.Cells(0).Displayed Then
                        fgFiles.FirstDisplayedScrollingRowIndex = row.Index
                        Exit For
                    Else
                        Exit For
                    End If
                Next
            End If
        End With
    End Sub
    '****************************************************************************************************
    Protected Overrides Sub OnKeyDown(ByVal kea As System.Windows.Forms.KeyEventArgs)
        On Error Resume Next
        Select Case kea.KeyCode
            Case Keys.Enter
                ' Enter opens the grid's current row. Escape closes the form, leaving sOpen.ok
                ' False.
                If fgFiles.RowCount > 0 Then Call Open_File(fgFiles.CurrentRow.Index)
            Case Keys.Escape
                Close()
        End Select
    End Sub
    '****************************************************************************************************
    Private Sub cmdExit_Click(sender As System.Object, e As System.EventArgs) Handles cmdExit.Click
        Me.Close()
    End Sub

    Private Sub cmdExit_MouseEnter(sender As Object, e As EventArgs) Handles cmdExit.MouseEnter
        cmdExit.ImageIndex = 1
    End Sub

    Private Sub cmdExit_MouseLeave(sender As Object, e As EventArgs) Handles cmdExit.MouseLeave
        cmdExit.ImageIndex = 0
    End Sub
    '****************************************************************************************************
    Private Sub cmdOpen_Click(sender As System.Object, e As System.EventArgs) Handles cmdOpen.Click
        ' An empty grid is skipped because CurrentRow would have no row to give.
        If fgFiles.RowCount = 0 Then Exit Sub
        If fgFiles.CurrentRow.Index >= 0 Then Call Open_File(fgFiles.CurrentRow.Index)
    End Sub
    '****************************************************************************************************
    Private Sub fgFiles_CellDoubleClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles fgFiles.CellDoubleClick
        If fgFiles.RowCount = 0 Then Exit Sub
        ' A double-click on the header has a row index of -1 and is ignored.
        If e.RowIndex >= 0 Then Call Open_File(e.RowIndex)
    End Sub
    '****************************************************************************************************
    Private Sub Open_File(ByVal rr As Integer)
        Dim mon As Boolean = False
        Try
            If fgFiles.Rows(rr).Cells(0).Value IsNot Nothing Then
                ' Builds the full path by plain concatenation, so tmpPath must already end with a
                ' separator for the existence check to find the file.
                tmpFile = fgFiles.Rows(rr).Cells(0).Value.ToString.Trim
                tmpPathFile = tmpPath & tmpFile
                ' sOpen is updated only for a file that exists. A missing file gives a message and
                ' the form stays open so another file can be chosen.
                If System.IO.File.Exists(tmpPathFile) Then
                    sOpen.FileName = tmpPathFile
                    sOpen.ok = True
                    Me.Close()
                Else
                    MsgBox("file not found: " & vbNewLine & tmpPathFile, MsgBoxStyle.Information, "")
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub
    '****************************************************************************************************
    Private Sub pnlMe_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles pnlMe.MouseDown
        ' Dragging is ignored unless the shared movable flag is set.
        If Not movable Then Exit Sub
        MouseButton = e.Button
        CurrentPosition.X = e.X
        CurrentPosition.Y = e.Y
    End Sub
    '****************************************************************************************************
    Private Sub pnlMe_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles pnlMe.MouseMove
        If Not movable Then Exit Sub
        Select Case MouseButton
            Case MouseButtons.Left
                ' Moves the form so the cursor keeps its press offset. For example, a press at
                ' (40,10) with the cursor at screen (500,300) gives Left 460 and Top 290.
                Me.Top = System.Windows.Forms.Cursor.Position.Y - CurrentPosition.Y
                Me.Left = System.Windows.Forms.Cursor.Position.X - CurrentPosition.X
            Case MouseButtons.None
                Exit Sub
        End Select
    End Sub
    '****************************************************************************************************
    Private Sub pnlMe_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles pnlMe.MouseUp
        If Not movable Then Exit Sub
        ' Resetting to None ends the drag, so later mouse moves leave the form where it is.
        MouseButton = MouseButtons.None
    End Sub


End Class
