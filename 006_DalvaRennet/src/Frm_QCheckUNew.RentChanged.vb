' Both handlers recompute the nett rent through the same CalCulateNettRent call on this partial
' form, so a checkbox change and a text edit lead to one calculation.
Imports System.Data.Odbc
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports Newtonsoft.Json.Linq
Imports DalvaRen.Renreto.Payroll
Partial Public Class Frm_QCheckUNew
    Inherits System.Windows.Forms.Form


    Private Sub CheckBox2NettRent_CheckedChanged(sender As Object, e As EventArgs)
        CalCulateNettRent()
    End Sub

    ''' <summary>
    ''' TextChanged fires on every edit, including each keystroke, so the recalculation also runs on
    ''' partly typed or empty text.
    ''' </summary>
    Private Sub TbNumber2Rent_TextChanged(sender As Object, e As EventArgs) Handles TbNumber2Rent.TextChanged
        CalCulateNettRent()
    End Sub
End Class
