' Maintains which outlets each computer may use, stored as computer and outlet pairs in
' computerol. The computer list holds every name already in that table plus this machine's name,
' which is selected on opening. Choosing a name, or typing one and pressing Enter, lists every
' outlet, checked where a pair exists. Save replaces that computer's pairs with the checked
' outlets.
Imports System.Data.SqlClient
Public Class Frm_OutletAllow
    ''' <summary>
    ''' Stays False until Load has set up the columns and the computer list, so FillOutlets ignores
    ''' selection events raised before then.
    ''' </summary>
    Dim Started As Boolean

    Private Sub Frm_OutletAllow_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim DS As New DataSet
        ListView1.Columns.Add("Outlet", 300)
        ListView1.Columns.Add("Code", 80)
        ExecuteSQLDs(DS, "select distinct computer from computerol order by computer", "c", 10000000, 0, "org")
        For Each R As DataRow In DS.Tables("c").Rows
            ComboBoxComputer.Items.Add(Trim(R("computer")))
        Next
        If Not ComboBoxComputer.Items.Contains(ThisComputerName) Then ComboBoxComputer.Items.Add(ThisComputerName)
        Started = True
        ComboBoxComputer.Text = ThisComputerName
        FillOutlets()
    End Sub

    Public Sub FillOutlets()
        If Not Started Then Exit Sub
        ListView1.Items.Clear()
        Using CN As New SqlConnection(CnString)
            ' allowed counts this computer's pairs for each outlet, and any count above zero
            ' checks the item; a name with no pairs shows every outlet unchecked.
            Dim CMD As New SqlCommand("select code,name,allowed=(select count(*) from computerol where computer=@computer and outlet=outlet.code) from outlet order by name", CN)
            CMD.Parameters.AddWithValue("@computer", ComboBoxComputer.Text.Trim)
            CN.Open()
            Using RD As SqlDataReader = CMD.ExecuteReader
                While RD.Read
                    Dim LVI As ListViewItem = ListView1.Items.Add(Trim(RD("name")))
                    ' The outlet code is kept as the second subitem's text; the save reads it back
                    ' with CInt.
                    LVI.SubItems.Add(RD("code").ToString)
                    LVI.Checked = RD("allowed") > 0
                End While
            End Using
        End Using
    End Sub

    Private Sub ComboBoxComputer_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxComputer.SelectedIndexChanged
        FillOutlets()
    End Sub

    Private Sub ComboBoxComputer_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxComputer.KeyDown
        If e.KeyCode = Keys.Enter Then FillOutlets() : ListView1.Focus()
    End Sub

    Private Sub ButtonSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSave.Click
        If ComboBoxComputer.Text.Trim = "" Then Exit Sub
        Using CN As New SqlConnection(CnString)
            CN.Open()
            Dim TR As SqlTransaction = CN.BeginTransaction
            ' The delete and the inserts share one transaction, so an unchecked outlet is simply
            ' left out and the new set of pairs is committed together. Names are trimmed in the
            ' list, the query and the save, so a stray space in the box still matches the stored
            ' name.
            Dim CMD As New SqlCommand("delete from computerol where computer=@computer", CN, TR)
            CMD.Parameters.AddWithValue("@computer", ComboBoxComputer.Text.Trim)
            CMD.ExecuteNonQuery()
            For Each LVI As ListViewItem In ListView1.CheckedItems
                CMD = New SqlCommand("insert into computerol (computer,outlet) values (@computer,@outlet)", CN, TR)
                CMD.Parameters.AddWithValue("@computer", ComboBoxComputer.Text.Trim)
                CMD.Parameters.AddWithValue("@outlet", CInt(LVI.SubItems(1).Text))
                CMD.ExecuteNonQuery()
            Next
            TR.Commit()
        End Using
        MsgBox("Saved")
    End Sub

    Private Sub ButtonClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClose.Click
        Me.Close()
    End Sub

    Private Sub Frm_OutletAllow_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub
End Class
