''' <summary>
''' Prints travel bills and hotel vouchers: each routine reads the source row by control number,
''' uses its outlet row to find the company, fills the shared G_Cry object with a report number, SQL
''' strings and parameters, and only then opens the report viewer modally. The viewer is passed
''' nothing else here, so every G_Cry value must be set before ShowDialog runs.
''' </summary>
Module ModuleTA

    Public Sub PrintTABill(ctrlno As Integer, Optional Dup As Integer = 0)
        Dim ir As DataRow
        Dim ots As DataRow

        ir = GetDR("select * from ta_itinerary where ctrlno=" & ctrlno, 0, 1000000)
        ' The outlet comes from the itinerary row, and its Company column picks which company
        ' header and logo print.
        ots = GetDR("select * from toutlet where outlet=" & ir("outlet"), 0, 1000000)

        With G_Cry
            .CryCompany = CInt(ots("Company"))
            .CryNo = 301
            .Crystr = "select * from ta_itinerary where ctrlno=" & ctrlno
            .CryStr1 = "select company.*,companylogo.logodata from company join companylogo on company.company = companylogo.company where company.company=" & ots("Company")
            ' Dup defaults to 0 and goes to the report as its first parameter.
            .CryPara1 = Dup
        End With

        Frm_Cry_ReportViewer.ShowDialog()
    End Sub

    Public Sub PrintTAVoucher(ctrlno As Integer, vtype As Short)
        Dim ir As DataRow
        Dim ots As DataRow
        Dim its As DataRow

        ' Only vtype 1 is handled; any other value returns without showing a report.
        If vtype = 1 Then
            ir = GetDR("select * from ta_chalan where ctrlno=" & ctrlno, 0, 1000000)
            ots = GetDR("select * from toutlet where outlet=" & ir("outlet"), 0, 1000000)
            its = GetDR("select * from ta_itlist where ctrlno=" & ir("ino"), 0, 1000000)
            Dim itl As Integer
            ' When no itinerary list row matches the chalan's ino, its is Nothing and itl becomes
            ' 0.
            If IsNothing(its) Then itl = 0 Else itl = CInt(its("ctrlno"))

            With G_Cry
                .CryNo = 303
                ' The inline subqueries turn the chalan's food plan and room type codes into
                ' display names.
                .Crystr = "select *,foodplan=(select name from gfoodplan where plantype=ta_chalan.htl_foodplan),roomtype=(select roomtype from ta_roomtype where ctrlno= ta_chalan.htl_roomtype)  from ta_chalan where ctrlno=" & ctrlno
                .CryStr1 = "select company.*,companylogo.logodata from company join companylogo on company.company = companylogo.company where company.company=" & ots("Company")
                .CryStr2 = "select *,Address='M/s' from ta_chalan where ctrlno=" & ctrlno
                ' The hotel row comes from the chalan's htl_hotelno column.
                .CryStr3 = "select * from ta_hotel where ctrlno=" & ir("htl_hotelno")

                Frm_Cry_ReportViewer.ShowDialog()
            End With

        End If


    End Sub

End Module
