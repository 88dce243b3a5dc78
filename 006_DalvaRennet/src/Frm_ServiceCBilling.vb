' Lists open service bills (status empty) with room number and guest name, and shows the items of
' the selected bill in DGV2. It also shows those items priced over a day count in DGV3, with a tax
' amount and a final total. Create posts the DGV3 lines through the pbpp1u procedure, marks the
' bill 'Y' and prints it. The delete paths set items or bills to 'C' and write a line to acclog.
' ROutlet and RSTTableno are set in Load, and mSTRate is set by UpdateDGV3, so Create posts the
' tax rate from the last UpdateDGV3 call.
Option Compare Text

Imports DalvaRen
Imports DalvaRen.ModuleServiceC

Imports PowerReports.ReportClass
Imports System.IO

Public Class Frm_ServiceCBilling
    Dim DS As New DataSet
    Dim DR As DataRow

    Dim SQL As String
    Dim ROutlet As Integer
    Dim RSTTableno As Integer
    Dim mSTRate As Decimal

    Public Sub BReload()
        SETDGVPOS(DGV1, "1")
        ' Column order matters: other methods read gno, ctrlno and txndt by index as cells 2, 3
        ' and 4. Bills marked 'Y' or 'C' elsewhere in the form drop out of this list.
        SQL = "select rnoa RNO,Name [Guest Name],servicecbill.gno,servicecbill.ctrlno ctrlno,servicecbill.txndt  from servicecbill join room on servicecbill.gno=room.gno join guest on servicecbill.gno=guest.gno where servicecbill.status='' order by rno"
        ExecuteSQLDs(DS, SQL, "1", 10000000, 0, "org")
        DGV1.DataSource = DS.Tables("1")
        DGV1.Columns(0).Width = 50
        DGV1.Columns(1).Width = 200
        DGV1.Columns(2).Visible = False
        DGV1.Columns(3).Visible = False
        DGV1.Columns(4).Width = 80
        DGV1.Columns(4).DefaultCellStyle.Format = "dd MMM yyyy"
        GetDGVPOS(DGV1, "1")

    End Sub

    Private Sub ButtonClose_Click(sender As Object, e As EventArgs) Handles ButtonClose.Click
        Close()
    End Sub

    Private Sub Frm_ServiceCBilling_Activated(sender As Object, e As EventArgs) Handles MyBase.Activated

        WindowState = FormWindowState.Maximized

    End Sub

    Private Sub Frm_ServiceCBilling_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed

        MyBase.Dispose()

    End Sub

    Private Sub Frm_ServiceCBilling_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        DR = GetDR("select *  from phoutlet where running=1", 0, 1000000)
        If IsNothing(DR) Then
            MsgBox("You have not selected any outlet for runnig order")
            Exit Sub
        End If
        ' Read once per form load; these feed GetServiceTax in UpdateDGV3 and the pbpp1u call in
        ' ButtonCreate. If no outlet has running=1, Load exits before the grid is ever filled.
        ROutlet = DR("outlet") : RSTTableno = DR("sttableno")
        BReload()

    End Sub

    Private Sub DGV1_Click(sender As Object, e As EventArgs) Handles DGV1.Click
        If IsNothing(DGV1.CurrentRow) Then Exit Sub
        UpdateDGV2()
        UpdateDGV3()
    End Sub

    Public Sub UpdateDGV2()

        ' With no bills, the item grid is cleared rather than left showing a previous bill.
        If DGV1.RowCount = 0 Then DGV2.DataSource = Nothing : Exit Sub
        SQL = "SELECT Name,Rate,QTY,ctrlno,bctrlno FROM SERVICECHIST WHERE status='' and BCTRLNO=" & DGV1.CurrentRow.Cells(3).Value
        ExecuteSQLDs(DS, SQL, "2", 10000000, 0, "org")
        DGV2.DataSource = DS.Tables("2")
        DGV2.Columns(0).Width = 150 : DGV2.Columns(1).Width = 50 : DGV2.Columns(2).Width = 50
        ' Zero width hides the control numbers while keeping them readable by name in DGV2Delete.
        DGV2.Columns(3).Width = 0 : DGV2.Columns(4).Width = 0
        DGV2.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DGV2.Columns(1).DefaultCellStyle.Format = "#0.00"
        DGV2.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DGV2.Columns(2).DefaultCellStyle.Format = "#0"

    End Sub
    Public Sub UpdateDGV3()
        ' Cleared before the null check, so a missing selection leaves the grid empty instead of
        ' stale.
        DGV3.Rows.Clear()
        If IsNothing(DGV1.CurrentRow) Then Exit Sub
        SQL = "SELECT Name,Rate,QTY,ctrlno,bctrlno FROM SERVICECHIST WHERE status='' and BCTRLNO=" & DGV1.CurrentRow.Cells(3).Value
        ExecuteSQLDs(DS, SQL, "3", 10000000, 0, "org")
        Dim mDate As Date, Days As Integer
        mDate = DGV1.CurrentRow.Cells(4).Value
        ' Whole days from the bill date to the picker date; for a bill dated the 10th and a picker
        ' on the 13th, Days is 3.
        Days = DateDiff("d", mDate, DateTimePicker1.Value)
        ' A same-day bill is still charged for one day.
        If Days = 0 Then Days = 1
        Dim Total As Decimal, gst As Decimal
        For x As Integer = 0 To DS.Tables("3").Rows.Count - 1
            DGV3.Rows.Add(1)
            ' Builds a description such as "Name-250.00X2 X 3 Days"; the amount in cell 1 is 250 ×
            ' 2 × 3 = 1500.00.
            DGV3.Rows(DGV3.Rows.Count - 1).Cells(0).Value = DS.Tables("3").Rows(x).Item("Name") & "-" & Format(DS.Tables("3").Rows(x).Item("Rate"), "#0.00") & "X" & DS.Tables("3").Rows(x).Item("QTY") & " X " & Days & " Days"
            DGV3.Rows(DGV3.Rows.Count - 1).Cells(1).Value = Format((DS.Tables("3").Rows(x).Item("Rate") * DS.Tables("3").Rows(x).Item("QTY")) * Days, "#0.00")
            Total += DS.Tables("3").Rows(x).Item("Rate") * Days * DS.Tables("3").Rows(x).Item("qty")
        Next

        Labeltotal.Text = Format(Total, "#0.00")

        ' The tax lookup is made on the computed total at the current time. Element 5 of the
        ' result is kept in mSTRate, which ButtonCreate later passes to pbpp1u.
        Dim DR1 As Object = GetServiceTax("sttabler", Total, Now, RSTTableno, ROutlet, 1)
        mSTRate = DR1(5)
        gst = Total * mSTRate / 100
        ' Rounded before display, so the final amount equals the shown total plus the shown tax;
        ' at a 12 rate, 1500 gives 180.00 and a final of 1680.00.
        gst = System.Math.Round(gst, 2)
        LabelGST.Text = Format(gst, "#0.00")
        LabelFinal.Text = Format(Total + gst, "#0.00")
        DGV3.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        ' Loads the guest row for the selected bill to fill the two GSTIN boxes that ButtonCreate
        ' sends with the posting.
        SQL = "select * from " & Room_guest & " where gno=" & DGV1.CurrentRow.Cells(2).Value
        DR = GetDR(SQL, 0, 1000000)

        TBGSTIN.Text = DR("gstin")
        TBSplitGSTIN.Text = DR("gstinsplit")

    End Sub


    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        BReload()
    End Sub

    Public Sub DGV2Delete()
        ' The menu and key handlers first call PWCheck, so a delete runs only if both that check
        ' and this one pass.
        If Not PWCheck1(924, 0, 0, 0) Then MsgBox("You are not permitted to delete") : Exit Sub
        If IsNothing(DGV2.CurrentRow) Then Exit Sub
        Dim j As Integer = MsgBox("Are you sure?", vbQuestion + MsgBoxStyle.AbortRetryIgnore + vbOKCancel + vbCritical, "Delete Entry")
        ' Only a vbYes result continues; any other button leaves the item untouched.
        If j <> vbYes Then Exit Sub
        ' The item is soft-cancelled with 'C' rather than deleted. The log entry uses type 602,
        ' with quotes in the name doubled for the SQL literal.
        SQL = "update servicechist set status='C' where ctrlno=" & DGV2.CurrentRow.Cells("ctrlno").Value _
        & " insert into acclog (narration,txntype) values ('Service C Entry -" & DGV1.CurrentRow.Cells("ctrlno").Value & " Item deleted - name :" & Replace("" & DGV2.CurrentRow.Cells("name").Value, "'", "''") & " QTY : " & DGV2.CurrentRow.Cells("qty").Value & "',602)"
        ExecuteSQL(SQL, 0, 999999999, "org")
        ' Removes the row from the grid directly so the display matches without a re-query.
        DGV2.Rows.RemoveAt(DGV2.CurrentRow.Index)

        ' If the bill has no open items left, the bill itself is cancelled and logged with type
        ' 601, all in one batch.
        SQL = "if not exists(select * from servicechist where status=' ' and bctrlno=" & DGV1.CurrentRow.Cells("ctrlno").Value & ") begin update servicecbill set status='C' where ctrlno=" & DGV1.CurrentRow.Cells("ctrlno").Value _
        & " insert into acclog (narration,txntype) values  ('Service C Bill Entry no." & DGV1.CurrentRow.Cells("ctrlno").Value & " Room No. " & Replace("" & DGV1.CurrentRow.Cells("rno").Value, "'", "''") & "',601) end"
        ExecuteSQL(SQL, 0, 999999999, "org")
        ' The bill may have left the open list, so the list and the priced lines are both
        ' refreshed.
        BReload()
        UpdateDGV3()

    End Sub
    Private Sub DeleteToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DeleteToolStripMenuItem.Click
        If Not PWCheck(852, 0, 0, "None", 0) Then Exit Sub
        DGV2Delete()
    End Sub

    Private Sub DGV2_KeyDown(sender As Object, e As KeyEventArgs) Handles DGV2.KeyDown
        ' The permission check runs before the key is tested, so it is called on every key press
        ' in DGV2.
        If Not PWCheck(852, 0, 0, "None", 0) Then Exit Sub
        If e.KeyCode = Keys.Delete Then DGV2Delete()
    End Sub

    Private Sub ButtonCreate_Click(sender As Object, e As EventArgs) Handles ButtonCreate.Click

        If IsNothing(DGV1.CurrentRow) Then Exit Sub

        Try
            Dim DR As DataRow, File As String = "xxxPH" & RandFile()

            ' Uses a uniquely named work table. SELECT INTO copies DUMMYPH's structure and rows
            ' into it before the bill lines are added.
            DROPfile(File)
            TempTables(File)
            ExecuteSQL("SELECT * INTO " & File & " FROM DUMMYPH", 0, 999999999, "org")

            For x As Integer = 0 To DGV3.Rows.Count - 1
                ' Lines with zero or negative amounts are left out of the posting; each kept line
                ' is inserted as a description and amount pair.
                If DGV3.Rows(x).Cells(1).Value > 0 Then
                    ExecuteSQL("INSERT INTO " & File & " VALUES ('" & Replace("" & DGV3.Rows(x).Cells(0).Value, "'", "''") & "'," & DGV3.Rows(x).Cells(1).Value & ")", 0, 999999999, "org")
                End If

            Next
            Dim Entrytype As Integer = 2 : Dim mGno As Integer = DGV1.CurrentRow.Cells(2).Value
            Dim Narration As String = "" : Dim Narration1 As String = ""
            Dim CompName As String = ""
            Dim mRoomno As Integer = 0
            mGno = DGV1.CurrentRow.Cells(2).Value
            DR = GetDR("select * from " & Room_guest & " where gno=" & DGV1.CurrentRow.Cells(2).Value, 0, 1000000)
            mRoomno = DR("rno")
            Narration = "NO"

            If Val(Labeltotal.Text) <= 0 Then
                MsgBox("Invalid Amount") : Exit Sub
            End If
            ' Round-trips through a string that holds only hours and minutes, so any seconds are
            ' dropped.
            Dim txndt As Date = Format(DateTimePicker1.Value, "dd MMM yyyy HH:mm")

            ' Calls pbpp1u with the work table, outlet, date, entry type 2, guest number,
            ' narrations, tax rate and tax amount, and both GSTINs. It returns the output number
            ' as column CNO.
            SQL = "DECLARE @OCNO INT EXEC pbpp1u '" & File & "'," & ROutlet & ",'" & FormatDate(txndt, "dd MMM yyyy HH:mm") & "'," & Entrytype & ","
            SQL = SQL & "0," & DGV1.CurrentRow.Cells(2).Value & ",'" & Narration & "','"
            SQL = SQL & Narration1 & "','" & CompName & "',0,@OCNO OUT,0,0 " & "," & mSTRate & "," & Val(LabelGST.Text) & ",0,'" & Replace(TBGSTIN.Text, "'", "''") & "','" & Replace(TBSplitGSTIN.Text, "'", "''") & "' SELECT 'CNO'=@OCNO"

            ' Confirmation comes after the work table is built but before the procedure runs.
            Dim j As Integer = MsgBox("Can this Entry be posted", vbYesNoCancel, "Final")
            If j <> vbYes Then Exit Sub

            DR = GetDR(SQL, 0, 1000000)

            If IsNothing(DR) Then Exit Sub
            ' A nonzero CNO means the posting succeeded. Only then is the bill marked 'Y', which
            ' removes it from BReload's open list, and printed under that number.
            If DR("cno") <> 0 Then
                SQL = "update servicecbill set status='Y' where ctrlno=" & DGV1.CurrentRow.Cells(3).Value
                ExecuteSQL(SQL, 0, 999999999, "org")
                MsgBox("Entry Posted Successfully")
                PRINTPH(DR("cno"), 0)
                BReload() : UpdateDGV3() : TBGSTIN.Text = ""
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    Private Sub DELETEToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles DELETEToolStripMenuItem1.Click
        If Not PWCheck(852, 0, 0, "None", 0) Then Exit Sub
        DGV1DELETE()
    End Sub

    Public Sub DGV1DELETE()
        If Not PWCheck1(924, 0, 0, 0) Then MsgBox("You are not permitted to delete") : Exit Sub
        If IsNothing(DGV1.CurrentRow) Then Exit Sub
        Dim j As Integer = MsgBox("Are you sure?", vbQuestion + MsgBoxStyle.AbortRetryIgnore + vbOKCancel + vbCritical, "Delete Entry")

        If j <> vbYes Then Exit Sub
        ' Unlike DGV2Delete, this physically deletes all of the bill's item rows, then cancels the
        ' bill with 'C' and logs it with type 601.
        SQL = "if exists ( select * from servicechist where bctrlno=" & DGV1.CurrentRow.Cells("ctrlno").Value & ") delete from servicechist where Bctrlno=" & DGV1.CurrentRow.Cells("ctrlno").Value _
        & " update SERVICECBILL Set status='C' WHERE CTRLNO=" & DGV1.CurrentRow.Cells("CTRLNO").Value _
        & " insert into acclog (narration,txntype) values  ('Service C 1 - Service C Bill Entry no." & DGV1.CurrentRow.Cells("ctrlno").Value & " Room No. " & Replace("" & DGV1.CurrentRow.Cells("rno").Value, "'", "''") & "',601) "

        ExecuteSQL(SQL, 0, 999999999, "org")
        BReload()
        UpdateDGV2()
        UpdateDGV3()

    End Sub

    Private Sub PrintChalanToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PrintChalanToolStripMenuItem.Click
        If IsNothing(DGV1.CurrentRow) Then Exit Sub
        ' Prints using the selected bill's control number from column 3.
        printcchalan(DGV1.CurrentRow.Cells(3).Value)
    End Sub

    Private Sub DGV1_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGV1.CellContentClick

    End Sub
End Class
