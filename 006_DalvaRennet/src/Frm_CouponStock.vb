''' <summary>
''' Lists a client's prepaid coupon batches entered between two dates. On load, the client list is
''' filled from prepaidcouponmaster and the date range is defaulted from the current date through
''' bom and EOM. Picking a client shows its zero-padded control number. Button1 calls BRetrieve,
''' which builds one query over prepaidcoupons and prepaidhist, binds the result to DGV1 and then
''' renames and formats its columns.
''' </summary>
Public Class Frm_CouponStock


    Public Sub BRetrieve()
        Dim DS1 As New DataSet
        Dim sqlstring As String
        ' Encashed counts history rows for this batch. A coupon number's first five characters
        ' must equal cno padded to five digits (cno 42 gives 00042). Its last six characters must
        ' fall between fromno and tono. The characters in between must equal series. Quantity is
        ' inclusive, so 101 to 150 gives 50. Dates are compared as day counts from 1/1/2000, so
        ' the time of day in sdt is ignored.
        sqlstring = "select sdt,edt,fromno,tono,Denomination,Discount,FinalAmount,Usernm [User Name]," _
        & "mop=case when mop=0 then 'Cash' when mop=1 then 'Credit Card' when mop=2 then 'DD/Cheque' else 'GL Account'  end," _
        & " Quantity=(tono-fromno)+1,Encashed=(select count(*) from prepaidhist where substring(couponno,1,5)=right('00000'+ltrim(str(prepaidcoupons.cno)),5) and " _
        & "substring(couponno,len(couponno)-5,6) between prepaidcoupons.fromno and " _
        & "prepaidcoupons.tono and series=substring(substring(couponno,1,len(couponno)-6),6,100) ), ctrlno  from prepaidcoupons where cno=" & Me.ComboBoxClient.SelectedValue _
        & " and datediff(d,'1/1/2000',sdt) between datediff(d,'1/1/2000','" _
           & FormatDate(Me.ActiveDPNet1.DP1.Value, "dd MMM yyyy") & "') and datediff(d,'1/1/2000','" & FormatDate(Me.ActiveDPNet1.DP2.Value, "dd MMM yyyy") & "') " _
        & "order by sdt"
        ExecuteSQLDs(DS1, sqlstring, "1", 10000000, 0, "org")
        With Me.DGV1
            .DataSource = DS1.Tables("1")
        End With
        With Me.DGV1
            ' ctrlno stays in the bound table but is hidden from the user.
            .Columns("ctrlno").Visible = False
            .Columns("sdt").DefaultCellStyle.Format = "dd MMM yyyy"
            .Columns("edt").DefaultCellStyle.Format = "dd MMM yyyy"
            .Columns("sdt").HeaderText = "Entry Date"
            .Columns("edt").HeaderText = "Valid Upto"
            .Columns("fromno").HeaderText = "Starting From"
            .Columns("tono").HeaderText = "Upto"
            .Columns("mop").HeaderText = "Mode of Payment"

        End With
    End Sub

    Private Sub ButtonExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExit.Click
        Me.Close()
    End Sub

    Private Sub Frm_CouponStock_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub Frm_CouponStock_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    Private Sub Frm_CouponStock_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim ds1 As New DataSet
        ' Only masters with coupontype 0 or below are offered, sorted by name.
        ExecuteSQLDs(ds1, "select * from prepaidcouponmaster where coupontype <=1 order by name", "1", 10000000, 0, "org")
        With Me.ComboBoxClient
            .DataSource = ds1.Tables("1")
            .DisplayMember = "name"
            .ValueMember = "ctrlno"
        End With
        SetIndex(Me.ComboBoxClient, 0)
        Me.ActiveDPNet1.DP1.Value = bom(Now)
        Me.ActiveDPNet1.DP2.Value = EOM(Now)
    End Sub

    Private Sub ComboBoxClient_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxClient.SelectedIndexChanged
        Dim drv As DataRowView
        drv = ComboBoxClient.SelectedItem
        ' Shows the same five-digit padded form that the Encashed match uses, so 42 shows as
        ' 00042.
        Me.LabelCompanyCode.Text = drv.Item("ctrlno").ToString.Trim.PadLeft(5, "0")
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        BRetrieve()
    End Sub

End Class
