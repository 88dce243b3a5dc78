' Cancels the banquet registration identified by G_BnqCtrlno. Load reads the banquet row, the sum
' of its advances and its function and master rows, shows them, and fills the GL account list only
' when G_FinAccount is 1 (otherwise a free-text box is shown). Update requires a reason, reads the
' selected tab index, and collects GL details only from tab 1. It then passes everything to stored
' procedure sptbbqc, refreshes the registration grid and closes. Key handlers chain focus from GL
' field to reason to the update button.
Option Compare Text
Public Class Frm_BNQCancel
    Dim Started As Boolean
    Dim SQL, SQL1, SQL2 As String
    Dim DRV As DataRowView
    Dim DS As New DataSet
    Dim M_Temp, M_Temp2 As String
    Dim Temp1 As String
    Dim MinPax As Integer
    Dim m_Company, m_FY, m_BNQCtrlno As Integer
    Dim m_TotalAdvance As Decimal
    Dim VEG As Short
    Dim BNQNo As Integer
    Dim RS, RS1 As DataRow
    Dim RS3, RS4, RS5 As DataRow
    Dim CB As Integer
    Dim DR As DataRow
    Private Sub Frm_BNQCancel_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        MyBase.Dispose()

    End Sub

    Private Sub Frm_BNQCancel_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' RS must be loaded first, because the function and master queries below read its ftype
        ' and bnqno columns.
        RS = GetDR("select * from banquet where ctrlno=" & G_BnqCtrlno)
        RS1 = GetDR("select sum(amount) advance from banqadv where bnqctrlno=" & G_BnqCtrlno)
        RS3 = GetDR("select * from banqfunction where ctrlno=" & RS!ftype)
        RS4 = GetDR("select * from banqmaster where bnqno=" & RS!bnqno)
        Label1.Text = "Reg.No " & G_BnqCtrlno & " Name : " & RS!name
        Label2.Text = "Function Date : " & FormatDate(RS!sdof, "dd/MM/yy HH:mm ampm") & " Function : " & RS3!name
        ' The financial year comes from the master row's company and the current time, and it
        ' filters the GL account list.
        m_FY = GetFY(RS4!company, Now)
        If G_FinAccount = 1 Then
            ExecuteSQLDs(DS, "select * from glprimld where fy=" & m_FY & " order by cgp_desc", "gl")
            With ComboBoxGL
                .DataSource = DS.Tables("gl")
                .DisplayMember = "cgp_desc"
                .ValueMember = "cgp_actno"
            End With
            ComboBoxGL.Visible = True
            TBGLText.Visible = False
        Else
            ComboBoxGL.Visible = False
            TBGLText.Visible = True
        End If
        LAdvance.Text = Format(GiveNull(RS1!advance, 0), "#0.00")
        ActiveControl = TBReason
    End Sub

    Private Sub ButtonUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonUpdate.Click
        Dim ocb As Integer
        Dim ogltext, ogltype, ogl As String
        ogltext = "" : ogl = "" : ogltype = ""
        If TBReason.Text = "" Then
            MsgBox("You should give a valid reason for cancellation")
            Exit Sub
        End If
        ' The tab index is sent as the second parameter; on tab 0 the GL account, text and type
        ' all stay empty strings.
        ocb = TabControl1.SelectedIndex
        If ocb = 1 Then
            If G_FinAccount = 1 Then
                ogltext = ComboBoxGL.Text
                ogl = ComboBoxGL.SelectedValue
                ogltype = ""
            Else
                ogltext = TBGLText.Text
            End If
        End If
        ' The parameters are control number, tab index, account, account text, type (always empty)
        ' and reason, with quotes doubled so that guest's becomes 'guest''s'.
        Dim P As String = G_BnqCtrlno & "," & ocb & ",'" & Replace(ogl, "'", "''") & "','" & Replace(ogltext, "'", "''") & "','" & Replace(ogltype, "'", "''") & "','" & Replace(TBReason.Text, "'", "''") & "'"
        ExecuteSQL("exec sptbbqc " & P)
        ' The registration grid is refreshed before closing so that it reflects the cancellation.
        Frm_BnqReg.UpDateDGV()
        Me.Close()
    End Sub
    Private Sub TabControl1_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles TabControl1.DrawItem
        TabHeader(sender, e, Me.TabControl1)
    End Sub

    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        If TabControl1.SelectedIndex = 0 Then
            TBReason.Focus()
        Else
            If G_FinAccount = 1 Then
                ComboBoxGL.Focus()
            Else
                TBGLText.Focus()
            End If
        End If
    End Sub

    Private Sub ComboBoxGL_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxGL.KeyDown
        If e.KeyCode = Keys.Enter Then
            TBReason.Focus()
        End If
    End Sub

    Private Sub TBGLText_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBGLText.KeyDown
        If e.KeyCode = Keys.Enter Then
            TBReason.Focus()
        End If
    End Sub

    Private Sub TBReason_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBReason.KeyDown
        If e.KeyCode = Keys.Enter Then
            ButtonUpdate.Focus()
        End If
        ' Escape returns focus to the GL field only while tab 1 is selected.
        If e.KeyCode = Keys.Escape Then
            If TabControl1.SelectedIndex = 1 Then
                If G_FinAccount = 1 Then
                    ComboBoxGL.Focus()
                Else
                    TBGLText.Focus()
                End If
            End If
        End If
    End Sub
End Class
