' Registers a client company for coupon accounts. It checks the entered details, then sends one
' SQL batch that opens a general-ledger account through a stored procedure and inserts the client
' into the coupon master inside one transaction, which is rolled back if either step fails. On
' load, the company combo box is filled and its last selected index is restored; later changes are
' saved back. The three radio buttons set the coupon type, the ledger codes passed to the
' procedure, whether GroupBox1 is shown and the stored limit.
Option Compare Text

Imports System.Data.SqlClient
Imports JalroDex.DBOps
Imports JalroDex
Imports DalvaRen

Imports DalvaRen.Module1
Imports DalvaRen.ModuleJALLELIN

Public Class Frm_CouponPrePaidNewAccount
    ''' <summary>
    ''' Index read from the catalog at load and applied to the company combo box.
    ''' </summary>
    Dim CNT As Integer
    ''' <summary>
    ''' Stays False until load finishes, so index changes raised while binding and restoring the
    ''' combo box are not saved back.
    ''' </summary>
    Dim Started As Boolean

    ''' <summary>
    ''' Doubles single quotes so the text can sit inside a quoted SQL literal, e.g. O'Neil becomes
    ''' O''Neil.
    ''' </summary>
    Private Function SqlText(ByVal value As String) As String
        Return Replace(value, "'", "''")
    End Function

    Sub Bregister()
        Dim BR As Integer
        Dim sql As String
        Dim sql1 As String
        Dim GLSQL As String
        ' BR is the selected company key; it scopes the duplicate check and is the first argument
        ' of every statement in the batch.
        BR = ComboBoxCompany.SelectedValue
        If TBName.Text = "" Then
            MsgBox("Enter the company name")
            Exit Sub
        End If

        If User.Number = 0 Then
            MsgBox("Please Login")
            Exit Sub
        End If

        Try


            Dim dr As DataRow
            ' If a ledger account with the same description already exists in this company,
            ' registration stops.
            dr = GetDR("select * from glprimld where cgp_desc = '" & SqlText(TBName.Text) & "' and company=" & BR, 0, 1000000)
            If Not IsNothing(dr) Then
                MsgBox("The Client Name is already existitng in your Financial Books. Enter a different name if you like to open the Coupon Account for that client")
                Exit Sub
            End If
            If Not ValidEmail(TBEmail.Text) Then
                MsgBox("Email Address is invalid")
                Exit Sub
            End If

            ' The first coupon type passes one pair of flag and code values to spglno, and the
            ' other two types share a second pair; the spaces inside the quoted codes are passed
            ' as written.
            If RadioButton1.Checked = True Then
                sql = BR & "," & GetFY(BR, Today, "") & ",'" & SqlText(TBName.Text) & "','N','N',' 13',' 3' ,'" & SqlText(TBAdd1.Text) & "','" & SqlText(TBAdd2.Text) & "','" & SqlText(TBCity.Text) & "','" & SqlText(TBPhone.Text) & "','" & SqlText(TBEmail.Text) & "',@glactno out,'N'"
            Else
                sql = BR & "," & GetFY(BR, Today, "") & ",'" & SqlText(TBName.Text) & "','D','O','  3',' 2' ,'" & SqlText(TBAdd1.Text) & "','" & SqlText(TBAdd2.Text) & "','" & SqlText(TBCity.Text) & "','" & SqlText(TBPhone.Text) & "','" & SqlText(TBEmail.Text) & "',@glactno out,'N'"
            End If

            ' @err is set before each step, so the raised message names the step that failed.
            GLSQL = "declare @err varchar(200) begin transaction set nocount on set @err='Error in opening new GL Account' declare @glactno numeric exec spglno " & sql

            ' coupontype is 0, 1 or 2 from the checked radio button, and postpaidmaxlimit is 0 for
            ' type 0, else Val of the limit box, which gives 0 for non-numeric text. Any @@error
            ' jumps to e_Error, which rolls back and raises @err at severity 16; that error
            ' reaches the Catch below as an exception.
            sql1 = GLSQL & " if @@error<>0 goto e_error set @err='Error in opening Client Company in Coupon Register' insert into prepaidcouponmaster (company,name,coupontype,add1,add2,city,phone,contactperson,postpaidmaxlimit,email,glactno,usernm) values (" &
            BR & ",'" & SqlText(TBName.Text) & "'," & IIf(RadioButton1.Checked = True, 0, IIf(RadioButton2.Checked, 1, 2)) & ",'" & SqlText(TBAdd1.Text) & "','" & SqlText(TBAdd2.Text) & "','" & SqlText(TBCity.Text) & "','" & SqlText(TBPhone.Text) & "','" & SqlText(TBContactPerson.Text) & "'," & IIf(RadioButton1.Checked = True, 0, Val(TBMaxLimit.Text)) & ",'" & SqlText(TBEmail.Text) & "',@glactno,'" & SqlText(User.Name) & "') if @@error<>0 goto e_error set nocount off commit transaction return e_Error: if @@trancount>0 rollback transaction raiserror(@err,16,-1) set nocount off "
            ExecuteSQL(sql1, 0, 999999999, "org")

            ' The fields are cleared only after the batch succeeds; on failure the Catch skips
            ' this, so the entries stay for correction.
            TBName.Text = ""
            TBAdd1.Text = ""
            TBAdd2.Text = ""
            TBCity.Text = ""
            TBPhone.Text = ""
            TBEmail.Text = ""
            TBContactPerson.Text = ""
            TBMaxLimit.Text = 0
            MsgBox("The Client Company Details upated and New GL account Opened")

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    Private Sub ButtonExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExit.Click
        Me.Close()
    End Sub

    Private Sub Frm_CouponPrePaidNewAccount_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub Frm_CouponPrePaidNewAccount_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Highlights the checked button; when neither of the first two is checked, RadioButton3 is
    ''' highlighted.
    ''' </summary>
    Sub ColorRadio()
        If RadioButton1.Checked Then
            RadioButton1.BackColor = Color.Yellow
            RadioButton2.BackColor = DefaultBackColor
            RadioButton3.BackColor = DefaultBackColor
        ElseIf RadioButton2.Checked Then
            RadioButton2.BackColor = Color.Yellow
            RadioButton1.BackColor = DefaultBackColor
            RadioButton3.BackColor = DefaultBackColor
        Else
            RadioButton3.BackColor = Color.Yellow
            RadioButton1.BackColor = DefaultBackColor
            RadioButton2.BackColor = DefaultBackColor
        End If
    End Sub

    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        ' GroupBox1 is hidden only for the first coupon type; all three handlers use the same test
        ' because a change fires on both the old and the new button.
        GroupBox1.Visible = Not RadioButton1.Checked
        ColorRadio()
    End Sub

    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        GroupBox1.Visible = Not RadioButton1.Checked
        ColorRadio()
    End Sub

    Private Sub ButtonRegister_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRegister.Click

        Bregister()
    End Sub

    Private Sub Frm_CouponPrePaidNewAccount_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim DS As DataSet = New DataSet


        ' Fills table "1", whose company column becomes the value that Bregister reads as BR.
        ExecuteSQLDs(DS, "select * from company order by name", "1", 10000000, 0, "org")
        With ComboBoxCompany
            .DataSource = DS.Tables("1")
            .DisplayMember = "name"
            .ValueMember = "company"
        End With
        CNT = GetCatelog(Me, 1, 0)
        ModuleJALLELIN.SetIndex(ComboBoxCompany, CNT)
        Started = True

    End Sub

    Private Sub ComboBoxCompany_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxCompany.SelectedIndexChanged
        If Not Started Then
            Exit Sub
        End If
        ' Saves the new index so the form reopens on the same company.
        SetCatelog(Me, 1, ComboBoxCompany.SelectedIndex, "NIL")
    End Sub

    Private Sub RadioButton3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.CheckedChanged
        GroupBox1.Visible = Not RadioButton1.Checked
        ColorRadio()
    End Sub
End Class
