''' <summary>
''' Lets a user browse an account activity log for a date range, filtered either by ticked actions,
''' computers and users or by a text search, and shows the rows in a grid that can then be printed
''' as a report. Load fills the three check lists from lookup queries and ticks each list's leading
''' "All" entry. UpDtGrid reads those ticks, the date pickers and the search box, then builds one
''' nested query, fills the grid and keeps a full-column copy in ACCSQL. ButtonPrint passes ACCSQL
''' to the report viewer, and it is enabled only after a refresh succeeds. Button1 flips the global
''' G_ACC_Ram flag, which decides whether the next refresh reads acclogdup or acclog.
''' </summary>
Public Class Frm_AcclogReader
    Dim SQL As String
    Dim SQL1 As String
    Dim SQL2 As String
    Dim SQL3 As String
    Dim SQL4 As String
    Dim STR1 As String
    Dim STR2 As String
    Dim STR3 As String
    ''' <summary>
    ''' Shared by Load, which adds the action, computers and users tables, and by UpDtGrid, which
    ''' refills the dgv1 table on every refresh.
    ''' </summary>
    Dim DS As New DataSet
    Dim DRV As DataRowView
    Dim T_Company As Integer
    Dim T_FY As Integer
    Friend M_Company As Integer
    Friend M_FY As Integer
    Friend x As Integer
    Dim Found As Boolean
    Dim Initializing1 As Boolean
    Dim Initializing2 As Boolean
    Dim m_Stop As Boolean
    Dim Processing As Boolean

    ''' <summary>
    ''' Wraps each filter around the previous result as a derived table: the date filter is
    ''' innermost, then actions, computers and users. In search mode a single narration or trace
    ''' filter is applied to the date-filtered rows instead.
    ''' </summary>
    Sub UpDtGrid()
        ButtonPrint.Enabled = False
        Try
            If G_ACC_Ram = True Then
                ' Dates are compared as whole-day counts from a fixed base, so the time of day is
                ' ignored and both ends are inclusive. For example, if both pickers show today,
                ' every row from today is returned.
                SQL = "(select * from acclogdup where datediff(d,'1/1/80',txndt) between"
            Else
                SQL = "(select * from acclog where datediff(d,'1/1/80',txndt) between"
            End If

            SQL = SQL & " datediff(d,'1/1/80','" & FormatDate(ActiveDPNet1.DP1.Value, "dd MMM yyyy") & "') and datediff(d,'1/1/80','" & FormatDate(ActiveDPNet1.DP2.Value, "dd MMM yyyy") & "'))"
            SQL1 = ""
            If CheckBox1.Checked = False Then
                ' Item 0 is the "All" entry added in Load. While it is ticked this filter is
                ' skipped, whatever else is ticked.
                If ListView1.Items(0).Checked = False Then
                    STR1 = "("
                    Found = False

                    For i As Integer = 0 To ListView1.Items.Count - 1
                        If ListView1.Items(i).Checked = True Then
                            ' SubItems(1) holds the action code from acclogaction and goes into
                            ' the list without quotes.
                            STR1 = STR1 & ListView1.Items(i).SubItems(1).Text & ","
                            Found = True
                        End If
                    Next

                    If Found = False Then
                        MsgBox("Actions are not selected")
                        Exit Sub
                    End If

                    ' Mid drops the trailing comma, so "(3,7," becomes "(3,7". The closing
                    ' parenthesis of the IN list comes from the next line.
                    STR1 = Mid(STR1, 1, Len(STR1) - 1)
                    SQL1 = "(select * from " & SQL & " a where  txntype in " & STR1 & "))"
                Else
                    SQL1 = SQL
                End If

                SQL2 = ""
                If ListView2.Items(0).Checked = False Then
                    STR2 = "("
                    Found = False
                    Dim NullComputer As Boolean = False

                    For i As Integer = 0 To ListView2.Items.Count - 1
                        If ListView2.Items(i).Checked = True Then
                            ' Single quotes are doubled so that names containing an apostrophe
                            ' still form valid string literals.
                            STR2 = STR2 & "'" & Trim(ListView2.Items(i).Text).Replace("'", "''") & "',"
                            ' Load tags the entry for a null computer with DBNull. Ticking that
                            ' entry adds "or computer is null", because a null column never
                            ' matches an IN list.
                            If IsDBNull(ListView2.Items(i).Tag) Then NullComputer = True
                            Found = True
                        End If
                    Next

                    If Found = False Then
                        MsgBox("Computers are not selected")
                        Exit Sub
                    End If

                    STR2 = Mid(STR2, 1, Len(STR2) - 1)
                    SQL2 = "(select * from " & SQL1 & " b where computer in " & STR2 & ")" & If(NullComputer, " or computer is null", "") & ")"
                Else
                    SQL2 = SQL1
                End If

                SQL3 = ""
                If ListView3.Items(0).Checked = False Then
                    STR3 = "("
                    Found = False

                    For i As Integer = 0 To ListView3.Items.Count - 1
                        If ListView3.Items(i).Checked = True Then
                            STR3 = STR3 & "'" & Trim(ListView3.Items(i).Text).Replace("'", "''") & "',"
                            Found = True
                        End If
                    Next

                    If Found = False Then
                        MsgBox("Users are not selected")
                        Exit Sub
                    End If

                    ' Same trimming as above. The result becomes the outermost filter unless the
                    ' All users entry is ticked.
                    STR3 = Mid(STR3, 1, Len(STR3) - 1)
                    SQL3 = "(select * from " & SQL2 & " b where username in " & STR3 & "))"
                Else
                    SQL3 = SQL2
                End If
            Else
                ' Search mode ignores all three lists. RadioButton1 searches the narration;
                ' otherwise the text must equal txntrace exactly.
                If RadioButton1.Checked = True Then
                    Dim likeText1 As String
                    Dim likeText2 As String
                    ' For "cash bank", likeText1 is "%cash%%bank%" and likeText2 is
                    ' "%bank%%cash%", so both words must appear in either order. A double space
                    ' yields an empty word, which only adds "%%".
                    Dim words() As String = TbNumber1.Text.Replace("'", "''").Split(" "c)
                    likeText1 = ""
                    likeText2 = ""
                    For i As Integer = 0 To words.GetUpperBound(0)
                        likeText1 = likeText1 + "%" + words(i) + "%"
                    Next
                    For j As Integer = words.GetUpperBound(0) To 0 Step -1
                        likeText2 = likeText2 + "%" + words(j) + "%"
                    Next
                    SQL3 = "(select * from " & SQL & " a  where narration like '" & likeText1 & "' or " &
               "narration like '" & likeText2 & "')"
                Else
                    SQL3 = "(select * from " & SQL & " a  where txntrace='" & TbNumber1.Text.Replace("'", "''") & "')"
                End If
            End If

            ' SQL4 feeds the grid with three display columns, and ACCSQL keeps every column for
            ' the report. Ordering by seconds since a base date gives chronological order down to
            ' the second.
            SQL4 = "select [Date/Time]=convert(varchar(20),txndt,113),[User Name]=replace(usernm,'-',' '),[Details]=narration from " & SQL3 & " c order by datediff(s,'1/1/90',txndt) "
            ACCSQL = "select * from " & SQL3 & " c order by datediff(s,'1/1/90',txndt) "
            Using Cn As New SqlClient.SqlConnection(CnString)
                Cn.Open()
                Dim LDA As New SqlClient.SqlDataAdapter(SQL4, Cn)
                ' DSClear is called on dgv1 before each fill because Fill adds rows to a table
                ' that already exists.
                DSClear(DS, "dgv1")
                LDA.Fill(DS, "dgv1")
                With DGV1
                    .DataSource = DS.Tables("dgv1")
                    ' Widths are set by position and follow the column order in SQL4's select
                    ' list.
                    .Columns(0).Width = 120
                    .Columns(1).Width = 120
                    .Columns(2).Width = 800
                End With
                ' Enabled only once the fill has succeeded, so the print button always uses the
                ' ACCSQL that matches the rows on screen.
                ButtonPrint.Enabled = True
                Cn.Close()
            End Using
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub Frm_AcclogReader_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Maximized
    End Sub


    Private Sub Frm_AcclogReader_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Each list gets its "All" entry at index 0 before the data rows, which is the position
    ''' UpDtGrid and ButtonPrint test.
    ''' </summary>
    Private Sub Frm_AcclogReader_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Using Cn As New SqlClient.SqlConnection(CnString)
            Cn.Open()
            Dim LDA As New SqlClient.SqlDataAdapter("select * from acclogaction order by action", Cn)
            LDA.Fill(DS, "action")
            Dim LI As ListViewItem
            LI = ListView1.Items.Add("All Actions")
            ' The All Actions entry gets code 0 so that it has the same SubItems layout as the
            ' real actions.
            LI.SubItems.Add(0)

            For x = 0 To DS.Tables("action").Rows.Count - 1
                LI = ListView1.Items.Add(DS.Tables("action").Rows(x).Item("action"))
                LI.SubItems.Add(DS.Tables("action").Rows(x).Item("code"))
            Next

            ' upper() folds case, so a computer name that appears with different casing is listed
            ' once.
            Dim CMD As New SqlClient.SqlCommand("select distinct upper(computer) computer from acclog order by computer", Cn)
            LDA.SelectCommand = CMD
            LDA.Fill(DS, "computers")
            ListView2.Items.Add("All Computers")

            With DS.Tables("computers")
                For i As Integer = 0 To .Rows.Count - 1
                    ' GiveNull shows a null computer name as the text "Null", and the Tag records
                    ' that the row was actually null.
                    LI = ListView2.Items.Add(GiveNull(.Rows(i).Item("computer"), "Null", 0))
                    If IsDBNull(.Rows(i).Item("computer")) Then LI.Tag = DBNull.Value
                Next
            End With

            ' Changing CommandText on the command the adapter already holds redirects its next
            ' Fill to the user query.
            CMD.CommandText = "select distinct upper(username) UserName from acclog where username is not null order by username"
            LDA.Fill(DS, "users")
            ListView3.Items.Add("All Users")

            With DS.Tables("users")
                For i As Integer = 0 To .Rows.Count - 1
                    ListView3.Items.Add(.Rows(i).Item("username"))
                Next
            End With

            ListView1.Items(0).Checked = True
            ListView2.Items(0).Checked = True
            ListView3.Items(0).Checked = True
            Cn.Close()
        End Using

        ' Both pickers start at the current time, so a first refresh covers today only. G_ACC_Ram
        ' is reset so each opening of the form starts on acclog.
        ActiveDPNet1.DP1.Value = Now
        ActiveDPNet1.DP2.Value = Now
        G_ACC_Ram = False
    End Sub

    Private Sub ButtonExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExit.Click
        Me.Close()
    End Sub

    Private Sub ButtonRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRefresh.Click
        UpDtGrid()
    End Sub

    ''' <summary>
    ''' Builds the caption from the lists whose All entry is unticked. For example, choosing actions
    ''' and users gives "Selected Actions.Users.". The query sent is the one saved by the last
    ''' successful refresh.
    ''' </summary>
    Private Sub ButtonPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPrint.Click
        Dim st1 As String

        If ListView1.Items(0).Checked = True And ListView2.Items(0).Checked = True And ListView3.Items(0).Checked = True Then
            st1 = "All Actions/Computer/Users Selected"
        Else
            st1 = "Selected "
            If ListView1.Items(0).Checked = False Then
                st1 = st1 & "Actions."
            End If

            If ListView2.Items(0).Checked = False Then
                st1 = st1 & "Computers."
            End If

            If ListView3.Items(0).Checked = False Then
                st1 = st1 & "Users."
            End If
        End If

        With G_Cry
            .Crystr = ACCSQL
            .CryNo = 54
            .CryTitle = "For the period from " & FormatDate(ActiveDPNet1.DP1.Value, "dd MMM yyyy") & "-" & FormatDate(ActiveDPNet1.DP2.Value, "dd MMM yyyy")
            .CryPara1 = "Parameters : " & st1
        End With
        My.Forms.Frm_Cry_ReportViewer.ShowDialog()
    End Sub

    Private Sub GroupBox1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox1.Enter
    End Sub

    Private Sub ListView1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListView1.SelectedIndexChanged
    End Sub

    ''' <summary>
    ''' Switches between the list filters and the search box. UpDtGrid reads the same checkbox to
    ''' choose its mode.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        GroupBox2.Visible = CheckBox1.Checked
        GroupBox1.Visible = Not CheckBox1.Checked
    End Sub

    ''' <summary>
    ''' Switching on only succeeds when User.Number is 1; otherwise the flag stays False. The
    ''' caption shows DUP while acclogdup is read and ORG for acclog.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If G_ACC_Ram = True Then
            G_ACC_Ram = False
        Else
            G_ACC_Ram = User.Number = 1
        End If

        If G_ACC_Ram = True Then
            Button1.Text = "DUP"
        Else
            Button1.Text = "ORG"
        End If
    End Sub

    Private Sub DGV1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV1.CellContentClick

    End Sub

    ''' <summary>
    ''' Copies the full Details text of the current row into Label2, where it is not limited by the
    ''' grid column. Convert.ToString turns a DBNull value into an empty string.
    ''' </summary>
    Private Sub DGV1_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV1.CellEnter
        If DGV1.CurrentRow Is Nothing Then Exit Sub
        Label2.Text = Convert.ToString(DGV1.CurrentRow.Cells("details").Value)
    End Sub

    Private Sub DGV1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGV1.Enter
    End Sub

    Private Sub DGV1_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV1.RowEnter
    End Sub


    Private Sub TbNumber1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TbNumber1.KeyDown
        ' Pressing Enter in the search box runs the same refresh as the Refresh button.
        If e.KeyCode = Keys.Return Then UpDtGrid()
    End Sub

    Private Sub TbNumber1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TbNumber1.TextChanged
    End Sub

    Private Sub Label2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label2.Click
    End Sub
End Class
