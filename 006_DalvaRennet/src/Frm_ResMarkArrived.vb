''' <summary>
''' Marks rooms of one reservation as arrived. On load it lists guest rows that are not yet tied to
''' any reservation, and shows the reservation's details, its outstanding advance, and its channel
''' and extra-bed settings. On update it checks the ticked rows against the rooms still due and
''' against the advance entered, then links each ticked guest to the reservation. G_GCNo picks the
''' reservation throughout, and mCtrlNo, read on load, keys the sptbrs updates. Each ticked room
''' runs its own SQL batch on one shared connection and transaction, so nothing is kept unless every
''' room succeeds.
''' </summary>
Public Class Frm_ResMarkArrived
    Dim SQL As String
    Dim DS As New DataSet

    Dim mCtrlNo As Integer
    Dim mChannel As String
    Dim mISChannel As Short
    Dim mChannelamt As Integer
    Dim mSTAAHID As String
    ''' <summary>
    ''' Holds the reservation's channelexbed only while channelexbedok is 0, and 0 otherwise; it is
    ''' written to each converted guest.
    ''' </summary>
    Dim ChannelExBed As Integer
    Dim ChannelExBedOK As Integer

    Dim mExtraBeds As Integer
    Dim mExtraBedAlloted As Integer
    Dim mExtraBedCharges As Decimal
    ''' <summary>
    ''' Extra-bed charge for the room being processed; it stays zero unless an extra bed is still
    ''' unallotted.
    ''' </summary>
    Dim mExtrabedchargestocharge As Decimal

    Private Sub ButtonClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClose.Click
        Me.Close()
    End Sub

    Private Sub Frm_ResMarkArrived_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()

    End Sub

    Private Sub Frm_ResMarkArrived_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Using Cn As New SqlClient.SqlConnection(CnString)
            Cn.Open()
            ' Only guests with no reservation reference are offered, so a guest already converted
            ' cannot be picked again.
            SQL = "select * from " & Room_guest & "  where isnull(reserve_ref,0)=0 order by rno"
            Dim Cm As New SqlClient.SqlCommand(SQL, Cn)
            Dim rs As SqlClient.SqlDataReader
            rs = Cm.ExecuteReader
            Dim lvi As ListViewItem
            ListView1.Items.Clear()

            With rs
                Do While .Read = True
                    ' Column order matters: the update reads gno from SubItems(2) and rno from
                    ' SubItems(4).
                    lvi = ListView1.Items.Add(!rnoa)
                    lvi.SubItems.Add(!name)
                    lvi.SubItems.Add(!gno)
                    lvi.SubItems.Add(!roomtype)
                    lvi.SubItems.Add(!rno)
                Loop
                .Close()
            End With

            ' The command is reused only after the first reader is closed, because the connection
            ' holds one open reader at a time.
            Cm.CommandText = "select sptbrs1.*,sptbrs.* from sptbrs1 join sptbrs on sptbrs1.ctrlno=sptbrs.ctrlno where myctrlno = " & G_GCNo
            rs = Cm.ExecuteReader
            If rs.Read Then
                mCtrlNo = rs!ctrlno
                LabelGuestName.Text = rs!name
                LabelBookingDate.Text = Format(rs!bookingdate, "dd/MM/yy")
                LabelArrivalDate.Text = Format(rs!arrivaldate, "dd/MM/yy")
                LabelNOR.Text = rs!noofrooms
                ' Outstanding advance is received minus adjusted minus refunded, e.g. 5000 - (1000
                ' + 500) shows 3500.00; the editable amount starts at the full outstanding.
                LabelAdvance.Text = Format(rs!advancerecd - (rs!advanceadjd + rs!refundamount), "#0.00")
                TbNumberAdvance.Text = LabelAdvance.Text
                ChannelExBedOK = rs!channelexbedok
                If ChannelExBedOK = 0 Then ChannelExBed = rs!channelexbed Else ChannelExBed = 0
            End If

            Cn.Close()
        End Using

        ' Channel and extra-bed settings come from the header row keyed by the mCtrlNo found
        ' above.
        Dim Dr As DataRow = GetDR("select * from sptbrs where ctrlno=" & mCtrlNo, 0, 1000000)
        mChannel = Dr!channel
        mISChannel = Dr!ischannel
        mChannelamt = Dr!channelamt
        mSTAAHID = Dr!staahid
        mExtraBedCharges = Dr!extrabedcharges
        mExtraBeds = Dr!extrabeds
        mExtraBedAlloted = Dr!extrabedalloted


    End Sub

    Private Sub ButtonUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonUpdate.Click
        Try
            ' Val turns non-numeric text into 0, so an empty amount passes this check and moves no
            ' advance.
            If Val(TbNumberAdvance.Text) > Val(LabelAdvance.Text) Then MsgBox("The advance to  adjust is greater than the advance o/s") : Exit Sub
            If G_GCNo = 0 Then Exit Sub
            Dim SQL1 As String
            Dim mlrnoa As Integer
            Dim mlrno As Integer
            Dim Cnt As Integer
            Dim i As Integer
            ' Rooms still due are reserved rooms minus those already arrived or cancelled; e.g. 4
            ' reserved, 1 arrived and 1 cancelled leaves 2.
            Dim NoOfRooms As Integer = CInt(LabelNOR.Text) - CInt(GetDR("select isnull(arrivedrooms,0)+isnull(cancelledrooms,0) as donerooms from sptbrs1 where myctrlno=" & G_GCNo, 0, 1000000)!donerooms)
            Dim NewAdvance As Decimal
            For i = 0 To ListView1.Items.Count - 1
                If ListView1.Items(i).Checked = True Then Cnt += 1
            Next
            If Cnt > NoOfRooms Then MsgBox("You have selected more than reserved rooms") : Exit Sub
            If Cnt = 0 Then MsgBox("You have not selected any room to convert") : Exit Sub
            ' When every room still to arrive is marked, the whole outstanding advance must be
            ' carried over.
            If Cnt = NoOfRooms Then
                If Val(LabelAdvance.Text) <> 0 Then
                    If Val(TbNumberAdvance.Text) < Val(LabelAdvance.Text) Then
                        MsgBox("You have selected for all the reserved rooms" & Chr(13) & _
                        "whereas" & Chr(13) & _
                        " you have not selected the entire amount of advance received", MsgBoxStyle.Critical)
                        Exit Sub
                    End If
                End If
            End If
            If MsgBox("Can this room be marked as reserved and advance adjusted", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
            ' Each room's share of the advance, cut to a whole number: 1000 over 3 rooms gives
            ' 333.
            NewAdvance = Int(Val(TbNumberAdvance.Text) / Cnt * 100 / 100)
            ' The header is read again just before writing, so extrabedalloted starts from the
            ' stored count.
            Dim Dr As DataRow = GetDR("select * from sptbrs where ctrlno=" & mCtrlNo, 0, 1000000)
            mChannel = Dr!channel
            mISChannel = Dr!ischannel
            mChannelamt = Dr!channelamt
            mSTAAHID = Dr!staahid
            mExtraBedCharges = Dr!extrabedcharges
            mExtraBeds = Dr!extrabeds
            mExtraBedAlloted = Dr!extrabedalloted
            Dim TAr As Decimal
            ' Busy counts the ticked rooms handled so far, starting at 1, so Busy = Cnt marks the
            ' last one.
            Dim Busy As Integer = 1
            Dim NewAdvanceA As Decimal
            Using Cn As New SqlClient.SqlConnection(CnString)
            Cn.Open()
            Using Tr As SqlClient.SqlTransaction = Cn.BeginTransaction
            For i = 0 To ListView1.Items.Count - 1
                If ListView1.Items(i).Checked = True Then
                    mlrnoa = ListView1.Items(i).SubItems(2).Text
                    mlrno = ListView1.Items(i).SubItems(4).Text
                    mExtrabedchargestocharge = 0
                    SQL1 = ""
                    ' Extra beds go to rooms in list order until the booked count is reached; e.g.
                    ' with 2 booked, 1 allotted and three rooms ticked, only the first room is
                    ' charged. The local count is raised too, so the later rooms see the new
                    ' count.
                    If mExtraBeds > mExtraBedAlloted Then
                        mExtrabedchargestocharge = mExtraBedCharges
                        SQL1 = " update sptbrs set extrabedalloted=extrabedalloted+1 where ctrlno=" & mCtrlNo & " "
                        mExtraBedAlloted += 1
                    End If
                    ' Each checked room runs as its own batch, all on one connection inside one
                    ' transaction. If one room fails, the loop stops and the rooms before it are
                    ' rolled back too.
                    SQL = "declare @rno numeric " & _
                          " declare @myctrlno numeric" & _
                          " declare @ctrlno int" & _
                          " set @ctrlno = 0" & _
                          " set @myctrlno=" & G_GCNo & "set @rno=" & mlrno & _
                          " BEGIN TRANSACTION" & _
                          " update sptbrs1 set arrivedrooms=arrivedrooms + 1 where myctrlno= " & G_GCNo

                    ' Every step jumps to E_ERROR on failure. There the batch rolls back and
                    ' raiserror at severity 16 makes ExecuteNonQuery throw, which ends the loop
                    ' and reaches the Catch.
                    SQL = SQL & " if @@error<>0 goto e_error "


                    SQL = SQL & "if exists(select * from sptbrooms where rno=@rno and myctrlno=" & G_GCNo & _
                          ") begin update sptbrooms set status1='Y' where rno=@rno and myctrlno=@myctrlno " & _
                          " if @@error <>0 goto e_error End "

                    ' Channel name and STAAH id are sent as parameters; the other values are
                    ' joined into the text. SQL1 adds the header's extra-bed update only when this
                    ' room took a bed.
                    SQL = SQL & " update guest set reserve_ref = " & G_GCNo & ",channel=@channel,ischannel=" & mISChannel & ",channelamt=" & mChannelamt & ",staahid=@staahid,channelexbed=" & ChannelExBed & ",extrabedcharges=" & mExtrabedchargestocharge & " where gno = " & mlrnoa & " if @@error<>0 goto e_error" & SQL1 & " if @@error<>0 goto e_error"
                    If Val(TbNumberAdvance.Text) <> 0 Then
                        ' The last room takes the remainder, so the total adjusted equals the
                        ' amount entered: 1000 over 3 gives 333, 333, then 1000 - 666 = 334.
                        If Busy = Cnt Then
                            NewAdvanceA = Val(TbNumberAdvance.Text) - TAr
                        Else
                            NewAdvanceA = NewAdvance
                            TAr = TAr + NewAdvance
                        End If
                        Busy += 1
                        SQL = SQL & _
                                " update sptbrs set advanceadjd=advanceadjd + " & NewAdvanceA & " where ctrlno= " & mCtrlNo
                        ' The procedure hands back a number through @ctrlno, which the next
                        ' statement stores on the guest as reserve_adv_cno.
                        SQL = SQL & " if @@error<>0 goto e_error exec @ctrlno=pbpa1u " & mlrnoa & "," & NewAdvanceA & ",1,4,'','','',56,'N',@ctrlno out,'Advance trfd from Reservation No " & mCtrlNo & "' if @@error<>0 goto e_error"
                        SQL = SQL & " update guest set reserve_adv_cno= @ctrlno,reserve_adv= " & NewAdvanceA & " where gno=" & mlrnoa & " if @@error<>0 goto e_error"
                    End If
                    SQL = SQL & " COMMIT TRANSACTION" & _
                          " select 'cno'=@ctrlno" & _
                          " RETURN E_ERROR:rollback transaction" & _
                          " raiserror('error in conversion' ,16,-1)"
                    ' Every batch is enlisted in Tr. SqlClient requires this once a transaction is
                    ' open on the connection.
                    Dim Cm5 As New SqlClient.SqlCommand(SQL, Cn, Tr)
                    Cm5.Parameters.AddWithValue("@channel", mChannel)
                    Cm5.Parameters.AddWithValue("@staahid", mSTAAHID)
                    Cm5.ExecuteNonQuery()
                End If
            Next
            ' The batches' own COMMIT statements only lower the nesting count; this outer commit
            ' is what makes all the rooms permanent.
            Tr.Commit()
            End Using
            Cn.Close()
            End Using

            ' Runs only after the commit succeeds, so the register is refreshed only when the
            ' rooms were stored.
            Frm_Reserve_Reg.UpDateDGV()
            MsgBox("Selected entry marked as arrived" & Chr(13) & " Print the advance receipts (if any , if required) seperately")
            Me.Close()
        Catch ex As Exception
            ' Any failure ends up here, including an error raised by a batch; the message is shown
            ' and the form stays open.
            MsgBox(ex.Message)
        End Try
    End Sub
End Class
