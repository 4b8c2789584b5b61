' Draws the trend display of the working form S8_WORK. It plots temperature and pressure curves
' from the record buffer CRec, their two Y scales, a time axis with cycle markers, the dashed part
' rectangle and stored notes, and it converts mouse positions back to values, records and dates.
' Each drawing array has slot 0 for the on-screen pictures and slot 1 for the print pictures, and
' Init_Graphics must run first to create them. Refresh_Graph and Refresh_Graph_Print clear the
' bitmaps, then call Draw_Yscale, Draw_Xscale_sections, Draw_Curve and Draw_Note in that order, so
' curves and notes land on top of the grid. These routines read the machine index from work_Ano
' and share module fields such as ymin, ymax, Xpmin and Xpmax, which each routine overwrites
' before using them.
Imports VB = Microsoft.VisualBasic
Imports System.Drawing.Drawing2D

Module S8_GRSUB


    ' View roles
    Public Const Over As Int16 = 0
    ''' <summary>
    ''' Values of Hmach().view_sel. Over (0) shows the whole buffer plus a dashed rectangle around
    ''' the part window; Part (1) stretches the part window (part_Xmin..part_Xmax,
    ''' part_Ymin..part_Ymax) over the full picture.
    ''' </summary>
    Public Const Part As Int16 = 1

    ' Dataformat
    Public Const showDate As Int16 = 0
    ''' <summary>
    ''' Values of Hmach().date_time. They are passed on to Conv_Date_Text and shown on cmd_DateTime
    ''' as "date" or "time".
    ''' </summary>
    Public Const showTime As Int16 = 1

    ' Graph Objects
    Public Const gx_main As Integer = 0
    ''' <summary>
    ''' Slot indexes of the paired bitmap and Graphics arrays below: 0 is the screen pictures, 1 the
    ''' print pictures.
    ''' </summary>
    Public Const gx_print As Integer = 1

    ' Graph states
    Public m_state As Integer

    ''' <summary>
    ''' Refresh_Graph sets m_Refresh while it draws and m_Idle when it is done, and it returns at
    ''' once while the state is m_Refresh, m_Rectang or m_PartMove.
    ''' </summary>
    Public Const m_Idle As Integer = 0
    Public Const m_Refresh As Integer = 1
    Public Const m_Rectang As Integer = 2
    Public Const m_PartMove As Integer = 3

    ' tools
    Public m_tool As Integer
    ''' <summary>
    ''' While m_tool holds one of the t_YX, t_diff or t_note values, Refresh_Graph returns without
    ''' redrawing, so the content of the curve bitmap stays as it is.
    ''' </summary>
    Public Const t_no As Integer = 0
    Public Const t_cross As Integer = 10
    Public Const t_YX1 As Integer = 31
    Public Const t_YX2 As Integer = 32
    Public Const t_diff1 As Integer = 41
    Public Const t_diff2 As Integer = 42
    Public Const t_diff3 As Integer = 43
    Public Const t_note1 As Integer = 51
    Public Const t_note2 As Integer = 52

    ' tool variables
    Public m_LastX As Integer
    ''' <summary>
    ''' m_X1..m_Y2 take the pixel corners of the part rectangle in Refresh_Graph and
    ''' Refresh_Graph_Print before Crect is filled from them.
    ''' </summary>
    Public m_LastY As Integer
    Public ClipBmp As Bitmap
    Public ClipGrf As Graphics
    Public RepBmp As Bitmap
    Public RepGrf As Graphics
    Public m_Bitmap As Bitmap      ' Pic1
    Public rect_pen As Pen

    Public m_X1 As Single
    Public m_Y1 As Single
    Public m_X2 As Single
    Public m_Y2 As Single

    Public move_X1 As Single
    Public move_Y1 As Single
    Public move_X2 As Single
    Public move_Y2 As Single

    ''' <summary>
    ''' The index is the machine number ano. Refresh_Graph, Refresh_Graph_Print and Get_pX recompute
    ''' it from loop_no and last_rec: 720 when fewer than 720 records exist, last_rec when it is
    ''' below 7200, otherwise 7200.
    ''' </summary>
    Public Xnmax(8) As Integer    'max number of points in time  -axis  (Timer curves could be up to 7200)
    ''' <summary>
    ''' Full Y range in percent units. part_Ymin and part_Ymax are divided by it, so a part window
    ''' of 20..60 selects 20 to 60 percent of the scale range.
    ''' </summary>
    Public Ynmax As Single = 100

    Public GraphType As Integer
    Public xmin As Single
    Public xmax As Single
    Public ymin As Single
    Public ymax As Single
    Public Xpmin As Single    ' Minimum partial area  value of x-Scale
    Public Xpmax As Single    ' Maximum partial area value of x-Scale
    Public Ypmin As Single
    Public Ypmax As Single
    ''' <summary>
    ''' Ysmin/Ysmax hold the full limits of the current scale, and ymin/ymax the limits actually
    ''' drawn (full in Over, part window in Part). Draw_Yscale and Draw_Curve overwrite them on
    ''' every call, so they are valid only inside the routine that just set them.
    ''' </summary>
    Public Ysmin As Single
    Public Ysmax As Single
    Public FirstPoint As Boolean  ' used for graphic objects
    Public MouseMove As Boolean
    Public T_relative As Boolean

    ''' <summary>
    ''' Index 0 is on screen and index 1 is print; all are created by Init_Graphics. CurveBmp
    ''' receives grid, curves and overlays, TimeBmp the time labels, and TscaleBmp/PscaleBmp the
    ''' temperature and pressure scales.
    ''' </summary>
    Public TimeBmp(1) As Bitmap
    Public TimeGrf(1) As Graphics
    Public CurveBmp(1) As Bitmap
    Public CurveGrf(1) As Graphics
    Public CurveObj(1) As Graphics
    Public TscaleBmp(1) As Bitmap
    Public PscaleBmp(1) As Bitmap
    Public TscaleGrf(1) As Graphics
    Public PscaleGrf(1) As Graphics

    ''' <summary>
    ''' Shared drawing tools. Draw_Cross and Draw_Note set curve_pen to black, and Draw_Curve sets
    ''' it to the item colour before each curve, so its colour is whatever the last drawer set.
    ''' </summary>
    Public scale_bru As New SolidBrush(Color.Black)
    Public scale_pen As New Pen(Color.Black, 0)
    Public curve_pen As New Pen(Color.White, 1)
    Public time_pen As New Pen(Color.Black, 0)
    Public grid_pen As New Pen(Color_Off, 0)
    Public rectangle_pen As New Pen(Color.Black, 1)

    ''' <summary>
    ''' Five points, the last repeating the first, so one DrawLines call closes the rectangle.
    ''' </summary>
    Public Crect(4) As PointF 'Coord of control rectangle
    Public isActive As Boolean = False
    Public update_time As Long


    ' do_refresh marker
    Public do_refresh_Tab As Boolean = False
    Public do_refresh_sbUser As Boolean = False
    Public do_refresh_Timeout As Boolean = False
    Public do_refresh_Selection As Boolean = False
    Public do_refresh_ProgStatus As Boolean = False
    Public do_refresh_Menu As Boolean = False
    Public do_refresh_Data As Boolean = False
    Public do_refresh_Table As Boolean = False
    Public do_refresh_Graph As Boolean = False
    Public do_refresh_Actual As Boolean = False
    Public do_refresh_Program As Boolean = False
    Public do_refresh_Fileinfo As Boolean = False
    Public do_refresh_Recorder As Boolean = False
    Public do_refresh_GrButtons As Boolean = False
    Public do_refresh_Controller As Boolean = False

    ''' <summary>
    ''' Creates every bitmap at the size its picture box has at call time and assigns it as that
    ''' box's Image, so drawing through the matching Graphics shows up once the Image is reassigned.
    ''' A later resize of a box leaves its bitmap at the old size until this runs again. It must run
    ''' before any drawing routine here, since those use the arrays without checking them.
    ''' </summary>
    Public Sub Init_Graphics()

        ' With Resume Next a failing step is skipped and the following steps still run, which can
        ' leave an array slot as Nothing.
        On Error Resume Next

        TimeBmp(0) = New Bitmap(S8_WORK.picTime.Width, S8_WORK.picTime.Height)
        CurveBmp(0) = New Bitmap(S8_WORK.picCurve.Width, S8_WORK.picCurve.Height)
        TscaleBmp(0) = New Bitmap(S8_WORK.picScaleT.Width, S8_WORK.picScaleT.Height)
        PscaleBmp(0) = New Bitmap(S8_WORK.picScaleP.Width, S8_WORK.picScaleP.Height)

        TimeBmp(1) = New Bitmap(S8_WORK.picTime_print.Width, S8_WORK.picTime_print.Height)
        CurveBmp(1) = New Bitmap(S8_WORK.picCurve_print.Width, S8_WORK.picCurve_print.Height)
        TscaleBmp(1) = New Bitmap(S8_WORK.picScaleT_print.Width, S8_WORK.picScaleT_print.Height)
        PscaleBmp(1) = New Bitmap(S8_WORK.picScaleP_print.Width, S8_WORK.picScaleP_print.Height)

        TimeGrf(0) = System.Drawing.Graphics.FromImage(TimeBmp(0))
        ' CurveObj draws straight onto the control surface, while the FromImage objects draw into
        ' the bitmaps that persist as the pictures' images.
        CurveObj(0) = S8_WORK.picCurve.CreateGraphics
        CurveGrf(0) = System.Drawing.Graphics.FromImage(CurveBmp(0))
        TscaleGrf(0) = System.Drawing.Graphics.FromImage(TscaleBmp(0))
        PscaleGrf(0) = System.Drawing.Graphics.FromImage(PscaleBmp(0))

        TimeGrf(1) = Graphics.FromImage(TimeBmp(1))
        CurveObj(1) = S8_WORK.picCurve.CreateGraphics
        CurveGrf(1) = Graphics.FromImage(CurveBmp(1))
        TscaleGrf(1) = Graphics.FromImage(TscaleBmp(1))
        PscaleGrf(1) = Graphics.FromImage(PscaleBmp(1))

        S8_WORK.picTime.Image = TimeBmp(0)
        S8_WORK.picCurve.Image = CurveBmp(0)
        S8_WORK.picScaleT.Image = TscaleBmp(0)
        S8_WORK.picScaleP.Image = PscaleBmp(0)

        S8_WORK.picTime_print.Image = TimeBmp(1)
        S8_WORK.picCurve_print.Image = CurveBmp(1)
        S8_WORK.picScaleT_print.Image = TscaleBmp(1)
        S8_WORK.picScaleP_print.Image = PscaleBmp(1)


        'Init controller for GraphicsObject1
        rect_pen = New Pen(Color.Black)


    End Sub

    ''' <summary>
    ''' Rebuilds the grid as 18 fixed rows and styles every cell. Column widths share the grid width
    ''' in 125 units (10+15+40+15+45 = 125), so the five columns fill it exactly; with width 500, nx
    ''' is 4 and the widths are 40, 60, 160, 60 and 180.
    ''' </summary>
    Public Sub Init_Table(ByRef grid As DataGridView)

        Dim my_grid As DataGridView

        Dim row_height As Double
        Dim i, nmax As Integer
        Dim nx As Double
        Dim FColor As New Font(S8_WORK.lbFontColor.Font, FontStyle.Bold)
        Dim Ftext As New Font(S8_WORK.lbFontText.Font, FontStyle.Regular)

        On Error Resume Next

        my_grid = grid
        my_grid.Rows.Clear()
        my_grid.Rows.Add(18)  ' defines the maximum
        nx = my_grid.Width / 125
        ' The rows split the height below the header evenly, e.g. height 400 with a 22-pixel
        ' header gives 378 / 18 = 21 per row.
        row_height = (my_grid.Height - my_grid.ColumnHeadersHeight) / 18
        my_grid.Columns(0).Width = 10 * nx
        my_grid.Columns(1).Width = 15 * nx
        my_grid.Columns(2).Width = 40 * nx
        my_grid.Columns(3).Width = 15 * nx
        my_grid.Columns(4).Width = 45 * nx

        For i = 0 To 17
            my_grid.Rows(i).Height = row_height
            ' The selection colour is set equal to the back colour in every column, so selecting a
            ' cell does not change how it looks.
            my_grid.Rows(i).Cells(0).Style.BackColor = LMixYellow
            my_grid.Rows(i).Cells(0).Style.SelectionBackColor = LMixYellow
            my_grid.Rows(i).Cells(0).Style.Font = Ftext
            my_grid.Rows(i).Cells(1).Style.BackColor = Color.White
            my_grid.Rows(i).Cells(1).Style.SelectionBackColor = Color.White
            my_grid.Rows(i).Cells(1).Style.Font = Ftext
            my_grid.Rows(i).Cells(2).Style.BackColor = Color.White
            my_grid.Rows(i).Cells(2).Style.SelectionBackColor = Color.White
            my_grid.Rows(i).Cells(2).Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            my_grid.Rows(i).Cells(2).Style.Font = Ftext
            my_grid.Rows(i).Cells(3).Style.BackColor = Color.White
            my_grid.Rows(i).Cells(3).Style.SelectionBackColor = Color.White
            my_grid.Rows(i).Cells(3).Style.Font = FColor
            ' Column 3 holds a fixed bar text in the bold font taken from lbFontColor; the other
            ' columns use the regular font from lbFontText.
            my_grid.Rows(i).Cells(3).Value = "▬▬"
            my_grid.Rows(i).Cells(4).Style.BackColor = Color.White
            my_grid.Rows(i).Cells(4).Style.SelectionBackColor = Color.White
            my_grid.Rows(i).Cells(4).Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            my_grid.Rows(i).Cells(4).Style.Font = Ftext
        Next

        my_grid = Nothing

    End Sub

    ''' <summary>
    ''' Brings the graph toolbar into line with Hmach(work_Ano): which view button is offered, which
    ''' scale buttons are highlighted, which min/max buttons show and the date/time caption. The
    ''' button for the view not currently shown stays visible, so cmdOver and cmdPart act as a
    ''' toggle.
    ''' </summary>
    Public Sub Refresh_GrButtons()

        Dim ano As Integer
        Dim bkey As String

        On Error Resume Next

        ano = work_Ano

        With S8_WORK

            do_refresh_GrButtons = False

            'Set View button
            If Hmach(ano).view_sel = Over Then
                .cmdOver.Visible = False
                .cmdPart.Visible = True
                .cmdExport.Visible = True
            Else
                .cmdPart.Visible = False
                .cmdOver.Visible = True
                .cmdExport.Visible = True
            End If

            ' A selected T button turns green when that scale is also part_sel (the scale the
            ' cursor read-out and part rectangle use), otherwise yellow. For example, scaleT_sel 2
            ' with part_sel 2 turns cmd_Trel green; "none" (0) is always yellow.
            bkey = "button_yellow"
            If Hmach(ano).scaleT_sel = Hmach(ano).part_sel Then bkey = "button_green"

            Select Case Hmach(ano).scaleT_sel
                Case 0
                    .cmd_noT.ImageKey = "button_yellow"
                    .cmd_Tabs.ImageKey = "button_unsel"
                    .cmd_Trel.ImageKey = "button_unsel"
                    .cmd_dTdt.ImageKey = "button_unsel"
                Case 1
                    .cmd_noT.ImageKey = "button_unsel"
                    .cmd_Tabs.ImageKey = bkey
                    .cmd_Trel.ImageKey = "button_unsel"
                    .cmd_dTdt.ImageKey = "button_unsel"
                Case 2
                    .cmd_noT.ImageKey = "button_unsel"
                    .cmd_Tabs.ImageKey = "button_unsel"
                    .cmd_Trel.ImageKey = bkey
                    .cmd_dTdt.ImageKey = "button_unsel"
                Case 3
                    .cmd_noT.ImageKey = "button_unsel"
                    .cmd_Tabs.ImageKey = "button_unsel"
                    .cmd_Trel.ImageKey = "button_unsel"
                    .cmd_dTdt.ImageKey = bkey
            End Select

            bkey = "button_yellow"
            If Hmach(ano).scaleP_sel = Hmach(ano).part_sel Then bkey = "button_green"

            ' P scales use the codes 0, 4 and 5, so they share the Hscal numbering with the T
            ' codes 1..3. Any other value leaves the three images unchanged.
            Select Case Hmach(ano).scaleP_sel
                Case 0
                    .cmd_noP.ImageKey = "button_yellow"
                    .cmd_Pabs.ImageKey = "button_unsel"
                    .cmd_dPdt.ImageKey = "button_unsel"
                Case 4
                    .cmd_noP.ImageKey = "button_unsel"
                    .cmd_Pabs.ImageKey = bkey
                    .cmd_dPdt.ImageKey = "button_unsel"
                Case 5
                    .cmd_noP.ImageKey = "button_unsel"
                    .cmd_Pabs.ImageKey = "button_unsel"
                    .cmd_dPdt.ImageKey = bkey
            End Select

            ' The min/max buttons are hidden while no scale is selected (code 0). The pressure
            ' ones also need press_exists.
            .cmd_scale_Tmax.Visible = Hmach(ano).scaleT_sel > 0
            .cmd_scale_Tmin.Visible = Hmach(ano).scaleT_sel > 0
            .cmd_scale_Pmax.Visible = Hmach(ano).scaleP_sel > 0 And Hmach(work_Ano).press_exists
            .cmd_scale_Pmin.Visible = Hmach(ano).scaleP_sel > 0 And Hmach(work_Ano).press_exists

            If Hmach(ano).date_time = showDate Then
                .cmd_DateTime.Text = "date"
            Else
                .cmd_DateTime.Text = "time"
            End If
        End With

    End Sub

    ''' <summary>
    ''' Redraws the whole screen graph (slot 0) from the state in Hmach(work_Ano). It runs clear, T
    ''' scale, P scale, time sections and curves, then either the part rectangle (Over) or the notes
    ''' (Part), and finally shows the bitmaps.
    ''' </summary>
    Public Sub Refresh_Graph()

        Dim ano As Integer
        Dim start_pos As Integer
        Dim i As Integer
        Dim grsel As Integer
        Dim pmin_x As Double
        Dim pmax_x As Double
        Dim pmin_y As Double
        Dim pmax_y As Double

        ano = work_Ano

        On Error Resume Next

        ' The flag is cleared before the state and tool checks, so a redraw skipped by them is not
        ' kept pending through this flag.
        do_refresh_Graph = False

        ' Check Graph status
        Select Case m_state
            Case m_Refresh, m_Rectang, m_PartMove
                Exit Sub
        End Select

        Select Case m_tool
            Case t_YX1, t_YX2
                Exit Sub
            Case t_note1, t_note2
                Exit Sub
            Case t_diff1, t_diff2, t_diff3
                Exit Sub
        End Select

        ' Example: loop_no 0 with last_rec 3000 gives 3000; last_rec 500 gives 720, so the axis
        ' spans at least 720 records; any loop_no above 0 gives 7200, the full ring.
        If Hmach(ano).loop_no = 0 And Hmach(ano).last_rec < 720 Then
            Xnmax(ano) = 720          ' Records must be at least 720
        ElseIf Hmach(ano).loop_no = 0 And Hmach(ano).last_rec < 7200 Then
            Xnmax(ano) = Hmach(ano).last_rec
        Else
            Xnmax(ano) = 7200         ' 2 hours with 1 record per second
        End If

        ' All four screen bitmaps are cleared first. The scale calls below also draw horizontal
        ' grid lines into CurveGrf(0), so they must run before the curves, which are drawn over
        ' the grid.
        TscaleGrf(0).Clear(cToolPanel)
        PscaleGrf(0).Clear(cToolPanel)
        CurveGrf(0).Clear(Color.White)
        TimeGrf(0).Clear(cToolPanel)

        m_state = m_Refresh

        With S8_WORK
            ' The button captions are passed as stext; on the screen path Draw_Yscale draws only
            ' ticks, labels, grid and the axis line.
            Select Case Hmach(ano).scaleT_sel
                Case 1
                    Draw_Yscale(Hmach(ano).view_sel, True, 1, .cmd_Tabs.Text)
                Case 2
                    Draw_Yscale(Hmach(ano).view_sel, True, 2, .cmd_trel.Text)
                Case 3
                    Draw_Yscale(Hmach(ano).view_sel, True, 3, .cmd_dTdt.Text)
                Case 0
                    Draw_Yscale(Hmach(ano).view_sel, True, 0)
            End Select

            Select Case Hmach(ano).scaleP_sel
                Case 4
                    Draw_Yscale(Hmach(ano).view_sel, 0, 4, .cmd_Pabs.Text)
                Case 5
                    Draw_Yscale(Hmach(ano).view_sel, 0, 5, .cmd_dPdt.Text)
                Case 0
                    Draw_Yscale(Hmach(ano).view_sel, 0, 0)
            End Select

            ' With RecMode 0 nothing is plotted, and only the cleared bitmaps are shown.
            If Hmach(ano).RecMode <> 0 Then
                Draw_Xscale_sections(Hmach(ano).view_sel)

                ' Draw curves for every item selected
                For i = 0 To t_YX1
                    ' Items 0 to 31 are tried (t_YX1 is 31); items with itype 0 are skipped.
                    If Hitem(ano, i).itype <> 0 Then
                        Draw_Curve(i, Hmach(ano).view_sel, Hmach(ano).scaleT_sel, Hmach(ano).scaleP_sel)
                    End If
                Next
            Else
                .picCurve.Image = CurveBmp(0)
                .picTime.Image = TimeBmp(0)
            End If

            'Draw control element
            If Hmach(ano).view_sel = Over Then
                ' The X edges come from part_Xmin/part_Xmax and the Y edges from the part window
                ' of the part_sel scale. percent_to_y puts part_Ymin at the lower pixel edge; e.g.
                ' on a picture 801 wide, part_Xmin 25 gives m_X1 = 200.
                FirstPoint = False
                i = Hmach(ano).part_sel
                m_X1 = percent_to_x(.picCurve, Hmach(ano).part_Xmin)
                m_X2 = percent_to_x(.picCurve, Hmach(ano).part_Xmax)
                m_Y1 = percent_to_y(.picCurve, Hscal(ano, i).part_Ymin)
                m_Y2 = percent_to_y(.picCurve, Hscal(ano, i).part_Ymax)

                Crect(0).X = m_X1
                Crect(0).Y = m_Y1
                Crect(1).X = m_X1
                Crect(1).Y = m_Y2
                Crect(2).X = m_X2
                Crect(2).Y = m_Y2
                Crect(3).X = m_X2
                Crect(3).Y = m_Y1
                Crect(4).X = m_X1
                Crect(4).Y = m_Y1

                rect_pen.DashStyle = Drawing.Drawing2D.DashStyle.Dash
                CurveGrf(0).DrawLines(rect_pen, Crect)
            Else

                '   Draw active notes
                For i = 0 To 49
                    ' Only the 50 note slots with tool above 0 are drawn, and only when their
                    ' nscale equals the selected T or P scale.
                    If Hnote(ano, i).tool > 0 Then
                        If Hnote(ano, i).nscale = Hmach(ano).scaleP_sel Or Hnote(ano, i).nscale = Hmach(ano).scaleT_sel Then
                            Draw_Note(i)
                        End If
                    End If
                Next
            End If

            .picCurve.Image = CurveBmp(0)
            .picCurve.Visible = True
            .picTime.Image = TimeBmp(0)
            .picTime.Visible = True
            ' The state returns to m_Idle here, after which Refresh_Graph accepts new redraws.
            m_state = m_Idle
        End With

    End Sub

    ''' <summary>
    ''' Repeats the Refresh_Graph sequence into the print slot (1) on a white background. It takes
    ''' the view and scales as arguments instead of reading them from Hmach, passes print = True to
    ''' each drawer, and leaves m_state and do_refresh_Graph untouched.
    ''' </summary>
    Public Sub Refresh_Graph_Print(ByVal view As Int16, ByVal scaleT As Int16, ByVal scaleP As Int16)

        Dim ano As Integer
        Dim start_pos As Integer
        Dim i As Integer
        Dim j As Integer
        Dim grsel As Integer
        Dim width As Integer
        Dim height As Integer

        ano = work_Ano

        On Error Resume Next

        'Set Xnmax(ano)
        If Hmach(ano).loop_no = 0 And Hmach(ano).last_rec < 720 Then
            Xnmax(ano) = 720          ' Records must be at least 720
        ElseIf Hmach(ano).loop_no = 0 And Hmach(ano).last_rec < 7200 Then
            Xnmax(ano) = Hmach(ano).last_rec
        Else
            Xnmax(ano) = 7200         ' 2 hours with 1 record per second
        End If

        TimeGrf(1).Clear(white)
        CurveGrf(1).Clear(white)
        TscaleGrf(1).Clear(white)
        PscaleGrf(1).Clear(white)

        With S8_WORK
            Select Case scaleT
                Case 1
                    Draw_Yscale(view, True, 1, .cmd_Tabs.Text, 1)
                Case 2
                    Draw_Yscale(view, True, 2, .cmd_trel.Text, 1)
                Case 3
                    Draw_Yscale(view, True, 3, .cmd_dTdt.Text, 1)
                Case 0
                    Draw_Yscale(view, True, 0, , 1)
            End Select

            Select Case scaleP
                Case 4
                    Draw_Yscale(view, 0, 4, .cmd_Pabs.Text, 1)
                Case 5
                    Draw_Yscale(view, 0, 5, .cmd_dPdt.Text, 1)
                Case 0
                    Draw_Yscale(view, 0, 0, , 1)
            End Select

            If Hmach(ano).RecMode <> 0 Then
                Draw_Xscale_sections(view, 1)

                ' Draw curves for every item selected

                For i = 0 To t_YX1
                    If Hitem(ano, i).itype <> 0 Then
                        Draw_Curve(i, view, scaleT, scaleP, 1)
                    End If
                Next i
            End If

            If view = Over Then
                m_X1 = percent_to_x(.picCurve_print, Hmach(ano).part_Xmin)
                m_X2 = percent_to_x(.picCurve_print, Hmach(ano).part_Xmax)
                ' The print rectangle uses the part window of the scale selected for reading
                ' (part_sel).
                m_Y1 = percent_to_y(.picCurve_print, Hscal(ano, Hmach(ano).part_sel).part_Ymin)
                m_Y2 = percent_to_y(.picCurve_print, Hscal(ano, Hmach(ano).part_sel).part_Ymax)

                Crect(0).X = m_X1
                Crect(0).Y = m_Y1
                Crect(1).X = m_X1
                Crect(1).Y = m_Y2
                Crect(2).X = m_X2
                Crect(2).Y = m_Y2
                Crect(3).X = m_X2
                Crect(3).Y = m_Y1
                Crect(4).X = m_X1
                Crect(4).Y = m_Y1

                rect_pen.DashStyle = DashStyle.Dash
                CurveGrf(1).DrawLines(rect_pen, Crect)
            Else
                '   Draw active notes

                For i = 0 To 49
                    If Hnote(ano, i).tool > 0 Then
                        If Hnote(ano, i).nscale = scaleP Or Hnote(ano, i).nscale = scaleT Then
                            Draw_Note(i, 1)
                        End If
                    End If
                Next
            End If

            ' Top and bottom frame lines across the print curve bitmap. Using Height - 1 keeps the
            ' bottom line inside the bitmap.
            width = CurveBmp(1).Width
            height = CurveBmp(1).Height - 1
            CurveGrf(1).DrawLine(scale_pen, 0, 0, width, 0)
            CurveGrf(1).DrawLine(scale_pen, 0, height, width, height)

            .picCurve_print.Image = CurveBmp(1)
            .picTime_print.Image = TimeBmp(1)
        End With

    End Sub

    ''' <summary>
    ''' Converts a mouse position ex, ey on img into a value and a record, and shows both in lbl
    ''' just above the cursor. It always maps through the part window of the part_sel scale and of
    ''' the X axis, the same mapping Get_pX and Get_pY use.
    ''' </summary>
    Public Sub Show_XY(ByRef img As PictureBox, ByRef lbl As Label, ByVal ex As Integer, ByVal ey As Integer)

        ' Berechnet den Ort von X und Y und schreibt die Werte in LbXY

        Dim i As Integer, start_crec As Integer, s As String, s1 As String
        Dim ColMean As Integer, xstr As Single, t As Single, x As Single, x1 As Single, x2 As Single
        Dim ystr As Single
        Dim ymaxstr As Single, yminstr As Single, y1 As Single, y2 As Single
        Dim d As Date, ano As Integer
        Dim ano_hist As Integer

        On Error Resume Next

        ano = work_Ano

        img.Cursor = Cursors.Cross
        'Compute the real x-value (number of the record in CRec)
        xstr = x_to_percent(img, ex)

        ' Compute y-value
        ystr = y_to_percent(img, ey)
        i = Hmach(ano).part_sel
        ymaxstr = Hscal(ano, i).scYmax
        yminstr = Hscal(ano, i).scYmin
        ' Scale 2 is made symmetric around zero, e.g. scYmax 30 and scYmin -10 become +20 and -20,
        ' matching how Draw_Yscale and Draw_Curve draw it.
        If i = 2 Then 'Graphics for working diff
            ymaxstr = (Math.Abs(ymaxstr) + Math.Abs(yminstr)) / 2
            yminstr = -ymaxstr
        End If
        ' y1 is the value at the top of the part window and y2 the value at the bottom, and t is
        ' interpolated between them. Example: scale 0..200 with part 20..60 gives y2 = 40 and y1 =
        ' 120, so a cursor at 25 percent height reads t = 60.
        y1 = yminstr + (ymaxstr - yminstr) * Hscal(ano, i).part_Ymax / Ynmax
        y2 = yminstr + (ymaxstr - yminstr) * Hscal(ano, i).part_Ymin / Ynmax
        t = y2 + ystr * (y1 - y2) / 100

        ' Record number under the cursor. Example: Xnmax 7200 and part 25..50 give x1 = 1800.75
        ' and x2 = 3600.5; at 50 percent width x = 2700.625, which becomes start_crec 2701.
        x1 = 1 + (Xnmax(ano) - 1) * Hmach(ano).part_Xmin / 100
        x2 = 1 + (Xnmax(ano) - 1) * Hmach(ano).part_Xmax / 100
        x = x1 + xstr * (x2 - x1) / 100
        start_crec = x
        ' In ring mode index 1 is the record after last_rec, so the index is shifted and wrapped
        ' past 7200, e.g. 2701 + 5000 = 7701 becomes 501. The result is then clamped to 1..Xnmax.
        If Hmach(ano).loop_no > 0 Then
            start_crec = start_crec + Hmach(ano).last_rec
            If start_crec > 7200 Then start_crec = start_crec - 7200
        End If
        If start_crec < 1 Then start_crec = 1
        If start_crec > Xnmax(ano) Then start_crec = Xnmax(ano)

        ' For scale 2 the bracket shows the absolute value, i.e. the difference plus the mean of
        ' the reference item myRef. The other scales append the record's date, but only when that
        ' date is not earlier than init_date.
        Select Case i
            Case 2  'diff working
                ColMean = Hitem(ano, Hmach(ano).myRef).icrec
                s1 = Format(t + CRec(ano, start_crec).vMean(ColMean), "####0")
            Case Else
                d = CRec(ano, start_crec).csDate
                If CRec(ano, start_crec).csDate >= Hmach(ano).init_date Then
                    s1 = " / " & Conv_Date_Text(CRec(ano, start_crec).csDate, Hmach(ano).init_date, Hmach(ano).date_time)
                Else
                    s1 = ""
                End If
        End Select

        ' The number of decimals falls as the magnitude grows: 0.1234 shows "0.123", 12.345 shows
        ' "12.3" and 250.7 shows "251".
        If Math.Abs(t) < 1 Then
            s = Format(t, "###0.000")
        ElseIf Math.Abs(t) < 10 Then
            s = Format(t, "###0.00")
        ElseIf Math.Abs(t) < 100 Then
            s = Format(t, "###0.0")
        Else
            s = Format(t, "####0")
        End If

        ' Adds the unit of the scale, e.g. "3.50°C (215°C)" for scale 2. Any other part_sel keeps
        ' only the date part in s1, without the value.
        Select Case i
            Case 1
                s1 = s & "°C" & s1
            Case 4
                s1 = s & " bar" & s1
            Case 3
                s1 = s & "°C/s" & s1
            Case 5
                s1 = s & " bar/s" & s1
            Case 2
                s1 = s & "°C (" & s1 & "°C)"
        End Select

        ' The label is centred horizontally on the cursor, with its bottom 12 pixels above it.
        lbl.Text = s1
        lbl.Top = ey + img.Top - lbl.Height - 12
        lbl.Left = ex + img.Left - lbl.Width \ 2
        lbl.Visible = True
        lbl.BringToFront()

    End Sub

    ''' <summary>
    ''' Shows the text stored in the first free note slot at the cursor, placed the same way as
    ''' Show_XY. The label is left unchanged when all 50 slots are in use.
    ''' </summary>
    Public Sub Show_text(ByRef img As PictureBox, ByRef lbl As Label, ByVal ex As Integer, ByVal ey As Integer)

        Dim note_no As Integer

        On Error Resume Next

        note_no = next_free_note()

        If note_no >= 0 Then
            lbl.Text = Hnote(work_Ano, note_no).ntext
            lbl.Top = ey + img.Top - lbl.Height - 12
            lbl.Left = ex + img.Left - lbl.Width \ 2
            lbl.Visible = True
            lbl.BringToFront()
        End If

    End Sub

    ''' <summary>
    ''' Returns the lowest index 0..49 whose tool is 0, or -1 when every slot is in use.
    ''' </summary>
    Public Function next_free_note() As Integer

        Dim i As Integer, no As Integer

        next_free_note = -1
        For i = 0 To 49
            If Hnote(work_Ano, i).tool = 0 Then
                next_free_note = i
                Exit Function
            End If
        Next i

    End Function

    ''' <summary>
    ''' Converts a pixel x on picCurve into the date of the record under it, through the part
    ''' window. It also rewrites Xnmax(ano) with the same rule as Refresh_Graph. Here the clamp to
    ''' 1..Xnmax comes before the ring shift.
    ''' </summary>
    Public Function Get_pX(ByVal nX As Single) As Date
        Dim ano As Integer

        ' Berechnet den Ort von X und Y und schreibt die Werte in LbXY

        Dim i As Integer, start_crec As Integer, x As Single, x1 As Single, x2 As Single

        ano = work_Ano

        On Error Resume Next

        With S8_WORK
            'Compute the real x-value (number of the record in CRec)
            x = x_to_percent(.picCurve, nX)
        End With

        If Hmach(ano).loop_no = 0 And Hmach(ano).last_rec < 720 Then
            Xnmax(ano) = 720      ' Records must be at least 720
        ElseIf Hmach(ano).loop_no = 0 And Hmach(ano).last_rec < 7200 Then
            Xnmax(ano) = Hmach(ano).last_rec
        Else
            Xnmax(ano) = 7200         ' 2 hours with 1 record per second
        End If
        ' Same part window mapping as Show_XY, e.g. part 25..50 of 7200 records at 50 percent
        ' width gives record 2701 before the ring shift.
        x1 = 1 + (Xnmax(ano) - 1) * Hmach(ano).part_Xmin / 100
        x2 = 1 + (Xnmax(ano) - 1) * Hmach(ano).part_Xmax / 100
        start_crec = x1 + x * (x2 - x1) / 100
        If start_crec < 1 Then start_crec = 1
        If start_crec > Xnmax(ano) Then start_crec = Xnmax(ano)
        If Hmach(ano).loop_no > 0 Then
            start_crec = start_crec + Hmach(ano).last_rec
            If start_crec > 7200 Then start_crec = start_crec - 7200
        End If

        Get_pX = CRec(ano, start_crec).csDate

    End Function
    ''' <summary>
    ''' Converts a pixel y on picCurve into a value on the part_sel scale, using the same
    ''' interpolation as Show_XY.
    ''' </summary>
    Public Function Get_pY(ByVal nY As Single) As Single
        Dim ano As Integer
        ' Berechnet den Ort von X und Y und schreibt die Werte in LbXY

        Dim i As Integer, start_crec As Integer, y As Single, y1 As Single, y2 As Single
        Dim ymaxstr As Single, yminstr As Single

        ano = work_Ano

        On Error Resume Next

        i = Hmach(ano).part_sel
        ymaxstr = Hscal(ano, i).scYmax
        yminstr = Hscal(ano, i).scYmin
        If i = 2 Then 'Graphics for working diff
            ymaxstr = (Math.Abs(ymaxstr) + Math.Abs(yminstr)) / 2
            yminstr = -ymaxstr
        End If

        With S8_WORK
            'Compute the real y-value
            y = y_to_percent(.picCurve, nY)
        End With

        ' y1 is the value at the top of the part window and y2 at the bottom; at 50 percent height
        ' the result is midway between them.
        y1 = yminstr + (ymaxstr - yminstr) * Hscal(ano, i).part_Ymax / Ynmax
        y2 = yminstr + (ymaxstr - yminstr) * Hscal(ano, i).part_Ymin / Ynmax

        Get_pY = y2 + y * (y1 - y2) / 100

    End Function

    ''' <summary>
    ''' Draws one vertical scale: it clears the scale bitmap, picks a tick step, and draws labels,
    ''' ticks and matching horizontal grid lines into the curve bitmap, then the axis line. With
    ''' Tside the T picture is used, with labels right-aligned at 80 percent and ticks from 87 to
    ''' 100; otherwise the P picture, with labels left-aligned at 20 percent and ticks from 0 to 13.
    ''' grsel 0 draws only the axis line. It leaves the drawn limits in the module fields ymin/ymax.
    ''' </summary>
    Public Sub Draw_Yscale(ByVal view As Int16, ByVal Tside As Boolean, ByVal grsel As Int32, Optional ByVal stext As String = "", Optional ByVal print As Boolean = False)

        Dim ano As Integer
        Dim dy As Single, y_min As Single, y_max As Single, y_p As Single
        Dim value As String, y As Single, x As String

        On Error Resume Next

        ano = work_Ano

        'clear scale
        With S8_WORK
            If print Then
                If Tside Then
                    TscaleGrf(1).Clear(Color.White)
                Else
                    PscaleGrf(1).Clear(Color.White)
                End If
            Else
                If Tside Then
                    TscaleGrf(0).Clear(cToolPanel)
                Else
                    PscaleGrf(0).Clear(cToolPanel)
                End If
            End If

            If grsel > 0 Then

                ' get limits
                Ysmax = Hscal(ano, grsel).scYmax
                Ysmin = Hscal(ano, grsel).scYmin
                If grsel = 2 Then    'graphics for working diff
                    Ysmax = (Math.Abs(Ysmax) + Math.Abs(Ysmin)) / 2
                    Ysmin = -Ysmax
                End If
                If view = Over Then
                    ymax = Ysmax
                    ymin = Ysmin
                Else
                    Ypmin = Hscal(ano, grsel).part_Ymin
                    Ypmax = Hscal(ano, grsel).part_Ymax
                    ' A part window narrower than one percent unit returns before any tick or axis
                    ' line is drawn.
                    If Ypmax - Ypmin < 1 Then Exit Sub

                    ' Example: scale 0..200 with part 20..60 gives ymin 40 and ymax 120.
                    ymax = Ysmin + (Ysmax - Ysmin) * Ypmax / Ynmax
                    ymin = Ysmin + (Ysmax - Ysmin) * Ypmin / Ynmax
                End If

                ' The step grows in 1-2-5 stages with the drawn range, giving about 4 to 10 steps;
                ' a range of 80 falls in the band of 50 or more, so dy = 10.
                Select Case Math.Abs(ymax - ymin)
                    Case Is >= 100000
                        dy = 20000
                    Case Is >= 50000
                        dy = 10000
                    Case Is >= 20000
                        dy = 5000
                    Case Is >= 10000
                        dy = 2000
                    Case Is >= 5000
                        dy = 1000
                    Case Is >= 2000
                        dy = 500
                    Case Is >= 1000
                        dy = 200
                    Case Is >= 500
                        dy = 100
                    Case Is >= 200
                        dy = 50
                    Case Is >= 100
                        dy = 20
                    Case Is >= 50
                        dy = 10
                    Case Is >= 20
                        dy = 5
                    Case Is >= 10
                        dy = 2
                    Case Is >= 5
                        dy = 1
                    Case Is >= 2
                        dy = 0.5
                    Case Is >= 1
                        dy = 0.2
                    Case Is >= 0.5
                        dy = 0.1
                    Case Is >= 0.2
                        dy = 0.05
                    Case Is >= 0.1
                        dy = 0.02
                    Case Else
                        dy = 0.01
                End Select

                ' Labels are kept only inside a margin of 2 percent at the bottom and 8 percent at
                ' the top. For 40..120 this gives 41.6..113.6, so the labels are 50, 60 ... 110.
                y_max = CSng(ymax - (0.08 * (ymax - ymin)))
                y_min = CSng(ymin + (0.02 * (ymax - ymin)))

                ' Values start at -100 * dy and rise in steps of dy, so labels fall on multiples
                ' of dy; values below -100 * dy never get a label.
                For y_p = -100 * dy To ymax Step dy
                    If y_p > y_min And y_p < y_max Then

                        ' The decimals follow the step: integers for dy of 1 or more, one decimal
                        ' down to 0.1, two below that.
                        If dy >= 1 Then
                            value = Format(y_p, "####0")
                        ElseIf dy >= 0.1 Then
                            value = Format(y_p, "##0.0")
                        Else
                            value = Format(y_p, "##0.00")
                        End If

                        ' Converts the value to percent height for the percent-based helpers, e.g.
                        ' 80 on 40..120 gives 50.
                        y = 100 * (y_p - ymin) / (ymax - ymin)
                        If print Then
                            'grid with background colour (Color_Off)
                            Draw_Line(S8_WORK.picCurve_print, CurveGrf(1), 0, y, 100, y, grid_pen)   'Grid horizontal
                            If Tside Then
                                Draw_Text_Print(S8_WORK.picScaleT_print, TscaleGrf(1), CStr(value), 1, 80, y, 0, scale_bru)  ' Text Scale
                                Draw_Line(S8_WORK.picScaleT_print, TscaleGrf(1), 87, y, 100, y, scale_pen)     ' ticks Scale
                            Else
                                Draw_Text_Print(S8_WORK.picScaleP_print, PscaleGrf(1), CStr(value), 0, 20, y, 0, scale_bru) ' Text Scale
                                Draw_Line(S8_WORK.picScaleP_print, PscaleGrf(1), 0, y, 13, y, scale_pen)       ' ticks Scale
                            End If
                        Else
                            'grid with background colour (Color_Off)
                            Draw_Line(S8_WORK.picCurve, CurveGrf(0), 0, y, 100, y, grid_pen)   'Grid horizontal
                            If Tside Then
                                Draw_Text(S8_WORK.picScaleT, TscaleGrf(0), CStr(value), 1, 80, y, scale_bru)  ' Text Scale
                                Draw_Line(S8_WORK.picScaleT, TscaleGrf(0), 87, y, 100, y, scale_pen)     ' ticks Scale
                            Else
                                Draw_Text(S8_WORK.picScaleP, PscaleGrf(0), CStr(value), 0, 20, y, scale_bru) ' Text Scale
                                Draw_Line(S8_WORK.picScaleP, PscaleGrf(0), 0, y, 13, y, scale_pen)       ' ticks Scale
                            End If
                        End If   ' print

                    End If
                Next
            End If     ' grsel

            ' In print mode the caption stext is written in bold near the top (98 percent), and
            ' the axis line is drawn on the edge facing the curve: 100 percent for T, 0 for P.
            If print Then
                .picCurve_print.Image = CurveBmp(1)

                If Tside Then
                    Draw_Text_Print(S8_WORK.picScaleT_print, TscaleGrf(1), stext, 1, 80, 98, 1, scale_bru)  ' Text Time_Scale
                    Draw_Line(S8_WORK.picScaleT_print, TscaleGrf(1), 100, 0, 100, 100, time_pen)   ' Line Time_Scale
                    .picScaleT_print.Image = TscaleBmp(1)
                Else
                    Draw_Text_Print(S8_WORK.picScaleP_print, PscaleGrf(1), stext, 0, 20, 98, 1, scale_bru)  ' Text Time_Scale
                    Draw_Line(S8_WORK.picScaleP_print, PscaleGrf(1), 0, 0, 0, 100, time_pen)      ' Line Time_Scale
                    .picScaleP_print.Image = PscaleBmp(1)
                End If

            Else
                'Draw vertical line
                If Tside Then
                    Draw_Line(S8_WORK.picScaleT, TscaleGrf(0), 100, 0, 100, 100, time_pen)
                    .picScaleT.Image = TscaleBmp(0)
                    .picScaleT.Visible = True
                Else
                    Draw_Line(S8_WORK.picScaleP, PscaleGrf(0), 0, 0, 0, 100, time_pen)
                    .picScaleP.Image = PscaleBmp(0)
                    .picScaleP.Visible = True
                End If
            End If
        End With

    End Sub

    ''' <summary>
    ''' Plots one item ci as a polyline over the current X range. The item type picks the scale and
    ''' data column, each record index maps to a pixel, and consecutive valid points are joined.
    ''' Only runs of records whose csType is 2 are connected, so the curve breaks wherever that
    ''' condition fails.
    ''' </summary>
    Public Sub Draw_Curve(ByVal ci As Int32, ByVal view As Int16, ByVal scaleT As Int16, ByVal scaleP As Int16, Optional ByVal print As Boolean = False)

        Dim ano As Integer
        Dim col As Integer, ColMean As Integer, irec As Integer, ip As Integer, Start_CRecr As Integer
        Dim ip_rec As Integer
        Dim row As Integer, orow As Integer, width As Integer, height As Integer, did_part As Boolean
        Dim x_cur As Integer, x As Single, y As Single, FirstX As Integer, startYmax As Single, startYmin As Single
        Dim ismean As Boolean
        Dim ip_ok As Boolean
        Dim do_signs As Integer
        Dim pX(1) As PointF
        Dim csType As Integer

        ano = work_Ano

        On Error Resume Next

        ' do not draw invisible curves
        If Hitem(ano, ci).scolor = CuNone Then Exit Sub

        ' Determine curve type and column
        ismean = False
        ' The column code chooses what is read: 1 reads vMax, 11 reads vMax minus the reference
        ' item's mean, 20 reads vdYdt. Items with itype 4 follow scaleP and all others follow
        ' scaleT; a matching scale of 0 leaves col at 0, and the routine returns below.
        col = 0
        If Hitem(ano, ci).itype = 4 Then  ' Pressure
            Select Case scaleP
                Case 4  ' Absolute
                    Ysmax = Hscal(ano, 4).scYmax
                    Ysmin = Hscal(ano, 4).scYmin
                    Ypmin = Hscal(ano, 4).part_Ymin
                    Ypmax = Hscal(ano, 4).part_Ymax
                    col = 1
                Case 5  ' Gradient
                    Ysmax = Hscal(ano, 5).scYmax
                    Ysmin = Hscal(ano, 5).scYmin
                    Ypmin = Hscal(ano, 5).part_Ymin
                    Ypmax = Hscal(ano, 5).part_Ymax
                    col = 20
            End Select
        Else  ' Temperature
            Select Case scaleT
                Case 1  ' absolute
                    Ysmax = Hscal(ano, 1).scYmax
                    Ysmin = Hscal(ano, 1).scYmin
                    Ypmin = Hscal(ano, 1).part_Ymin
                    Ypmax = Hscal(ano, 1).part_Ymax
                    col = 1
                Case 2  ' diff ref
                    Ysmax = Hscal(ano, 2).scYmax
                    Ysmin = Hscal(ano, 2).scYmin
                    Ypmin = Hscal(ano, 2).part_Ymin
                    Ypmax = Hscal(ano, 2).part_Ymax
                    col = 11
                    ismean = True
                Case 3  ' diff time
                    Ysmax = Hscal(ano, 3).scYmax
                    Ysmin = Hscal(ano, 3).scYmin
                    Ypmin = Hscal(ano, 3).part_Ymin
                    Ypmax = Hscal(ano, 3).part_Ymax
                    col = 20
            End Select
        End If

        ' errors ???
        If Ypmax - Ypmin < 1 Then Exit Sub
        If col = 0 Then Exit Sub

        ' Scale 2 is symmetric, as in Draw_Yscale, so curve and scale labels agree.
        If ismean Then
            'Adjust Lower and Upper limits for Working Diff
            Ysmax = (Math.Abs(Ysmax) + Math.Abs(Ysmin)) / 2
            Ysmin = -Ysmax
        End If

        ' set curve colour
        curve_pen.Color = ColorTranslator.FromOle(Hitem(ano, ci).scolor)
        curve_pen.DashStyle = DashStyle.Solid

        ' set scale
        If view = Over Then
            ' Over walks record indexes 1..Xnmax with the full scale.
            Xpmin = 1
            Xpmax = Xnmax(ano)
            ymin = Ysmin
            ymax = Ysmax
        Else
            ' Part walks only the part window. Example: Xnmax 7200 with part 25..50 gives
            ' 1800.75..3600.5; scale 0..200 with Y part 20..60 gives ymin 40 and ymax 120.
            Xpmin = 1 + (Xnmax(ano) - 1) * Hmach(ano).part_Xmin / 100
            Xpmax = 1 + (Xnmax(ano) - 1) * Hmach(ano).part_Xmax / 100
            ymax = Ysmin + (Ysmax - Ysmin) * Ypmax / Ynmax
            ymin = Ysmin + (Ysmax - Ysmin) * Ypmin / Ynmax
        End If
        ' An X window under one record wide returns without drawing.
        If Xpmax - Xpmin < 1 Then Exit Sub

        ' select view and reads access information
        If print Then
            height = S8_WORK.picCurve_print.Height - 1
            width = S8_WORK.picCurve_print.Width - 1
        Else
            height = S8_WORK.picCurve.Height - 1
            width = S8_WORK.picCurve.Width - 1
        End If

        ' irec is this item's data column and ColMean the reference item's column. A negative
        ' value in either means there is nothing to plot.
        irec = Hitem(ano, ci).icrec
        ColMean = Hitem(ano, Hmach(ano).myRef).icrec

        If irec < 0 Or ColMean < 0 Then Exit Sub

        do_signs = (Xpmax - Xpmin) / 1440
        If do_signs < 1 Then do_signs = 1
        do_signs = 1
        x_cur = 0
        ' orow is last_rec. It serves both as the ring offset and, when loop_no is 0, as the last
        ' index walked (see the Exit For at the end of the loop).
        orow = Hmach(ano).last_rec
        ip_ok = False

        For ip = Xpmin To Xpmax
            ' There must be an ip rec between 1 and Xnmax

            If Hmach(ano).loop_no = 0 Then
                ip_rec = ip
            Else
                ' In ring mode index 1 maps to the record after last_rec, wrapping past 7200, e.g.
                ' 3000 + 5000 = 8000 becomes 800.
                ip_rec = ip + orow   ' orow is the last readed record before the loop
                If ip_rec > 7200 Then ip_rec = ip_rec - 7200
            End If

            ' only start command and following cycles will be plotted
            did_part = False
            ' A point counts only when the record has csType 2 and the one before it has csType 1
            ' or 2. Any other record sets ip_ok to False, which breaks the line.
            If ((CRec(ano, ip_rec - 1).csType = 1 And CRec(ano, ip_rec).csType = 2) Or (CRec(ano, ip_rec - 1).csType = 2 And CRec(ano, ip_rec).csType = 2)) Then
                did_part = True
            End If

            If did_part And ymax <> ymin Then
                ' The value is turned into a pixel row with height * (ymax - v) / (ymax - ymin):
                ' ymax maps to 0 and ymin to height. E.g. height 399 on 40..120 puts 80 at row
                ' 199.5.
                Select Case col
                    Case 1    ' Temperature Max
                        startYmax = CRec(ano, ip_rec).vMax(irec)
                    Case 2    ' Temperature Mean
                        startYmax = CRec(ano, ip_rec).vMean(irec)
                    Case 3    ' Pressure absolute
                        startYmax = CRec(ano, ip_rec).vMean(irec)
                    Case 11   ' Diff Ref Max
                        startYmax = CRec(ano, ip_rec).vMax(irec) - CRec(ano, ip_rec).vMean(ColMean)
                    Case 12   ' Diff Ref Mean
                        startYmax = CRec(ano, ip_rec).vMean(irec) - CRec(ano, ip_rec).vMean(ColMean)
                    Case 13   ' Diff Ref Min  not used
                        startYmax = CRec(ano, ip_rec).vMean(irec) - CRec(ano, ip_rec).vMean(ColMean)
                    Case 20   ' Pressure changes
                        startYmax = CRec(ano, ip_rec).vdYdt(irec)
                    Case Else
                        startYmax = 0
                End Select
                ' found new graphic point
                y = height * (ymax - startYmax) / (ymax - ymin)

                ' In Over the x value is the index itself. In Part the window is stretched to
                ' 1..Xnmax: with Xpmin 1800.75 and Xpmax 3600.5, ip 2700 gives about 3598, and on
                ' a width of 800 the pixel is 800 * 3598 / 7200, about 400.
                If view = Over Then
                    x = ip   'x is the real recordnumber
                Else
                    x = 1 + (Xnmax(ano) - 1) * (ip - Xpmin) / (Xpmax - Xpmin)
                End If

                'Draw curve deleting the vanishing signal
                x_cur = x_cur + 1

                If x_cur >= do_signs Then
                    x_cur = 0
                    ' Records whose value is -32768 are not plotted and leave the previous point
                    ' in place.
                    If startYmax <> -32768 Then
                        ' pX(1) moves to pX(0) and the new point becomes pX(1). A segment is drawn
                        ' only when ip_ok says the previous point belongs to the same run; the
                        ' first point of a run only sets ip_ok.
                        pX(0).X = pX(1).X
                        pX(0).Y = pX(1).Y
                        pX(1).X = width * x / Xnmax(ano)
                        pX(1).Y = y
                        ' The negated comparison is True for NaN as well as for positive infinity,
                        ' so a segment with such a coordinate is not drawn.
                        If Not (pX(0).Y < Single.MaxValue) Then
                            ip_ok = False
                        End If
                        If Not (pX(1).Y < Single.MaxValue) Then
                            ip_ok = False
                        End If
                        If ip_ok Then
                            If print Then
                                CurveGrf(1).DrawLines(curve_pen, pX)
                            Else
                                CurveGrf(0).DrawLines(curve_pen, pX)
                            End If
                        End If
                        ip_ok = True
                    End If
                End If
            Else
                ' Not first point of cycle
                ip_ok = False
            End If
            ' Without ring mode the data ends at last_rec, so the walk stops there.
            If (ip = orow And Hmach(ano).loop_no = 0) Then Exit For
        Next
    End Sub

    ''' <summary>
    ''' Marks cycle boundaries on the curve bitmap and writes the time labels. The scan runs over
    ''' the X range and draws a grid line where records with csType 1 start a cycle and a solid
    ''' scale line at last_rec. It remembers the first marked record and the end marker, and finally
    ''' writes their dates on the time picture via Conv_Date_Text.
    ''' </summary>
    Public Sub Draw_Xscale_sections(ByVal view As Int16, Optional ByVal print As Boolean = False)

        Dim Date_firstsection As Date = Hmach(work_Ano).init_date
        Dim Date_lastsection As Date
        Dim did_1sttemp As Boolean = False
        Dim date_first As Date = Hmach(work_Ano).init_date
        Dim date_curr As Date = Hmach(work_Ano).init_date
        Dim ip As Integer
        Dim ip_rec As Integer
        Dim last_rec As Integer
        Dim date_text As String
        Dim X_text As Single
        Dim X1start As Single
        Dim X2start As Single
        Dim x_cur As Single
        Dim X1 As Integer
        Dim X2 As Integer
        Dim offset As Integer
        Dim offsetP As Single
        Dim xT_Start As Single   ' Percent of X-axis cycle start
        Dim xT_End As Single     ' Percent of X-axis cycle end
        Dim ano As Integer

        ano = work_Ano

        On Error Resume Next

        last_rec = Hmach(ano).last_rec

        ' x1start represents the % relative size of graphic to indicate the begin of a 
        ' a cycle. x2start represents the percent relative size of the graphic to indicate 
        ' the end of a cycle

        X1start = -2
        ' -2 means no point was found, which the label checks after the loop rely on.
        X2start = -2

        ' Over scans 2..Xnmax-2. Part scans the part window (computed with Xnmax - 2), one record
        ' in from each end.
        If view = Over Then
            X1 = 2
            X2 = Xnmax(ano) - 2
        Else
            xT_Start = 1 + (Xnmax(ano) - 2) * Hmach(ano).part_Xmin / 100
            xT_End = 1 + (Xnmax(ano) - 2) * Hmach(ano).part_Xmax / 100
            If xT_End - xT_Start < 1 Then Exit Sub
            X1 = xT_Start + 1
            X2 = xT_End - 1
        End If

        For ip = X1 To X2
            If Hmach(ano).loop_no = 0 Then
                ip_rec = ip
            Else
                ip_rec = ip + last_rec
                If ip_rec > 7200 Then ip_rec = ip_rec - 7200
            End If
            ' Records are examined at cycle starts, until a first marked point is found, at both
            ' ends of the range and at last_rec; records with csType 0 are passed over by the test
            ' below.
            If CRec(ano, ip_rec).csType = 1 Or did_1sttemp = False Or ip = X1 Or ip = X2 Or (ip = last_rec And Hmach(ano).loop_no = 0) Then

                ' only beginning of times have to be printed
                If CRec(ano, ip_rec).csType <> 0 Then

                    ' if point has been found, then compute percent of x
                    If view = Over Then
                        x_cur = ip   'x is the real recordnumber
                    Else
                        x_cur = 1 + (Xnmax(ano) - 1) * (ip - xT_Start) / (xT_End - xT_Start)
                    End If

                    ' The index becomes percent of the axis: index 1 maps to 0 and Xnmax to 100,
                    ' e.g. 3600 of 7200 gives about 50.
                    x_cur = ((x_cur - 1) * 100) / (Xnmax(ano) - 1)

                    ' plot line of scale and and text on picTime
                    If ip = last_rec Then  'print last record (actual cycle)
                        ' Vertical lines are drawn only between 2 and 98 percent, so none fall on
                        ' the picture edges.
                        If x_cur > 2 And x_cur < 98 Then
                            If print Then
                                Draw_Line(S8_WORK.picCurve_print, CurveGrf(1), x_cur, 0, x_cur, 100, scale_pen)  ' line
                            Else
                                Draw_Line(S8_WORK.picCurve, CurveGrf(0), x_cur, 0, x_cur, 100, scale_pen)  ' line
                            End If
                        End If
                        date_first = CRec(ano, ip_rec).csDate
                        X1start = x_cur
                    Else
                        If x_cur > 2 And x_cur < 98 Then
                            If print Then
                                'grid drawn with color background Color_Off
                                Draw_Line(S8_WORK.picCurve_print, CurveGrf(1), x_cur, 0, x_cur, 100, grid_pen)     ' line
                            Else
                                Draw_Line(S8_WORK.picCurve, CurveGrf(0), x_cur, 0, x_cur, 100, grid_pen)     ' line
                            End If
                        End If
                    End If

                    ' The first marked point gives the left label's date and position; later
                    ' points do not change them.
                    If ip >= X1 Then
                        If did_1sttemp = False Then
                            did_1sttemp = True
                            Date_firstsection = CRec(ano, ip_rec).csDate
                            X2start = x_cur
                        End If
                    End If
                    ' The end of the range provides the right label's date and position,
                    ' overriding a last_rec marker found earlier.
                    If ip = X2 Then
                        ' It hopes that last rec is in the last 2 records
                        date_first = CRec(ano, ip_rec).csDate
                        X1start = x_cur
                    End If
                End If

                If ip = last_rec And Hmach(ano).loop_no = 0 Then Exit For

            End If
        Next

        ' do text for first and last time point
        If print Then

            'Draw line
            Draw_Line(S8_WORK.picCurve_print, CurveGrf(1), 0, 0, 100, 0, scale_pen)   'Line Horizontal
            Draw_Line(S8_WORK.picCurve_print, CurveGrf(1), 0, 100, 100, 100, scale_pen) 'Line Horizontal top

            'Text draw
            offsetP = GetTextWidth(S8_WORK.picTime_print, TimeGrf(1), " ")
            ' The left label shows the first section's date at the left edge, and only when the
            ' end marker lies beyond 30 percent, which keeps the two texts apart.
            If X2start >= -2 And X1start > 30 Then
                date_text = Conv_Date_Text(Date_firstsection, Hmach(ano).init_date, Hmach(ano).date_time)
                Draw_Text(S8_WORK.picTime_print, TimeGrf(1), date_text, 0, offsetP, 50, scale_bru)  ' Text Time
                Draw_Line(S8_WORK.picTime_print, TimeGrf(1), 0, 100, 0, 70, scale_pen)     ' ticks scale
            End If

            ' The right tick sits at X1start, clamped to 100. Its text goes to the right when
            ' X1start is below 60, otherwise it is right-aligned to the left, always one space
            ' width from the tick; e.g. X1start 75 ends the text at 75 - offsetP.
            If X1start > 2 Then
                If X1start > 100 Then X1start = 100
                Draw_Line(S8_WORK.picTime_print, TimeGrf(1), X1start, 100, X1start, 70, scale_pen)      ' ticks scale
                date_text = Conv_Date_Text(date_first, Hmach(ano).init_date, Hmach(ano).date_time)
                If X1start < 60 Then
                    Draw_Text(S8_WORK.picTime_print, TimeGrf(1), date_text, 0, X1start + offsetP, 50, scale_bru)  ' Text Time
                Else
                    Draw_Text(S8_WORK.picTime_print, TimeGrf(1), date_text, 1, X1start - offsetP, 50, scale_bru)  ' Text Time
                End If
            End If
        Else
            ' do text for first and last time point

            offsetP = GetTextWidth(S8_WORK.picTime, TimeGrf(0), " ")
            ' The screen variant uses the same rules as print, with text at 35 percent height and
            ' time_pen for the ticks.
            If X2start >= -2 And X1start > 30 Then
                date_text = Conv_Date_Text(Date_firstsection, Hmach(ano).init_date, Hmach(ano).date_time)
                Draw_Text(S8_WORK.picTime, TimeGrf(0), date_text, 0, offsetP, 35, scale_bru)  ' Text Time
                Draw_Line(S8_WORK.picTime, TimeGrf(0), 0, 100, 0, 70, time_pen)  ' ticks scale
            End If

            If X1start > 2 Then
                If X1start > 100 Then X1start = 100
                Draw_Line(S8_WORK.picTime, TimeGrf(0), X1start, 100, X1start, 70, time_pen)   ' ticks
                date_text = Conv_Date_Text(date_first, Hmach(ano).init_date, Hmach(ano).date_time)
                If X1start < 60 Then
                    Draw_Text(S8_WORK.picTime, TimeGrf(0), date_text, 0, X1start + offsetP, 35, scale_bru)  ' Text Time
                Else
                    Draw_Text(S8_WORK.picTime, TimeGrf(0), date_text, 1, X1start - offsetP, 35, scale_bru)  ' Text Time
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Draws a black cross with arms of 8 pixels around eX, eY into the screen or print curve
    ''' bitmap and reassigns the Image. It draws nothing and returns False when the point lies
    ''' within 9 pixels of an edge, and Draw_Note then skips that note's text.
    ''' </summary>
    Public Function Draw_Cross(ByVal eX As Single, ByVal eY As Single, ByVal print As Boolean) As Boolean
        Dim i As Integer
        Dim ret As Boolean
        Dim width As Integer
        Dim height As Integer

        ' Zeichnet das Kreuz für den Cursor ein.

        Dim pX(1) As PointF

        ' Kreuz einzeichnen
        curve_pen.Color = Color.Black

        If print Then
            i = 1
        Else
            i = 0
        End If

        On Error Resume Next
        ret = True

        ' Example: on a bitmap 800 wide, eX is accepted from 9 to 791.
        If eX < 9 Or eX > CurveBmp(i).Width - 9 Then ret = False
        If eY < 9 Or eY > CurveBmp(i).Height - 9 Then ret = False

        If ret Then
            pX(0).X = eX
            pX(0).Y = eY - 8
            pX(1).X = eX
            pX(1).Y = eY + 8
            CurveGrf(i).DrawLines(curve_pen, pX)

            pX(0).X = eX - 8
            pX(0).Y = eY
            pX(1).X = eX + 8
            pX(1).Y = eY
            CurveGrf(i).DrawLines(curve_pen, pX)

            If print Then
                S8_WORK.picCurve_print.Image = CurveBmp(1)
            Else
                S8_WORK.picCurve.Image = CurveBmp(0)
            End If
        End If

        Draw_Cross = ret

    End Function

    ''' <summary>
    ''' Draws stored note no on the curve bitmap in the part window mapping. The note's value pY1 is
    ''' converted through the Hscal limits chosen by nscale, and its date pX1 through Get_Xpic; the
    ''' tool value then decides between a cross, two joined crosses or plain text. Tool values other
    ''' than t_YX2, t_diff3 and t_note2 draw nothing.
    ''' </summary>
    Public Sub Draw_Note(ByVal no As Int32, Optional ByVal print As Boolean = False)

        Dim i As Integer
        Dim no_curves As Integer
        Dim FirstX As Integer
        Dim FirstY As Single
        Dim row As Integer
        Dim ano As Integer
        Dim width As Integer
        Dim height As Integer
        Dim py1 As Single, py2 As Single
        Dim pX1 As Single, pX2 As Single
        Dim px2ok As Integer
        Dim text As String = ""
        Dim lastrec As Integer
        Dim pX(1) As PointF
        Dim dY As Single
        Dim ymin As Single, ymaxf As Single, ysminf As Single, ysmaxf As Single
        Dim ypminf As Single, ypmaxf As Single

        ano = work_Ano

        On Error Resume Next

        lastrec = Hmach(ano).last_rec

        curve_pen.Color = Color.Black
        curve_pen.DashStyle = DashStyle.Solid

        Select Case Hnote(ano, no).nscale
            Case 1
                ysmaxf = Hscal(ano, 1).scYmax
                ysminf = Hscal(ano, 1).scYmin
                ypminf = Hscal(ano, 1).part_Ymin
                ypmaxf = Hscal(ano, 1).part_Ymax
            Case 2
                ysmaxf = Hscal(ano, 2).scYmax
                ysminf = Hscal(ano, 2).scYmin
                ypminf = Hscal(ano, 2).part_Ymin
                ypmaxf = Hscal(ano, 2).part_Ymax
            Case 3
                ysmaxf = Hscal(ano, 3).scYmax
                ysminf = Hscal(ano, 3).scYmin
                ypminf = Hscal(ano, 3).part_Ymin
                ypmaxf = Hscal(ano, 3).part_Ymax
            Case 4
                ysmaxf = Hscal(ano, 4).scYmax
                ysminf = Hscal(ano, 4).scYmin
                ypminf = Hscal(ano, 4).part_Ymin
                ypmaxf = Hscal(ano, 4).part_Ymax
            Case 5
                ysmaxf = Hscal(ano, 5).scYmax
                ysminf = Hscal(ano, 5).scYmin
                ypminf = Hscal(ano, 5).part_Ymin
                ypmaxf = Hscal(ano, 5).part_Ymax
        End Select

        ' An nscale outside 1..5 leaves all four limits at zero, so the routine returns here.
        If ypmaxf - ypminf < 1 Then Exit Sub
        ' The local ymin holds the value at the top of the part window (from part_Ymax) and ymaxf
        ' the value at the bottom. It hides the module field ymin inside this routine.
        ymin = ysminf + (ysmaxf - ysminf) * ypmaxf / Ynmax
        ymaxf = ysminf + (ysmaxf - ysminf) * ypminf / Ynmax
        If print Then
            i = 1
            height = S8_WORK.picCurve_print.Height - 1
            width = S8_WORK.picCurve_print.Width - 1
        Else
            i = 0
            height = S8_WORK.picCurve.Height - 1
            width = S8_WORK.picCurve.Width - 1
        End If

        If ymin = ymaxf Then Exit Sub   ' cannot be readed
        py2 = Hnote(ano, no).pY1
        ' Same mapping as Draw_Curve: the top value maps to row 0 and the bottom value to height.
        py1 = height * (ymin - py2) / (ymin - ymaxf)
        pX1 = Get_Xpic(Hnote(ano, no).pX1, print)

        text = Hnote(ano, no).ntext
        ' print the text
        With S8_WORK
            Dim sT As SizeF = CurveGrf(i).MeasureString(text, .lbXY.Font)
            Dim yT As Single
            Dim xT As Single
            Dim iAno As Integer = work_Ano
            Dim iNote As Integer = no
            ' Text is placed by measuring it with the lbXY font and centring it over the point, 12
            ' pixels above, shifted by the note's dXtext and dYtext.
            Select Case Hnote(iAno, iNote).tool
                Case t_YX2
                    ' A single cross with its text. Both are skipped when Draw_Cross refuses the
                    ' point near an edge.
                    If Draw_Cross(pX1, py1, print) Then
                        yT = py1 + Hnote(iAno, iNote).dYtext - 12 - sT.Height
                        xT = pX1 + Hnote(iAno, iNote).dXtext + 2 - sT.Width / 2
                        CurveGrf(i).DrawString(text, .lbXY.Font, scale_bru, xT, yT)
                    End If
                ' Two crosses at the note's first and second points, joined by a line, with the
                ' text at the second point. When either cross is refused, nothing after it is
                ' drawn.
                Case t_diff3
                    If Draw_Cross(pX1, py1, print) Then
                        pX(0).X = pX1
                        pX(0).Y = py1
                        py2 = Hnote(ano, no).pY2
                        py1 = height * (ymin - py2) / (ymin - ymaxf)
                        pX1 = Get_Xpic(Hnote(ano, no).pX2, print)

                        If Draw_Cross(pX1, py1, print) Then
                            pX(1).X = pX1
                            pX(1).Y = py1
                            CurveGrf(i).DrawLines(curve_pen, pX)
                            ' print the text
                            yT = py1 + Hnote(iAno, iNote).dYtext - 12 - sT.Height
                            xT = pX1 + Hnote(iAno, iNote).dXtext + 2 - sT.Width / 2
                            CurveGrf(i).DrawString(text, .lbXY.Font, scale_bru, xT, yT)
                        End If
                    End If
                ' Text only, centred 12 pixels above the point, without offsets or cross.
                Case t_note2
                    ' print the text
                    yT = py1 - 12 - sT.Height
                    xT = pX1 - sT.Width / 2
                    CurveGrf(i).DrawString(text, .lbXY.Font, scale_bru, xT, yT)
            End Select
        End With

    End Sub

    ''' <summary>
    ''' Converts a date into a pixel x on the curve bitmap by scanning the part window for the first
    ''' record where pX lies after the previous record's date and not after this one's, with both
    ''' records having csType 2. It returns 0 when the window is under one record wide or when no
    ''' such record is found.
    ''' </summary>
    Public Function Get_Xpic(ByVal pX As Date, ByVal print As Boolean) As Single

        Dim cnt As Integer
        Dim i As Integer, start_crec As Integer
        Dim d As Date, dxStr As String
        Dim x As Single, x2 As Single, y As Single, py As Single
        Dim dmin As Date, dmax As Date, ddiff As Date, de As Date    ' Used for comparing dates
        Dim width As Integer
        Dim idiff As Integer, pcx As Integer
        Dim lastrec As Integer

        On Error Resume Next

        Get_Xpic = 0

        ' Get the highest record number
        lastrec = Hmach(work_Ano).last_rec
        If print Then
            width = S8_WORK.picCurve_print.Width - 1
        Else
            width = S8_WORK.picCurve.Width - 1
        End If

        ' Find the pX time mark, then known icrec , calculate its position on the screen

        x = 1 + (Xnmax(work_Ano) - 1) * Hmach(work_Ano).part_Xmin / 100
        x2 = 1 + (Xnmax(work_Ano) - 1) * Hmach(work_Ano).part_Xmax / 100

        If x2 - x < 1 Then Exit Function

        For pcx = x To x2 'look for pX the time mark
            If Hmach(work_Ano).loop_no = 0 Then
                start_crec = pcx      ' Only 1 setup no loop
            Else
                start_crec = pcx + lastrec       ' Set looping to last rec
                If start_crec > 7200 Then start_crec = start_crec - 7200
            End If

            If CRec(work_Ano, start_crec - 1).csType = 2 And CRec(work_Ano, start_crec - 1).csDate < pX And CRec(work_Ano, start_crec).csDate >= pX And CRec(work_Ano, start_crec).csType = 2 Then
                ' The same part window stretch as Draw_Curve, so a note lands on its curve.
                y = 1 + (Xnmax(work_Ano) - 1) * (pcx - x) / (x2 - x)
                y = width * y / Xnmax(work_Ano)   ' point on the screen
                Get_Xpic = y
                Exit Function
            End If
            ' Without ring mode there is nothing after last_rec, so the scan stops there.
            If pcx = lastrec And Hmach(work_Ano).loop_no = 0 Then Exit Function ' Only 1 pass when last was read
        Next
    End Function

    ''' <summary>
    ''' Pixel x to percent of the whole buffer. In Part view the screen percent is mapped into
    ''' part_Xmin..part_Xmax, e.g. part 25..50 with the cursor at mid-width gives 37.5.
    ''' </summary>
    Public Function x_to_percent_part(ByRef img As PictureBox, ByVal gx As Integer, ByVal x_bmp As Single) As Single
        ' give x-position of bmp (absolut value)

        Dim x1 As Single, x2 As Single, x_percent As Single

        On Error Resume Next

        If Hmach(work_Ano).view_sel = Over Then
            x_to_percent_part = x_bmp * 100 / (img.Width - 1)
        Else
            x_percent = x_bmp * 100 / (img.Width - 1)
            x1 = Hmach(work_Ano).part_Xmin
            x2 = Hmach(work_Ano).part_Xmax
            x_to_percent_part = x1 + x_percent * (x2 - x1) / 100
        End If

    End Function

    ''' <summary>
    ''' Pixel x to percent of the picture width: 0 maps to 0 and Width - 1 to 100, e.g. 400 on a
    ''' picture 801 wide gives 50.
    ''' </summary>
    Public Function x_to_percent(ByRef img As PictureBox, ByVal x_bmp As Single) As Single
        ' give x-position of bmp (absolut value)


        'Error handling
        On Error Resume Next

        x_to_percent = x_bmp * 100 / (img.Width - 1)

    End Function

    ''' <summary>
    ''' Inverse of x_to_percent, e.g. 25 percent on a picture 801 wide gives pixel 200.
    ''' </summary>
    Public Function percent_to_x(ByRef img As PictureBox, ByVal percent As Single) As Single
        ' returns x-position of bmp (absolut value)


        'Error handling
        On Error Resume Next

        percent_to_x = percent * (img.Width - 1) / 100

    End Function

    ''' <summary>
    ''' Pixel y to percent counted from the bottom. In Part view it is mapped into the
    ''' part_Ymin..part_Ymax window of the part_sel scale.
    ''' </summary>
    Public Function y_to_percent_part(ByRef img As PictureBox, ByVal gx As Integer, ByVal y_bmp As Single) As Single
        ' give y-position of bmp (absolut value)

        Dim y1 As Single, y2 As Single, y_percent As Single, i As Integer

        'Error handling
        On Error Resume Next

        i = Hmach(work_Ano).part_sel

        If Hmach(work_Ano).view_sel = Over Then
            y_to_percent_part = (img.Height - 1 - y_bmp) * 100 / (img.Height - 1)
        Else
            y_percent = (img.Height - 1 - y_bmp) * 100 / (img.Height - 1)
            y1 = Hscal(work_Ano, i).part_Ymin
            y2 = Hscal(work_Ano, i).part_Ymax

            y_to_percent_part = y1 + y_percent * (y2 - y1) / 100
        End If

    End Function

    ''' <summary>
    ''' Pixel y to percent counted upward: the bottom row (Height - 1) gives 0 and row 0 gives 100.
    ''' </summary>
    Public Function y_to_percent(ByRef img As PictureBox, ByVal y_bmp As Single) As Single
        ' give y-position of bmp (absolut value)

        On Error Resume Next

        y_to_percent = (img.Height - 1 - y_bmp) * 100 / (img.Height - 1)

    End Function

    ''' <summary>
    ''' Inverse of y_to_percent, e.g. 25 percent on a picture 401 high gives row 300.
    ''' </summary>
    Public Function percent_to_y(ByRef img As PictureBox, ByVal percent As Single) As Single
        ' returns y-position of bmp (absolut value)

        On Error Resume Next

        percent_to_y = img.Height - 1 - (percent * (img.Height - 1) / 100)

    End Function

    ''' <summary>
    ''' All coordinates are in percent of the picture, with Y counted from the bottom, e.g. Y 25 on
    ''' a picture 401 high maps to row 300.
    ''' </summary>
    Public Sub Draw_Line(ByRef img As PictureBox, ByRef obj As Graphics, ByVal X1percent As Single, ByVal Y1percent As Single, ByVal X2percent As Single, ByVal Y2percent As Single, ByRef mypen As Pen)
        ' Make line
        ' give start x, start y, end x, end y as percent!!!
        ' (You needn't check ordering)

        Dim x1, y1, x2, y2 As Single

        On Error Resume Next

        x1 = X1percent * (img.Width - 1) / 100
        x2 = X2percent * (img.Width - 1) / 100
        y1 = (100 - Y1percent) * (img.Height - 1) / 100
        y2 = (100 - Y2percent) * (img.Height - 1) / 100
        obj.DrawLine(mypen, x1, y1, x2, y2)

    End Sub

    ''' <summary>
    ''' Y1percent gives the top edge after the flip, and the height extends downward from there in
    ''' pixels.
    ''' </summary>
    Public Sub Draw_Rectangle(ByRef img As PictureBox, ByRef obj As Graphics, ByVal X1percent As Single, ByVal Y1percent As Single, ByVal W_percent As Single, ByVal H_percent As Single, ByRef mybrush As SolidBrush)
        ' Make rectangle
        ' give start x, start y, width and heigth as percent!!!

        Dim x1, y1, x2, y2, width, height As Single

        On Error Resume Next

        x1 = X1percent * (img.Width - 1) / 100
        y1 = (100 - Y1percent) * (img.Height - 1) / 100
        width = W_percent * (img.Width - 1) / 100
        height = H_percent * (img.Height - 1) / 100
        obj.FillRectangle(mybrush, x1, y1, width, height)

    End Sub

    ''' <summary>
    ''' Xpercent and Ypercent set an anchor: align 1 puts the text's right edge on it, align 2
    ''' centres it, and any other value puts the left edge there; the text is always centred
    ''' vertically on the anchor. Positions scale by the full Width and Height, not Width - 1, and
    ''' the text is measured and drawn in the S8_WORK form font.
    ''' </summary>
    Public Sub Draw_Text(ByRef img As PictureBox, ByRef obj As Graphics, ByVal txt As String, ByVal align As Integer, ByVal Xpercent As Single, ByVal Ypercent As Single, ByRef mybru As SolidBrush)
        ' Makes a text
        'align -> 0  means left, 1   means right, 2   means center

        Dim real_width_W, x, y As Single

        On Error Resume Next

        'get real width on screen in pixels
        Dim sT As SizeF = obj.MeasureString(txt, S8_WORK.Font)

        x = Xpercent * img.Width / 100
        y = (100 - Ypercent) * img.Height / 100

        Select Case align
            Case 1
                x = x - sT.Width
            Case 2
                x = x - 0.5 * sT.Width
        End Select

        y = y - 0.5 * sT.Height

        obj.DrawString(txt, S8_WORK.Font, mybru, x, y)

    End Sub

    ''' <summary>
    ''' Same anchoring as Draw_Text, using the S8_PRINT fonts; bold selects prFontBold, otherwise
    ''' prFont.
    ''' </summary>
    Public Sub Draw_Text_Print(ByRef img As PictureBox, ByRef obj As Graphics, ByVal txt As String, ByVal align As Integer, ByVal Xpercent As Single, ByVal Ypercent As Single, ByVal bold As Boolean, ByRef mybru As SolidBrush)
        ' Makes a text
        'align -> 0  means left, 1   means right, 2   means center

        Dim real_width_W, x, y As Single

        On Error Resume Next

        'get real width on screen in pixels
        If bold Then
            Dim sT As SizeF = obj.MeasureString(txt, S8_PRINT.prFontBold)
            x = Xpercent * img.Width / 100
            y = (100 - Ypercent) * img.Height / 100

            Select Case align
                Case 1
                    x = x - sT.Width
                Case 2
                    x = x - 0.5 * sT.Width
            End Select

            y = y - 0.5 * sT.Height

            obj.DrawString(txt, S8_PRINT.prFontBold, mybru, x, y)
        Else
            Dim sT As SizeF = obj.MeasureString(txt, S8_PRINT.prFont)

            x = Xpercent * img.Width / 100
            y = (100 - Ypercent) * img.Height / 100

            Select Case align
                Case 1
                    x = x - sT.Width
                Case 2
                    x = x - 0.5 * sT.Width
            End Select

            y = y - 0.5 * sT.Height

            obj.DrawString(txt, S8_PRINT.prFont, mybru, x, y)
        End If

    End Sub

    ''' <summary>
    ''' Width of txt in the form font as percent of the picture width, e.g. 6 pixels on a picture
    ''' 600 wide gives 1. Draw_Xscale_sections uses it for the gap between tick and label.
    ''' </summary>
    Public Function GetTextWidth(ByRef img As PictureBox, ByRef obj As Graphics, ByVal txt As String) As Single

        Dim real_width_W As Single

        On Error Resume Next

        'get width in pixel
        Dim sT As SizeF = obj.MeasureString(txt, S8_WORK.Font)
        GetTextWidth = 100 * sT.Width / img.Width

    End Function

    ''' <summary>
    ''' Height of a single "X" in the form font as percent of the picture height.
    ''' </summary>
    Public Function GetTextHeight(ByRef img As PictureBox, ByRef obj As Graphics) As Single

        Dim real_height_H As Single

        On Error Resume Next

        'get height in pixel
        Dim sT As SizeF = obj.MeasureString("X", S8_WORK.Font)
        GetTextHeight = 100 * sT.Height / img.Height

    End Function


End Module
