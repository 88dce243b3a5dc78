' Checks three master forms against the database: each test loads a form with LoadForm, drives its
' text boxes and buttons as a user would, reads the saved row back with Harness.Scalar and then
' loads a second form to see the value offered there. The constructor runs Harness.BehindLicence
' before every test. Dispose closes every open form whose type name starts with "Frm_", so forms
' left open by one test are closed before the next.
Imports DalvaRen.net
Imports Xunit

' The hotel's master forms that its menus name but the project lacked (nationality, banquet
' function, SMS reminders), each checked through a form that reads its table.
Public Class HotelMastersTests
    Implements IDisposable

    Public Sub New()
        Harness.BehindLicence()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' ToList copies the collection first, because closing a form removes it from
        ' Application.OpenForms while the loop is still walking it.
        For Each F As Form In Application.OpenForms.Cast(Of Form).ToList
            If F.GetType.Name.StartsWith("Frm_") Then F.Close()
        Next
    End Sub

    <Fact>
    Public Sub NationalityIsSavedOnceAndOfferedInTheSettings()
        Dim F As Frm_Nationality = DalvaRen.net.My.MyProject.Forms.Frm_Nationality
        LoadForm(F)
        F.TBName.Text = "Nepali"
        F.ButtonSave.PerformClick()
        ' The same name is saved a second time to reach the duplicate check; the count of one
        ' below shows that the second save added no row.
        F.TBName.Text = "Nepali"
        F.ButtonSave.PerformClick()
        Assert.Contains("This nationality already exists", Harness.Messages)
        Assert.Equal(1, CInt(Harness.Scalar("select count(*) from nationality where name='Nepali'")))
        Dim S As Frm_Settings = DalvaRen.net.My.MyProject.Forms.Frm_Settings
        LoadForm(S)
        Assert.Contains("Nepali", S.Dc_NatiOnality.Items.Cast(Of DataRowView).Select(Function(R) CStr(R("name"))))
    End Sub

    <Fact>
    Public Sub FunctionIsSavedAndOfferedForBooking()
        Dim F As Frm_BnqFunction = DalvaRen.net.My.MyProject.Forms.Frm_BnqFunction
        LoadForm(F)
        ' Saving before any name is typed exercises the blank check; only after that is a name
        ' filled in and saved.
        F.ButtonSave.PerformClick()
        Assert.Contains("Function Name cannot be blank", Harness.Messages)
        F.TBName.Text = "Wedding"
        F.ButtonSave.PerformClick()
        Assert.Equal("Wedding", CStr(Harness.Scalar("select name from banqfunction")))
        Dim B As Frm_BnqBooking = DalvaRen.net.My.MyProject.Forms.Frm_BnqBooking
        LoadForm(B)
        Assert.Equal("Wedding", B.ComboBoxFunction.Text)
    End Sub

    <Fact>
    Public Sub ReminderIsScheduledAndListedInTheSMSReport()
        Dim F As Frm_SMSReminders = DalvaRen.net.My.MyProject.Forms.Frm_SMSReminders
        LoadForm(F)
        F.TBMatter.Text = "Renew the bar licence"
        F.ButtonSave.PerformClick()
        Assert.Contains("Phone Number cannot be blank", Harness.Messages)
        F.TBPhone.Text = "9847012345"
        ' The expected "Y Y" is txntype and status joined by one space, exactly as the select
        ' below builds it.
        F.ComboBoxType.SelectedIndex = 2
        F.ButtonSave.PerformClick()
        Assert.Equal("Y Y", CStr(Harness.Scalar("select txntype + ' ' + status from smsreminder where phone='9847012345'")))
        Dim R As Frm_SMSReports = DalvaRen.net.My.MyProject.Forms.Frm_SMSReports
        LoadForm(R)
        R.ComboBox1.SelectedIndex = 4
        R.RadioButton3.Checked = True
        R.ButtonGenerate.PerformClick()
        Assert.Equal("Yearly-Active", CStr(R.DGV1.Rows(0).Cells("City").Value))
    End Sub
End Class
