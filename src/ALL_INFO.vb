' Builds a two-column info table listing setup details, release dates of tracked files and system
' facts, and lets the user drag the window by its top panel. Load saves the shared psw value,
' raises it and restores it on close, then positions the window and colors it. Load must call
' Init_fgInfo, which hides the grid and suspends its layout, before Refresh_fgInfo, which creates
' the cell styles, appends every row through Setup_head and Setup_data, then resizes and shows the
' grid. Escape or the exit button closes the form.
#Region "options"
Option Strict On
Option Explicit On
#End Region

#Region "imports"
Imports System.Windows.Forms
Imports System.Drawing
Imports System.Globalization
Imports System.IO
#End Region

#Region "namespace"
#End Region

Public Class ALL_INFO

#Region "Variables - Form"

    ''' <summary>
    ''' Cursor offset inside pnlMe at mouse-down, subtracted in MouseMove so the grabbed point stays
    ''' under the cursor while dragging.
    ''' </summary>
    Dim CurrentPosition As New Point
    ''' <summary>
    ''' Button held since mouse-down; None means no drag is in progress, and MouseUp resets it to
    ''' None.
    ''' </summary>
    Dim MouseButton As MouseButtons = MouseButtons.None

    ''' <summary>
    ''' Created in Refresh_fgInfo before any row is added, because Setup_head and Setup_data assign
    ''' these styles to each new cell.
    ''' </summary>
    Dim Style_all_empty_left As DataGridViewCellStyle
    Dim Style_all_data_left As DataGridViewCellStyle
    Dim Style_all_gray_left As DataGridViewCellStyle

#End Region

#Region "Variables - Login"

    ''' <summary>
    ''' Holds the shared psw value from before the form opened so FormClosing can put it back.
    ''' </summary>
    Dim prev_psw As Integer
    ''' <summary>
    ''' True only from the end of Load until closing starts.
    ''' </summary>
    Dim FormLoaded As Boolean = False
#End Region

#Region "Init"

    Private Sub ALL_INFO_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        On Error Resume Next

        'Login INFO
        prev_psw = psw
        ' psw keeps this value while the form is open and gets its old value back in FormClosing.
        psw = 1080

        FormLoaded = False

        ' Top sits at 0.5% of screen height (a 1080-high screen gives CInt(5.4) = 5), and the
        ' right edge lines up with MainRight.
        Top = CInt(0.005 * MScreen.Height)
        Left = MainRight - Width
        Height = MaxHeight

        ' outer frame is background-color 
        BackColor = cSettForm

        ' Panel - me
        Init_Panel_Color(pnlMe, cSettMe, cSettMeEnd, 4)

        'init the Info - DataGridView 
        Init_fgInfo()

        ' all Info's
        Refresh_fgInfo()

        FormLoaded = True

    End Sub

    Private Sub ALL_INFO_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing

        FormLoaded = False

        'Login INFO
        psw = prev_psw

    End Sub

    Private Sub Init_fgInfo()

        On Error Resume Next

        Dim percent_width As Double

#Region "init Info - datagridview"

        ' datagridview design
        With fgInfo

            ' columne width
            percent_width = .Width / 100

            ' Hidden and suspended here; Refresh_fgInfo resumes layout and shows the grid at its
            ' end, so it must run after this method.
            .Visible = False
            .SuspendLayout()
            .Rows.Clear()

            ' columne width ( 2 columns )
            .Columns(0).Width = CInt(40 * percent_width)   '  column 1 = titel ( 40% of width )
            ' percent_width is one hundredth of the grid width, so a 500-pixel grid gives columns
            ' of 200 and 300.
            .Columns(1).Width = CInt(60 * percent_width)   '  column 2 = data  ( 60% of width )


        End With

#End Region

    End Sub

    Private Sub Refresh_fgInfo()

        On Error Resume Next

#Region "init Style"

        ' init Style_all_empty_left
        Style_all_empty_left = New DataGridViewCellStyle()
        ' Selection colors match the normal colors, so a selected cell looks the same as an
        ' unselected one; the other two styles do the same.
        With Style_all_empty_left
            .Alignment = DataGridViewContentAlignment.MiddleLeft
            .BackColor = cSettMeEnd
            .ForeColor = Color.Black
            .SelectionBackColor = cSettMeEnd
            .SelectionForeColor = Color.Black
        End With

        ' init Style_all_data_left
        Style_all_data_left = New DataGridViewCellStyle()
        With Style_all_data_left
            .Alignment = DataGridViewContentAlignment.MiddleLeft
            .BackColor = cSettPanel
            .ForeColor = Color.Black
            .SelectionBackColor = cSettPanel
            .SelectionForeColor = Color.Black
        End With

        ' init Style_all_gray_left
        Style_all_gray_left = New DataGridViewCellStyle()
        With Style_all_gray_left
            .Alignment = DataGridViewContentAlignment.MiddleLeft
            .BackColor = cSettTitel
            .ForeColor = Color.Black
            .SelectionBackColor = cSettTitel
            .SelectionForeColor = Color.Black
        End With

#End Region

        '  READ update-date from update.dat
        If File.Exists(myPath & "Update.dat") Then
            ' reading the header from file
            If Not Update_Read_File() Then
                ' A missing or unreadable update file is recreated, so the rows below are only
                ' built once the file has been read or set up anew.
                Update_Setup_NewFile()
            End If
        Else
            Update_Setup_NewFile()
        End If

#Region "Init - Info Header/Data"

        Dim version_date As String
        Dim i As Integer
        Dim txt As String
        Dim osVersion As Microsoft.VisualBasic.Devices.ComputerInfo

        ' init working datagridview
        With fgInfo

            ' top titel
            Setup_data("titel", "TORRIREL 8.0")

            ' top generation
            Setup_data("generation", "TELBENO0")

            '  date of setup
            Setup_data("date of setup", datSetup.ToShortDateString)
            Setup_data("your plant", datPlant)
            Setup_data("your site", datSite)
            Setup_data("your name", datName)
            Setup_data("your e-mail", datEmail)

            ' Header - release
            Setup_head("release:", "year - calendar week")

            ' release date's
            For i = 1 To last_myFile

                ' create the version_date
                version_date = YearWeek(myFile(i).ActVer)

                ' write the table - date info
                Setup_data(myFile(i).Filename, version_date)

            Next i

            ' header - system
            Setup_head("system:", "")

            '' Get Operating System Information
            osVersion = New Microsoft.VisualBasic.Devices.ComputerInfo

            txt = osVersion.OSFullName

            ' os full name
            Setup_data("OS", osVersion.OSFullName)

            ' os bit-version
            txt = ""

            ' IntPtr.Size is 4 in a 32-bit process and 8 in a 64-bit one, so this reports the
            ' bitness of the running process.
            If IntPtr.Size * 8 = 32 Then
                txt = txt & "X86 (32bit)"
            Else
                txt = txt & "X64 (64bit)"
            End If
            Setup_data("Platform", txt)

            ' peak driver version
            If Peak_valid = True And InterfaceNo <> 0 Then

                ' peak driver version
                Setup_data("PCAN-driver-version", I_PEAK.Check_PCAN_Driver())
                ' These two driver rows are added only when Peak_valid is True and InterfaceNo is
                ' not zero.
                Setup_data("PCAN-API-version", I_PEAK.Check_Peak())

            End If

            ' file's
            Setup_data("user-file", User_Filename)

            ' screen
            Setup_data("screen (W x H)", MScreen.Width & " x " & MScreen.Height)

            ' font
            Setup_data("font (W x H)", lbFont.Width & " x " & lbFont.Height)

            ' Sets the grid height to fit every row, so 20 rows at a row_height of 22 give 442
            ' pixels. It then scrolls back to the top row, resumes layout and shows the grid.
            .Height = (.Rows.Count * row_height) + 2
            .FirstDisplayedScrollingRowIndex = 0
            .ResumeLayout()
            .Visible = True

        End With

#End Region

    End Sub

    ''' <summary>
    ''' Appends a section header row, giving both cells the gray style and a two-space indent.
    ''' </summary>
    Private Sub Setup_head(txt0 As String, txt1 As String)

        On Error Resume Next

        Dim idx As Integer

        ' init working datagridview
        With fgInfo

            ' row-0
            .Rows.Add(1)

            ' The row just added is the last one, so its index is Count - 1.
            idx = .Rows.Count - 1
            .Rows(idx).Height = row_height

            ' color
            .Rows(idx).Cells(0).Style = Style_all_gray_left
            .Rows(idx).Cells(1).Style = Style_all_gray_left

            ' data
            .Rows(idx).Cells(0).Value = "  " & txt0
            .Rows(idx).Cells(1).Value = "  " & txt1

        End With

    End Sub

    ''' <summary>
    ''' Appends a name/value row: the name cell gets the empty style and the value cell gets the
    ''' data style, both with a two-space indent.
    ''' </summary>
    Private Sub Setup_data(txt0 As String, txt1 As String)

        On Error Resume Next

        Dim idx As Integer

        ' init working datagridview
        With fgInfo

            ' row-0
            .Rows.Add(1)

            idx = .Rows.Count - 1
            .Rows(idx).Height = row_height

            ' color
            .Rows(idx).Cells(0).Style = Style_all_empty_left
            .Rows(idx).Cells(1).Style = Style_all_data_left

            ' data
            .Rows(idx).Cells(0).Value = "  " & txt0
            .Rows(idx).Cells(1).Value = "  " & txt1

        End With

    End Sub

#End Region

#Region "Key_Downs"

    ' for escape = close the form
    Protected Overrides Sub OnKeyDown(ByVal kea As System.Windows.Forms.KeyEventArgs)

        On Error Resume Next

        ' Key Escape
        Select Case kea.KeyCode
            Case Keys.Escape
                ' Closing raises FormClosing, which restores psw.
                Me.Close()
        End Select

    End Sub

#End Region

    ' exit
    Private Sub cmdExit_Click(sender As Object, e As EventArgs) Handles cmdExit.Click
        ' Goes through the same closing path as Escape, so psw is restored here too.
        Me.Close()
    End Sub

#Region "Panel - me"

    Private Sub pnlMe_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlMe.MouseDown

        ' Starts a drag only when movable is set, storing the button and the cursor position
        ' inside the panel.
        If movable Then

            MouseButton = e.Button
            CurrentPosition.X = e.X
            CurrentPosition.Y = e.Y

        End If

    End Sub

    Private Sub pnlMe_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlMe.MouseMove

        If movable Then

            Select Case MouseButton

                Case System.Windows.Forms.MouseButtons.Left

                    ' Window position is the screen cursor minus the stored offset; a cursor at
                    ' (800, 300) with an offset of (50, 10) gives Left 750 and Top 290.
                    Top = Cursor.Position.Y - CurrentPosition.Y
                    Left = Cursor.Position.X - CurrentPosition.X

                ' No button is held, so the window does not move.
                Case System.Windows.Forms.MouseButtons.None
                    Exit Sub

            End Select

        End If

    End Sub

    Private Sub pnlMe_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlMe.MouseUp

        If movable Then

            ' Clearing the button ends the drag, so later moves are ignored.
            MouseButton = MouseButtons.None

        End If

    End Sub

#End Region

#Region "cmdExit - hover"

    Private Sub cmdExit_MouseEnter(sender As Object, e As EventArgs) Handles cmdExit.MouseEnter
        ' Image 1 is shown while the cursor is over the button, and MouseLeave switches back to
        ' image 0.
        cmdExit.ImageIndex = 1
    End Sub

    Private Sub cmdExit_MouseLeave(sender As Object, e As EventArgs) Handles cmdExit.MouseLeave
        cmdExit.ImageIndex = 0
    End Sub

#End Region

End Class

#Region "namespace"
#End Region
