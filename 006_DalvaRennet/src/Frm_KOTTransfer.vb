' Moves the current KOT, identified by the global G_KOTCtrlNO, to another table or room. On load
' it reads that currentkot row, shows the item name and the current location, and shows a text box
' for a table (pend_type 1) or a room list for a room (pend_type 2). The type is kept in
' m_pend_type so the OK handler knows which input to read. Confirming writes the new pend_code
' back to currentkot, refreshes Frm_KOT_Final's grid and closes.
Option Compare Text
Public Class Frm_KOTTransfer
    Dim DS As New DataSet
    Dim DR As DataRow
    Dim SQL As String
    Dim m_IName As String, m_COde As Integer, m_Outlet As Integer
    ''' <summary>
    ''' 1 means pend_code holds a table number, 2 means it holds a room's gno.
    ''' </summary>
    Dim m_pend_type As Integer
    Private Sub Frm_KOTTransfer_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub
    Private Sub Frm_KOTTransfer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ExecuteSQLDs(DS, "select * from currentkot where kotctrlno=" & G_KOTCtrlNO, "1", 10000000, 0, "org")
        ' Rows(0) requires at least one currentkot row for G_KOTCtrlNO.
        m_Outlet = DS.Tables("1").Rows(0)("outlet")
        m_COde = DS.Tables("1").Rows(0)("code")
        DR = GetDR("select * from kitmast_v where code=" & m_COde, 0, 1000000)
        m_IName = DR("name").ToString.Trim
        LabelItemName.Text = m_IName
        ExecuteSQLDs(DS, "select  * from room where gno<>0 order by rno", "2", 10000000, 0, "org")
        With ComboBox1
            .DataSource = DS.Tables("2")
            .DisplayMember = "rno"
            ' Rooms show rno but yield gno, so a room transfer stores the gno as pend_code.
            .ValueMember = "gno"
        End With
        m_pend_type = DS.Tables("1").Rows(0)("pend_type")
        If DS.Tables("1").Rows(0)("pend_type") = 1 Then
            LabelTableName.Text = "Current Table No."
            LabelTableNo.Text = DS.Tables("1").Rows(0)("pend_code")
            TbnUmber1.Text = DS.Tables("1").Rows(0)("pend_code")
            LabelNEwTableName.Text = "Enter New Table No."
            TbnUmber1.Visible = True
            ComboBox1.Visible = False
        ElseIf DS.Tables("1").Rows(0)("pend_type") = 2 Then
            DR = GetDR("select * from room where gno=" & DS.Tables("1").Rows(0)("pend_code"), 0, 1000000)
            LabelTableName.Text = "Current Room No."
            LabelTableNo.Text = DR("rno")
            ' Preselects the current room by matching its displayed rno.
            ComboBox1.Text = DR("rno")
            LabelNEwTableName.Text = "Select Room No."
            TbnUmber1.Visible = False
            ComboBox1.Visible = True
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Any pend_type other than 1 takes the room branch.
        If m_pend_type = 1 Then
            ' The table must exist in kottable before saving; single quotes are doubled for the
            ' SQL literal.
            DR = GetDR("select * from kottable where tno='" & Replace(TbnUmber1.Text, "'", "''") & "'", 0, 1000000)
            If IsNothing(DR) Then
                MsgBox("Invalid Table Number")
                Return
            End If
            ExecuteSQL("update currentkot set pend_code='" & Replace(TbnUmber1.Text, "'", "''") & "' where kotctrlno=" & G_KOTCtrlNO, 0, 999999999, "org")
            Frm_KOT_Final.UpdateGrid1()
            Me.Close()
        Else
            ExecuteSQL("update currentkot set pend_code='" & Replace(CStr(ComboBox1.SelectedValue), "'", "''") & "' where kotctrlno=" & G_KOTCtrlNO, 0, 999999999, "org")
            Frm_KOT_Final.UpdateGrid1()
            Me.Close()
        End If
    End Sub
End Class
