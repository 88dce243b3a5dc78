' Edits the bill whose ctrlno is the shared G_BCtrlno. Its billshist lines go into DT and the
' grid, which shows only narration and amount, while the bill number and date come from bills.
' Save rebuilds the lines inside one transaction: it deletes all stored lines, inserts every row
' left in DT, then writes the number, the date and the sum of the amounts to bills. Load and save
' share DT, which holds the grid's edits.
Imports System.Data.SqlClient
Public Class Frm_EditBill
    Dim DT As New DataTable

    Private Sub Frm_EditBill_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Using CN As New SqlConnection(CnString)
            Dim DA As New SqlDataAdapter("select * from billshist where bctrlno=@b", CN)
            DA.SelectCommand.Parameters.AddWithValue("@b", G_BCtrlno)
            DA.Fill(DT)
            Dim CMD As New SqlCommand("select bno,txndt from bills where ctrlno=@b", CN)
            CMD.Parameters.AddWithValue("@b", G_BCtrlno)
            CN.Open()
            Using RD As SqlDataReader = CMD.ExecuteReader
                If RD.Read Then
                    TBBno.Text = RD("bno").ToString
                    DTP1.Value = RD("txndt")
                End If
            End Using
        End Using
        DGV1.DataSource = DT
        For Each C As DataGridViewColumn In DGV1.Columns
            ' Columns other than narration and amount stay in DT while hidden and are written back
            ' on save.
            C.Visible = C.Name.ToLower = "narration" Or C.Name.ToLower = "amount"
        Next
        DGV1.Columns("narration").Width = 400
    End Sub

    Private Sub ButtonSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSave.Click
        ' Commits the cell still being edited into DT; without this the last typed value would be
        ' missing from the save.
        DGV1.EndEdit()
        Dim Tot As Decimal = 0
        Using CN As New SqlConnection(CnString)
            CN.Open()
            Dim TR As SqlTransaction = CN.BeginTransaction
            Try
                ' Deleting first and then reinserting makes rows removed from the grid vanish from
                ' the table as well.
                Dim CMD As New SqlCommand("delete from billshist where bctrlno=@b", CN, TR)
                CMD.Parameters.AddWithValue("@b", G_BCtrlno)
                CMD.ExecuteNonQuery()
                For Each R As DataRow In DT.Rows
                    ' Rows deleted in the grid are skipped, because their values can no longer be
                    ' read.
                    If R.RowState = DataRowState.Deleted Then Continue For
                    R("bctrlno") = G_BCtrlno
                    Dim Cols As String = "", Vals As String = ""
                    CMD = New SqlCommand("", CN, TR)
                    For Each C As DataColumn In DT.Columns
                        ' ctrlno is left out of the column list, so each inserted row takes
                        ' whatever the table supplies for it.
                        If C.ColumnName.ToLower = "ctrlno" Then Continue For
                        Cols &= "," & C.ColumnName
                        Vals &= ",@p" & C.Ordinal
                        CMD.Parameters.AddWithValue("@p" & C.Ordinal, R(C))
                    Next
                    ' Substring(1) drops the leading comma, e.g. ",bctrlno,narration,amount"
                    ' becomes "bctrlno,narration,amount", and the value list is trimmed the same
                    ' way.
                    CMD.CommandText = "insert into billshist (" & Cols.Substring(1) & ") values (" & Vals.Substring(1) & ")"
                    CMD.ExecuteNonQuery()
                    ' Tot adds up the line amounts: lines of 100 and 250.50 give 350.50 for
                    ' bills.amount.
                    Tot += Val(GiveNull(R("amount"), 0, 0))
                Next
                CMD = New SqlCommand("update bills set bno=@bno,txndt=@dt,amount=@amt where ctrlno=@b", CN, TR)
                CMD.Parameters.AddWithValue("@bno", TBBno.Text)
                CMD.Parameters.AddWithValue("@dt", DTP1.Value.Date)
                CMD.Parameters.AddWithValue("@amt", Tot)
                CMD.Parameters.AddWithValue("@b", G_BCtrlno)
                CMD.ExecuteNonQuery()
                TR.Commit()
            Catch ex As Exception
                ' Rollback restores the deleted lines, and the form stays open with the edits.
                TR.Rollback()
                MsgBox(ex.Message)
                Exit Sub
            End Try
        End Using
        MsgBox("Bill Modified Successfully")
        Me.Close()
    End Sub

    Private Sub TBBno_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBBno.KeyDown
        If e.KeyCode = Keys.Enter Then DTP1.Focus()
    End Sub

    Private Sub DTP1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DTP1.KeyDown
        If e.KeyCode = Keys.Enter Then DGV1.Focus()
    End Sub

    Private Sub ButtonClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClose.Click
        Me.Close()
    End Sub

    Private Sub Frm_EditBill_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub
End Class
