' Moves chosen ledger entries from one general-ledger account to another within a selected company
' and financial year, then recomputes both accounts' stored balances. Load fills the company and
' year combos, restoring saved positions through GetCatelog, then sets Started and calls UpDtGrid
' to bind the two account combos. Selection handlers save the new index with SetCatelog and reload
' the lists that depend on it. The Initializing1 flag stops nested refreshes while the year list
' is rebound. FillLV lists the source account's entries and remembers which account and year it
' used; ButtonProcess transfers the checked ones and refreshes balances.
Option Compare Text
Imports System.Data
Imports System.Data.SqlClient
Public Class Frm_BalanceTrFr
    Dim SQL As String
    Dim SQL1 As String
    Dim DS As New DataSet
    Dim DRV As DataRowView
    Dim T_Company As Integer
    Dim T_FY As Integer
    ''' <summary>
    ''' Set only by FillLV, so a transfer acts on the listed entries' account and year even if the
    ''' combos have changed since.
    ''' </summary>
    Dim T_Actnum As Object
    Friend M_Company As Integer
    Friend M_FY As Integer
    ''' <summary>
    ''' Started keeps UpDtGrid and the selection handlers idle until Load finishes. Initializing1
    ''' makes them ignore the SelectedIndexChanged events raised while the company handler rebinds
    ''' the year combo.
    ''' </summary>
    Dim Started, Initializing1, Initializing2, m_Stop As Boolean
    Dim Processing As Boolean
    Public Sub UpDtGrid()
        If Not Started Then Return
        If Initializing1 Then Return
        If Initializing2 Then Return
        SQL = "SELECT * FROM GLprimld WHERE COMPANY = " & Str(M_Company) & "  AND FY = " & Str(M_FY) & " order by cgp_desc"
        Using CN As New SqlConnection(CnString)
            CN.Open()
            Dim DA As New SqlDataAdapter(SQL, CN)
            DSClear(DS, "gl1") : DSClear(DS, "gl2")
            ' The same query is filled into two tables so each combo has its own data source. Two
            ' combos bound to one table would share a position, so picking a destination would
            ' also move the source.
            DA.Fill(DS, "gl1")
            DA.Fill(DS, "gl2")


            With Me.ComboBoxGL1
                .DataSource = DS.Tables("gl1")
                .DisplayMember = "cgp_desc"
                .ValueMember = "cgp_actno"
            End With

            With Me.ComboBoxGL2
                .DataSource = DS.Tables("gl2")
                .DisplayMember = "cgp_desc"
                .ValueMember = "cgp_actno"
            End With

        End Using
    End Sub

    Private Sub ButtonExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExit.Click
        Me.Close()
    End Sub

    Private Sub Frm_BalanceTrFr_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub Frm_BalanceTrFr_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub
    Private Sub Frm_BalanceTrFr_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Using CON As New SqlConnection(CnString)
                CON.Open()
                Dim DA As New SqlDataAdapter("select * from company order by company", CON)
                DA.Fill(DS, "company")
                Dim CMD As New SqlCommand

                With ComboBoxCompany
                    .DataSource = DS.Tables("company")
                    .DisplayMember = "name"
                    ' The saved index is applied only if it fits the list. For example, with 3
                    ' companies a saved index of 5 is ignored and the binding's default selection
                    ' stays.
                    If CInt(GetCatelog(Me, 1, 0)) <= .Items.Count - 1 Then .SelectedIndex = CInt(GetCatelog(Me, 1, 0))
                    DRV = .SelectedItem
                    M_Company = DRV("company")

                End With

                ' The adapter is reused with a new command on the still-open connection; the year
                ' list depends on M_Company set just above.
                CMD.CommandText = "select *,description as fyname from finyear where company = " & M_Company & " order by fy desc"
                CMD.Connection = CON
                DA.SelectCommand = CMD
                DA.Fill(DS, "fy")


                With ComboBoxFY
                    .DataSource = DS.Tables("fy")
                    .DisplayMember = "fyname"
                    If CInt(GetCatelog(Me, 2, 0)) <= .Items.Count - 1 Then .SelectedIndex = CInt(GetCatelog(Me, 2, 0))
                    DRV = .SelectedItem
                    M_FY = DRV("fy")
                End With

            End Using
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        ' This still runs after a caught error, so UpDtGrid queries with whatever M_Company and
        ' M_FY hold by then.
        Started = True
        UpDtGrid()
    End Sub

    Private Sub ComboBoxCompany_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxCompany.SelectedIndexChanged
        If Not Started Then Return
        SetCatelog(Me, 1, ComboBoxCompany.SelectedIndex, "NIL")
        DRV = ComboBoxCompany.SelectedItem
        M_Company = DRV("company")
        Initializing1 = True
        Try
        Using CON As New SqlConnection(CnString)
            CON.Open()
            Dim DA As New SqlDataAdapter("select *,description as fyname from finyear where company = " & M_Company & " order by fy desc", CON)
            ' Clearing the old rows first keeps years from the previous company out of the list.
            If DS.Tables.Contains("fy") Then DS.Tables("fy").Clear()
            DA.Fill(DS, "FY")
            With ComboBoxFY
                .DataSource = DS.Tables("fy")
                .DisplayMember = "fyname"
                ' If the company has no years, this line raises an exception; Finally still clears
                ' the flag.
                .SelectedIndex = 0
                DRV = .SelectedItem
                M_FY = DRV("fy")
            End With
            ' Cleared before UpDtGrid, because UpDtGrid returns at once while the flag is set.
            Initializing1 = False
            UpDtGrid()
        End Using
        Finally
            Initializing1 = False
        End Try
    End Sub

    Private Sub ComboBoxFY_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxFY.SelectedIndexChanged
        If Not Started Then Return
        If Initializing1 Then Return
        SetCatelog(Me, 2, ComboBoxFY.SelectedIndex, "NIL")
        DRV = ComboBoxFY.SelectedItem
        M_FY = DRV("fy")
        Initializing2 = True
        Initializing2 = False
        UpDtGrid()
    End Sub
    Public Sub FillLV()
        ' Style 103 renders the date as dd/mm/yyyy text, which would not sort by date. t1 counts
        ' days from a fixed date as a numeric sort key, and txnno orders entries that fall on the
        ' same day.
        SQL = "select [Txndt]=convert(varchar(20),Txndt,103),[Narration]= partic,Debits=debit,Credits=credit,grno,txnno,t1=datediff(d,'1/1/80',txndt) from ledger where "
        SQL += " fy = " & M_FY & " and actnum = @actnum"
        SQL += " order BY t1,TXNNO"
        Using CN As New SqlConnection(CnString)
            CN.Open()
            Dim CMD As New SqlCommand(SQL, CN)
            CMD.Parameters.AddWithValue("@actnum", ComboBoxGL1.SelectedValue)
            T_Actnum = ComboBoxGL1.SelectedValue : T_FY = M_FY
            Dim DR As SqlDataReader
            DR = CMD.ExecuteReader
            ListView1.Items.Clear()
            While DR.Read
                Dim LI As ListViewItem
                ' Column order matters: ButtonProcess reads the transaction number from sub-item
                ' 4.
                LI = ListView1.Items.Add(DR("txndt"))
                LI.SubItems.Add(DR("narration"))
                LI.SubItems.Add(DR("debits"))
                LI.SubItems.Add(DR("credits"))
                LI.SubItems.Add(DR("txnno"))
            End While
        End Using

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        FillLV()
    End Sub

    Private Sub ButtonProcess_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonProcess.Click
        Dim B As Boolean
        ' The listed entries belong to the account and year loaded by FillLV, which the selection
        ' may no longer show.
        Dim FromActnum As Object = T_Actnum, FromFY As Integer = T_FY
        ' Compares the account whose entries are listed, not the current first combo, with the
        ' destination.
        If FromActnum = ComboBoxGL2.SelectedValue Then
            MsgBox("You have selected the same account for transfer..process discarded")
            Exit Sub
        End If


        For I As Integer = 0 To ListView1.Items.Count - 1
            If ListView1.Items(I).Checked Then
                B = True
                Exit For
            End If
        Next

        If Not B Then
            MsgBox("You have not selected any entry to transfer")
            Return
        End If

        ' Only Yes proceeds; the default button is Cancel, so pressing Enter aborts.
        If MsgBox("Can this process be started ?", MsgBoxStyle.YesNoCancel Or MsgBoxStyle.DefaultButton3 Or MsgBoxStyle.Question, "Transfer of Entries") <> vbYes Then Return
        Cursor = Cursors.WaitCursor
        For I As Integer = 0 To ListView1.Items.Count - 1
            If ListView1.Items(I).Checked Then
                Try
                    ' Each entry is moved by its transaction number to the destination account. It
                    ' is unchecked only after success, so if an error stops the loop, the items
                    ' still checked are the ones not moved.
                    ExecuteSQL("exec sptcac_single " & ListView1.Items(I).SubItems(4).Text & "," & ComboBoxGL2.SelectedValue, 0, 999999999, "org")
                    ListView1.Items(I).Checked = False
                    ListView1.Items(I).EnsureVisible()
                    Application.DoEvents()
                Catch ex As Exception
                    MsgBox(ex.Message)
                    Cursor = Cursors.Default
                    Exit Sub
                End Try
            End If
        Next

        ' Reloads the list using the current first-combo selection and M_FY.
        FillLV()
        ' Balances are taken at the end of the source year, formatted and converted back to a
        ' Date.
        Dim MyDate As Date = Format(EofyFY(FromFY), "dd MMM yyyy")
        Dim Balance As DataRow
        Dim MyActnum As Integer = FromActnum
        ' The source balance is recomputed as of that date and written to its glprimld row for the
        ' source year.
        Balance = GetDR("select balance=dbo.getbalancefast(" & MyActnum & ",'" & Format(MyDate, "dd MMM yyyy") & "'," & FromFY & ")", 0, 1000000)
        If Not IsNothing(Balance) Then ExecuteSQL("update glprimld set balance=" & Balance("balance") & " where cgp_Actno=" & MyActnum & " and fy=" & FromFY, 0, 999999999, "org")
        MyActnum = ComboBoxGL2.SelectedValue
        ' The destination account is updated the same way, also for the source year.
        Balance = GetDR("select balance=dbo.getbalancefast(" & MyActnum & ",'" & Format(MyDate, "dd MMM yyyy") & "'," & FromFY & ")", 0, 1000000)
        If Not IsNothing(Balance) Then ExecuteSQL("update glprimld set balance=" & Balance("balance") & " where cgp_Actno=" & MyActnum & " and fy=" & FromFY, 0, 999999999, "org")
        Cursor = Cursors.Default
    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        ' Applies the header checkbox state to every listed entry.
        For I As Integer = 0 To ListView1.Items.Count - 1
            ListView1.Items(I).Checked = CheckBox1.Checked
        Next
    End Sub
End Class
