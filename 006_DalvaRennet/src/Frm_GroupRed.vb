' Lists the branch's guest rooms in a checkable list and removes the checked rooms from their
' group through the stored procedure grpred. Load fills the list, labelling the group and dates
' from the first row, while Execute confirms twice and writes each checked room's gno into a work
' table. It then runs grpred with the branch, the table name and the all-rooms flag, refreshes
' Frm_Browse and closes. m_Temp holds the work table name shared by Load and Execute.
Option Compare Text
Imports System.Data.SqlClient
Public Class Frm_GroupRed
    Private m_Temp As String

    Private Sub Frm_GroupRed_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    Private Sub Frm_GroupRed_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The work table name carries HostID, so each host gets its own table.
        m_Temp = "xxxGR" & HostID
        TempTables(m_Temp)
        Using nConnection As New SqlConnection(CnString)
            nConnection.Open()
            Dim Command As New SqlCommand
            Command.Connection = nConnection
            ' When G_OpenToAll is "N", only rows with opentoall 'Y' are listed.
            If G_OpenToAll = "N" Then
                Command.CommandText = "select * from guest where opentoall='Y' and  brno=" & G_Brno
            Else
                Command.CommandText = "select * from guest where brno=" & G_Brno
            End If
            Dim rs As SqlDataReader = Command.ExecuteReader

            Dim mark As Boolean = True
            ListView1.Items.Clear()
            While rs.Read
                ' Only the first row sets the labels. With no rows, they keep their designer text.
                If mark Then
                    LabelGroupName.Text = "Group Name : " & rs("grpname")
                    LabelCID.Text = "Check-In : " & Format(rs("ci_date"), "dd MMM yyyy HH:mm")
                    LabelCOD.Text = "Check-Out : " & Format(rs("co_date"), "dd MMM yyyy HH:mm")
                    mark = False
                End If

                Dim xitem As ListViewItem = ListView1.Items.Add(rs("rno"))
                xitem.SubItems.Add(rs("gno"))
                ' Option Compare Text makes this match "n" as well.
                If rs("opentoall") = "N" Then xitem.Checked = True
            End While
            LabelNOR.Text = "No. of Rooms : " & ListView1.Items.Count
        End Using
    End Sub

    Private Sub ButtonExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExit.Click
        Me.Close()
    End Sub

    Private Sub ButtonExecute_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExecute.Click
        Dim j, cjk As Integer
        Dim mMsg As String
        If CheckBoxALL.Checked Then
            mMsg = "You have selected to delete the entry" & vbCr
            mMsg = mMsg & "The entry will be removed permanently and can never be retrieved" & vbCr
            mMsg = mMsg & "Is that ok?"
            If MsgBox(mMsg, MsgBoxStyle.OkCancel, "Warning!!!!!!") <> vbOK Then Exit Sub
        End If

        ' OkCancel (1) plus AbortRetryIgnore (2) equals YesNoCancel (3), so the dialog offers Yes,
        ' No and Cancel, and only Yes continues.
        If MsgBox("Are you sure? You can not retrieve these entries..The ADvance receipts will be deleted", MsgBoxStyle.OkCancel + MsgBoxStyle.AbortRetryIgnore + MsgBoxStyle.Question, "DELETION OF CHKIN ENTRIES") <> MsgBoxResult.Yes Then Exit Sub

        Try
            DROPfile(m_Temp)
            Using nConnection As New SqlConnection(CnString)
                nConnection.Open()
                Dim Command As New SqlCommand
                Command.Connection = nConnection
                ' SELECT INTO copies DUMMYGCO's columns, and the truncate in the same batch leaves
                ' the new table empty.
                Command.CommandText = "SELECT * INTO " & m_Temp & " FROM DUMMYGCO  truncate table " & m_Temp
                Command.ExecuteNonQuery()
                For j = 0 To ListView1.Items.Count - 1
                    If ListView1.Items(j).Checked Then
                        ' Val turns non-numeric gno text into 0.
                        Command.CommandText = "insert into " & m_Temp & "(gno) values (" & Val(ListView1.Items(j).SubItems(1).Text) & ")"
                        Command.ExecuteNonQuery()
                        cjk += 1
                    End If
                Next
                If cjk = ListView1.Items.Count Then
                    MsgBox("You have selected all rooms in the group. You must leave atleast one")
                    Exit Sub
                End If

                ' The last argument is 1 when CheckBoxALL is checked and 0 otherwise.
                Command.CommandText = "exec grpred " & G_Brno & ",'" & m_Temp & "'," & IIf(CheckBoxALL.Checked = True, 1, 0)
                Command.ExecuteNonQuery()
                DROPfile(m_Temp)
                ' Calls the browse form's retrieve handler to reload its list after the deletion.
                Frm_Browse.ButtonRetrieve_Click(sender, e)
                MsgBox("Process completed succesfully")
                Me.Close()
            End Using
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub CheckBoxALL_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxALL.CheckedChanged
        ' Sets every room's check state to match CheckBoxALL.
        For jk = 0 To ListView1.Items.Count - 1
            ListView1.Items(jk).Checked = CheckBoxALL.Checked
        Next
    End Sub
End Class
