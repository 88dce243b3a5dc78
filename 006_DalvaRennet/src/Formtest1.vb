' Test host for the KitPayment1 control. On load, the form hands the control a connection string,
' a GetFY result, Button1 and TbNumber1, then calls Getdata. A key press on the form stores the
' control's values and shows three of them in labels.
Imports JalroDex

Public Class Formtest1
    Private Sub KitPayment1_Load(sender As Object, e As EventArgs)
    End Sub

    Private Sub Formtest1_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub
    Private Sub Formtest1_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' StoreValues runs first, so the labels show MOP, mRNo and CRName as they stand after it
        ' returns.
        KitPayment1.StoreValues()
        Label1.Text = KitPayment1.MOP
        Label2.Text = KitPayment1.mRNo
        Label3.Text = KitPayment1.CRName
    End Sub

    Private Sub Formtest1_Load(sender As Object, e As EventArgs) Handles Me.Load
        With KitPayment1
            .CNSTRKP = CnString
            .mFY = GetFY(1, Now, "")
            ' Getdata runs after CNSTRKP and mFY are assigned, but before BTN, OBJ and GLForm are
            ' set.
            .Getdata()
            .BTN = Button1
            .OBJ = TbNumber1
            If PWCheck1(846, 0, 0, 0) Then
                .GLForm = Frm_GLOpen1
            Else
                .GLForm = Nothing
            End If
        End With

    End Sub

    Private Sub TbNumber2_TextChanged(sender As Object, e As EventArgs) Handles TbNumber2.TextChanged
    End Sub

    Private Sub TbNumber1_KeyDown(sender As Object, e As KeyEventArgs) Handles TbNumber1.KeyDown
        If e.KeyCode = Keys.Enter Then KitPayment1.SetFocus
    End Sub

    Private Sub TbNumber1_TextChanged(sender As Object, e As EventArgs) Handles TbNumber1.TextChanged

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close
    End Sub
End Class
