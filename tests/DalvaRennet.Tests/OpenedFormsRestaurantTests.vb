Imports DalvaRen.net
Imports Xunit

' Restaurant forms opened the way the program opens them: a bill's editing from the F12 sales report and the
' running orders of the tables.
Public Class OpenedFormsRestaurantTests
    Implements IDisposable

    Public Sub New()
        Harness.BehindLicence()
        G_IdleTime = 999 : G_AutoLogoutTime = 999
        User.OneTime = True
        Harness.Scalar("insert into kottable (tno) values ('5') insert into kitgroup (code,name) values ('1','SOUPS') " &
            "insert into kitprime (icode,name,grp,class,subclass,norate) values (10,'TOMATO SOUP',1,'0','0','N') " &
            "insert into kitmast (code,icode,outlet,rate,status,norate) values (100,10,1,80,' ','N') set identity_insert waiter on insert into waiter (code,name) values (1,'RAJU') set identity_insert waiter off")
        ' Table 5 orders a soup on the touch screen.
        G_TouchMode = 1
        G_TouchCompany = 1
        Dim T As Frm_TouchTable = DalvaRen.net.My.MyProject.Forms.Frm_TouchTable
        T.Show()
        T.LVTables.Items.Cast(Of ListViewItem).First(Function(I) I.Text = "5").Selected = True
        T.LVItems.Items(0).Selected = True
        T.Close()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each F As Form In Application.OpenForms.Cast(Of Form).ToList
            ' Mono's grid clears its selection as it is disposed, after Grid3 is gone, and the running order's
            ' SelectionChanged refills Grid3: the half-disposed form would be opened again by the next test.
            If TypeOf F Is Frm_KOT_Final Then CType(F, Frm_KOT_Final).Grid1.DataSource = Nothing
            If F.GetType.Name <> "MessageBoxForm" AndAlso Not TypeOf F Is HMSMain Then F.Close()
        Next
    End Sub

    ' The table's bill, raised by the procedure the running order's Generate Bill runs, opened for editing from F12's
    ' sales list. The editing dialog is read and closed once it is up and no message box is over it: Read sees it, then it
    ' is saved as it stands, with no part payment.
    Private Sub EditTheTablesBill(ByVal Read As Action(Of Frm_EditKOT))
        Harness.Scalar("exec spkblnew 1,'5'")
        DalvaRen.net.My.MyProject.Forms.HMSMain.TSBSalesF12.PerformClick()
        Dim S As Frm_F12Sales = DalvaRen.net.My.MyProject.Forms.Frm_F12Sales
        S.Grid1.CurrentCell = S.Grid1.Rows(0).Cells(1)
        Dim Closer As New Timer With {.Interval = 300}
        AddHandler Closer.Tick, Sub()
                                    Dim Open = Application.OpenForms.Cast(Of Form).ToList
                                    Dim E As Frm_EditKOT = Open.OfType(Of Frm_EditKOT).FirstOrDefault
                                    If E Is Nothing OrElse Not E.Visible OrElse Open.Any(Function(F) F.GetType.Name = "MessageBoxForm") Then Exit Sub
                                    Closer.Stop()
                                    Read(E)
                                    E.ButtonNext.PerformClick()
                                    Harness.Answers.Enqueue(DialogResult.Yes)
                                    E.ButtonFinish.PerformClick()
                                End Sub
        Closer.Start()
        S.TSMEdit.PerformClick()
    End Sub

    <Fact>
    Public Sub ABillOfTheSalesReportOpensForEditingWithItsItems()
        Dim Lines As String = "", Items As String = ""
        EditTheTablesBill(Sub(E)
                              Items = E.ComboBoxItems.Text
                              If E.Grid1.Rows.Count > 0 Then Lines = CStr(E.Grid1.Rows(0).Cells("iname").Value)
                          End Sub)
        Assert.Equal({"Can these changes be effected ?", "Modifications done successfully"}, Harness.Messages)
        ' The bill keeps its own mode (raised, not yet settled); a part payment's mode would go to pmode1.
        Assert.Equal(-1, CInt(Harness.Scalar("select pmode from kithist1")))
        Assert.Equal("TOMATO SOUP", Lines)
        Assert.Equal("TOMATO SOUP", Items)
    End Sub

    <Fact>
    Public Sub RunningOrdersListTheTablesOfThisComputersOutlets()
        Harness.Scalar("insert into computerol (computer,outlet) values (upper(host_name()),1)")
        DalvaRen.net.My.MyProject.Forms.HMSMain.RunningOrderMultiOutletToolStripMenuItem.PerformClick()
        Dim K As Frm_KOT_Final = DalvaRen.net.My.MyProject.Forms.Frm_KOT_Final
        Assert.Equal("MY HOTEL", K.ComboBoxCo.Text)
        Assert.Equal("5", CStr(K.Grid1.Rows(0).Cells("pend_code").Value).Trim)
    End Sub

    <Fact>
    Public Sub ARunningOrdersItemIsShiftedToAnotherTable()
        Harness.Scalar("insert into computerol (computer,outlet) values (upper(host_name()),1) insert into kottable (tno) values ('6')")
        DalvaRen.net.My.MyProject.Forms.HMSMain.RunningOrderMultiOutletToolStripMenuItem.PerformClick()
        Dim K As Frm_KOT_Final = DalvaRen.net.My.MyProject.Forms.Frm_KOT_Final
        Assert.Equal("TOMATO SOUP", CStr(K.Grid2.Rows(0).Cells("Name").Value))
        ' The transfer dialog takes the new table once it is up.
        Dim Shifter As New Timer With {.Interval = 300}
        AddHandler Shifter.Tick, Sub()
                                     Dim T As Frm_KOTTransfer = Application.OpenForms.OfType(Of Frm_KOTTransfer).FirstOrDefault
                                     If T Is Nothing OrElse Not T.Visible Then Exit Sub
                                     Shifter.Stop()
                                     T.TbnUmber1.Text = "6"
                                     T.Button1.PerformClick()
                                 End Sub
        Shifter.Start()
        K.ShiftThisItemToOtherTableRoomToolStripMenuItem.PerformClick()
        Assert.Empty(Harness.Messages)
        Assert.Equal("6", CStr(Harness.Scalar("select pend_code from currentkot")).Trim)
        Assert.Equal("6", CStr(K.Grid1.Rows(0).Cells("pend_code").Value).Trim)
    End Sub

    <Fact>
    Public Sub AnEditedBillKeepsItsItemPrices()
        EditTheTablesBill(Sub(E)
                          End Sub)
        Assert.Equal(80D, CDec(Harness.Scalar("select rate from kithist")))
    End Sub
End Class
