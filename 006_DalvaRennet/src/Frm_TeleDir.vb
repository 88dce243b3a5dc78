' Maintains a telephone directory table (teledir) through a list control and seven text boxes.
' FillBox loads the list, either every row or a search on the text in TBS. Choosing a row in the
' list copies its id into ID and its columns into the boxes. New, Edit, Save, Update and Cancel
' switch the boxes between locked and editable and enable only the buttons that fit that state.
' Save and Update write with SQL built from the box text, reload the list and finish through
' BT_Cancel_Click. Option Compare Text makes the string comparisons below ignore case.
Option Compare Text
Imports JalroDex.PowerFunctions
Imports JalroDex.Pdfgenerator
Imports System.Windows.Forms
Imports System.ComponentModel
Imports System.Net.Mail
Imports System.Drawing
Imports System.IO.Compression
Imports System.Net.NetworkInformation
Imports System.Data.OleDb
Imports System.Data.Common
Imports System.Data
Imports Microsoft.VisualBasic.PowerPacks.Printing.Compatibility.VB6
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Imports System.Xml.Serialization
Imports System.Net.Mime.MediaTypeNames
Public Class Frm_TeleDir
    ''' <summary>
    ''' Id of the row last copied into the boxes by PbList1_TextChanged1; BT_Update_Click and
    ''' ButtonDelete_Click both act on this row.
    ''' </summary>
    Dim ID As Long
    ''' <summary>
    ''' Activating is True only while Load runs the first FillBox, so TeleIndx_Activated skips its
    ''' work during that time.
    ''' </summary>
    Dim Changing, Activating As Boolean
    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        Me.DoubleBuffered = True
        Me.SetStyle(ControlStyles.OptimizedDoubleBuffer, True)
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint, True)
        ' Add any initialization after the InitializeComponent() call.
    End Sub
    ''' <summary>
    ''' Doubles each single quote so the text can sit inside a quoted SQL literal, e.g. O'Neil
    ''' becomes O''Neil.
    ''' </summary>
    Private Function SqlText(ByVal s As String) As String
        Return Replace(s, "'", "''")
    End Function
    Private Sub Btn_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Exit.Click
        Me.Dispose()
    End Sub
    ''' <summary>
    ''' opt 0 lists every row, with null columns turned into empty strings in SQL and ordered by
    ''' name; any other value searches the TBS text. Errors are shown in a message box, and Changing
    ''' is cleared on both paths.
    ''' </summary>
    Sub FillBox(Optional ByVal opt As Integer = 0)
        Dim ds As New DataSet
        Dim sql As String
        Changing = True
        Try
            If opt = 0 Then
                sql = "select isnull(name,'') name,id,isnull(add1,'') add1 ," & _
                        " isnull(add2,'') add2, isnull(city,'') city, isnull(email,'') email ," & _
                        " isnull(phone1,'') phone1, isnull(phone2,'') phone2 from teledir order by name"
            Else
                ' UNION drops duplicate rows, so a contact whose name and city both contain the
                ' text is listed once; SELECT * here does not replace nulls, unlike the opt 0
                ' query.
                sql = "select * from teledir where name like '%" & SqlText(TBS.Text) & "%' union "
                sql = sql & " select * from teledir where add1 like '%" & SqlText(TBS.Text) & "%' union "
                sql = sql & " select * from teledir where add2 like '%" & SqlText(TBS.Text) & "%' union "
                sql = sql & " select * from teledir where city like '%" & SqlText(TBS.Text) & "%' union "
                sql = sql & " select * from teledir where phone1 like '%" & SqlText(TBS.Text) & "%' union "
                sql = sql & " select * from teledir where email like '%" & SqlText(TBS.Text) & "%' union "
                ' This ORDER BY sorts the result of the whole union, not only the last SELECT.
                sql = sql & " select * from teledir where phone2 like '%" & SqlText(TBS.Text) & "%' order by name"
            End If
            PbList1.SQL = sql
            PbList1.CNSTR = CnString
            PbList1.DPMember = "Name"
            PbList1.VALMember = "ID"
            PbList1.GetData()
            PbList1.Focus()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Changing = False
    End Sub
    Private Sub TeleIndx_Activated(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Activated
        ' Skips the work while Load is still filling the list; otherwise it runs on every
        ' activation.
        If Activating Then Exit Sub
        Me.WindowState = FormWindowState.Maximized
        Me.StartPosition = FormStartPosition.CenterParent
    End Sub
    Private Sub BT_Edit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BT_Edit.Click
        ' ULTA(0) flips the boxes, so this makes them editable only if they were locked at this
        ' point.
        ULTA(0)
        BT_New.Enabled = False
        BT_Edit.Enabled = False
        BT_Save.Enabled = False
        BT_Cancel.Enabled = True
        BT_Update.Enabled = True
        TbNumber1.Focus()
    End Sub
    ''' <summary>
    ''' CNT 0 flips all seven boxes between locked and editable; a box that becomes editable turns
    ''' white and a box that becomes locked turns yellow. Any other CNT forces all seven to locked
    ''' and yellow whatever their state.
    ''' </summary>
    Sub ULTA(Optional ByVal CNT As Integer = 0)
        If CNT = 0 Then
            If TbNumber1.ReadOnly Then
                TbNumber1.BackColor = Color.White
                TbNumber2.BackColor = Color.White
                TbNumber3.BackColor = Color.White
                TbNumber4.BackColor = Color.White
                TbNumber5.BackColor = Color.White
                TbNumber6.BackColor = Color.White
                TbNumber7.BackColor = Color.White
            Else
                TbNumber1.BackColor = Color.Yellow
                TbNumber2.BackColor = Color.Yellow
                TbNumber3.BackColor = Color.Yellow
                TbNumber4.BackColor = Color.Yellow
                TbNumber5.BackColor = Color.Yellow
                TbNumber6.BackColor = Color.Yellow
                TbNumber7.BackColor = Color.Yellow
            End If
            TbNumber1.ReadOnly = Not TbNumber1.ReadOnly
            TbNumber2.ReadOnly = Not TbNumber2.ReadOnly
            TbNumber3.ReadOnly = Not TbNumber3.ReadOnly
            TbNumber4.ReadOnly = Not TbNumber4.ReadOnly
            TbNumber5.ReadOnly = Not TbNumber5.ReadOnly
            TbNumber6.ReadOnly = Not TbNumber6.ReadOnly
            TbNumber7.ReadOnly = Not TbNumber7.ReadOnly
            Exit Sub
        End If
        TbNumber1.BackColor = Color.Yellow
        TbNumber2.BackColor = Color.Yellow
        TbNumber3.BackColor = Color.Yellow
        TbNumber4.BackColor = Color.Yellow
        TbNumber5.BackColor = Color.Yellow
        TbNumber6.BackColor = Color.Yellow
        TbNumber7.BackColor = Color.Yellow
        TbNumber1.ReadOnly = True
        TbNumber2.ReadOnly = True
        TbNumber3.ReadOnly = True
        TbNumber4.ReadOnly = True
        TbNumber5.ReadOnly = True
        TbNumber6.ReadOnly = True
        TbNumber7.ReadOnly = True
    End Sub
    Private Sub BT_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BT_Cancel.Click
        ' Always locks the boxes and restores browse mode; the box text stays as typed. Update and
        ' Save end through this method, and Escape on the form calls it too.
        ULTA(1)
        BT_Edit.Enabled = True
        BT_Update.Enabled = False
        BT_New.Enabled = True
        BT_Save.Enabled = False
        BT_Cancel.Enabled = False
        PbList1.Focus()
    End Sub
    Private Sub BT_Update_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BT_Update.Click
        Dim x, sql As String
        Try
            x = TbNumber1.Text
            x = x & TbNumber2.Text
            x = x & TbNumber3.Text
            x = x & TbNumber4.Text
            x = x & TbNumber5.Text
            x = x & TbNumber6.Text
            x = x & TbNumber7.Text
            ' Boxes map in order to name, add1, add2, city, phone1, phone2 and email, the same
            ' order used by BT_Save_Click and PbList1_TextChanged1.
            sql = "update teledir set name='" & SqlText(TbNumber1.Text) & "',add1='" & SqlText(TbNumber2.Text) & "',add2='" & SqlText(TbNumber3.Text) & "',city='" & SqlText(TbNumber4.Text) & "',phone1='" & SqlText(TbNumber5.Text) & "',phone2='" & SqlText(TbNumber6.Text) & "',email='" & SqlText(TbNumber7.Text)
            sql = sql & "' where id=" & ID
            ExecuteSQL(sql, 0, 999999999, "org")
            ' The list is reloaded and the saved name is put in txtSelection before the boxes are
            ' locked.
            FillBox()
            PbList1.txtSelection.Text = TbNumber1.Text
            BT_Cancel_Click(sender, e)
        Catch ex As Exception
            ' On failure the form stays in edit mode so the user can correct the text and try
            ' again.
            MsgBox(ex.Message)
            TbNumber2.Focus()
        End Try
    End Sub
    Private Sub TeleIndx_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape
                BT_Cancel_Click(sender, e)
        End Select
    End Sub
    Private Sub BT_New_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BT_New.Click
        BT_New.Enabled = False
        BT_Edit.Enabled = False
        BT_Save.Enabled = True
        BT_Cancel.Enabled = True
        BT_Update.Enabled = False

        ' Clears the boxes before ULTA flips them to editable, so the row last shown is not
        ' carried into the new entry.
        TbNumber1.Text = ""
        TbNumber2.Text = ""
        TbNumber3.Text = ""
        TbNumber4.Text = ""
        TbNumber5.Text = ""
        TbNumber6.Text = ""
        TbNumber7.Text = ""
        ULTA()
        TbNumber1.Focus()
    End Sub

    Private Sub BT_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BT_Save.Click
        Dim x As String

        Try
            ' Name (box 1) and phone1 (box 5) must be filled in; the other five columns may be
            ' empty strings.
            If TbNumber1.Text = "" Or TbNumber5.Text = "" Then
                MsgBox("EMPTY FIELD IN BOX 1,5NOT ALLOWED")
                Exit Sub
            End If
            x = "insert into teledir (name,add1,add2,city,phone1,phone2,email)"
            x = x & " values ('" & SqlText(TbNumber1.Text) & "','" & SqlText(TbNumber2.Text) & "','" & SqlText(TbNumber3.Text) & "','" & SqlText(TbNumber4.Text) & "','" & SqlText(TbNumber5.Text) & "','" & SqlText(TbNumber6.Text) & "','" & SqlText(TbNumber7.Text) & "')"
            ExecuteSQL(x, 0, 999999999, "org")
            FillBox()
            PbList1.txtSelection.Text = TbNumber1.Text
            BT_Cancel_Click(sender, e)
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
        End Try
    End Sub
    Private Sub Frm_TeleDir_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        ' Delete is offered only when User.Name is SUPERVISOR, in any case because of Option
        ' Compare Text, and User.Number is 1.
        ButtonDelete.Visible = User.Name = "SUPERVISOR" And User.Number = 1
        Activating = True
        FillBox()
        Activating = False
        Me.ActiveControl = PbList1
        PbList1.Focus()
    End Sub

    Private Sub TbNumber1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TbNumber1.KeyDown
        ' Enter moves forward through boxes 1 to 7, and Escape in boxes 2 to 7 moves back one box.
        If e.KeyCode = Keys.Enter Then TbNumber2.Focus()
    End Sub

    Private Sub TbNumber2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TbNumber2.KeyDown
        If e.KeyCode = Keys.Enter Then TbNumber3.Focus()
        If e.KeyCode = Keys.Escape Then TbNumber1.Focus()
    End Sub

    Private Sub TbNumber3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TbNumber3.KeyDown
        If e.KeyCode = Keys.Enter Then TbNumber4.Focus()
        If e.KeyCode = Keys.Escape Then TbNumber2.Focus()
    End Sub

    Private Sub TbNumber4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TbNumber4.KeyDown
        If e.KeyCode = Keys.Enter Then TbNumber5.Focus()
        If e.KeyCode = Keys.Escape Then TbNumber3.Focus()
    End Sub

    Private Sub TbNumber5_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TbNumber5.KeyDown
        If e.KeyCode = Keys.Enter Then TbNumber6.Focus()
        If e.KeyCode = Keys.Escape Then TbNumber4.Focus()
    End Sub

    Private Sub TbNumber6_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TbNumber6.KeyDown
        If e.KeyCode = Keys.Enter Then TbNumber7.Focus()
        If e.KeyCode = Keys.Escape Then TbNumber5.Focus()
    End Sub

    Private Sub TbNumber7_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TbNumber7.KeyDown
        ' The Else belongs to the inner If, so Enter goes to Update while editing and to Save
        ' otherwise.
        If e.KeyCode = Keys.Enter Then If BT_Update.Enabled = True Then BT_Update.Focus() Else BT_Save.Focus()
        If e.KeyCode = Keys.Escape Then TbNumber6.Focus()
    End Sub

    Private Sub ButtonSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSearch.Click
        ' Search and Enter in TBS run the filtered query; Reset reloads every row.
        FillBox(1)
    End Sub

    Private Sub ButtonReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonReset.Click
        FillBox()
    End Sub

    Private Sub TBS_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBS.KeyDown
        If e.KeyCode = Keys.Enter Then FillBox(1)
    End Sub

    Private Sub TBS_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TBS.TextChanged

    End Sub

    Private Sub PbList1_KeyDown1(ByRef sender As Object, ByRef e As System.Windows.Forms.KeyEventArgs) Handles PbList1.KeyDown1
        ' Enter in the list starts an edit only in browse mode, when BT_Edit is enabled.
        If e.KeyCode = Keys.Enter AndAlso BT_Edit.Enabled Then BT_Edit_Click(sender, e)
    End Sub

    Private Sub PbList1_TextChanged1(ByRef sender As Object, ByRef e As System.EventArgs) Handles PbList1.TextChanged1
        ' On Error Resume Next skips any failing line, so a missing column leaves that box
        ' unchanged and the rest are still filled.
        On Error Resume Next
        PbList1.RefreshDRV()
        If IsNothing(PbList1.DRV) Then Exit Sub
        ' ID is set first so that Update and Delete act on the row now shown.
        ID = PbList1.DRV("id")
        TbNumber1.Text = GiveNull(PbList1.DRV("name"), "", 0)
        TbNumber2.Text = GiveNull(PbList1.DRV("add1"), "", 0)
        TbNumber3.Text = GiveNull(PbList1.DRV("add2"), "", 0)
        TbNumber4.Text = GiveNull(PbList1.DRV("city"), "", 0)
        TbNumber5.Text = GiveNull(PbList1.DRV("phone1"), "", 0)
        TbNumber6.Text = GiveNull(PbList1.DRV("phone2"), "", 0)
        TbNumber7.Text = GiveNull(PbList1.DRV("email"), "", 0)
    End Sub

    Private Sub PbList1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PbList1.Load

    End Sub

    Private Sub ButtonDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDelete.Click
        ExecuteSQL("delete from teledir where id=" & ID, 0, 999999999, "org")
        ' The index is saved before reloading so the selection stays in place. Deleting index 3 of
        ' 10 leaves 9 rows and selects the row that followed it. Deleting the last row, index 9,
        ' fails the Count > i test, so no index is set.
        Dim i As Integer = PbList1.LSTWords.SelectedIndex
        FillBox()
        If PbList1.LSTWords.Items.Count > i Then PbList1.LSTWords.SelectedIndex = i
        PbList1.LSTWords.Focus()
    End Sub
End Class
