''' <summary>
''' Lets a user pick a cash box, review its transaction history with opening and closing balances,
''' and print it as a Crystal report. Typing in TB1 rebuilds the cash box list through
''' UpDateCombobox1, which then calls UpDateDGV; choosing a box or pressing Retrieve refreshes only
''' the grid and labels. The shared Updating flag makes UpDateDGV do nothing while the combo box is
''' being rebound. Printing re-queries the same history and totals and passes the filled report to a
''' viewer form through G_Cry. ColumnPBLIST and PBL give a grid column whose cells edit through a
''' CellPBLIST control, preloaded with the cell's value.
''' </summary>
Public Class Frm_CashBoxReview
    ''' <summary>
    ''' True while ComboBox1 is being rebound; binding can raise SelectedIndexChanged, and this flag
    ''' stops UpDateDGV from running on a half-set combo box.
    ''' </summary>
    Dim Updating As Boolean
    Dim SQL As String

    Sub UpDateCombobox1()
        Dim DS1 As New DataSet

        ' Guards against re-entry while a rebind is already in progress.
        If Updating = True Then Exit Sub
        Updating = True

        ' Row limit is Val(TB1.Text) when positive, else 10; for example "25" gives top 25, while
        ' "0" or "abc" give top 10.
        SQL = "select top " & IIf(Val(TB1.Text) > 0, Val(TB1.Text), 10) & " ltrim(str(cashbox.ctrlno)) + ' - '+  computername + ' ' + usernm computeruser ,* from cashbox join cashboxuser on cashboxuser.cashboxno=cashbox.ctrlno order by cashbox.ctrlno desc"
        ' When PWCheck1(709,0,0,0) is True, every user's cash boxes are listed; otherwise only
        ' rows whose userno equals User.Number. Each item displays as control number, computer and
        ' user, such as "42 - PC1 clerk".
        If PWCheck1(709, 0, 0, 0) = True Then
            SQL = "select top " & IIf(Val(TB1.Text) > 0, Val(TB1.Text), 10) & " * from (select ltrim(str(cashbox.ctrlno)) + ' - '+  computername + ' ' + usernm computeruser ,userno,cashboxno,cashbox.ctrlno cashboxctrlno from cashbox join cashboxuser on cashboxuser.cashboxno=cashbox.ctrlno  ) a order by cashboxctrlno desc"
        Else
            SQL = "select top " & IIf(Val(TB1.Text) > 0, Val(TB1.Text), 10) & " * from (select ltrim(str(cashbox.ctrlno)) + ' - '+  computername + ' ' + usernm computeruser ,userno,cashboxno,cashbox.ctrlno cashboxctrlno from cashbox join cashboxuser on cashboxuser.cashboxno=cashbox.ctrlno  ) a where userno=" & User.Number & " order by cashboxctrlno desc"
        End If

        ExecuteSQLDs(DS1, SQL, "cb", 10000000, 0, "org")

        With ComboBox1
            .DataSource = DS1.Tables("cb")
            .DisplayMember = "computeruser"
            ' cashboxno is the value UpDateDGV and the print button use as the cashbox ctrlno.
            .ValueMember = "cashboxno"
        End With
        SetIndex(ComboBox1, 0)

        ' Cleared before calling UpDateDGV, which would otherwise exit at once.
        Updating = False

        UpDateDGV()
    End Sub

    Sub UpDateDGV()
        Me.Text = "Cash Box - " + ThisComputerName

        If Updating = True Then Exit Sub
        ' With an empty list there is no selection, and the grid and labels keep their old
        ' contents.
        If ComboBox1.SelectedValue Is Nothing Then Exit Sub

        Dim DR, DR1 As DataRow
        Dim DS1 As New DataSet
        Dim RCV, PAY As Decimal
        Dim Ctrlno As Integer

        Ctrlno = ComboBox1.SelectedValue
        Label1.Text = "Computer : " + ThisComputerName
        Label2.Text = "User     : " + User.Name
        DR = GetDR("select * from cashbox where ctrlno=" & Ctrlno, 0, 1000000)
        ' amttyp 'C' rows show in Payments and 'D' rows in Receipts, converted to text so the
        ' other column is blank rather than zero. ctrlno and txnno come last and are hidden below.
        ExecuteSQLDs(DS1, "select txndt [Txn.Date],Partic,case when amttyp='C' then convert(varchar(20),amt) else '' end Payments,  case when amttyp='D' then convert(varchar(20),amt) else '' end Receipts,ctrlno,txnno from cashboxhist where cashboxno=" & Ctrlno & " order by ctrlno", "dgv", 10000000, 0, "org")
        ' SUM over no history rows yields NULL, so both totals pass through GiveNull before the
        ' arithmetic.
        DR1 = GetDR("select sum(case when amttyp='C' then amt else 0 end) payments,sum(case when amttyp='D' then amt else 0 end) receipts from cashboxhist where cashboxno=" & Ctrlno, 0, 1000000)
        PAY = GiveNull(DR1("Payments"), 0, 0)
        RCV = GiveNull(DR1("Receipts"), 0, 0)
        Label3.Text = "Opening Balance : " & Format((DR("opgbal")), "#0.00")
        ' Closing equals opening plus receipts minus payments; for example 500 + 200 - 120 gives
        ' 580.00.
        Label4.Text = "Closing Balance : " & Format((DR("opgbal") + RCV - PAY), "#0.00")

        With DGV1
            .DataSource = DS1.Tables("dgv")
            ' Indexes follow the column order of the select above, so changing that select means
            ' changing these lines.
            .Columns(0).Width = 98
            .Columns(1).Width = 399
            .Columns(2).Width = 80
            .Columns(3).Width = 80
            .Columns(4).Visible = False
            .Columns(5).Visible = False

            .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns(0).DefaultCellStyle.Format = "dd MMM yyyy HH:mm"

        End With
    End Sub

    Private Sub Frm_CashBoxReview_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    Private Sub Frm_CashBoxReview_Load(sender As Object, e As EventArgs) Handles Me.Load
    End Sub

    Private Sub ButtonRetrieve_Click(sender As Object, e As EventArgs) Handles ButtonRetrieve.Click
        UpDateDGV()
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged
        UpDateDGV()
    End Sub

    ''' <summary>
    ''' Every keystroke re-queries the list and refreshes the grid.
    ''' </summary>
    Private Sub TB1_TextChanged(sender As Object, e As EventArgs) Handles TB1.TextChanged
        UpDateCombobox1()
    End Sub

    Private Sub ButtonPrint_Click(sender As Object, e As EventArgs) Handles ButtonPrint.Click
        ' Any failing step stops the print and shows the error, so the viewer does not open
        ' with some fields unset.
        On Error GoTo PrintError
        Dim ComputerNames, SQL, UserNames As String
        Dim Rpt As New PowerReports.Cry_CashBox
        Dim ClosingBalance, Receipts, Payments As Decimal
        Dim DS As New DataSet
        Dim DR, DR1 As DataRow
        Dim CashBoxNo As Integer

        CashBoxNo = ComboBox1.SelectedValue
        ' Unlike the grid query, payments and receipts are numeric here, with zero for the other
        ' type.
        SQL = "select *, case when amttyp='C' then amt else 0 end payments,  case when amttyp='D' then amt else 0 end receipts from cashboxhist where cashboxno=" & CashBoxNo & " order by ctrlno"
        ExecuteSQLDs(DS, SQL, "t1", 10000000, 0, "org")
        Rpt.SetDataSource(DS.Tables("t1"))
        ' Adds a second table, rs1, to the same DataSet that already holds t1.
        ExecuteSQLDs(DS, "select * from cashboxuser where cashboxno=" & CashBoxNo, "rs1", 10000000, 0, "org")

        ComputerNames = ""
        UserNames = ""
        ' Joins all computer and user names with commas; for example "PC1,PC2," before the
        ' trailing comma is removed.
        For i As Integer = 0 To DS.Tables("rs1").Rows.Count - 1
            ComputerNames = ComputerNames & DS.Tables("rs1").Rows(i).Item("computername") & ","
            UserNames = UserNames & DS.Tables("rs1").Rows(i).Item("usernm") & ","
        Next
        ' The empty check keeps Remove from being called on an empty string when the box has no
        ' users.
        If ComputerNames <> "" Then ComputerNames = ComputerNames.Remove(ComputerNames.Length - 1)
        If UserNames <> "" Then UserNames = UserNames.Remove(UserNames.Length - 1)

        DR = GetDR("select * from cashbox where ctrlno=" & CashBoxNo, 0, 1000000)

        DR1 = GetDR("select sum(case when amttyp='C' then amt else 0 end) payments,sum(case when amttyp='D' then amt else 0 end) receipts from cashboxhist where cashboxno=" & CashBoxNo, 0, 1000000)
        Payments = GiveNull(DR1("Payments"), 0, 0)
        Receipts = GiveNull(DR1("Receipts"), 0, 0)
        ClosingBalance = DR("opgbal") + Receipts - Payments

        ' Each name must match a text object defined in the report, or the lookup fails and the
        ' handler jumps to PrintError.
        CType(Rpt.ReportDefinition.ReportObjects("computers"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = ComputerNames
        CType(Rpt.ReportDefinition.ReportObjects("users"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = UserNames
        CType(Rpt.ReportDefinition.ReportObjects("dates"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = "Opg Date : " & FormatDate(DR("TxnDT"), "dd/MM/yy HH:mm") & " Closing Date : " & FormatDate(DR("enddate"), "dd/MM/yy HH:mm")
        CType(Rpt.ReportDefinition.ReportObjects("opgbal"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = "Opening Balance : " & Format(DR("opgbal"), "#0.00")
        CType(Rpt.ReportDefinition.ReportObjects("clobal"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = "Closing Balance : " + Format(ClosingBalance, "#0.00")

        ' G_Cry must hold the report number and the report object before the viewer opens.
        With G_Cry
            .CryNo = 57
            .CryPara1 = Rpt
        End With

        My.Forms.Frm_Cry_ReportViewer.ShowDialog()
        Exit Sub

PrintError:
        MsgBox(Err.Description)
    End Sub

    Private Sub ButtonClose_Click(sender As Object, e As EventArgs) Handles ButtonClose.Click
        Me.Dispose()
    End Sub
End Class

''' <summary>
''' Passing a PBL instance as the cell template makes every cell in this column a PBL.
''' </summary>
Public Class ColumnPBLIST
    Inherits DataGridViewColumn

    Public Sub New()
        MyBase.New(New PBL())
    End Sub
End Class

Public Class PBL
    Inherits DataGridViewTextBoxCell

    Public Sub New()
    End Sub

    ''' <summary>
    ''' Copies the cell's value into the editing control's txtSelection. A Nothing value throws on
    ''' ToString, and the Catch shows empty text instead.
    ''' </summary>
    Public Overrides Sub InitializeEditingControl(ByVal rowIndex As Integer, ByVal initialFormattedValue As Object, ByVal dataGridViewCellStyle As DataGridViewCellStyle)
        MyBase.InitializeEditingControl(rowIndex, initialFormattedValue, dataGridViewCellStyle)

        Dim PBLColumn As ColumnPBLIST = TryCast(Me.OwningColumn, ColumnPBLIST)
        Dim PBList As CellPBLIST = CType(Me.DataGridView.EditingControl, CellPBLIST)

        Try
            PBList.txtSelection.Text = Me.Value.ToString

        Catch

            PBList.txtSelection.Text = ""

        End Try
    End Sub


    ''' <summary>
    ''' Tells the grid to host a CellPBLIST when editing, which the cast in InitializeEditingControl
    ''' depends on.
    ''' </summary>
    Public Overrides ReadOnly Property EditType() As Type
        Get
            Return GetType(CellPBLIST)
        End Get
    End Property

    ''' <summary>
    ''' Cell values are handled as strings.
    ''' </summary>
    Public Overrides ReadOnly Property ValueType() As Type
        Get
            Return GetType(String)
        End Get
    End Property

End Class
