Option Compare Text
Imports System.Data.SqlClient

Partial Public Class Frm_POCreate
    Sub FillItems()
        If Started = False Then Exit Sub
        If PbCStore.SelectedItem Is Nothing Then Exit Sub
        Dim DR As DataRow = GetDRParams("select company,storeno from store where storeno=@storeno", New SqlParameter("@storeno", PbCStore.SelectedValue))
        If IsNothing(DR) Then Exit Sub
        Dim FY As Integer = GetFY(DR("company"), DateTimePicker1.Value)
        If FY = 0 Then
            MsgBox("There is no financial account for the date you have selected.", MsgBoxStyle.OkOnly, "W A R N I N G ! ! ! ")
            Exit Sub
        End If
        Cursor = Cursors.WaitCursor
        PBList1.SQL = "select '.' + rtrim(iname) + '.' iname1,*,(select balance from storeprimary where ictrlno=storeitems.ctrlno and fy=" & FY & ") balance from storeitems where storeno = " & DR("storeno") & " order by iname"
        PBList1.CNSTR = CnString
        PBList1.DPMember = "iname1"
        PBList1.VALMember = "ctrlno"
        PBList1.GetData()
        Using da As New SqlDataAdapter("select name=upper(suppliers.name),suppliers.stmode,suppliers.sid from suppliers where sid in (select sid from suppglac where supplier=suppliers.sid and fy in (select fy from finyear where company=@company)) order by name", CnString)
            da.SelectCommand.Parameters.AddWithValue("@company", DR("company"))
            DSClear(DS, "supp")
            da.Fill(DS, "supp")
        End Using
        PBCSeller.DataSource = DS.Tables("supp")
        PBCSeller.DisplayMember = "name"
        PBCSeller.ValueMember = "sid"
        Cursor = Cursors.Default
    End Sub
End Class
