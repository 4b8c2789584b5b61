' Converts a number typed into txt between imperial or US units and metric units, in both
' directions, and shows the result in lbl. Load fills the cbo list and the fact table of
' multipliers. cmdCalc_Click uses the selected list index to choose a formula or a factor. The
' FormLoaded flag stops the change handlers from clearing lbl while the code itself is filling the
' controls. Pressing on pnlMe and moving the mouse drags the form. The prior value of psw is saved
' on load and restored when the form closes.
Option Strict Off
Option Explicit On


Friend Class ALL_CONV
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Offset of the mouse inside pnlMe when the button went down; MouseMove subtracts it from the
    ''' cursor position so the form keeps the same grab point.
    ''' </summary>
    Dim CurrentPosition As New Point
    Dim cboFont As Font
    Dim MouseButton As MouseButtons = MouseButtons.None
    Dim FormLoaded As Boolean = False

    ''' <summary>
    ''' Multiplier chosen by cmdCalc_Click for the selected item; it is not used for the two
    ''' temperature items.
    ''' </summary>
    Dim factor As Double
    ''' <summary>
    ''' Elements 1 to 10 hold the multipliers for list items 1 to 10; element 0 is never set,
    ''' because item 0 is a temperature formula.
    ''' </summary>
    Dim fact(10) As Double
    Dim prev_psw As Integer
    Private Sub ALL_CONV_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        cboFont = New Font(cbo.Font, FontStyle.Regular)

        ' On Error Resume Next

        prev_psw = psw
        ' The previous psw is kept in prev_psw and written back in Me_FormClosing.
        psw = 1090

        Top = MainTop
        ' Places the form's right edge at MainRight.
        Left = MainRight - Width

        Init_Panel_Color(pnlMe, cToolMe, cToolMeEnd, 4)

        ' The order of items matters: item i from 1 to 10 uses fact(i), item i+11 is its inverse,
        ' and items 0 and 11 are the two temperature directions.
        cbo.Items.Clear()
        cbo.Items.Add(" °F         -> °C")
        cbo.Items.Add("  foot      ->  m") ' foot -> m
        cbo.Items.Add("  square ft ->  m2")
        cbo.Items.Add("  cubic  ft ->  m3")
        cbo.Items.Add("  inch      ->  m") 'inch -> m
        cbo.Items.Add("  square in ->  m2")
        cbo.Items.Add("  cubic  in ->  m3")
        cbo.Items.Add("  lbf       ->  N")
        cbo.Items.Add("  psi       ->  mbar")
        cbo.Items.Add("  psi       ->  bar")
        cbo.Items.Add("  psi       ->  Pa")
        cbo.Items.Add(" °C    -> °F")
        cbo.Items.Add("  m    ->  foot") 'm-> foot
        cbo.Items.Add("  m2   ->  square ft")
        cbo.Items.Add("  m3   ->  cubic  ft")
        cbo.Items.Add("  m    ->  inch") 'm -> inch
        cbo.Items.Add("  m2   ->  square in")
        cbo.Items.Add("  m3   ->  cubic  in")
        cbo.Items.Add("  N    ->  lbf")
        cbo.Items.Add("  mbar ->  psi")
        cbo.Items.Add("  bar  ->  psi")
        cbo.Items.Add("  Pa   ->  psi")
        ' Defaults to °C -> °F; the SelectedIndexChanged this raises does nothing because
        ' FormLoaded is still False.
        cbo.SelectedIndex = 11

        fact(1) = 0.3048 '  foot      ->  m
        fact(2) = 0.09290304 '  square ft  ->  m2
        fact(3) = 0.02831685 '  cubic  ft  ->  m3
        fact(4) = 0.0254 '  inch      ->  m
        fact(5) = 0.00064516 '  square in  ->  m2
        fact(6) = 0.000016387064 '  cubic  in  ->  m3
        fact(7) = 4.448222 '  lbf       ->  N
        fact(8) = 68.94757 'psi -> mbar
        fact(9) = 0.06894757 'psi -> bar
        fact(10) = 6894.757 'psi -> Pa

        If HelpLang = 1 Then
            ToolTip1.SetToolTip(cmdCalc, " Berechnen ")
        End If

        lbl.Text = ""
        txt.Text = ""
        txt.Focus()

        FormLoaded = True

    End Sub
    Private Sub Cbo_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cbo.SelectedIndexChanged
        If Not FormLoaded Then Exit Sub
        txt.Text = ""
        lbl.Text = ""
    End Sub
    Private Sub cbo_DrawItem(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles cbo.DrawItem
        ' On Error Resume Next

        Dim BorderRect As Rectangle = New Rectangle(1, e.Bounds.Top, e.Bounds.Width + 1, e.Bounds.Height)

        ' An item is drawn as selected when it is either hot-tracked or selected.
        Dim SelectFlag As Boolean = (e.State And DrawItemState.HotLight) <> 0 Or (e.State And DrawItemState.Selected) <> 0

        e.DrawBackground()
        e.DrawFocusRectangle()

        If SelectFlag Then
            e.Graphics.DrawRectangle(PenSelFill, BorderRect)
            e.Graphics.FillRectangle(BrushSelFill, BorderRect)

            ' Grows the rectangle by one pixel on every side, so the border line falls around the
            ' filled area.
            BorderRect.Inflate(1, 1)
            e.Graphics.DrawRectangle(PenSelBorder, BorderRect)
        Else
            e.Graphics.DrawRectangle(PenUnSelFill, BorderRect)
            e.Graphics.FillRectangle(BrushUnSelFill, BorderRect)

            BorderRect.Inflate(1, 1)
            e.Graphics.DrawRectangle(PenUnSelBorder, BorderRect)
        End If

        ' Centres the text vertically, for example with a height of 28 and a font height of 14:
        ' (28 - 2 - 14) / 2 = 6 pixels down.
        e.Graphics.DrawString(cbo.Items.Item(e.Index).ToString, cboFont, System.Drawing.Brushes.Black, e.Bounds.X + 2, e.Bounds.Y + ((e.Bounds.Height - 2 - Me.cboFont.Height) / 2))
    End Sub
    Private Sub cbo_MeasureItem(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MeasureItemEventArgs) Handles cbo.MeasureItem
        ' On Error Resume Next
        e.ItemHeight = 28
        ' Every item is 28 pixels tall and as wide as the combo box.
        e.ItemWidth = cbo.Width
    End Sub
    Private Sub cmdCalc_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCalc.Click
        ' On Error Resume Next

        FormLoaded = False

        Dim z, x As Double
        Dim item As Integer

        ' Example: item 12 (m -> foot) uses 1 / fact(1) = 1 / 0.3048 ≈ 3.2808. Items 0 and 11, or
        ' -1 when nothing is selected, fall to a factor of 1.
        item = cbo.SelectedIndex
        Select Case item
            Case 1 To 10 '  foot      ->  m
                factor = fact(item)
            Case 12 To 21
                factor = 1.0# / fact(item - 11)
            Case Else
                factor = 1.0#
        End Select

        z = GetNumber(txt.Text)
        ' Writes the parsed value back, so the input shows the number that was actually converted.
        txt.Text = CStr(z)

        Select Case item
            Case 0 '	° celsius
                ' Example: 212 °F gives (212 - 32) * 5 / 9 = 100 °C.
                x = ((z - 32.0#) * 5.0# / 9.0#)
                lbl.Text = ShowNumberHR(x)
            Case 11 '	° fahrenheit
                ' Example: 100 °C gives 32 + 9 * 100 / 5 = 212 °F.
                x = 32.0# + 9.0# * z / 5.0#
                lbl.Text = ShowNumberHR(x)
            Case Else
                x = z * factor
                ' For factor-based items, a zero result, for example from an input of 0, is shown
                ' as "?". The temperature results show 0 normally.
                If x = 0.0 Then
                    lbl.Text = "?"
                Else
                    lbl.Text = ShowNumberHR(x)
                End If
        End Select

        FormLoaded = True

    End Sub
    Protected Overrides Sub OnKeyDown(ByVal kea As System.Windows.Forms.KeyEventArgs)


        Select Case kea.KeyCode
            Case Keys.Enter, Keys.Return
                ' Enter runs the same conversion as clicking cmdCalc.
                cmdCalc_Click(cmdCalc, New System.EventArgs())

            Case Keys.Escape
                Me.Close()

        End Select

    End Sub
    Private Sub Txt_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt.TextChanged
        ' Any edit by the user clears the old result, so lbl never shows a value that belongs to
        ' different input.
        If Not FormLoaded Then Exit Sub
        lbl.Text = ""
    End Sub
    Private Sub pnlMe_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlMe.MouseDown

        MouseButton = e.Button
        CurrentPosition.X = e.X
        CurrentPosition.Y = e.Y

    End Sub
    Private Sub pnlMe_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlMe.MouseMove

        ' The form moves only while the left button is held; it stays in place for other buttons.
        Select Case MouseButton
            Case MouseButtons.Left
                Top = Cursor.Position.Y - CurrentPosition.Y
                Left = Cursor.Position.X - CurrentPosition.X
            Case MouseButtons.None
                Exit Sub
        End Select

    End Sub
    Private Sub pnlMe_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlMe.MouseUp
        ' Ends the drag started in pnlMe_MouseDown.
        MouseButton = MouseButtons.None
    End Sub
    Private Sub cmdExit_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdExit.MouseEnter
        ' Shows the hover image while the mouse is over the exit button.
        cmdExit.ImageIndex = 1
    End Sub
    Private Sub cmdExit_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdExit.MouseLeave
        cmdExit.ImageIndex = 0
    End Sub
    Private Sub cmdExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        Me.Close()
    End Sub

    Private Sub Me_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Turns the change handlers off and restores psw to the value saved in Load.
        FormLoaded = False
        psw = prev_psw
    End Sub

End Class
