' Shows a read-only summary of one banquet booking, selected by the shared G_BnqCtrlno value. On
' load it reads the booking row, fills the labels and shows either the booked or the cancelled
' panel by status. It then binds the advances grid, one grid per food category, two grids of
' booking detail lines, and sets a veg/non-veg label. Option Compare Text makes the string tests
' on status case-insensitive.
Option Compare Text

Public Class Frm_BNQDisp

    Private Sub Frm_BNQDisp_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.EnabledChanged


    End Sub

    ''' <summary>
    ''' Disposing on close means this instance cannot be shown again; a new form must be created for
    ''' each display.
    ''' </summary>
    Private Sub Frm_BNQDisp_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()

    End Sub

    ''' <summary>
    ''' G_BnqCtrlno must be set before the form loads, because every query filters on it. Rows(0) is
    ''' read directly, so a control number with no banquet row throws here.
    ''' </summary>
    Private Sub Frm_BNQDisp_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim DS As New DataSet
        ' Subqueries add the function name, the hall name, the payment-mode text and the
        ' cancellation GL account description. That GL description is looked up in the fiscal year
        ' of cancelledon, for the booking's company.
        ExecuteSQLDs(DS, "select *,(select name from banqfunction where ctrlno=banquet.ftype) as FNAME,(select name from banqhall where ctrlno=banquet.hall) as venue,dbo.mop(mop) mopdetails,(select cgp_desc from glprimld where cgp_actno=banquet.cancellglac and fy=dbo.findfy((select company from banqmaster where bnqno=banquet.bnqno),cancelledon)) GLAC from banquet where ctrlno=" & G_BnqCtrlno, "t1", 10000000, 0, "org")
        ' Only billdate, cancelledon, cancelledby and cancellreason are guarded against nulls
        ' below. The other columns must hold values.
        Label1.Text = DS.Tables("t1").Rows(0)("name")
        Label2.Text = DS.Tables("t1").Rows(0)("add1")
        Label3.Text = DS.Tables("t1").Rows(0)("add2")
        Label4.Text = DS.Tables("t1").Rows(0)("add3")
        Label5.Text = DS.Tables("t1").Rows(0)("city")
        Label6.Text = DS.Tables("t1").Rows(0)("address")
        LabelFunction.Text = DS.Tables("t1").Rows(0)("fname")
        LabelStart.Text = FormatDate(DS.Tables("t1").Rows(0)("sdof"), "dd MMM yyyy HH:mm")
        LabelEnd.Text = FormatDate(DS.Tables("t1").Rows(0)("edof"), "dd MMM yyyy HH:mm")
        LabelVenue.Text = DS.Tables("t1").Rows(0)("venue")
        LabelBookingDate.Text = FormatDate(DS.Tables("t1").Rows(0)("dob"), "dd MMM yyyy HH:mm")
        LabelContactPerson.Text = DS.Tables("t1").Rows(0)("contactperson")
        LabelContactNumber.Text = DS.Tables("t1").Rows(0)("contactno")
        LabelMAX.Text = DS.Tables("t1").Rows(0)("maxpax")
        LabelMIN.Text = DS.Tables("t1").Rows(0)("minpax")
        LabelRate.Text = DS.Tables("t1").Rows(0)("rate")
        LabelBillingDate.Text = GiveNull(DS.Tables("t1").Rows(0)("billdate"), "", 0)
        LabelBNO.Text = DS.Tables("t1").Rows(0)("billno")
        LabelMOP.Text = DS.Tables("t1").Rows(0)("mopdetails")
        LabelCRNAME.Text = DS.Tables("t1").Rows(0)("crname")
        ' cancelledon is checked here because it goes straight into FormatDate.
        If IsDBNull(DS.Tables("t1").Rows(0)("cancelledon")) Then
            LabelCancelledION.Text = ""
        Else
            LabelCancelledION.Text = FormatDate(DS.Tables("t1").Rows(0)("cancelledon"), "dd MMM yyyy HH:mm")
        End If
        LabelCancelledBy.Text = GiveNull(DS.Tables("t1").Rows(0)("cancelledby"), "", 0)
        LabelReason.Text = GiveNull(DS.Tables("t1").Rows(0)("cancellreason"), "", 0)
        ' Status "B" shows GroupBox2 and "C" shows GroupBox1. Any other status hides both panels.
        GroupBox2.Visible = (DS.Tables("t1").Rows(0)("status") = "B")
        GroupBox1.Visible = (DS.Tables("t1").Rows(0)("status") = "C")
        If DS.Tables("t1").Rows(0)("status") = "C" Then
            ' A cancellmop of 0 gives "Cash Payment" and any other value gives "GL A/C -". Only 1
            ' appends the GL description, e.g. "GL A/C - " plus the trimmed account name. A value
            ' of 2 would leave "GL A/C -" with nothing after it.
            LabelMOPC.Text = IIf(DS.Tables("t1").Rows(0)("cancellmop") = 0, "Cash Payment", "GL A/C -")
            If DS.Tables("t1").Rows(0)("cancellmop") = 1 Then
                LabelMOPC.Text &= " " & DS.Tables("t1").Rows(0)("glac").ToString.Trim
            End If
        End If


        ExecuteSQLDs(DS, "select txndt,amount,rtrim(dbo.mop(mop))+ '-' +crname  from banqadv where bnqctrlno=" & G_BnqCtrlno, "t2", 10000000, 0, "org")
        DGV1.DataSource = DS.Tables("t2")

        ' These four queries differ only in foodtype. Each fills its own table, "1" to "4", so
        ' that D1 to D4 each list one menu category.
        ExecuteSQLDs(DS, "select name,foodtype from banquet2 join banqfood on foodcode=banqfood.ctrlno where banquet2.ctrlno=" & G_BnqCtrlno & " and foodtype='Starter'", "1", 10000000, 0, "org")
        D1.DataSource = DS.Tables("1")
        ExecuteSQLDs(DS, "select name,foodtype from banquet2 join banqfood on foodcode=banqfood.ctrlno where banquet2.ctrlno=" & G_BnqCtrlno & " and foodtype='Appetizers'", "2", 10000000, 0, "org")
        D2.DataSource = DS.Tables("2")
        ExecuteSQLDs(DS, "select name,foodtype from banquet2 join banqfood on foodcode=banqfood.ctrlno where banquet2.ctrlno=" & G_BnqCtrlno & " and foodtype='Main Course'", "3", 10000000, 0, "org")
        D3.DataSource = DS.Tables("3")
        ExecuteSQLDs(DS, "select name,foodtype from banquet2 join banqfood on foodcode=banqfood.ctrlno where banquet2.ctrlno=" & G_BnqCtrlno & " and foodtype='Desserts'", "4", 10000000, 0, "org")
        D4.DataSource = DS.Tables("4")
        ' Detail lines in banquet1 are split by mode, 0 into D5 and 1 into D6.
        ExecuteSQLDs(DS, "select detail from banquet1 where mode=0 and ctrlno=" & G_BnqCtrlno, "5", 10000000, 0, "org")
        D5.DataSource = DS.Tables("5")
        ExecuteSQLDs(DS, "select detail from banquet1 where mode=1 and ctrlno=" & G_BnqCtrlno, "6", 10000000, 0, "org")
        D6.DataSource = DS.Tables("6")
        ' The veg label is taken from a single food item, top 1 with no ordering. When the booking
        ' has no food rows, DR is Nothing and the label reads "No Dining". A veg value of 0 means
        ' vegetarian; anything else means non-veg.
        Dim DR As DataRow = GetDR("select * from banqfood where ctrlno=(select top 1 foodcode from banquet2 where ctrlno=" & G_BnqCtrlno & ")", 0, 1000000)
        If Not IsNothing(DR) Then
            Label21.Text = IIf(DR.Item("veg") = 0, "Vegetarian", "Non-Veg")
        Else
            Label21.Text = "No Dining"
        End If
    End Sub

    Private Sub DataGridView3_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles D4.CellContentClick

    End Sub
End Class
