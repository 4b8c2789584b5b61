' Handles the mouse and button events of the curve window on the S8_WORK form. These set item
' colors, switch the view and the plotted quantity, place measurement and text notes, scroll or
' zoom the plot, and edit axis limits. The handlers share form-level state: m_state for the drag
' phase, m_tool for the note step in progress, isActive, and the rectangle and move coordinates.
' They write into the records Hmach, Hscal, Hitem and Hnote for the current Ano. Most handlers do
' not redraw directly; they set flags such as do_refresh_Graph, do_refresh_GrButtons, updMach,
' updScal and updNote. Note placement spans several clicks, with MouseDown and MouseMove
' previewing and MouseClick advancing m_tool until the note is committed.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.IO.Ports
Partial Public Class S8_WORK
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' A click in column 3 opens a color picker for the item on that row, but only if its itype is
    ''' nonzero. On OK the color is stored in scolor and also applied to the cell's text and
    ''' selection text, so the grid shows it without a rebuild. Other columns do nothing, and any
    ''' exception is caught and discarded.
    ''' </summary>
    Private Sub fgTable_CellMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles fgTable.CellMouseClick
        Dim Col As Integer, Row As Integer
        Dim koper As Integer, k As Integer, myRow As Integer

        Try
            Col = e.ColumnIndex
            Row = e.RowIndex

            Select Case Col
                Case 3           'color
                    ' The grid row index is used directly as the Hitem index, so grid rows and
                    ' array slots must stay in step. A header click gives RowIndex -1; if that
                    ' lookup throws, the Try absorbs it.
                    If Hitem(Ano, Row).itype <> 0 Then

                        k = Row   'adr nell'array (myRow=Row solo se non ci sono spazi vuoti nel vettore)
                        myRow = k

                        ColorDialog1.AnyColor = True
                        ColorDialog1.AllowFullOpen = True
                        ColorDialog1.SolidColorOnly = False
                        ColorDialog1.CustomColors = {&HFF0000, &HFF7700, &HFFDD00, &HBBFF00, &H66FF00, &HFF00, &HFFBB, &HFFFF, &HBBFF, &H99FF, &H66FF, &HFF, &H7700FF, &HFF00FF, &HFF00BB, &HFF0077}
                        ' The dialog starts on the stored color. FromOle and ToOle convert between
                        ' the OLE integer kept in scolor and a .NET Color, so the value is saved
                        ' back in the same format.
                        ColorDialog1.Color = ColorTranslator.FromOle(Hitem(Ano, k).scolor)
                        If (ColorDialog1.ShowDialog() = DialogResult.OK) Then
                            Hitem(Ano, k).scolor = ColorTranslator.ToOle(ColorDialog1.Color)
                            '=== problemback disabled ==> changed color only !

                            fgTable.Rows(Row).Cells(3).Style.ForeColor = ColorDialog1.Color
                            fgTable.Rows(Row).Cells(3).Style.SelectionForeColor = ColorDialog1.Color

                            ' Asks for a graph redraw and passes the change to S8_ActFile_Update,
                            ' with only its fourth flag set.
                            do_refresh_Graph = True
                            S8_ActFile_Update(Ano, False, False, True, False, False, False, False, False, False)
                        End If
                    End If

            End Select

        Catch ex As Exception : End Try
    End Sub

    'navigation panel
    Private Sub cmdOver_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOver.Click

        ' View 0 cancels any note tool, flags the buttons and graph for redraw, and resets
        ' m_state, which ends any scroll or zoom drag.
        Hmach(Ano).view_sel = 0 'T+P over
        m_tool = 0
        Refresh_Tools()

        do_refresh_Graph = True
        do_refresh_GrButtons = True
        'button/tool disabled in SR=0

        picCurve.Cursor = Cursors.Default
        m_state = 0
    End Sub
    Private Sub cmdPart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPart.Click

        ' View 1 is the one in which the picture handlers place notes and drag-scroll. Other views
        ' use the zoom rectangle instead.
        Hmach(Ano).view_sel = 1 'Tpart + Ppart

        m_tool = 0
        Refresh_Tools()

        do_refresh_Graph = True
        do_refresh_GrButtons = True

        picCurve.Cursor = Cursors.Default
        m_state = 0
    End Sub
    ''' <summary>
    ''' Tool 10 is left as is, since it only previews coordinates and is never advanced by
    ''' picCurve_MouseClick. Any other tool is cancelled before the report.
    ''' </summary>
    Private Sub cmdReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdReport.Click
        'from button
        If m_tool <> 0 And m_tool <> 10 Then
            m_tool = 0
            Refresh_Tools()
        End If

        ' The button is disabled and the form repainted first, so the button cannot be pressed
        ' again while Check_and_Update and Menu_Branch(180) run.
        cmdReport.Enabled = False : Me.Refresh()
        Check_and_Update()
        Menu_Branch(180)
        cmdReport.Enabled = True
    End Sub

    ''' <summary>
    ''' Acts only in view 1. Each click either stores a point of the note in slot n_row and moves
    ''' m_tool to the next step, or, on the last step, stores the text offset, tool and scale and
    ''' sets updNote. A negative slot from next_free_note aborts the click.
    ''' </summary>
    Private Sub picCurve_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picCurve.MouseClick

        'creates NOTE !
        Dim i As Integer
        Dim n_row As Integer
        Dim pX As DateTime
        Dim pY As Single
        Dim normTik As Double, dY As Single, Rtext As String

        If Hmach(Ano).view_sel = 1 Then

            n_row = next_free_note()    'row > 0
            If n_row < 0 Then Exit Sub

            ' Converts the pixel to plot values. pX is a DateTime, so the x axis is time.
            pX = Get_pX(e.X) : pY = Get_pY(e.Y)

            'First time ...
            Select Case m_tool
                Case 41       'set 1st point
                    ' If Draw_Cross returns False, m_tool is left unchanged, so the same step
                    ' repeats on the next click.
                    If Draw_Cross(e.X, e.Y, False) = False Then  'dummy
                        Exit Sub
                    Else
                        Hnote(Ano, n_row).pX1 = pX
                        Hnote(Ano, n_row).pY1 = pY
                        'Your turn ...
                        lbTool.Text = "set 2nd point"
                        lbTool.TextAlign = ContentAlignment.MiddleCenter
                        lbTool.Visible = True
                        m_tool = 42
                        Exit Sub 'no more actions this time
                    End If

                Case 42      'set 2nd point
                    If Draw_Cross(e.X, e.Y, False) = False Then  'dummy
                        Exit Sub
                    Else
                        'Difference ...
                        dY = Math.Abs(Hnote(Ano, n_row).pY1 - pY)
                        ' Ticks are 100 ns units, so dividing by 10,000,000 gives seconds. For
                        ' example, points 90 s apart differ by 900,000,000 ticks, giving 90.
                        normTik = Math.Abs(pX.Ticks - Hnote(Ano, n_row).pX1.Ticks) / 10000000
                        Rtext = ""
                        ' Fewer decimals are shown as the difference grows: 0.1234 gives "0.123",
                        ' 5.678 gives "5.68", 42.37 gives "42.4", and 250.6 gives "251".
                        If dY < 1 Then
                            Rtext = dY.ToString("###0.000")
                        ElseIf dY < 10 Then
                            Rtext = dY.ToString("###0.00")
                        ElseIf dY < 100 Then
                            Rtext = dY.ToString("###0.0")
                        Else
                            Rtext = dY.ToString("####0")
                        End If
                        ' The unit follows part_sel, numbered as in the quantity buttons: 1 and 2
                        ' are °C, 3 is °C/s, 4 is bar and 5 is bar/s. Any other value adds no
                        ' unit.
                        Select Case Hmach(Ano).part_sel
                            Case 1 : Rtext = Rtext & " °C / "
                            Case 2 : Rtext = Rtext & " °C / "
                            Case 4 : Rtext = Rtext & " bar / "
                            Case 3 : Rtext = Rtext & " °C/s / "
                            Case 5 : Rtext = Rtext & " bar/s / "
                        End Select

                        ' For example, dY 5.678 with part 4 over 90 s gives "5.68 bar / 90 s". The
                        ' same text becomes the note's ntext.
                        lbXY.Text = Rtext & VB.Format(normTik, "#####0") & " s"
                        Hnote(Ano, n_row).ntext = lbXY.Text
                        Hnote(Ano, n_row).pX2 = pX
                        Hnote(Ano, n_row).pY2 = pY
                        'Your turn ...
                        Hnote(Ano, n_row).dXtext = e.X
                        Hnote(Ano, n_row).dYtext = e.Y
                        picCurve.Cursor = Cursors.Default
                        lbTool.Text = "set text location"
                        lbTool.TextAlign = ContentAlignment.MiddleCenter
                        lbTool.Visible = True
                        m_tool = 43
                        Exit Sub  'no more actions this time
                    End If

                ' A single-point text note stores its anchor and takes as its text whatever lbXY
                ' showed at the click, then waits for the text position as tool 32.
                Case 31      'text note,...
                    If Draw_Cross(e.X, e.Y, False) = False Then  'dummy
                        Exit Sub
                    Else
                        Hnote(Ano, n_row).pX1 = pX
                        Hnote(Ano, n_row).pY1 = pY
                        Hnote(Ano, n_row).dXtext = e.X
                        Hnote(Ano, n_row).dYtext = e.Y
                        Hnote(Ano, n_row).ntext = lbXY.Text
                        picCurve.Cursor = Cursors.Default
                        lbTool.Text = "set text location"
                        lbTool.TextAlign = ContentAlignment.MiddleCenter
                        lbTool.Visible = True
                        m_tool = 32
                        Exit Sub  'no more actions this time
                    End If

                ' Tool 52 is committed in one click, without Draw_Cross and without setting a text
                ' offset.
                Case 52
                    Hnote(Ano, n_row).pX1 = pX : Hnote(Ano, n_row).pY1 = pY
                    Hnote(Ano, n_row).tool = m_tool
                    Hnote(Ano, n_row).nscale = Hmach(Ano).part_sel
                    updNote = True
                    m_tool = 0
                    Refresh_Tools()
                    lbXY.Visible = False
                    do_refresh_Graph = True
                    Exit Sub

            End Select

            'Second time ...
            Select Case m_tool
                ' This block is reached only when m_tool was already 32 or 43 on entry, because
                ' the earlier cases all exit. The offset is the pixel distance from the earlier
                ' click. For example, an anchor at (200,150) and a text click at (260,120) give
                ' (60,-30).
                Case 32, 43
                    'real pX,pY already computed on mouseMove event ..
                    Hnote(Ano, n_row).dXtext = e.X - Hnote(Ano, n_row).dXtext
                    Hnote(Ano, n_row).dYtext = e.Y - Hnote(Ano, n_row).dYtext
                    ' The note is tagged with its tool and with the part_sel at commit time.
                    ' cmdClear uses nscale to match notes to the current scales.
                    Hnote(Ano, n_row).tool = m_tool
                    Hnote(Ano, n_row).nscale = Hmach(Ano).part_sel
                    updNote = True
                    m_tool = 0
                    Refresh_Tools()
                    lbXY.Visible = False
                    do_refresh_Graph = True
            End Select
        End If
    End Sub
    ''' <summary>
    ''' State 1 blocks every picture handler. In view 1 this previews coordinates or text for the
    ''' current tool and sets isActive, which the scroll step in MouseMove requires. In other views
    ''' it starts a zoom drag in state 2.
    ''' </summary>
    Private Sub picCurve_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picCurve.MouseDown

        If m_state = 1 Then Exit Sub 'no more actions in this state

        Try

            If Hmach(Ano).view_sel = 1 Then
                Select Case m_state
                    Case 0   'ready
                        Select Case m_tool
                            Case 10, 31, 41, 42  'active tools !!!
                                Show_XY(picCurve, lbXY, e.X, e.Y)
                            Case 32, 43, 52
                                Show_text(picCurve, lbXY, e.X, e.Y)
                            Case Else
                        End Select
                    Case Else
                End Select
                isActive = True

            Else
                'zoom box
                m_state = 2
                ' A new bitmap is painted white and the previous CurveBmp(0) copied onto it, and
                ' it then becomes CurveBmp(0). MouseMove repaints this snapshot on every move to
                ' erase the previous rectangle.
                m_Bitmap = New Bitmap(picCurve.Width, picCurve.Height)
                CurveGrf(0) = Graphics.FromImage(m_Bitmap)
                CurveGrf(0).Clear(Color.White) 'clear all area
                If CurveBmp(0) IsNot Nothing Then
                    CurveGrf(0).DrawImage(CurveBmp(0), 0, 0)
                End If
                CurveBmp(0) = m_Bitmap

                ' Both corners start at the press point, so the rectangle has zero size until the
                ' mouse moves.
                m_X1 = e.X : m_X2 = e.X
                m_Y1 = e.Y : m_Y2 = e.Y
                picCurve.Cursor = Cursors.Cross
            End If

        Catch ex As Exception : End Try
    End Sub
    Private Sub picCurve_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picCurve.MouseMove

        If m_state = 1 Then Exit Sub 'no more actions in this state

        Try
            Dim xrange As Single, yrange As Single
            Dim Part As Integer

            Part = Hmach(Ano).part_sel

            If Hmach(Ano).view_sel = 1 Then

                Select Case m_state
                    Case 3                      '===== scroll - running left-right/up-down =====
                        If isActive Then
                            move_X2 = e.X : move_Y2 = e.Y

                            'set BORDERS which cursor cannot push over
                            'left-right ...
                            Dim xA As Single, xT As Single
                            xA = Hmach(Ano).part_Xmin : xT = Hmach(Ano).part_Xmax
                            ' The pixel drag is scaled to percent of the visible span. For
                            ' example, a 10 px drag to the left on a 501 px wide picture showing
                            ' 20..60 gives 10×40/500 = 0.8, moving the window to 20.8..60.8. X
                            ' uses X1-X2 while Y uses Y2-Y1 because screen y grows downward, so in
                            ' both axes the content follows the cursor.
                            xrange = CSng((move_X1 - move_X2) * (xT - xA) / (picCurve.Width - 1))
                            'up-down ...
                            Dim yA As Single, yT As Single
                            yA = Hscal(Ano, Part).part_Ymin : yT = Hscal(Ano, Part).part_Ymax
                            yrange = CSng((move_Y2 - move_Y1) * (yT - yA) / (picCurve.Height - 1))
                            '-- left-right
                            If xA + xrange < 0 Then xrange = -xA
                            '-- up-down
                            If yA + yrange < 0 Then yrange = -yA
                            '-- left-right
                            If xT + xrange > 100 Then xrange = 100 - xT
                            '-- up-down
                            If yT + yrange > 100 Then yrange = 100 - yT

                            ' The clamps above limit the shift so the window stays within 0..100
                            ' while its span is unchanged; for example, xA=2 with xrange=-5
                            ' becomes -2. Shifts of 0.05 or less are ignored and the anchor does
                            ' not move, so small moves add up until one passes the threshold.
                            If Math.Abs(xrange) > 0.05 Or Math.Abs(yrange) > 0.05 Then
                                Hmach(Ano).part_Xmin += xrange
                                Hmach(Ano).part_Xmax += xrange
                                Hscal(Ano, Part).part_Ymin += yrange
                                Hscal(Ano, Part).part_Ymax += yrange
                                ' The anchor moves to the current point, so the next move is
                                ' measured from here and not from where the drag began.
                                move_X1 = move_X2
                                move_Y1 = move_Y2
                                m_state = 0
                                do_refresh_Graph = True
                                m_state = 3
                            End If

                        Else
                            ' Without an earlier press in the picture, state 3 is dropped.
                            picCurve.Cursor = Cursors.Default
                            m_state = 0
                        End If

                    Case Else
                        ' The previews follow the same tool grouping as in MouseDown. With no
                        ' tool, the coordinate label is hidden.
                        Select Case m_tool
                            Case 10, 31, 41, 42  'active tools !!!
                                Show_XY(picCurve, lbXY, e.X, e.Y)
                            Case 32, 43, 52
                                Show_text(picCurve, lbXY, e.X, e.Y)
                            Case Else
                                picCurve.Cursor = Cursors.Default
                                lbXY.Visible = False
                        End Select
                End Select

            Else    'zoom ...
                ' The snapshot is restored and then the rectangle drawn. Crect repeats the first
                ' corner as its fifth point, so DrawLines closes all four sides.
                If m_state = 2 Then 'drawing rectangle...
                    m_X2 = e.X : m_Y2 = e.Y

                    If CurveBmp(0) IsNot Nothing Then
                        CurveObj(0).DrawImage(CurveBmp(0), 0, 0)
                    End If

                    Crect(0).X = m_X1 : Crect(0).Y = m_Y1
                    Crect(1).X = m_X1 : Crect(1).Y = m_Y2
                    Crect(2).X = m_X2 : Crect(2).Y = m_Y2
                    Crect(3).X = m_X2 : Crect(3).Y = m_Y1
                    Crect(4).X = m_X1 : Crect(4).Y = m_Y1

                    'Draw rectangle
                    CurveObj(0).DrawLines(rectangle_pen, Crect) 'PEN

                End If

                lbXY.Visible = False
            End If

        Catch ex As Exception : End Try
    End Sub

    Private Sub picCurve_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picCurve.MouseUp

        If m_state = 1 Then Exit Sub 'no more actions in this state

        Try
            Dim trap As Single
            Dim myX1 As Single, myX2 As Single, myY1 As Single, myY2 As Single
            Dim Part As Integer

            Part = Hmach(Ano).part_sel

            If Hmach(Ano).view_sel = 1 Then
                ' Releasing the button ends the scroll drag and clears isActive.
                If m_state = 3 Then 'scroll - left-right/up-down
                    picCurve.Cursor = Cursors.Default
                    isActive = False
                    m_state = 0
                End If
            Else
                ' Restoring the snapshot erases the rubber band. The corners are converted to
                ' percent of the part, swapped so the drag direction does not matter, and clamped
                ' to 0..100.
                If m_state = 2 Then 'zoom
                    If CurveBmp(0) IsNot Nothing Then
                        CurveObj(0).DrawImage(CurveBmp(0), 0, 0)
                    End If
                    Application.UseWaitCursor = False
                    m_state = 0
                    m_X2 = e.X : m_Y2 = e.Y
                    myX1 = x_to_percent_part(picCurve, 0, m_X1) : myX2 = x_to_percent_part(picCurve, 0, m_X2)
                    myY1 = y_to_percent_part(picCurve, 0, m_Y1) : myY2 = y_to_percent_part(picCurve, 0, m_Y2)
                    '----------------------------------------
                    If myX2 < myX1 Then trap = myX2 : myX2 = myX1 : myX1 = trap
                    If myY2 < myY1 Then trap = myY2 : myY2 = myY1 : myY1 = trap
                    If myX1 < 0 Then myX1 = 0
                    If myY1 < 0 Then myY1 = 0
                    If myX2 > 100 Then myX2 = 100
                    If myY2 > 100 Then myY2 = 100
                    ' The new window is applied only if both sides exceed 1 percent, so a plain
                    ' click, such as corners 30 and 30.5, leaves the zoom unchanged. updMach and
                    ' the redraw are requested in either case.
                    If myX2 - myX1 > 1 And myY2 - myY1 > 1 Then
                        Hmach(Ano).part_Xmin = myX1 : Hmach(Ano).part_Xmax = myX2
                        Hscal(Ano, Part).part_Ymin = myY1 : Hscal(Ano, Part).part_Ymax = myY2
                    End If
                    '-----------------------------------------
                    updMach = True
                    do_refresh_Graph = True

                End If
                lbXY.Visible = False
                m_state = 0
            End If

        Catch ex As Exception : End Try
    End Sub
    ''' <summary>
    ''' Leaving the picture cancels any drag and hides the label. m_tool is kept, so a note in
    ''' progress continues on return.
    ''' </summary>
    Private Sub picCurve_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles picCurve.MouseLeave

        picCurve.Cursor = Cursors.Default
        lbXY.Visible = False
        isActive = False
        m_state = 0

    End Sub

    Private Sub cmd_Tabs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_Tabs.Click
        ' Each temperature button sets part_sel and scaleT_sel to the same code (1, 2 or 3), so
        ' the plot and the temperature scale buttons agree. Tools other than 0 and 10 are
        ' cancelled.
        If m_tool <> 0 And m_tool <> 10 Then m_tool = 0
        Hmach(Ano).part_sel = 1
        Hmach(Ano).scaleT_sel = 1
        do_refresh_GrButtons = True
        do_refresh_Graph = True
        Refresh_Tools()
    End Sub
    Private Sub cmd_Trel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_Trel.Click
        If m_tool <> 0 And m_tool <> 10 Then m_tool = 0
        Hmach(Ano).part_sel = 2
        Hmach(Ano).scaleT_sel = 2
        do_refresh_GrButtons = True
        do_refresh_Graph = True
        Refresh_Tools()
    End Sub
    Private Sub cmd_dTdt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_dTdt.Click
        If m_tool <> 0 And m_tool <> 10 Then m_tool = 0
        Hmach(Ano).part_sel = 3
        Hmach(Ano).scaleT_sel = 3
        do_refresh_GrButtons = True
        do_refresh_Graph = True
        Refresh_Tools()
    End Sub
    Private Sub cmd_noT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_noT.Click

        If m_tool <> 0 And m_tool <> 10 Then m_tool = 0 'press NoT button

        ' With temperature hidden, the plotted part falls back to the selected pressure scale if
        ' press_exists is set, otherwise to 0.
        If Hmach(Ano).press_exists Then
            Hmach(Ano).part_sel = Hmach(Ano).scaleP_sel
        Else
            Hmach(Ano).part_sel = 0
        End If

        Hmach(Ano).scaleT_sel = 0
        do_refresh_GrButtons = True
        do_refresh_Graph = True
        Refresh_Tools()
    End Sub
    Private Sub cmd_Pabs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_Pabs.Click
        If m_tool <> 0 And m_tool <> 10 Then m_tool = 0
        ' The pressure buttons use codes 4 and 5 for both part_sel and scaleP_sel.
        Hmach(Ano).part_sel = 4
        Hmach(Ano).scaleP_sel = 4
        do_refresh_GrButtons = True
        do_refresh_Graph = True
        Refresh_Tools()
    End Sub
    Private Sub cmd_dPdt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_dPdt.Click
        If m_tool <> 0 And m_tool <> 10 Then m_tool = 0
        Hmach(Ano).part_sel = 5
        Hmach(Ano).scaleP_sel = 5
        do_refresh_GrButtons = True
        do_refresh_Graph = True
        Refresh_Tools()
    End Sub
    Private Sub cmd_noP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_noP.Click
        If m_tool <> 0 And m_tool <> 10 Then m_tool = 0
        ' With pressure hidden, the plot falls back to the temperature selection; if that is also
        ' 0, part_sel becomes 0.
        Hmach(Ano).part_sel = Hmach(Ano).scaleT_sel
        Hmach(Ano).scaleP_sel = 0
        do_refresh_GrButtons = True
        do_refresh_Graph = True
        Refresh_Tools()
    End Sub

    'save/export
    Private Sub cmdExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExport.Click
        ' In a one-line If both statements after Then are conditional, so Refresh_Tools runs only
        ' when a tool was cancelled. Check_and_Update runs before Menu_Branch(120).
        If m_tool <> 0 And m_tool <> 10 Then m_tool = 0 : Refresh_Tools()
        Check_and_Update()
        Menu_Branch(120)
    End Sub
    'select date/time menu
    Private Sub cmd_DateTime_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_DateTime.Click
        If m_tool <> 0 And m_tool <> 10 Then m_tool = 0 : Refresh_Tools()
        ' Toggles date_time: 0 becomes 1, and any other value becomes 0.
        If Hmach(Ano).date_time = 0 Then Hmach(Ano).date_time = 1 Else Hmach(Ano).date_time = 0
        do_refresh_GrButtons = True
        do_refresh_Graph = True
        updMach = True
    End Sub

    'SUBS
    Private Sub cmd_scale_Tmax_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_scale_Tmax.Click

        ' Edits the top of the current temperature scale through the shared sInput record. It sets
        ' the header, unit and allowed range, calls Menu_Branch(1040), and applies the value only
        ' if sInput.isNew comes back True. range_min is the current scYmin.
        Dim i As Integer, xmin As Double
        i = Hmach(Ano).scaleT_sel
        If i = 0 Then Exit Sub
        ' From here on, a failing statement is skipped and execution carries on with the next one.
        On Error Resume Next

        If m_tool <> 0 And m_tool <> 10 Then m_tool = 0 : Refresh_Tools()
        xmin = Hscal(Ano, i).scYmin

        sInput.header = "Ymax (temperature)"
        Select Case i
            Case 1 ' °C
                sInput.label = "°C" : sInput.range_min = xmin : sInput.range_max = 1500
            Case 2      ' ±°C
                sInput.label = "±°C" : sInput.range_min = xmin : sInput.range_max = 1500
            Case 3 ' °C/s
                sInput.label = "°C/s" : sInput.range_min = xmin : sInput.range_max = 6000
            Case Else
                Exit Sub
        End Select
        ' isNew is cleared before the call, so an input that does not set it leaves the scale
        ' unchanged.
        sInput.value = Hscal(Ano, i).scYmax : sInput.isNew = False

        Menu_Branch(1040)
        If sInput.isNew Then
            Hscal(Ano, i).scYmax = sInput.value
            updScal = True
            do_refresh_Graph = True
        End If

    End Sub

    Private Sub cmd_scale_Pmax_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_scale_Pmax.Click

        ' Works like the temperature maximum, but for scaleP_sel, with upper limits 2000 for bar
        ' and 8000 for bar/s.
        Dim i As Integer, xmin As Double
        i = Hmach(Ano).scaleP_sel
        If i = 0 Then Exit Sub
        On Error Resume Next

        If m_tool <> 0 And m_tool <> 10 Then m_tool = 0 : Refresh_Tools()
        xmin = Hscal(Ano, i).scYmin

        sInput.header = "Ymax (pressure)"
        Select Case i
            Case 4 ' bar
                sInput.label = "bar" : sInput.range_min = xmin : sInput.range_max = 2000
            Case 5      ' bar/s
                sInput.label = "bar/s" : sInput.range_min = xmin : sInput.range_max = 8000
            Case Else
                Exit Sub
        End Select
        sInput.value = Hscal(Ano, i).scYmax : sInput.isNew = False

        Menu_Branch(1040)
        If sInput.isNew Then
            Hscal(Ano, i).scYmax = sInput.value
            updScal = True
            do_refresh_Graph = True
        End If

    End Sub

    Private Sub cmd_scale_Tmin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_scale_Tmin.Click

        ' Mirrors the maximum editor: the lower limit is fixed at -1000 and the upper limit is the
        ' current scYmax.
        Dim i As Integer, xmax As Double
        i = Hmach(Ano).scaleT_sel
        If i = 0 Then Exit Sub
        On Error Resume Next

        If m_tool <> 0 And m_tool <> 10 Then m_tool = 0 : Refresh_Tools()
        xmax = Hscal(Ano, i).scYmax

        sInput.header = "Ymin (temperature)"
        Select Case i
            Case 1 ' °C
                sInput.label = "°C" : sInput.range_min = -1000 : sInput.range_max = xmax
            Case 2      ' ±°C
                sInput.label = "±°C" : sInput.range_min = -1000 : sInput.range_max = xmax
            Case 3 ' °C/s
                sInput.label = "°C/s" : sInput.range_min = -1000 : sInput.range_max = xmax
            Case Else
                Exit Sub
        End Select
        sInput.value = Hscal(Ano, i).scYmin : sInput.isNew = False

        Menu_Branch(1040)
        If sInput.isNew Then
            Hscal(Ano, i).scYmin = sInput.value
            updScal = True
            do_refresh_Graph = True
        End If

    End Sub

    Private Sub cmd_scale_Pmin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_scale_Pmin.Click
        ' Pressure minimum: bar allows down to -1000 and bar/s down to -5000, and the upper limit
        ' is the current scYmax.
        Dim i As Integer, xmax As Double
        i = Hmach(Ano).scaleP_sel
        If i = 0 Then Exit Sub
        On Error Resume Next

        If m_tool <> 0 And m_tool <> 10 Then m_tool = 0 : Refresh_Tools()
        xmax = Hscal(Ano, i).scYmax

        sInput.header = "Ymin (pressure)"
        Select Case i
            Case 4 ' bar
                sInput.label = "bar" : sInput.range_min = -1000 : sInput.range_max = xmax
            Case 5      ' bar/s
                sInput.label = "bar/s" : sInput.range_min = -5000 : sInput.range_max = xmax
            Case Else
                Exit Sub
        End Select
        sInput.value = Hscal(Ano, i).scYmin : sInput.isNew = False

        Menu_Branch(1040)
        If sInput.isNew Then
            Hscal(Ano, i).scYmin = sInput.value
            updScal = True
            do_refresh_Graph = True
        End If

    End Sub

    Private Sub cmdClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClear.Click
        Dim i As Integer

        ' With no tool or tool 10, scans slots 49 down to 0 for the highest note still in use
        ' whose nscale matches either current scale. If confirmed, setting its tool to 0 removes
        ' it. The loop stops at the first match whether or not the user confirms, so each click
        ' offers at most one note. Otherwise the click only cancels the tool in progress.
        If m_tool = 0 Or m_tool = 10 Then
            For i = 49 To 0 Step -1
                With Hnote(Ano, i)
                    If .tool > 0 Then
                        If .nscale = Hmach(Ano).scaleT_sel Or .nscale = Hmach(Ano).scaleP_sel Then
                            If MsgBox("delete last note ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Note") = MsgBoxResult.Yes Then
                                .tool = 0 : updNote = True
                                do_refresh_Graph = True
                            End If
                            Exit For 'found at least one
                        End If
                    End If
                End With
            Next
        Else 'click on some OTHER function ...
            m_tool = 0
            do_refresh_Graph = True
        End If

        Refresh_Tools()
    End Sub

End Class
