' Lets each workstation pick six printer destinations and a set of print options, then stores them
' in the database keyed by this computer's name. On load, the list is filled with fixed ports, a
' text-file path and the installed printers, and RefreshData pulls the saved setprinter rows and
' settingcatelog values into the controls and the G_ globals. Buttons 1 to 6 only copy the
' selected list entry into the matching label, so the labels act as the staging area. ButtonUpdate
' writes labels, check boxes and options back to the database and the globals in one pass.
Option Compare Text
Public Class Frm_SetPrinter

    Public Sub RefreshData()
        On Error Resume Next
        Using MyConnection As New SqlClient.SqlConnection(CnString)
            MyConnection.Open()
            Dim cmd As New SqlClient.SqlCommand
            Dim dr As SqlClient.SqlDataReader
            cmd.Connection = MyConnection
            ' A null ThisComputerName is sent as an empty string, so it matches only rows saved
            ' with an empty name.
            cmd.Parameters.AddWithValue("@computername", If(ThisComputerName, ""))
            cmd.CommandText = "select * from setprinter where computername=@computername and printernumber = 1"
            dr = cmd.ExecuteReader
            If dr.Read Then
                G_GENERALPRINTER = Trim(dr("PrinterName"))
                ' A printertype of 1 ticks the slot's box. Any other value clears it.
                CheckBox1.Checked = (dr("printertype") = 1)
            End If
            dr.Close()
            cmd.CommandText = "select * from setprinter where computername=@computername and printernumber = 2"
            dr = cmd.ExecuteReader
            If dr.Read Then
                G_FINALBILLPRINTER = Trim(dr("PrinterName"))
                CheckBox2.Checked = (dr("printertype") = 1)
            End If
            dr.Close()
            cmd.CommandText = "select * from setprinter where computername=@computername and printernumber = 3"
            dr = cmd.ExecuteReader
            If dr.Read Then
                G_KOTBILLPRINTER = Trim(dr("PrinterName"))
                ' String.Contains is an ordinal, case-sensitive match, so Option Compare Text does
                ' not apply here. Only the exact lowercase "(redirected" triggers the lookup.
                If G_KOTBILLPRINTER.Contains("(redirected") Then
                    For Each str As Object In Drawing.Printing.PrinterSettings.InstalledPrinters
                        ' Keeps the text before "(redirected" and searches the installed printers
                        ' for a name containing it. Example: "Kitchen (redirected 3)" gives
                        ' IndexOf 8 and prefix "Kitchen ". There is no Exit For, so the last
                        ' matching printer wins, and with no match the stored name stays. A name
                        ' that starts with "(redirected" gives an empty prefix, which every
                        ' printer name contains.
                        If str.ToString.Contains(G_KOTBILLPRINTER.Substring(0, G_KOTBILLPRINTER.IndexOf("(redirected"))) Then
                            G_KOTBILLPRINTER = str
                        End If
                    Next
                End If
                CheckBox3.Checked = (dr("printertype") = 1)
            End If
            dr.Close()
            cmd.CommandText = "select * from setprinter where computername=@computername and printernumber = 4"
            dr = cmd.ExecuteReader
            If dr.Read Then
                G_KOTPRINTER = Trim(dr("PrinterName"))
                ' Same redirected-name lookup as slot 3, applied to slot 4.
                If G_KOTPRINTER.Contains("(redirected") Then
                    For Each str As Object In Drawing.Printing.PrinterSettings.InstalledPrinters
                        If str.ToString.Contains(G_KOTPRINTER.Substring(0, G_KOTPRINTER.IndexOf("(redirected"))) Then
                            G_KOTPRINTER = str
                        End If
                    Next
                End If
                CheckBox4.Checked = (dr("printertype") = 1)
            End If
            dr.Close()
            cmd.CommandText = "select * from setprinter where computername=@computername and printernumber = 5"
            dr = cmd.ExecuteReader
            If dr.Read Then
                G_132COLPRINTER = Trim(dr("PrinterName"))
                CheckBox5.Checked = (dr("printertype") = 1)
            End If
            dr.Close()
            cmd.CommandText = "select * from setprinter where computername=@computername and printernumber = 6"
            dr = cmd.ExecuteReader
            If dr.Read Then
                G_CHEQUEPRINTER = Trim(dr("PrinterName"))
                CheckBox6.Checked = (dr("printertype") = 1)
            End If
            dr.Close()
            ' Labels are filled from the globals, not from the readers, so slots with no saved row
            ' still show whatever the globals already held.
            LabelPriner1.Text = G_GENERALPRINTER
            LabelPriner2.Text = G_FINALBILLPRINTER
            LabelPriner3.Text = G_KOTBILLPRINTER
            LabelPriner4.Text = G_KOTPRINTER
            LabelPriner5.Text = G_132COLPRINTER
            LabelPriner6.Text = G_CHEQUEPRINTER

            ' Control 1001 selects one of four billing modes: values 0 to 3 check RadioButton1 to
            ' RadioButton4. Any other value sets all four to unchecked.
            Cmd.CommandText = "select * from settingcatelog where computername=@computername and controlno=1001"
            DR = Cmd.ExecuteReader
            If DR.Read Then
                RadioButton1.Checked = (DR("controlvalue") = 0)
                RadioButton2.Checked = (DR("controlvalue") = 1)
                RadioButton3.Checked = (DR("controlvalue") = 2)
                RadioButton4.Checked = (DR("controlvalue") = 3)
            End If
            DR.Close()
            Cmd.CommandText = "select * from settingcatelog where computername=@computername and controlno=1002"
            DR = Cmd.ExecuteReader
            If DR.Read Then
                CheckBoxKOTDirecttoKitchen.Checked = (DR("controlvalue") = 1)
            End If
            DR.Close()
            Cmd.CommandText = "select * from settingcatelog where computername=@computername and controlno=1003"
            DR = Cmd.ExecuteReader
            If DR.Read Then
                CheckBoxEnableAutoCutter.Checked = (DR("controlvalue") = 1)
            End If
            DR.Close()
            Cmd.CommandText = "select * from settingcatelog where computername=@computername and controlno=1004"
            DR = Cmd.ExecuteReader
            If DR.Read Then
                ' The stored value is converted implicitly to text for the line-count box.
                TBLines.Text = DR("controlvalue")
            End If
            DR.Close()
            Cmd.CommandText = "select * from settingcatelog where computername=@computername and controlno=1005"
            DR = Cmd.ExecuteReader
            If DR.Read Then
                KOTatKitchenLines.Text = DR("controlvalue")
            End If
            DR.Close()
            Cmd.CommandText = "select * from settingcatelog where computername=@computername and controlno=1006"
            DR = Cmd.ExecuteReader
            If DR.Read Then
                CheckBox_DMPPrePrinted.Checked = (DR("controlvalue") = 1)
            End If
            DR.Close()

            ' Options 1007 to 1009 go through Module1.GetCatelog instead of direct queries. A box
            ' is ticked only when the returned value equals 1.
            CheckBoxUSB.Checked = (Module1.GetCatelog("frm_setprinter", 1007, 0) = 1)
            CheckBoxBold.Checked = (Module1.GetCatelog(Me, 1008, 0) = 1)
            CHK_SingleKOT.Checked = (Module1.GetCatelog("frm_setprinter", 1009, 0) = 1)
            MyConnection.Close()
        End Using
    End Sub

    ''' <summary>
    ''' Runs on every activation, so the form is re-maximized each time it regains focus.
    ''' </summary>
    Private Sub Frm_SetPrinter_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub Frm_SetPrinter_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        MyBase.Dispose()
    End Sub

    ''' <summary>
    ''' Fixed entries come first: five LPT ports, then a text-file path, then every installed
    ''' printer. RefreshData runs after the list is filled, so the saved settings load over a
    ''' complete list.
    ''' </summary>
    Private Sub Frm_SetPrinter_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ListView1.Items.Add("LPT1")
        ListView1.Items.Add("LPT2")
        ListView1.Items.Add("LPT3")
        ListView1.Items.Add("LPT4")
        ListView1.Items.Add("LPT5")
        ListView1.Items.Add("C:\text1.txt")
        For Each Item As Object In Drawing.Printing.PrinterSettings.InstalledPrinters
            ListView1.Items.Add(Item.ToString)
        Next
        RefreshData()
    End Sub

    Private Sub ButtonAddtoList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAddtoList.Click
        ' A typed name is added only to the list on screen. It is saved only if it is later copied
        ' into a label and Update is pressed.
        If TbNumber1.Text <> "" Then ListView1.Items.Add(TbNumber1.Text)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Each slot button copies the first selected entry into its own label. With nothing
        ' selected, the label is left as it was, and nothing is saved until Update.
        If ListView1.SelectedItems.Count > 0 Then
            LabelPriner1.Text = ListView1.SelectedItems(0).Text
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If ListView1.SelectedItems.Count > 0 Then
            LabelPriner2.Text = ListView1.SelectedItems(0).Text
        End If
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        If ListView1.SelectedItems.Count > 0 Then
            LabelPriner3.Text = ListView1.SelectedItems(0).Text
        End If
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        If ListView1.SelectedItems.Count > 0 Then
            LabelPriner4.Text = ListView1.SelectedItems(0).Text
        End If
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        If ListView1.SelectedItems.Count > 0 Then
            LabelPriner5.Text = ListView1.SelectedItems(0).Text
        End If
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        If ListView1.SelectedItems.Count > 0 Then
            LabelPriner6.Text = ListView1.SelectedItems(0).Text
        End If
    End Sub

    Private Sub ButtonExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExit.Click
        Me.Close()
    End Sub

    Private Sub ButtonRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRefresh.Click
        RefreshData()
    End Sub

    Private Sub CheckBox7_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    ''' <summary>
    ''' Saves in this order: globals from labels, delete this computer's printer rows, insert six
    ''' fresh rows, write options 1001 to 1009, then refresh the option globals. Deleting first
    ''' leaves one row per printernumber for this computer.
    ''' </summary>
    Private Sub ButtonUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonUpdate.Click
        Dim mystring As String = ""
        G_GENERALPRINTER = LabelPriner1.Text
        G_FINALBILLPRINTER = LabelPriner2.Text
        G_KOTBILLPRINTER = LabelPriner3.Text
        G_KOTPRINTER = LabelPriner4.Text
        G_132COLPRINTER = LabelPriner5.Text
        G_CHEQUEPRINTER = LabelPriner6.Text
        Dim cmd As SqlClient.SqlCommand
        Dim BIllmode As Integer
        Using MyConnection As New SqlClient.SqlConnection(CnString)
            MyConnection.Open()
            mystring = "delete from setprinter where computername=@computername"
            cmd = New SqlClient.SqlCommand(mystring, MyConnection)
            cmd.Parameters.AddWithValue("@computername", If(ThisComputerName, ""))
            ' The command keeps @computername in its Parameters collection after the delete, so
            ' each insert below reuses it.
            cmd.ExecuteNonQuery()

            ' @printername is added once here. Each later insert only changes its Value before
            ' running.
            cmd.Parameters.AddWithValue("@printername", G_GENERALPRINTER)
            mystring = "insert into setprinter (computername,printername,printernumber,printertype) values " _
            & "(@computername,@printername,1," & IIf(CheckBox1.Checked, 1, 0) & ")"
            cmd.CommandText = mystring
            cmd.ExecuteNonQuery()
            cmd.Parameters("@printername").Value = G_FINALBILLPRINTER
            mystring = "insert into setprinter (computername,printername,printernumber,printertype) values " _
            & "(@computername,@printername,2," & IIf(CheckBox2.Checked, 1, 0) & ")"
            cmd.CommandText = mystring
            cmd.ExecuteNonQuery()
            cmd.Parameters("@printername").Value = G_KOTBILLPRINTER
            mystring = "insert into setprinter (computername,printername,printernumber,printertype) values " _
            & "(@computername,@printername,3," & IIf(CheckBox3.Checked, 1, 0) & ")"
            cmd.CommandText = mystring
            cmd.ExecuteNonQuery()
            cmd.Parameters("@printername").Value = G_KOTPRINTER
            mystring = "insert into setprinter (computername,printername,printernumber,printertype) values " _
            & "(@computername,@printername,4," & IIf(CheckBox4.Checked, 1, 0) & ")"
            cmd.CommandText = mystring
            cmd.ExecuteNonQuery()
            cmd.Parameters("@printername").Value = G_132COLPRINTER
            mystring = "insert into setprinter (computername,printername,printernumber,printertype) values " _
            & "(@computername,@printername,5," & IIf(CheckBox5.Checked, 1, 0) & ")"
            cmd.CommandText = mystring
            cmd.ExecuteNonQuery()
            cmd.Parameters("@printername").Value = G_CHEQUEPRINTER
            mystring = "insert into setprinter (computername,printername,printernumber,printertype) values " _
            & "(@computername,@printername,6," & IIf(CheckBox6.Checked, 1, 0) & ")"
            cmd.CommandText = mystring
            cmd.ExecuteNonQuery()

            ' BIllmode starts at the Integer default of 0, so with no radio button checked the
            ' saved mode is 0.
            If RadioButton1.Checked Then BIllmode = 0
            If RadioButton2.Checked Then BIllmode = 1
            If RadioButton3.Checked Then BIllmode = 2
            If RadioButton4.Checked Then BIllmode = 3
            SetCatelog(Me, 1001, BIllmode, "NIL")
            SetCatelog(Me, 1002, IIf(CheckBoxKOTDirecttoKitchen.Checked, 1, 0), "NIL")
            SetCatelog(Me, 1003, IIf(CheckBoxEnableAutoCutter.Checked, 1, 0), "NIL")
            ' Val reads leading digits only: "12abc" saves 12, and empty or non-numeric text saves
            ' 0.
            SetCatelog(Me, 1004, Val(TBLines.Text), "NIL")
            ' The kitchen line count is saved here but, unlike TBLines, is not copied into any
            ' global in this method.
            SetCatelog(Me, 1005, Val(KOTatKitchenLines.Text), "NIL")
            SetCatelog(Me, 1006, IIf(CheckBox_DMPPrePrinted.Checked, 1, 0), "NIL")
            SetCatelog(Me, 1007, IIf(CheckBoxUSB.Checked, 1, 0), "NIL")
            SetCatelog(Me, 1008, IIf(CheckBoxBold.Checked, 1, 0), "NIL")
            SetCatelog(Me, 1009, IIf(CHK_SingleKOT.Checked, 1, 0), "NIL")
            ' The option globals are set from the same control states just saved. The new settings
            ' therefore apply without reloading.
            G_PrePrintedKOT = IIf(CheckBox_DMPPrePrinted.Checked, 1, 0)
            G_BILLPRINTER = BIllmode
            G_PrintAtKitchen = IIf(CheckBoxKOTDirecttoKitchen.Checked, 1, 0)
            G_AUTOCUTTER = IIf(CheckBoxEnableAutoCutter.Checked, 1, 0)
            G_Kit_End_Lines = Val(TBLines.Text)
            G_EpsonUSB = IIf(CheckBoxUSB.Checked, 1, 0)
        End Using

        ' Indexes 0 to 5 of G_KITPrinterType match printernumbers 1 to 6, the same flags inserted
        ' as printertype above.
        G_KITPrinterType(0) = IIf(CheckBox1.Checked, 1, 0)
        G_KITPrinterType(1) = IIf(CheckBox2.Checked, 1, 0)
        G_KITPrinterType(2) = IIf(CheckBox3.Checked, 1, 0)
        G_KITPrinterType(3) = IIf(CheckBox4.Checked, 1, 0)
        G_KITPrinterType(4) = IIf(CheckBox5.Checked, 1, 0)
        G_KITPrinterType(5) = IIf(CheckBox6.Checked, 1, 0)
        ' Redirect resolution runs after the inserts. The database keeps the label text, such as
        ' the "(redirected" form, while G_KOTPRINTER holds the installed printer name that was
        ' found.
        If G_KOTPRINTER.Contains("(redirected") Then
            For Each str As Object In Drawing.Printing.PrinterSettings.InstalledPrinters
                If str.ToString.Contains(G_KOTPRINTER.Substring(0, G_KOTPRINTER.IndexOf("(redirected"))) Then
                    G_KOTPRINTER = str
                End If
            Next
        End If
        ' Same resolution for the slot-3 global, with the same last-match and empty-prefix
        ' behavior as in RefreshData.
        If G_KOTBILLPRINTER.Contains("(redirected") Then
            For Each str As Object In Drawing.Printing.PrinterSettings.InstalledPrinters
                If str.ToString.Contains(G_KOTBILLPRINTER.Substring(0, G_KOTBILLPRINTER.IndexOf("(redirected"))) Then
                    G_KOTBILLPRINTER = str
                End If
            Next
        End If
        ' This method has no error trap, so a failing query raises an exception before this
        ' message is shown.
        MsgBox("Changes Effected Successfully")
    End Sub

    Private Sub CheckBox3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox3.CheckedChanged
        ' The USB option is shown only while slot 3 or slot 4 is ticked. Because RefreshData sets
        ' these boxes, a loaded change also updates the visibility.
        CheckBoxUSB.Visible = (CheckBox3.Checked Or CheckBox4.Checked)
    End Sub

    Private Sub CheckBox4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox4.CheckedChanged
        ' Mirrors the CheckBox3 handler so that either box changing recalculates the same
        ' condition.
        CheckBoxUSB.Visible = (CheckBox3.Checked Or CheckBox4.Checked)
    End Sub
End Class
