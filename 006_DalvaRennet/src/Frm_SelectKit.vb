' Declares the controls and form-level state of a Windows Forms window built by the designer. The
' controls cover outlet selection and renaming, tax and registration number entry, a per-outlet
' settings grid, and a logo picture with a file dialog. Every control field is WithEvents, so
' event handlers can attach to it through Handles clauses. Six plain fields after the controls
' hold the form's working data.
Imports System.Data.SqlClient
Imports PowerReports.ReportPrint
Imports System.Drawing.Printing
Imports JalroDex

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_SelectKit
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' These four check boxes are separate controls with no grouping, so any combination of them
    ''' can be checked at once.
    ''' </summary>
    Friend WithEvents CheckBoxLT_Eligible As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxST As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxSC As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxKOT As System.Windows.Forms.CheckBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    ''' <summary>
    ''' TBNUmber comes from the imported JalroDex library and is used for several text entries,
    ''' including the new outlet name and the bill prefix.
    ''' </summary>
    Friend WithEvents TBSaleTaxNo As JalroDex.TBNUmber
    Friend WithEvents ButtonUpdateOutletEdit As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxOutlet As System.Windows.Forms.ComboBox
    Friend WithEvents TBOutletNewName As JalroDex.TBNUmber
    Friend WithEvents LabelCompanyName As System.Windows.Forms.Label
    Friend WithEvents LabelChannelName As System.Windows.Forms.Label
    Friend WithEvents TBBillTitle As System.Windows.Forms.TabPage
    ''' <summary>
    ''' The grid's columns mix text, check box and combo box column types, so a cell's Value type
    ''' depends on which column it is in.
    ''' </summary>
    Friend WithEvents DGV1 As System.Windows.Forms.DataGridView
    Friend WithEvents ButtonUpdateSetting As System.Windows.Forms.Button
    Friend WithEvents ButtonReset As System.Windows.Forms.Button
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ButtonInfoDetail As System.Windows.Forms.Button
    Friend WithEvents TBLiquor As JalroDex.TBNUmber
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents ComboBoxOutletLogo As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' OpenFileDialog.ShowDialog returns DialogResult.OK only when the user picks a file; any code
    ''' reading FileName should check for that first.
    ''' </summary>
    Friend WithEvents OFD1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents ButtonLogo As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents LabelCompany As System.Windows.Forms.Label
    Friend WithEvents LabelChannel As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Outlet As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' Check box column cells hold a Boolean, or DBNull or Nothing when unset, so code reading them
    ''' must handle a missing value.
    ''' </summary>
    Friend WithEvents coname As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents chname As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents olname As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents infoline As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents code As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents infolinedetail As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Greetingline As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' A combo box column cell throws a DataError if its value is not among the column's items.
    ''' </summary>
    Friend WithEvents forstamp As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents nokotaddress As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents VATName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BillPrefix As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SAC As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SHOWSC As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents TBFSSAI As JalroDex.TBNUmber
    Friend WithEvents TBSACnew As JalroDex.TBNUmber
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents TBBillPrefix As JalroDex.TBNUmber
    Friend WithEvents Label24 As System.Windows.Forms.Label

    ''' <summary>
    ''' Dim at class level makes these fields Private. DS and DRV stay Nothing until they are
    ''' assigned, so using them before that raises a NullReferenceException.
    ''' </summary>
    Dim DS As DataSet
    Dim DRV As DataRowView
    Dim SQL As String
    ''' <summary>
    ''' As an Integer field it starts at 0 until it is assigned.
    ''' </summary>
    Dim T_FY As Integer
    Dim M_str As String
    ''' <summary>
    ''' The array is Nothing until assigned, so reading its Length before then raises a
    ''' NullReferenceException.
    ''' </summary>
    Dim aByte() As Byte
End Class
