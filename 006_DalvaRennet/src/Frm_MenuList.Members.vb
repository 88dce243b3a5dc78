Imports System.Data.SqlClient

Partial Public Class Frm_MenuList
    Sub UpdateGroups()
        ExecuteSQLDs(DS, "select code,name from kitgroup order by name", "grp")
        ExecuteSQLDs(DS, "select code,name from kitclass order by name", "class")
        ExecuteSQLDs(DS, "select code,name from kitclass_2 order by name", "subclass")
        Dim Combos() As ComboBox = {ComboBoxGrp, ComboBoxClass, ComboBoxsubClass, ComboBoxGrp2, ComboBoxClass2, ComboBoxSubClass2}
        Dim Tables() As String = {"grp", "class", "subclass", "grp", "class", "subclass"}
        For I As Integer = 0 To Combos.Length - 1
            Combos(I).DataSource = DS.Tables(Tables(I)).Copy
            Combos(I).DisplayMember = "name"
            Combos(I).ValueMember = "code"
        Next
        DGVGroup.DataSource = DS.Tables("grp")
        DGVClass.DataSource = DS.Tables("class")
        DGVClass2.DataSource = DS.Tables("subclass")
    End Sub

    Sub UpdateItems()
        If ComboBoxChannel.SelectedValue Is Nothing Then Exit Sub
        Using da As New SqlDataAdapter("select icode,name from kitprime where rcode=@channel order by name", CnString)
            da.SelectCommand.Parameters.AddWithValue("@channel", ComboBoxChannel.SelectedValue)
            DSClear(DS, "items")
            da.Fill(DS, "items")
        End Using
        ComboBoxItems.DataSource = DS.Tables("items")
        ComboBoxItems.DisplayMember = "name"
        ComboBoxItems.ValueMember = "icode"
    End Sub
End Class
