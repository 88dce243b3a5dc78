' Drives real screens through their menu items and controls. It checks what reaches the database
' and Harness.Messages for modal dialogs, grid editing, combo selection, and whether windows are
' usable again after a modal dialog. A click that opens a modal dialog does not return until the
' dialog closes. So WhenShown arms a timer before such a click; the timer finds the dialog, runs
' the test's actions on it, and records Stuck if the dialog will not go away.
Imports DalvaRen.net
Imports Xunit

' Windows Forms behaviours under Mono that many screens meet (modal dialogs, lists, grid editors, grid refresh).
Public Class MonoScreensTests
    Inherits HotelWindowTest

    ''' <summary>
    ''' Set only by WhenShown's timer when a dialog outlives its 5 seconds; tests assert that it
    ''' stays False.
    ''' </summary>
    Private Stuck As Boolean

    ' Drives the dialog of type T once it is shown; a dialog still open 5 seconds later is recorded as stuck and
    ' its modal loop is ended, so that the test fails instead of hanging.
    Private Sub WhenShown(Of T As Form)(ByVal Act As Action(Of T))
        Dim Started As DateTime = Now
        Dim Done As Boolean
        ' A Windows Forms timer ticks on the UI thread, so it still fires inside the dialog's
        ' modal loop and can work on the form directly.
        Dim Tm As New Timer With {.Interval = 200}
        AddHandler Tm.Tick, Sub()
                                ' First phase: wait for a visible T, then run Act on it. Done
                                ' stops Act from running again on later ticks.
                                If Not Done Then
                                    Dim F = Application.OpenForms.OfType(Of T).FirstOrDefault
                                    If F IsNot Nothing AndAlso F.Visible Then Done = True : Act(F)
                                ElseIf Not Application.OpenForms.OfType(Of T).Any Then
                                    Tm.Stop()
                                ElseIf (Now - Started).TotalSeconds > 5 Then
                                    Tm.Stop()
                                    Stuck = True
                                    Type.GetType("System.Windows.Forms.XplatUI, System.Windows.Forms").GetMethod("PostQuitMessage", Reflection.BindingFlags.Static Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public).Invoke(Nothing, {0})
                                End If
                            End Sub
        ' Must be called before the click that opens the dialog, because that click only returns
        ' once the dialog closes.
        Tm.Start()
    End Sub

    <Fact>
    Public Sub TwoCarsAreSavedOneAfterTheOther()
        ' Both cars are entered in a single opening of the form: New is clicked once, then each
        ' car's name and number are set and saved. Both must then be in tdcars.
        WhenShown(Of Frm_TDCarsANDDrivers)(Sub(F)
                                               F.ButtonNew.PerformClick()
                                               ' Each entry is name|number, split on the bar.
                                               For Each Car In {"INDICA|KL07 1111", "INNOVA|KL07 2222"}
                                                   F.TBName.Text = Car.Split("|")(0)
                                                   F.TBNumber.Text = Car.Split("|")(1)
                                                   F.ButtonSave.PerformClick()
                                               Next
                                               F.ButtonClose.PerformClick()
                                           End Sub)
        ' The click blocks until ButtonClose ends the dialog. No message may have been shown.
        Main.CarsMasterOWNToolStripMenuItem.PerformClick()
        Assert.Empty(Harness.Messages)
        Assert.Equal(2, CInt(Harness.Scalar("select count(*) from tdcars")))
    End Sub

    <Fact>
    Public Sub QuantityIsTypedInThePurchaseGrid()
        Main.StoreItemsPurchaseToolStripMenuItem.PerformClick()
        ' The default instance is read after the menu click has opened it, and DoEvents lets its
        ' loading finish before the grid is touched.
        Dim F = DalvaRen.net.My.MyProject.Forms.Frm_StorePurchase
        Application.DoEvents()
        F.Grid1.Rows.Add()
        ' The text is typed into column 4's editing control, and EndEdit commits it, so the cell
        ' holds the string "12.5".
        F.Grid1.CurrentCell = F.Grid1(4, 0)
        F.Grid1.BeginEdit(True)
        F.Grid1.EditingControl.Text = "12.5"
        F.Grid1.EndEdit()
        Assert.Empty(Harness.Messages)
        Assert.Equal("12.5", F.Grid1(4, 0).Value)
    End Sub

    <Fact>
    Public Sub GLActivationShowsTheOnlyCompanysYears()
        Main.ToolStripMenuItem20.PerformClick()
        Dim F = DalvaRen.net.My.MyProject.Forms.Frm_ActivateGL
        ' The combo must preselect the fy that finyear holds for company 1.
        Assert.Equal(Scalar("select fy from finyear where company=1"), F.ComboBoxFY.SelectedValue)
    End Sub

    <Fact>
    Public Sub MainWindowAndChartAreEnabledAfterAGroupIdIsGiven()
        ' The chart needs a checked-in room for the group-ID item. The dialog is armed before the
        ' click because the item opens it modally.
        FrontOfficeSteps.EnterRooms()
        FrontOfficeSteps.QuickCheckIn("101", "ANIL MENON")
        Dim Chart = FrontOfficeSteps.ChartAt("101")
        WhenShown(Of Frm_GroupName)(Sub(F)
                                        F.ComboBoxGrpName.Text = "TOUR1"
                                        F.ButtonUpdate.PerformClick()
                                    End Sub)
        Chart.IncludeExcludeChangeGroupIDToolStripMenuItem.PerformClick()
        Application.DoEvents()
        ' A Stuck dialog means it had to be quit. Afterwards the group name must be saved, and
        ' both the main window and the chart must be enabled again.
        Assert.False(Stuck)
        Assert.Equal("TOUR1", Harness.Scalar("select grpname from room where rno=101"))
        Assert.True(Main.Enabled And Chart.Enabled)
    End Sub
End Class
