' Lists the bills of a date range with each client's GSTIN, name, bill number, date and amount,
' and can print that list or write it to a CSV file. The range starts as the first of the current
' month to today. Changing the dates or pressing Retrieve reloads it. Print and export both work
' from the DataTable already in the grid, so they show exactly what was last retrieved.
Option Compare Text
Imports System.Data.SqlClient

Public Class Frm_PBACCGST
    Dim DS As New DataSet
    Dim Populating As Boolean

    Private Sub Frm_PBACCGST_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ActiveDPNet1.DP1.Value = DateSerial(Today.Year, Today.Month, 1)
        ActiveDPNet1.DP2.Value = Today
        MakeDGV()
    End Sub

    Public Sub MakeDGV()
        Dim DT As New DataTable
        Using Cn As New SqlConnection(CnString)
            ' Dates are compared as whole days, so bills at any time on either end date are
            ' included. Style 103 turns the bill date into dd/mm/yyyy text, so that column sorts
            ' and exports as text.
            Dim DA As New SqlDataAdapter("select [GSTIN]=clients.gstin,[Client]=clients.name,[Bill No]=bills.bno,[Bill Date]=convert(varchar(20),bills.txndt,103),[Bill Amount]=bills.amount " & _
                "from bills join clients on clients.ctrlno=bills.custid where datediff(d,@d1,bills.txndt)>=0 and datediff(d,bills.txndt,@d2)>=0 order by bills.txndt,bills.bno", Cn)
            DA.SelectCommand.Parameters.AddWithValue("@d1", ActiveDPNet1.DP1.Value.Date)
            DA.SelectCommand.Parameters.AddWithValue("@d2", ActiveDPNet1.DP2.Value.Date)
            DA.Fill(DT)
        End Using
        DGV1.DataSource = DT
    End Sub

    Private Sub ButtonRetrieve_Click(sender As Object, e As EventArgs) Handles ButtonRetrieve.Click
        MakeDGV()
    End Sub

    Private Sub ActiveDPNet1_On_Changed(sender As Object, e As EventArgs) Handles ActiveDPNet1.On_Changed
        MakeDGV()
    End Sub

    Private Sub ButtonPrint_Click(sender As Object, e As EventArgs) Handles ButtonPrint.Click
        If Not TypeOf DGV1.DataSource Is DataTable Then Exit Sub
        G_Cry.CryNo = 509
        G_Cry.CryPara1 = CType(DGV1.DataSource, DataTable)
        G_Cry.CryTitle = "GST Export" & " - " & FormatDate(ActiveDPNet1.DP1.Value, "dd MMM yyyy") & " to " & FormatDate(ActiveDPNet1.DP2.Value, "dd MMM yyyy")
        Frm_Cry_ReportViewer.ShowDialog()
    End Sub

    Private Sub ButtonExport_Click(sender As Object, e As EventArgs) Handles ButtonExport.Click
        If Not TypeOf DGV1.DataSource Is DataTable Then Exit Sub
        Dim DT As DataTable = DGV1.DataSource
        ' The file goes in the program's startup folder, with the two dates in ddMMMyy form in its
        ' name. A second export for the same range replaces the file.
        Dim FName As String = Application.StartupPath & "\GSTExport_" & FormatDate(ActiveDPNet1.DP1.Value, "ddMMMyy") & "_" & FormatDate(ActiveDPNet1.DP2.Value, "ddMMMyy") & ".csv"
        Using SW As New System.IO.StreamWriter(FName)
            Dim Cols As New List(Of String)
            For Each C As DataColumn In DT.Columns
                Cols.Add(C.ColumnName)
            Next
            SW.WriteLine(String.Join(",", Cols))
            For Each R As DataRow In DT.Rows
                Cols.Clear()
                For Each C As DataColumn In DT.Columns
                    ' Each value is trimmed, inner quotes are doubled and the whole is quoted, so
                    ' a name holding a comma or a quote stays one field: a"b becomes "a""b".
                    ' Header names are written unquoted.
                    Cols.Add("""" & R(C).ToString.Trim.Replace("""", """""") & """")
                Next
                SW.WriteLine(String.Join(",", Cols))
            Next
        End Using
        MsgBox("Exported to " & FName)
    End Sub

    Private Sub ButtonClose_Click(sender As Object, e As EventArgs) Handles ButtonClose.Click
        Me.Close()
    End Sub

    Private Sub Frm_PBACCGST_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

End Class
