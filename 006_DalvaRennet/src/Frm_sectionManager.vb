' Maintains the roomsection table through a grid plus a bank of text boxes, moving between a
' browse state (BCancel) and two entry states (BNew, BEdit). Selecting a grid row copies that row
' into the boxes. Save and Update build SQL from the boxes and then call BRefresh, which reloads
' the grid and returns to browse. The state list box is filled from the states table at load,
' before the first refresh, because row entry writes into it.
Option Compare Text
Imports JalroDex
Public Class Frm_sectionManager
    ''' <summary>
    ''' Returns an empty string for Nothing or DBNull, and otherwise doubles each single quote so
    ''' the value fits inside a quoted SQL literal; for example O'Neil becomes O''Neil.
    ''' </summary>
    Private Function SqlText(value As Object) As String
        If value Is Nothing OrElse IsDBNull(value) Then Return ""
        Return CStr(value).Replace("'", "''")
    End Function
    Public Sub BRefresh()
        ' SETDGVPOS and GetDGVPOS bracket the grid rebuild under the same key "1", and then
        ' BCancel puts the form back into browse mode.
        SETDGVPOS(DGV1, "1")
        Generate()
        GetDGVPOS(DGV1, "1")
        BCancel()
    End Sub
    ''' <summary>
    ''' Browse state: the grid is enabled and focused, every box is read-only, and only New, Edit
    ''' and Refresh can be clicked.
    ''' </summary>
    Public Sub BCancel()
        ButtonNew.Enabled = True
        CheckBox1.Enabled = True
        ButtonSave.Enabled = False
        ButtonEdit.Enabled = True
        ButtonUpdate.Enabled = False
        ButtonCancel.Enabled = False
        ButtonRefresh.Enabled = True
        TBName.ReadOnly = True
        TBAdd1.ReadOnly = True
        TBAdd2.ReadOnly = True
        TBAdd3.ReadOnly = True
        TBCity.ReadOnly = True
        PbtbListState.Enabled = False
        TBPIN.ReadOnly = True
        TBPhones.ReadOnly = True
        TBEMail.ReadOnly = True
        TBWebSite.ReadOnly = True
        TBCountry.ReadOnly = True
        DGV1.Enabled = True

        DGV1.Focus()
    End Sub
    Public Sub BNew()
        ' The insert runs only while roomsection has no rows, so the first New on an empty table
        ' seeds a row from company 1, with pin and state left blank.
        ExecuteSQL("if not exists(select * from roomsection) insert into roomsection select name,add1,add2,add3,city,'','',country,phone,email, website from  company where company=1",0,999999999,"org")
        ButtonNew.Enabled = False
        CheckBox1.Enabled = False
        ButtonSave.Enabled = True
        ButtonEdit.Enabled = False
        ButtonUpdate.Enabled = False
        ButtonCancel.Enabled = True
        ButtonRefresh.Enabled = False
        DGV1.Enabled = False
        TBName.ReadOnly = False
        TBAdd1.ReadOnly = False
        TBAdd2.ReadOnly = False
        TBAdd3.ReadOnly = False
        TBCity.ReadOnly = False
        PbtbListState.Enabled = True
        TBPIN.ReadOnly = False
        TBPhones.ReadOnly = False
        TBEMail.ReadOnly = False
        TBWebSite.ReadOnly = False
        TBCountry.ReadOnly = False
        ' A checked CheckBox1 keeps the values already shown as a starting template; unchecked,
        ' every box is cleared except the state list.
        If CheckBox1.CheckState = CheckState.Unchecked Then
            TBName.Text = ""
            TBAdd1.Text = ""
            TBAdd2.Text = ""
            TBAdd3.Text = ""
            TBCity.Text = ""
            TBCountry.Text = ""
            TBPIN.Text = ""
            TBPhones.Text = ""
            TBEMail.Text = ""
            TBWebSite.Text = ""

        End If
        TBName.Focus()
    End Sub
    Public Sub BSave()
        If TBName.Text = "" Then
            MsgBox("The name can not be blank")
            Exit Sub
        End If
        ' The values are positional and follow the same column order as the seeding insert in
        ' BNew: name, three address lines, city, pin, state, country, phone, email, website.
        ExecuteSQL("insert into roomsection values ('" & SqlText(TBName.Text) & "','" & SqlText(TBAdd1.Text) & "','" & SqlText(TBAdd2.Text) & "','" & SqlText(TBAdd3.Text) & "','" & SqlText(TBCity.Text) & "','" & SqlText(TBPIN.Text) & "','" & SqlText(PbtbListState.DRV("name")) _
                   & "','" & SqlText(TBCountry.Text) & "','" & SqlText(TBPhones.Text) & "','" & SqlText(TBEMail.Text) & "','" & SqlText(TBWebSite.Text) & "')",0,999999999,"org")
        ' Reloading after the insert also switches the buttons back to browse mode.
        BRefresh()
    End Sub
    ''' <summary>
    ''' Same entry state as BNew, except Update is enabled instead of Save and the boxes keep the
    ''' loaded row.
    ''' </summary>
    Public Sub BEdit()
        ButtonNew.Enabled = False
        CheckBox1.Enabled = False
        ButtonSave.Enabled = False
        ButtonEdit.Enabled = False
        ButtonUpdate.Enabled = True
        ButtonCancel.Enabled = True
        ButtonRefresh.Enabled = False
        DGV1.Enabled = False
        TBName.ReadOnly = False
        TBAdd1.ReadOnly = False
        TBAdd2.ReadOnly = False
        TBAdd3.ReadOnly = False
        TBCity.ReadOnly = False
        PbtbListState.Enabled = True
        TBPIN.ReadOnly = False
        TBPhones.ReadOnly = False
        TBEMail.ReadOnly = False
        TBWebSite.ReadOnly = False
        TBCountry.ReadOnly = False
        TBName.Focus()
    End Sub
    Public Sub BUpdate()
        ' The grid stays disabled while editing, so CurrentRow is still the row whose values were
        ' loaded into the boxes, and its ctrlno picks the record to update.
        If DGV1.CurrentRow Is Nothing Then Exit Sub
        If TBName.Text.Trim = "" Then
            MsgBox("The name can not be blank")
            Exit Sub
        End If
        ExecuteSQL("update roomsection set name='" & SqlText(TBName.Text.Trim) & "',add1='" & SqlText(TBAdd1.Text.Trim) & "',add2='" & SqlText(TBAdd2.Text.Trim) & "',add3='" & SqlText(TBAdd3.Text.Trim) & "',city='" & SqlText(TBCity.Text.Trim) & "',pin='" & SqlText(TBPIN.Text.Trim) & "',state='" _
                   & SqlText(PbtbListState.DRV("name").trim) & "',country='" & SqlText(TBCountry.Text.Trim) & "',phone='" & SqlText(TBPhones.Text.Trim) & "',email='" & SqlText(TBEMail.Text.Trim) & "',website='" & SqlText(TBWebSite.Text.Trim) & "' where ctrlno=" _
                   & DGV1.CurrentRow.Cells("ctrlno").Value,0,999999999,"org")
        BRefresh()

    End Sub
    Public Sub Generate()
        Dim ds As New DataSet
        ' Every row is read into table "1", ordered by ctrlno.
        ExecuteSQLDs(ds, "select * from roomsection order by ctrlno", "1",10000000,0,"org")
        DGV1.DataSource = ds.Tables("1")
        ' Column 0 and every column from index 2 onward are hidden, so only index 1 shows; with 12
        ' columns, indexes 0 and 2 through 11 are hidden.
        DGV1.Columns(0).Visible = False

        For k As Integer = 2 To DGV1.Columns.Count - 1 Step 1
            DGV1.Columns(k).Visible = False
        Next

        DGV1.Columns("name").Width = 300
    End Sub
    Private Sub ButtonExit_Click(sender As System.Object, e As System.EventArgs) Handles ButtonExit.Click
        Close()
    End Sub

    Private Sub Frm_sectionManager_Activated(sender As Object, e As System.EventArgs) Handles Me.Activated
        ' Runs on every activation, so the form is maximized again each time it regains focus.
        WindowState = FormWindowState.Maximized
    End Sub

    Private Sub Frm_sectionManager_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        MyBase.Dispose()
    End Sub

    Private Sub Frm_sectionManager_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' The list both displays and returns the states name column, with ListBox1 as its word
        ' list. BSave and BUpdate read that name back through DRV.
        With PbtbListState
            .SQL = "select  * from states"
            .DPMember = "name"
            .VALMember = "name"
            .CNSTR = CnString
            .LSTWords = ListBox1
            .GetData()
        End With
        ' Runs after the state list is configured, because row entry during the refresh writes
        ' PbtbListState.Text.
        BRefresh()
    End Sub

    Private Sub DGV1_CellContentClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV1.CellContentClick

    End Sub

    Private Sub DGV1_RowEnter(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV1.RowEnter
        ' Fires when the rebuilt grid gets its current row and on each row change, copying that
        ' row's columns into the boxes by column name.
        If IsNothing(DGV1.Rows(e.RowIndex)) Then Exit Sub
        With DGV1
            TBName.Text = DGV1.Rows(e.RowIndex).Cells("name").Value
            TBAdd1.Text = DGV1.Rows(e.RowIndex).Cells("add1").Value
            TBAdd2.Text = DGV1.Rows(e.RowIndex).Cells("add2").Value
            ' Only add3 and city pass through GiveNull with an empty-string argument; the other
            ' columns are assigned directly.
            TBAdd3.Text = GiveNull(DGV1.Rows(e.RowIndex).Cells("add3").Value, "", 0)
            TBCity.Text = GiveNull(DGV1.Rows(e.RowIndex).Cells("city").Value, "", 0)
            TBPIN.Text = DGV1.Rows(e.RowIndex).Cells("pin").Value
            PbtbListState.Text = DGV1.Rows(e.RowIndex).Cells("state").Value
            TBCountry.Text = DGV1.Rows(e.RowIndex).Cells("country").Value
            TBPhones.Text = DGV1.Rows(e.RowIndex).Cells("phone").Value
            TBEMail.Text = DGV1.Rows(e.RowIndex).Cells("email").Value
            TBWebSite.Text = DGV1.Rows(e.RowIndex).Cells("website").Value
        End With
    End Sub

    ''' <summary>
    ''' Each button handler only calls its matching B method; the Enabled flags set by BCancel, BNew
    ''' and BEdit decide which of them can fire.
    ''' </summary>
    Private Sub ButtonNew_Click(sender As System.Object, e As System.EventArgs) Handles ButtonNew.Click
        BNew()
    End Sub

    Private Sub ButtonSave_Click(sender As System.Object, e As System.EventArgs) Handles ButtonSave.Click
        BSave()
    End Sub

    Private Sub ButtonEdit_Click(sender As System.Object, e As System.EventArgs) Handles ButtonEdit.Click
        BEdit()
    End Sub

    Private Sub ButtonUpdate_Click(sender As System.Object, e As System.EventArgs) Handles ButtonUpdate.Click
        BUpdate()
    End Sub

    Private Sub ButtonCancel_Click(sender As System.Object, e As System.EventArgs) Handles ButtonCancel.Click
        BCancel()
    End Sub

    Private Sub ButtonRefresh_Click(sender As System.Object, e As System.EventArgs) Handles ButtonRefresh.Click
        BRefresh()
    End Sub
End Class
