' Renumbers and deletes rows for one outlet over the date range held by ActiveDPNet1. Load fills
' two outlet combo boxes from queries into the shared DataSet. It then restores the saved
' selection of the first combo, and only after that do selection changes get stored. Each renumber
' button checks the range's end date, then runs a stored procedure built from the outlet code, the
' two dates, a starting number and two checkbox states. The delete button runs two batched delete
' pairs against kithist and kithist1, and every outcome is shown in a message box.
Option Strict Off
Option Explicit On
Imports JalroDex.PowerFul
Imports JalroDex
Public Class Frm_KitRenumbering
    Dim SQL, SQL1 As String
    Dim DS As New DataSet
    Dim DRV As DataRowView
    Dim T_Company, T_FY As Integer
    Friend M_Company, M_FY As Integer
    ''' <summary>
    ''' Started stays False until Load has bound ComboBox1, so SelectedIndexChanged events raised
    ''' during binding do not overwrite the stored selection.
    ''' </summary>
    Dim Started, Initializing1, Initializing2 As Boolean
    Dim m_Stop As Boolean
    Dim Processing As Boolean
    Private Sub ButtonClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClose.Click
        Close()

    End Sub
   
    Private Sub Frm_KitRenumbering_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        WindowState = FormWindowState.Maximized
    End Sub

    Private Sub Frm_KitRenumbering_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    Private Sub Frm_KitRenumbering_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Reads the index that ComboBox1_SelectedIndexChanged stored under slot 1 for this form; a
        ' negative value skips restoring it.
        Dim OutType As Integer = GetCatelog(Me, 1, 0)
        ' Only outlets of type 1 on which the current user holds permission 'Y' for service 11 are
        ' listed; the user number is concatenated into the text.
        SQL = "select * from co_rest_ol where ocode in (select outlet from servicepermission where userno=" & User.Number & " and outlettype=1 and permission='Y' and serviceno=11)"
        ExecuteSQLDs(DS, SQL, "ol", 10000000, 0, "org")
        With ComboBox1
            .DataSource = DS.Tables("ol")
            .DisplayMember = "olname"
            .ValueMember = "ocode"
        End With
        SQL = "select * from phoutlet order by name"
        ExecuteSQLDs(DS, SQL, "olb", 10000000, 0, "org")
        With ComboBoxOutletsB
            .DataSource = DS.Tables("olb")
            .DisplayMember = "name"
            .ValueMember = "outlet"
        End With
        Started = True
        If OutType >= 0 Then
            ' Guards against a stale stored index, e.g. 5 saved while only 3 outlets now load,
            ' which keeps the default selection.
            If OutType < ComboBox1.Items.Count Then ComboBox1.SelectedIndex = OutType
        End If
    End Sub


    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        If Not Started Then Exit Sub
        ' Stores the chosen index under slot 1 so the next Load reselects it.
        SetCatelog(Me, 1, ComboBox1.SelectedIndex, "NIL")
    End Sub

    Private Sub ButtonRenumber_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRenumber.Click
        ' A day difference of zero means DP2 is today; yearly numbering (Daily unchecked) up to
        ' today is refused unless Change Current is checked.
        If DateDiff(DateInterval.Day, ActiveDPNet1.DP2.Value, Now) = 0 Then
            If CheckBoxDaily.CheckState = CheckState.Unchecked And CheckBoxChangeCurrent.CheckState = CheckState.Unchecked Then
                MsgBox("You have selected Yearly numbering upto current date..." & Chr(13) & "You must check the 'Change the Current' checkbox", MsgBoxStyle.OkOnly)
                Exit Sub
            End If
        End If
        Try
            DRV = ComboBox1.SelectedItem
            ' Each CheckState concatenates as its number (0 or 1). Str(Val(...)) turns text such
            ' as "12abc" into " 12" and non-numeric text into " 0".
            SQL = "exec spchnno " & DRV("ocode") & ",'" & FormatDate(ActiveDPNet1.DP1.Value, "dd MMM yyyy") & "','" & FormatDate(ActiveDPNet1.DP2.Value, "dd MMM yyyy") & "'," & Str(Val(TbNumber1.Text)) & "," & CheckBoxDaily.CheckState & "," & CheckBoxChangeCurrent.CheckState
            ExecuteSQL(SQL, 0, 999999999, "org")
            MsgBox("P r o c e s s   C o m p l e t e d   S u c c e s s f u l l y", MsgBoxStyle.Information, "Renumbering")
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub ButtonDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDelete.Click
        ' The shared g_outlet is set from the selected outlet before the deletes.
        g_outlet = ComboBox1.SelectedValue
        Try
            ' One batch with two statements: kithist rows go first, because their subquery finds
            ' bno values through the kithist1 rows (pmode 6, in range) that the second statement
            ' then removes. Comparing day counts from 1/1/90 ignores the time of day in txndt.
            SQL = "delete from kithist where bno in (select bno from kithist1 where outlet = " & CStr(g_outlet) & " and pmode=6 and datediff(d,'1/1/90',txndt) between datediff(d,'1/1/90','" & FormatDate(ActiveDPNet1.DP1.Value, "dd MMM yyyy") & "') and datediff(d,'1/1/90','" & FormatDate(ActiveDPNet1.DP2.Value, "dd MMM yyyy") & "')) delete from kithist1 where pmode=6 and datediff(d,'1/1/90',txndt) between datediff(d,'1/1/90','" & FormatDate(ActiveDPNet1.DP1.Value, "dd MMM yyyy") & "') and datediff(d,'1/1/90','" & FormatDate(ActiveDPNet1.DP2.Value, "dd MMM yyyy") & "') and outlet = " & ComboBox1.SelectedValue
            ExecuteSQL(SQL, 0, 999999999, "org")
            ' Same ordered pair for pmode 2 rows whose split is 'F'.
            SQL = "delete from kithist where bno in (select bno from kithist1 where outlet = " & CStr(g_outlet) & " and pmode=2 and split='F' and datediff(d,'1/1/90',txndt) between datediff(d,'1/1/90','" & FormatDate(ActiveDPNet1.DP1.Value, "dd MMM yyyy") & "') and datediff(d,'1/1/90','" & FormatDate(ActiveDPNet1.DP2.Value, "dd MMM yyyy") & "')) delete from kithist1 where pmode=2 and split='F' and datediff(d,'1/1/90',txndt) between datediff(d,'1/1/90','" & FormatDate(ActiveDPNet1.DP1.Value, "dd MMM yyyy") & "') and datediff(d,'1/1/90','" & FormatDate(ActiveDPNet1.DP2.Value, "dd MMM yyyy") & "') and outlet = " & ComboBox1.SelectedValue
            ExecuteSQL(SQL, 0, 999999999, "org")
            MsgBox("P r o c e s s   C o m p l e t e d   S u c c e s s f u l l y", MsgBoxStyle.Information, "Deleted")
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Frm_BatchPosting opens only if PWCheck1 passes.
        If Not PWCheck1(1, 0, 0, 0) Then Exit Sub
        LoadForm(Frm_BatchPosting)
    End Sub

    Private Sub ButtonRenumberB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRenumberB.Click
        ' Mirrors ButtonRenumber_Click with the B controls, spchnnob and the "outlet" column, and
        ' shares the same date range.
        If DateDiff(DateInterval.Day, ActiveDPNet1.DP2.Value, Now) = 0 Then
            If CheckBoxDailyB.CheckState = CheckState.Unchecked And CheckBoxChangeCurrentB.CheckState = CheckState.Unchecked Then
                MsgBox("You have selected Yearly numbering upto current date..." & Chr(13) & "You must check the 'Change the Current' checkbox", MsgBoxStyle.OkOnly)
                Exit Sub
            End If
        End If
        Try
            DRV = ComboBoxOutletsB.SelectedItem
            SQL = "exec spchnnob " & DRV("outlet") & ",'" & FormatDate(ActiveDPNet1.DP1.Value, "dd MMM yyyy") & "','" & FormatDate(ActiveDPNet1.DP2.Value, "dd MMM yyyy") & "'," & Str(Val(TBNumberB.Text)) & "," & CheckBoxDailyB.CheckState & "," & CheckBoxChangeCurrentB.CheckState
            ExecuteSQL(SQL, 0, 999999999, "org")
            MsgBox("P r o c e s s   C o m p l e t e d   S u c c e s s f u l l y", MsgBoxStyle.Information, "Renumbering")
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
End Class
