' Lets the user of this computer post payment and receipt entries into their assigned cash box and
' see its running history. UpDateDGV finds the cash box user row for this computer and user. It
' loads that box's history into the grid and recomputes both balances. It runs on load, after each
' post and after each delete. Posted rows get transaction number 0, and only such rows can be
' deleted from the grid.
Option Compare Text
Public Class Frm_CashBoxPost
    ''' <summary>
    ''' Rebuilds labels, grid and balances from the database so the screen always reflects stored
    ''' history after any change.
    ''' </summary>
    Sub UpDateDGV()
        Dim DS As DataSet = New DataSet
        Dim DRHistory As DataRow
        Dim DRUSer As DataRow
        Dim DRCASHBOX As DataRow
        Dim Openbal As Decimal
        Dim ClStbal As Decimal

        Me.Text = "Cash Box - " & ThisComputerName
        Label1.Text = "Computer : " & ThisComputerName
        Label2.Text = "User     : " & User.Name
        ' The user row's Cashboxno scopes the cash box lookup and every history query below; rows
        ' with status N are excluded.
        DRUSer = GetDR("select * from cashboxuser where computername='" & ThisComputerName & "' and usernm='" & Replace(User.Name, "'", "''") & "' and status<>'N'", 0, 1000000)
        DRCASHBOX = GetDR("select * from cashbox where ctrlno=" & DRUSer("Cashboxno"), 0, 1000000)
        ' Hidden ctrlno and txnno land at column indexes 4 and 5; DGV1_KeyDown reads them to
        ' delete rows or refuse deletion, so the select order must match the indexes set below.
        ExecuteSQLDs(DS, "select txndt [Txn.Date],Partic,case when amttyp='C' then convert(varchar(20),amt) else '' end Payments, " & _
                     " case when amttyp='D' then convert(varchar(20),amt) else '' end Receipts,ctrlno,txnno " & _
                     "from cashboxhist where cashboxno=" & DRUSer("Cashboxno") & " order by ctrlno", "dgv", 10000000, 0, "org")
        DRHistory = GetDR("select sum(case when amttyp='C' then amt else 0 end) payments,sum(case when amttyp='D' then amt else 0 end) receipts " & _
                          "from cashboxhist where cashboxno=" & DRUSer("Cashboxno"), 0, 1000000)
        ' SUM yields NULL when the box has no history rows, hence GiveNull before conversion.
        ' ClStbal holds the payment total ('C') and Openbal the receipt total ('D').
        ClStbal = CType(GiveNull(DRHistory("Payments"), 0, 0), Decimal)
        Openbal = CType(GiveNull(DRHistory("Receipts"), 0, 0), Decimal)
        Label3.Text = "Opening Balance : " & Format(DRCASHBOX("opgbal"), "#0.00")
        ' Closing is opening plus receipts minus payments, e.g. opgbal 100, receipts 50, payments
        ' 30 gives 120.00.
        Label4.Text = "Closing Balance : " & Format(DRCASHBOX("opgbal") + Openbal - ClStbal, "#0.00")
        With DGV1
            .DataSource = DS.Tables("dgv")
            .Columns(0).Width = 98
            .Columns(1).Width = 399
            .Columns(2).Width = 80
            .Columns(3).Width = 80
            .Columns(4).Visible = False
            .Columns(5).Visible = False
            .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns(0).DefaultCellStyle.Format = "dd MMM yyyy HH:mm"
        End With
        ' Resets the entry type to index 0, the payment type, after every refresh.
        SetIndex(ComboBox1, 0)
    End Sub

    Private Sub Frm_CashBoxPost_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        MyBase.Dispose()
    End Sub

    Private Sub Frm_CashBoxPost_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        UpDateDGV()
    End Sub

    Private Sub ComboBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox1.KeyDown
        ' Enter moves forward through type, description, amount and Post; Escape in the text boxes
        ' steps back one field.
        If (e.KeyCode = System.Windows.Forms.Keys.Enter) Then TB1.Focus()
    End Sub

    Private Sub TB1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TB1.KeyDown
        If (e.KeyCode = System.Windows.Forms.Keys.Enter) Then TB2.Focus()
        If (e.KeyCode = System.Windows.Forms.Keys.Escape) Then ComboBox1.Focus()
    End Sub

    Private Sub TB2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TB2.KeyDown
        If (e.KeyCode = System.Windows.Forms.Keys.Enter) Then ButtonPost.Focus()
        If (e.KeyCode = System.Windows.Forms.Keys.Escape) Then TB1.Focus()
    End Sub

    Private Sub ButtonClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClose.Click
        Me.Close()
    End Sub

    Private Sub ButtonPost_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPost.Click
        ' Val reads only leading digits, so "abc" gives 0 and is rejected, while "12abc" posts 12.
        If (Val(TB2.Text) = 0) Then
            MsgBox("Amount can not be zero")
            Exit Sub
        End If
        If (Trim(TB1.Text) = "") Then
            MsgBox("Blank Description not allowed")
        Else
            Dim DRUSer As DataRow
            Dim AmtTp As String
            DRUSer = GetDR("select * from cashboxuser where computername='" & ThisComputerName & "' and usernm='" & Replace(User.Name, "'", "''") & "' and status<>'N'", 0, 1000000)
            ' Index 0 posts a payment ('C'); any other index posts a receipt ('D').
            AmtTp = CType(IIf(ComboBox1.SelectedIndex = 0, "C", "D"), String)

            ' txnno is written as 0, which marks the entry as user-posted and keeps it deletable;
            ' getdate() stamps the database server's time.
            ExecuteSQL("Insert Into cashboxhist (cashboxno,computername,usernm,txndt,partic,amt,amttyp,txnno) values (" _
                       & DRUSer("Cashboxno") _
                       & ",'" & ThisComputerName & "','" & Replace(User.Name, "'", "''") & "',getdate(),'" & Replace(TB1.Text, "'", "''") _
                       & "'," & CType(Val(TB2.Text), String) & _
                       ",'" & AmtTp & "',0)", 0, 999999999, "org")
            ' Refreshes before clearing the inputs so the new row and balances appear, then
            ' returns focus to the type box for the next entry.
            UpDateDGV()
            TB1.Text = ""
            TB2.Text = ""
            ComboBox1.Focus()
        End If
    End Sub

    Private Sub DGV1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV1.CellContentClick

    End Sub

    Private Sub DGV1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGV1.KeyDown
        If DGV1.CurrentRow Is Nothing Then Exit Sub
        If (e.KeyCode = Keys.Delete) Then
            ' A nonzero txnno marks a row posted elsewhere; only entries with txnno 0 reach the
            ' confirmation.
            If (DGV1.CurrentRow.Cells(5).Value() <> 0) Then
                MsgBox("System Voucher can not be deleted")
                Exit Sub
            End If
            ' DefaultButton2 makes No the default, so pressing Enter at the prompt cancels the
            ' delete.
            If (MsgBox("Are You Sure", MsgBoxStyle.Question Or MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton2, "Deletion") <> MsgBoxResult.Yes) Then
                Exit Sub
            End If
            ExecuteSQL("delete from cashboxhist where ctrlno=" & DGV1.CurrentRow.Cells("ctrlno").Value, 0, 999999999, "org")
            UpDateDGV()
        End If
    End Sub
End Class
