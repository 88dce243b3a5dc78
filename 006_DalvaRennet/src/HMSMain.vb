' Handles the main window's lifecycle. Activating it hides the database form, maximizes the
' window, refreshes the cash box user in CBUser and sets menu visibility from settings and a
' permission check. Gaining focus rebuilds the title, which includes CBUser when cash boxes are
' enabled. Closing asks for confirmation unless G_Exit is set, records the logout and ends the
' process.
Imports System.Math
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports System.IO.File
Imports Microsoft.VisualBasic.DateAndTime
Imports JalroDex.Xtreme
Imports CrystalDecisions.Shared

Partial Public Class HMSMain
    Inherits System.Windows.Forms.Form


    Private Sub HMSMain_Activated(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Activated

        Frm_Database.Hide()
        Me.WindowState = FormWindowState.Maximized
        Me.BringToFront()

        CashBoxSTATUS()
        Me.RoomSectionManagerToolStripMenuItem1.Visible = RSSETTING("roomsection")
        Me.RoomSectionManagerToolStripMenuItem.Visible = RSSETTING("roomsection")
        ExportToTallyToolStripMenuItem.Visible = P_TALLY And PWCheck1(307, 0, 0, 0)

    End Sub
    ''' <summary>
    ''' CBUser is only updated when G_CashBox is 1; otherwise it keeps its previous value.
    ''' </summary>
    Sub CashBoxSTATUS()
        If G_CashBox = 1 Then
            ' Quotes in the computer name are doubled so it fits in the SQL literal, and only rows
            ' whose status is not 'N' count as an open box.
            Dim DR1 As DataRow = GetDR("select * from cashboxuser where computername='" & Strings.Replace(ThisComputerName, "'", "''") & "'  and status<>'N'", 0, 1000000)
            If IsNothing(DR1) Then
                CBUser = "Not Opened"
            Else
                CBUser = DR1("usernm")
            End If

        End If

    End Sub
    Private Sub HMSMain_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        Me.Timer3.Stop()
        DeleteTempFiles()
        If Not G_Exit Then
            Dim dd As MsgBoxResult = MsgBox("Are Sure", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Exit Application")
            ' Answering No cancels the close before the logout is recorded.
            If dd = MsgBoxResult.No Then
                e.Cancel = True
                Exit Sub
            End If
        End If

        ExecuteSQL("exec spupdusr ' ','" & Strings.Replace(G_Version, "'", "''") & "',1," & User.Number & ",0,'','" & Strings.Replace(ThisComputerName, "'", "''") & "'", 0, 999999999, "org")

        Me.NotifyIcon1.Visible = False
        Me.NotifyIcon1.Dispose()
        Application.DoEvents()
        Call MyBase.Dispose()
        End


    End Sub

    Private Sub HMSMain_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.GotFocus
        Me.WindowState = FormWindowState.Maximized

        ' IIf builds both strings, but the cash box suffix only appears when G_CashBox is 1.
        Me.Text = G_HotelName & "-User:" & User.Name & IIf(G_CashBox = 1, " :: Cash Box User : " & CBUser, "")
        Starttimers(True)

    End Sub
End Class
