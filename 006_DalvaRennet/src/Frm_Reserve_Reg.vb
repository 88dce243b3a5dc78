' Designer-generated part of a Windows Forms form, holding its component container plus private
' fields for SQL text, a data row view, two flags and a color.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_Reserve_Reg
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer

    Private SQL As String
    Private DRV As DataRowView
    Private Loaded As Boolean
    Private SQLPRN As String
    Private NotBlocked As Boolean
    Private RedBackColor As System.Drawing.Color

End Class
