' Works as a save-file dialog driven by the shared sSave settings. On load it takes the title,
' default extension, start folder or existing file name, and resets sSave.ok. It then lists the
' files matching sSave.Filter in the fgFiles grid, newest first. The user can type a name or
' switch folders. Save validates the name, forces the default extension, asks before overwriting,
' then writes the full path to sSave.FileName and sets sSave.ok before closing. The global psw is
' held at 260 while the form is open and restored on closing.
Imports System.IO

Public Class S8_FSAVE

    Inherits System.Windows.Forms.Form

#Region " Variables "

    ''' <summary>
    ''' Holds the mouse offset inside pnlMe at the moment of pressing, so dragging keeps that same
    ''' point of the panel under the cursor.
    ''' </summary>
    Private CurrentPosition As New Point
    Private MouseButton As MouseButtons = MouseButtons.None

    ' Others
    Private prev_psw As Integer

    Private tmpFileWithoutExtension As String
    Private tmpPathFile As String
    ''' <summary>
    ''' Folder used both for listing files and for building the saved path. Save joins it to the
    ''' file name by plain concatenation, so it must already end with a directory separator.
    ''' </summary>
    Private tmpPath As String
    Private tmpFile As String

    ''' <summary>
    ''' Guards cmdSavePath against clicks until Load has run to the end.
    ''' </summary>
    Private FormLoaded As Boolean = False

#End Region

#Region " Form S8_FSAVE Load  "

    Private Sub S8_FSAVE_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        On Error Resume Next

        ' Keeps the caller's psw so FormClosing can put it back.
        prev_psw = psw
        psw = 260
        FormLoaded = False

        ' Position
        Me.Top = S8_USER.MainTop
        ' Aligns the form's right edge with S8_GBL.MainRight.
        Me.Left = (S8_GBL.MainRight - Me.Width)

        ' Set Height / Width
        Me.fgFiles.Height = Me.DisplayRectangle.Height - Me.fgFiles.Top

        Init_Panel_Color(Me.pnlMe, cSettMe, cSettMeEnd, 4)
        Init_Panel_Color(Me.pnlCmd, cSettMe, cSettMeEnd, 7)

        cmdExit.Left = (pnlMe.Width - cmdExit.Width - 6)
        cmdExit.Visible = True

        lbMe.Text = sSave.Title

        lbExtension.Text = "." & sSave.DefaultExt

        ' With no file name given, the dialog starts in DefaultPath with an empty name box.
        ' Otherwise the given full path is split so the box shows only the bare name.
        If sSave.FileName = "" Then
            tmpPathFile = ""
            tmpPath = sSave.DefaultPath
            tmpFile = ""
            tmpFileWithoutExtension = ""
        Else
            tmpPathFile = sSave.FileName
            tmpPath = Get_Path(tmpPathFile)
            tmpFile = Get_FileName(tmpPathFile)
            tmpFileWithoutExtension = Get_File_without_extension(tmpFile)
        End If

        lbSavePath.Text = tmpPath
        ' Reset here so that closing by Escape or Exit reports that nothing was chosen.
        sSave.ok = False

        txtFilename.Text = tmpFileWithoutExtension

        ' Columns are sized before the first listing fills the rows.
        Init_fgFiles()

        Me.Refresh()

        Refresh_fgFiles()

        If HelpLang = 1 Then
            ToolTip1.SetToolTip(cmdSave, " Datei speichern ")
            ToolTip1.SetToolTip(cmdSavePath, " Verzeichnis für Dateien ")
        End If

        FormLoaded = True
        txtFilename.Focus()

    End Sub

#End Region

#Region " Form S8_FSAVE Close "

    Private Sub S8_FSAVE_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing

        FormLoaded = False
        ' Runs however the form closes, so psw is always restored.
        psw = prev_psw

    End Sub

#End Region

#Region " Event cmdSavePath Click "

    Private Sub cmdSavePath_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSavePath.Click

        On Error Resume Next

        If FormLoaded Then

            With TELBENO.S8_MAIN.FolderBrowserDialog

                .Description = "Directory for files"
                .RootFolder = Environment.SpecialFolder.MyComputer
                .SelectedPath = lbSavePath.Text
                .ShowNewFolderButton = False

                ' Only an OK result changes the folder. It is stored back into sSave.DefaultPath,
                ' so the next opening starts there, and the grid is reloaded from it.
                If .ShowDialog = Windows.Forms.DialogResult.OK Then
                    tmpPath = CreatePath(.SelectedPath)
                    lbSavePath.Text = tmpPath
                    sSave.DefaultPath = tmpPath
                    Refresh_fgFiles()
                End If

            End With

        End If

        txtFilename.Focus()

    End Sub

#End Region

#Region " Initialize fgFiles "

    Private Sub Init_fgFiles()

        On Error Resume Next

        ' Column Sizes / Positions
        Dim cx As Double = fgFiles.Width / 475
        ' Widths scale from a 475-pixel design width. For example, a grid 950 wide gives cx 2, so
        ' the columns become 660 and 240.
        fgFiles.Columns(0).Width = CType(330 * cx, Integer)
        fgFiles.Columns(1).Width = CType(120 * cx, Integer)

        fgFiles.Columns(0).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
        fgFiles.Columns(1).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter

        fgFiles.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        fgFiles.MultiSelect = False

    End Sub

#End Region

#Region " Refresh fgFiles "

    Private Sub Refresh_fgFiles()

        Dim di As DirectoryInfo
        Dim fiArr As FileInfo()
        Dim fri As FileInfo
        Dim row As Integer
        Dim ex As Exception

        Try
            di = New DirectoryInfo(tmpPath)

            With fgFiles

                .SuspendLayout()
                ' Clearing first keeps a re-listing after a folder change from adding rows twice.
                .Rows.Clear()

                ' Add Files
                fiArr = di.GetFiles(sSave.Filter)

                ' Each matching file becomes one row showing its name without extension, indented
                ' by two spaces, and its last write time as a short date. A failure on one file
                ' only beeps, and the loop goes on.
                For Each fri In fiArr

                    Try

                        .Rows.Add(1)
                        row = .Rows.Count - 1
                        .Rows(row).Height = row_height

                        .Rows(row).Cells(0).Value = "  " & Path.GetFileNameWithoutExtension(fri.Name)
                        .Rows(row).Cells(1).Value = Format(fri.LastWriteTime, "short date")


                    Catch ex

                        Beep()

                    End Try

                Next

                ' Sorting by the date column descending puts the newest files on top. The
                ' comparison itself comes from fgFiles_SortCompare.
                .Sort(fgFiles.Columns(1), System.ComponentModel.ListSortDirection.Descending)

                .ResumeLayout()
                .Visible = True

            End With

        Catch ex

            ' A folder that cannot be read ends the listing here and shows the error under the
            ' dialog title.
            fgFiles.ResumeLayout()
            MsgBox(ex.Message, MsgBoxStyle.Information, sSave.Title)

        End Try

    End Sub

#End Region

#Region " fgFiles Sort "

    Private Sub fgFiles_SortCompare(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewSortCompareEventArgs) Handles fgFiles.SortCompare

        On Error Resume Next

        ' Only columns after the first get a custom comparison. The date column is parsed back
        ' with CDate so order is by time, not by text. If either value is Nothing or empty,
        ' SortResult stays 0 and the rows count as equal.
        If e.Column.Index > 0 Then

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

        End If

    End Sub

#End Region

#Region " OnKeyDown "

    Protected Overrides Sub OnKeyDown(ByVal kea As System.Windows.Forms.KeyEventArgs)

        On Error Resume Next

        ' Select Case

        Select Case kea.KeyCode

            Case Keys.Enter
                ' Enter behaves like the Save button, and Escape closes without setting sSave.ok.
                cmdSave_Click(cmdSave, New System.EventArgs)

            Case Keys.Escape
                Me.Close()

        End Select

    End Sub

#End Region

#Region " Buttons  "

    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        Me.Close()
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click

        On Error Resume Next

        Dim tmpString As String
        Dim tmpMsg As String
        ' This local shadows the field of the same name, so the path set up in Load is left
        ' unchanged.
        Dim tmpPathFile As String
        Dim tmpResult As Boolean = True

        tmpString = txtFilename.Text.Trim
        tmpMsg = ""

        ' A name that fails the check or is shorter than two characters shows a message and
        ' returns focus to the box. Otherwise any typed extension is replaced, so "notes.bak" with
        ' DefaultExt "txt" becomes "notes.txt".
        If Not IsValidFileNameOrPath(tmpString) Then

            tmpMsg = "'" & tmpString & "'" & "  is not a valid filename !"

        ElseIf tmpString.Length < 2 Then

            tmpMsg = "'" & tmpString & "'" & "  is not a valid filename !"

        Else
            tmpString = Path.GetFileNameWithoutExtension(tmpString) & "."
            tmpString = tmpString & sSave.DefaultExt

        End If

        If tmpMsg <> "" Then
            MsgBox(tmpMsg, MsgBoxStyle.Information, "")
            txtFilename.Focus()
            Exit Sub

        End If

        ' prepare filename: path+filename

        tmpPathFile = String.Concat(tmpPath, tmpString)

        'check file, when existant
        If File.Exists(tmpPathFile) Then

            ' Cancel keeps the dialog open with sSave.ok still False.
            If All_MsgBox("Overwrite existing file  '" & tmpString & "' ?", MsgBoxStyle.Question Or MsgBoxStyle.OkCancel, sSave.Title) = MsgBoxResult.Cancel Then tmpResult = False

        End If

        ' Only here are the result and ok flag written, just before closing.
        If tmpResult Then

            sSave.FileName = tmpPathFile
            sSave.ok = True
            Me.Close()

        End If

    End Sub

#End Region

#Region " Panel My Events "

    Private Sub pnlMe_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlMe.MouseDown

        ' Dragging the form by its title panel works only while the global movable is set.
        If Not movable Then Exit Sub

        MouseButton = e.Button
        CurrentPosition.X = e.X
        CurrentPosition.Y = e.Y

    End Sub

    Private Sub pnlMe_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlMe.MouseMove

        If Not movable Then Exit Sub

        Select Case MouseButton

            Case MouseButtons.Left
                ' For example, pressing at (20,5) and moving the cursor to (500,300) puts the form
                ' at Left 480, Top 295.
                Me.Top = Cursor.Position.Y - CurrentPosition.Y
                Me.Left = Cursor.Position.X - CurrentPosition.X

            Case MouseButtons.None
                Exit Sub

        End Select

    End Sub

    Private Sub pnlMe_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlMe.MouseUp

        If Not movable Then Exit Sub

        ' Releasing the button ends the drag, so later moves without a press are ignored.
        MouseButton = Windows.Forms.MouseButtons.None

    End Sub

#End Region

#Region " Button cmdExit MouseEnter / MouseLeave "

    Private Sub cmdExit_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdExit.MouseEnter
        ' Image 1 is the hover look and image 0 the normal one.
        cmdExit.ImageIndex = 1
    End Sub

    Private Sub cmdExit_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdExit.MouseLeave
        cmdExit.ImageIndex = 0
    End Sub

#End Region

End Class
