' Handles main-form menu and toolbar clicks that open SUBGL, rewrite, Tally, bills-receivable and
' tax-number forms. All handlers but one first call PWCheck with a numeric code and leave when it
' returns False. Most forms are opened through LoadForm; the tax-number form is shown modally.
Imports DalvaRen.net.ModuleJALLELIN
Imports System.Data.SqlClient
Imports System.Data.DataTable
Imports DalvaRen.net.Module1
Imports System.Globalization.CultureInfo

Partial Public Class RMSMain
    Inherits System.Windows.Forms.Form

    Private Sub AutoReverseSUBGLOnAccountEntriesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AutoReverseSUBGLOnAccountEntriesToolStripMenuItem.Click
        If Not PWCheck(41, 0, 0, "None", 0) Then Exit Sub


        ' G_AgeWise is reset to 0 before the form opens, as in the revival handler.
        G_AgeWise = 0
        LoadForm(Frm_SUBGL_Reversal)
    End Sub

    Private Sub SUBGLOnAccountEntriesRevivalToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SUBGLOnAccountEntriesRevivalToolStripMenuItem.Click
        If Not PWCheck(41, 0, 0, "None", 0) Then Exit Sub

        G_AgeWise = 0
        LoadForm(Frm_SUBGL_Revival)
    End Sub

    Private Sub tsbrewrite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbrewrite.Click
        If Not PWCheck(103, 0, 0, "None", 0) Then Exit Sub

        LoadForm(Frm_Rewrite)
    End Sub

    ''' <summary>
    ''' This handler has no PWCheck call, so the form opens for any user who can click the button.
    ''' </summary>
    Private Sub ToolStripButton13_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton13.Click
        LoadForm(Frm_TallyNew)
    End Sub

    Private Sub DBillsReceivableDueLetterPrintingToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles DBillsReceivableDueLetterPrintingToolStripMenuItem.Click
        If Not PWCheck(841, 0, 0, "None", 0) Then Exit Sub

        LoadForm(Frm_BR)
    End Sub

    Private Sub TAXNosUpdateToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles TAXNosUpdateToolStripMenuItem.Click
        If Not PWCheck(24, 0, 0, "None", 0) Then Exit Sub
        ' ShowDialog blocks this handler until Frm_LIC closes, unlike the LoadForm calls above.
        Frm_LIC.ShowDialog()
    End Sub


End Class
