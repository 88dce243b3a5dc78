' Builds an on-screen bill preview for the pending order selected in Grid1 and lets the user drag
' that preview around the form. The toggle button reads the row's pending code and the chosen
' service type, queries grouped item totals, then adds three database-computed charges. It then
' applies the outlet's round-off setting to reach the final total. The mouse handlers share the
' fields P and MMove: mouse-down sets them, mouse-move reads them and mouse-up clears the flag.
Option Compare Text
Imports Newtonsoft.Json

Imports JalroDex
Imports RestSharp
Imports DalvaRen.net.ModuleJALLELIN
Partial Public Class Frm_KOT_Final
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The button caption holds the toggle state. With "Show Bill" the preview is built and the
    ''' caption flips; with any other caption the preview is hidden. Position and size are reset on
    ''' every click.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim LV As New ListViewItem
        Dim KOTWid As Integer = 14
        RTBClient.Location = New Point(100, 25)
        RTBClient.Size = New Size(542, 413)
        Dim Total As Decimal
        Dim Tax As Decimal
        Dim RoundDiff As Decimal
        Dim Amt As Decimal
        Dim String1 As String
        Dim MYDR As DataRow
        If Button3.Text = "Show Bill" Then
            Button3.Text = "Close Bill"
            RTBClient.Visible = True
            If IsNothing(Grid1.CurrentRow) Then
                Exit Sub
            End If

            ' Doubling single quotes lets the code sit inside the quoted SQL literal, so A'1
            ' becomes A''1.
            Dim PendCode As String = Convert.ToString(Grid1.CurrentRow.Cells("pend_code").Value).Replace("'", "''")

            ' Rows are grouped per outlet and item code, and each amount is qty*rate summed and
            ' cast to two decimals. ComboServiceType index 0 maps to pend_type 1.
            SQL = "select MIN(OUTLET) OUTLET,min(Name) Name,sum(Qty) Qty ,CAST(sum(qty*rate) AS decimal(14,2)) as [Amount],cast(sum(Tax) as decimal(12,2)) as Tax from currentkot_V11 where pend_code = '" & PendCode & "'and pend_type = " & ComboServiceType.SelectedIndex + 1 & " group by outlet,code"

            ExecuteSQLDs(DS, SQL, "b", 10000000, 0, "org")
            RTBClient.Items.Clear()
            ' Each grouped row becomes its own numbered ListViewItem, because LV is replaced after
            ' every Add. Total accumulates the item amounts.
            For I As Integer = 0 To DS.Tables("b").Rows.Count - 1
                LV.Text = I + 1
                LV.SubItems.Add(DS.Tables("b").Rows(I).Item("name"))
                LV.SubItems.Add(DS.Tables("b").Rows(I).Item("qty"))
                LV.SubItems.Add(DS.Tables("b").Rows(I).Item("amount"))
                LV.BackColor = Color.Cyan
                ' Per-subitem colours only show when this is False.
                LV.UseItemStyleForSubItems = False
                LV.SubItems(1).BackColor = Color.HotPink
                LV.SubItems(2).BackColor = Color.Yellow
                LV.SubItems(3).BackColor = Color.LightGreen
                RTBClient.Items.Add(LV)
                LV = New ListViewItem
                Total = Total + DS.Tables("b").Rows(I).Item("amount")
            Next

            LV.SubItems.Add("")
            LV.SubItems.Add("")
            LV.SubItems.Add(Replicate("-", KOTWid))
            ADDLV(LV)
            LV = New ListViewItem
            LV.Text = ""
            LV.SubItems.Add("")
            LV.SubItems.Add("Total")
            LV.SubItems.Add(Format(Total, "#0.00"))
            ADDLV(LV)

            ' The same function is called with a last argument of 1, 2 and 3 for the VAT, service
            ' charge and GST lines, and each result is added to Total. For example, 200.00 + 10.00
            ' + 5.00 + 0.00 gives 215.00.
            DR = GetDR("select rv = dbo.spkblnewfunction(1," & ComboServiceType.SelectedIndex + 1 & ",'" & PendCode & "',1)", 0, 1000000)
            LV = New ListViewItem
            LV.SubItems.Add("")
            LV.SubItems.Add("VAT")
            LV.SubItems.Add(Format(DR.Item("rv"), "#0.00"))
            Total += DR.Item("rv")
            ADDLV(LV)
            DR = GetDR("select rv = dbo.spkblnewfunction(1," & ComboServiceType.SelectedIndex + 1 & ",'" & PendCode & "',2)", 0, 1000000)
            LV = New ListViewItem
            LV.SubItems.Add("")
            LV.SubItems.Add("Ser.Chgs")
            LV.SubItems.Add(Format(DR.Item("rv"), "#0.00"))
            Total += DR.Item("rv")
            ADDLV(LV)
            DR = GetDR("select rv = dbo.spkblnewfunction(1," & ComboServiceType.SelectedIndex + 1 & ",'" & PendCode & "',3)", 0, 1000000)
            LV = New ListViewItem
            LV.SubItems.Add("")
            LV.SubItems.Add("GST")
            LV.SubItems.Add(Format(DR.Item("rv"), "#0.00"))
            Total += DR.Item("rv")
            ADDLV(LV)

            LV = New ListViewItem
            LV.SubItems.Add("")
            LV.SubItems.Add("")
            LV.SubItems.Add(Replicate("-", KOTWid))
            ADDLV(LV)
            LV = New ListViewItem
            LV.Text = ""
            LV.SubItems.Add("")
            LV.SubItems.Add("Total")
            LV.SubItems.Add(Format(Total, "#0.00"))
            ADDLV(LV)
            ' The outlet record comes from the first grouped row, so with no rows the method stops
            ' after the charge totals are listed.
            If DS.Tables("b").Rows.Count <= 0 Then
                Exit Sub
            End If

            MYDR = GetDR("SELECT * FROM OUTLET WHERE CODE=" & DS.Tables("b").Rows(0).Item("OUTLET"), 0, 1000000)
            ' Because of Option Compare Text, the later comparison with "Y" ignores case.
            Dim ROUNDOFF As String = MYDR.Item("ROUNDOFF")

            ' CType(True, Integer) is -1, so the And keeps Convert.ToInt64(Total) unchanged when
            ' Total is positive and yields 0 otherwise. Rounding is therefore attempted only for a
            ' positive Total that converts to at least 1. For example, 0.40 converts to 0 and is
            ' skipped.
            If (CType(Total > 0, Integer) And Convert.ToInt64(Total)) >= 1 Then
                ' Amt is the fractional part: 215.60 gives 0.60.
                Amt = Total - (Int(Total))
                If ROUNDOFF = "Y" Then
                    RoundDiff = Tax - Amt
                    ' With G_KitRoff = 1 a fraction of exactly 0.5 also takes the complement;
                    ' otherwise only fractions above 0.5 do.
                    If G_KitRoff = 1 Then

                        If Amt >= 0.5 Then
                            ' The complement pushes the bill up to the next whole amount: Amt 0.60
                            ' gives RoundDiff 0.40, so the total becomes 216.00.
                            RoundDiff = 1 - Amt
                            String1 = "C"

                        End If
                    Else
                        If Amt > (0.5) Then
                            RoundDiff = 1 - Amt
                            String1 = "C"
                        Else
                            If RoundDiff = 50 Then
                                RoundDiff = 0.0
                            End If
                        End If
                    End If
                End If
            End If
            ' The R.OFF line shows RoundDiff, which stays zero when no rounding branch assigned
            ' it, and the same value is then added into the final Total.
            LV = New ListViewItem
            LV.SubItems.Add("")
            LV.SubItems.Add("R.OFF")
            LV.SubItems.Add(Format(RoundDiff, "#0.00"))
            ADDLV(LV)

            LV = New ListViewItem
            LV.Text = ""
            LV.SubItems.Add("")
            LV.SubItems.Add("Total")
            Total = Total + RoundDiff
            LV.SubItems.Add(Format(Total, "#0.00"))
            ADDLV(LV)

            LV = New ListViewItem
            LV.SubItems.Add("")
            LV.SubItems.Add("")
            LV.SubItems.Add(Replicate("-", KOTWid))
            ADDLV(LV)
        Else
            Button3.Text = "Show Bill"
            RTBClient.Visible = False
        End If
    End Sub
    Private Sub RTBClient_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles RTBClient.MouseDown
        ' P keeps the grab point in control coordinates while MMove marks a drag in progress.
        P.X = e.X
        P.Y = e.Y
        MMove = True

        RTBClient.Cursor = Cursors.Hand
    End Sub

    Private Sub RTBClient_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles RTBClient.MouseMove
        If MMove Then
            ' e is relative to the control, which moves with the drag, so e.X - P.X is the
            ' movement since the last event and the grab point stays under the cursor.
            RTBClient.Location = New Point(e.X - P.X + RTBClient.Location.X, e.Y - P.Y + RTBClient.Location.Y)
        End If
    End Sub

    Private Sub RTBClient_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles RTBClient.MouseUp
        ' Clearing MMove makes later mouse-move events leave the location alone.
        MMove = False
        RTBClient.Cursor = Cursors.Default
    End Sub

    Private Sub RTBClient_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RTBClient.SelectedIndexChanged

    End Sub

    Private Sub TBPax_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBPax.KeyUp
        ' Val returns 0 for empty or non-numeric text, so such text, as well as zero or negative
        ' counts, is replaced with 1.
        If Val(TBPax.Text) <= 0 Then
            TBPax.Text = 1
        End If
    End Sub
    Private Sub TBPax_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TBPax.TextChanged

    End Sub

    Private Sub Grid3_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Grid3.CellContentClick

    End Sub
End Class
