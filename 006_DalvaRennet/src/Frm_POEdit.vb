' Partial Windows Forms class holding the form's disposal logic, its grid column and control
' fields, fixed grid column positions, and module-level state fields. The constructor calls
' InitializeComponent, and Dispose releases the shared components container before handing off to
' the base form.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_POEdit
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes sure the base form is disposed even if disposing the components
        ' container throws.
        Try
            ' Managed components are released only on an explicit dispose (disposing is True), and
            ' components can be Nothing, so both are checked first.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handlers bind to these columns and controls through Handles clauses.
    ''' </summary>
    Friend WithEvents IGSTAMT As JalroDex.NumericDGVColumn
    Friend WithEvents orghsn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents strate As JalroDex.NumericDGVColumn
    Friend WithEvents stamt As JalroDex.NumericDGVColumn
    Friend WithEvents cessrate As JalroDex.NumericDGVColumn
    Friend WithEvents CESSAMT As JalroDex.NumericDGVColumn
    Friend WithEvents EXCISERATE As JalroDex.NumericDGVColumn
    Friend WithEvents EXCISEAMT As JalroDex.NumericDGVColumn
    Friend WithEvents TCSRATE As JalroDex.NumericDGVColumn
    Friend WithEvents TCSAMT As JalroDex.NumericDGVColumn
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PbCStore As JalroDex.PBCombobox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents PBCSeller As JalroDex.PBCombobox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents DateTimePicker1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button

    ''' <summary>
    ''' Fixed cell indexes into the grid row. Indexes 10–13 and 17–20 have no named constant here.
    ''' </summary>
    Private Const COLNAME = 0
    Private Const COLHSN = 1
    Private Const COLSTOCK = 2
    Private Const COLLU = 3
    Private Const COLLUQTY = 4
    Private Const COLHU = 5
    Private Const COLHUQty = 6
    Private Const COLOLDRATE = 7
    Private Const COLRATE = 8
    Private Const COLPRICE = 9
    Private Const COLCTRLNO = 14
    Private Const COLSTRATE = 15
    Private Const COLLUPERHU = 16

    Private Const COLORGHSN = 21


    Private mrow As Integer

    Dim DS As New DataSet
    Dim SQL As String
    Dim DR As DataRow

    Dim DRV As DataRowView
    Dim MDVal As Decimal, EDVal As Decimal, EXVal As Decimal, TDSVal As Decimal
    ''' <summary>
    ''' As a .NET custom format, "#0" gives at least one digit and no decimals, so 12.6 would format
    ''' as "13".
    ''' </summary>
    Dim mFMT As String = "#0"
    Dim Rnd As Integer = 0

    Dim OVR As Boolean

    Dim Started As Boolean

    Dim m_Company As Integer
    Dim m_FY As Integer
    Dim m_StoreNo As Integer
    Dim Changing As Boolean
    Dim Combo1Row As Integer
    Dim Checking As Boolean


    Dim X As Integer
    Dim HT As Integer

    ''' <summary>
    ''' The constructor only calls InitializeComponent.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
