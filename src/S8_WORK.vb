' Designer-generated half of a Windows Form: the constructor builds the controls through
' InitializeComponent, and Dispose releases the designer's component container before the base
' form disposes itself. It also declares the form's private state: mouse and grid positions,
' integer codes, limits and increments with temporary copies, and a set of update flags.
Imports VB = Microsoft.VisualBasic

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class S8_WORK
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.

    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes MyBase.Dispose run even if disposing the container throws.
        Try
            ' When disposing is False, managed components are left alone; the Nothing check covers
            ' a form whose container was never created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' New on these value types gives their zero defaults: Point (0,0) and MouseButtons.None.
    ''' </summary>
    Private CurrentPosition As New Point
    Private MouseButton As New MouseButtons
    Private prev_psw As Integer
    Private Ano As Integer
    Private FormLoaded As Boolean = False
    Private MouseDataGrid As Integer
    Private MouseLocation As System.Windows.Forms.DataGridViewCellMouseEventArgs
    Friend WithEvents picScaleT_print As System.Windows.Forms.PictureBox
    Friend WithEvents picCurve_print As System.Windows.Forms.PictureBox
    Friend WithEvents pnlStop As System.Windows.Forms.Panel
    Friend WithEvents lbS As System.Windows.Forms.Label
    Friend WithEvents lbR1 As System.Windows.Forms.Label
    Friend WithEvents lbS1 As System.Windows.Forms.Label
    Friend WithEvents lbO1 As System.Windows.Forms.Label
    Friend WithEvents pnlController2 As System.Windows.Forms.Panel
    Friend WithEvents pnlUlim As System.Windows.Forms.Panel
    Friend WithEvents pnlCmdWork As System.Windows.Forms.Panel
    Friend WithEvents lbParam As System.Windows.Forms.Label
    Friend WithEvents lbLoaded As System.Windows.Forms.Label

    Private refresh_busy As Boolean
    Private FUNulim As Integer
    Private FUNwiso As Integer
    Private FUNincr As Integer
    Private FUNllim As Integer
    Private FUNwdyn As Integer
    Private FUNactual As Integer
    Private FUNcstat As Integer
    Private FUNtstat As Integer
    Private myCtrl As Integer
    ''' <summary>
    ''' Each limit and increment has a tmp counterpart of the same type, so values copy between them
    ''' without conversion.
    ''' </summary>
    Private Ulim As Short
    Private Llim As Short
    Private tmpUlim As Short
    Private tmpLlim As Short
    Private Incr As Single
    Private Wiso As Single
    Private tmpIncr As Single
    Private tmpWiso As Single
    ''' <summary>
    ''' These update flags start False until set.
    ''' </summary>
    Private updInfo As Boolean
    Private updCmnt As Boolean
    Private updItem As Boolean
    Private updMach As Boolean
    Private updScal As Boolean
    Private updNote As Boolean
    Private repWait As Long
End Class
