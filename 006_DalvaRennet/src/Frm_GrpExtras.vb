' Shows a guest group's outstanding charges grouped by room and outlet, for a named group or for
' every guest on the current bill number. The load handler builds a query that sums unsettled
' charges per guest from three charge tables and saves the query text in G_Grp_Sql. It then binds
' the results to the grid and rewrites the grid in place to show subtotals. With text comparison,
' the room and name checks below ignore case.
Option Compare Text
Imports System.Data.SqlClient
Public Class Frm_GrpExtras

    Private Sub Frm_GrpExtras_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    Private Sub Frm_GrpExtras_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim MySqlAdpt As SqlDataAdapter
        Dim ds As DataSet
        Dim R As Integer
        Dim grName As String
        Dim rmnoo As String
        Dim flag As Boolean
        Dim flag1 As Boolean
        Dim amt As Decimal
        Dim gtamt As Decimal

        ' Trimming first means a name of only spaces falls to the no-group branch below.
        G_Grp_Name = Trim(G_Grp_Name)

        Me.Label1.Text = "Group Name : " & G_Grp_Name
        Dim StrSql As String
        Dim K4 As String
        If G_Grp_Name <> "" Then
            ' Doubling single quotes lets the group name sit inside the quoted SQL literal.
            StrSql = Replace(G_Grp_Name, "'", "''")
            ' Outlet Total and Room Total start as empty text columns, which the grouping loop
            ' fills afterwards; rows from chalan are all labelled TT.
            K4 = "select a.gno,ltrim(rtrim(str(guest.Rno))) as Rno,ltrim(rtrim(a.name)) Name ,cast(amt as decimal(12,2)) Amount , '' [Outlet Total],'' [Room Total] from ("
            K4 = K4 & " select gno,name,sum(qtyrate+tax+scamt+roamt) amt from kit_room1 " _
               & " where gno in (select gno from guest where grpname='" & StrSql & "') and split not in ('F','C')"
            K4 = K4 & " group by gno,name union "
            K4 = K4 & " select gno,name,sum(amt) amt from ph_room1 " _
               & " where gno in (select gno from guest where grpname='" & StrSql & "') and split not in ('F','C')"
            K4 = K4 & " group by gno,name union "
            K4 = K4 & " select gno,'TT' name,sum(finalamt) amt from chalan " _
                    & " where gno in (select gno from guest where grpname='" & StrSql & "') and split not in ('C','F')"
            K4 = K4 & " group by gno) a  join guest on a.gno=guest.gno " _
                    & " order by rno,a.name"

        Else
            ' With no group name, the guests come from the table named in Room_guest that have the
            ' current G_Brno.
            K4 = "select a.gno,ltrim(rtrim(str(guest.rno))) as Rno,ltrim(rtrim(a.name)) Name,cast(amt as decimal(12,2)) Amount , '' [Outlet Total] , '' [Room Total] from ("
            K4 = K4 & " select gno,name,sum(qtyrate+tax+scamt+roamt) amt from kit_room1 " _
                & " where gno in (select gno from " & Room_guest & " where brno=" & G_Brno & ") and split not in ('F','C')"
            K4 = K4 & " group by gno,name union "
            K4 = K4 & " select gno,name,sum(amt) amt from ph_room1 " _
                & " where gno in (select gno from " & Room_guest & " where brno=" & G_Brno & ") and split not in ('F','C')"
            K4 = K4 & " group by gno,name union "
            K4 = K4 & " select gno,'TT' name,sum(finalamt) amt from chalan " _
                    & " where gno in (select gno from " & Room_guest & " where brno=" & G_Brno & ") and split not in ('C','F')"
            K4 = K4 & " group by gno) a  join guest on a.gno=guest.gno " _
                    & " order by rno,a.name "

        End If

        G_Grp_Sql = K4

        Using cn As New SqlClient.SqlConnection(CnString)
            cn.Open()
            MySqlAdpt = New SqlDataAdapter(K4, cn)
            ds = New DataSet
            MySqlAdpt.Fill(ds, "table1")
            Me.Grid1.DataSource = ds.Tables("table1")
        End Using

        Grid1.Columns(0).Visible = False

        ' The three nested loops rely on the rno,name ordering so that equal rooms and names sit
        ' in adjacent rows. For example, rows (101,K,100),(101,K,50),(101,TT,30): the second row
        ' has its room and name blanked, Outlet Total 150.00 goes on it, TT gets 30.00, and Room
        ' Total 180.00 goes on the TT row. An empty result skips the loop.
        R = 0
        While R <= Grid1.RowCount - 1

            rmnoo = Grid1.Rows(R).Cells("rno").Value.ToString
            flag = True
            gtamt = 0
            While R <= Grid1.RowCount - 1

                If Grid1.Rows(R).Cells("rno").Value.ToString <> rmnoo Then Exit While

                grName = Grid1.Rows(R).Cells("name").Value.ToString

                flag1 = True
                amt = 0

                While R <= Grid1.RowCount - 1
                    If Grid1.Rows(R).Cells("rno").Value.ToString <> rmnoo Then Exit While
                    If grName <> Grid1.Rows(R).Cells("name").Value.ToString Then Exit While

                    ' Only the first row of each room keeps its room number, and only the first
                    ' row of each name run keeps its name.
                    If flag = False Then Grid1.Rows(R).Cells("rno").Value = ""
                    flag = False

                    If flag1 = False Then Grid1.Rows(R).Cells("name").Value = ""
                    flag1 = False

                    ' The same amount adds to both the room total and the outlet total.
                    gtamt += CDec(Grid1.Rows(R).Cells("amount").Value)
                    amt += CDec(Grid1.Rows(R).Cells("amount").Value)
                    R = R + 1
                End While
                ' R has already moved past the run, so R-1 is that run's last row.
                Grid1.Rows(R - 1).Cells("Outlet Total").Value = Format(amt, "#0.00")
            End While

            Grid1.Rows(R - 1).Cells("Room Total").Value = Format(gtamt, "#0.00")
        End While
        '------formating cells-----------
        Grid1.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        Grid1.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        Grid1.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid1.Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid1.Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        Grid1.Columns(1).Width = 60
        Grid1.Columns(2).Width = 150
        Grid1.Columns(3).Width = 90
        Grid1.Columns(4).Width = 90
        Grid1.Columns(5).Width = 90

    End Sub

    ''' <summary>
    ''' Closing the form also fires FormClosed, which disposes it.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
End Class
