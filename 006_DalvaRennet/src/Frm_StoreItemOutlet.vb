' Reports what the store issued in the period picked in ActiveDPNet1. Mode 0 lists the items
' issued to the outlet chosen in ComboBoxItems, and mode 1 lists the outlets that received the
' chosen item. Changing the mode refills ComboBoxItems, then Generate runs a nested query into the
' "dgv1" table of DS, adds a Total row and binds it to DGV1. SQL2 keeps the last query for
' printing.
Option Compare Text
Option Explicit On
Imports System.Data.SqlClient
Public Class Frm_StoreItemOutlet
    Dim DS As New DataSet
    Dim SQL As String
    Dim SQL1 As String
    Dim SQL2 As String
    Dim DRV As DataRowView
    ''' <summary>
    ''' Started is cleared while ComboBoxItems is rebound, because binding and selecting fire its
    ''' SelectedIndexChanged, which would otherwise run Generate on a half-loaded list.
    ''' </summary>
    Dim Started As Boolean
    Sub Generate()
        If Started = False Then Exit Sub
        If ComboBoxItems.SelectedValue Is Nothing Then Exit Sub
        ' Dates are compared as day counts from 1 Jan 1990, so the time part of txndt is ignored
        ' and both end dates are included. issuevalue is rate times qty divided by luperhu.
        SQL = "select storedept.name [Dept Name],storehist.txndt,storehist.ctrlno,iname,(storehist.rate*(qty/luperhu)) as issuevalue,storehist.rate rate,qty,luperhu,huname,issuedtocode,issuedtotype " & _
"From storehist join storebills on storehist.bctrlno=storebills.bctrlno join storeitems on storehist.ctrlno=storeitems.ctrlno join storedept on storeitems.storedept=storedept.ctrlno " & _
"WHERE datediff(d,'1/1/90',storehist.txndt) " & _
"between datediff(d,'1/1/90','sssss') and " & _
"datediff(d,'1/1/90','eeeee') " & _
"and storehist.amttyp='D' and storehist.adjust='N' "
        ' The sssss and eeeee placeholders become picker dates as text, e.g. "05 Mar 2024".
        SQL = Replace(SQL, "sssss", FormatDate(ActiveDPNet1.DP1.Value, "dd MMM yyyy"))
        SQL = Replace(SQL, "eeeee", FormatDate(ActiveDPNet1.DP2.Value, "dd MMM yyyy"))

        If ComboBoxMode.SelectedIndex = 1 Then
            ' In item mode the chosen ctrlno is summed per outlet. SQL2 then takes the name from
            ' outlet when issuedtotype is 1 and from hkoutlet otherwise, matching the otype values
            ' that the outlet list assigns.
            SQL1 = "select issuedtotype,issuedtocode,sum(issuevalue) issuevalue,sum(qty/luperhu) qty,min(huname) huname ,avg(rate) rate from (" & SQL & ") a where ctrlno=" & ComboBoxItems.SelectedValue.ToString() & " group by issuedtotype,issuedtocode"
            'outlet.name could be null if there is regional hospital items outlet are not registerd in out outlet table
            SQL2 = "select ' '  ,case when issuedtotype=1 then (select name from outlet where code=issuedtocode) else (select name from hkoutlet where outlet=issuedtocode) end [To whom Issued]," & _
            "cast(qty as decimal(10,3)) [Quantity],huname [Unit], cast((issuevalue) as decimal(12,2)) [Value] from (" & SQL1 & ") a order by [To whom Issued]"
        Else
            ' The otype of the selected row goes with its ocode, because the code alone does not
            ' say which of the two unioned tables the outlet came from.
            DRV = DirectCast(ComboBoxItems.SelectedItem, DataRowView)
            SQL1 = "select min([Dept Name]) [Dept Name],iname,sum(issuevalue) issuevalue,sum(qty/luperhu) qty,min(huname) huname ,avg(rate) rate from (" & SQL & ") a where issuedtotype=" & DRV("oType") & " and issuedtocode=" & ComboBoxItems.SelectedValue.ToString & " group by iname"
            SQL2 = "select min([Dept Name]) [Dept Name],iname,cast(cast(sum(qty) as decimal(10,3)) as varchar(14)) Quantity,min(huname) Unit, " & _
            " cast(sum(issuevalue) as decimal(12,2)) [Value] from (" & SQL1 & ") a  group by iname order by [Dept Name],iname"
        End If
        ExecuteSQLDs(DS, SQL2, "dgv1", 10000000, 0, "org")

        ' The Value total is computed before the row is added. vbNull (1) only fills the Quantity
        ' slot.
        DS.Tables("dgv1").Rows.Add("Total", "", vbNull, "", DS.Tables("dgv1").Compute("sum([value])", ""))

        If ComboBoxMode.SelectedIndex = 1 Then
            ' Compute now counts the Total row's own 1, so it is subtracted: quantities 2.5 and 3
            ' give 6.5 - 1 = 5.5.
            DS.Tables("dgv1").Rows(DS.Tables("dgv1").Rows.Count - 1)("Quantity") = DS.Tables("dgv1").Compute("sum([quantity])", "") - 1
        End If

        DGV1.DataSource = DS.Tables("dgv1")
        DGV1.Columns("Quantity").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DGV1.Columns("Value").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DGV1.Columns(0).Width = 250
        DGV1.Columns(1).Width = 250
        If ComboBoxMode.SelectedIndex = 1 Then
            DGV1.Columns(1).HeaderText = ""
        Else
            DGV1.Columns(1).HeaderText = "Item Name"
        End If

        If DGV1.Rows.Count > 1 Then
            ' The grid scrolls toward the end so the Total row is in view.
            DGV1.FirstDisplayedCell = DGV1(0, DGV1.Rows.Count - (DGV1.DisplayedRowCount(False) - 1))
            DGV1.Rows(DGV1.Rows.Count - 1).DefaultCellStyle.BackColor = Color.Cyan
            Try
                If ComboBoxMode.SelectedIndex <> 1 Then
                    ' In outlet mode each item keeps its own unit, so the placeholder in the Total
                    ' row is blanked rather than summed.
                    DGV1.Rows(DGV1.Rows.Count - 1).Cells("Quantity").Value = ""

                End If
            Catch ex As Exception

            End Try
        End If

        ButtonPrintWin.Enabled = True

    End Sub
    Private Sub ComboBoxMode_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxMode.SelectedIndexChanged
        Started = False
        Using MyConnection As SqlConnection = New SqlConnection(CnString)
            MyConnection.Open()
            Dim DA As SqlDataAdapter = New SqlDataAdapter
            Dim SqlComm As SqlCommand = New SqlCommand
            DA.SelectCommand = SqlComm
            SqlComm.Connection = MyConnection
            If ComboBoxMode.SelectedIndex = 0 Then
                SqlComm.CommandText = "select name,[ocode]=code,[otype]=1 from outlet union select name,[ocode]=outlet,[otype]=2 from hkoutlet order by name"
            Else
                SqlComm.CommandText = "select * from storeitems order by iname"

            End If
            ' DA.Fill adds rows to an existing table, so the items table goes through DSClear
            ' first.
            DSClear(DS, "items")
            DA.Fill(DS, "items")

            ComboBoxItems.DataSource = DS.Tables("items")
            If ComboBoxMode.SelectedIndex = 0 Then
                ComboBoxItems.DisplayMember = "name"
                ComboBoxItems.ValueMember = "ocode"
            Else
                ComboBoxItems.DisplayMember = "iname"
                ComboBoxItems.ValueMember = "ctrlno"

            End If
            ' An empty list leaves SelectedValue as Nothing, and Generate then returns early.
            If ComboBoxItems.Items.Count > 0 Then
                ComboBoxItems.SelectedIndex = 0
            End If
            Started = True
            MyConnection.Close()
            ' Started is True again, so this call builds the report for the first entry.
            Generate()
        End Using
    End Sub

    Private Sub ActiveDPNet1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActiveDPNet1.Load

    End Sub

    Private Sub ActiveDPNet1_On_Changed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActiveDPNet1.On_Changed
        Generate()
    End Sub

    Private Sub Frm_StoreItemOutlet_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Activated
        WindowState = FormWindowState.Maximized
    End Sub

    Private Sub Frm_StoreItemOutlet_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub


    Private Sub Frm_StoreItemOutlet_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Setting the index fires ComboBoxMode_SelectedIndexChanged, which loads the outlets and
        ' builds the first report.
        ComboBoxMode.SelectedIndex = 0
        Started = True

    End Sub

    Private Sub ButtonExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExit.Click
        Me.Close()
    End Sub

    Private Sub ButtonGenerate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGenerate.Click

        Generate()


    End Sub

    Private Sub ComboBoxItems_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxItems.SelectedIndexChanged
        Generate()
    End Sub

    Private Sub ButtonPrintWin_Click(sender As System.Object, e As System.EventArgs) Handles ButtonPrintWin.Click
        ' Printing is only offered in outlet mode. It passes SQL2 from the last Generate as the
        ' report query.
        If ComboBoxMode.SelectedIndex = 0 Then
            With G_Cry
                .CryNo = 39
                .Crystr = SQL2
                .CryTitle = ComboBoxItems.Text.Trim & " - Period from " & FormatDate(ActiveDPNet1.DP1.Value, "dd MMM yyyy") & " To " & FormatDate(ActiveDPNet1.DP2.Value, "dd MMM yyyy")
            End With
            Frm_Cry_ReportViewer.ShowDialog()
        End If
    End Sub

End Class
