' Settles the pending bill of one touch-screen table. On load it totals the table's pending order
' amount, works out the financial year from the company of its first pending row, and fills the
' ledger account, room guest, credit card and complimentary party lists. SettleBills takes the
' payment mode from the selected tab, gathers that mode's details and passes them with the table
' number to the stored procedure spkblp. It then reloads the starter form's tables and disposes
' this form. A side panel adds or deletes complimentary party names, and each change reloads that
' list through UpDtFree.
Option Compare Text
Imports System.Data.SqlClient
Public Class Frm_TouchSettle
    ''' <summary>
    ''' One DataSet holds the "free", "gl" and "ROOM_GUEST" tables that the combos bind to.
    ''' </summary>
    Dim DS As New DataSet
    Sub UpDtFree()
        ' Names are upper-cased and sorted, so the party list shows them in capitals.
        ExecuteSQLDs(DS, "select code,name=upper(name) from comparty order by name", "free", 10000000, 0, "org")
        ComParty.DataSource = DS.Tables("free")
        ComParty.DisplayMember = "name"
        ComParty.ValueMember = "code"
    End Sub

    Private Sub Btn_New_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_New.Click
        Frm_GLOpen.ShowDialog()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Panel7.Visible = True
        TBCompName.Focus()
    End Sub

    Private Sub Btn_Del_Click(sender As Object, e As EventArgs) Handles Btn_Del.Click
        Dim cid As Int64
        Using cn As New SqlClient.SqlConnection(CnString)
            cn.Open()
            ' The old position is kept so that, after the list reloads, the selection can land on
            ' the item that followed the deleted one.
            cid = ComParty.SelectedIndex
            Dim DRV As DataRowView = ComParty.SelectedItem
            Dim scmd As New SqlClient.SqlCommand("delete from comparty where code=@code", cn)
            scmd.Parameters.AddWithValue("@code", DRV.Item("code"))
            scmd.ExecuteNonQuery()
        End Using
        UpDtFree()
        ' For example, with 5 items and index 2 deleted, 4 remain and 3 > 2, so index 2 is
        ' selected. If the last item is deleted (index 4), 3 > 4 is false and no selection is
        ' restored.
        If ComParty.Items.Count - 1 > cid Then
            ComParty.SelectedIndex = cid
        End If

        ComParty.Focus()
    End Sub

    Private Sub ButtonAdd_Click(sender As Object, e As EventArgs) Handles ButtonAdd.Click
        On Error GoTo H
        If TBCompName.Text = "" Then
            MsgBox("Empty name not allowed")
            Exit Sub
        End If
        Using cn As New SqlClient.SqlConnection(CnString)
            cn.Open()
            Dim scmd As New SqlClient.SqlCommand("insert into comparty (name) values (@name)", cn)
            scmd.Parameters.AddWithValue("@name", TBCompName.Text)
            scmd.ExecuteNonQuery()
        End Using
        UpDtFree()
        TBCompName.Text = ""
        TBCompName.Focus()
        Exit Sub
H:
        ' "[SQL Server]" is 12 characters long. When the tag is found, Mid starts just past it and
        ' shows only the server's text; otherwise Mid starts at 1 and shows the whole message.
        MsgBox(Mid(Err.Description, IIf(InStr(Err.Description, "[SQL Server]", CompareMethod.Text) <> 0, InStr(Err.Description, "[SQL Server]", CompareMethod.Text) + 12, 1)))
    End Sub

    Private Sub ButtonHidePanel7_Click(sender As Object, e As EventArgs) Handles ButtonHidePanel7.Click
        Panel7.Visible = False
    End Sub

    Private Sub Frm_TouchSettle_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LabelTNo.Text = G_TouchTNO
        Dim dr1 As DataRow
        dr1 = GetDR("select sum((qty*rate)+tax-damt) amt,max(roamt) roamt,sum(sc1) scamt ,sum(st1) servicetax,sum(cess1) cess from currentkot where pend_type=" & mPendType & " and pend_code = " & G_TouchTNO, 0, 1000000)
        Dim dr2 As DataRow
        ' Only the largest coupon amount in each outlet is kept, and those maxima are summed, so
        ' each outlet's coupon is counted once even though it repeats on every row.
        dr2 = GetDR("select sum(ppc) ppc from (select max(ppcouponamt) ppc from currentkot where pend_type=" & mPendType & " and pend_code = " & G_TouchTNO & " group by outlet) a ", 0, 1000000)
        Dim AMT As Decimal
        ' For example, amt 500, roamt 0.40, scamt 25, servicetax 10, cess 2 and ppc 50 give
        ' 487.40.
        AMT = AMT + dr1("amt") + dr1("roamt") + dr1("scamt") + dr1("servicetax") + dr1("cess") - dr2("ppc")
        LabelAmt.Text = Format(AMT, "#0.00")
        Dim DR As DataRow
        DR = GetDR("select top 1 * from currentkot_v11 where pend_type=" & mPendType & " and pend_Code=" & G_TouchTNO, 0, 1000000)
        m_Fy = GetFY(DR("cocode"), Now, "")
        ExecuteSQLDs(DS, "select * from glprimld where fy=" & m_Fy & " order by cgp_Desc", "gl", 10000000, 0, "org")

        With GLACCombo
            .DataSource = DS.Tables("gl")
            .DisplayMember = "cgp_desc"
            .ValueMember = "cgp_actno"
        End With
        SetIndex(GLACCombo, 0)
        ExecuteSQLDs(DS, "Select name,rno,food,foodplan,gno from " & Room_guest & "  ORDER BY RNO", "ROOM_GUEST", 10000000, 0, "org")
        RoomCombo.DataSource = DS.Tables("ROOM_GUEST")
        RoomCombo.DisplayMember = "rno"
        RoomCombo.ValueMember = "name"
        SetIndex(RoomCombo, 0)
        updateCrCards(CrCardType)
        UpDtFree()
        ' Started is set last, so RoomCombo_SelectedIndexChanged ignores the events raised while
        ' the combos are being bound.
        Started = True
    End Sub
    Private Started As Boolean
    Private Sub RoomCombo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RoomCombo.SelectedIndexChanged
        If Not Started Then Exit Sub
        Label6.Text = RoomCombo.SelectedValue
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        SettleBills()
    End Sub

    Sub SettleBills()
        Try
            Dim drv As DataRowView
            Dim mGuestno As Int32
            Dim mPayMode As Int32

            Dim mBill As String = ""
            Dim mpcard As String = ""
            Dim mctype As String = ""
            ' The tab index is zero-based, so tab 0 gives mode 1. Mode 1 matches no case below, so
            ' it sends guest 0 and empty strings.
            mPayMode = TabControl1.SelectedIndex + 1
            If MsgBox("Can this Bill be entered", MsgBoxStyle.YesNoCancel + MsgBoxStyle.Exclamation, "Final !") <> MsgBoxResult.Yes Then Exit Sub
            mGuestno = 0
            mBill = ""
            mpcard = ""
            mctype = ""
            Dim dum As Int32 = 0
            Select Case mPayMode
                Case 2
                    drv = RoomCombo.SelectedItem
                    dum = drv.Item("rno")
                    mGuestno = drv.Item("gno")
                    ' In room mode the bill field carries "YES" or "NO" for the free-food box, not
                    ' a bill text.
                    mBill = IIf(CheckBoxFreeFood.Checked, "YES", "NO")
                Case 3
                    mBill = BillRecText.Text
                Case 4
                    mBill = GLACCombo.Text
                    If G_FinAccount = 1 Then
                        ' The guest number carries the ledger account number only when
                        ' G_FinAccount is 1.
                        mGuestno = GLACCombo.SelectedValue
                    End If
                Case 5
                    mBill = CrCardHolder.Text
                    mpcard = CrCardNo.Text
                    mctype = CrCardType.Text
                Case 6
                    mBill = ComParty.Text
                    If mBill.Trim = "" Then
                        MsgBox("Blank Complementary Guest Name not Valid")
                        Exit Sub
                    End If

            End Select

            Dim s As String
            ' Single quotes are doubled so that names with apostrophes stay inside their string
            ' literals. The trailing comma lets the pend type follow. The order of values is mode,
            ' guest, bill, card number and card type.
            s = mPayMode & "," & mGuestno & ",'" & Replace(mBill, "'", "''") & "','" & Replace(mpcard, "'", "''") & "','" & Replace(mctype, "'", "''") & "', "

            ExecuteSQL("exec spkblp " & G_TouchTNO & "," & s & mPendType, 0, 999999999, "org")
            ' The card fields are cleared and the starter form is reset to no table and reloaded
            ' before this form disposes itself.
            InitPayment()
            Frm_TSN_Starter.m_Table = 0
            Frm_TSN_Starter.LoadTables()
            Frm_TSN_Starter.ShowPanel(1)
            Me.Dispose()

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    Sub InitPayment()
        ' The card number field is reset to its blank grouped pattern.
        CrCardNo.Text = "____ ____ ____ ____"
        CrCardHolder.Text = ""
        BillRecText.Text = ""
    End Sub
End Class
