' Declares the field half of a designer-generated partial form class: Windows Forms controls, grid
' column objects and form-level state. It adds no methods here. Because the controls are declared
' WithEvents, Handles clauses elsewhere in the class can attach to their events. The COL constants
' give the grid's columns fixed integer positions, and the plain Dim fields hold working state
' that the rest of the class shares.
Imports System.ComponentModel
Imports DalvaRen.net.Renvanix
Imports Newtonsoft.Json
Imports RestSharp

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_StoreEditPurchase
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declaring controls WithEvents lets event handlers bind with Handles clauses, and rebinds
    ''' them automatically whenever the field is assigned a new instance.
    ''' </summary>
    Friend WithEvents TBSaleTax As JalroDex.TBNUmber
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents DeleteTheSelectedRowsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LabelMSG As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents TBTCS As JalroDex.TBNUmber
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents TBEXCISE As JalroDex.TBNUmber
    ''' <summary>
    ''' The grid mixes plain text columns with NumericDGVColumn columns, so the type of each cell
    ''' depends on which column it sits in.
    ''' </summary>
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As JalroDex.NumericDGVColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As JalroDex.NumericDGVColumn
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column8 As JalroDex.NumericDGVColumn
    Friend WithEvents Column9 As JalroDex.NumericDGVColumn
    Friend WithEvents Column10 As JalroDex.NumericDGVColumn
    Friend WithEvents Column11 As JalroDex.NumericDGVColumn
    Friend WithEvents CGSTRATE As JalroDex.NumericDGVColumn
    Friend WithEvents CGSTAMT As JalroDex.NumericDGVColumn
    Friend WithEvents Column14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column15 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column16 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SGSTRATE As JalroDex.NumericDGVColumn
    Friend WithEvents SGSTAMT As JalroDex.NumericDGVColumn
    Friend WithEvents IGSTRATE As JalroDex.NumericDGVColumn
    Friend WithEvents IGSTAMT As JalroDex.NumericDGVColumn
    Friend WithEvents Column17 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents STRATE As JalroDex.NumericDGVColumn
    Friend WithEvents SALETAX As JalroDex.NumericDGVColumn
    Friend WithEvents CESSRATE As JalroDex.NumericDGVColumn
    Friend WithEvents CESSAMT As JalroDex.NumericDGVColumn
    Friend WithEvents orgqty As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ORGCTRLNO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ORGName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HCTRLNO2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EXCISERATE As JalroDex.NumericDGVColumn
    Friend WithEvents EXCISEAMT As JalroDex.NumericDGVColumn
    Friend WithEvents TCSRATE As JalroDex.NumericDGVColumn
    Friend WithEvents TCSAMT As JalroDex.NumericDGVColumn
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents TBGSIN As JalroDex.TBNUmber
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents TBSupplierName As JalroDex.TBNUmber
    Friend WithEvents CBGSTRegistered As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' Class-level Dim fields are Private, and each of these Decimal values starts at zero until it
    ''' is assigned.
    ''' </summary>
    Dim MDVal As Decimal
    Dim EDVal As Decimal
    Dim EXVal As Decimal
    Dim TDSVal As Decimal

    ''' <summary>
    ''' Each untyped Const takes the Integer type of its literal. Code that indexes cells with these
    ''' numbers relies on the grid's column order, so adding, removing or reordering columns means
    ''' updating every affected constant.
    ''' </summary>
    Private Const COLNAME = 0
    Private Const COLSTOCK = 1
    Private Const COLLU = 2
    Private Const COLLUQTY = 3
    Private Const COLHU = 4
    Private Const COLHUQTY = 5
    Private Const COLOLDRATE = 6
    Private Const COLRATE = 7
    Private Const COLPRICE = 8
    Private Const COLDRATE = 9
    Private Const COLDAMT = 10
    Private Const COLCGSTRATE = 11
    Private Const COLCGSTAMT = 12
    Private Const COLCTRLNO = 13
    ''' <summary>
    ''' The numbering jumps from 14 to 16, so no constant here names column position 15.
    ''' </summary>
    Private Const COLSTRATE = 14
    Private Const COLSGSTRATE = 16
    Private Const COLSGSTAMT = 17
    Private Const COLIGSTRATE = 18
    Private Const COLIGSTAMT = 19
    Private Const COLORGHSN = 20
    Private Const COLSTRATE1 = 21
    Private Const COLSALETAX = 22
    Private Const COLCESSRATE = 23
    Private Const COLCESSAMT = 24
    Private Const COLORGQTY = 25
    Private Const COLORGCTRLNO = 26
    Private Const COLORGNAME = 27
    Private Const COLORGHCTRLNO2 = 28
    Private Const COLEXCISERATE = 29
    Private Const COLEXCISEAMT = 30
    Private Const COLTCSRATE = 31
    Private Const COLTCSAMT = 32
    ''' <summary>
    ''' Each of these Boolean fields starts as False when the form is created.
    ''' </summary>
    Dim Initialising As Boolean
    Dim SQLPBLIST As String
    ''' <summary>
    ''' DS and DRV are reference fields that stay Nothing until they are assigned, so reading them
    ''' before assignment raises a NullReferenceException.
    ''' </summary>
    Dim DS As DataSet
    Dim DRV As DataRowView
    Dim SQL As String
    Dim Started As Boolean
    ''' <summary>
    ''' These Integer fields start at 0 until they are set.
    ''' </summary>
    Dim m_Company As Integer
    Dim m_FY As Integer
    Dim m_StoreNo As Integer
    Dim Changing As Boolean
    Dim Combo1Row As Integer
    Dim Checking As Boolean
    Dim PartyActnum As Integer
    Dim m_Temp As String
    Dim X As Integer
    Dim ListItemsCount As Integer
    Dim ManualScroll As Boolean
    ''' <summary>
    ''' This DateTime field starts at DateTime.MinValue until it is assigned.
    ''' </summary>
    Dim mORGDATE As DateTime
    Dim DONCHECK As Boolean

End Class
