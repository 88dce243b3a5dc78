' Shows, for one company and a date range, each gstactnum account's debit and credit voucher
' totals and their difference. The shown table can be passed to the report viewer for printing.
' MakeDGV runs again when the company changes, when the date control raises On_Changed and when
' Retrieve is pressed.
Option Compare Text
Imports System.Data.SqlClient

Public Class Frm_INPUTReport
    Dim DS As New DataSet
    ''' <summary>
    ''' Populating is True while Load binds the company combo. Binding raises SelectedIndexChanged,
    ''' and this flag keeps MakeDGV from querying then.
    ''' </summary>
    Dim Populating As Boolean

    Private Sub Frm_INPUTReport_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Populating = True
        ExecuteSQLDs(DS, "select company,name from company order by company", "co")
        ComboBoxCompany.DataSource = DS.Tables("co")
        ComboBoxCompany.DisplayMember = "name"
        ComboBoxCompany.ValueMember = "company"
        Populating = False
        ActiveDPNet1.DP1.Value = DateSerial(Today.Year, Today.Month, 1)
        ActiveDPNet1.DP2.Value = Today
        MakeDGV()
    End Sub

    Public Sub MakeDGV()
        If Populating Or IsNothing(ComboBoxCompany.SelectedValue) Then Exit Sub
        Dim DT As New DataTable
        Using Cn As New SqlConnection(CnString)
            ' Outstanding is debits less credits for each account, e.g. 1000 debit and 400 credit
            ' give 600. The two datediff tests keep vouchers dated from the first day to the last
            ' day, both days included, whatever the time of day.
            Dim DA As New SqlDataAdapter("select [Account]=gstactnum.name,[Input (Debit)]=sum(case when vouchers.amttyp='D' then vouchers.amt else 0 end),[Credit]=sum(case when vouchers.amttyp='C' then vouchers.amt else 0 end),[Outstanding]=sum(case when vouchers.amttyp='D' then vouchers.amt else -vouchers.amt end) " & _
                "from vouchers join gstactnum on gstactnum.actnum=vouchers.actnum where vouchers.company=@company and datediff(d,@d1,vouchers.txndt)>=0 and datediff(d,vouchers.txndt,@d2)>=0 group by gstactnum.name order by gstactnum.name", Cn)
            ' SelectedValue is the company column of the bound row, converted to an integer for
            ' the parameter.
            DA.SelectCommand.Parameters.AddWithValue("@company", CInt(ComboBoxCompany.SelectedValue))
            DA.SelectCommand.Parameters.AddWithValue("@d1", ActiveDPNet1.DP1.Value.Date)
            DA.SelectCommand.Parameters.AddWithValue("@d2", ActiveDPNet1.DP2.Value.Date)
            DA.Fill(DT)
        End Using
        DGV1.DataSource = DT
    End Sub

    Private Sub ButtonRetrieve_Click(sender As Object, e As EventArgs) Handles ButtonRetrieve.Click
        MakeDGV()
    End Sub

    Private Sub ComboBoxCompany_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxCompany.SelectedIndexChanged
        MakeDGV()
    End Sub

    Private Sub ActiveDPNet1_On_Changed(sender As Object, e As EventArgs) Handles ActiveDPNet1.On_Changed
        MakeDGV()
    End Sub

    Private Sub ButtonPrint_Click(sender As Object, e As EventArgs) Handles ButtonPrint.Click
        ' DataSource holds no table until the first fill, so Print does nothing before then.
        If Not TypeOf DGV1.DataSource Is DataTable Then Exit Sub
        ' The report number, the shown table, a title with the date range and the company are all
        ' put in G_Cry before the viewer opens.
        G_Cry.CryNo = 502
        G_Cry.CryPara1 = CType(DGV1.DataSource, DataTable)
        G_Cry.CryTitle = "Outstanding TDS / Input GST Report" & " - " & FormatDate(ActiveDPNet1.DP1.Value, "dd MMM yyyy") & " to " & FormatDate(ActiveDPNet1.DP2.Value, "dd MMM yyyy")
        G_Cry.CryCompany = ComboBoxCompany.SelectedValue
        Frm_Cry_ReportViewer.ShowDialog()
    End Sub

    Private Sub ButtonClose_Click(sender As Object, e As EventArgs) Handles ButtonClose.Click
        Me.Close()
    End Sub

    Private Sub Frm_INPUTReport_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

End Class
