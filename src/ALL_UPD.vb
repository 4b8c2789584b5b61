Option Strict Off
Option Explicit On

Imports System.IO

''' <summary>
''' Help / Update dialog (Menu_Branch 1020). It lists the update list myFile from Update.dat with
''' the installed version and the newer one found in the update folder (intranet), lets the folder
''' be changed, and Update fetches the newer files. A newer program or updater sets do_update, so
''' S8_MAIN closes and hands over to Update_c.exe.
''' </summary>
Public Class ALL_UPD

#Region "Variables - Form"

    Dim CurrentPosition As New Point
    Dim MouseButton As MouseButtons = MouseButtons.None

    ' The newer version found in the update folder for each myFile entry, 0 for none.
    Dim foundVer(100) As Short

    Dim prev_psw As Integer

#End Region

#Region "Init"

    Private Sub ALL_UPD_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'Login UPDATE
        prev_psw = psw
        psw = psw_all_update

        ' Placed like ALL_INFO: near the top, the right edge on MainRight.
        Top = CInt(0.005 * MScreen.Height)
        Left = MainRight - Width

        BackColor = cSettForm

        ' Panel - me
        Init_Panel_Color(pnlMe, cSettMe, cSettMeEnd, 4)

        ' the update list from Update.dat
        Update_Read()

        txtFolder.Text = intranet
        Refresh_fgUpd()

    End Sub

    Private Sub ALL_UPD_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing

        'Login UPDATE
        psw = prev_psw

    End Sub

    ''' <summary>
    ''' Lists myFile(1..last_myFile): name, installed version and the newer version in the update
    ''' folder, if any, and says in lbCheck what was found.
    ''' </summary>
    Private Sub Refresh_fgUpd()

        Dim i As Integer
        Dim fe, ver, found As String
        Dim n_new As Integer = 0
        Dim folder_ok As Boolean = intranet <> "" AndAlso Directory.Exists(intranet)

        With fgUpd

            .Rows.Clear()
            Setup_row("file", "installed", "found", cSettTitel)

            For i = 1 To last_myFile

                foundVer(i) = 0
                found = ""
                fe = CreatePath(intranet) & myFile(i).Filename

                If folder_ok AndAlso File.Exists(fe) Then
                    ver = File_Version(fe)
                    ' Compare_Version is True when the installed version is at or above ver.
                    If Not Compare_Version(ver, myFile(i).ActVer) Then
                        foundVer(i) = Convert.ToInt16(ver, 16)
                        found = YearWeek(foundVer(i))
                        n_new = n_new + 1
                    End If
                End If

                Setup_row(myFile(i).Filename, YearWeek(myFile(i).ActVer), found, cSettPanel)

            Next i

        End With

        If intranet = "" Then
            lbCheck.Text = "No update folder"
        ElseIf Not folder_ok Then
            lbCheck.Text = "Update folder not found"
        ElseIf n_new = 0 Then
            lbCheck.Text = "Nothing newer in the update folder"
        Else
            lbCheck.Text = n_new & " newer file(s) found"
        End If

    End Sub

    Private Sub Setup_row(txt0 As String, txt1 As String, txt2 As String, myColor As Color)

        Dim idx As Integer

        With fgUpd
            idx = .Rows.Add("  " & txt0, "  " & txt1, "  " & txt2)
            .Rows(idx).DefaultCellStyle.BackColor = myColor
            .Rows(idx).DefaultCellStyle.SelectionBackColor = myColor
            .Rows(idx).DefaultCellStyle.SelectionForeColor = Color.Black
        End With

    End Sub

    ''' <summary>
    ''' The file's date as the version text Compare_Version takes: two digits of the year and two
    ''' of the calendar week, the form of the installed versions (see YearWeek).
    ''' </summary>
    Private Function File_Version(fe As String) As String
        Dim d As Date = File.GetLastWriteTime(fe)
        Return Format(d, "yy") & Format(DatePart(DateInterval.WeekOfYear, d), "00")
    End Function

#End Region

#Region "Folder / Update"

    ''' <summary>
    ''' Takes the folder typed in txtFolder as intranet, saves it to Update.dat when it changed, and
    ''' lists again, since the folder's files may have changed since the list was made.
    ''' </summary>
    Private Sub Set_Folder()
        Dim tx As String = CreatePath(txtFolder.Text)
        If tx <> intranet Then
            intranet = tx
            Update_Write_File()
        End If
        Refresh_fgUpd()
    End Sub

    Private Sub txtFolder_Leave(sender As Object, e As EventArgs) Handles txtFolder.Leave
        Set_Folder()
    End Sub

    ''' <summary>
    ''' Copies the newer files, other than the program and the updater, into myPath and notes
    ''' PreVer, NewVer and Downloaded. A newer program or updater is left to Update_c.exe: it sets
    ''' do_update and closes the dialog, so S8_MAIN closes and starts Update_c.exe.
    ''' </summary>
    Private Sub cmdUpdate_Click(sender As Object, e As EventArgs) Handles cmdUpdate.Click

        Dim i As Integer
        Dim n As Integer = 0
        Dim fn As String

        Set_Folder()

        For i = 1 To last_myFile

            If foundVer(i) <> 0 Then

                fn = myFile(i).Filename

                If fn.ToUpper().Contains(myExeName.ToUpper()) Or fn.ToLower.Contains("update_c.exe") Then
                    ' fetched by Update_c.exe once the program has ended
                    do_update = True
                    myFile(i).PreVer = myFile(i).ActVer
                    myFile(i).NewVer = foundVer(i)
                Else
                    Try
                        File.Copy(CreatePath(intranet) & fn, myPath & fn, True)
                    Catch ex As Exception
                        All_MsgBox(fn & vbNewLine & vbNewLine & ex.Message, MsgBoxStyle.Exclamation, "")
                        Continue For
                    End Try
                    myFile(i).PreVer = myFile(i).ActVer
                    myFile(i).NewVer = foundVer(i)
                    myFile(i).ActVer = foundVer(i)
                    myFile(i).Downloaded = 1
                End If
                n = n + 1

            End If

        Next i

        ' With no folder or nothing newer, nothing is changed.
        If n = 0 Then Exit Sub

        last_update = Now
        Update_Write_File()

        If do_update Then
            Me.Close()
        Else
            Refresh_fgUpd()
            lbCheck.Text = n & " file(s) updated"
        End If

    End Sub

#End Region

#Region "Key_Downs"

    ' escape = close the form, enter = take the typed folder
    Protected Overrides Sub OnKeyDown(ByVal kea As System.Windows.Forms.KeyEventArgs)

        Select Case kea.KeyCode
            Case Keys.Escape
                Me.Close()
            Case Keys.Enter
                Set_Folder()
        End Select

    End Sub

#End Region

    ' exit
    Private Sub cmdExit_Click(sender As Object, e As EventArgs) Handles cmdExit.Click
        Me.Close()
    End Sub

#Region "Panel - me"

    Private Sub pnlMe_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlMe.MouseDown
        If movable Then
            MouseButton = e.Button
            CurrentPosition.X = e.X
            CurrentPosition.Y = e.Y
        End If
    End Sub

    Private Sub pnlMe_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlMe.MouseMove
        If movable And MouseButton = MouseButtons.Left Then
            Top = Cursor.Position.Y - CurrentPosition.Y
            Left = Cursor.Position.X - CurrentPosition.X
        End If
    End Sub

    Private Sub pnlMe_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlMe.MouseUp
        If movable Then MouseButton = MouseButtons.None
    End Sub

#End Region

#Region "cmdExit - hover"

    Private Sub cmdExit_MouseEnter(sender As Object, e As EventArgs) Handles cmdExit.MouseEnter
        cmdExit.ImageIndex = 1
    End Sub

    Private Sub cmdExit_MouseLeave(sender As Object, e As EventArgs) Handles cmdExit.MouseLeave
        cmdExit.ImageIndex = 0
    End Sub

#End Region

End Class
