' A touch ordering screen. The user picks an outlet and a table, room or delivery customer (by
' G_TouchMode), and narrows the item list by group, class and subclass; tapping an item writes one
' unit of it into currentkot and refreshes the order list. Every list is filled by FillLV, and
' each list's code sits in subitem 1, which the selection handlers read back with CInt. The chosen
' outlet and table go into G_TouchOutlet and G_TouchTNO for AddItem and FillKOT. Started stays
' false until load has filled the lists, so FillItems does nothing before then.
Imports System.Data.SqlClient
Public Class Frm_TouchTable
    Dim Started As Boolean
    ''' <summary>
    ''' The KOT number reused by AddItem across taps; 0 makes the next tap take a new number. It is
    ''' reset whenever the outlet or table changes.
    ''' </summary>
    Dim m_KOT As Integer

    Private Sub Frm_TouchTable_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LVKOT.Columns.Add("Item", 170)
        LVKOT.Columns.Add("Qty", 40, HorizontalAlignment.Right)
        LVKOT.Columns.Add("Amount", 60, HorizontalAlignment.Right)
        ' mPendType is written as pend_type on every order line and used again by FillKOT to read
        ' them back, so the mode decides which kind of order the codes in LVTables refer to.
        mPendType = G_TouchMode
        FillLV(LVOutlet, "select name,code from outlet where code in (select ocode from co_rest_ol where cocode=@p0) order by name", G_TouchCompany)
        If G_TouchMode = 2 Then
            ' In every mode the second column becomes subitem 1, the code saved as pend_code; for
            ' plain tables the table number serves as both the text and the code.
            FillLV(LVTables, "select rnoa,gno from room where gno<>0 order by rno")
        ElseIf G_TouchMode = 3 Then
            FillLV(LVTables, "select name,ctrlno from doorcust order by name")
        Else
            FillLV(LVTables, "select tno,tno from kottable order by tno")
        End If
        FillLV(LVGroup, "select name,code from kitgroup order by name")
        Started = True
        ' Selecting the first outlet raises LVOutlet_SelectedIndexChanged, which sets
        ' G_TouchOutlet and fills the items; that fill only runs because Started is already true.
        If LVOutlet.Items.Count > 0 Then LVOutlet.Items(0).Selected = True
    End Sub

    ''' <summary>
    ''' Fills a list with the first column of each row as its text and the other columns as
    ''' subitems; @p0, @p1, ... take P.
    ''' </summary>
    Sub FillLV(ByVal LV As ListView, ByVal SQL As String, ByVal ParamArray P() As Object)
        LV.Items.Clear()
        Using CN As New SqlConnection(CnString)
            Dim CMD As New SqlCommand(SQL, CN)
            ' Parameters are named by position: P(0) becomes @p0 and P(1) becomes @p1, so callers
            ' must pass values in the order the SQL numbers them.
            For I As Integer = 0 To P.Length - 1
                CMD.Parameters.AddWithValue("@p" & I, P(I))
            Next
            CN.Open()
            Using RD As SqlDataReader = CMD.ExecuteReader
                While RD.Read
                    ' Column 0 becomes the item text and each later column a subitem in order, so
                    ' subitem n holds column n, as trimmed text.
                    Dim LVI As ListViewItem = LV.Items.Add(Trim(GiveNull(RD(0), "", 0).ToString))
                    For I As Integer = 1 To RD.FieldCount - 1
                        LVI.SubItems.Add(Trim(GiveNull(RD(I), "", 0).ToString))
                    Next
                End While
            End Using
        End Using
    End Sub

    Private Sub LVOutlet_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LVOutlet.SelectedIndexChanged
        If LVOutlet.SelectedItems.Count = 0 Then Exit Sub
        G_TouchOutlet = CInt(LVOutlet.SelectedItems(0).SubItems(1).Text)
        m_KOT = 0
        FillItems()
    End Sub

    Private Sub LVTables_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LVTables.SelectedIndexChanged
        If LVTables.SelectedItems.Count = 0 Then Exit Sub
        G_TouchTNO = CInt(LVTables.SelectedItems(0).SubItems(1).Text)
        m_KOT = 0
        FillKOT()
    End Sub

    Private Sub LVGroup_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LVGroup.SelectedIndexChanged
        If LVGroup.SelectedItems.Count = 0 Then Exit Sub
        ' The class list is rebuilt from the kitprime items of this group, and the subclass list
        ' is emptied so a subclass from an earlier group no longer filters the items.
        FillLV(LVClass, "select name,code from kitclass where code in (select class from kitprime where grp=@p0) order by name", CInt(LVGroup.SelectedItems(0).SubItems(1).Text))
        LVSubClass.Items.Clear()
        FillItems()
    End Sub

    Private Sub LVClass_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LVClass.SelectedIndexChanged
        If LVClass.SelectedItems.Count = 0 Then Exit Sub
        ' Only subclasses used by kitprime items of the chosen class are offered.
        FillLV(LVSubClass, "select name,code from kitclass_2 where code in (select subclass from kitprime where class=@p0) order by name", CInt(LVClass.SelectedItems(0).SubItems(1).Text))
        FillItems()
    End Sub

    Private Sub LVSubClass_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LVSubClass.SelectedIndexChanged
        If LVSubClass.SelectedItems.Count = 0 Then Exit Sub
        FillItems()
    End Sub

    ''' <summary>
    ''' The outlet's items within the chosen group, class and subclass. Subitems: 1 kitmast code,
    ''' 2 rate, 3 group, 4 class, 5 subclass, 6 icode.
    ''' </summary>
    Public Sub FillItems()
        If Not Started Or LVOutlet.SelectedItems.Count = 0 Then Exit Sub
        ' Only kitmast rows of the current outlet whose status is a single space are listed.
        Dim SQL As String = "select kitprime.name,kitmast.code,kitmast.rate,kitprime.grp,kitprime.class,kitprime.subclass,kitprime.icode from kitmast join kitprime on kitprime.icode=kitmast.icode where kitmast.outlet=@p0 and kitmast.status=' '"
        ' -1 means no filter: each "(@pN=-1 or ...)" clause is true for every row when its level
        ' is unselected. For example, with only group 3 chosen, the values are 3, -1, -1, and only
        ' kitprime.grp=3 narrows the rows beyond outlet and status.
        Dim Grp As Integer = -1, Cls As Integer = -1, SubCls As Integer = -1
        If LVGroup.SelectedItems.Count > 0 Then Grp = CInt(LVGroup.SelectedItems(0).SubItems(1).Text)
        If LVClass.SelectedItems.Count > 0 Then Cls = CInt(LVClass.SelectedItems(0).SubItems(1).Text)
        If LVSubClass.SelectedItems.Count > 0 Then SubCls = CInt(LVSubClass.SelectedItems(0).SubItems(1).Text)
        SQL &= " and (@p1=-1 or kitprime.grp=@p1) and (@p2=-1 or kitprime.class=@p2) and (@p3=-1 or kitprime.subclass=@p3)"
        FillLV(LVItems, SQL & " order by kitprime.name", G_TouchOutlet, Grp, Cls, SubCls)
    End Sub

    Private Sub LVItems_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LVItems.SelectedIndexChanged
        If LVItems.SelectedItems.Count = 0 Then Exit Sub
        Dim LVI As ListViewItem = LVItems.SelectedItems(0)
        ' Deselecting at once lets the same item be tapped again to add another unit; the event
        ' raised by this deselection exits at the count check.
        LVI.Selected = False
        ' Subitem 1 is the kitmast code and subitem 2 the rate, following the column order of
        ' FillItems.
        AddItem(CInt(LVI.SubItems(1).Text), Val(LVI.SubItems(2).Text))
    End Sub

    ''' <summary>
    ''' Adds one of the item to the open order of the chosen table, room or delivery customer, all
    ''' taps of this visit under one KOT number.
    ''' </summary>
    Public Sub AddItem(ByVal Code As Integer, ByVal Rate As Decimal)
        If LVTables.SelectedItems.Count = 0 Then MsgBox("Please select a table") : Exit Sub
        Using CN As New SqlConnection(CnString)
            CN.Open()
            Dim CMD As SqlCommand
            If m_KOT = 0 Then
                ' A new KOT number is one above the outlet's highest in currentkot: a maximum of
                ' 41 gives 42, and an outlet with no rows gives 1.
                CMD = New SqlCommand("select isnull(max(kot),0)+1 from currentkot where outlet=@outlet", CN)
                CMD.Parameters.AddWithValue("@outlet", G_TouchOutlet)
                m_KOT = CMD.ExecuteScalar
            End If
            ' The item's VAT rate and amount as the touch bill works them out (kitmast.tax), and the first waiter as the order screen's default.
            CMD = New SqlCommand("insert into currentkot (outlet,kot,code,qty,rate,strate,tax,pend_type,pend_code,bno,waiter,txndt) select @outlet,@kot,@code,1,@rate,isnull(tax,0),round(@rate*isnull(tax,0)/100,2),@ptype,@pcode,0,1,getdate() from kitmast where code=@code", CN)
            CMD.Parameters.AddWithValue("@outlet", G_TouchOutlet)
            CMD.Parameters.AddWithValue("@kot", m_KOT)
            CMD.Parameters.AddWithValue("@code", Code)
            CMD.Parameters.AddWithValue("@rate", Rate)
            CMD.Parameters.AddWithValue("@ptype", mPendType)
            CMD.Parameters.AddWithValue("@pcode", G_TouchTNO)
            ' Each tap adds its own row with qty 1, which FillKOT sums; three taps of one item
            ' show qty 3. The rows come from a select on kitmast, so a code absent there inserts
            ' nothing.
            CMD.ExecuteNonQuery()
        End Using
        FillKOT()
    End Sub

    Public Sub FillKOT()
        ' Rows are summed per item name over every KOT number for this pend type and code, so the
        ' list shows the whole open order. For example, two qty-1 rows at 50 show qty 2 and amount
        ' 100.
        FillLV(LVKOT, "select kitprime.name,sum(currentkot.qty),sum(currentkot.qty*currentkot.rate) from currentkot join kitmast on kitmast.code=currentkot.code join kitprime on kitprime.icode=kitmast.icode where currentkot.pend_type=@p0 and currentkot.pend_code=@p1 group by kitprime.name order by kitprime.name", mPendType, G_TouchTNO)
    End Sub

    Private Sub ButtonSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSearch.Click
        Frm_TouchSearch.ShowDialog()
    End Sub

    Private Sub ButtonFinal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonFinal.Click
        If LVTables.SelectedItems.Count = 0 Then MsgBox("Please select a table") : Exit Sub
        Frm_TouchFinal.ShowDialog()
        ' The reload shows currentkot as it stands after the final dialog closes.
        FillKOT()
    End Sub

    Private Sub ButtonClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClose.Click
        Me.Close()
    End Sub

    Private Sub Frm_TouchTable_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub
End Class
