' Designer-generated partial Windows Forms class that declares the form's controls, working fields
' and integer code constants, and defines no methods. The four controls are declared WithEvents,
' so handler methods can attach to their events with Handles clauses. The other fields hold mouse
' and grid-cell tracking, per-channel byte and floating-point arrays, and scalar working values,
' all shared across the class. The constants form separate numeric groups whose values never
' repeat within a group.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class S8_ADJ
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer

    Friend WithEvents lbInstr_3o As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents chk20mA As System.Windows.Forms.CheckBox
    Friend WithEvents lbPrInstr_4 As System.Windows.Forms.Label

    Private CurrentPosition As Point
    Private MouseButton As MouseButtons

    Private prev_psw As Integer
    Private FormLoaded As Boolean
    Private MouseDataGrid As Integer
    ''' <summary>
    ''' DataGridViewCellMouseEventArgs carries the row and column index of the grid cell a mouse
    ''' event occurred on.
    ''' </summary>
    Private MouseLocation As System.Windows.Forms.DataGridViewCellMouseEventArgs
    Private MnuSize As Size

    Private trigger_busy As Boolean

    '   adj
    Const def_offset As UShort = 1      ' value used to create default
    Const adj_setup As Integer = 2
    Const get_def As Integer = 20
    Const get_cali As Integer = 40

    Dim ch_cnt As Integer
    Dim ch_def As Byte()
    Dim ch_cali As Byte()
    ''' <summary>
    ''' This array and the other unsized arrays below are Nothing until given a size, so indexing
    ''' them before ReDim raises a NullReferenceException.
    ''' </summary>
    Dim ch_gain() As Single
    Dim ch_offset() As Single
    Dim pr_idx As Integer

    Dim adj_selected() As Boolean
    Dim adj_offset() As Integer     'for tk adjustment only
    Dim adj_gain() As Integer
    Dim adj_cnt() As Integer
    Dim adj_step As Integer
    Dim adj_time As Long
    Dim Chann_function As Integer
    Dim adjust() As Integer             ' adjustment values from device
    Dim offset() As Double             ' adjustment values from device
    Dim gain() As Double             ' adjustment values from device
    '   final
    Dim Tx_ref As Double
    Dim Rg As Double
    Dim Ro As Double
    Dim lin As Double
    Dim Gx As Double
    Dim final As Double
    Dim minlim As Double
    Dim maxlim As Double
    Dim Pr_cnt As Integer
    Dim fail_cnt As Integer
    ''' <summary>
    ''' Being Long, the sum can grow past the Integer range without overflowing.
    ''' </summary>
    Dim Sum_20mA As Long

    '   press
    Dim myFUN_def As Integer
    Dim Pr_def As Integer
    Dim myFUN_20mA As Integer
    Dim Pr_20mA As Double

    Dim myFUN_raw As Integer
    Dim myFUN_cali As Integer
    Dim myFUN_gain As Integer
    Dim myFUN_FS As Integer
    Dim myFUN_offset As Integer
    Dim myFUN_BS As Integer
    Dim Ra As Double
    Dim cnt As Double
    Dim Pr_bar As Double
    Dim Pr_mA As Double
    Dim Pr_FS As Double
    Dim Pr_BS As Double


    '   adj:
    Const show_sens As Integer = 100
    Const show_sampl As Integer = 120
    Const show_offset As Integer = 140
    Const show_gain As Integer = 160
    Const show_actual As Integer = 200

    Const offset_sel As Integer = 250
    Const offset_start As Integer = 300
    Const offset_values As Integer = 350
    Const offset_save As Integer = 400

    Const row_sel As Integer = 450
    Const row_sel_ok As Integer = 500
    Const TK_final_start As Integer = 550
    Const TK_final_start_ok As Integer = 600
    Const TK_final_values As Integer = 650
    Const TK_final_text As Integer = 700
    Const TK_final_text_ok As Integer = 750
    Const TK_final_store As Integer = 800

    ''' <summary>
    ''' The pressure codes run 1000 to 1070 in steps of 10, above every other code declared here.
    ''' </summary>
    Const Pr_row_sel As Integer = 1000
    Const Pr_row_ok As Integer = 1010
    Const Pr_type As Integer = 1020
    Const Pr_type_ok As Integer = 1030
    Const Pr_type_save As Integer = 1040
    Const Pr_20mA_ok As Integer = 1050
    Const Pr_20mA_values As Integer = 1060
    Const Pr_20mA_save As Integer = 1070

    '   adj_save:
    Const var_save As Integer = 50
    Const var_load As Integer = 51
    Const var_ok As Integer = 52
    Const var_error As Integer = 53
    Const var_cancel As Integer = 54

    Dim Lin_FeCuNi As Short()
    Dim Lin_NiCrNi As Short()
End Class
