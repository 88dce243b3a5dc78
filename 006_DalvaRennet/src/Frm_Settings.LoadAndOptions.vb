' Loads the settings form: it fills its drop-downs from database tables, sets controls from stored
' mail, user and settings values, and keeps dependent controls in step with their checkboxes and
' radio buttons. Load runs in a fixed order: the `Started` flag is raised only after the outlet
' list is bound, and `UpdtSettings` runs last, after the setting row has been read. Option Compare
' Text makes the string comparisons below, such as "OWNER" and "Y", case-insensitive.
Option Compare Text

Imports System.Data.SqlClient
Imports System.Math
Imports System.Drawing.Color
Imports DalvaRen.net.ModuleJALLELIN
Imports JalroDex
Imports DalvaRen.net.Module1
Imports DalvaRen.net.Module2

Partial Public Class Frm_Settings
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' This runs on every activation, so a form the user restored to a smaller size is maximized
    ''' again whenever it regains focus.
    ''' </summary>
    Private Sub Frm_Settings_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub Frm_Settings_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    Private Sub Frm_Settings_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' The SMTP port text set on the next line replaces whatever the index selection
            ' displayed.
            ComboBox1.SelectedIndex = 1
            ComboBox1.Text = Default_smtpport
            LabelJalleLinEmail.Text = ModuleJALLELIN.G_MailPW.Split("#"c)(0)
            ' Appending "###" ensures the string always contains the separator before it is split
            ' at index 1.
            LabelJalleLinPW.Text = ModuleJALLELIN.MySplit(ModuleJALLELIN.G_MailPW & "###", "###")(1)
            ' The email and password labels are shown only for the user named OWNER with number 1.
            LabelJalleLinEmail.Visible = ModuleJALLELIN.User.Name = "OWNER" And ModuleJALLELIN.User.Number = 1
            LabelJalleLinPW.Visible = ModuleJALLELIN.User.Name = "OWNER" And ModuleJALLELIN.User.Number = 1
            ButtonTestBuzzer.Visible = RSSETTING("g_ethernetprint")
            TBTestEmail.Text = My.Settings.TestEMail
            SetToolTip()

            LV1.Size = New Size(950, 500)
            LV1.Location = New Point(Me.Location.X + 100, Me.Location.Y + 50)
            TabControlEx2.Dock = DockStyle.Fill
            TBUsers.DrawMode = TabDrawMode.OwnerDrawFixed
            ' Calls the tab-change handler directly, so the work it does for the selected tab is
            ' also done at load.
            TabControlEX2_SelectedIndexChanged(sender, e)
            ' One DataSet holds every lookup query, each in its own named table, and each combo
            ' box binds to its table.
            Dim DS As New DataSet
            SQL = "select * from phoutlet order by name"
            ExecuteSQLDs(DS, SQL, "phoutlet", 10000000, 0, "org")
            DCSLOutlet.DataSource = DS.Tables("phoutlet") : DCSLOutlet.DisplayMember = "name" : DCSLOutlet.ValueMember = "outlet"

            ExecuteSQLDs(DS, SQL, "exbed", 10000000, 0, "org")
            DC_ExBed.DataSource = DS.Tables("exbed") : DC_ExBed.DisplayMember = "name" : DC_ExBed.ValueMember = "outlet"

            SQL = "select * from nationality order by name"
            ExecuteSQLDs(DS, SQL, "nationality", 10000000, 0, "org")
            Dc_NatiOnality.DataSource = DS.Tables("nationality") : Dc_NatiOnality.DisplayMember = "name" : Dc_NatiOnality.ValueMember = "ctrlno"

            SQL = "select * from outlet order by name"
            ExecuteSQLDs(DS, SQL, "outlet", 10000000, 0, "org")
            ComboBoxOutlets.DataSource = DS.Tables("outlet") : ComboBoxOutlets.DisplayMember = "name" : ComboBoxOutlets.ValueMember = "code"
            Started = True

            SetIndex(ComboBoxOutlets, 0)

            SQL = "select * from setting"
            ExecuteSQLDs(DS, SQL, "rs", 10000000, 0, "org")
            ' If the setting table has no rows, Rows(0) throws. The catch then shows the message,
            ' and the rest of the load, including `UpdtSettings`, is skipped.
            RS = DS.Tables("rs").Rows(0)

            SQL = "SELECT * FROM EPBXMODEL order by epbxmodel"
            ExecuteSQLDs(DS, SQL, "epbx", 10000000, 0, "org")
            ComboBoxEPBX.DataSource = DS.Tables("epbx")
            ComboBoxEPBX.DisplayMember = "epbxmodel"

            ' The box is ticked only when the flag is "Y"; under Option Compare Text, "y" also
            ' counts.
            Check1.Checked = (G_OpenToAll = "Y")
            Check1.Visible = PWCheck1(217, 0, 0, 0)

            SQL = "select * from sttablername where company=1 order by servicename"
            ExecuteSQLDs(DS, SQL, "sttabler", 10000000, 0, "org")
            CBNoShowGST.DataSource = DS.Tables("sttabler")
            CBNoShowGST.DisplayMember = "servicename"
            CBNoShowGST.ValueMember = "sttableno"

            UpdtSettings()

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub ButtonExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExit.Click
        Me.Close()
    End Sub
    Private Sub TabPageMisc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabPageMisc.Click

    End Sub

    Private Sub TabControlEX1_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs)
        TabHeader(sender, e, TabControlEx1)
    End Sub
    Private Sub RBSTDRules_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RBSTDRules.CheckedChanged
        TBSTDRate1.Enabled = RBSTDRules.Checked
        TBSTDRate2.Enabled = Not RBSTDRules.Checked
        ' Tab 0 goes with rate 1 and tab 1 with rate 2. This handler and the next set the same
        ' state from opposite radio buttons.
        TabControlEx1.SelectedIndex = IIf(TBSTDRate1.Enabled, 0, 1)
    End Sub
    Private Sub RBSTDNORules_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RBSTDNORules.CheckedChanged
        TBSTDRate1.Enabled = Not RBSTDNORules.Checked
        TBSTDRate2.Enabled = RBSTDNORules.Checked
        TabControlEx1.SelectedIndex = IIf(TBSTDRate1.Enabled, 0, 1)
    End Sub
    Private Sub DataCombo2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxOutlets.SelectedIndexChanged
        If Not Started Then Exit Sub
        ' Lists the items for the chosen outlet that have a blank status and `norate` set to 'Y'.
        ' The outlet is passed as a parameter rather than joined into the text.
        SQL = "select * from kitmast_v where outlet = @outlet and status = ' ' and norate = 'Y' order by name"
        Using cn = New SqlConnection(CnString)
            cn.Open()
            Dim da = New SqlDataAdapter(SQL, cn)
            da.SelectCommand.Parameters.AddWithValue("@outlet", ComboBoxOutlets.SelectedValue.ToString)
            ' Fill adds rows to an existing table, so the package table is cleared first to keep
            ' earlier outlets' items out of the list.
            DSClear(DS, "package")
            da.Fill(DS, "package")
            ComboBoxItems.DataSource = DS.Tables("package")
            ComboBoxItems.DisplayMember = "name"
            ComboBoxItems.ValueMember = "code"
        End Using
    End Sub
    Private Sub Chk24Hours_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        GroupBox5.Visible = Chk24Hours.Checked
    End Sub

    ''' <summary>
    ''' Panel8 is shown only while the 12-noon option is ticked.
    ''' </summary>
    Private Sub Check12Noon_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Check12Noon.CheckedChanged
        Panel8.Visible = Check12Noon.Checked
    End Sub

    Private Sub Chk24Hours_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chk24Hours.CheckedChanged
        GroupBox5.Visible = Chk24Hours.Checked
    End Sub

    Private Sub Chk_LetterHead_CheckedChanged_1(sender As Object, e As EventArgs)
        GroupBox6.Visible = Chk_LetterHead.Checked
    End Sub
End Class
