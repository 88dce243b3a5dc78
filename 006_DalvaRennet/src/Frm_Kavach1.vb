' Records a count for the room in M_KavachRno. Loading shows that room number and its occupant's
' name, found by joining room to guest on gno. The button stores the rounded count in kavachadd
' and sets ol24ci to 'Y'.
Option Compare Text
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports System.Data.SqlClient
Public Class Frm_Kavach1

    Private Sub Frm_Kavach1_FormClosed(sender As System.Object, e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        Me.Dispose()
    End Sub


    Private Sub Frm_Kavach1_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Dim DR As DataRow

        DR = GetDR("select rnoa,name from room join guest on guest.gno=room.gno where rnoa='" & Replace(M_KavachRno, "'", "''") & "'", 0, 1000000)

        LabelRNo.Text = M_KavachRno
        LabelName.Text = DR("name")

    End Sub

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        ' Zero, negative or non-numeric text gives nothing saved and leaves the form open.
        If Val(TbnUmber1.Text) <= 0 Then
            Exit Sub
        End If

        ' A count that rounds to 1 or less closes unsaved.
        If CInt(Val(TbnUmber1.Text)) < 2 Then
            Close()
            Exit Sub
        End If
        ' CInt uses banker's rounding, so 2.5 is stored as 2 and 3.5 as 4.
        ExecuteSQL("update room set ol24ci='Y' , kavachadd=" & CInt(Val(TbnUmber1.Text)) & " where rnoa='" & Replace(M_KavachRno, "'", "''") & "'", 0, 999999999, "org")
        MsgBox("D O N E")
        Close()
    End Sub
End Class
