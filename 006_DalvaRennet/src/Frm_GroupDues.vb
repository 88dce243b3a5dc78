' Builds a group dues grid from grouplinker, where each run of rows sharing a linkid names company
' ledger accounts that may sit on different servers. BRefresh queries each account's current-year
' nonzero balance through a connection string read from groupconnection. It gathers the results
' into the shared DataSet table SS, relabels each group's rows with one common IDN, and adds a
' total row with linkid 99999999 for every group that had a balance. Sorting on IDN keeps each
' group beside its total, CellPainting colours those totals, and the print button hands a copy of
' SS to the report viewer.
Option Compare Text
Imports System.Data.SqlClient
Public Class Frm_GroupDues
    Dim SQL As String
    ''' <summary>
    ''' DS is kept for the form's lifetime because the print handler reads its SS table after
    ''' BRefresh has filled it.
    ''' </summary>
    Dim DS As New DataSet
    Dim DR As DataRow
    Sub BRefresh()
        ProgressBar1.Visible = True
        Cursor = Cursors.WaitCursor
        Application.DoEvents()
        Dim I As Integer
        I = 0
        Dim connstr As String
        Dim LinkRow As DataRow
        Dim II As Integer
        Dim II1 As Integer
        Dim RN As String
        Dim FirstRow As Boolean = True
        Dim Bal As Decimal
        Bal = 0
        SQL = "select * from grouplinker  order by linkid"
        ExecuteSQLDs(DS, SQL, "0", 10000000, 0, "org")
        FirstRow = True
        ProgressBar1.Maximum = DS.Tables("0").Rows.Count
        While I <= DS.Tables("0").Rows.Count - 1
            LinkRow = DS.Tables("0").Rows(I)
            II = LinkRow("linkid")
            II1 = I
            Bal = 0
            Dim GLF As Integer
            GLF = 0
            Dim VIdentity As String
            VIdentity = Nothing
            While II1 <= DS.Tables("0").Rows.Count - 1
                ProgressBar1.Value = II1
                Application.DoEvents()
                ' Each linked account gets its own result table, named S plus its row index,
                ' before being merged.
                RN = "S" & II1
                LinkRow = DS.Tables("0").Rows(II1)

                DR = GetDR("select  * from groupconnection where ctrlno=" & LinkRow("hno"), 0, 1000000)
                ' The server, database and login come from the groupconnection row whose ctrlno
                ' matches this link's hno.
                connstr = "Server=" & DR("groupservername") & ";Database=" & DR("groupdatabasename") & ";User ID=" & DR("groupusername") & ";Password=" & DR("grouppassword") & ";Trusted_Connection=False;"
                ' The sign of the balance becomes a Cr or Dr suffix, so -300 shows as 300 Dr,
                ' while BAL keeps the signed value for the group total and IDN starts as the
                ' account description.
                SQL = "select CTRL=" & LinkRow("ctrlno") & ",linkid=" & II & ",company.name CompanyName,cgp_desc Description, cast(abs(balance) as varchar(18)) + case when balance >=0 then ' Cr' else ' Dr' end Balance ,balance BAL ,IDN=cgp_desc" & " from glprimld join company on company.company=glprimld.company" & " where glprimld.company=" & LinkRow("company") & " and fy=dbo.findfy(" & LinkRow("company") & ",'" & Format(Today, "dd MMM yyyy") & "')" & " and cgp_actno=" & LinkRow("glactno") & " and balance <>0"
                ExecuteSQLDs(DS, SQL, RN, 100000, 0, connstr)
                If DS.Tables(RN).Rows.Count > 0 Then
                    GLF = 1
                    ' Only the first result row counts toward the total; balances of 1200 and -300
                    ' in one group give Bal 900.
                    Bal = Bal + DS.Tables(RN).Rows(0)("bal")
                End If
                ' After the very first row of the run, each result gets the group's first
                ' description as its IDN and is merged into SS.
                If FirstRow = False Then
                    If DS.Tables(RN).Rows.Count > 0 Then
                        If IsNothing(VIdentity) Then
                            VIdentity = DS.Tables(RN).Rows(0)("idn")
                            FirstRow = False
                        End If
                        DS.Tables(RN).Rows(0)("IDN") = VIdentity
                    End If
                    DS.Tables("SS").Merge(DS.Tables(RN))
                Else
                    If DS.Tables(RN).Rows.Count > 0 Then
                        VIdentity = DS.Tables(RN).Rows(0)("IDN")
                    End If
                    ' On the very first row, the query runs again straight into SS, which creates
                    ' the table that later merges append to.
                    ExecuteSQLDs(DS, SQL, "SS", 100000, 0, connstr)

                End If
                FirstRow = False
                II1 = II1 + 1
                If II1 > DS.Tables("0").Rows.Count - 1 Then
                    Exit While
                End If
                ' A group ends at the first change of linkid, so grouplinker must stay ordered by
                ' linkid.
                If DS.Tables("0").Rows(II1)("linkid") <> II Then
                    Exit While
                End If
                Application.DoEvents()
            End While
            If GLF = 1 Then
                ' The total row gets linkid 99999999, which is the marker CellPainting checks for.
                ' Bal 900 becomes the Balance text 900.00 Cr, and the group's IDN places this row
                ' with its group after sorting.
                II = 99999999
                SQL = "select CTRL=null" & _
                      ",linkid=" & II & _
                      ",CompanyName=''" & _
                      ",Description=''" & _
                      ",Balance='" & Format(Math.Abs(Bal), "#0.00") & IIf(Bal >= 0, " Cr", " Dr") & "'" & _
                      ",BAL=0.00" & _
                      ",IDN='" & Replace(VIdentity, "'", "''") & "'"
                ExecuteSQLDs(DS, SQL, "st", 10000000, 0, "org")
                DS.Tables("SS").Merge(DS.Tables("st"))
            End If
            I = II1
        End While

        Try
            If Not IsNothing(DS.Tables("ss")) Then
                ' Rows sharing an IDN, including the group's total row, sort next to each other.
                DS.Tables("ss").DefaultView.Sort = "IDN"
                DGV1.DataSource = DS.Tables("ss").DefaultView.ToTable
                ' linkid stays visible because CellPainting reads the total-row marker from this
                ' column.
                DGV1.Columns("linkid").Visible = True
                DGV1.Columns("linkid").Width = 0
                DGV1.Columns("ctrl").Visible = False
                DGV1.Columns("idn").Visible = False
                DGV1.Columns("CompanyName").Width = 150
                DGV1.Columns("Description").Width = 300
                DGV1.Columns("bal").Visible = False
                DGV1.Columns("Balance").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            End If
        Catch ex As Exception

        End Try
        StopSort(DGV1)
        ButtonPrint.Enabled = True
        ProgressBar1.Visible = False
        Cursor = Cursors.Default
    End Sub

    Private Sub ButtonClose_Click(sender As System.Object, e As System.EventArgs) Handles ButtonClose.Click
        Me.Close()
    End Sub

    Private Sub Frm_GroupDues_Activated(sender As System.Object, e As System.EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub Frm_GroupDues_FormClosed(sender As System.Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()

    End Sub

    Private Sub Frm_GroupDues_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        ' The form is shown before the long refresh so it appears and can display the progress
        ' bar.
        Me.Show()
        Application.DoEvents()
        BRefresh()
    End Sub

    Private Sub ButtonRefresh_Click(sender As System.Object, e As System.EventArgs) Handles ButtonRefresh.Click
        BRefresh()
    End Sub

    Private Sub DGV1_CellContentClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV1.CellContentClick

    End Sub

    Private Sub DGV1_CellPainting(sender As System.Object, e As System.Windows.Forms.DataGridViewCellPaintingEventArgs) Handles DGV1.CellPainting
        If e.RowIndex > 0 Then
            If e.ColumnIndex = 1 Then ' Column index starts from 0
                ' By the query's column order, column 1 holds linkid, so the value 99999999
                ' identifies a group total row.
                If GiveNull(e.Value, 0, 0) = 99999999 Then
                    DGV1.Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.Cyan
                End If
            End If
        End If


    End Sub

    Private Sub DGV1_Paint(sender As System.Object, e As System.Windows.Forms.PaintEventArgs) Handles DGV1.Paint


    End Sub

    Private Sub ButtonPrint_Click(sender As System.Object, e As System.EventArgs) Handles ButtonPrint.Click
        If IsNothing(DS.Tables("SS")) Then Exit Sub
        Dim DGV As DataTable
        DGV = New DataTable
        ' The report receives a copy of SS in merge order, not the IDN-sorted view shown in the
        ' grid.
        DGV = DS.Tables("SS").Copy
        With G_Cry
            .CryNo = 116
            .CryPara1 = DGV
        End With
        Frm_Cry_ReportViewer.ShowDialog()
    End Sub
End Class
