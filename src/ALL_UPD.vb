Option Strict Off
Option Explicit On
''' <summary>
''' Help / Update dialog (Menu_Branch 1020).
''' </summary>
Public Class ALL_UPD
    Inherits System.Windows.Forms.Form
End Class
