' Changes the company linked to a reservation. Load fills ComboBoxCompany with an Individual entry
' of comno 0 plus every gcompany row, then selects the reservation's current company. Update
' writes the chosen comno back to sptbrs, logs the new name and refreshes Frm_Reserve_Reg.
Option Compare Text
Imports System.Data.SqlClient

Public Class Frm_Res_ChgCompany
    Dim DS As New DataSet

    Private Sub Frm_Res_ChgCompany_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim DR As DataRow = GetDRParams("select sptbrs.name,sptbrs.arrivaldate,sptbrs.departuredate,sptbrs.advancerecd,sptbrs.advanceadjd,sptbrs.refundamount from sptbrs where ctrlno=@ctrlno", New SqlParameter("@ctrlno", CInt(G_RS_CtrlNo)))
        If Not IsNothing(DR) Then LabelGuest.Text = "Reservation No. " & G_RS_CtrlNo & " : " & Trim(GiveNull(DR("name"), "")) & "   Arrival " & FormatDate(DR("arrivaldate"), "dd/MM/yy") & "   Departure " & FormatDate(DR("departuredate"), "dd/MM/yy")
        ' The comno 0 row lets a reservation be set to no company. The whole union is sorted by
        ' name, so Individual sits in alphabetical order and not necessarily first.
        ExecuteSQLDs(DS, "select comno=0,name='Individual' union all select comno,name from gcompany order by name", "co")
        ComboBoxCompany.DataSource = DS.Tables("co")
        ComboBoxCompany.DisplayMember = "name"
        ComboBoxCompany.ValueMember = "comno"
        Dim DRC As DataRow = GetDRParams("select company from sptbrs where ctrlno=@ctrlno", New SqlParameter("@ctrlno", CInt(G_RS_CtrlNo)))
        ' A null company becomes 0, which selects Individual.
        If Not IsNothing(DRC) Then ComboBoxCompany.SelectedValue = CInt(Val("" & GiveNull(DRC("company"), 0)))
    End Sub

    Private Sub ButtonUpdate_Click(sender As Object, e As EventArgs) Handles ButtonUpdate.Click
        ' Nothing is saved when no entry is selected.
        If IsNothing(ComboBoxCompany.SelectedValue) Then Exit Sub
        ExecuteSQLWithParams("update sptbrs set company=@company where ctrlno=@ctrlno", New SqlParameter("@company", CInt(ComboBoxCompany.SelectedValue)), New SqlParameter("@ctrlno", CInt(G_RS_CtrlNo)))
        ACCLOG("Reservation Entry " & G_RS_CtrlNo & " company/TA changed to " & ComboBoxCompany.Text, 204)
        Frm_Reserve_Reg.UpDateDGV()
        Me.Close()
    End Sub

    Private Sub ButtonClose_Click(sender As Object, e As EventArgs) Handles ButtonClose.Click
        Me.Close()
    End Sub

    Private Sub Frm_Res_ChgCompany_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

End Class
