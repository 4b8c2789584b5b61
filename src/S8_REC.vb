' Dialog that starts a new recording data file for the recorder selected in S8_GBL.work_Ano. Load
' places the dialog at the main form's top right, saves S8_GBL.psw and sets it to 90, and
' preselects the sampling option from Hmach(Ano).sampling; FormClosing puts psw back. OK or Enter
' asks for a name through the shared S8_GBL.sSave settings and accepts only the current folder. It
' then resets the recorder's header fields, clears the curve, writes the file and the user file,
' and raises the S8_GRSUB refresh flags. The sampling radio buttons are highlighted by
' Show_sampling and read back by Get_sampling.
Option Strict Off
Option Explicit On
Friend Class S8_REC
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Offset of the mouse inside pnlMe at the moment of the press; dragging subtracts it from the
    ''' cursor's screen position so the grabbed point stays under the cursor.
    ''' </summary>
    Private CurrentPosition As New Point
    ''' <summary>
    ''' Button held since the press on pnlMe; None means no drag is in progress.
    ''' </summary>
    Private MouseButton As MouseButtons = MouseButtons.None
    Private tmpDataPath As String, tmpDataFile As String
    Private tmpTestFile As String
    ''' <summary>
    ''' psw value from before Load, restored in FormClosing.
    ''' </summary>
    Private prev_psw As Integer
    ''' <summary>
    ''' Recorder index, read from work_Ano on Load and again on OK.
    ''' </summary>
    Private Ano As Integer
    ''' <summary>
    ''' The option click handlers do nothing while this is False, which covers the time before Load
    ''' finishes and after closing starts.
    ''' </summary>
    Private FormLoaded As Boolean = False

#Region "Form"
    Private Sub S8_REC_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' A failing step is skipped, so the dialog still opens with whatever was set up before it.
        On Error Resume Next

        '       set the position of the dialog to the top right of the main form
        Me.Top = S8_USER.MainTop
        ' Aligns the dialog's right edge with the main form's right edge; for example MainRight
        ' 1200 and Width 300 give Left 900.
        Me.Left = S8_GBL.MainRight - Me.Width

        ' psw stays 90 only while this dialog is open; FormClosing restores the saved value.
        prev_psw = S8_GBL.psw
        S8_GBL.psw = 90

        ' get actual recorder no
        Ano = S8_GBL.work_Ano

        ' Only the ten listed rates pass through unchanged, and any other stored value, for
        ' example 5, becomes 1. Show_sampling would check opt_1 for 5 but highlight nothing, so
        ' this mapping keeps the checked option and the highlight in step.
        Select Case S8_FILE.Hmach(Ano).sampling
            Case 1
                Show_sampling(1)
            Case 2
                Show_sampling(2)
            Case 3
                Show_sampling(3)
            Case 6
                Show_sampling(6)
            Case 12
                Show_sampling(12)
            Case 24
                Show_sampling(24)
            Case 60
                Show_sampling(60)
            Case 120
                Show_sampling(120)
            Case 240
                Show_sampling(240)
            Case 360
                Show_sampling(360)
            Case Else
                Show_sampling(1)
        End Select

        '       init pnlMe color
        S8_SUBS.Init_Panel_Color(pnlMe, S8_GBL.cSettMe, S8_GBL.cSettMeEnd, 4)

        ' The German tooltip is set only when HelpLang is 1; for other values the tooltip is left
        ' unchanged.
        If S8_USER.HelpLang = 1 Then
            ToolTip1.SetToolTip(Me.cmdOK, " neue Torrirel-Datei erstellen ")
        End If

        ' Set last, so option clicks cannot re-run Show_sampling before loading is done.
        FormLoaded = True

    End Sub

    Private Sub S8_REC_FormClosing(ByVal eventSender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Runs on every close path (Escape, exit button, OK), so next_branch is cleared and psw is
        ' restored on each one.
        S8_GBL.next_branch = 0
        FormLoaded = False
        S8_GBL.psw = prev_psw
    End Sub
#End Region

#Region "Controls"
    ''' <summary>
    ''' Escape also clears S8_GBL.file_new before closing, which the exit button does not do; Enter
    ''' runs the OK handler directly with an empty EventArgs.
    ''' </summary>
    Protected Overrides Sub OnKeyDown(ByVal kea As System.Windows.Forms.KeyEventArgs)
        Select Case kea.KeyCode
            Case Keys.Escape
                S8_GBL.file_new = False
                Me.Close()
            Case Keys.Enter
                cmdOK_Click(cmdOK, New System.EventArgs())
        End Select
    End Sub

    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
        Dim file_short As String, file_long As String, file_path As String
        Dim old_file As String
        Dim do_save As Boolean = False
        Dim i As Integer

        ' get actual recorder no
        Ano = S8_GBL.work_Ano

        ' From here a failing step does not stop the later ones, except that a failed file write
        ' skips the user-file update and the refresh flags.
        On Error Resume Next

        '       get default name for save file
        file_short = S8_FILE.S8_Filename_Create(Ano, S8_USER.ActPath)

        '       get filename without extension and path
        file_short = S8_SUBS.Get_FileName(file_short)

        '       get name of data file to save
        S8_GBL.sSave.Title = "New Torrirel-file"
        ' The proposed name is the default from S8_Filename_Create with path and extension
        ' removed, and the folder is the current ActPath.
        S8_GBL.sSave.DefaultExt = "SIP"
        S8_GBL.sSave.Filter = "*.SIP"
        S8_GBL.sSave.DefaultPath = S8_USER.ActPath
        S8_GBL.sSave.UserPath = ""
        S8_GBL.sSave.FileName = file_short
        ' sSave.ok and sSave.FileName are read right after this call.
        S8_SUBS.Menu_Branch(130)

        If S8_GBL.sSave.ok Then
            file_long = S8_GBL.sSave.FileName
            do_save = True
        End If

        ' On cancel nothing is changed and the dialog stays open.
        If do_save Then
            '       get path and file name
            file_short = S8_SUBS.Get_FileName(file_long)
            ' file_path must equal the folder of ActPath. If it differs, a message is shown and
            ' the dialog stays open for another try.
            file_path = S8_SUBS.Get_Path(file_long)

            '       only in same path
            If file_path = S8_SUBS.Get_Path(S8_USER.ActPath) Then
                '       check filename for invalid entries
                If S8_SUBS.IsValidFileNameOrPath(file_long) Then
                    '       write to user-file
                    S8_FILE.Hmach(Ano).RecMode = 1
                    ' RecMode is 1 only for this update of the current file. The With block below
                    ' sets it to 0 for the new file.
                    S8_FILE.S8_ActFile_Update(Ano, True, True, False, True, True, True, True, True, True)

                    '       init new datafile
                    With S8_FILE.Hmach(Ano)
                        ' The new file takes the rate checked in this dialog, restarts its
                        ' counters at 0 and sets all three dates to the same moment.
                        .sampling = Get_sampling()
                        .RecMode = 0
                        .loop_no = 0
                        .last_rec = 0
                        .init_date = Now
                        .last_date = Now
                        .next_date = Now
                        ' The record type comes from cboRec on S8_WORK: index 0 is time based,
                        ' index 1 is triggered, and any other index is triggered with switch_off
                        ' set.
                        Select Case S8_WORK.cboRec.SelectedIndex
                            Case 0
                                .RecType = 1    ' time
                                .switch_off = False
                            Case 1
                                .RecType = 0    'triggered
                                .switch_off = False
                            Case Else
                                .RecType = 0    'triggered
                                .switch_off = True
                        End Select

                    End With
                    ' Customer, product and comment start empty, and Sfname gets the name without
                    ' path or extension.
                    S8_FILE.Hinfo(Ano).Customer = ""
                    S8_FILE.Hinfo(Ano).Product = ""

                    S8_FILE.Hcomment(Ano) = ""

                    S8_FILE.Hinfo(Ano).Sfname = file_short

                    ' The identification text is a fixed prefix followed by the user's SipName;
                    ' plant, site, name and email come from the user data.
                    S8_FILE.Hinfo(Ano).Torrirel = "Torrirel3  " + S8_USER.SipName
                    S8_FILE.Hinfo(Ano).Plant = S8_USER.datPlant
                    S8_FILE.Hinfo(Ano).Site = S8_USER.datSite
                    S8_FILE.Hinfo(Ano).Name = S8_USER.datName
                    S8_FILE.Hinfo(Ano).Email = S8_USER.datEmail

                    ' Resets tool on notes 0 to 49 of this recorder.
                    For i = 0 To 49
                        S8_FILE.Hnote(Ano, i).tool = 0
                    Next

                    ' Keeps the previous file name so ActFile can be put back if the write fails.
                    old_file = S8_USER.ActFile(Ano)
                    S8_USER.ActFile(Ano) = file_long

                    '       clear the value array
                    S8_FILE.S8_Curve_New(Ano)

                    '       write data file
                    S8_FILE.S8_ActFile_Write(Ano, file_long, True)
                    ' On a write error ActFile points to the old file again and the handler leaves
                    ' before the user file is written and the flags are raised. The dialog stays
                    ' open, while the header fields and curve reset above keep their new values.
                    If S8_GBL.FileErr(Ano) <> 0 Then
                        S8_USER.ActFile(Ano) = old_file
                        MsgBox("Could not write the file:  " + file_long, MsgBoxStyle.Exclamation, "")
                        Exit Sub
                    End If

                    '       update user-file
                    S8_USER.USER_Write_File()

                    ' These flags mark the graph, table, info, recorder, button and controller
                    ' views for redrawing.
                    S8_GRSUB.do_refresh_Graph = True
                    S8_GRSUB.do_refresh_Table = True
                    S8_GRSUB.do_refresh_Actual = True
                    S8_GRSUB.do_refresh_Fileinfo = True
                    S8_GRSUB.do_refresh_Recorder = True
                    S8_GRSUB.do_refresh_GrButtons = True
                    S8_GRSUB.do_refresh_Controller = True
                End If
                ' Reached also when IsValidFileNameOrPath rejects the name, so in that case the
                ' dialog closes with no file written and no message.
                Me.Close()
            Else
                ' inform the user
                MsgBox("Do not change the path:  " + S8_USER.ActPath, MsgBoxStyle.Information, "")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Checks the option for the given rate and gives only the matching option the cSettMeEnd back
    ''' colour; all others become transparent. For an unlisted rate, opt_1 is checked but no option
    ''' is highlighted.
    ''' </summary>
    Private Function Show_sampling(ByVal sampling As Short) As Integer

        Select Case sampling
            Case 1
                opt_1.Checked = True
            Case 2
                opt_2.Checked = True
            Case 3
                opt_3.Checked = True
            Case 6
                opt_6.Checked = True
            Case 12
                opt_12.Checked = True
            Case 24
                opt_24.Checked = True
            Case 60
                opt_60.Checked = True
            Case 120
                opt_120.Checked = True
            Case 240
                opt_240.Checked = True
            Case 360
                opt_360.Checked = True
            Case Else
                opt_1.Checked = True
        End Select

        If sampling = 1 Then
            opt_1.BackColor = S8_GBL.cSettMeEnd
        Else
            opt_1.BackColor = Color.Transparent
        End If
        If sampling = 2 Then
            opt_2.BackColor = S8_GBL.cSettMeEnd
        Else
            opt_2.BackColor = Color.Transparent
        End If
        If sampling = 3 Then
            opt_3.BackColor = S8_GBL.cSettMeEnd
        Else
            opt_3.BackColor = Color.Transparent
        End If
        If sampling = 6 Then
            opt_6.BackColor = S8_GBL.cSettMeEnd
        Else
            opt_6.BackColor = Color.Transparent
        End If
        If sampling = 12 Then
            opt_12.BackColor = S8_GBL.cSettMeEnd
        Else
            opt_12.BackColor = Color.Transparent
        End If
        If sampling = 24 Then
            opt_24.BackColor = S8_GBL.cSettMeEnd
        Else
            opt_24.BackColor = Color.Transparent
        End If
        If sampling = 60 Then
            opt_60.BackColor = S8_GBL.cSettMeEnd
        Else
            opt_60.BackColor = Color.Transparent
        End If
        If sampling = 120 Then
            opt_120.BackColor = S8_GBL.cSettMeEnd
        Else
            opt_120.BackColor = Color.Transparent
        End If
        If sampling = 240 Then
            opt_240.BackColor = S8_GBL.cSettMeEnd
        Else
            opt_240.BackColor = Color.Transparent
        End If
        If sampling = 360 Then
            opt_360.BackColor = S8_GBL.cSettMeEnd
        Else
            opt_360.BackColor = Color.Transparent
        End If

    End Function

    ''' <summary>
    ''' Returns the rate of the checked option; later tests override earlier ones. With no option
    ''' checked, the result stays at the Short default 0.
    ''' </summary>
    Private Function Get_sampling() As Short

        If opt_1.Checked Then Get_sampling = 1
        If opt_2.Checked Then Get_sampling = 2
        If opt_3.Checked Then Get_sampling = 3
        If opt_6.Checked Then Get_sampling = 6
        If opt_12.Checked Then Get_sampling = 12
        If opt_24.Checked Then Get_sampling = 24
        If opt_60.Checked Then Get_sampling = 60
        If opt_120.Checked Then Get_sampling = 120
        If opt_240.Checked Then Get_sampling = 240
        If opt_360.Checked Then Get_sampling = 360

    End Function

    ''' <summary>
    ''' Each option handler re-highlights its rate, but only after Load and only if the click left
    ''' that option checked; the other nine handlers below follow the same pattern.
    ''' </summary>
    Private Sub opt_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles opt_1.Click
        If Not FormLoaded Then Exit Sub
        If opt_1.Checked Then
            Show_sampling(1)
        End If
    End Sub

    Private Sub opt_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles opt_2.Click
        If Not FormLoaded Then Exit Sub
        If opt_2.Checked Then
            Show_sampling(2)
        End If
    End Sub

    Private Sub opt_3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles opt_3.Click
        If Not FormLoaded Then Exit Sub
        If opt_3.Checked Then
            Show_sampling(3)
        End If
    End Sub

    Private Sub opt_6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles opt_6.Click
        If Not FormLoaded Then Exit Sub
        If opt_6.Checked Then
            Show_sampling(6)
        End If
    End Sub

    Private Sub opt_12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles opt_12.Click
        If Not FormLoaded Then Exit Sub
        If opt_12.Checked Then
            Show_sampling(12)
        End If
    End Sub

    Private Sub opt_24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles opt_24.Click
        If Not FormLoaded Then Exit Sub
        If opt_24.Checked Then
            Show_sampling(24)
        End If
    End Sub

    Private Sub opt_60_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles opt_60.Click
        If Not FormLoaded Then Exit Sub
        If opt_60.Checked Then
            Show_sampling(60)
        End If
    End Sub

    Private Sub opt_120_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles opt_120.Click
        If Not FormLoaded Then Exit Sub
        If opt_120.Checked Then
            Show_sampling(120)
        End If
    End Sub

    Private Sub opt_240_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles opt_240.Click
        If Not FormLoaded Then Exit Sub
        If opt_240.Checked Then
            Show_sampling(240)
        End If
    End Sub

    Private Sub opt_360_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles opt_360.Click
        If Not FormLoaded Then Exit Sub
        If opt_360.Checked Then
            Show_sampling(360)
        End If
    End Sub
#End Region

#Region "dialog moving"
    Private Sub pnlMe_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlMe.MouseDown
        ' Dragging by pnlMe works only while S8_GBL.movable is True; the same check guards move
        ' and release.
        If Not S8_GBL.movable Then Exit Sub
        MouseButton = e.Button
        CurrentPosition.X = e.X
        CurrentPosition.Y = e.Y
    End Sub

    Private Sub pnlMe_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlMe.MouseMove
        If Not S8_GBL.movable Then Exit Sub
        Select Case MouseButton
            Case MouseButtons.Left
                'Move the dialog
                Me.Top = System.Windows.Forms.Cursor.Position.Y - CurrentPosition.Y
                Me.Left = System.Windows.Forms.Cursor.Position.X - CurrentPosition.X
            Case MouseButtons.None
                'Do nothing
        End Select
    End Sub

    Private Sub pnlMe_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlMe.MouseUp
        If Not S8_GBL.movable Then Exit Sub
        ' Releasing the button ends the drag, so later moves without a button do nothing.
        MouseButton = MouseButtons.None
    End Sub
#End Region

#Region "Exit Button"
    Private Sub cmdExit_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdExit.MouseEnter
        ' Hovering shows image 1 and leaving shows image 0 from the button's image list.
        Me.cmdExit.ImageIndex = 1
    End Sub

    Private Sub cmdExit_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdExit.MouseLeave
        Me.cmdExit.ImageIndex = 0
    End Sub

    ''' <summary>
    ''' Closes without changing S8_GBL.file_new, unlike Escape; FormClosing still restores psw.
    ''' </summary>
    Private Sub cmdExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        '       close the dialog
        Me.Close()
    End Sub
#End Region

End Class
