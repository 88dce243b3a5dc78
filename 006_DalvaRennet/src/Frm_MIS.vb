' Lays out a management-report form: a date picker flanked by < and > buttons, a report-type
' drop-down with a Generate button, a read-only results grid, a checked list of report items with
' check-all, print and no-display options, and an e-mail group. InitializeComponent creates,
' styles and positions every control, then adds them to the form. The many string, decimal and
' dataset fields are form-wide state; this class sets only their starting values.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports CrystalDecisions.Windows.Forms

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_MIS
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fixed query that returns every column of guest_view1.
    ''' </summary>
    Dim VIEW As String = "select * from guest_view1"
    Dim MISSQL1 As String
    Friend Report As Object
    ''' <summary>
    ''' Field initializers run when the form is constructed, before InitializeComponent. This name
    ''' is fixed from whatever HostID holds at that moment, so a HostID of "3" gives "mis83". Later
    ''' changes to HostID do not reach an open form.
    ''' </summary>
    Dim M_TempFG As String = "mis8" & HostID
    Dim SQL As String
    Dim SQL1 As String
    Dim X1 As String
    Dim Clause As String
    ''' <summary>
    ''' One DataSet is created per form instance and lives as long as the form.
    ''' </summary>
    Dim DS As DataSet = New DataSet
    Dim m_Temp As String

    Dim TFname As String
    Dim Fname As String
    ''' <summary>
    ''' A VB Collection, so its indexes start at 1.
    ''' </summary>
    Dim ATTCollection As New Collection
    Private TTDT As String
    Private TTDT1 As String
    Private TTDT2 As String

    Dim SQL2 As String
    Dim SQL3 As String
    Dim SQL4 As String
    Dim SQL5 As String
    Dim SQL6 As String
    Dim SQLMS As String
    Dim SQLSA As String
    Dim SQLSB As String
    Dim SQLTT As String
    Dim SQL61 As String
    Dim SQL62 As String
    Dim SQL63 As String
    Dim SQL20 As String
    Dim S1 As String
    Dim S2 As String
    Dim S3 As String
    Dim S4 As String
    Dim S5 As String
    Dim S8 As String
    Dim S9 As String
    Dim S10 As String
    Dim S11 As String
    Dim S12 As String
    Dim S13 As String
    Dim S14 As String
    Dim S15 As String
    Dim SS1 As String
    ''' <summary>
    ''' Decimal fields start at zero, so running totals built on them begin from 0 for each new
    ''' form.
    ''' </summary>
    Dim t1 As Decimal
    Dim t2 As Decimal
    Dim t3 As Decimal
    Dim t4 As Decimal
    Dim t5 As Decimal
    Dim t6 As Decimal
    Dim t7 As Decimal
    Dim t8 As Decimal
    Dim T9 As Decimal
    Dim T10 As Decimal
    Dim T11 As Decimal
    Dim T12 As Decimal
    Dim SQLTEST As String
    Dim SQLTEST1 As String

    ''' <summary>
    ''' Every WithEvents control below is Nothing until InitializeComponent runs, so no control may
    ''' be touched before this call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Components is never assigned in InitializeComponent, so it stays Nothing and this
            ' check skips it; disposing is False on the finalizer path, where managed objects must
            ' not be touched.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Sits in Finally so the base form always releases its handle, even if disposing the
            ' components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim ListViewItem1 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Check-Ou Bills")
        Dim ListViewItem2 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Collection")
        Dim ListViewItem3 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Check-In")
        Dim ListViewItem4 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Petty Cash Details")
        Dim ListViewItem5 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Occupancy Chart")
        Dim ListViewItem6 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Access Log")
        Dim ListViewItem7 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Bank/Cash Balance")
        Dim ListViewItem8 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Business Today")
        Dim ListViewItem9 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Cash Payments")
        Dim ListViewItem10 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Spl.Discounts")
        Dim ListViewItem11 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Cash Box Expenses")
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_MIS))
        Me.ButtonClose = New System.Windows.Forms.Button
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.Grid1 = New System.Windows.Forms.DataGridView
        Me.ComboBoxReportType = New System.Windows.Forms.ComboBox
        Me.ListView1 = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.Label2 = New System.Windows.Forms.Label
        Me.Button3 = New System.Windows.Forms.Button
        Me.CheckBoxNoDisplay = New System.Windows.Forms.CheckBox
        Me.ButtonGenerate = New System.Windows.Forms.Button
        Me.ButtonSend = New System.Windows.Forms.Button
        Me.Label4 = New System.Windows.Forms.Label
        Me.TBEMail = New JalroDex.TBNUmber
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ButtonClose
        '
        Me.ButtonClose.Location = New System.Drawing.Point(913, 530)
        Me.ButtonClose.Name = "ButtonClose"
        Me.ButtonClose.Size = New System.Drawing.Size(91, 32)
        Me.ButtonClose.TabIndex = 0
        Me.ButtonClose.Text = "&Close"
        Me.ButtonClose.UseVisualStyleBackColor = True
        '
        'DateTimePicker1
        '
        Me.DateTimePicker1.CustomFormat = "dd MMM yyyy"
        Me.DateTimePicker1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker1.Location = New System.Drawing.Point(40, 12)
        Me.DateTimePicker1.Name = "DateTimePicker1"
        Me.DateTimePicker1.Size = New System.Drawing.Size(107, 20)
        Me.DateTimePicker1.TabIndex = 1
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(12, 12)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(28, 20)
        Me.Button1.TabIndex = 2
        Me.Button1.Text = "<"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(153, 12)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(28, 20)
        Me.Button2.TabIndex = 3
        Me.Button2.Text = ">"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(859, 4)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(159, 37)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "MIS Reports"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Grid1
        '
        Me.Grid1.AllowUserToAddRows = False
        Me.Grid1.AllowUserToDeleteRows = False
        Me.Grid1.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Grid1.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.Grid1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid1.Location = New System.Drawing.Point(172, 41)
        Me.Grid1.Name = "Grid1"
        Me.Grid1.ReadOnly = True
        Me.Grid1.RowHeadersVisible = False
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Grid1.RowsDefaultCellStyle = DataGridViewCellStyle2
        Me.Grid1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.Grid1.Size = New System.Drawing.Size(843, 459)
        Me.Grid1.TabIndex = 5
        '
        'ComboBoxReportType
        '
        Me.ComboBoxReportType.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.ComboBoxReportType.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBoxReportType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxReportType.FormattingEnabled = True
        Me.ComboBoxReportType.Items.AddRange(New Object() {"Check-Out Bills", "Collection", "Check-Ins", "Petty Cash Entries", "Occupancy Chart", "Access Log", "Bank/Cash Books", "Business Today", "Transactions", "Spl.Discounts", "Cash Box Expenses"})
        Me.ComboBoxReportType.Location = New System.Drawing.Point(13, 54)
        Me.ComboBoxReportType.Name = "ComboBoxReportType"
        Me.ComboBoxReportType.Size = New System.Drawing.Size(150, 21)
        Me.ComboBoxReportType.TabIndex = 6
        '
        'ListView1
        '
        Me.ListView1.CheckBoxes = True
        Me.ListView1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1})
        ListViewItem1.StateImageIndex = 0
        ListViewItem2.StateImageIndex = 0
        ListViewItem3.StateImageIndex = 0
        ListViewItem4.StateImageIndex = 0
        ListViewItem5.StateImageIndex = 0
        ListViewItem6.StateImageIndex = 0
        ListViewItem7.StateImageIndex = 0
        ListViewItem8.StateImageIndex = 0
        ListViewItem9.StateImageIndex = 0
        ListViewItem10.StateImageIndex = 0
        ListViewItem11.StateImageIndex = 0
        Me.ListView1.Items.AddRange(New System.Windows.Forms.ListViewItem() {ListViewItem1, ListViewItem2, ListViewItem3, ListViewItem4, ListViewItem5, ListViewItem6, ListViewItem7, ListViewItem8, ListViewItem9, ListViewItem10, ListViewItem11})
        Me.ListView1.Location = New System.Drawing.Point(20, 239)
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(149, 238)
        Me.ListView1.TabIndex = 7
        Me.ListView1.UseCompatibleStateImageBehavior = False
        Me.ListView1.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Report Items"
        Me.ColumnHeader1.Width = 145
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(23, 204)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(149, 32)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "Select the Report Items To Print"
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(101, 483)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(68, 29)
        Me.Button3.TabIndex = 9
        Me.Button3.Text = "&Print (WIN)"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'CheckBoxNoDisplay
        '
        Me.CheckBoxNoDisplay.AutoSize = True
        Me.CheckBoxNoDisplay.BackColor = System.Drawing.Color.Transparent
        Me.CheckBoxNoDisplay.Location = New System.Drawing.Point(21, 499)
        Me.CheckBoxNoDisplay.Name = "CheckBoxNoDisplay"
        Me.CheckBoxNoDisplay.Size = New System.Drawing.Size(77, 17)
        Me.CheckBoxNoDisplay.TabIndex = 10
        Me.CheckBoxNoDisplay.Text = "No Display"
        Me.CheckBoxNoDisplay.UseVisualStyleBackColor = False
        '
        'ButtonGenerate
        '
        Me.ButtonGenerate.Location = New System.Drawing.Point(89, 81)
        Me.ButtonGenerate.Name = "ButtonGenerate"
        Me.ButtonGenerate.Size = New System.Drawing.Size(74, 26)
        Me.ButtonGenerate.TabIndex = 11
        Me.ButtonGenerate.Text = "&Generate"
        Me.ButtonGenerate.UseVisualStyleBackColor = True
        '
        'ButtonSend
        '
        Me.ButtonSend.Enabled = False
        Me.ButtonSend.Location = New System.Drawing.Point(6, 14)
        Me.ButtonSend.Name = "ButtonSend"
        Me.ButtonSend.Size = New System.Drawing.Size(141, 30)
        Me.ButtonSend.TabIndex = 14
        Me.ButtonSend.Text = "Send EMail"
        Me.ButtonSend.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.ForeColor = System.Drawing.Color.Red
        Me.Label4.Location = New System.Drawing.Point(468, 23)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(115, 13)
        Me.Label4.TabIndex = 15
        Me.Label4.Text = "Email Being Processed"
        '
        'TBEMail
        '
        Me.TBEMail.DecLen = CType(0, Short)
        Me.TBEMail.Location = New System.Drawing.Point(152, 20)
        Me.TBEMail.Name = "TBEMail"
        Me.TBEMail.NumOnly = CType(0, JalroDex.TBNUmber.Numonly1)
        Me.TBEMail.Onchanged = False
        Me.TBEMail.ReadOnlyBackcolor = System.Drawing.Color.WhiteSmoke
        Me.TBEMail.Size = New System.Drawing.Size(310, 20)
        Me.TBEMail.TabIndex = 12
        Me.TBEMail.TextCase = CType(0, JalroDex.TBNUmber.TextCase1)
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.ButtonSend)
        Me.GroupBox1.Controls.Add(Me.TBEMail)
        Me.GroupBox1.Location = New System.Drawing.Point(20, 518)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(887, 51)
        Me.GroupBox1.TabIndex = 16
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Send By Email (Seperate EMail IDs with , (Comma)"
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox1.Location = New System.Drawing.Point(20, 476)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(69, 17)
        Me.CheckBox1.TabIndex = 17
        Me.CheckBox1.Text = "check all"
        Me.CheckBox1.UseVisualStyleBackColor = False
        '
        'Frm_MIS
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(1016, 676)
        Me.ControlBox = False
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.ButtonGenerate)
        Me.Controls.Add(Me.CheckBoxNoDisplay)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.ListView1)
        Me.Controls.Add(Me.ComboBoxReportType)
        Me.Controls.Add(Me.Grid1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.DateTimePicker1)
        Me.Controls.Add(Me.ButtonClose)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_MIS"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.Text = "Management Information Reports"
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ButtonClose As System.Windows.Forms.Button
    ''' <summary>
    ''' The custom format "dd MMM yyyy" shows only the day, month and year, never a time.
    ''' </summary>
    Friend WithEvents DateTimePicker1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    ''' <summary>
    ''' Users cannot edit, add, delete or resize rows, so the grid only displays results. Selection
    ''' works cell by cell.
    ''' </summary>
    Friend WithEvents Grid1 As System.Windows.Forms.DataGridView
    ''' <summary>
    ''' DropDownList style limits the choice to the eleven listed report names. Typed text only
    ''' suggests matches from that list.
    ''' </summary>
    Friend WithEvents ComboBoxReportType As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' The list and ComboBoxReportType both hold the same eleven reports in the same order; keep
    ''' the two lists aligned when adding or removing a report.
    ''' </summary>
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents CheckBoxNoDisplay As System.Windows.Forms.CheckBox
    Friend WithEvents ButtonGenerate As System.Windows.Forms.Button
    ''' <summary>
    ''' Holds the recipients. The group box caption asks for addresses separated by commas.
    ''' </summary>
    Friend WithEvents TBEMail As JalroDex.TBNUmber
    ''' <summary>
    ''' Starts disabled, so sending stays blocked until other code enables it.
    ''' </summary>
    Friend WithEvents ButtonSend As System.Windows.Forms.Button
    ''' <summary>
    ''' Red caption that is visible from the start.
    ''' </summary>
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Sits just below ListView1, next to the report items.
    ''' </summary>
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
End Class
