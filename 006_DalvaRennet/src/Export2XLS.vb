Imports Microsoft.Office.Interop
Public Class Export2XLS
    ''' <summary>
    ''' Writes each column name of table "1" to row 1 of a new worksheet and each data row below it,
    ''' building A1-style cell addresses by hand, then saves the sheet to filepath.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim i, j, k As Integer
        Dim excelapp As Excel.Application
        Dim excelbook As Excel.Workbook
        Dim excelsheet As Excel.Worksheet

        Dim ds As New DataSet
        Dim reffile As String
        reffile = RandFile()
        ExecuteSQLDs(ds, "select * from room", "1", 10000000, 0, "org")
        Dim filepath As String = "e:\text.xlsx"

        Try
            excelapp = New Excel.Application
            excelbook = excelapp.Workbooks.Add()
            excelsheet = excelbook.Worksheets.Add()
            ' cidx is the last letter of the address (1 to 26 maps to A to Z through Chr(64 + n)),
            ' and firstcidxval is the letter prefix added once cidx passes 26.
            Dim cidx As Integer = 1
            Dim firstcidx As Integer = 0
            Dim firstcidxval As String = ""
            Dim secondcidxval As String = ""
            Dim idx As String
            For Each dc As DataColumn In ds.Tables("1").Columns
                reffile = firstcidxval & secondcidxval & Chr(64 + cidx)
                ' i is still zero here because the data loop has not run yet, so the headers go to
                ' row 1.
                idx = reffile & (i + 1)
                excelsheet.Range(idx).Value = dc.ColumnName
                ' After Z the last letter wraps back to A and the prefix advances, so column 27
                ' becomes AA and column 28 becomes AB.
                If cidx = 26 Then
                    firstcidx = firstcidx + 1
                    cidx = 1
                    If firstcidx <= 26 Then
                        firstcidxval = Chr(64 + firstcidx)
                    Else
                        secondcidxval = Chr(64 + cidx)
                    End If

                Else
                    cidx = cidx + 1
                End If
            Next
            For i = 0 To ds.Tables("1").Rows.Count - 1
                ' The address state is reset for each row so that every row starts again at column
                ' A.
                cidx = 1
                firstcidx = 0
                firstcidxval = ""
                secondcidxval = ""
                For j = 0 To ds.Tables("1").Columns.Count - 1
                    reffile = firstcidxval & secondcidxval & Chr(64 + cidx)
                    ' Data starts one row below the headers, so DataTable row 0 goes to sheet row
                    ' 2.
                    idx = reffile & (i + 2)
                    excelsheet.Range(idx).Value = ds.Tables("1").Rows(i)(j)
                    If cidx = 26 Then
                        firstcidx = firstcidx + 1
                        cidx = 1
                        If firstcidx <= 26 Then
                            firstcidxval = Chr(64 + firstcidx)
                        Else
                            secondcidxval = Chr(64 + cidx)
                        End If
                    Else
                        cidx = cidx + 1
                    End If
                Next
            Next
            excelsheet.SaveAs(filepath)

        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            ' The cleanup has its own Try with an empty Catch, so any failure in Close or Quit is
            ' swallowed, including when the workbook or application was never created.
            Try
                excelbook.Close()
                excelapp.Quit()
                excelapp = Nothing
                excelbook = Nothing
                excelsheet = Nothing
            Catch ex As Exception

            End Try

        End Try
    End Sub

    Private Sub Export2XLS_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
