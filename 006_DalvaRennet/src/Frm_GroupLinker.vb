' Links general-ledger accounts of this database with the same-titled accounts of the other hotels
' listed in groupconnection, for the account category chosen from glflag; the work is done in
' ButtonLink_Click.
Option Compare Text

Imports System.Data.SqlClient

Public Class Frm_GroupLinker

    Private Sub Frm_GroupLinker_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    Private Sub Frm_GroupLinker_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        With ComboBoxFlag
            .DataSource = Frm_Ledger.GetTable("select code,name from glflag order by name")
            .DisplayMember = "name"
            .ValueMember = "code"
        End With
    End Sub

    ''' <summary>
    ''' Links every account of the category in company 1 with the account of the same title in company 1 of each
    ''' connected hotel (Add-Ins > Server Connection Details) into grouplinker, under the account's number as link id.
    ''' </summary>
    Private Sub ButtonLink_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLink.Click
        If ComboBoxFlag.SelectedIndex < 0 Then Exit Sub
        ' Only company 1 and its latest financial year in finyear are read, both here and on each
        ' remote server.
        Dim T As DataTable = Frm_Ledger.GetTable("select cgp_actno,cgp_desc from glprimld where company=1 and flag=@flag and fy=(select max(fy) from finyear where company=1)", New SqlParameter("@flag", ComboBoxFlag.SelectedValue))
        Dim DS As New DataSet
        Dim N As Integer = 0
        Try
            For Each C As DataRow In Frm_Ledger.GetTable("select * from groupconnection").Rows
                ' The connection string is built from the groupconnection row; a hotel whose query
                ' returns False is skipped, and the remaining hotels still run.
                If ExecuteSQLDs(DS, "select cgp_actno,cgp_desc from glprimld where company=1 and fy=(select max(fy) from finyear where company=1)", "H", 100000, 0, "Server=" & C("groupservername") & ";Database=" & C("groupdatabasename") & ";User ID=" & C("groupusername") & ";Password=" & C("grouppassword") & ";Trusted_Connection=False;") = False Then Continue For
                For Each R As DataRow In T.Rows
                    For Each A As DataRow In DS.Tables("H").Rows
                        ' Titles must match in full; Option Compare Text makes the comparison
                        ' case-insensitive.
                        If A("cgp_desc") <> R("cgp_desc") Then Continue For
                        ' Deleting first keeps one grouplinker row per link id and hotel number,
                        ' so running the link again replaces links instead of duplicating them.
                        ExecuteSQLWithParams("delete from grouplinker where linkid=@linkid and hno=@hno insert into grouplinker (linkid,hno,company,glactno) values (@linkid,@hno,1,@glactno)", _
                            New SqlParameter("@linkid", R("cgp_actno")), New SqlParameter("@hno", C("ctrlno")), New SqlParameter("@glactno", A("cgp_actno")))
                        N = N + 1
                    Next
                Next
            Next
            ' N counts every matching pair written, across all hotels.
            LabelStatus.Text = N & " account(s) linked"
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub ButtonClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClose.Click
        Me.Close()
    End Sub
End Class
