' Maintains company records in the gcompany table: lists them in the PBName picker, optionally
' narrowed by state, city or an address line, and shows the selected row in read-only fields. New
' and Edit unlock the fields and set EditMode, Save builds one SQL batch that inserts or updates
' the row, and CancelEdit locks the fields again and reloads them from the picker. The shared SQL
' string, DataSet DS and the current row DRV carry data between these steps. Option Compare Text
' makes the string tests here case-insensitive, so EditMode = "edit" also matches "Edit".
Option Compare Text

Public Class Frm_GCOmpanyNew
    Dim ComingFromEdit As Boolean
    Private SQL As String
    ''' <summary>
    ''' Holds two tables: "category" for the distinct filter values and "categories" for the
    ''' filtered company rows that are counted.
    ''' </summary>
    Dim DS As New DataSet
    Dim DRV As DataRowView
    ''' <summary>
    ''' Set to "new" or "edit" by the buttons and cleared after a save; ButtonSave_Click takes
    ''' neither branch for any other value.
    ''' </summary>
    Dim EditMode As String

    ''' <summary>
    ''' Returns the form to browse mode and reloads the fields from the picker, discarding unsaved
    ''' typing.
    ''' </summary>
    Public Sub CancelEdit()
        ButtonNew.Enabled = True
        ButtonEdit.Enabled = True
        ButtonSave.Enabled = False
        ButtonCancel1.Enabled = False
        TBName.ReadOnly = True
        TBAdd1.ReadOnly = True
        TBAdd2.ReadOnly = True
        TBAdd3.ReadOnly = True
        TBCity.ReadOnly = True
        TBState.TXTSelection.ReadOnly = True
        TBState.Enabled = False
        TBPin.ReadOnly = True
        TBEMail.ReadOnly = True
        TBFax.ReadOnly = True
        TBPhone.ReadOnly = True
        TBContactPerson.ReadOnly = True
        TBTerms.ReadOnly = True
        TBGSTIN.ReadOnly = True
        CBGateWay.Enabled = False
        CBOnlineAllowed.Enabled = False
        FillTB()
    End Sub

    Private Sub ButtonExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExit.Click
        Me.Close()
        Exit Sub
    End Sub

    Private Sub Frm_GCOmpanyNew_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub Frm_GCOmpanyNew_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Releases the form as soon as it closes, so a closed instance cannot be shown again.
        MyBase.Dispose()
    End Sub

    Private Sub Frm_GCOmpanyNew_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        PBName.LSTWords = ListBox2
        PBName.SHLSTBOX = True
        With TBState
            .LSTWords = ListBox1
            .SHLSTBOX = True
            .TXTSelection.ReadOnly = True
            .CNSTR = CnString
            ' The name is wrapped in dots in name1, which the picker displays, while ctrlno stays
            ' the value member.
            .SQL = "select '.' +name + '.' name1,* from states order by name"
            .DPMember = "name1"
            .VALMember = "ctrlno"
            .GetData()
        End With

        With PBName
            .CNSTR = CnString
            .SQL = "select '.' + name + '.' name1,* from gcompany order by name"
            .DPMember = "name1"
            .VALMember = "comno"
            .GetData()
        End With


        ' The print button shows only when PWCheck1 returns True for these arguments.
        ButtonPrint.Visible = PWCheck1(703, 0, 0, 0)

        ' cnt is 0 if any company has a non-blank pw (NULL counts as blank), else 1, so password
        ' generation is enabled only while no company has one.
        Dim DR As DataRow = GetDR("if exists(select * from gcompany where isnull(pw,'') <> '' ) select cnt=0 else select  cnt=1", 0, 1000000)
        ButtonGEnPw.Enabled = If(DR("cnt") = 1, True, False)

        ' If this changes the index, SelectedIndexChanged already runs FillCategories and
        ' FillComboCompany before the explicit call below.
        ComboBoxCategory.SelectedIndex = 0
        FillComboCompany()
    End Sub

    Private Sub ComboBoxCategory_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxCategory.SelectedIndexChanged
        FillCategories()
        FillComboCompany()
    End Sub

    ''' <summary>
    ''' Fills the second combo with the distinct values of the column picked in ComboBoxCategory: 1
    ''' state, 2 city, 3 add3, 4 add2, 5 add1. For index 0 it is only hidden.
    ''' </summary>
    Sub FillCategories()

        ComboBoxCategories.Visible = If(ComboBoxCategory.SelectedIndex = 0, False, True)

        If ComboBoxCategory.SelectedIndex > 0 Then

            Dim CatString As String
            Select Case ComboBoxCategory.SelectedIndex
                Case 1
                    CatString = "state"
                Case 2
                    CatString = "city"
                Case 3
                    CatString = "add3"
                Case 4
                    CatString = "add2"
                Case 5
                    CatString = "add1"
                Case Else
                    CatString = ""
            End Select

            Using CNT1 As New SqlClient.SqlConnection(CnString)
                CNT1.Open()
                SQL = "select distinct " + CatString + " from gcompany order by " + CatString
                Dim DA As New SqlClient.SqlDataAdapter(SQL, CNT1)
                ' DataAdapter.Fill appends to an existing table, so old values are cleared first
                ' to keep values from an earlier category out.
                If DS.Tables.Contains("category") Then DS.Tables("category").Clear()
                DA.Fill(DS, "category")

                ComboBoxCategories.DataSource = DS.Tables("category")
                ComboBoxCategories.DisplayMember = CatString
                ComboBoxCategories.SelectedIndex = 0
            End Using
        End If

    End Sub


    ''' <summary>
    ''' Builds the WHERE clause from the category and the chosen value, reloads the picker with it
    ''' and counts the matches. With index 2 and value " Abc " the clause is city='Abc'. A different
    ''' value picked in the second combo is applied when Refresh calls this again.
    ''' </summary>
    Sub FillComboCompany()
        Dim SQlCategory As String = ""
        Select Case ComboBoxCategory.SelectedIndex
            Case 0
                SQlCategory = "1=1"
            Case 1
                SQlCategory = "state='" + MkSQLStr(Trim(ComboBoxCategories.Text)) + "'"
            Case 2
                SQlCategory = "city='" + MkSQLStr(Trim(ComboBoxCategories.Text)) + "'"
            Case 3
                SQlCategory = "add3='" + MkSQLStr(Trim(ComboBoxCategories.Text)) + "'"
            Case 4
                SQlCategory = "add2='" + MkSQLStr(Trim(ComboBoxCategories.Text)) + "'"
            Case 5
                SQlCategory = "add1='" + MkSQLStr(Trim(ComboBoxCategories.Text)) + "'"
        End Select

        SQL = "select '.'+name+'.' name1,* from gcompany where " + SQlCategory + " order by name"

        PBName.SQL = SQL
        PBName.GetData()

        ' Runs the same query a second time into DS only to get the row count for the label.
        ExecuteSQLDs(DS, SQL, "categories", 10000000, 0, "org")
        LabelCount.Text = "Total Count : " & DS.Tables("categories").Rows.Count

        FillTB()
    End Sub
    ''' <summary>
    ''' Blanks the fields and then copies each column of the picker's current row into them.
    ''' </summary>
    Sub FillTB()
        ' A failing line is skipped and the next one still runs. A DBNull column cannot be
        ' converted to text, so its box stays blank. With no row selected every line fails and the
        ' form shows empty fields.
        On Error Resume Next

        TBName.Text = ""
        TBAdd1.Text = ""
        TBAdd2.Text = ""
        TBAdd3.Text = ""
        TBCity.Text = ""
        TBState.Text = ""
        TBPin.Text = ""
        TBPhone.Text = ""
        TBFax.Text = ""
        TBEMail.Text = ""
        TBContactPerson.Text = ""

        PBName.RefreshDRV()
        DRV = PBName.DRV

        TBName.Text = DRV("name")
        TBAdd1.Text = DRV("add1")
        TBAdd2.Text = DRV("add2")
        TBAdd3.Text = DRV("add3")
        TBCity.Text = DRV("city")
        ' ToString turns a DBNull state into an empty string instead of an error.
        TBState.TXTSelection.Text = DRV.Item("state").ToString.Trim
        TBPin.Text = DRV("pin")
        TBPhone.Text = DRV("phone")
        TBFax.Text = DRV("fax")
        TBEMail.Text = DRV("email")
        TBContactPerson.Text = DRV("contact")
        TBTerms.Text = DRV("profile")
        TBGSTIN.Text = DRV("gstin")
        ' The stored number becomes the CheckState: 0 unchecked, 1 checked, 2 indeterminate.
        CBGateWay.CheckState = DRV("gateway")
        CBOnlineAllowed.CheckState = DRV("onlineallowed")
        Label13.Text = DRV("pw")

    End Sub

    Private Sub ButtonRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRefresh.Click
        FillComboCompany()
    End Sub

    ''' <summary>
    ''' Clears and unlocks every field, including the name, for a new record. The checkboxes start
    ''' unchecked.
    ''' </summary>
    Private Sub ButtonNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNew.Click
        EditMode = "new"
        ButtonNew.Enabled = False
        ButtonEdit.Enabled = False
        ButtonSave.Enabled = True
        ButtonCancel1.Enabled = True
        TBName.Text = ""
        TBAdd1.Text = ""
        TBAdd2.Text = ""
        TBAdd3.Text = ""
        TBCity.Text = ""
        TBState.Text = ""
        TBPin.Text = ""
        TBPhone.Text = ""
        TBFax.Text = ""
        TBEMail.Text = ""
        TBContactPerson.Text = ""
        TBTerms.Text = ""
        TBGSTIN.Text = ""

        TBName.ReadOnly = False
        TBAdd1.ReadOnly = False
        TBAdd2.ReadOnly = False
        TBAdd3.ReadOnly = False
        TBCity.ReadOnly = False
        TBState.TXTSelection.ReadOnly = False
        TBState.Enabled = True
        TBPin.ReadOnly = False
        TBEMail.ReadOnly = False
        TBFax.ReadOnly = False
        TBPhone.ReadOnly = False
        TBContactPerson.ReadOnly = False
        TBTerms.ReadOnly = False
        TBGSTIN.ReadOnly = False
        CBGateWay.CheckState = CheckState.Unchecked
        CBOnlineAllowed.CheckState = CheckState.Unchecked
        CBGateWay.Enabled = True
        CBOnlineAllowed.Enabled = True
        TBName.Focus()
    End Sub

    Private Sub ButtonEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEdit.Click
        EditCompany()
    End Sub
    ''' <summary>
    ''' Unlocks the detail fields but leaves the name box read-only, so the update writes back the
    ''' name already shown.
    ''' </summary>
    Sub EditCompany()
        EditMode = "edit"
        ButtonNew.Enabled = False
        ButtonEdit.Enabled = False
        ButtonSave.Enabled = True
        ButtonCancel1.Enabled = True
        TBAdd1.ReadOnly = False
        TBAdd2.ReadOnly = False
        TBAdd3.ReadOnly = False
        TBCity.ReadOnly = False
        TBState.TXTSelection.ReadOnly = False
        TBState.Enabled = True
        TBPin.ReadOnly = False
        TBEMail.ReadOnly = False
        TBFax.ReadOnly = False
        TBPhone.ReadOnly = False
        TBGSTIN.ReadOnly = False
        TBContactPerson.ReadOnly = False
        TBTerms.ReadOnly = False
        CBGateWay.Enabled = True
        CBOnlineAllowed.Enabled = True

        TBName.Focus()
    End Sub

    Private Sub ButtonCancel1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCancel1.Click
        CancelEdit()
    End Sub

    ''' <summary>
    ''' A blank name is rejected before anything runs. Any answer but Yes leaves the form in edit
    ''' state. If the SQL fails, the message is shown and CancelEdit is not reached, so the typed
    ''' values stay.
    ''' </summary>
    Private Sub ButtonSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSave.Click
        If TBName.Text = "" Then
            MsgBox("The name can not be empty")
            Exit Sub
        Else
            ' GenRand(6) gives the pw used for a new row, or for an edited row whose pw is blank.
            Dim Pswd As String = GenRand(6)
            Try
                If EditMode = "edit" Then
                    If MsgBox("Can this changes be effected", MsgBoxStyle.YesNoCancel, "Save!") <> MsgBoxResult.Yes Then
                        Exit Sub
                    End If
                    ' Re-reads the picker so that comno in the WHERE clause names the row now
                    ' selected.
                    PBName.RefreshDRV()
                    ' The state written is the name column of the row chosen in the state picker,
                    ' not the text in its box. The rent and LT types are 0 when the first option
                    ' is checked and 1 otherwise. The checkbox states go in as numbers, and pw is
                    ' replaced only when it is blank.
                    SQL = "begin transaction " & _
                    "update gcompany set name='" & MkSQLStr(TBName.Text) & "',add1='" & MkSQLStr(TBAdd1.Text) & "'," & _
                    "add2='" & MkSQLStr(TBAdd2.Text) & "',add3='" & MkSQLStr(TBAdd3.Text) & "',city='" & MkSQLStr(TBCity.Text) & "'," & _
                    "state='" & MkSQLStr(TBState.DRV.Item("name")) & "',pin='" & MkSQLStr(TBPin.Text) & "',contact='" & MkSQLStr(TBContactPerson.Text) & "'," & _
                    "phone='" & MkSQLStr(TBPhone.Text) & "',fax='" & MkSQLStr(TBFax.Text) & "',email='" & MkSQLStr(TBEMail.Text) & "'," & _
                    "profile='" & MkSQLStr(TBTerms.Text) & "',renttype=" & IIf(RentType1.Checked = True, 0, 1) & "," & _
                    "lttype=" & IIf(LTType1.Checked = True, 0, 1) & ",renttype1=" & GiveNull(ComboBoxRentType.SelectedValue, 0, 0) & ",gateway=" & CBGateWay.CheckState & "," & _
                    "onlineallowed=" & CBOnlineAllowed.CheckState & ",pw= case when ltrim(rtrim(pw))='' then '" & Pswd & "' else pw end , " & _
                     "gstin='" & MkSQLStr(TBGSTIN.Text) & "' where comno=" & PBName.DRV.Item("comno") & " " & _
                    "commit transaction " & _
                    "return " & _
                    "e_error: " & _
                    "rollback transaction " & _
                    "raiserror('Error',16,-1)"

                    ExecuteSQL(SQL, 0, 999999999, "org")

                ElseIf EditMode = "new" Then
                    If MsgBox("Can this Entry be added", MsgBoxStyle.YesNoCancel, "Save!") <> MsgBoxResult.Yes Then
                        Exit Sub
                    End If

                    ' Inserts the row and ends with the new identity selected as cnt. NOCOUNT is
                    ' on during the insert, so only that select sends back a result.
                    SQL = "set nocount on declare @cnt numeric insert into gcompany (name,add1,add2,add3,city,state,pin,contact,phone,fax,email,profile,RENTTYPE,LTTYPE,renttype1,gateway,onlineallowed,pw,gstin)" & _
                    " values ('" & MkSQLStr(TBName.Text) & "','" & MkSQLStr(TBAdd1.Text) & "','" & MkSQLStr(TBAdd2.Text) & "','" & MkSQLStr(TBAdd3.Text) & "','" & MkSQLStr(TBCity.Text) & "','" & MkSQLStr(TBState.DRV("name")) & "','" & MkSQLStr(TBPin.Text) & "'" & _
                    ",'" & MkSQLStr(TBContactPerson.Text) & "','" & MkSQLStr(TBPhone.Text) & "','" & MkSQLStr(TBFax.Text) & "','" & MkSQLStr(TBEMail.Text) & "','" & MkSQLStr(TBTerms.Text) & "'" & _
                    "," & IIf(RentType1.Checked = True, 0, 1) & "," & IIf(LTType1.Checked = True, 0, 1) & "," & GiveNull(ComboBoxRentType.SelectedValue, 0, 0) & "," & CBGateWay.CheckState & "," & CBOnlineAllowed.CheckState & ",'" & Pswd & "','" & MkSQLStr(TBGSTIN.Text) & "')" & _
                    " set @cnt=@@identity set nocount off select cnt=@cnt"

                    ExecuteSQL(SQL, 0, 999999999, "org")
                End If
                ' Resetting EditMode first keeps a second Save click from repeating this insert or
                ' update. The calls after it lock the fields, reload the filtered list and show
                ' the current row.
                EditMode = ""
                CancelEdit()
                FillComboCompany()
                FillTB()
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If
    End Sub
    Private Sub PBName_TextChanged11(ByRef sender As Object, ByRef e As System.EventArgs)
        FillTB()

    End Sub
    ''' <summary>
    ''' Every key press in the picker reloads the fields from its current row. Enter also moves
    ''' focus to Refresh.
    ''' </summary>
    Private Sub PBName_KeyDown1(ByRef sender As Object, ByRef e As System.Windows.Forms.KeyEventArgs) Handles PBName.KeyDown1
        PBName.RefreshDRV()
        FillTB()
        If e.KeyCode = Keys.Enter Then
            ButtonRefresh.Focus()
        End If
    End Sub

    Private Sub PBName_TextChanged1(ByRef sender As Object, ByRef e As System.EventArgs) Handles PBName.TextChanged1
        FillTB()
    End Sub
End Class
