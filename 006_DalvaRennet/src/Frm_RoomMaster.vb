' Edits room rents in a grid and writes the changes back to the room table. Load reads rno, rnoa,
' roomwing and the EditedColumns, locks the first three, and lets SetHeadings name the edited
' ones. Both members are overridable, so a derived form can edit other room columns with the same
' code. Save pushes pending edits into DT and hands it to the shared SaveTable, which
' Frm_RoomSectionSetting also calls.
Imports System.Data.SqlClient
Public Class Frm_RoomMaster
    Dim DT As New DataTable

    ' The room columns this form edits and their headings; the lock numbers of the card locks, in this layout,
    ' give theirs.
    Protected Overridable ReadOnly Property EditedColumns As String()
        Get
            Return {"rent1", "rent2"}
        End Get
    End Property

    Protected Overridable Sub SetHeadings()
        DGV1.Columns("rent1").HeaderText = "Rent Single"
        DGV1.Columns("rent2").HeaderText = "Rent Double"
    End Sub

    Private Sub Frm_RoomMaster_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Using CN As New SqlConnection(CnString)
            Dim DA As New SqlDataAdapter("select rno,rnoa,roomwing," & String.Join(",", EditedColumns) & " from room order by rno", CN)
            DA.Fill(DT)
        End Using
        ' With adding and deleting off and rno read-only, SaveTable here only meets Modified rows
        ' whose key has not changed.
        DGV1.AllowUserToAddRows = False
        DGV1.AllowUserToDeleteRows = False
        DGV1.DataSource = DT
        DGV1.Columns("rno").ReadOnly = True
        DGV1.Columns("rnoa").ReadOnly = True
        DGV1.Columns("roomwing").ReadOnly = True
        DGV1.Columns("rno").HeaderText = "Room"
        DGV1.Columns("rnoa").HeaderText = "Room No."
        DGV1.Columns("roomwing").HeaderText = "Type"
        SetHeadings()
    End Sub

    ''' <summary>
    ''' Writes the added, changed and deleted rows of DT back to Table, row by row in one
    ''' transaction: Cols are the columns written, Key the row's key, left out of the insert when
    ''' the table numbers it itself.
    ''' </summary>
    Public Shared Sub SaveTable(ByVal DT As DataTable, ByVal Table As String, ByVal Key As String, ByVal Cols() As String, ByVal KeyIsIdentity As Boolean)
        Using CN As New SqlConnection(CnString)
            CN.Open()
            Dim TR As SqlTransaction = CN.BeginTransaction
            Try
                For Each R As DataRow In DT.Rows
                    Dim CMD As New SqlCommand("", CN, TR)
                    Select Case R.RowState
                        Case DataRowState.Added
                            Dim C1 As String = "", V1 As String = ""
                            If Not KeyIsIdentity Then
                                C1 = "," & Key : V1 = ",@k"
                                CMD.Parameters.AddWithValue("@k", R(Key))
                            End If
                            For I As Integer = 0 To Cols.Length - 1
                                C1 &= "," & Cols(I) : V1 &= ",@p" & I
                                CMD.Parameters.AddWithValue("@p" & I, R(Cols(I)))
                            Next
                            ' Each list starts with a comma that Substring(1) drops. Key rno with
                            ' Cols {rent1, rent2} gives insert into room (rno,rent1,rent2) values
                            ' (@k,@p0,@p1). An empty list throws here, so Cols must not be empty
                            ' when the key is an identity.
                            CMD.CommandText = "insert into " & Table & " (" & C1.Substring(1) & ") values (" & V1.Substring(1) & ")"
                        Case DataRowState.Modified
                            Dim S1 As String = ""
                            For I As Integer = 0 To Cols.Length - 1
                                S1 &= "," & Cols(I) & "=@p" & I
                                CMD.Parameters.AddWithValue("@p" & I, R(Cols(I)))
                            Next
                            CMD.CommandText = "update " & Table & " set " & S1.Substring(1) & " where " & Key & "=@k"
                            ' The original key finds the stored row even if the key was edited in
                            ' memory.
                            CMD.Parameters.AddWithValue("@k", R(Key, DataRowVersion.Original))
                        Case DataRowState.Deleted
                            CMD.CommandText = "delete from " & Table & " where " & Key & "=@k"
                            ' A deleted row has no current values, so its key can only be read as
                            ' the Original version.
                            CMD.Parameters.AddWithValue("@k", R(Key, DataRowVersion.Original))
                        Case Else
                            Continue For
                    End Select
                    CMD.ExecuteNonQuery()
                Next
                TR.Commit()
            Catch ex As Exception
                ' Any failure undoes every row already written. Throw then passes the error to the
                ' caller with DT's row states untouched, so a retry sends the same changes.
                TR.Rollback()
                Throw
            End Try
        End Using
        ' Reached only after commit; marking the rows unchanged keeps the next save from sending
        ' them again.
        DT.AcceptChanges()
    End Sub

    Private Sub ButtonSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSave.Click
        DGV1.EndEdit()
        ' EndEdit finishes the cell and EndCurrentEdit the row. Without it, the last edited row
        ' may not yet be Modified and would be skipped.
        BindingContext(DT).EndCurrentEdit()
        Try
            SaveTable(DT, "room", "rno", EditedColumns, False)
            MsgBox("Saved")
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub ButtonClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClose.Click
        Me.Close()
    End Sub

    Private Sub Frm_RoomMaster_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub
End Class
