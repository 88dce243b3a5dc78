' Event handlers and setup for the form. FillTables fills the source combo with the distinct
' pend_code values from currentkot where pend_type is 1, and the target combo with every tno from
' kottable. Each list is loaded into its own named table of DS. Activation maximizes the form and
' calls SetCombo once Started is true, focus refreshes the grid, and F3 steps through the service
' types.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports PowerReports
Imports CrystalDecisions.CrystalReports.Engine

Partial Public Class Frm_KOT_Final
    Inherits System.Windows.Forms.Form

    Sub FillTables() 'fill the tables combo
        ExecuteSQLDs(DS, "select distinct pend_code  from currentkot where pend_type=1 order by pend_code", "1", 10000000, 0, "org")
        With CBFromTable
            ' The combo binds straight to DS table "1", so pend_code serves as both the shown text
            ' and the selected value.
            .DataSource = DS.Tables("1")
            .DisplayMember = "pend_Code"
            .ValueMember = "pend_code"
        End With
        SetIndex(CBFromTable, 0)
        ExecuteSQLDs(DS, "select tno  from kottable order by tno", "2", 10000000, 0, "org")
        With CBToTable
            .DataSource = DS.Tables("2")
            .DisplayMember = "tno"
            .ValueMember = "tno"
        End With
        SetIndex(CBToTable, 0)
    End Sub
    Private Sub ButtonClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClose.Click
        Me.Close()
    End Sub


    Private Sub Frm_KOT_Final_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Maximized
        ' SetCombo runs only after Started is true, so activations before that leave the combos as
        ' they are.
        If Started Then SetCombo()

    End Sub

    Private Sub Frm_KOT_Final_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    Private Sub Frm_KOT_Final_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.GotFocus
        Try
            ' Any exception from the grid refresh is caught and ignored, so a failure shows no
            ' message.
            UpdateGrid1()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub Frm_KOT_Final_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F3 Then
            ' Cycles the index 0 to 1 to 2 and back to 0; any other index, including -1 when
            ' nothing is selected, is left as it is.
            Select Case ComboServiceType.SelectedIndex
                Case 0
                    ComboServiceType.SelectedIndex = 1
                Case 1
                    ComboServiceType.SelectedIndex = 2
                Case 2
                    ComboServiceType.SelectedIndex = 0
            End Select
        End If
    End Sub

End Class
