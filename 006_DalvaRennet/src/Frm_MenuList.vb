' Holds the controls and shared state of a Windows Forms form. Each control is a Friend WithEvents
' field, so Handles clauses in the class can bind to its events. The constructor creates those
' controls through InitializeComponent before anything can use them. The data set, row view, query
' text and flags below are class-level, so every method of the form shares them between calls.
Imports System.Data.OleDb

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_MenuList
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because these fields are WithEvents, assigning a new control to one moves its Handles-bound
    ''' event handlers from the old control to the new one.
    ''' </summary>
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents ComboBoxOutlet As System.Windows.Forms.ComboBox
    Friend WithEvents TPBulkAdd As System.Windows.Forms.TabPage
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents ComboBoxOutlets1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents RB3 As System.Windows.Forms.RadioButton
    Friend WithEvents RB2 As System.Windows.Forms.RadioButton
    Friend WithEvents RB1 As System.Windows.Forms.RadioButton
    Friend WithEvents ComboBoxOutlets3 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBoxOutlets2 As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' These fields, along with TBCode and TBHSN, use a control type from the JalroDex namespace in
    ''' place of a standard TextBox.
    ''' </summary>
    Friend WithEvents TbnUmber3 As JalroDex.TBNUmber
    Friend WithEvents TbnUmber2 As JalroDex.TBNUmber
    Friend WithEvents TbnUmber1 As JalroDex.TBNUmber
    Friend WithEvents DGVClass2 As System.Windows.Forms.DataGridView
    Friend WithEvents DGVClass As System.Windows.Forms.DataGridView
    Friend WithEvents DGVGroup As System.Windows.Forms.DataGridView
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents TBCode As JalroDex.TBNUmber
    Friend WithEvents TabPageBulkFromOtherChannel As System.Windows.Forms.TabPage
    Friend WithEvents ButtonPopulate As System.Windows.Forms.Button
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents CBTargetChannel As System.Windows.Forms.ComboBox
    Friend WithEvents CBSourceChannel As System.Windows.Forms.ComboBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents CBSourceOutlet As System.Windows.Forms.ComboBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents TBHSN As JalroDex.TBNUmber
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    Friend WithEvents LabelSelectOutlet As System.Windows.Forms.Label
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents CheckBoxTaxORGST As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' The six grouping combo boxes use JalroDex.PBCombobox, not the standard ComboBox used for the
    ''' outlet and channel lists.
    ''' </summary>
    Friend WithEvents ComboBoxSubClass2 As JalroDex.PBCombobox
    Friend WithEvents ComboBoxClass2 As JalroDex.PBCombobox
    Friend WithEvents ComboBoxGrp2 As JalroDex.PBCombobox
    Friend WithEvents ComboBoxsubClass As JalroDex.PBCombobox
    Friend WithEvents ComboBoxClass As JalroDex.PBCombobox
    Friend WithEvents ComboBoxGrp As JalroDex.PBCombobox

    ''' <summary>
    ''' DS is created once with the form, so any tables put into it stay there for the form's
    ''' lifetime unless cleared.
    ''' </summary>
    Dim DS As New DataSet
    ''' <summary>
    ''' Dim at class level makes these fields Private. They start as Nothing, and Started starts as
    ''' False.
    ''' </summary>
    Dim DRV As DataRowView
    Dim SQL As String
    Dim Started As Boolean
    Dim mGRP As String

    ''' <summary>
    ''' InitializeComponent must run first. Until it does, every control field above is Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub
End Class
