' Builds the room occupancy chart on the form's grid. CreateOCC throws away the previous build's
' picture boxes, loads one row per room into DS table "OCC" and the summary counts into labels,
' then turns each row of the "occupancy" layout table into a grid row. Each non-empty cell holds a
' room number, which GetDrv looks up in DV; the row it finds is left in DRV, m_GNo and m_RNo and
' then drives the cell's colours, font and picture boxes. DV must be rebuilt and sorted on RNOA
' before each GetDrv call, and PICBOXXMOUSEENTER later reads whatever DRV was left holding. Text
' comparison is case-insensitive, so markers such as "H", "L" and "Y" also match in lower case.
Option Compare Text
Imports System.IO

Imports System.Data.SqlClient
Imports System.Data
Imports System.Drawing.Drawing2D
Imports JalroDex

Partial Public Class Frm_Occupancy
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Looks the current cell's value up in DV with DataView.Find, which searches the sort key, so
    ''' DV.Sort must be set first. It returns True only on a match. If there is no current cell, it
    ''' leaves at once with False and leaves m_RNo and m_GNo untouched.
    ''' </summary>
    Function GetDrv() As Boolean
        If Grid1.CurrentCell Is Nothing Then
            Exit Function
        End If
        ' Both numbers are reset first, so an empty cell or a failed lookup leaves them at 0.
        m_RNo = 0
        m_GNo = 0
        ' An empty or null cell skips the lookup, and DRV keeps the row it last held.
        If Givenothing(GiveNull(Grid1.CurrentCell.Value, 0, 0), 0) = "" Then
            GetDrv = False
        Else
            I = DV.Find(Grid1.CurrentCell.Value)
            If I >= 0 Then
                DRV = DV.Item(I)
                m_GNo = DRV("GNO")
                m_RNo = DRV("RNO")
                GetDrv = True
            Else
                m_GNo = 0
                GetDrv = False
                Exit Function
            End If
        End If
    End Function

    ''' <summary>
    ''' Closes the form, then disposes it.
    ''' </summary>
    Private Sub Btn_Exit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Btn_Exit.Click
        Me.Close()
        Me.Dispose()
    End Sub

    Friend Sub Btn_Refresh_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Btn_Refresh.Click
        CreateOCC()
    End Sub

    ''' <summary>
    ''' Rebuilds the whole chart from the database, so it serves both the refresh button and any
    ''' other caller. ErrMsg is stepped from "0" to "8" to mark how far the build got.
    ''' </summary>
    Sub CreateOCC()
        Dim X, Y, W, TOP, Left As Integer
        Dim mpic As PictureBox
        Try
            Cursor = Cursors.WaitCursor
            Grid1.Enabled = False
            Application.DoEvents()
            Dim UPB As Integer
            ' Disposes the wing pictures of the previous build. Outer slots that are Nothing are
            ' skipped.
            UPB = picarr.GetUpperBound(0)


            For X = 0 To UPB
                If Not IsNothing(picarr(X)) Then


                    ' W is the last inner index. When it is -1 the inner loop does not run.
                    W = Givenothing(picarr(X).GetUpperBound(0), -1)
                    For Y = 0 To W


                        mpic = picarr(X)(Y)
                        If Not IsNothing(mpic) Then
                            mpic.Dispose()
                        End If
                    Next
                    End If
            Next

            UPB = picarrX.GetUpperBound(0)
            For X = 0 To UPB
                If Not IsNothing(picarrX(X)) Then
                    W = Givenothing(picarrX(X).GetUpperBound(0), -1)
                    For Y = 0 To W
                        ' Turns each entry into a three-slot array before slot 0 is read, so an
                        ' entry that is Nothing does not fail when indexed.
                        ReDim Preserve picarrX(X)(Y)(2)
                        mpic = picarrX(X)(Y)(0)
                        If Not IsNothing(mpic) Then
                            mpic.Dispose()
                        End If
                    Next
                    End If
            Next
            UpdatingGrid1 = True

            ErrMsg = "0"
            Cursor = Cursors.WaitCursor
            Grid1.Rows.Clear()
            Grid1.Columns.Clear()
            Dim MaxY As Integer
            ' The g_occcols setting gives the column count. Str puts a leading space before
            ' positive numbers, so column 3 is named " 3".
            MaxY = RSSETTING("g_occcols")

            For X = 1 To MaxY

                Y = Grid1.Columns.Add(Str(X), Str(X))
                Grid1.Columns(Y).Width = RSSETTING("netwidth")

            Next
            ReDim Preserve picarr(1)(MaxY)
            ReDim Preserve picarrX(1)(MaxY)

            ' Dict maps a group name to its colour index and Dict1 counts that group's rooms.
            ' Clearing them, with gcolor starting at 0, makes group colours start again from
            ' carray(0) on every refresh.
            Dict.RemoveALL()
            Dict1.RemoveALL()
            ErrMsg = "1"
            Using SQLConnect1 As New SqlConnection(CnString)

                Dim Sqlcmd1 As New SqlCommand

                Dim mSQL As String
                Dim SDA As SqlDataAdapter
                ' Returns one row per room, vacant rooms included through the left joins. Each row
                ' carries the guest, company, rents, advance total, blocked flag, details,
                ' priority picture and food plan, ordered by room number.
                mSQL = "select room.rnoa,room.sl,coname=(select name from gcompany where comno=isnull(guest.company,0)),room.statusdate,room.qcheck,room.gno,room.rno,room.status,room.roomtype,dbo.getrent(1,room.rno,getdate(),1) rent1,dbo.getrent(1,room.rno,getdate(),2) rent2,guest.*,wingno=room.roomwing,total=(select sum(amount) from advance where gno=room.gno),blocked = dbo.getblockstatus(room.rno,getdate()),details=dbo.getdetails(room.gno)," &
             "gimages.picdata,fp=(select name from gfoodplan where plantype=guest.foodplan) from room left join guest on guest.gno=room.gno left join wings on wingno=room.roomwing left join " & ImageDataBase & ".dbo.gimages as gimages on gimages.ctrlno=(select pctrlno from " & ImageDataBase & ".dbo.gimageref where pctrlno<>0 and gno=guest.gno and priority='Y') order by room.rno"

                ' The adapter opens its own connection from ModuleJALLELIN.CnString. Clearing DS
                ' first means "OCC" holds only this fill.
                SDA = New SqlDataAdapter(mSQL, ModuleJALLELIN.CnString)
                DS.Tables.Clear()

                SDA.Fill(DS, "OCC")

                SQLConnect1.Open()


                Sqlcmd1.Connection = SQLConnect1
                ' Returns one row of counts: occupied rooms (gno<>0), vacant rooms (gno=0), status
                ' A, statuses B to F, and qcheck Y. With no rooms there is no row, and the labels
                ' keep their old text.
                Sqlcmd1.CommandText = "select top 1 tot=(select count(*) from room where gno<>0),vac=(select count(*) from room where gno=0),unc=(select count(*) from room where status='A'),rep=(select count(*) from room where status in ('B','C','D','E','F')) ,q = (select count(*) from room where qcheck='Y'), rno from room"
                Dim SQLRead2 As SqlDataReader = Sqlcmd1.ExecuteReader()
                ErrMsg = "2"
                If SQLRead2.Read = True Then
                    Label1.Text = SQLRead2.Item("tot").ToString
                    Label2.Text = SQLRead2.Item("vac").ToString
                    Label3.Text = SQLRead2.Item("unc").ToString
                    Label4.Text = SQLRead2.Item("rep").ToString
                    Label10.Text = SQLRead2.Item("q").ToString
                End If
                SQLRead2.Close()

                ' Passes today's and tomorrow's dates as text. Only the rr column of the first row
                ' is shown.
                Sqlcmd1.CommandText = "exec pbpga1 '" & FormatDate(Now, "dd MMM yyyy") & "','" & FormatDate(Now.AddDays(1), "dd MMM yyyy") & "'"
                Dim SQLRead2Conf As SqlDataReader = Sqlcmd1.ExecuteReader()
                ErrMsg = "3"
                If SQLRead2Conf.Read = True Then
                    Label48.Text = GiveNull(SQLRead2Conf.Item("rr"), 0, 0)
                End If
                SQLRead2Conf.Close()




                ' Each row of this table becomes one grid row, and its columns C1, C2 and onward
                ' feed grid columns 0, 1 and onward. The table therefore needs a column for every
                ' one of the g_occcols grid columns.
                Sqlcmd1.CommandText = "select * from occupancy"
                Dim SQLRead1 As SqlDataReader = Sqlcmd1.ExecuteReader()
                ErrMsg = "4"
                Dim mheight As Integer
                Dim gflag As Boolean
                Dim gcolor As Integer
                mheight = ModuleJALLELIN.RSSETTING("netheight")
                gflag = True
                Dim nrow As Integer = 0
                Dim NS As String = ""
                ReDim Preserve picarr(0)(MaxY)
                ReDim Preserve picarrX(0)(MaxY)
                Do While SQLRead1.Read = True

                    nrow = Grid1.Rows.Add()
                    ' Grows both jagged arrays one slot past the current row, then gives this row
                    ' an inner array indexed 0 to MaxY.
                    ReDim Preserve picarr(nrow + 1)
                    ReDim Preserve picarr(nrow)(MaxY)
                    ReDim Preserve picarrX(nrow + 1)
                    ReDim Preserve picarrX(nrow)(MaxY)
                    ReDim Preserve picarrX(nrow)(MaxY)(2)

                    Grid1.Rows(nrow).Height = mheight
                    ErrMsg = "5"
                    For Y = 0 To Grid1.Columns.Count - 1

                        ' Each cell is made current so that GetDrv reads this cell and the lines
                        ' at the end of the pass copy this cell's style.
                        Grid1.CurrentCell = Grid1.Item(Y, nrow)

                        NS = Trim(ModuleJALLELIN.GiveNull(SQLRead1.Item("C" & Y + 1), "", 0))
                        Grid1.Item(Y, nrow).Value = NS

                        Grid1.Rows(nrow).Cells(Y).Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                        ' An "H" in the first cell makes the whole row a 10-pixel dark-blue bar.
                        ' An "L" in row 0 of a column makes that column a 10-pixel bar, so every
                        ' later row takes this branch again for that column.
                        If Grid1.Item(0, nrow).Value = "H" Then
                            Grid1.Rows(nrow).Height = 10

                            Grid1.Rows(nrow).DefaultCellStyle.BackColor = Color.DarkBlue
                            Grid1.Rows(nrow).DefaultCellStyle.SelectionBackColor = Color.DarkBlue
                        ElseIf Grid1.Item(Y, 0).Value = "L" Then
                            Grid1.Columns(Y).Width = 10
                            Grid1.Columns(Y).DefaultCellStyle.BackColor = Color.DarkBlue
                            Grid1.Columns(Y).DefaultCellStyle.SelectionBackColor = Color.DarkBlue
                        Else

                            Grid1.Item(Y, nrow).Style.BackColor = Color.White
                            Grid1.Item(Y, nrow).Style.ForeColor = Color.Black

                            If NS <> "" Then
                                ' A fresh view sorted on RNOA is built for every room cell, so
                                ' grid values are matched against the rnoa column.
                                DV = New DataView(DS.Tables("OCC"))
                                DV.Sort = "RNOA"

                                ' A number that no room holds any more keeps the plain white cell;
                                ' DRV would still hold the previous room's row, or nothing.
                                If GetDrv() = False Then Continue For
                                ' A non-blank status gets its colour and a strikeout font. Letters
                                ' other than A to F keep white with black but are still struck
                                ' out. A blank status gets a regular font.
                                If DRV("status").ToString.Trim <> "" Then
                                    Select Case DRV("status").ToString
                                        Case "A"
                                            Grid1.Item(Y, nrow).Style.BackColor = Color.Blue
                                            Grid1.Item(Y, nrow).Style.ForeColor = Color.White
                                        Case "B"
                                            Grid1.Item(Y, nrow).Style.BackColor = Color.Green
                                            Grid1.Item(Y, nrow).Style.ForeColor = Color.White
                                        Case "C"
                                            Grid1.Item(Y, nrow).Style.BackColor = Color.Yellow
                                            Grid1.Item(Y, nrow).Style.ForeColor = Color.Black
                                        Case "D"
                                            Grid1.Item(Y, nrow).Style.BackColor = Color.DarkMagenta
                                            Grid1.Item(Y, nrow).Style.ForeColor = Color.White
                                        Case "E"
                                            Grid1.Item(Y, nrow).Style.BackColor = Color.Red
                                            Grid1.Item(Y, nrow).Style.ForeColor = Color.White
                                        Case "F"
                                            Grid1.Item(Y, nrow).Style.BackColor = Color.LightGray
                                            Grid1.Item(Y, nrow).Style.ForeColor = Color.Black
                                    End Select
                                    Grid1.Item(Y, nrow).Style.Font = New Font(Grid1.Font.Name, Grid1.Font.Size, FontStyle.Strikeout)

                                Else
                                    Grid1.Rows(nrow).Cells(Y).Style.Font = New Font(Grid1.Font.Name, Grid1.Font.Size, FontStyle.Regular)

                                End If
                                ErrMsg = "6"
                                If nrow = 3 And Y = 9 Then
                                    ErrMsg = "6"
                                End If
                                ' Only occupied rooms get here. The group colour replaces the
                                ' status background but keeps its text colour. For groups "X",
                                ' "Y", "X" the backgrounds are carray(0), carray(1), carray(0),
                                ' and Dict1 ends with X=2 and Y=1. gcolor rises by one for each
                                ' new group, so carray needs an entry for every distinct group in
                                ' a refresh.
                                If m_GNo <> 0 Then
                                    If DRV("grpname").ToString.Trim = "" Then
                                        Grid1.Item(Y, nrow).Style.BackColor = Color.Cyan
                                        Grid1.Item(Y, nrow).Style.ForeColor = Color.Black
                                    Else

                                        If Dict.Contains(DRV("grpname")) Then
                                            Grid1.Item(Y, nrow).Style.BackColor = carray(Dict.Item(DRV("grpname")))
                                            Dict1(DRV("grpname")) = Dict1(DRV("grpname")) + 1
                                        Else
                                            Dict.Add(DRV("grpname"), gcolor)
                                            Dict1.Add(DRV("grpname"), 1)
                                            Dict1(DRV("grpname")) = 1
                                            Grid1.Item(Y, nrow).Style.BackColor = carray(gcolor)
                                            gcolor += 1
                                        End If
                                    End If
                                    ' The new font reuses the cell's name and size but replaces
                                    ' its style, so a quick-check room loses any strikeout and
                                    ' shows italic and underline instead.
                                    If DRV("qcheck") = "Y" Then
                                        Grid1.Item(Y, nrow).Style.Font = New Font(Grid1.Item(Y, nrow).Style.Font.Name, Grid1.Item(Y, nrow).Style.Font.Size, FontStyle.Italic Or FontStyle.Underline)
                                    Else
                                        Grid1.Item(Y, nrow).Style.Font = New Font(Grid1.Item(Y, nrow).Style.Font.Name, Grid1.Item(Y, nrow).Style.Font.Size, FontStyle.Regular)

                                    End If

                                End If
                                ErrMsg = "7"
                                ' Red text for a blocked room is applied last, after the status
                                ' and group colours.
                                If DRV("blocked") = "Y" Then
                                    Grid1.Item(Y, nrow).Style.ForeColor = Color.Red
                                Else
                                End If
                                ErrMsg = "8"

                                Dim path As String
                                ' Both picture boxes are made only when the wing's gif exists
                                ' under the startup folder. Each starts at the point (Left, TOP)
                                ' and is parented to TabOCCMatrix. The wing picture stays hidden.
                                path = Application.StartupPath & "\wings\wing" & DRV("wingno") & ".gif"
                                If System.IO.File.Exists(path) Then
                                    picarr(nrow)(Y) = New PictureBox
                                    picarr(nrow)(Y).Location = New Point(Left, TOP)
                                    picarr(nrow)(Y).Image = System.Drawing.Image.FromFile(path)
                                    picarr(nrow)(Y).Size = New Size(20, 20)
                                    picarr(nrow)(Y).BringToFront()
                                    picarr(nrow)(Y).Parent = TabOCCMatrix
                                    picarr(nrow)(Y).Visible = False

                                End If

                                ' Slot 0 holds the marker box and slot 1 the stopservice value.
                                ' Slot 1 is filled even when no gif exists.
                                ReDim Preserve picarrX(nrow)(Y)(2)
                                picarrX(nrow)(Y)(1) = GiveNull(DRV("stopservice"), 0, 0)
                                If System.IO.File.Exists(path) Then
                                    picarrX(nrow)(Y)(0) = New PictureBox
                                    CType(picarrX(nrow)(Y)(0), PictureBox).Location = New Point(Left, TOP)
                                    ' A stopservice value of 1 shows XMARK and anything else shows
                                    ' xMARK1. Both are stretched to 10 by 10 and show the tooltip
                                    ' on hover.
                                    If GiveNull(DRV("stopservice"), 0, 0) = 1 Then
                                        CType(picarrX(nrow)(Y)(0), PictureBox).Image = My.Resources.XMARK
                                    Else
                                        CType(picarrX(nrow)(Y)(0), PictureBox).Image = My.Resources.xMARK1
                                    End If

                                    CType(picarrX(nrow)(Y)(0), PictureBox).SizeMode = PictureBoxSizeMode.StretchImage
                                    CType(picarrX(nrow)(Y)(0), PictureBox).Size = New Size(10, 10)
                                    CType(picarrX(nrow)(Y)(0), PictureBox).BringToFront()
                                    CType(picarrX(nrow)(Y)(0), PictureBox).Parent = TabOCCMatrix
                                    AddHandler CType(picarrX(nrow)(Y)(0), PictureBox).MouseEnter, AddressOf PICBOXXMOUSEENTER
                                End If
                            End If

                        End If

                        ' Copies the cell's colours into its selection colours, so selecting a
                        ' cell does not change how it looks.
                        Grid1.CurrentCell.Style.SelectionBackColor = Grid1.CurrentCell.Style.BackColor
                        Grid1.CurrentCell.Style.SelectionForeColor = Grid1.CurrentCell.Style.ForeColor
                    Next

                    nrow += 1
                    gflag = False

                Loop

                SQLConnect1.Close()

            End Using
            Cursor = Cursors.Default
            UpdatingGrid1 = False
            If KeyState1 = 65408 Then
                Grid1.Cursor = Cursors.Default
            Else
                Grid1.Cursor = Cursors.Hand
            End If

        Catch ex As Exception
            ' After an error the method still goes on to total the available rooms and re-enable
            ' the grid.
            MsgBox(ex.Message)

        End Try
        With Me
            Dim I, J As Integer
            mATOT = 0
            ' Adds up column index 5 over every row the procedure returns into table "A". With no
            ' rows the total is 0.
            SQL = "set nocount on exec pbpga2 '" & Format(Now, "dd MMM yyyy") & "','" & ModuleJALLELIN.FormatDate(DateAdd(DateInterval.Day, 1, Now), "dd MMM yyyy") & "'"
            ExecuteSQLDs(DS, SQL, "A", 10000000, 0, "org")

            For J = 0 To DS.Tables("A").Rows.Count - 1
                mATOT += DS.Tables("A").Rows(J)(5)
            Next
            LabelAvailable.Text = mATOT

        End With
        Grid1.Enabled = True
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' The title uses DRV as it stands when the mouse enters, that is, the row GetDrv last loaded.
    ''' </summary>
    Sub PICBOXXMOUSEENTER(ByVal sender As Object, ByVal e As System.EventArgs)

        Me.ToolTip1.SetToolTip(sender, "Service Bills Stopped")
        Me.ToolTip1.ToolTipTitle = "Room No." & DRV("rno")
    End Sub

    ''' <summary>
    ''' Checks the same first cell of xrow on each of the y+1 passes. With y=3 and an "L" in that
    ''' cell it returns 4; otherwise it returns 0.
    ''' </summary>
    Function GETverticallines(ByVal xrow As Integer, ByVal y As Integer) As Integer


        Dim I As Integer
        GETverticallines = 0
        For I = 0 To y
            If Grid1.Item(0, xrow).Value = "L" Then
                GETverticallines += 1
            End If
        Next
    End Function

    ''' <summary>
    ''' Counts rows 0 to xrow whose first cell is "H". With markers in rows 1 and 4 and xrow=5, it
    ''' returns 2.
    ''' </summary>
    Function GetHorizontalLines(ByVal xrow As Integer, ByVal y As Integer) As Integer
        Dim I As Integer = 0
        Dim J As Integer



        For J = 0 To xrow
            If Grid1.Item(0, J).Value = "H" Then
                I += 1
            End If
        Next
        GetHorizontalLines = I
    End Function
End Class
