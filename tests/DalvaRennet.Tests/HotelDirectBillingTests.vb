Imports DalvaRen.net
Imports Xunit

' Direct billing (Frm_KitchenNEW) opened from the hotel's main window on a fresh database, its masters
' entered from that window's screens and this computer's outlet settings (HMS Configuration) not yet saved.
Public Class HotelDirectBillingTests
    Inherits HotelWindowTest

    Private Sub Invoke(ByVal F As Form, ByVal Name As String, ByVal ParamArray Args() As Object)
        F.GetType.GetMethod(Name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(F, Args)
    End Sub

    <Fact>
    Public Sub ADirectBillIsRaisedFromTheHotelWindow()
        Dim W = Open(Of Frm_Waiter)(Main.WaiterListAddDeleteToolStripMenuItem)
        W.ButtonNew.PerformClick()
        W.TbNumber1.Text = "RAJU"
        W.ButtonSave.PerformClick()
        W.Close()
        Dim M = Open(Of Frm_MenuList)(Main.CreateEditMenuItemsToolStripMenuItem)
        M.TabControl1.SelectedIndex = 2
        M.TBGroup.Text = "SOUPS"
        M.Button1.PerformClick()
        M.TabControl1.SelectedIndex = 1
        M.TBName2.Text = "TOMATO SOUP"
        M.ComboBoxGrp2.SelectedIndex = 0
        M.TBNewRate.Text = "80"
        M.CheckBoxAddAll.Checked = True
        M.ButtonUpdate3.PerformClick()
        M.Close()
        Harness.Messages.Clear()
        G_KOTBILLPRINTER = IO.Path.GetTempFileName
        Dim F = Open(Of Frm_KitchenNEW)(Main.BillingDirectToolStripMenuItem)
        F.ComboBox2.SelectedValue = 1
        F.Grid1.CurrentCell = F.Grid1(0, F.Grid1.Rows.Add())
        F.PBList1.TXTSelection.Text = ".TOM"
        Invoke(F, "PBList1_KeyDown1", F.PBList1, New KeyEventArgs(Keys.Enter))
        F.Grid1.CurrentCell.Value = 2
        Invoke(F, "Grid1_KeyDown", F.Grid1, New KeyEventArgs(Keys.Insert))
        Harness.Answers.Enqueue(DialogResult.Yes)
        F.BtnGenerate.PerformClick()
        IO.File.Delete(G_KOTBILLPRINTER)
        ' Nothing before the bill's own question (it said "2 Object reference not set..." and "The ConnectionString property...").
        Assert.Equal("Can this bill be posted?", Harness.Messages.First)
        Assert.Equal(1, CInt(Harness.Scalar("select count(*) from kithist1 where outlet=1 and pmode=1 and finalamt=160")))
    End Sub
End Class

' Each running order (Frm_Kitchen_KOT) takes the next KOT order number (currentkot.kotconstant), by which its
' KOT is printed: numbers, so the eleventh order doesn't take the tenth's ("9" sorted above "10" as text).
Public Class KotNumberTests
    Inherits RestaurantTest

    <Fact>
    Public Sub ElevenRunningOrdersTakeElevenKOTNumbers()
        RunningOrderTests.SetUpRestaurant()
        For I As Integer = 1 To 11
            RunningOrderTests.Order("5", I.ToString, Tuple.Create("LIME SODA", 1)).Close()
        Next
        Assert.Equal(11, CInt(Harness.Scalar("select count(distinct kotconstant) from currentkot")))
        Assert.Equal(11, CInt(Harness.Scalar("select max(kotconstant) from currentkot")))
    End Sub
End Class
