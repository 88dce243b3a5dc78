' Loads the reservation whose control number is in G_RS_CtrlNo, shows guest, dates, net advance
' and stay length, and works out a travel agent's commission with GST, TCS and TDS amounts.
' UpdateDetails runs on load and on Button3. It fills the four rate boxes from the agent company's
' rate tables when CheckBox1 is checked, or otherwise from the rates stored on the reservation,
' and then calls DoCalculateCommission1. The calculation reads NOD, which UpdateDetails sets, so
' UpdateDetails must run first. Button4 recalculates from edited rates, Button2 writes rates and
' amounts back to the reservation, and Button1 closes.
Imports System.Math
Imports JalroDex.BASECONTROLS
Imports JalroDex.MainModule
Public Class Frm_ResOTACommnEdit
    Dim Ds As New DataSet
    Dim DRV, DR, RS As DataRow
    Dim MST() As Object
    ''' <summary>
    ''' Stay length in days, set by UpdateDetails and used as the multiplier in
    ''' DoCalculateCommission1.
    ''' </summary>
    Dim NOD As Integer
    Public Sub UpdateDetails()
        ' The days column is a day-unit datediff, so arrival on the 1st and departure on the 4th
        ' gives 3.
        RS = GetDR("select *,datediff(d,arrivaldate,departuredate) days from sptbrs where ctrlno=" & G_RS_CtrlNo, 0, 1000000)
        NOD = RS.Item("days")
        LabelGuestName.Text = RS.Item("name")
        LabelBookingDate.Text = FormatDate(RS.Item("departuredate"), "dd/MM/yy HH:mm")
        LabelArrivalDate.Text = FormatDate(RS.Item("arrivaldate"), "dd/MM/yy HH:mm")
        ' Net advance is received minus adjusted and refunded, e.g. 5000 - (1000 + 500) shows
        ' 3500.00.
        LabelAdvance.Text = Format(RS.Item("advancerecd") - (RS.Item("advanceadjd") + RS.Item("refundamount")), "#0.00")
        LabelNOD.Text = NOD
        DRV = GetDR("select * from  gcompany where comno=" & RS("company"), 0, 1000000)
        If Not IsNothing(DRV) Then
            ' Only companies flagged for commission get rates; a missing flag or missing company
            ' shows a message and closes the form.
            If DRV("COMMELIGIBILITY") Then
                If CheckBox1.Checked Then
                    ' Each lookup passes the company's table for that rate and the current time,
                    ' and takes element 0 of the result as the percentage.
                    MST = GetServiceTax("sttabler", 100, Now(), DRV.Item("COMMRATETABLE"), 0, 0)
                    TBCommRate.Text = MST(0)
                    MST = GetServiceTax("sttabler", 100, Now(), DRV.Item("COMMGSTrateTABLE"), 0, 0)
                    TBGSTRate.Text = MST(0)
                    MST = GetServiceTax("sttabler", 100, Now(), DRV.Item("COMMTCSrateTABLE"), 0, 0)
                    TBTCSRate.Text = MST(0)
                    MST = GetServiceTax("sttabler", 100, Now(), DRV.Item("COMMTDSrateTABLE"), 0, 0)
                    TBTDSRate.Text = MST(0)
                Else
                    DR = GetDR("select * from sptbrs where ctrlno=" & G_RS_CtrlNo, 0, 1000000)

                    TBCommRate.Text = DR.Item("commrate")
                    TBGSTRate.Text = DR.Item("commgstrate")
                    TBTCSRate.Text = DR.Item("commtcsrate")
                    TBTDSRate.Text = DR.Item("commtdsrate")
                End If
                DoCalculateCommission1()
            Else
                MsgBox("This Travel agent account is not updated with commision eligibilty")
                Me.Close()
            End If
        Else
            MsgBox("No Travel Agent Data")
            Me.Close()
        End If
    End Sub
    Private Sub Frm_ResOTACommnEdit_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    Private Sub Frm_ResOTACommnEdit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        UpdateDetails()

    End Sub
    Sub DoCalculateCommission1()
        Dim FinalCommissionAmt, RoomRent As Decimal
        Dim M As Integer
        Dim DRSMST As DataRow

        DRSMST = GetDR("select * from sptbrs where ctrlno=" & G_RS_CtrlNo, 0, 1000000)
        ExecuteSQLDs(Ds, "select * from sptbrs1 where ctrlno=" & G_RS_CtrlNo, "0", 10000000, 0, "org")
        Try
            For Rowno As Integer = 0 To Ds.Tables("0").Rows.Count - 1
                ' Per detail row, rent is (rentagreed + extrabed) * noofrooms, which
                ' FindOneDayRent1 turns into a one-day value using the arrival date and lttype.
                RoomRent = (Ds.Tables("0").Rows(Rowno)("rentagreed") + Ds.Tables("0").Rows(Rowno)("extrabed")) * Ds.Tables("0").Rows(Rowno)("noofrooms")
                FinalCommissionAmt += FindOneDayRent1(RoomRent, Format(DRSMST("arrivaldate"), "dd MMM yyyy"), Ds.Tables("0").Rows(Rowno)("lttype"))
                M += Ds.Tables("0").Rows(Rowno)("noofrooms")
            Next
            ' Daily total times stay length, e.g. 2000 a day over 3 days gives 6000 as the
            ' commission base.
            FinalCommissionAmt = FinalCommissionAmt * NOD
            LabelNOR.Text = M
            If FinalCommissionAmt <> 0 Then
                ' A zero rate leaves that amount box as it was rather than clearing it.
                If Val(TBCommRate.Text) <> 0 Then
                    TBCommAmt.Text = FinalCommissionAmt * Val(TBCommRate.Text) / 100
                End If
                If Val(TBGSTRate.Text) <> 0 Then
                    ' GST is taken on the commission amount, e.g. 600 at 18% gives 108, while TCS
                    ' and TDS below use the base.
                    TBGSTAmt.Text = Val(TBCommAmt.Text) * Val(TBGSTRate.Text) / 100
                End If
                If Val(TBTCSRate.Text) <> 0 Then
                    TBTCSAmt.Text = FinalCommissionAmt * Val(TBTCSRate.Text) / 100
                End If
                If Val(TBTDSRate.Text) <> 0 Then
                    TBTDSAmt.Text = FinalCommissionAmt * Val(TBTDSRate.Text) / 100
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        UpdateDetails()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim Qry As String
        ' Rates and amounts are saved exactly as the boxes hold them, so edits made after the last
        ' calculation are stored too.
        Qry = "update sptbrs set commrate=" & Val(TBCommRate.Text) & ",commgstrate=" & Val(TBGSTRate.Text) & " ,commtcsrate=" & Val(TBTCSRate.Text) & " ,commtdsrate=" & Val(TBTDSRate.Text) & ",commission=" & Val(TBCommAmt.Text) & ",commgst=" & Val(TBGSTAmt.Text) & ",commtcs=" & Val(TBTCSAmt.Text) & ",commtds=" & Val(TBTDSAmt.Text) & "   where ctrlno=" & G_RS_CtrlNo
        ExecuteSQL(Qry, 0, 999999999, "org")
        MsgBox("Changes effected successfully")
        Me.Close()
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ' Recalculates with the rates now in the boxes without reloading them.
        DoCalculateCommission1()
    End Sub
End Class
