Imports System.Data.SqlClient
Imports System.IO
Imports iTextSharp.text
Imports iTextSharp.text.pdf

Partial Class Frm_BillPrint
    ''' <summary>
    ''' The bill of checkout GCNo in the LT format (the Cry_Brno layout): its bill rows, guests and
    ''' companies, with the bill settings as parameters. Opt 0 returns it; any other value also
    ''' prints it on the default printer.
    ''' </summary>
    Public Function Cry_BrnoF(ByVal GCNo As Integer, ByVal Opt As Integer) As PowerReports.Cry_Brno
        Dim RPT As New PowerReports.Cry_Brno
        Dim BDS As New DataSet
        Using CN As New SqlConnection(CnString)
            Dim DA As New SqlDataAdapter("select * from billhist1 where cno=@cno order by company,split", CN)
            DA.SelectCommand.Parameters.AddWithValue("@cno", GCNo)
            DA.Fill(BDS, "bill")
            DA.SelectCommand.CommandText = "select * from guest where brno in (select brno from billhist1 where cno=@cno)"
            DA.Fill(BDS, "guest")
            DA.SelectCommand.CommandText = "select company.*,companylogo.logodata from company join companylogo on companylogo.company=company.company where company.company in (select company from billhist1 where cno=@cno)"
            DA.Fill(BDS, "company")
        End Using
        RPT.SetDataSource(BDS)
        RPT.SetParameterValue("headsuppress", IIf(G_Bill_LH = "Y", 1, 0))
        RPT.SetParameterValue("suppresslogo", G_LOGO)
        RPT.SetParameterValue("guestsignature", G_GuestSignature)
        RPT.SetParameterValue("FoodPlan", G_FoodPlantoPrintinBill)
        RPT.SetParameterValue("g_conrent", G_ConRent)
        RPT.SetParameterValue("footer", G_Footer2)
        RPT.SetParameterValue("roomtypesuppress", G_SupressRoomTypesInBills)
        If Opt <> 0 Then
            RPT.PrintOptions.PrinterName = New System.Drawing.Printing.PrinterSettings().PrinterName
            RPT.PrintToPrinter(1, False, 1, 100)
        End If
        Return RPT
    End Function

    ''' <summary>
    ''' Writes the pages of the existing files among Files, in order, into one PDF at Target and
    ''' returns its path.
    ''' </summary>
    Public Function MergePDFs(ByVal Files() As String, ByVal Target As String) As String
        Dim Doc As New Document
        Using FS As New FileStream(Target, FileMode.Create)
            Dim Copy As New PdfCopy(Doc, FS)
            Doc.Open()
            For Each F As String In Files
                If F <> "" AndAlso File.Exists(F) Then
                    Dim Reader As New PdfReader(F)
                    For P As Integer = 1 To Reader.NumberOfPages
                        Copy.AddPage(Copy.GetImportedPage(Reader, P))
                    Next
                    Reader.Close()
                End If
            Next
            Doc.Close()
        End Using
        Return Target
    End Function
End Class
