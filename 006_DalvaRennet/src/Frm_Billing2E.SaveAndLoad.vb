' Loads one bill's guest2 header and bill2 rent lines into an edit form, then writes the edited
' bill back as a single SQL batch. On load, the address list, the bill2 rows for control number
' G_B2Cno and the matching guest2 row fill the grid, the text boxes and the item column headers.
' The cess headers are then computed from the bill date. Rows are edited locally through the
' update, delete and double-click handlers, and nothing reaches the database until the insert
' button runs. That save updates guest2, deletes and re-inserts every bill2 row for the number,
' and logs to acclog inside one server-side transaction.
Option Compare Text
Imports System.Data.SqlClient
Imports System.Math

Partial Public Class Frm_Billing2E
    Inherits System.Windows.Forms.Form

    Private Sub ButtonInsert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonInsert.Click
        Try

            ' Answering No leaves before any SQL is built, so the database and the grid stay as
            ' they are.
            If MsgBox("Can this bill be created?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            Else
                Exit Sub
            End If
            ' One command carries the parameters for the whole batch, so names must be unique
            ' across grid rows; that is why the date parameter gets the row index as a suffix.
            Dim cmd As New SqlCommand
            Dim qry1 As String = ""
            Dim i As Integer
            For i = 0 To Grid1.Rows.Count - 1
                ' Each grid row becomes its own insert followed by an @@error test that jumps to
                ' e_error. A failure on any row therefore skips the remaining statements and rolls
                ' back. cno comes from @id, which is declared at the start of the batch in qry.
                qry1 = qry1 & " insert into bill2 (cno,txndt,rent,discount,lt,sc,servicetax,cess,CESS2,item1,item2,item3,item4,item5,item6,item7,item8,item9,item10,lrate) values (@id,"
                Dim j As Integer
                For j = 0 To Grid1.Columns.Count - 1
                    ' Column 0 holds the date text and is sent as a parameter. Every other column
                    ' goes through Val and is embedded as a numeric literal, so blank or
                    ' non-numeric text becomes 0. For example, a row with 1500.00 in column 1 and
                    ' an empty column 2 adds "1500,0," to the values.
                    If j = 0 Then
                        qry1 = qry1 & "@txndt" & i & ","
                        cmd.Parameters.AddWithValue("@txndt" & i, "" & Grid1.Rows.Item(i).Cells.Item(j).Value)
                    Else
                        qry1 = qry1 & Val(Grid1.Rows.Item(i).Cells.Item(j).Value) & ","
                    End If

                Next
                ' Mid with Len - 1 strips the trailing comma left by the column loop, then TBLRate
                ' is appended as the last value. The column list names 20 columns (cno, 18 grid
                ' values, lrate), so the grid must keep exactly 18 columns or the value count will
                ' not match.
                qry1 = Mid(qry1, 1, Len(qry1) - 1) & "," & Val(TBLRate.Text) & ") if @@error<>0 goto e_error "
            Next
            ' qry1 stays empty only when the grid has no rows, so a bill cannot be saved without
            ' rent lines and nothing is sent.
            If qry1 = "" Then
                MsgBox("There is no rent details found")
                Exit Sub
            End If

            ' The log insert runs after the bill2 inserts and inside the same transaction, so it
            ' is rolled back together with them. The guest name is bound as @lgname and
            ' concatenated on the server.
            Dim lg As String = " insert into acclog (narration,txntype) values ('Bill2 Edited for ' + @lgname,200)"
            cmd.Parameters.AddWithValue("@lgname", TBName.Text)
            ' Only the bill date is embedded as formatted text here; the additional text and the
            ' ten header captions are bound as parameters.
            Dim HeaderSetText As String = ",billdate='" & Format(DTPBillDAte.Value, "dd MMM yyyy") & "',addltext=@addltext,header1=@header1,header2=@header2,header3=@header3,header4=@header4,header5=@header5,header6=@header6,header7=@header7,header8=@header8,header9=@header9,header10=@header10"
            cmd.Parameters.AddWithValue("@addltext", TbGID.Text)
            cmd.Parameters.AddWithValue("@header1", TbNumber1.Text)
            cmd.Parameters.AddWithValue("@header2", TbNumber2.Text)
            cmd.Parameters.AddWithValue("@header3", TbNumber3.Text)
            cmd.Parameters.AddWithValue("@header4", TbNumber4.Text)
            cmd.Parameters.AddWithValue("@header5", TbNumber5.Text)
            cmd.Parameters.AddWithValue("@header6", TbNumber6.Text)
            cmd.Parameters.AddWithValue("@header7", TbNumber7.Text)
            cmd.Parameters.AddWithValue("@header8", TbNumber8.Text)
            cmd.Parameters.AddWithValue("@header9", TbNumber9.Text)
            cmd.Parameters.AddWithValue("@header10", TbNumber10.Text)
            ' Batch order: set @id from G_B2Cno, update guest2 and test @@error, delete all bill2
            ' rows for that number, run the qry1 inserts, write the log, then commit and return.
            ' The check-in and check-out times are stored to the minute, and the guest counts,
            ' advance and discount go through Val, so empty boxes become 0. Reaching e_error rolls
            ' back any open transaction and raises a severity 16 error, which ExecuteNonQuery
            ' reports as an exception.
            Dim qry As String = "begin transaction declare @id numeric set @id=" & G_B2Cno & " update guest2 set address=@address,name='" & MkSQLStr(TBName.Text) & "',add1='" & MkSQLStr(TBAdd1.Text) & "',add2='" & MkSQLStr(TBAdd2.Text) & "',add3='" & MkSQLStr(TBAdd3.Text) & "',city='" & MkSQLStr(TBCity.Text) & "',billno='" & MkSQLStr(TBBNo.Text) & "',cid='" & Format(DTP1.Value(), "dd MMM yyyy HH:mm") & "',cod='" & Format(DTP2.Value(), "dd MMM yyyy HH:mm") & "',rno='" & MkSQLStr(TBRNo.Text) & "',eno='" & MkSQLStr(TBEno.Text) & "',male=" & Val(TBMale.Text) & ",female=" & Val(TBFemale.Text) & ",child=" & Val(TBChild.Text) & ",advance=" & Val(TBAdvance.Text) & ",mop=@mop,spldiscount=" & Val(TBSplDiscount.Text) & "" & HeaderSetText & ",clientco=@clientco,GSTIN=@gstin,FPNAME=@fpname where ctrlno=" & G_B2Cno & " if @@error<>0 goto e_error  delete from bill2 where cno=" & G_B2Cno & " " & qry1 & " " & lg & " commit transaction return e_error: if @@trancount>0 rollback transaction raiserror('Error in updating Guest2',16,-1)"
            cmd.Parameters.AddWithValue("@address", ComboBoxAddress.Text)
            cmd.Parameters.AddWithValue("@mop", TBMOP.Text)
            cmd.Parameters.AddWithValue("@clientco", TBClientCo.Text)
            cmd.Parameters.AddWithValue("@gstin", TBGSTIN.Text)
            cmd.Parameters.AddWithValue("@fpname", TBFPName.Text)
            ' Every parameter has been added by this point, because the batch text refers to all
            ' of them. The connection is opened only for this call and is closed by Using.
            Using con As New SqlConnection(CnString)
                con.Open()
                cmd.CommandText = qry
                cmd.Connection = con
                cmd.ExecuteNonQuery()
            End Using

            ' The bill list is regenerated only after the batch succeeds; any exception skips this
            ' call and the success message.
            Frm_Bills2.Generate()

            MsgBox("Bill Modified Successfully")
        Catch ex As Exception
            ' Errors, including the raised 'Error in updating Guest2', are only shown, and the
            ' form keeps the unsaved edits so the user can retry.
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub ButtonExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Does nothing without a selected row; otherwise hands the current row's index to UpDtGrid1.
    ''' </summary>
    Private Sub ButtonUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonUpdate.Click
        If IsNothing(Grid1.CurrentRow) Then
            Exit Sub
        End If
        Dim i As Integer = Grid1.CurrentRow.Index
        UpDtGrid1(i)
    End Sub

    ''' <summary>
    ''' Removes the line only from the grid; the bill2 rows change only when the insert button
    ''' saves.
    ''' </summary>
    Private Sub ButtonDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDelete.Click
        If IsNothing(Grid1.CurrentRow) Then
            Exit Sub
        End If
        Grid1.Rows.RemoveAt(Grid1.CurrentRow.Index)
    End Sub

    ''' <summary>
    ''' A double-click reuses the edit button's handler.
    ''' </summary>
    Private Sub Grid1_DblClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid1.DoubleClick
        ButtonEdit_Click(sender, e)
    End Sub

    Private Sub Grid1_Enter(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub

    ''' <summary>
    ''' Runs on every activation, so the form is maximised again each time it regains focus.
    ''' </summary>
    Private Sub Frm_Billing2E_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Maximized
    End Sub
    Private Sub Frm_Billing2E_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub
    ''' <summary>
    ''' Load order matters. The address table is bound to the combo first. The bill2 reader must be
    ''' closed before the adapter runs its second query on the same connection, because a connection
    ''' holds only one open reader at a time here.
    ''' </summary>
    Private Sub Frm_Billing2E_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Using con As New SqlConnection(CnString)
            con.Open()
            Dim da As New SqlDataAdapter("select * from address order by addr", con)
            Dim ds As New DataSet
            Dim cmd As New SqlCommand
            da.Fill(ds, "t1")
            ComboBoxAddress.DataSource = ds.Tables("t1")
            ComboBoxAddress.DisplayMember = "addr"

            ' This placeholder is overwritten later in Load by the address stored in guest2.
            ComboBoxAddress.Text = "Mr  "
            cmd.Connection = con
            cmd.CommandText = "select txndt,rent,discount,lt,sc,servicetax,cess,cess2,item1,item2,item3,item4,item5,item6,item7,item8,item9,item10 from bill2 where cno=" & G_B2Cno
            Dim dr As SqlDataReader
            Dim j As Integer = 1
            dr = cmd.ExecuteReader
            Grid1.Rows.Clear()

            ' Rows.Add returns the new row's index, so j always points at the row being filled and
            ' its starting value of 1 is never used. Amounts are shown with "#0.00", so 5 appears
            ' as 5.00 and 0.5 as 0.50.
            While dr.Read
                j = Grid1.Rows.Add(1)
                Grid1.Rows.Item(j).Cells(0).Value = Format(dr.Item("txndt"), "dd MMM yyyy")
                Grid1.Rows.Item(j).Cells(1).Value = Format(dr.Item("rent"), "#0.00")
                Grid1.Rows.Item(j).Cells(2).Value = Format(dr.Item("discount"), "#0.00")
                Grid1.Rows.Item(j).Cells(3).Value = Format(dr.Item("lt"), "#0.00")
                Grid1.Rows.Item(j).Cells(4).Value = Format(dr.Item("sc"), "#0.00")
                ' The service tax and both cess columns go through GiveNull with 0 arguments
                ' before formatting; the other amount columns are formatted directly.
                Grid1.Rows.Item(j).Cells(5).Value = Format(GiveNull(dr.Item("servicetax"), 0, 0), "#0.00")
                Grid1.Rows.Item(j).Cells(6).Value = Format(GiveNull(dr.Item("cess"), 0, 0), "#0.00")
                Grid1.Rows.Item(j).Cells(7).Value = Format(GiveNull(dr.Item("cess2"), 0, 0), "#0.00")
                Grid1.Rows.Item(j).Cells(8).Value = Format(dr.Item("item1"), "#0.00")
                Grid1.Rows.Item(j).Cells(9).Value = Format(dr.Item("item2"), "#0.00")
                Grid1.Rows.Item(j).Cells(10).Value = Format(dr.Item("item3"), "#0.00")
                Grid1.Rows.Item(j).Cells(11).Value = Format(dr.Item("item4"), "#0.00")
                Grid1.Rows.Item(j).Cells(12).Value = Format(dr.Item("item5"), "#0.00")
                Grid1.Rows.Item(j).Cells(13).Value = Format(dr.Item("item6"), "#0.00")
                Grid1.Rows.Item(j).Cells(14).Value = Format(dr.Item("item7"), "#0.00")
                Grid1.Rows.Item(j).Cells(15).Value = Format(dr.Item("item8"), "#0.00")
                Grid1.Rows.Item(j).Cells(16).Value = Format(dr.Item("item9"), "#0.00")
                Grid1.Rows.Item(j).Cells(17).Value = Format(dr.Item("item10"), "#0.00")
            End While
            dr.Close()
            ' The adapter reuses cmd on the still-open connection and adds guest2 as a second
            ' table in the same DataSet.
            cmd.CommandText = "select * from guest2 where ctrlno=" & G_B2Cno
            da.SelectCommand = cmd
            da.Fill(ds, "guest2")
            ' A guest2 row with ctrlno G_B2Cno must exist, or Rows(0) throws, and Load has no Try.
            ' Apart from gstin, the columns are assigned directly, so a DBNull in any of them
            ' fails the conversion to text or date.
            Dim r As DataRow = ds.Tables("guest2").Rows(0)
            ComboBoxAddress.Text = r("address")

            TBGSTIN.Text = GiveNull(r("gstin"), "", 0)
            TBName.Text = r("name")
            TBAdd1.Text = r("add1")
            TBAdd2.Text = r("add2")
            TBAdd3.Text = r("add3")
            TBCity.Text = r("city")
            TBBNo.Text = r("billno")
            DTP1.Text = r("cid")
            DTP2.Text = r("cod")
            TBRNo.Text = r("rno")
            TBEno.Text = r("eno")
            TBMale.Text = r("male")
            TBFemale.Text = r("female")
            TBChild.Text = r("child")
            TBAdvance.Text = r("advance")
            TBMOP.Text = r("mop")
            TBSplDiscount.Text = r("spldiscount")

            TbNumber1.Text = r("header1")
            TbNumber2.Text = r("header2")
            TbNumber3.Text = r("header3")
            TbNumber4.Text = r("header4")
            TbNumber5.Text = r("header5")
            TbNumber6.Text = r("header6")
            TbNumber7.Text = r("header7")
            TbNumber8.Text = r("header8")
            TbNumber9.Text = r("header9")
            TbNumber10.Text = r("header10")
            DTPBillDAte.Value = r("billdate")
            TbGID.Text = r("addltext")
            Dim i As Integer
            ' Headers 1 to 10 label grid columns 8 to 17 (i + 7), which line up with item1 to
            ' item10 in the bill2 select. For example, header3 titles column 10.
            For i = 1 To 10
                Grid1.Columns.Item(i + 7).HeaderText = r("header" & i)
            Next
            r = Nothing
        End Using
        ' These run after the connection closes and depend on DTPBillDAte having been set from
        ' guest2 above. They pass the bill date as dd MMM yyyy text and 0 to GetCessName and
        ' GetCessName2.
        Grid1.Columns.Item(6).HeaderText = GetCessName(Format(DTPBillDAte.Value, "dd MMM yyyy"), 0)
        Grid1.Columns.Item(7).HeaderText = GetCessName2(Format(DTPBillDAte.Value, "dd MMM yyyy"), 0)

        Labelcess.Text = GetCessName(Format(DTPBillDAte.Value, "dd MMM yyyy"), 0)
        Labelcess2.Text = GetCessName2(Format(DTPBillDAte.Value, "dd MMM yyyy"), 0)

    End Sub

    ''' <summary>
    ''' Enter in the address combo moves focus straight to the name box.
    ''' </summary>
    Private Sub ComboBoxAddress_KeyDown1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxAddress.KeyDown
        If e.KeyCode = Keys.Enter Then
            TBName.Focus()
        End If
    End Sub

    Private Sub ComboBoxAddress_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxAddress.SelectedIndexChanged
    End Sub

    ''' <summary>
    ''' Each header box copies its text into the matching item label, so the labels also update when
    ''' Load or Button1 fills the boxes.
    ''' </summary>
    Private Sub TbNumber1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TbNumber1.TextChanged
        LabelItem1.Text = TbNumber1.Text
    End Sub

    Private Sub TbNumber10_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TbNumber10.TextChanged
        LabelItem10.Text = TbNumber10.Text
    End Sub

    Private Sub TbNumber2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TbNumber2.TextChanged
        LabelItem2.Text = TbNumber2.Text
    End Sub

    Private Sub TbNumber3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TbNumber3.TextChanged
        LabelItem3.Text = TbNumber3.Text
    End Sub

    Private Sub TbNumber4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TbNumber4.TextChanged
        LabelItem4.Text = TbNumber4.Text
    End Sub

    Private Sub TbNumber5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TbNumber5.TextChanged
        LabelItem5.Text = TbNumber5.Text
    End Sub

    Private Sub TbNumber6_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TbNumber6.TextChanged
        LabelItem6.Text = TbNumber6.Text
    End Sub

    Private Sub TbNumber7_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TbNumber7.TextChanged
        LabelItem7.Text = TbNumber7.Text
    End Sub

    Private Sub TbNumber8_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TbNumber8.TextChanged
        LabelItem8.Text = TbNumber8.Text
    End Sub

    Private Sub TbNumber9_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TbNumber9.TextChanged
        LabelItem9.Text = TbNumber9.Text
    End Sub

    ''' <summary>
    ''' Fills b from four queries by billposition1, so a position outside 0 to 11 throws. A later
    ''' query overwrites an earlier one at the same position. For example, if a restco row with
    ''' company 1 and a toutlet row both use position 3, TbNumber3 gets the toutlet name. Only
    ''' positions 1 to 10 are copied out; any header box whose position no query fills is set to
    ''' empty text.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim b(11) As String
        Dim i As Short
        For i = 0 To 10
            b(i) = ""
        Next
        Using con As New SqlConnection(CnString)
            con.Open()
            Dim cmd As New SqlCommand
            cmd.Connection = con
            cmd.CommandText = "select * from restco where company=1 order by billposition1"
            Dim dr As SqlDataReader
            dr = cmd.ExecuteReader
            While dr.Read
                b(dr.Item("billposition1")) = dr.Item("name")
            End While
            dr.Close()
            cmd.CommandText = "select * from restco where company<>1  order by billposition1"
            dr = cmd.ExecuteReader
            While dr.Read
                b(dr.Item("billposition1")) = dr.Item("name")
            End While
            dr.Close()

            cmd.CommandText = "select * from phoutlet where company=1 or (company<>1 and selfdeal='N') order by billposition1"
            dr = cmd.ExecuteReader
            While dr.Read
                b(dr.Item("billposition1")) = dr.Item("name")
            End While
            dr.Close()

            cmd.CommandText = "select * from toutlet where company=1 or (company<>1 and selfdeal='N') order by billposition1"
            dr = cmd.ExecuteReader
            While dr.Read
                b(dr.Item("billposition1")) = dr.Item("name")
            End While
            dr.Close()
            TbNumber1.Text = b(1)
            TbNumber2.Text = b(2)
            TbNumber3.Text = b(3)
            TbNumber4.Text = b(4)
            TbNumber5.Text = b(5)
            TbNumber6.Text = b(6)
            TbNumber7.Text = b(7)
            TbNumber8.Text = b(8)
            TbNumber9.Text = b(9)
            TbNumber10.Text = b(10)
        End Using
    End Sub

    Private Sub TBCESS_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TBCESS.TextChanged

    End Sub

    ''' <summary>
    ''' Enter moves on to the first item box and Escape goes back to the first cess box.
    ''' </summary>
    Private Sub TBCEss2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBCEss2.KeyDown
        If e.KeyCode = Keys.Enter Then
            TBItem1.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            TBCESS.Focus()
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As Object, ByVal e As EventArgs)
    End Sub

End Class
