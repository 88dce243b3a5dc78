' Opens new ledger accounts and edits existing ones for a chosen company and financial year. The
' grid lists the year's accounts, and a double-click loads one into the fields and sets m_Actnum.
' m_Actnum stays 0 while a new account is being entered, and it decides whether Save creates or
' updates. Save checks the title and builds one parameter set for both paths; on success it
' reloads the grid and clears the fields through ButtonNew_Click.
Option Compare Text

Imports System.Data.SqlClient

Public Class Frm_GLOpen
    Dim Started As Boolean
    Dim m_Actnum As Integer
    Friend m_Company, m_FY As Integer

    Public Sub New()
        InitializeComponent()
        ' Bound here so that a caller can pick the company (ComboBoxCompany.SelectedValue) before
        ' the form is shown.
        Frm_Ledger.FillCompany(ComboBoxCompany)
    End Sub

    Private Sub Frm_GLOpen_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    Private Sub Frm_GLOpen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        With ComboBoxFlag
            .DataSource = Frm_Ledger.GetTable("select glflag.code,glflag.name,glflag.[group] grp,glgroup.name grpname from glflag left join glgroup on glgroup.code=glflag.[group] order by glflag.name")
            .DisplayMember = "name"
            .ValueMember = "code"
        End With
        ' The first letter of each item is the code stored in asset or onac. Save takes it with
        ' Substring(0, 1), and the double-click maps it back to a position.
        ComboBoxAsset.Items.AddRange(New Object() {"N - General", "D - Debtor", "C - Creditor"})
        ComboBoxOnAc.Items.AddRange(New Object() {"N - No", "O - On Account", "S - Bill to Bill"})
        Started = True
        UpDtFY()
        ' Starts the form empty, in new-account mode.
        ButtonNew_Click(sender, e)
    End Sub

    Sub UpDtFY()
        If Started = False Then Exit Sub
        Started = False
        m_Company = ComboBoxCompany.SelectedValue
        Frm_Ledger.FillFY(ComboBoxFY, m_Company)
        Started = True
        UpDtGrid()
    End Sub

    Sub UpDtGrid()
        ' Unlike UpDtFY, this does not clear Started, and it reads m_FY itself, because the year
        ' combo's change event lands here directly.
        If Started = False Or ComboBoxFY.SelectedIndex < 0 Then Exit Sub
        m_FY = ComboBoxFY.SelectedValue
        DGV1.DataSource = Frm_Ledger.GetTable("select cgp_desc [Account],cgp_actno [No.] from glprimld where company=@company and fy=@fy order by cgp_desc", New SqlParameter("@company", m_Company), New SqlParameter("@fy", m_FY))
        DGV1.Columns("Account").Width = 330
        DGV1.Columns("No.").Width = 60
    End Sub

    Private Sub ButtonNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNew.Click
        m_Actnum = 0
        LabelActno.Text = "New Account"
        TBName.Text = "" : TBAdd1.Text = "" : TBAdd2.Text = "" : TBCity.Text = "" : TBPhone.Text = "" : TBEmail.Text = ""
        ComboBoxAsset.SelectedIndex = 0
        ComboBoxOnAc.SelectedIndex = 0
        Me.ActiveControl = TBName
    End Sub

    Private Sub DGV1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV1.CellDoubleClick
        If IsNothing(DGV1.CurrentRow) Then Exit Sub
        Dim DR As DataRow = GetDRParams("select * from glprimld where company=@company and fy=@fy and cgp_actno=@actnum", New SqlParameter("@company", m_Company), New SqlParameter("@fy", m_FY), New SqlParameter("@actnum", DGV1.CurrentRow.Cells("No.").Value))
        If IsNothing(DR) Then Exit Sub
        m_Actnum = DR("cgp_actno")
        LabelActno.Text = "Account No. " & m_Actnum
        TBName.Text = DR("cgp_desc").ToString.Trim
        ComboBoxFlag.SelectedValue = GiveNull(DR("flag"), 0, 0)
        ' A stored code is mapped to a combo position by its first letter. "d" becomes "D" and
        ' index 1, Debtor; an empty value becomes "N" and index 0; a letter outside NDC gives -1,
        ' which Math.Max raises to 0. The onac line below works the same way with NOS.
        ComboBoxAsset.SelectedIndex = Math.Max(0, "NDC".IndexOf(Strings.Left(GiveNull(DR("asset"), "", 0).ToString.Trim.ToUpper & "N", 1)))
        ComboBoxOnAc.SelectedIndex = Math.Max(0, "NOS".IndexOf(Strings.Left(GiveNull(DR("onac"), "", 0).ToString.Trim.ToUpper & "N", 1)))
        TBAdd1.Text = GiveNull(DR("add1"), "", 0).ToString.Trim
        TBAdd2.Text = GiveNull(DR("add2"), "", 0).ToString.Trim
        TBCity.Text = GiveNull(DR("city"), "", 0).ToString.Trim
        TBPhone.Text = GiveNull(DR("phone"), "", 0).ToString.Trim
        TBEmail.Text = GiveNull(DR("email"), "", 0).ToString.Trim
        TBName.Focus()
    End Sub

    Private Sub ButtonSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSave.Click
        If TBName.Text.Trim = "" Then MsgBox("Please enter the title of the account") : TBName.Focus() : Exit Sub
        If ComboBoxFlag.SelectedIndex < 0 Then MsgBox("Please select the category") : Exit Sub
        ' Titles must be unique across every year of the company. Excluding m_Actnum lets an
        ' edited account keep its own title; for a new account m_Actnum is 0.
        Dim DR As DataRow = GetDRParams("select cgp_actno from glprimld where company=@company and cgp_desc=@desc and cgp_actno<>@actnum", New SqlParameter("@company", m_Company), New SqlParameter("@desc", TBName.Text.Trim), New SqlParameter("@actnum", m_Actnum))
        If Not IsNothing(DR) Then MsgBox("An account with this title already exists") : TBName.Focus() : Exit Sub
        ' One parameter array serves both the insert and the update. asset and onac are the first
        ' letters of the combo texts, and grp comes from the chosen category's row in the category
        ' table.
        Dim P() As SqlParameter = {New SqlParameter("@company", m_Company), New SqlParameter("@fy", m_FY), New SqlParameter("@actnum", m_Actnum), _
            New SqlParameter("@desc", TBName.Text.Trim), New SqlParameter("@asset", ComboBoxAsset.Text.Substring(0, 1)), New SqlParameter("@onac", ComboBoxOnAc.Text.Substring(0, 1)), _
            New SqlParameter("@flag", ComboBoxFlag.SelectedValue), New SqlParameter("@grp", ComboBoxFlag.SelectedItem("grp")), New SqlParameter("@add1", TBAdd1.Text.Trim), New SqlParameter("@add2", TBAdd2.Text.Trim), _
            New SqlParameter("@city", TBCity.Text.Trim), New SqlParameter("@phone", TBPhone.Text.Trim), New SqlParameter("@email", TBEmail.Text.Trim)}
        Try
            If m_Actnum = 0 Then
                ' The stored procedure returns the new account number through @glactno, and the
                ' closing select hands it back as the glac column.
                DR = GetDRParams("set nocount on declare @glactno numeric exec spglno @company,@fy,@desc,@asset,@onac,@flag,@grp,@add1,@add2,@city,@phone,@email,@glactno out,'Y' set nocount off select glac=@glactno", P)
                If Not IsNothing(DR) Then MsgBox("New Account Opened - Account No. " & DR("glac").ToString)
            Else
                ' The update has no year filter, so it changes the account in every year of the
                ' company. al is set to 'Z' for group 7 and cleared for any other group.
                ExecuteSQLWithParams("update glprimld set cgp_desc=@desc,asset=@asset,onac=@onac,flag=@flag,grp=@grp,al=case when @grp=7 then 'Z' else '' end,add1=@add1,add2=@add2,city=@city,phone=@phone,email=@email where company=@company and cgp_actno=@actnum", P)
                MsgBox("Account Updated")
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
            ' On error the fields stay as typed so the user can try again.
            Exit Sub
        End Try
        UpDtGrid()
        ButtonNew_Click(sender, e)
    End Sub

    Private Sub ButtonClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClose.Click
        Me.Close()
    End Sub

    Private Sub ComboBoxCompany_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxCompany.SelectedIndexChanged
        UpDtFY()
    End Sub

    Private Sub ComboBoxFY_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxFY.SelectedIndexChanged
        UpDtGrid()
    End Sub

    Private Sub ComboBoxFlag_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxFlag.SelectedIndexChanged
        ' Shows the group name of the chosen category.
        If ComboBoxFlag.SelectedIndex >= 0 Then LabelGroup.Text = GiveNull(ComboBoxFlag.SelectedItem("grpname"), "", 0).ToString
    End Sub

    Private Sub Fields_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBName.KeyDown, ComboBoxFlag.KeyDown, ComboBoxAsset.KeyDown, ComboBoxOnAc.KeyDown, TBAdd1.KeyDown, TBAdd2.KeyDown, TBCity.KeyDown, TBPhone.KeyDown, TBEmail.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter steps to the next control in tab order; from the e-mail box it goes to Save.
            If sender Is TBEmail Then ButtonSave.Focus() Else Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub
End Class
