' Lists bank balances for a chosen financial year in a grid, with the company and year picked from
' two combo boxes whose selected indices are saved and restored through GetCatelog and SetCatelog.
' Load fills both lists and then sets Started. After that, a company change reloads the year list
' and regenerates, and a year change regenerates directly. Generate keeps its query in the shared
' SQL field, which the print button passes to the report viewer. Double-clicking a row copies its
' hidden account, company and year into globals and opens a drill-down form.
Option Compare Text

Public Class Frm_BankBalance
    Dim DS As New DataSet
    Dim DRV As DataRowView
    Dim SQL As String
    ''' <summary>
    ''' Stays False until Load has run, so selection events raised while Load binds the combos are
    ''' ignored.
    ''' </summary>
    Dim Started As Boolean
    ''' <summary>
    ''' True while the company handler rebinds the year list, so the year handler's own Generate
    ''' call is skipped.
    ''' </summary>
    Dim Initializing1 As Boolean

    Dim m_FY As Integer
    Dim m_Company As Integer
    Dim CrySql1, CrySql2, FN As String

    Public Sub Generate()

        ' The balance is returned as text, with the sign turned into a suffix: -150.00 becomes
        ' "150.00 Dr" and 150.00 becomes "150.00 Cr". The filter uses only flag 29 and the year's
        ' start date, not m_Company. Both dates are reduced to a day count from a fixed base, so
        ' any time of day is ignored.
        SQL = "select " & _
              "[Company Name]=company.name," & _
              "[Bank Name]=glprimld.cgp_desc," & _
              "[Balance]=case when balance < 0 then convert(varchar(20),-balance) + ' Dr' else convert(varchar(20),balance) + ' Cr' end," & _
              "glprimld.company,glprimld.fy,glprimld.cgp_actno " & _
              "from glprimld " & _
              "left outer join company on glprimld.company=company.company " & _
              "left outer join finyear on glprimld.fy=finyear.fy " & _
              "where flag =29 and datediff(dd,'1/1/80',finyear.[date]) = datediff(dd,'1/1/80',' " & _
              FormatDate(BOFYFY(m_FY), "dd MMM yy") & _
              " ') " & _
              "order by glprimld.company"

        Using Con1 As New SqlClient.SqlConnection(CnString)
            Con1.Open()
            ' FILL THE ADAPTER FROM THE SQL STATEMENT 
            Dim DAP As New SqlClient.SqlDataAdapter(SQL, Con1)
            ' Fill merges into an existing table, so the table is cleared before each run.
            DSClear(DS, "dgv")
            DAP.Fill(DS, "dgv")

            DGV1.DataSource = DS.Tables("dgv")

            ' Columns are addressed by their position in the select list, so these indices must
            ' follow any change to it. Columns 3 to 5 are hidden but kept for the double-click
            ' drill.
            DGV1.Columns(0).Width = 200
            DGV1.Columns(1).Width = 200
            DGV1.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            DGV1.Columns(3).Visible = False
            DGV1.Columns(4).Visible = False
            DGV1.Columns(5).Visible = False

        End Using
        ' Printing is enabled only after SQL holds a query that has been run.
        ButtonPrintWin.Enabled = True
    End Sub

    Private Sub Frm_BankBalance_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub Frm_BankBalance_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    Private Sub Frm_BankBalance_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' THIS IS THE MAIN FORM LOADING PROGRAM USED TO SET THE MAIN PARAMETERS 
        ' WHICH ARE THEN USED THROUGHOUT THE PROCESS 
        Try

            Using Con1 As New SqlClient.SqlConnection(CnString)
                Con1.Open()
                ' SET THE MAIN ADAPTER , THAT IS USED FOR ALL RECORDS 
                Dim DAP As New SqlClient.SqlDataAdapter("select * from company order by company", Con1)
                DAP.Fill(DS, "company")
                Dim cmd As New SqlClient.SqlCommand

                ComboBoxCompany.DataSource = DS.Tables("company")
                ComboBoxCompany.DisplayMember = "name"
                ' The saved index is applied only if it fits the list; otherwise the combo keeps
                ' its default selection.
                If CInt(GetCatelog(Me, 1, 0)) <= ComboBoxCompany.Items.Count - 1 Then
                    ComboBoxCompany.SelectedIndex = GetCatelog(Me, 1, 0)
                End If
                DRV = ComboBoxCompany.SelectedItem
                m_Company = DRV("company")


                ' The year list depends on the company chosen just above, so the company must be
                ' read first.
                cmd.CommandText = "select *,description as fyname from finyear where company = @company order by fy desc"
                cmd.Parameters.AddWithValue("@company", m_Company)
                cmd.Connection = Con1
                DAP.SelectCommand = cmd
                DAP.Fill(DS, "fy")

                ComboBoxFY.DataSource = DS.Tables("fy")
                ComboBoxFY.DisplayMember = "fyname"
                If CInt(GetCatelog(Me, 2, 0)) <= ComboBoxFY.Items.Count - 1 Then
                    ComboBoxFY.SelectedIndex = GetCatelog(Me, 2, 0)
                End If
                DRV = ComboBoxFY.SelectedItem
                m_FY = DRV("fy")


            End Using
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        ' This is set even when the Try block failed, so later events can run against empty or
        ' unset selections.
        Started = True

    End Sub
    Private Sub ComboBoxCompany_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxCompany.SelectedIndexChanged
        If Not Started Then Exit Sub
        SetCatelog(Me, 1, ComboBoxCompany.SelectedIndex, "NIL")

        ' SAVE THE SELECTED INDEX 

        DRV = ComboBoxCompany.SelectedItem
        m_Company = DRV("company")

        ' Rebinding the year list raises its SelectedIndexChanged event, and this flag makes that
        ' handler return so Generate runs once, at the end.
        Initializing1 = True

        Using Con1 As New SqlClient.SqlConnection(CnString)
            Con1.Open()
            Dim DAP As New SqlClient.SqlDataAdapter("select *,description as fyname from finyear where company = @company order by fy desc", Con1)
            DAP.SelectCommand.Parameters.AddWithValue("@company", m_Company)
            If DS.Tables.Contains("fy") Then DS.Tables("fy").Clear()
            DAP.Fill(DS, "FY")
            ComboBoxFY.DataSource = DS.Tables("fy")
            ComboBoxFY.DisplayMember = "fyname"
            ' When the company has no years, the handler exits before Generate, so the grid and
            ' m_FY keep their previous values.
            If ComboBoxFY.Items.Count = 0 Then
                Initializing1 = False
                Exit Sub
            End If
            ' The newest year is chosen because the list is ordered by fy descending; the saved
            ' year index is not used here.
            ComboBoxFY.SelectedIndex = 0
            DRV = ComboBoxFY.SelectedItem
            m_FY = DRV("fy")
            Initializing1 = False
            Generate()
        End Using

    End Sub

    Private Sub ComboBoxFY_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxFY.SelectedIndexChanged
        If Not Started Then Exit Sub
        If Initializing1 Then Exit Sub
        ' SAVE THE SELECTED INDEX 

        SetCatelog(Me, 2, ComboBoxFY.SelectedIndex, "NIL")
        DRV = ComboBoxFY.SelectedItem
        m_FY = DRV("fy")
        Generate()
    End Sub


    Private Sub ButtonGenerate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGenerate.Click

        Generate()

    End Sub

    Private Sub ButtonExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExit.Click
        Me.Close()
    End Sub


    Private Sub ButtonPrintWin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPrintWin.Click
        Dim ReportDate As DateTime

        ' The title date is the year end for a closed year and the current time for a year still
        ' running.
        If EofyFY(m_FY) > Now Then
            ReportDate = Now
        Else
            ReportDate = EofyFY(m_FY)
        End If
        With G_Cry
            .CryNo = 44
            ' The report is given the same query that last filled the grid.
            .Crystr = SQL
            .CryTitle = "Bank Balance Report as at " & FormatDate(ReportDate, "dd MMM yyyy HH:mm")
        End With
        Frm_Cry_ReportViewer.ShowDialog()
    End Sub

    Private Sub DGV1_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV1.CellContentClick

    End Sub

    Private Sub DGV1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGV1.DoubleClick

        If IsNothing(DGV1.CurrentRow) Then
            Exit Sub
        End If

        G_GRActno = DGV1.CurrentRow.Cells("cgp_actno").Value
        G_GRCompany = DGV1.CurrentRow.Cells("company").Value
        G_GRfy = DGV1.CurrentRow.Cells("fy").Value

        ' The drill form opens only for rows with a nonzero account number.
        If G_GRActno <> 0 Then
            LoadForm(Frm_GLTxnDrill)
        End If

    End Sub

End Class
