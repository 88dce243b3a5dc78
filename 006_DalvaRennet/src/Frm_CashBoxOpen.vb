''' <summary>
''' Lets the current computer and user open a cash box session. It either starts a new cash box with
''' an opening balance or joins an existing open one chosen from the combo box. On load it fills the
''' combo from active cashboxuser rows. The Open button then runs one SQL batch inside a transaction
''' that inserts a cashboxuser row and sets the comuser row's cashbox flag to 'Y'. The other button
''' sets that flag to 'N' for this computer instead, and every path closes the form, which disposes
''' it.
''' </summary>
Public Class Frm_CashBoxOpen
    Private DS As New DataSet
    Private SQL As String
    Private DR As DataRow

    Private Sub Frm_CashBoxOpen_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Dispose()
    End Sub

    Private Sub Frm_CashBoxOpen_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        Label1.Text = "Computer : " & ThisComputerName
        Label2.Text = "User : " & User.Name
        ' Only cashboxuser rows whose status is not 'N' are listed. Each entry shows the computer
        ' name and user name joined by a space, and its value is ctrlno, which the join path uses
        ' to look up the cash box number.
        ExecuteSQLDs(DS, "select computer=computername + ' ' + usernm,ctrlno from cashboxuser where status<>'N'", "t1", 10000000, 0, "org")
        With ComboBox1
            .DataSource = DS.Tables("t1")
            .DisplayMember = "computer"
            .ValueMember = "ctrlno"
        End With
        SetIndex(ComboBox1, 0)

    End Sub

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        ' Clears the cashbox flag on every comuser row for this computer and host, whatever the
        ' user. Single quotes in the name are doubled so the SQL literal stays intact.
        ExecuteSQL("update comuser set cashbox='N' where computer='" & Replace(ThisComputerName, "'", "''") & "'and [host_id]=host_id()", 0, 999999999, "org")
        Close()
    End Sub

    Private Sub ButtonOpen_Click(sender As System.Object, e As System.EventArgs) Handles ButtonOpen.Click

        If TabControl1.SelectedIndex = 0 Then
            ' Val returns 0 for blank or non-numeric text, so an empty field also triggers the
            ' prompt; No is the default button.
            If Val(TBOpgBal.Text) = 0 Then
                If MsgBox("The Opening Balance is Zero" & Chr(13) & "Do you want to continue with Zero Balalnce?", MsgBoxStyle.DefaultButton2 + MsgBoxStyle.YesNo, "Zero Opening Balance") <> MsgBoxResult.Yes Then
                    Exit Sub
                End If
            End If


            ' scope_identity gives the new cashbox row's key, which links the cashboxuser row to
            ' it. A failed insert jumps to e_error, which rolls back both inserts and raises a
            ' severity-16 error.
            SQL = "begin transaction " &
                    "declare @ctrlno numeric " &
                    "insert into cashbox (opgbal,txndt) " &
                    "values (" & Val(TBOpgBal.Text) & ",getdate()) " &
                    "if @@error<>0 goto e_error " &
                    "set @ctrlno=scope_identity() " &
                    "insert into cashboxuser (computername,usernm,txndt,cashboxno,userno,status) " &
                    "values ('" & Replace(ThisComputerName, "'", "''") & "','" & Replace(User.Name, "'", "''") & "',getdate(),@ctrlno," & User.Number & ",'Y') " &
                    "if @@error<>0 goto e_error " &
                    "update comuser set cashbox='Y' where computer='" & Replace(ThisComputerName, "'", "''") & "' and usernm='" & Replace(User.Name, "'", "''") & "' and [host_id]=host_id() " &
                    "commit transaction " &
                    "return " &
                    "e_error: " &
                    "rollback transaction " &
                     "raiserror('Error in update cash box',16,-1) " &
                    "return "
            ExecuteSQL(SQL, 0, 999999999, "org")
            Close()

        Else
            ' With nothing selected (index -1), nothing is written and the form just closes.
            If ComboBox1.SelectedIndex = -1 Then
                Close()
            ElseIf IsNothing(ComboBox1.SelectedIndex) Then
                Close()
            Else

                ' Joining copies cashboxno from the selected ctrlno row, so several users can
                ' share one box. No cashbox row is inserted on this path.
                SQL = "begin transaction " &
                        "declare @cashboxno numeric " &
                        "select @cashboxno=cashboxno from cashboxuser where ctrlno=" & ComboBox1.SelectedValue & " " &
                         "insert into cashboxuser (computername,usernm,txndt,cashboxno,userno,status) " &
                                "values ('" & Replace(ThisComputerName, "'", "''") & "','" & Replace(User.Name, "'", "''") & "',getdate(),@cashboxno," & User.Number & ",'Y') " &
                                "if @@error<>0 goto e_error " &
                                "update comuser set cashbox='Y' where computer='" & Replace(ThisComputerName, "'", "''") & "' and usernm='" & Replace(User.Name, "'", "''") & "' and [host_id]=host_id() " &
                                "commit transaction " &
                                "return " &
                                "e_error: " &
                                "rollback transaction " &
                                 "raiserror('Error in update cash box',16,-1) " &
                                "return "

                ExecuteSQL(SQL, 0, 999999999, "org")
                Close()
            End If

        End If


    End Sub

    Private Sub TabControl1_DrawItem(sender As Object, e As System.Windows.Forms.DrawItemEventArgs) Handles TabControl1.DrawItem
        ' Drawing of the tab headers is handed to the shared module routine.
        ModuleJALLELIN.TabHeader(sender, e, TabControl1)
    End Sub
End Class
