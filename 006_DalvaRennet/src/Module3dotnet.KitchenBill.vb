' Prints the kitchen bill for the bill numbers held in G_KITBILL. It reads layout settings from
' the "kotbill" catalog and loads the bill rows, the outlet record and this computer's outlet
' setting. PrintKitchenBillProc draws the pages: it is attached to PD2's PrintPage event before
' printing and detached on both the normal and the error path. ZalveviaCNN is opened just before
' printing and closed afterwards. With Option Compare Text, string comparisons in this file ignore
' case.
Option Compare Text

Imports System.Drawing.Printing
Imports JalroDex

Partial Module Module3dotnet

#Region "Dictionary & Functions"

#End Region

    ''' <summary>
    ''' A nonzero FromTablet skips the confirmation prompt before printing.
    ''' </summary>
    Sub printKitchenbill(Optional ByVal FromTablet As Integer = 0)
        Try
            ErrMsg = "1"

            ' The font-name entries (1 and 11) are read with a third argument of 1, and the
            ' numeric entries with 0.
            G_KOTFontName = GetCatelog("kotbill", 1, 1)
            G_KOTFontSize = GetCatelog("kotbill", 2, 0)
            G_KOTBillWidth = GetCatelog("kotbill", 3, 0)
            G_KOTBillItemMargin = GetCatelog("kotbill", 4, 0)
            G_KOTBillQTYMargin = GetCatelog("kotbill", 5, 0)
            G_KOTBillRateMargin = GetCatelog("kotbill", 6, 0)
            G_KOTBillAmountMargin = GetCatelog("kotbill", 7, 0)
            G_KOTBillItemLength = GetCatelog("kotbill", 8, 0)

            G_HEADKOTfontname = GetCatelog("kotbill", 11, 1)

            ' PaperSize measures in hundredths of an inch, so the roll is the catalog width by 20
            ' inches.
            Dim ps As New PaperSize("New Long Roll", G_KOTBillWidth, 2000)
            Dim psZALVEVIA As New PaperSize("WELLARIO", 480, 600)

            Dim ds As New DataSet
            Dim sql As String
            Dim bno As String
            Dim dr As DataRow
            Dim KOTIntrim As Integer
            Dim PrintKOTs As Int16
            ' bno is pasted into SQL "in (...)" lists, so it can hold several comma-separated bill
            ' numbers.
            bno = G_KITBILL.BNo
            KOTIntrim = G_KITBILL.KOTIntrim
            PrintKOTs = G_KITBILL.PrintKOTs

            Dim Dup, sType As Int32
            Dim sCode As String
            Dim DR1 As DataRow

            Dup = G_KITBILL.Dup
            Dim ADDAmt As Decimal
            ADDAmt = G_KITBILL.AddAmt

            Dim drt, dr17, DR10 As DataRow
            Dim G_Zalvevia As Integer = 0


            Dim SQL1 As String
            SQL1 = "select top 1 * from kithist1 where bno in (" & bno & ")"
            ' This row only supplies the outlet for the WELLARIO lookup and is replaced inside the
            ' Using block.
            dr = GetDR(SQL1, 0, 1000000)

            DR10 = GetDR("select * from WELLARIO where computername='" & Replace(ThisComputerName, "'", "''") & "' and outlet=" & dr("outlet"), 0, 1000000)

            If Not IsNothing(DR10) Then
                G_Zalvevia = DR10("g_zalvevia")
            End If

            Using cn As New SqlClient.SqlConnection(CnString)
                cn.Open()
                Dim da As New SqlClient.SqlDataAdapter
                Dim cmd As New SqlClient.SqlCommand
                cmd.Connection = cn : da.SelectCommand = cmd
                Dim tno As String

                ' With KOTIntrim 0 the rows come from kitsale31 and tno from its tno column;
                ' otherwise they come from CURRENTKOT_V11 and tno is pend_code.
                If G_KITBILL.KOTIntrim = 0 Then
                    sql = "select * from kitsale31 where bno in (" & bno & ") order by outlet"
                    cmd.CommandText = sql : da.Fill(ds, "rs")
                    ' If no row matches, Rows(0) throws, and the outer Catch shows the error
                    ' message.
                    dr = ds.Tables("rs").Rows(0)
                    tno = GiveNull(dr("tno"), 0, 0)
                Else
                    sql = "select * from CURRENTKOT_V11 where cur_bno in (" & bno & ")"
                    cmd.CommandText = sql : da.Fill(ds, "rs")
                    dr = ds.Tables("rs").Rows(0)
                    sType = dr("pend_type") : sCode = dr("pend_code")
                    tno = GiveNull(dr("pend_code"), 0, 0)
                End If
                ' All queries share ds, and each fills its own named table.
                sql = "select * from co_rest_ol1 where ocode = " & Str(dr("Outlet"))
                cmd.CommandText = sql : da.Fill(ds, "rs1")
                dr17 = ds.Tables("rs1").Rows(0)

                sql = "select * from outletcomputersetting where code=" & dr("Outlet") & " and computer='" & Replace(ThisComputerName, "'", "''") & "'"
                cmd.CommandText = sql : da.Fill(ds, "rs2")
                ' Without a setting row, the method returns before the handler is attached or
                ' anything is printed.
                If ds.Tables("rs2").Rows.Count <= 0 Then
                    MsgBox("The Outlet/Computer Setting is not updated")
                    Exit Sub
                End If
                DR1 = ds.Tables("rs2").Rows(0)

                sql = "select top 1 * from kithist1  where bno in (" & bno & ")"
                cmd.CommandText = sql : da.Fill(ds, "rss")
                drt = ds.Tables("rss").Rows(0)

            End Using

            ' KOTs print first, and only for an original bill (Dup 0) with PrintKOTs 1.
            If Dup = 0 Then
                If G_KITBILL.PrintKOTs = 1 Then
                    PrintKOTJET()
                End If
            End If

            If FromTablet = 0 Then

                If G_ConfirmKOTPRint = 1 Then
                    If G_KBNOEMail = 0 Then
                        ' Cancel leaves the method before the print handler is attached.
                        If MsgBox("Set the Printer On!..Press Ok to Print the Bill!", MsgBoxStyle.OkCancel, G_KOTPRINTER) <> MsgBoxResult.Ok Then
                            Exit Sub
                        End If
                    End If
                End If

            End If

            G_SHANTICONT = 0

            ' The handler is added on every call and removed at the end, so repeated calls do not
            ' print each page twice.
            AddHandler PD2.PrintPage, AddressOf PrintKitchenBillProc
            PD2.PrinterSettings.PrinterName = G_KOTBILLPRINTER

            ' A nonzero g_zalvevia for this computer and outlet picks the 480 x 600 page; with no
            ' row the long roll is used.
            If G_Zalvevia = 0 Then
                PD2.DefaultPageSettings.PaperSize = ps
            Else
                PD2.DefaultPageSettings.PaperSize = psZALVEVIA
            End If

            ZalveviaCNN.Open()

            DICT1.RemoveALL()

            Try
                If Not IsNothing(drZALVEVIA) Then
                    drZALVEVIA.Close()
                    drZALVEVIA = Nothing
                End If
            Catch ex As Exception

            End Try

            If G_KOTContPrint = 0 Then

                G_KITBILL.PrintCNT = 0
                G_SHANTICONT = 0
                G_ZalveviaCNT = 0

                ' Copies run from count 0 through Duplicate, so a Duplicate of 2 prints three
                ' copies; a nonzero Dup stops after the first.
                While G_KITBILL.PrintCNT <= GiveNull(DR1("Duplicate"), 0, 0)

                    ' Page number and DRRead are reset so each copy starts fresh.
                    G_SHANTIPAGENO = 0
                    DRRead = False

                    If G_KBNOEMail = 0 Then
                        PD2.Print()
                    Else
                        ' With G_KBNOEMail nonzero, each pass opens the preview dialog instead of
                        ' printing.
                        Frm_VBPReview.ShowDialog()
                    End If

                    G_KITBILL.PrintCNT += 1

                    If Dup <> 0 Then
                        Exit While
                    End If
                End While
            Else
                ' In continuous mode, DScont is filled from G_KOTContSQL and a single print job
                ' runs with GCBNO reset to 0.
                ExecuteSQLDs(DScont, G_KOTContSQL, "1", 10000000, 0, "org")
                GCBNO = 0
                PD2.Print()
            End If

            ZalveviaCNN.Close()

            RemoveHandler PD2.PrintPage, AddressOf PrintKitchenBillProc
            PD2.Dispose()

            Exit Sub

        Catch ex As Exception
            ' The error path detaches the handler and closes the connection only if it is open.
            RemoveHandler PD2.PrintPage, AddressOf PrintKitchenBillProc
            If ZalveviaCNN.State = ConnectionState.Open Then
                ZalveviaCNN.Close()
            End If
            MsgBox(ex.Message)
        End Try
    End Sub
End Module
