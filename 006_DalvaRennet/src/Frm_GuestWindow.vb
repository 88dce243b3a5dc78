' Lists guest stays in a name combo box and shows the selected stay's details and yearly visit
' history. MakeCombo1 loads every guest row, or only the rows matching the search text, into the
' shared "guest" table and binds it to ComboBoxName. The Started flag keeps the selection handler
' idle while the binding is rebuilt. Each later selection fills the labels and reloads "dgv1" for
' DGV1 from the stay's cno.
Option Compare Text
Imports System.Data.SqlClient
Public Class Frm_GuestWindow
    Dim DS As New DataSet
    Dim DRV As DataRowView
    Dim SQL As String
    Dim Started As Boolean
    Sub MakeCombo1(Optional ByVal opt As Integer = 0)
        ' Cleared first because setting the DataSource and its members can raise
        ' SelectedIndexChanged before the list is fully bound.
        Started = False
        If opt = 0 Then 'Room No.
            ' ci_date and co_date come back as text, with a missing co_date turned into an empty
            ' string. ci_date1 keeps the raw datetime, so rows sort by real check-in time rather
            ' than by text.
            SQL = "select sc,phone,userchkin,userchkout,name,City,Rno,ci_date=converT(varchar(20),ci_date),co_date=isnull(convert(varchar(20),co_date),''),Rent,Discount,cno,gno,ci_date1=ci_date,add1,add2,add3,city,state,pin,male,female,child,(select name from gfoodplan where plantype=guest.foodplan) foodplan,(select name from gcompany where comno=guest.company) coname from guest order by name,ci_date1"
        Else
            SQL = "select sc,phone,userchkin,userchkout,name,City,Rno,ci_date=converT(varchar(20),ci_date),co_date=isnull(convert(varchar(20),co_date),''),Rent,Discount,cno,gno,ci_date1=ci_date,add1,add2,add3,city,state,pin,male,female,child,(select name from gfoodplan where plantype=guest.foodplan) foodplan,(select name from gcompany where comno=guest.company) coname from guest "
            ' A row matches when the text occurs anywhere in any listed column. A NULL column
            ' gives NULL from PATINDEX, so it cannot match. Search results have no ORDER BY.
            SQL += " where (PATINDEX('%' + @search + '%', name) <> 0 or PATINDEX('%' + @search + '%', add1) <> 0 or PATINDEX('%' + @search + '%', add2) <> 0 or PATINDEX('%' + @search + '%', city) <> 0 or PATINDEX('%' + @search + '%', add3) <> 0 or PATINDEX('%' + @search + '%', state) <> 0 or PATINDEX('%' + @search + '%', email) <> 0 or PATINDEX('%' + @search + '%', phone) <> 0)"
        End If
        Using cn As New SqlConnection(CnString)
            cn.Open()
            Dim da As New SqlDataAdapter(SQL, cn)
            If opt <> 0 Then
                da.SelectCommand.Parameters.AddWithValue("@search", TbNumber1.Text)
            End If
            ' Fill appends to an existing table, so old rows are cleared to avoid duplicates on
            ' reload.
            If DS.Tables.Contains("guest") Then
                DS.Tables("guest").Clear()
            End If
            da.Fill(DS, "guest")
            ComboBoxName.DataSource = DS.Tables("guest")
            ComboBoxName.DisplayMember = "name"
            ComboBoxName.ValueMember = "gno"

        End Using
        ' Set before SetIndex so that selection is handled and the labels get filled.
        Started = True
        SetIndex(ComboBoxName, 0)
    End Sub
    Private Sub ButtonClose_Click(sender As System.Object, e As System.EventArgs) Handles ButtonClose.Click
        Me.Close()
    End Sub
    Private Sub Frm_GuestWindow_Activated(sender As Object, e As System.EventArgs) Handles MyBase.Activated
        Me.WindowState = FormWindowState.Maximized
    End Sub
    Private Sub Frm_GuestWindow_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        Me.Dispose()
    End Sub
    Private Sub Frm_GuestWindow_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        MakeCombo1()
    End Sub
    Private Sub ComboBoxName_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles ComboBoxName.SelectedIndexChanged
        If Started = False Then Exit Sub
        DRV = ComboBoxName.SelectedItem
        LabelName.Text = DRV.Item("name")
        LabelAdd1.Text = GiveNull(DRV.Item("add1"), "", 0)
        LabelAdd2.Text = GiveNull(DRV.Item("add2"), "", 0)
        LabelAdd3.Text = GiveNull(DRV.Item("add3"), "", 0)
        LabelCity.Text = GiveNull(DRV.Item("city"), "", 0)
        LabelState.Text = GiveNull(DRV.Item("state"), "", 0)
        LabelPIN.Text = GiveNull(DRV.Item("pin"), "", 0)
        ' These columns skip GiveNull and so need non-null values; co_date is fine because the
        ' query already replaced NULL.
        LabelPhone.Text = DRV.Item("phone")
        LabelFoodPlan.Text = GiveNull(DRV.Item("foodplan"), "", 0)
        LabelCID.Text = DRV.Item("ci_date")
        LabelCOD.Text = DRV.Item("co_date")
        LabelCIBy.Text = DRV.Item("userchkin")
        LabelCOBy.Text = DRV.Item("userchkout")
        LabelRent.Text = DRV.Item("rent")
        LabelDiscount.Text = DRV.Item("discount")
        LabelSC.Text = DRV.Item("sc")
        LabelMAle.Text = DRV.Item("male")
        LabelFemale.Text = DRV.Item("female")
        LabelChild.Text = DRV.Item("child")

        LabelCompany.Text = GiveNull(DRV.Item("coname"), "", 0)
        LabelRNo.Text = DRV.Item("rno")

        ' History loads only for a nonzero cno; two stays in one year and one in the next give two
        ' rows, ordered by year.
        If GiveNull(DRV.Item("cno"), 0, 0) <> 0 Then
            SQL = "select [Visits]=count(*),[Year]=datepart(yyyy,ci_date) from guest where cno = @cno group by datepart(yyyy,ci_date) order by [Year]"
            Using cn As New SqlConnection(CnString)
                cn.Open()
                Dim da As New SqlDataAdapter(SQL, cn)
                da.SelectCommand.Parameters.AddWithValue("@cno", GiveNull(DRV.Item("cno"), 0, 0))
                If DS.Tables.Contains("dgv1") Then
                    DS.Tables("dgv1").Clear()
                End If
                da.Fill(DS, "dgv1")
                DGV1.DataSource = DS.Tables("dgv1")
            End Using
        ElseIf DS.Tables.Contains("dgv1") Then
            ' Empties the grid's table so the previous guest's visits do not stay on screen.
            DS.Tables("dgv1").Clear()
        End If

    End Sub

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        MakeCombo1()
    End Sub

    Private Sub ButtonSearch_Click(sender As System.Object, e As System.EventArgs) Handles ButtonSearch.Click
        ' Option 1 makes MakeCombo1 use the search query with TbNumber1's text.
        MakeCombo1(1)
    End Sub
End Class
