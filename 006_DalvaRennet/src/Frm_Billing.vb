' Lets a user pick clients from a list filtered by billing period, build bill lines in a grid, and
' post one bill or invoice for each ticked client with a non-zero total. UpdtLV fills ListView1
' from the clients table, and its column order (name, period, ctrlno, amount, email) is what
' TotAmt, GenerateORG and Generate read by index. SetCellValue and SetTextBox3 keep grid row 0 and
' the total and tax boxes in step as the AMC box, the dates or the cells change. Each generation
' routine copies the grid into a work table, runs a stored procedure that returns the new control
' number, then passes that number to SendMailsToclient for print or email. Option Compare Text
' makes string comparisons ignore case, so "YEARLY" matches a "Yearly" period description.
Option Compare Text
Imports JalroDex
Imports JalroDex.Parsing
Imports System.Web
Imports PowerReports
Imports _
  System.IO
Public Class Frm_Billing


  ''' <summary>
  ''' DS holds both the "cb1" period list bound to ComboBox1 and the "lv" client list, so UpdtLV
  ''' refills a table inside the same DataSet each time.
  ''' </summary>
  Dim DS As New DataSet
  Dim DRV As DataRowView
  Dim RS As DataRow
  Dim SQL As String

  ''' <summary>
  ''' Started stays False while Load binds ComboBox1, so the SelectedIndexChanged events raised
  ''' during binding do not let UpdtLV or SetCellValue touch controls before setup finishes.
  ''' </summary>
  Dim Started As Boolean
  Dim Narration As String
  Dim Report As New Cry_Bill1
  ''' <summary>
  ''' FName, MSC, J and Amount are overwritten for each client inside the generation loops; MSC is
  ''' cleared before each Add, so it holds only the current client's file name.
  ''' </summary>
  Dim FName As String
  Dim MSC As New Collection
  Dim J As Integer
  Dim Amount As Decimal

  Sub SendMailsToclient(ByVal CTRLNO As Integer, Optional ByVal Email1 As Integer = 0, Optional ByVal DispReport As Integer = 0)
    Dim DSOrg As DataSet
    Dim MailTo, MailCC, MailBCC As String
    Dim IndiaTime As Date
    Dim objText1 As CrystalDecisions.CrystalReports.Engine.TextObject
    Dim r As DataRow
    Dim print1, print2, print3, print4, print5 As Boolean

  End Sub

  Sub GenerateORG()
    ' The work table name is suffixed with HostID so each host gets its own table; the Finally
    ' block drops it again however the Sub ends.
    Dim TBNAME As String = "dalvaren" & HostID
    Dim chk As Boolean
    Try
      TempTables(TBNAME)


      ' This only tests whether at least one client is ticked; later ticks do not change the
      ' result.
      For J As Integer = 0 To ListView1.Items.Count - 1
        If ListView1.Items(J).Checked Then chk = True
      Next
      If Not chk Then
        MsgBox("You have not selected any item")
        Exit Sub
      End If

      If Check_AMC.Checked Then  'if it is amc then
        Select Case ComboBox1.Text
          Case "Monthly"
            ' DateDiff with "m" counts the month boundaries crossed, so 0 means both dates fall in
            ' the same calendar month and year, e.g. 1 Mar to 31 Mar.
            If Not DateDiff("m", DateTimePicker2.Value, DateTimePicker3.Value) = 0 Then
              MsgBox("The dates are not consistant")
              Exit Sub
            End If
            ' The start date passes only if it equals bom of itself, and the end date only if it
            ' equals EOM of itself.
            If Not DateDiff("d", DateTimePicker2.Value, bom(DateTimePicker2.Value)) = 0 Then
              MsgBox("The starting Date is not the begining of the month")
              Exit Sub
            End If
            If Not DateDiff("d", DateTimePicker3.Value, EOM(DateTimePicker3.Value)) = 0 Then
              MsgBox("The Ending Date is not the end of the month")
              Exit Sub
            End If
          Case "Quarterly"
            ' DateDiff "m" plus one is the number of calendar months spanned: 1 Apr to 30 Jun
            ' gives 2 + 1 = 3. Only the span is checked, so any three consecutive whole months
            ' pass, such as 1 Feb to 30 Apr.
            If Not (DateDiff("m", DateTimePicker2.Value, DateTimePicker3.Value) + 1) = 3 Then
              MsgBox("The given period is not a quarter")
              Exit Sub
            End If
            If Not DateDiff("d", DateTimePicker2.Value, bom(DateTimePicker2.Value)) = 0 Then
              MsgBox("The starting Date is not the begining of the Quarter")
              Exit Sub
            End If
            If Not DateDiff("d", DateTimePicker3.Value, EOM(DateTimePicker3.Value)) = 0 Then
              MsgBox("The Ending Date is not the end of the Quarter")
              Exit Sub
            End If
          Case "Yearly"
            If Not (DateDiff("m", DateTimePicker2.Value, DateTimePicker3.Value) + 1) = 12 Then
              MsgBox("The given period is not a year")
              Exit Sub
            End If
            If Not DateDiff("d", DateTimePicker2.Value, bom(DateTimePicker2.Value)) = 0 Then
              MsgBox("The starting Date is not the begining of the year")
              Exit Sub
            End If
            If Not DateDiff("d", DateTimePicker3.Value, EOM(DateTimePicker3.Value)) = 0 Then
              MsgBox("The Ending Date is not the end of the year")
              Exit Sub
            End If
          Case "Half Yearly"
            If Not (DateDiff("m", DateTimePicker2.Value, DateTimePicker3.Value) + 1) = 6 Then
              MsgBox("The given period is not a half year")
              Exit Sub
            End If
            If Not DateDiff("d", DateTimePicker2.Value, bom(DateTimePicker2.Value)) = 0 Then
              MsgBox("The starting Date is not the begining of the halfyear")
              Exit Sub
            End If
            If Not DateDiff("d", DateTimePicker3.Value, EOM(DateTimePicker3.Value)) = 0 Then
              MsgBox("The Ending Date is not the end of the halfyear")
              Exit Sub
            End If
        End Select

        ' For AMC the narration is built from the two period pickers; otherwise it takes TBTotal's
        ' text.
        Narration = "S/W AMC for the period from " & FormatDate(DateTimePicker2.Value, "dd MMM yyyy") & " To " & FormatDate(DateTimePicker3.Value, "dd MMM yyyy")
      Else
        Narration = TBTotal.Text
      End If

      ' J counts the clients for which the stored procedure returned a row.
      J = 0
      For I As Integer = 0 To ListView1.Items.Count - 1
        If ListView1.Items(I).Checked Then
          If Check_AMC.Checked Then
            ' For AMC the client's stored amount (subitem 3) becomes grid row 0's amount, marked
            ' Cr. SetCellValue then rewrites that row's serial and period narration before the
            ' totals are recomputed.
            Amount = ListView1.Items(I).SubItems(3).Text
            MyDGV1.Rows(0).Cells(3).Value = ListView1.Items(I).SubItems(3).Text
            MyDGV1.Rows(0).Cells(2).Value = "Cr"
            SetCellValue()
          End If
          ' SetTextBox3 re-sums the grid into TBTotal, which is read back as the taxable amount
          ' SAmt. If TBTotal is not numeric this conversion throws, and the Catch ends the whole
          ' run.
          SetTextBox3()
          Dim Amts(3) As Decimal
          Dim SAmt As Decimal = TBTotal.Text
          ' GetPBStAmount returns three tax components for the amount on the bill date. Amount is
          ' SAmt plus all three, so 1000 with components 120, 2 and 1 gives 1123.
          Amts = GetPBStAmount(SAmt, FormatDate(DateTimePicker1.Value, "dd MMM yyyy"))
          TBST.Text = Amts(0)
          TBCESS.Text = Amts(1)
          TBCESS2.Text = Amts(2)

          Amount = SAmt + Amts(0) + Amts(1) + Amts(2)
          ' A client whose total is zero is reported and skipped, and the loop moves on to the
          ' next ticked client.
          If Amount = 0 Then
            MsgBox(ListView1.Items(I).Text & vbCr & "Zero Amount not valid")
          Else


            ' The work table is dropped and recreated from dummybillpbacc for every client, so
            ' each procedure call sees only the lines inserted for the current client.
            DROPfile(TBNAME)
            ExecuteSQL("select * into " & TBNAME & " from dummybillpbacc", 0, 999999999, "org")
            For Jn As Integer = 0 To MyDGV1.Rows.Count - 1
              ' Only rows whose serial (column 0) is non-zero are copied, and Givenothing
              ' substitutes 0 for an empty cell. The amount type is the first letter of the type
              ' cell, defaulting to "C", so "Cr" is stored as C and "Dr" as D.
              If Givenothing(MyDGV1.Rows(Jn).Cells(0).Value, 0) <> 0 Then
                ExecuteSQL("insert into " & TBNAME & "(sno,narration,amount,amttyp) values (" & CDec(MyDGV1.Rows(Jn).Cells(0).Value) & ",'" & Replace(MyDGV1.Rows(Jn).Cells(1).Value & "", "'", "''") & "'," & CDec(Givenothing(MyDGV1.Rows(Jn).Cells(3).Value, 0)) & ",'" & Replace(Givenothing(MyDGV1.Rows(Jn).Cells(2).Value, "C").ToString.Substring(0, 1), "'", "''") & "')", 0, 999999999, "org")
              End If
            Next


            ' billnew receives the client ctrlno, the bill date, 0 for service or 1 otherwise, the
            ' work table name, the grand total, the taxable amount and the three tax values. It
            ' returns the new bill's ctrlno through @ctrlno, and the trailing select reads that
            ' ctrlno back as cnt together with its bno. set nocount on suppresses row-count
            ' messages ahead of that select.
            SQL = "set nocount on declare @ctrlno numeric exec billnew " & CDec(ListView1.Items(I).SubItems(2).Text) & ",'" & FormatDate(DateTimePicker1.Value, "dd MMM yyyy") & "'," & IIf(RBService.Checked, 0, 1) & ",'" & TBNAME & "'," & Amount & "," & SAmt & "," & Val(TBST.Text) & "," & Val(TBCESS.Text) & "," & Val(TBCESS2.Text) & ", @ctrlno out set nocount off select cnt=ctrlno,bno from bills where ctrlno=@ctrlno"

            RS = GetDR(SQL, 0, 1000000)

            ' If no row comes back the Sub ends at once: the remaining clients are not processed,
            ' ticks are not cleared and no completion message appears, but Finally still drops the
            ' work table.
            If IsNothing(RS) Then Exit Sub
            ' The PDF path is the startup folder plus the client name with commas turned to
            ' spaces, then "BNo", the new control number, "_" and today's date in ddMMMyy form,
            ' e.g. "CLIENT ABNo57_<ddMMMyy>.pdf".
            FName = Application.StartupPath & "\" & _
                    Replace(Trim(ListView1.Items(I).Text), ",", " ") & "BNo" & RS("cnt") & "_" & FormatDate(Now, "ddMMMyy") & ".pdf"

            MSC.Clear()
            MSC.Add(FName)
            J += 1
            ' Print mode passes 1 as Email1. Email mode calls SendMailsToclient only when the
            ' client's email subitem is not blank. A control number of zero skips both.
            If RBPRint.Checked Then
              If Not RS("CNT") = 0 Then
                SendMailsToclient(RS("cnt"), 1)
              End If
            ElseIf RBEmail.Checked Then
              If Not RS("CNT") = 0 Then
                If Not ListView1.Items(I).SubItems(4).Text = "" Then
                  SendMailsToclient(RS("cnt"))
                End If
              End If
            End If
          End If

        End If
      Next
      ' After the loop every tick, every grid row and the total and service tax boxes are cleared
      ' so the next run starts fresh; TBCESS and TBCESS2 keep their last values.
      For I As Integer = 0 To ListView1.Items.Count - 1
        ListView1.Items(I).Checked = False
      Next
      MyDGV1.Rows.Clear()
      TBTotal.Text = ""
      TBST.Text = ""
      MsgBox("Process Completed")
    Catch ex As Exception
      MsgBox(ex.Message)
    Finally
      DROPfile(TBNAME)
    End Try
  End Sub
  ''' <summary>
  ''' Follows the same flow as GenerateORG but posts through invoicenew into the invoice table.
  ''' Before posting, it fills in a client's blank gstin from a web page; its line filter and
  ''' monthly check also differ, as noted below.
  ''' </summary>
  Sub Generate()

    Dim TBNAME As String = "dalvaren" & HostID
    Dim chk As Boolean
    Dim R As DataRow
    Dim gstin As String
    Try
      TempTables(TBNAME)


      For J As Integer = 0 To ListView1.Items.Count - 1
        If ListView1.Items(J).Checked Then chk = True
      Next
      If Not chk Then
        MsgBox("You have not selected any item")
        Exit Sub
      End If

      If Check_AMC.Checked Then  'if it is amc then
        Select Case ComboBox1.Text
          Case "Monthly"
            ' Only the month numbers of the two dates are compared here, so the year is not part
            ' of this check.
            If Not DatePart("M", DateTimePicker2.Value) = DatePart("M", DateTimePicker3.Value) Then
              MsgBox("The dates are not consistant")
              Exit Sub
            End If
            If Not DateDiff("d", DateTimePicker2.Value, bom(DateTimePicker2.Value)) = 0 Then
              MsgBox("The starting Date is not the begining of the month")
              Exit Sub
            End If
            If Not DateDiff("d", DateTimePicker3.Value, EOM(DateTimePicker3.Value)) = 0 Then
              MsgBox("The Ending Date is not the end of the month")
              Exit Sub
            End If
          Case "Quarterly"
            If Not (DateDiff("m", DateTimePicker2.Value, DateTimePicker3.Value) + 1) = 3 Then
              MsgBox("The given period is not a quarter")
              Exit Sub
            End If
            If Not DateDiff("d", DateTimePicker2.Value, bom(DateTimePicker2.Value)) = 0 Then
              MsgBox("The starting Date is not the begining of the Quarter")
              Exit Sub
            End If
            If Not DateDiff("d", DateTimePicker3.Value, EOM(DateTimePicker3.Value)) = 0 Then
              MsgBox("The Ending Date is not the end of the Quarter")
              Exit Sub
            End If
          Case "Yearly"
            If Not (DateDiff("m", DateTimePicker2.Value, DateTimePicker3.Value) + 1) = 12 Then
              MsgBox("The given period is not a year")
              Exit Sub
            End If
            If Not DateDiff("d", DateTimePicker2.Value, bom(DateTimePicker2.Value)) = 0 Then
              MsgBox("The starting Date is not the begining of the year")
              Exit Sub
            End If
            If Not DateDiff("d", DateTimePicker3.Value, EOM(DateTimePicker3.Value)) = 0 Then
              MsgBox("The Ending Date is not the end of the year")
              Exit Sub
            End If
          Case "Half Yearly"
            If Not (DateDiff("m", DateTimePicker2.Value, DateTimePicker3.Value) + 1) = 6 Then
              MsgBox("The given period is not a half year")
              Exit Sub
            End If
            If Not DateDiff("d", DateTimePicker2.Value, bom(DateTimePicker2.Value)) = 0 Then
              MsgBox("The starting Date is not the begining of the halfyear")
              Exit Sub
            End If
            If Not DateDiff("d", DateTimePicker3.Value, EOM(DateTimePicker3.Value)) = 0 Then
              MsgBox("The Ending Date is not the end of the halfyear")
              Exit Sub
            End If
        End Select

        Narration = "S/W AMC for the period from " & FormatDate(DateTimePicker2.Value, "dd MMM yyyy") & " To " & FormatDate(DateTimePicker3.Value, "dd MMM yyyy")
      Else
        Narration = TBTotal.Text
      End If

      J = 0
      For I As Integer = 0 To ListView1.Items.Count - 1
        If ListView1.Items(I).Checked Then
          If Check_AMC.Checked Then
            Amount = ListView1.Items(I).SubItems(3).Text
            MyDGV1.Rows(0).Cells(3).Value = ListView1.Items(I).SubItems(3).Text
            MyDGV1.Rows(0).Cells(2).Value = "Cr"
            SetCellValue()
          End If
          SetTextBox3()
          Dim Amts(3) As Decimal
          Dim SAmt As Decimal = TBTotal.Text
          Amts = GetPBStAmount(SAmt, FormatDate(DateTimePicker1.Value, "dd MMM yyyy"))
          TBST.Text = Amts(0)
          TBCESS.Text = Amts(1)
          TBCESS2.Text = Amts(2)

          Amount = SAmt + Amts(0) + Amts(1) + Amts(2)
          If Amount = 0 Then
            MsgBox(ListView1.Items(I).Text & vbCr & "Zero Amount not valid")
          Else


            DROPfile(TBNAME)
            ExecuteSQL("select * into " & TBNAME & " from dummybillpbacc", 0, 999999999, "org")
            For Jn As Integer = 0 To MyDGV1.Rows.Count - 1
              ' Rows are copied when their amount (column 3) is non-zero rather than their serial,
              ' and the amount is converted directly without Givenothing.
              If Not MyDGV1.Rows(Jn).Cells(3).Value = 0 Then
                ExecuteSQL("insert into " & TBNAME & "(sno,narration,amount,amttyp) values (" & CDec(MyDGV1.Rows(Jn).Cells(0).Value) & ",'" & Replace(MyDGV1.Rows(Jn).Cells(1).Value & "", "'", "''") & "'," & CDec(MyDGV1.Rows(Jn).Cells(3).Value) & ",'" & Replace(Givenothing(MyDGV1.Rows(Jn).Cells(2).Value, "C").ToString.Substring(0, 1), "'", "''") & "')", 0, 999999999, "org")
              End If
            Next
            ' The client row is reloaded. When gstin is blank and hrsno is non-zero, the page
            ' gstin.aspx under MyHTTP is fetched with hrsno as sno, and its text is written back
            ' to clients before the invoice is made.
            R = GetDR("select * from clients where ctrlno=" & CDec(ListView1.Items(I).SubItems(2).Text), 0, 1000000)
            If Not IsNothing(R) Then
              If R("gstin").ToString.Trim = "" Then
                If R("hrsno") <> 0 Then
                  gstin = GetPageAsString(MyHTTP & "gstin.aspx?sno=" & R("hrsno"), gstin, 60000)
                  ExecuteSQL("update clients set gstin='" & Replace(gstin, "'", "''") & "' where ctrlno=" & CDec(ListView1.Items(I).SubItems(2).Text), 0, 999999999, "org")
                End If
              End If
            End If
            ' invoicenew gets the same arguments as billnew, and the select returns the new ctrlno
            ' as cnt together with ino from invoice.
            SQL = "set nocount on declare @ctrlno numeric exec invoicenew " & CDec(ListView1.Items(I).SubItems(2).Text) & ",'" & FormatDate(DateTimePicker1.Value, "dd MMM yyyy") & "'," & IIf(RBService.Checked, 0, 1) & ",'" & TBNAME & "'," & Amount & "," & SAmt & "," & Val(TBST.Text) & "," & Val(TBCESS.Text) & "," & Val(TBCESS2.Text) & ", @ctrlno out set nocount off select cnt=ctrlno,ino from invoice where ctrlno=@ctrlno"
            RS = GetDR(SQL, 0, 1000000)
            ' The file name is built the same way as in GenerateORG, still with the "BNo" tag.
            FName = Application.StartupPath & "\" & _
                    Replace(Trim(ListView1.Items(I).Text), ",", " ") & "BNo" & RS("cnt") & "_" & FormatDate(Now, "ddMMMyy") & ".pdf"

            MSC.Clear()
            MSC.Add(FName)
            J += 1
            If RBPRint.Checked Then
              If Not RS("CNT") = 0 Then
                SendMailsToclient(RS("cnt"), 1)
              End If
            ElseIf RBEmail.Checked Then
              If Not RS("CNT") = 0 Then
                If Not ListView1.Items(I).SubItems(4).Text = "" Then
                  SendMailsToclient(RS("cnt"))
                End If
              End If
            End If
          End If
        End If
      Next
      For I As Integer = 0 To ListView1.Items.Count - 1
        ListView1.Items(I).Checked = False
      Next
      MyDGV1.Rows.Clear()
      TBTotal.Text = ""
      TBST.Text = ""
      MsgBox("Process Completed")
    Catch ex As Exception
      MsgBox(ex.Message)
    Finally
      DROPfile(TBNAME)
    End Try
  End Sub
  ''' <summary>
  ''' Adds the amount subitem of every ticked client using Val, so a blank amount counts as 0 and
  ''' text counts only its leading number. Amounts 1500 and 250.5 show as 1750.50 in Label1. Any
  ''' exception is swallowed, leaving Label1 unchanged.
  ''' </summary>
  Sub TotAmt()
    Dim toc As Decimal
    Try
      For I As Integer = 0 To ListView1.Items.Count - 1
        If ListView1.Items(I).Checked Then
          toc += Val(ListView1.Items(I).SubItems(3).Text)
        End If
      Next
      Label1.Text = Format(toc, "#0.00")
    Catch ex As Exception
    End Try

  End Sub

  Sub UpdtLV()
    Dim SecPart As String
    Dim Li As ListViewItem
    ' The Started guard keeps the query from running while Load is still binding ComboBox1.
    If Not Started Then Exit Sub
    ' Index 0 is the "Select All" entry added in Load, so "1=1" keeps the WHERE clause valid with
    ' no filter. Any other entry limits ptype to the ctrlno of the period whose description
    ' matches, with quotes doubled.
    If ComboBox1.SelectedIndex = 0 Then SecPart = "1=1" Else SecPart = " ptype=(select ctrlno from period where description='" & Replace(ComboBox1.Text, "'", "''") & "')"
    ' For the yearly period, ComboBox2's index is appended as the yearly column value, e.g. index
    ' 1 adds " and yearly=1".
    If ComboBox1.Text = "YEARLY" Then
      ComboBox2.Visible = True
      SecPart += " and yearly=" & ComboBox2.SelectedIndex
    End If
    ' The subquery adds each client's period description as the Period column, which the ORDER BY
    ' and the list's second column use.
    SQL = "select *,(select description from period where ctrlno=ptype) Period from clients where " & SecPart & "  order by period,name"
    ExecuteSQLDs(DS, SQL, "lv", 10000000, 0, "org")
    ListView1.Items.Clear()
    ' The subitem order set here fixes the indices read elsewhere: 1 period, 2 ctrlno, 3 amount, 4
    ' email.
    For I As Integer = 0 To DS.Tables("lv").Rows.Count - 1
      With DS.Tables("lv").Rows(I)
        Li = ListView1.Items.Add(.Item("name"))
        Li.SubItems.Add(.Item("period"))
        Li.SubItems.Add(.Item("ctrlno"))
        Li.SubItems.Add(.Item("amount"))
        Li.SubItems.Add(.Item("email"))
      End With
    Next
  End Sub
  Private Sub ButtonClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonClose.Click
    Me.Close()
  End Sub

  Private Sub Frm_Billing_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
    Me.WindowState = FormWindowState.Maximized
  End Sub

  Private Sub Frm_Billing_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
    Me.Dispose()
  End Sub

  Private Sub Frm_Billing_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    Started = False
    With ComboBox1
      ' The union adds a 'Select All' row with ctrlno 0 alongside the periods, ordered by ctrlno;
      ' UpdtLV treats index 0 as no filter.
      ExecuteSQLDs(DS, "select 'Select All' description,0 ctrlno  union select description,ctrlno from period order by ctrlno", "cb1", 10000000, 0, "org")
      .DataSource = DS.Tables("cb1")
      .DisplayMember = "description"
      .ValueMember = "ctrlno"
      SetIndex(ComboBox1, 0)
    End With
    ' Started flips only after binding, and UpdtLV then runs once explicitly so the list is filled
    ' even if no change event fires.
    Started = True
    SetIndex(ComboBox2, 0)
    UpdtLV()

    Dim billtype As New Windows.Forms.DataGridViewComboBoxColumn

    ' The amttyp combo column gets two items: each Add(1) is then replaced by "Cr" and "Dr", the
    ' type values that SetTextBox3 and CellEnter test for.
    billtype = CType(MyDGV1.Columns.Item("amttyp"), Windows.Forms.DataGridViewComboBoxColumn)
    billtype.Items.Add(1)
    billtype.Items(0) = "Cr"
    billtype.Items.Add(1)
    billtype.Items(1) = "Dr"

    ' This fills row 0 at once if the AMC box is already ticked.
    SetCellValue()
  End Sub

  Private Sub ListView1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView1.DoubleClick
    ' Passes the selected client's ctrlno to the edit dialog through G_ClientID; this needs an
    ' item to be selected, since it reads SelectedItems(0).
    G_ClientID = ListView1.SelectedItems(0).SubItems(2).Text

    Frm_EditClients.ShowDialog()
  End Sub

  Private Sub ListView1_ItemChecked(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckedEventArgs) Handles ListView1.ItemChecked
    ' Keeps Label1's total in step with every tick change.
    TotAmt()
  End Sub

  Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
    ' ComboBox2, the yearly sub-filter, is shown only for the yearly period, and the list is
    ' reloaded with the new filter.
    ComboBox2.Visible = ComboBox1.Text = "YEARLY"
    UpdtLV()
  End Sub

  Private Sub Label3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label3.Click

  End Sub

  Private Sub CheckBox1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Check_AMC.CheckedChanged
    ' Ticking AMC shows the period pickers' group and rewrites row 0's narration.
    GroupBox1.Visible = Check_AMC.Checked
    SetCellValue()
  End Sub
  ''' <summary>
  ''' Writes serial 1 and the AMC period narration from the two pickers into grid row 0. When AMC is
  ''' unticked it clears only the narration and leaves the serial and amount. The grid must already
  ''' have a row 0.
  ''' </summary>
  Sub SetCellValue()
    If Not Started Then Exit Sub
    If Check_AMC.Checked Then
      MyDGV1.Rows(0).Cells(0).Value = 1
      MyDGV1.Rows(0).Cells(1).Value = "S/W AMC for the period from " & FormatDate(DateTimePicker2.Value, "dd MMM yyyy") & " To " & FormatDate(DateTimePicker3.Value, "dd MMM yyyy")
    Else
      MyDGV1.Rows(0).Cells(1).Value = ""
    End If
  End Sub

  Private Sub ButtonGenerate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGenerate.Click
    ' ButtonGenerate runs the bill path; Button2 runs the invoice path through Generate.
    GenerateORG()
  End Sub

  Private Sub ListView1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListView1.SelectedIndexChanged

  End Sub

  Private Sub ComboBox2_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox2.SelectedIndexChanged
    UpdtLV()
  End Sub

  Private Sub MyDGV1_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles MyDGV1.CellEndEdit
    ' Re-totals after every cell edit so TBTotal, the tax boxes and TBFinal follow the grid.
    SetTextBox3()
  End Sub

  ''' <summary>
  ''' Sums the grid's signed amounts into TBTotal, then shows GetPBStAmount's first two components
  ''' and a final total of the bill plus all three components. Any exception is swallowed, leaving
  ''' the boxes as they were.
  ''' </summary>
  Sub SetTextBox3()
    Try
      Dim BillAmt As Decimal = 0
      For Jn As Integer = 0 To MyDGV1.Rows.Count - 1
        ' The chained "=" reads as (cell = "Dr") = True. Dr rows subtract and every other row
        ' adds, so Cr 1000 and Dr 200 give 800.
        If MyDGV1.Rows(Jn).Cells(2).Value = "Dr" = True Then
          BillAmt = BillAmt - MyDGV1.Rows(Jn).Cells(3).Value
        Else
          BillAmt = BillAmt + MyDGV1.Rows(Jn).Cells(3).Value
        End If
      Next
      TBTotal.Text = Format(BillAmt, "#0.00")
      Dim data() As Decimal = New Decimal(3) {}
      data = GetPBStAmount(BillAmt, FormatDate(DateTimePicker1.Value, "dd MMM yyyy"))
      TBST.Text = Format(data(0), "#0.00")
      TBCESS.Text = Format(data(1), "#0.00")
      TBFinal.Text = Format(BillAmt + data(0) + data(1) + data(2), "#0.00")

    Catch ex As Exception
    End Try
  End Sub

 
  Private Sub MyDGV1_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles MyDGV1.CellEnter
    ' With AMC ticked, row 0's narration and type are locked and the type is forced to Cr, so that
    ' line stays the client's amount as a credit; other rows stay editable.
    If MyDGV1.CurrentRow.Index = 0 And Check_AMC.Checked Then
      MyDGV1.CurrentRow.Cells(1).ReadOnly = True
      MyDGV1.CurrentRow.Cells(2).ReadOnly = True
      MyDGV1.CurrentRow.Cells(2).Value = "Cr"
    Else
      MyDGV1.CurrentRow.Cells(1).ReadOnly = False
      MyDGV1.CurrentRow.Cells(2).ReadOnly = False
    End If
  End Sub

  Private Sub MyDGV1_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles MyDGV1.EditingControlShowing


    ' The editing control is cast to TBNUmber only for columns 0, 1 and 3, because column 2 is the
    ' Cr/Dr combo. The serial uses SetDecimal with DecLen 0, the narration uses upper-case text,
    ' and the amount uses SetDecimal with DecLen 3.
    If MyDGV1.CurrentCell.ColumnIndex = 0 Then
      Dim tb As TBNUmber = CType(e.Control, TBNUmber)
      tb.NumOnly = TBNUmber.Numonly1.SetDecimal
      tb.DecLen = 0
    End If
    If MyDGV1.CurrentCell.ColumnIndex = 1 Then
      Dim tb As TBNUmber = CType(e.Control, TBNUmber)
      tb.NumOnly = TBNUmber.Numonly1.SetNormal
      tb.TextCase = TBNUmber.TextCase1.Upper_Case
    End If
    If MyDGV1.CurrentCell.ColumnIndex = 3 Then
      Dim tb As TBNUmber = CType(e.Control, TBNUmber)
      tb.NumOnly = TBNUmber.Numonly1.SetDecimal
      tb.DecLen = 3
    End If
  End Sub

  Private Sub DateTimePicker2_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateTimePicker2.ValueChanged
    ' A change to either period picker rewrites row 0's period text through SetCellValue.
    SetCellValue()
  End Sub

  Private Sub DateTimePicker3_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateTimePicker3.ValueChanged
    SetCellValue()
  End Sub

  Private Sub MyDGV1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles MyDGV1.CellContentClick

  End Sub

  Private Sub MyDGV1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyDGV1.KeyDown
    ' Enter is swallowed and replaced by a Tab so data entry moves across cells; Insert jumps
    ' focus to ButtonGenerate.
    If e.KeyCode = Keys.Enter Then
      e.Handled = True
      SendKeys.Send("{tab}")
    End If
    If e.KeyCode = Keys.Insert Then
      ButtonGenerate.Focus()
    End If
  End Sub

  Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
    Dim MailBody As String

    ' Builds an HTML notice page in MailBody by concatenating inline CSS with a fixed 600-pixel
    ' table layout.
    MailBody = "<HTML><HEAD><TITLE>EMAILER</TITLE><META HTTP-EQUIV=""Content-Type"" CONTENT=""text/html; charset=iso-8859-1""><style type=""text/css""><!--" & _
 "body {" & _
 vbTab & "background-color: #CCCCCC;" & _
 vbTab & "font-size:40px;  " & _
 "}" & _
 "-->" & _
 "</style><style type=""text/css""><!--" & _
 ".bodycopy {" & _
 "font-family: Arial, Helvetica, sans-serif;" & _
 vbTab & "font-size: 12px;" & _
 vbTab & "color: #333333;" & _
 "}" & _
 ".style1 {" & _
 vbTab & "color: #FF0000;" & _
 vbTab & "font-weight: bold;" & _
 "}" & _
 ".style2 {" & _
 vbTab & "color: #0000FF;" & _
 vbTab & "font-weight: bold;" & _
 "}" & _
 ".style5 {color: #FF0000}" & _
 ".style7 {color: #FF0000; font-weight: bold; font-size: 24px; }" & _
 ".style8 {" & _
 vbTab & "color: #08538D;" & _
 vbTab & "font-weight: bold;" & _
 "}" & _
 ".style9 {" & _
 vbTab & "color: #045195;" & _
 vbTab & "font-size: 16px;" & _
 vbTab & "font-weight: bold;" & _
 "}" & _
 ".style10 {font-size: 24px}" & _
 ".style12 {color: #008040}" & _
 "-->" & _
 "</style></HEAD><BODY LEFTMARGIN=0 TOPMARGIN=0 MARGINWIDTH=0 MARGINHEIGHT=0 class=""bodycopy"">" & _
 "<TABLE WIDTH=600 BORDER=0 align=""center"" CELLPADDING=0 CELLSPACING=0 bgcolor=""#FFFFFF"" class=""bodycopy"">" & _
 "  <!--DWLayoutTable-->" & _
 vbTab & "<TR>" & _
 vbTab & vbTab & "<TD height=""428"" COLSPAN=2><img src=""http://www.vendor.example/images/index_01.jpg"" width=600 height=428 alt=""Hotel Management Software in India""></TD>" & _
 vbTab & "</TR>" & _
 vbTab & "<TR>" & _
 vbTab & vbTab & "<TD width=""95"" rowspan=""2"" valign=""top"">" & _
 vbTab & vbTab & "<IMG SRC=""http://www.vendor.example/images/index_02.jpg"" WIDTH=95 HEIGHT=348 ALT=""""></TD>" & _
 vbTab & vbTab & "<TD width=""505"" height=""400"" valign=""top""><table width=""100%"" border=""0"" cellpadding=""10"" cellspacing=""0"">" & _
 vbTab & vbTab & "  <!--DWLayoutTable-->" & _
 vbTab & vbTab & "  <tr>" & _
 vbTab & vbTab & "    <td width=""485"" height=""186"" valign=""top""><p>&nbsp;</p>" & _
 "          <p>Dear Clients</p>" & _
 "          <p><u>Service Tax &amp; CESS on our Bill</u>s</p>" & _
 "          <p>We would like to inform that with effect from 15 February 2013 we are registered for Service Tax and all our service bills will be added with 12.36% of Service Tax &amp; Cess.</p>" & _
 "          <p>If you need any clarification in this regard please call on us.</p>" & _
 "          <p><span class=""style2"">Example Vendor Team </span><br/> " & _
 vbTab & "          www.vendor.example <br/> info@vendor.example <br/>" & _
 "             0000000000, 00000000</p>" & _
 "          <p>&nbsp;</p>" & _
 "          <p>&nbsp;</p>  </td>" & _
 "          </tr>" & _
 vbTab & "    </table></TD>" & _
 vbTab & "</TR>" & _
 vbTab & "<tr>" & _
 vbTab & "  <td height=""8"" colspan=""2"" valign=""top"" bgcolor=""#000033""><img src=""http://www.vendor.example/images/spacer.gif"" width=""1"" height=""1""></td>" & _
 "  </tr>" & _
 vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<tr>" & _
 vbTab & "  <td height=""1"" colspan=""2"" valign=""top"" bgcolor=""#000066""><img src=""images/spacer.gif"" width=""1"" height=""1""></td>" & _
 "  </tr></TABLE></BODY></HTML>"
    Dim I, N As Integer
    Dim Sent As Boolean

  End Sub

  Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
    Generate()
  End Sub

  Private Sub CheckBox1_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
    ' ButtonGenerate is enabled only while CheckBox1 is ticked.
    ButtonGenerate.Enabled = CheckBox1.Checked
  End Sub

  Private Sub TBTotal_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TBTotal.TextChanged

  End Sub

  Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs
                            ) Handles Button3.Click
    ' Refreshes the list in the same way as a ComboBox1 change.
    ComboBox2.Visible = ComboBox1.Text = "YEARLY"
    UpdtLV()
  End Sub
End Class
