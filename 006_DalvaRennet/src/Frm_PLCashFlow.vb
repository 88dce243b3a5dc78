''' <summary>
''' Lets the user pick a company and one of its financial years, then builds a ledger query and
''' hands it to a shared report viewer. Load binds the company list first, then sets Started, which
''' lets UpDtFY refill the year list on each company change. Generate reads the selected year,
''' builds the SQL and fills G_Cry with it and two text parameters before opening
''' Frm_Cry_ReportViewer modally.
''' </summary>
Public Class Frm_PLCashFlow
    ''' <summary>
    ''' Stays False until Load has bound ComboBox1, so SelectedIndexChanged events raised during
    ''' that binding do not run the year query.
    ''' </summary>
    Dim Started As Boolean
    Private Sub Frm_PLCashFlow_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub Frm_PLCashFlow_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    Private Sub Frm_PLCashFlow_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim DsTemp As New DataSet
        ' The result is read back as table "1", which supplies the name column shown and the
        ' company column used as the value.
        ExecuteSQLDs(DsTemp, "select * from company order by name", "1", 10000000, 0, "org")
        With ComboBox1
            .DataSource = DsTemp.Tables("1")
            .DisplayMember = "name"
            .ValueMember = "company"
        End With
        ' Set only after the binding above, so the year list is first filled by the explicit
        ' UpDtFY call below rather than by a binding event.
        Started = True

        SetIndex(ComboBox1, 0)
        UpDtFY()
    End Sub

    Private Sub ButtonClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClose.Click
        Me.Close()
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        UpDtFY()
    End Sub

    Sub UpDtFY()
        If Started = False Then Exit Sub
        Dim DsTemp As New DataSet
        ' Uses the selected company's value as the filter and orders years with the latest first,
        ' so the newest year appears at the top of ComboBox2.
        ExecuteSQLDs(DsTemp, "select * from finyear where company=" & ComboBox1.SelectedValue & " order by fy desc", "2", 10000000, 0, "org")
        With ComboBox2
            .DataSource = DsTemp.Tables("2")
            .DisplayMember = "description"
            .ValueMember = "fy"
        End With
    End Sub

    Private Sub ButtonGenerate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGenerate.Click
        Dim tmpSql As String

        ' The filter is grp 7 and the chosen year in both branches. When G_FinStart is 0, month1
        ' takes period 4 and the mapping wraps, so month10 is credit1-debit1 and month12 is
        ' credit3-debit3. Otherwise monthN uses period N directly. Each month is credit minus
        ' debit, so net credits come out positive. ie is 'C' for ACTTYPE 'I' and 'D' otherwise.
        If G_FinStart = 0 Then
            tmpSql = "select  glprimld.*, glflag.name flgname,glgroup.name grpname,glsubgrp.name subgrpname, ie = case when ACTTYPE='I' then  'C' else 'D' end, ID='E',month1=credit4-debit4,month2=credit5-debit5,month3=credit6-debit6,month4=credit7-debit7,month5=credit8-debit8,month6=credit9-debit9,month7=credit10-debit10,month8=credit11-debit11,month9=credit12-debit12,month10=credit1-debit1,month11=credit2-debit2,month12 = credit3-debit3 from glprimld join glflag on glprimld.flag=glflag.code join glgroup on glprimld.grp=glgroup.code join glsubgrp on glprimld.subgrp=glsubgrp.code where grp = 7 And fy = " & ComboBox2.SelectedValue & " order by ID,IE,grpname,flgname,subgrpname,cgp_Desc"
            ' The text held when the branch ends is this assignment, which orders rows by flag
            ' name, subgroup name, then cgp_Desc.
            tmpSql = "select  glprimld.*, glflag.name flgname,glgroup.name grpname,glsubgrp.name subgrpname, ie = case when ACTTYPE='I' then  'C' else 'D' end, ID='E',month1=credit4-debit4,month2=credit5-debit5,month3=credit6-debit6,month4=credit7-debit7,month5=credit8-debit8,month6=credit9-debit9,month7=credit10-debit10,month8=credit11-debit11,month9=credit12-debit12,month10=credit1-debit1,month11=credit2-debit2,month12 = credit3-debit3 from glprimld join glflag on glprimld.flag=glflag.code join glgroup on glprimld.grp=glgroup.code join glsubgrp on glprimld.subgrp=glsubgrp.code where grp = 7 And fy = " & ComboBox2.SelectedValue & " order by flgname,subgrpname,cgp_Desc"
        Else
            tmpSql = "select  glprimld.*, glflag.name flgname,glgroup.name grpname,glsubgrp.name subgrpname, ie = case when ACTTYPE='I' then  'C' else 'D' end, ID='E',month1=credit1-debit1,month2=credit2-debit2,month3=credit3-debit3,month4=credit4-debit4,month5=credit5-debit5,month6=credit6-debit6,month7=credit7-debit7,month8=credit8-debit8,month9=credit9-debit9,month10=credit10-debit10,month11=credit11-debit11,month12=credit12-debit12 from glprimld join glflag on glprimld.flag=glflag.code join glgroup on glprimld.grp=glgroup.code join glsubgrp on glprimld.subgrp=glsubgrp.code where grp = 7 And fy = " & ComboBox2.SelectedValue & " order by ID,IE,grpname,flgname,subgrpname,cgp_Desc"
            tmpSql = "select  glprimld.*, glflag.name flgname,glgroup.name grpname,glsubgrp.name subgrpname, ie = case when ACTTYPE='I' then  'C' else 'D' end, ID='E',month1=credit1-debit1,month2=credit2-debit2,month3=credit3-debit3,month4=credit4-debit4,month5=credit5-debit5,month6=credit6-debit6,month7=credit7-debit7,month8=credit8-debit8,month9=credit9-debit9,month10=credit10-debit10,month11=credit11-debit11,month12=credit12-debit12 from glprimld join glflag on glprimld.flag=glflag.code join glgroup on glprimld.grp=glgroup.code join glsubgrp on glprimld.subgrp=glsubgrp.code where grp = 7 And fy = " & ComboBox2.SelectedValue & " order by flgname,subgrpname,cgp_Desc"
        End If
        ' Report 85 receives the SQL plus the trimmed company and year captions, which are passed
        ' as display text rather than keys.
        With G_Cry
            .CryNo = 85
            .Crystr = tmpSql
            .CryPara1 = ComboBox1.Text.Trim
            .CryPara2 = ComboBox2.Text.Trim
        End With
        Frm_Cry_ReportViewer.ShowDialog()
    End Sub
End Class
