' Shows every dining table as a colour-coded tile in a grid that fills the screen. One query
' returns each table with its count and lowest bill number of pending type-1 entries. LoadTables
' lays the rows out 15 per grid row and sets each cell's colour from those values. The
' cell-painting handler then draws that colour as a small inset square over the normal cell
' background. LoadTables runs once, from the form's Load event.
Option Compare Text

Imports PowerReports
Imports System.Drawing.Drawing2D
Imports QRCoder
Imports CrystalDecisions.CrystalReports.Engine
Imports RestSharp
Imports Newtonsoft.Json

Imports JalroDex.Pharma

Public Class Frm_TouchTableNew
    Dim Inittable As Boolean
    Public Sub LoadTables()

        Dim ds As New DataSet
        Try
            ' The left join leaves pend_code null for tables with no pending type-1 entries. For
            ' tables that do have entries, bno holds the lowest bill number among them.
            ExecuteSQLDs(ds, "select *,isnull ( (select count(*) from currentkot where pend_type=1 and pend_Code=kottable.tno),0) cnt,isnull ( (select min(bno) from currentkot where pend_type=1 and pend_Code=kottable.tno),0) bno  from kottable left join (select distinct pend_code from  currentkot where currentkot.pend_type=1) currentkot on  currentkot.pend_code=kottable.tno order by tno", "t", 10000000, 0, "org")
            Dim i As Integer
            '*****************define table structure
            For i = 1 To 15
                DGVTables.Columns.Add(CStr(i), CStr(i))
            Next i
            For i = 0 To 14
                DGVTables.Columns(i).Width = 60
            Next i
            '***************************
            Dim c As Integer
            ' Starting at 15 makes the first data row open a new grid row. For example, 20 tables
            ' give one full row of 15 and a second row holding the last 5.
            c = 15
            Dim r As Integer
            For i = 0 To ds.Tables("t").Rows.Count - 1
                If c > 14 Then
                    c = 0
                    r = DGVTables.Rows.Add(1)
                    DGVTables.Rows(r).Height = 30
                End If
                ' Tables with no pending entries are light cyan. Tables with pending entries are
                ' pink when their lowest bill number is 0 and green otherwise.
                If GiveNull(ds.Tables("t").Rows(i)("pend_code"), 0, 0) = 0 Then
                    DGVTables.Rows(r).Cells(c).Value = ds.Tables("t").Rows(i)("tno")
                    DGVTables.Rows(r).Cells(c).Style.BackColor = Color.LightCyan
                    ' The selection fore colour matches the status colour, so the table number
                    ' stays readable on the blue selection.
                    DGVTables.Rows(r).Cells(c).Style.SelectionBackColor = Color.Blue
                    DGVTables.Rows(r).Cells(c).Style.SelectionForeColor = Color.LightCyan
                Else
                    If GiveNull(ds.Tables("t").Rows(i)("bno"), 0, 0) = 0 Then
                        DGVTables.Rows(r).Cells(c).Value = ds.Tables("t").Rows(i)("tno")
                        DGVTables.Rows(r).Cells(c).Style.BackColor = Color.LightPink
                        DGVTables.Rows(r).Cells(c).Style.SelectionBackColor = Color.Blue
                        DGVTables.Rows(r).Cells(c).Style.SelectionForeColor = Color.LightPink
                    Else
                        DGVTables.Rows(r).Cells(c).Value = ds.Tables("t").Rows(i)("tno")
                        DGVTables.Rows(r).Cells(c).Style.BackColor = Color.LightGreen
                        DGVTables.Rows(r).Cells(c).Style.SelectionBackColor = Color.Blue
                        DGVTables.Rows(r).Cells(c).Style.SelectionForeColor = Color.LightGreen
                    End If
                End If
                c = c + 1
            Next i
            Inittable = False
            DGVTables.CurrentCell = DGVTables.Item(0, 0)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub Frm_TouchTableNew_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The form is sized to the primary screen's working area and placed at its top-left corner
        ' before the grid is built.
        Me.Width = System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Width
        Me.Height = System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Height
        Dim Loc As New System.Drawing.Point(0, 0)
        Me.Location = Loc
        LoadTables()
    End Sub

    Private Sub ButtonClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClose.Click
        Me.Dispose()
    End Sub

    Private Sub DGVTables_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVTables.CellContentClick

    End Sub

    Private Sub DGVTables_CellPainting(sender As Object, e As DataGridViewCellPaintingEventArgs) Handles DGVTables.CellPainting
        ' Header cells have a negative row index and keep the default painting.
        If e.RowIndex < 0 Then
            Exit Sub
        End If

        Using gridLineBrush As New SolidBrush(DGVTables.GridColor)
            Using backColorBrush As New SolidBrush(e.CellStyle.BackColor)
                Using gridBackColorPen As New Pen(gridLineBrush)
                    Dim rect As New Rectangle

                    ' The fill is shifted 10 px down and right, and is 40 px narrower and 10 px
                    ' shorter. A 60x30 cell at (60, 30) gives a 20x20 fill at (70, 40).
                    rect = e.CellBounds
                    rect.X = rect.X + 10
                    rect.Y = rect.Y + 10
                    rect.Width = rect.Width - 40
                    rect.Height = rect.Height - 10
                    ' Passing True paints the selection colour for a selected cell. The status
                    ' square drawn next then sits inside a blue frame.
                    e.PaintBackground(e.ClipBounds, True)
                    e.Graphics.FillRectangle(backColorBrush, rect)
                    ' Content is drawn after the fill so the table number stays on top.
                    e.PaintContent(e.ClipBounds)
                    ' Marking the event handled stops the grid from painting the cell again over
                    ' the custom drawing.
                    e.Handled = True
                End Using
            End Using
        End Using


    End Sub
End Class
