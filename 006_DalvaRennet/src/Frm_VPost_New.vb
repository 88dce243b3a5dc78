' Declares the fields of a designer-generated Windows Forms form: the controls and grid columns it
' holds, plus private state for the form's own code. WithEvents on each control field lets Handles
' clauses subscribe to that control's events. Partial lets the class be split across several
' declarations. The DesignerGenerated attribute marks this part as belonging to the Windows Forms
' Designer.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_VPost_New
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because the field is WithEvents, assigning a new instance to it moves any Handles-clause
    ''' subscriptions from the old object to the new one.
    ''' </summary>
    Friend WithEvents PbList1 As JalroDex.PBTBList
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents DateTimePicker2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents CheckBoxPLTRFR As System.Windows.Forms.CheckBox
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents LabelWait As System.Windows.Forms.Label
    Friend WithEvents DataGridViewTextBoxColumn12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn15 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn16 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn17 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn18 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn19 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn20 As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' CRDR is the only combo-box column here. A value put into one of its cells must match an
    ''' entry in the column's Items or data source, otherwise the DataGridView raises its DataError
    ''' event.
    ''' </summary>
    Friend WithEvents CRDR As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents actname As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Balance As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Narration As JalroDex.NumericDGVColumn
    Friend WithEvents Amount As JalroDex.NumericDGVColumn
    Friend WithEvents cgp_actno As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents asset As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents tdno As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents flag As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents onac As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents td As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents payee As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents fdrsno As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SELLER As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BILLNO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BILLDATE As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TOTAMT As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PERCENTAGE As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ACTNO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SELLERNAME As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CASHPURCHASE As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GSTIN As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RTXNNO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents already As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Windows.Forms without the System prefix resolves through VB's default project import of
    ''' System. Removing that import would break this line and the next one.
    ''' </summary>
    Friend WithEvents Label13 As Windows.Forms.Label
    Friend WithEvents DataGridViewTextBoxColumn21 As Windows.Forms.DataGridViewTextBoxColumn

    ''' <summary>
    ''' Dim at class level makes these fields Private. Strings and DRV start as Nothing, the
    ''' Booleans as False and CNT as 0, so code must not rely on any of them being set before it
    ''' assigns them.
    ''' </summary>
    Dim LastNarration As String
    ''' <summary>
    ''' Unlike the other fields, DS is created together with the form, so it is not Nothing unless
    ''' code later reassigns it.
    ''' </summary>
    Dim DS As New DataSet
    Dim DRV As DataRowView
    Dim Initializing As Boolean
    Dim Initializing1 As Boolean
    Dim SQL As String
    Dim bSetNavigation As Boolean
    Dim CNT As Integer
    Dim LastAccount As String

    ''' <summary>
    ''' Friend makes m_FY readable and writable from anywhere in the assembly, not only inside this
    ''' form. It starts at 0 until something assigns it.
    ''' </summary>
    Friend m_FY As Integer
    ''' <summary>
    ''' Pre_Vou and Pre_Vou1 are jagged arrays: each outer element is a separate Object array that
    ''' must be allocated on its own and may differ in length. Reading Length or indexing either one
    ''' before it is assigned throws NullReferenceException.
    ''' </summary>
    Dim Pre_Vou()() As Object
    Dim Pre_Vou1()() As Object
    Dim Started As Boolean
    Dim OVR As Boolean
End Class
