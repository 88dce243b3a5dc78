' Lets the user pick a user table, choose some or all of its columns, add optional WHERE and ORDER
' BY text and a target file, then builds a SELECT and passes it to Export2Excel. The shared
' DataSet DS holds the table list as table "1" and the chosen table's columns as table "2".
' Columns must be fetched with ButtonGETField before the export can use them. The global
' G_ExportCancel flag links the Cancel button to the running export and decides the final message.
Option Compare Text

Public Class Frm_Export2Excel

    Dim SQL As String
    Private DS As New DataSet


    Private Sub ButtonExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExit.Click
        Me.Close()
    End Sub

    Private Sub Frm_Export2Excel_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    Private Sub Frm_Export2Excel_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        ' Lists user tables (xtype 'U' in sysobjects). The combo's rows keep the "id" column that
        ' GetFieldNames reads later.
        ExecuteSQLDs(DS, "select * from sysobjects where xtype='U' order by name", "1", 10000000, 0, "org")

        With ComboBoxTABLES
            .DataSource = DS.Tables("1")
            .DisplayMember = "name"
            .ValueMember = "name"
        End With
    End Sub

    Sub GetFieldNames()
        Dim driv As DataRowView = CType(ComboBoxTABLES.SelectedItem, DataRowView)
        ' Columns are matched on the selected table's object id, so a table must be selected
        ' first.
        SQL = "SELECT * FROM syscolumns where id = " & driv("id") & " order by name"


        ExecuteSQLDs(DS, SQL, "2", 10000000, 0, "org")

        CLB1.DataSource = DS.Tables("2")
        CLB1.DisplayMember = "name"


    End Sub
    Private Sub ButtonGETField_Click(sender As Object, e As EventArgs) Handles ButtonGETField.Click

        GetFieldNames()

    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        SFD1.Filter = "TXT Files (*.xls,*.xlsx*)|*.xlsx"
        If SFD1.ShowDialog() = DialogResult.OK Then
            TbnUmber1.Text = SFD1.FileName
        End If
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If TbnUmber1.Text = "" Then
            MsgBox("The Destination File name is not mentioned")
            Exit Sub
        End If

        SQL = "select "
        If CheckBox1.Checked Then
            SQL = SQL & "*"
        Else
            For Each e1 As Object In CLB1.CheckedItems
                ' Each checked column is wrapped in brackets and any "]" is doubled, so a]b
                ' becomes [a]]b]. Every name gets a trailing comma, which is trimmed below.
                SQL = SQL & "[" & CStr(e1("name")).Replace("]", "]]") & "],"
            Next
        End If

        ' Drops the last loop comma. After "*", or when nothing is checked, there is nothing to
        ' trim.
        If SQL.Substring(SQL.Length - 1, 1) = "," Then
            SQL = SQL.Substring(0, SQL.Length - 1)
        End If

        ' Still equal to "select " means no column was chosen. Option Compare Text makes this test
        ' case-insensitive.
        If SQL <> "select " Then
            SQL = SQL & " from [" & ComboBoxTABLES.Text.Replace("]", "]]") & "]"
        Else
            MsgBox("Your Query is empty..select any database and fields")
            Exit Sub
        End If

        If TBNumber2.Text <> "" Then
            ' The WHERE and ORDER BY boxes are added exactly as typed.
            SQL = SQL & " where " & TBNumber2.Text
        End If


        If TbnUmber3.Text <> "" Then
            SQL = SQL & " order by " & TbnUmber3.Text
        End If

        If SQL = "select " Then
            MsgBox("Your Query is empty..select any database and fields")
            Exit Sub
        End If

        Cursor = Cursors.WaitCursor

        ' Reset before each run. Button3 sets it to True, and it is read after Export2Excel
        ' returns.
        G_ExportCancel = False

        Export2Excel(SQL, TbnUmber1.Text, LabelMsg, PB1)

        If G_ExportCancel Then
            MsgBox(">>>>>> Export Cancelled <<<<<<")
        Else
            MsgBox(">>>>>> Export Completed <<<<<<")
        End If
        Cursor = Cursors.Default


    End Sub

    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox1.CheckedChanged
        Dim i As Integer
        For i = 0 To CLB1.Items.Count - 1
            ' Copies the "all columns" checkbox state to every listed column.
            CLB1.SetItemCheckState(i, IIf(CheckBox1.Checked, CheckState.Checked, CheckState.Unchecked))

        Next
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        G_ExportCancel = True
    End Sub
End Class
