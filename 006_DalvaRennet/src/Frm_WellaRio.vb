' Keeps one row per computer name in the wellario table, holding numeric layout values (start,
' width, quantity, rate, amount and font fields) and a description. On load the form makes sure
' the running computer has a row, copied from an existing one, then fills the CBComputer list and
' selects that computer. Choosing a computer copies its row into the text boxes. Update writes the
' boxes back to that row, and the add and delete buttons change rows and rebuild the list. The
' form-level DS, SQL and DRV fields are shared by every handler.
Option Compare Text
Public Class Frm_WellaRio
    ''' <summary>
    ''' Each LOADCB call refills table "1" of this DataSet, and CBComputer is bound to that table.
    ''' </summary>
    Dim DS As New DataSet
    Dim SQL As String
    Private Sub Frm_WellaRio_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Activated fires every time the form regains focus, so the window is maximized again each
        ' time.
        Windowstate = FormWindowState.Maximized
    End Sub
    Private Sub Frm_WellaRio_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub
    Sub LOADCB()
        SQL = "select * from wellario order by computername"
        ExecuteSQLDs(DS, SQL, "1", 10000000, 0, "org")
        With CBComputer
            .DataSource = DS.Tables("1")
            .DisplayMember = "computername"
            .ValueMember = "computername"
        End With
        ' Index 0 is selected first, and then the row whose name equals this computer's name is
        ' selected by value.
        SetIndex(CBComputer, 0)
        CBComputer.SelectedValue = ThisComputerName
    End Sub
    Private Sub Frm_WellaRio_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The new row takes its values from whichever row "top 1" returns, with no ordering. If
        ' the table is empty the select yields nothing and no row is added. Single quotes are
        ' doubled so the name stays inside the SQL literal.
        SQL = "if not exists (select  * from wellario where computername='" & Replace(ThisComputerName, "'", "''") & "') " & _
        "insert into wellario (COMPUTERNAME,DESCRIPTION,G_SHANTISTART1,G_SHANTISTART2,G_SHANTISTART3,G_SHANTIW1,G_SHANTIW2,G_SHANTIW3,G_SHANTIW4,G_SHANTIW5,G_SHANTIW6,G_SHANTIW7,G_SHANTIQTY,G_SHANTIRATE,G_SHANTIAMT,G_FONT7,G_FONT8,G_FONT9,G_SHANTISTART4,G_FONT10,G_SHANTIW8) " & _
        "   select top 1 '" & Replace(ThisComputerName, "'", "''") & "','epson lq310',G_SHANTISTART1,G_SHANTISTART2,G_SHANTISTART3,G_SHANTIW1,G_SHANTIW2,G_SHANTIW3,G_SHANTIW4,G_SHANTIW5,G_SHANTIW6,G_SHANTIW7,G_SHANTIQTY,G_SHANTIRATE,G_SHANTIAMT,G_FONT7,G_FONT8,G_FONT9,G_SHANTISTART4,G_FONT10,G_SHANTIW8  from wellario"
        ' This must run before LOADCB so that this computer is already in the list when it is
        ' selected.
        ExecuteSQL(SQL, 0, 999999999, "org")
        LOADCB()
    End Sub
    Dim DRV As DataRowView
    Private Sub CBComputer_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBComputer.SelectedIndexChanged
        ' If no row is selected, the failing lines are skipped and those boxes keep their
        ' previous text. Null values are shown as blank.
        On Error Resume Next
        DRV = CBComputer.SelectedItem
        G_SHANTISTART1.Text = Convert.ToString(DRV.Item("g_shantistart1"))
        G_SHANTISTART2.Text = Convert.ToString(DRV.Item("g_shantistart2"))
        G_SHANTISTART3.Text = Convert.ToString(DRV.Item("g_shantistart3"))
        G_SHANTISTART4.Text = Convert.ToString(DRV.Item("g_shantistart4"))
        G_SHANTIW1.Text = Convert.ToString(DRV.Item("g_shantiw1"))
        G_SHANTIW2.Text = Convert.ToString(DRV.Item("g_shantiw2"))
        G_SHANTIW3.Text = Convert.ToString(DRV.Item("g_shantiw3"))
        G_SHANTIW4.Text = Convert.ToString(DRV.Item("g_shantiw4"))
        G_SHANTIW5.Text = Convert.ToString(DRV.Item("g_shantiw5"))
        G_SHANTIW6.Text = Convert.ToString(DRV.Item("g_shantiw6"))
        G_SHANTIW7.Text = Convert.ToString(DRV.Item("g_shantiw7"))
        G_SHANTIW8.Text = Convert.ToString(DRV.Item("g_shantiw8"))
        G_FONT7.Text = Convert.ToString(DRV.Item("g_font7"))
        G_FONT8.Text = Convert.ToString(DRV.Item("g_font8"))
        G_FONT9.Text = Convert.ToString(DRV.Item("g_font9"))
        G_FONT10.Text = Convert.ToString(DRV.Item("g_font10"))
        G_SHANTIQTY.Text = Convert.ToString(DRV.Item("g_shantiqty"))
        G_SHANTIRATE.Text = Convert.ToString(DRV.Item("g_shantirate"))
        G_SHANTIAMT.Text = Convert.ToString(DRV.Item("g_shantiamt"))
        DESCRIPTION.Text = Convert.ToString(DRV.Item("description"))
    End Sub
    Private Sub ButtonUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonUpdate.Click

        ' Val reads the leading number of each box, so "12abc" gives 12 and "" gives 0. The row is
        ' found by CBComputer.Text, the shown name. Text that matches no row changes nothing, and
        ' the success message still appears.
        SQL = "update wellario set g_shantistart1=" & Val(G_SHANTISTART1.Text) & ",g_shantistart2=" & Val(G_SHANTISTART2.Text) & ",g_shantistart3=" & Val(G_SHANTISTART3.Text) & ",g_shantistart4=" & Val(G_SHANTISTART4.Text) & ",g_shantiw1=" & Val(G_SHANTIW1.Text) & "," & _
        "g_shantiw2=" & Val(G_SHANTIW2.Text) & ",g_shantiw3=" & Val(G_SHANTIW3.Text) & ",g_shantiw4=" & Val(G_SHANTIW4.Text) & ",g_shantiw5=" & Val(G_SHANTIW5.Text) & ",g_shantiw6=" & Val(G_SHANTIW6.Text) & _
        ",g_shantiw7=" & Val(G_SHANTIW7.Text) & ",g_shantiw8=" & Val(G_SHANTIW8.Text) & ",g_shantiqty=" & Val(G_SHANTIQTY.Text) & ",g_shantirate=" & Val(G_SHANTIRATE.Text) & ",g_shantiamt=" & Val(G_SHANTIAMT.Text) & ",g_font7=" & Val(G_FONT7.Text) & ",g_font8=" & Val(G_FONT8.Text) & "" & _
        ",g_font9=" & Val(G_FONT9.Text) & ",g_font10=" & Val(G_FONT10.Text) & ",description='" & Replace(DESCRIPTION.Text, "'", "''") & "' where computername='" & Replace(CBComputer.Text, "'", "''") & "'"

        ExecuteSQL(SQL, 0, 999999999, "org")
        MsgBox("Changes Updated Successfully")
    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Both No and Cancel end the add, because only Yes goes on.
        If NewComputerName.Text = "" Then        Exit Sub
        If MsgBox("are you sure to add " & NewComputerName.Text & " to the list", MsgBoxStyle.YesNoCancel Or MsgBoxStyle.Question, NewComputerName.Text) <> MsgBoxResult.Yes Then        Exit Sub
        ' The insert has no column list, so it depends on wellario's column order matching this
        ' select list, starting with the name and the fixed description. If the name already
        ' exists nothing is inserted, but the message still appears.
        SQL = "if not exists(select * from wellario where computername='" & Replace(NewComputerName.Text, "'", "''") & "') insert into wellario " & _
         " select top 1 '" & Replace(NewComputerName.Text, "'", "''") & "','epson lq310',G_SHANTISTART1,G_SHANTISTART2,G_SHANTISTART3,G_SHANTIW1,G_SHANTIW2,G_SHANTIW3,G_SHANTIW4,G_SHANTIW5,G_SHANTIW6,G_SHANTIW7,G_SHANTIQTY,G_SHANTIRATE,G_SHANTIAMT,G_FONT7,G_FONT8,G_FONT9,G_SHANTISTART4,G_FONT10,G_SHANTIW8  from wellario"

        ExecuteSQL(SQL, 0, 999999999, "org")
        ' The list is rebuilt so the new name appears. LOADCB then selects this computer again
        ' rather than the new one.
        LOADCB()
        MsgBox("D o n e")
    End Sub
    Private Sub ButtonClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClose.Click
        Me.Close()
    End Sub
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If MsgBox("Are you sure to delete the Computer " & CBComputer.Text, MsgBoxStyle.YesNoCancel Or MsgBoxStyle.Exclamation Or MsgBoxStyle.Critical, CBComputer.Text) <> MsgBoxResult.Yes Then        Exit Sub
        DRV = CBComputer.SelectedItem
        ' The delete keys on the selected row's ctrlno, not on the shown name.
        SQL = "delete from wellario where ctrlno=" & DRV.Item("ctrlno")
        ExecuteSQL(SQL, 0, 999999999, "org")
        MsgBox("Selected computer deleted successfully")
        ' The list is rebuilt and this computer is selected again.
        LOADCB()
    End Sub


End Class
