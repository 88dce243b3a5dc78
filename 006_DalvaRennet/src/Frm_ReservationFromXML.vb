' Imports reservations from an XML file the user picks into the database. Button1 puts the chosen
' path into TbnUmber1, and Button2 reads that file. When a start element exists, Button2 handles
' each reserve element in turn: it reads the guest header from the first sptbrs child and assigns
' free room numbers for every record child. It then builds one SQL batch that fills a temp table
' and calls the stored procedure sprsup. Each reserve is bracketed by inserting and later deleting
' a comuser row keyed by a generated session id, and the outcome or error text is shown in
' LabelError.
Option Compare Text
Imports System.IO
Imports System.Xml
Public Class Frm_ReservationFromXML
    Private Sub ButtonClose_Click(sender As Object, e As EventArgs) Handles ButtonClose.Click
        Me.Close()
    End Sub

    Private Sub Frm_ReservationFromXML_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        ' Runs on every activation, so the form is maximized again each time it regains focus.
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub Frm_ReservationFromXML_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Disposes the form once it has closed, so it cannot be shown again and must be recreated.
        MyBase.Dispose()
    End Sub

    Private Sub Frm_ReservationFromXML_Load(sender As Object, e As EventArgs) Handles Me.Load

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' Button2 reads the path from this text box, so the user may also type a path instead
            ' of browsing.
            TbnUmber1.Text = OpenFileDialog1.FileName
        End If
    End Sub

    ''' <summary>
    ''' Checks that a value is a plain decimal number before it is spliced unquoted into SQL. It
    ''' trims the value and parses it with the invariant culture, allowing only a sign and a decimal
    ''' point. It returns the trimmed text, not the parsed number: " -12.50 " gives "-12.50".
    ''' "1,000", "1e3" and "" throw a FormatException, which ends up in a Catch that shows the
    ''' message in LabelError.
    ''' </summary>
    Private Shared Function SqlNumber(ByVal value As String) As String
        Dim n As Decimal
        Dim text As String = value.Trim()
        If Not Decimal.TryParse(text, System.Globalization.NumberStyles.AllowLeadingSign Or System.Globalization.NumberStyles.AllowDecimalPoint, System.Globalization.CultureInfo.InvariantCulture, n) Then
            Throw New FormatException("Invalid numeric value: " & value)
        End If
        Return text
    End Function

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click

        Try
            Dim xml As String, xcnt As XmlNodeList
            Dim xmlupdated As Integer = 0, ds As New DataSet
            Dim xmlDoc As New XmlDocument()
            Dim xmlDoc1 As New XmlDocument()
            Dim SQL As String
            Dim rdr As XmlReader
            Dim sptbrs As XmlNodeList
            Dim ADVANCE As String = ""
            ' The path comes from TbnUmber1. A missing file stops here with a message box, before
            ' any database work.
            If File.Exists(TbnUmber1.Text) Then
                xml = File.ReadAllText(TbnUmber1.Text)
            Else
                MsgBox("File Name not found")
                Exit Sub
            End If
            ' The whole file is read into memory first and then parsed from the string. Malformed
            ' XML throws, and the outer Catch shows the message.
            rdr = XmlReader.Create(New StringReader(xml))
            xmlDoc.Load(rdr)

            If xmlDoc.HasChildNodes Then
                xcnt = xmlDoc.GetElementsByTagName("success")
                Dim cmpcode As String = "India"
                xcnt = xmlDoc.GetElementsByTagName("start")
                Dim tmpaccno As String, wingno As String, lrent As String
                Dim PD As DataRow, specials As String, entusername As String, crs As String
                Dim fpid As String, SQLR As String, roomnumbers As String
                ' A nonzero count converts to True. Without any start element, the Else branch
                ' reports the feed's msg text instead.
                If xcnt.Count Then
                    sptbrs = xmlDoc.GetElementsByTagName("reserve")

                    For Each sptbrsele As XmlElement In sptbrs
                        ' The batch starts by creating the temp table from dummyreserve. Every
                        ' record below appends an insert into it, and sprsup receives the table's
                        ' name, so everything must run as one batch on one connection.
                        SQLR = "select * into #CRS1234567 from dummyreserve "
                        ' Reset per reserve, so rooms handed out are tracked only within one
                        ' booking.
                        roomnumbers = ""
                        Dim PST As String
                        Dim sptldgno As String, sptbrs1 As XmlNodeList, sptbrsrec As XmlNodeList, sptbrsadv As XmlNodeList
                        Dim GUESTNAME As String, MEMORANDUM As String
                        Dim ADDRESS As String, ROOMIT As String, ROOMDESC As String
                        Dim ADD1 As String, ADD2 As String, ADD3 As String
                        Dim arrival As String, nornms As String, pickup As String, pickupinstrn As String
                        Dim PHONE As String, xcs As String
                        Dim pickupreqd As String, rentby As String, renttype As String
                        Dim rent As String
                        Dim city As String, states As String
                        Dim pincode As String, rentcy As String
                        Dim arrdate As String, arrdep As String
                        Dim bookername As String, businessname As String
                        Dim pickupstat As String, fltno As String, roomsleft As String
                        Dim currate As String, food As String, extrabed As String
                        Dim crnum1 As String, crname As String, crtype As String, glactno As String, mop1 As String, ADVANCEAMT As String
                        Dim totdiscount As String
                        Dim ctrlno As String

                        'Booking header of the guest
                        sptbrs1 = sptbrsele.GetElementsByTagName("sptbrs")
                        ' Only the first sptbrs child is read. A missing element or attribute
                        ' throws, and the outer Catch then stops the whole import, not just this
                        ' reserve.
                        ctrlno = sptbrs1(0).Attributes("ctrlno").InnerText.Replace("'", "''")

                        ' Session id for this booking: the trimmed control number followed by a
                        ' 14-digit timestamp. It keys the comuser row and is passed several times
                        ' to sprsup.
                        sptldgno = sptbrs1(0).Attributes("ctrlno").InnerText.Trim.Replace("'", "''") + Format(Now(), "yyyyMMddHHmmss")

                        arrival = sptbrs1(0).Attributes("bookingdate").InnerText

                        arrdate = sptbrs1(0).Attributes("arrivaldate").InnerText.Replace("'", "''")
                        arrdep = sptbrs1(0).Attributes("departuredate").InnerText.Replace("'", "''")
                        bookername = sptbrs1(0).Attributes("usernm").InnerText.Replace("'", "''")

                        ' Attributes that go into the SQL unquoted pass through SqlNumber. Text
                        ' attributes have each ' doubled so they stay inside their quoted
                        ' literals.
                        businessname = SqlNumber(sptbrs1(0).Attributes("company").InnerText)
                        specials = sptbrs1(0).Attributes("instructions").InnerText.Replace("'", "''")
                        entusername = sptbrs1(0).Attributes("bookedby").InnerText
                        pickup = sptbrs1(0).Attributes("pickup").InnerText.Replace("'", "''")
                        pickupinstrn = sptbrs1(0).Attributes("pickupinstrn").InnerText.Replace("'", "''")
                        ' pickupstat holds the numeric pickupreqd attribute, while the variable
                        ' pickupreqd holds the pickupstation text. Both are passed to sprsup in
                        ' that order.
                        pickupstat = SqlNumber(sptbrs1(0).Attributes("pickupreqd").InnerText)
                        pickupreqd = sptbrs1(0).Attributes("pickupstation").InnerText.Replace("'", "''")
                        fltno = sptbrs1(0).Attributes("pickupfltno").InnerText.Replace("'", "''")
                        GUESTNAME = sptbrs1(0).Attributes("name").InnerText.Replace("'", "''")
                        ADD1 = sptbrs1(0).Attributes("add1").InnerText.Replace("'", "''")
                        ADD2 = sptbrs1(0).Attributes("add2").InnerText.Replace("'", "''")
                        ADD3 = sptbrs1(0).Attributes("add3").InnerText.Replace("'", "''")
                        city = sptbrs1(0).Attributes("city").InnerText.Replace("'", "''")
                        states = sptbrs1(0).Attributes("state").InnerText
                        pincode = sptbrs1(0).Attributes("pin").InnerText
                        PHONE = sptbrs1(0).Attributes("phone").InnerText.Replace("'", "''")
                        xcs = sptbrs1(0).Attributes("email").InnerText.Replace("'", "''")
                        ADDRESS = sptbrs1(0).Attributes("address").InnerText.Replace("'", "''")
                        MEMORANDUM = sptbrs1(0).Attributes("memorandum").InnerText.Replace("'", "''")
                        rentby = SqlNumber(sptbrs1(0).Attributes("renttype1").InnerText)
                        crs = SqlNumber(sptbrs1(0).Attributes("mktmgr").InnerText)
                        ADVANCE = sptbrs1(0).Attributes("advance").InnerText
                        renttype = rentby

                        sptbrsrec = sptbrsele.GetElementsByTagName("record")

                        For Each sptbrsrec1 As XmlNode In sptbrsrec
                            ROOMIT = ""
                            ROOMDESC = sptbrsrec1.Attributes("roomtype").InnerText.Replace("'", "''")

                            ' The room type's description selects its wing row. wingno limits the
                            ' room search below and is stored in the temp-table row.
                            PD = GetDR("select * from wings where description='" + ROOMDESC + "'", 0, 1000000)

                            wingno = PD("wingno")

                            nornms = SqlNumber(sptbrsrec1.Attributes("noofrooms").InnerText())

                            rent = sptbrsrec1.Attributes("rent1").InnerText()

                            ' Cleared for each record, so the instructions column of every temp
                            ' row is empty.
                            specials = ""

                            lrent = SqlNumber(sptbrsrec1.Attributes("lttype").InnerText)
                            totdiscount = sptbrsrec1.Attributes("discount").InnerText()
                            tmpaccno = sptbrsrec1.Attributes("sc").InnerText()
                            rentcy = SqlNumber(sptbrsrec1.Attributes("rent1").InnerText())
                            currate = SqlNumber(sptbrsrec1.Attributes("rent2").InnerText())
                            fpid = SqlNumber(sptbrsrec1.Attributes("fptype").InnerText())
                            food = SqlNumber(sptbrsrec1.Attributes("food").InnerText)
                            extrabed = SqlNumber(sptbrsrec1.Attributes("extrabed").InnerText)

                            ' Lists rooms of this wing that are free for the stay, sorted by rno.
                            ' Times are seconds from a fixed base date, and departures count minus
                            ' one second, so a stay ending exactly when another starts is not a
                            ' clash. Excluded are rooms in a status1='N' booking arriving today or
                            ' later that overlaps in any of four ways. Also excluded are rooms
                            ' with a current guest whose expected departure is after the new
                            ' arrival.
                            SQL = "select rno from room join wings on wings.wingno=room.roomwing where roomwing = " & wingno & " and rno not in (select rno from sptbrooms_v where status1='N' and ( datediff(d,arrivaldate,getdate()) <=0 and (datediff(s,'1/1/90',arrivaldate) between datediff(s,'1/1/90','" & arrdate & "') and datediff(s,'1/1/90','" & arrdep & "')-1 or datediff(s,'1/1/90',departuredate)-1 between datediff(s,'1/1/90','" & arrdate & "') and datediff(s,'1/1/90','" & arrdep & "')-1 or datediff(s,'1/1/90','" & arrdate & "') between datediff(s,'1/1/90',arrivaldate) and datediff(s,'1/1/90',departuredate)-1 or datediff(s,'1/1/90','" & arrdep & "')-1 between datediff(s,'1/1/90',arrivaldate) and datediff(s,'1/1/90',departuredate)-1 )) union select room.rno from room join guest on guest.gno=room.gno where room.gno<>0 and datediff(s,'1/1/90',expecteddep) > datediff(s,'1/1/90','" & arrdate & "')) order by rno"

                            ExecuteSQLDs(ds, SQL, "1", 10000000, 0, "org")
                            PST = ""
                            ' roomsleft is a String that the comparisons and subtraction below
                            ' convert to a number.
                            roomsleft = nornms
                            ' Takes up to nornms rooms into PST. With nornms 2, rooms 101–103 and
                            ' roomnumbers ",101": 101 is skipped, and PST becomes "102,103". If
                            ' only 102 were free, PST would stay "102,". With nornms 0, PST stays
                            ' "".
                            For intR As Integer = 0 To ds.Tables("1").Rows.Count - 1
                                ' This matches whole entries of the comma list.
                                If (roomnumbers & ",").Contains("," & ds.Tables("1").Rows(intR)("rno").ToString.Trim & ",") = False Then
                                    If roomsleft > 0 Then
                                        PST = PST & ds.Tables("1").Rows(intR)("rno")
                                    End If
                                    roomsleft = roomsleft - 1
                                    If roomsleft > 0 Then
                                        PST = PST & ","
                                    Else
                                        Exit For
                                    End If
                                End If
                            Next
                            ' The leading comma keeps every entry comma-bounded for the test
                            ' above. Rooms given to an earlier record of this booking are then
                            ' skipped for later ones.
                            roomnumbers = roomnumbers & "," & PST
                            ' The rooms picked go into the blocked column. rentcy fills both
                            ' rentagreed and rent1.
                            SQLR = SQLR & " insert into #CRS1234567 (roomtype,noofrooms,rentagreed,instructions,renttype,lttype,wingno,discount,sc,rent1,rent2,fptype,blocked,channelexbed,food,extrabed) values ( '" & ROOMDESC & "'," & nornms & "," & rentcy & ",'" & specials & "'," & renttype & "," & lrent & "," & wingno & "," & CStr(0) & ",0," & rentcy & "," & currate & "," & fpid & ",'" & PST & "',0," & food & "," & extrabed & ")"

                        Next

                        ' Defaults used when no advance is paid.
                        ADVANCEAMT = "0"
                        crnum1 = ""
                        crname = ""
                        crtype = ""
                        mop1 = "0"
                        glactno = "0"

                        ' Option Compare Text makes this test case-insensitive, so "y" also reads
                        ' the sptbrsadv element.
                        If ADVANCE = "Y" Then
                            sptbrsadv = sptbrsele.GetElementsByTagName("sptbrsadv")
                            ADVANCEAMT = SqlNumber(sptbrsadv(0).Attributes("amount").InnerText)
                            crnum1 = sptbrsadv(0).Attributes("crnum").InnerText.Replace("'", "''")
                            crname = sptbrsadv(0).Attributes("crname").InnerText.Replace("'", "''")
                            crtype = sptbrsadv(0).Attributes("crtype").InnerText.Replace("'", "''")
                            mop1 = SqlNumber(sptbrsadv(0).Attributes("mop").InnerText)
                            glactno = SqlNumber(sptbrsadv(0).Attributes("glactno").InnerText)
                        End If

                        ' Registers the session row before the batch runs. It is deleted again
                        ' after the batch, whether the batch succeeds or fails.
                        ExecuteSQL("insert into comuser  (sessionid,usernm,computer,inet,control,version_no,[host_id]) values ('" & sptldgno & "','','" & ThisComputerName & "',1,'Y',(select top 1 version_no from  hmsfolder),host_id())", 0, 999999999, "org")
                        ' sprsup takes positional arguments, so their order here must match the
                        ' procedure's parameter list. @resno receives the new reservation number.
                        SQLR = SQLR & " declare @resno numeric exec sprsup 0, 0,'" & arrdate & "','" & arrdep & "','" & bookername & "','','"
                        SQLR = SQLR & GUESTNAME & "','" & ADD1 & "','" & ADD2 & "','" & ADD3 & "','" & city & "','" & cmpcode & "',' ','" & PHONE & " ',' ','" & xcs & "','"

                        SQLR = SQLR & "#CRs1234567'," & ADVANCEAMT & "," & mop1 & ",'"
                        SQLR = SQLR & crnum1 & "','" & crname & "','" & crtype & "'," & glactno & ",'" & ADDRESS & "'," & businessname & ",'" & pickupinstrn & "','" & pickup & "'," & pickupstat & ",'" & pickupreqd & "', '" & fltno & "',@resno out, 'CRS Reservation - ID " & ctrlno & "','N','" & sptldgno & "',0,'1 jan 2007','"

                        ' The final select returns @resno as column ano, which is the row read
                        ' back below.
                        SQLR = SQLR & "',' ','','','','','','','" & MEMORANDUM & "',0,'','','','','',1," & crs & " ,'" & sptldgno & "','" & sptldgno & "',1,0,'" & sptldgno & "', 0 select ano=@resno "

                        ' Catching here lets the loop go on to the next reserve after a failed
                        ' one. LabelError is overwritten each time, so only the last booking's
                        ' result stays visible.
                        Try
                            PD = GetDR(SQLR, 0, 1000000)
                            If Not IsNothing(PD) Then
                                LabelError.Text = "Reservation No : " & PD("ano") & " Processed..."
                            End If
                        Catch ex As Exception
                            LabelError.Text = ex.Message
                        End Try
                        ExecuteSQL("delete from  comuser where sessionid='" & sptldgno & "' and computer = '" & ThisComputerName & "'", 0, 999999999, "org")

                    Next
                Else
                    ' Without a start element, the feed's msg text is shown. "no new booking" in
                    ' any letter case leaves the label unchanged.
                    xcnt = xmlDoc.GetElementsByTagName("msg")
                    If xcnt.Count Then
                        If xcnt(0).InnerText.ToLower = "no new booking" Then
                        Else
                            LabelError.Text = xcnt(0).InnerText
                        End If
                    End If
                End If

            End If

            Exit Sub

        Catch ex As Exception
            LabelError.Text = ex.Message
        End Try


    End Sub


End Class
