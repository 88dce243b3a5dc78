Imports System.Data.SqlClient

Partial Public Class Frm_FlexiRateBillingNEW
    Dim DS As New DataSet
    Dim nDiscount As Decimal
    Dim M_PreFInal As Decimal
    Dim m_ServicetaxEligible As Boolean
    Dim m_ServiceTax As Decimal
    Dim m_CESS As Decimal
    Dim m_CESS2 As Decimal
    Dim m_CESS21 As Decimal
    Dim Changing As Boolean
    Dim m_Outlet As Long
    Dim Opened As Boolean
    Dim m_ROffType As Char
    Dim m_rOff As Decimal
    Dim m_SCAmt As Decimal
    Dim m_SCAmt1 As Decimal
    Dim GuestDetails As Boolean
    Dim CEllPainting As Boolean
    Dim m_RType As Short
    Dim m_Channel As Long
    Dim FirstTime As Boolean

    Public Sub DoFinal()
        Dim TB As String = "NS" & HostID
        Dim KOTNo As Integer = 1
        Dim WaiterNo As Integer = 1
        Dim Saved As Boolean = False
        KitPayment1.StoreValues()
        Dim MOP As Short = CShort(KitPayment1.MOP)
        If CheckBoxKOT.Checked Then
            KOTNo = CInt(Val(KotText.Text))
            If KOTNo <= 0 Then MsgBox("Enter KOT Number") : KotText.Focus() : Exit Sub
        End If
        If CheckBoxWaiter.Checked AndAlso WaiterText.Items.Count > 0 Then WaiterNo = CInt(CType(WaiterText.SelectedItem, DataRowView)("code"))
        If MessageBox.Show("Can this bill be posted?", "Flexi Rate Billing", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.Yes Then Exit Sub
        DROPfile(TB)
        TempTables(TB)
        ExecuteSQL("SELECT * INTO " & TB & " FROM DUMMYKIT alter table " & TB & " add ctrlno numeric primary key not null identity ", 0, 999999999, "org")
        For Each R As DataGridViewRow In Grid1.Rows
            If Val(Givenothing(R.Cells("qty").Value, 0)) = 0 Or Val(Givenothing(R.Cells("rate").Value, 0)) = 0 Then Continue For
            Saved = True
            Dim Options() As String = Split(Givenothing(R.Cells("str1").Value, "").ToString, "***")
            Dim Chosen As String = ""
            For I As Integer = 0 To UBound(Options)
                If Mid(Givenothing(R.Cells("str2").Value, "").ToString, I + 1, 1) = "Y" Then Chosen = Chosen & Options(I) & "***"
            Next
            ExecuteSQLWithParams("insert into " & TB & " values (@code,@qty,@rate1,@tax,@amt1,@taxamt,@disc1,@kot,0,0,@str,@st1,@cess1,@sc1,@cess2)", _
                New SqlParameter("@code", R.Cells("code").Value), New SqlParameter("@qty", R.Cells("qty").Value), New SqlParameter("@rate1", R.Cells("rate1").Value), _
                New SqlParameter("@tax", R.Cells("tax").Value), New SqlParameter("@amt1", R.Cells("amt1").Value), New SqlParameter("@taxamt", GiveNull(R.Cells("taxamt").Value, 0, 1)), _
                New SqlParameter("@disc1", GiveNull(R.Cells("disc1").Value, 0, 1)), New SqlParameter("@kot", KOTNo), New SqlParameter("@str", Chosen), _
                New SqlParameter("@st1", GiveNull(R.Cells("st1").Value, 0, 1)), New SqlParameter("@cess1", GiveNull(R.Cells("cess1").Value, 0, 1)), _
                New SqlParameter("@sc1", GiveNull(R.Cells("sc1").Value, 0, 1)), New SqlParameter("@cess2", GiveNull(R.Cells("cess2").Value, 0, 1)))
        Next
        If Not Saved Then MsgBox("Please enter the billing details") : Exit Sub
        Dim GName As String = KitPayment1.CRName
        If MOP = 2 AndAlso KitPayment1.FFCheckBox.Checked Then GName = "YES"
        If Val(MEB_Pax.Text) <= 0 Then MEB_Pax.Text = 1
        Dim DRV As DataRowView = ComboBox2.SelectedItem
        Dim DR As DataRow = GetDRParams("set nocount on declare @bno int exec " & IIf(CheckBox2.Checked, "pbpkb1u_co", "pbpkb1u") & " @tb,@outlet,@dt,@mop,@disc,@gno,@gname,@cname,@ctype,@rno,@waiter,@roff,@rtype,0,@scrate,@stset,@scset,@bno out,@usernm," & _
            IIf(CheckBox2.Checked, "0,'N',@pax,0,0,", "@pax,0,0,0,'',") & "@ndiscount,@packing,@gstin,@gstinsplit,0 set nocount off select bno=@bno", _
            New SqlParameter("@tb", TB), New SqlParameter("@outlet", m_Outlet), New SqlParameter("@dt", IIf(CheckBox2.Checked, DateTimePicker1.Value, Now)), New SqlParameter("@mop", MOP), _
            New SqlParameter("@disc", Val(DiscountText.Text)), New SqlParameter("@gno", KitPayment1.mGNO), New SqlParameter("@gname", "" & GName), New SqlParameter("@cname", "" & KitPayment1.CRNum), _
            New SqlParameter("@ctype", "" & KitPayment1.CRType), New SqlParameter("@rno", CInt(Val(KitPayment1.mRNo))), New SqlParameter("@waiter", WaiterNo), New SqlParameter("@roff", m_rOff), _
            New SqlParameter("@rtype", CInt(m_RType)), New SqlParameter("@scrate", CDec(DRV("scrate"))), New SqlParameter("@stset", CInt(G_STSet)), New SqlParameter("@scset", CInt(G_SCSet)), _
            New SqlParameter("@usernm", "" & User.Name), New SqlParameter("@pax", Val(MEB_Pax.Text)), New SqlParameter("@ndiscount", nDiscount), New SqlParameter("@packing", PackingCharges), _
            New SqlParameter("@gstin", TBGSTIN.Text.Trim), New SqlParameter("@gstinsplit", TBGSTINsplit.Text.Trim))
        CheckTB2()
        DROPfile(TB)
        If IsNothing(DR) Then Exit Sub
        Dim TBill As Integer = DR("bno")
        InitGrid1()
        DiscountText.Text = ""
        KotText.Text = ""
        MEB_Pax.Text = ""
        TBGSTIN.Text = ""
        PrintKit(TBill, 0, 0D, G_Cutter, 0)
        G_KOTGUESTBNo = TBill
        If GuestDetails Then Frm_GetGuestDetails.ShowDialog()
    End Sub
End Class
