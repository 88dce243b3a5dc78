' Declares the controls and form-level state of a form built around ten digit buttons, a numeric
' quantity box, and two list views with item, quantity, rate and amount columns. It also declares
' buttons for KOT and bill work, and labels for the current item's name, code, rate and STrate.
' Alongside the controls it keeps the selected outlet, table and item hierarchy (group, class,
' subclass and item, each as a number paired with a name), service tax and cess values, and one
' SQL string.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_TSN_Starter
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' The ten digit buttons are declared as 0 and then 9 down to 1; WithEvents lets event handlers
    ''' attach to each one through Handles clauses.
    ''' </summary>
    Friend WithEvents ButtonNO0 As System.Windows.Forms.Button
    Friend WithEvents ButtonNO9 As System.Windows.Forms.Button
    Friend WithEvents ButtonNO8 As System.Windows.Forms.Button
    Friend WithEvents ButtonNO7 As System.Windows.Forms.Button
    Friend WithEvents ButtonNO6 As System.Windows.Forms.Button
    Friend WithEvents ButtonNO5 As System.Windows.Forms.Button
    Friend WithEvents ButtonNO4 As System.Windows.Forms.Button
    Friend WithEvents ButtonNO3 As System.Windows.Forms.Button
    Friend WithEvents ButtonNO2 As System.Windows.Forms.Button
    Friend WithEvents ButtonNO1 As System.Windows.Forms.Button
    Friend WithEvents TBQty As JalroDex.TBNUmber
    ''' <summary>
    ''' Its three menu items are named for deleting, increasing and decreasing, in line with the
    ''' minus, plus and Delete column headers declared below.
    ''' </summary>
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents DeleteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents IncreaseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DecreaseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents ButtonGenerateKOT As System.Windows.Forms.Button
    Friend WithEvents LVKOT As System.Windows.Forms.ListView
    Friend WithEvents SNO As System.Windows.Forms.ColumnHeader
    Friend WithEvents ItemName As System.Windows.Forms.ColumnHeader
    Friend WithEvents Qty As System.Windows.Forms.ColumnHeader
    Friend WithEvents rate As System.Windows.Forms.ColumnHeader
    Friend WithEvents LVBill As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ButtonKOT As System.Windows.Forms.Button
    Friend WithEvents ButtonBill As System.Windows.Forms.Button
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents Labelitem As System.Windows.Forms.Label
    Friend WithEvents LabelRate As System.Windows.Forms.Label
    Friend WithEvents LabelCode As System.Windows.Forms.Label
    Friend WithEvents LabelSTrate As System.Windows.Forms.Label
    Friend WithEvents minus As System.Windows.Forms.ColumnHeader
    Friend WithEvents plus As System.Windows.Forms.ColumnHeader
    Friend WithEvents Delete As System.Windows.Forms.ColumnHeader
    Friend WithEvents icode As System.Windows.Forms.ColumnHeader
    Friend WithEvents strate As System.Windows.Forms.ColumnHeader
    Friend WithEvents DeleteKOT As System.Windows.Forms.ColumnHeader
    Friend WithEvents amt As System.Windows.Forms.ColumnHeader
    Friend WithEvents stamt As System.Windows.Forms.ColumnHeader

    ''' <summary>
    ''' These constants have no As clause, so each takes the Integer type of its literal. The seven
    ''' values run from 1 to 7 in the order tables, RS, DDLY, group, class, subclass and items, the
    ''' same order as the selection fields that follow.
    ''' </summary>
    Const CTables = 1
    Const CRS = 2
    Const CDDLY = 3
    Const CGRP = 4
    Const CCLASS = 5
    Const CSUBCLASS = 6
    Const CITEMS = 7
    ''' <summary>
    ''' A Dim at class level is Private, so these fields are reachable only inside this class,
    ''' unlike m_Table, which is declared Friend.
    ''' </summary>
    Dim drv As DataRow
    Dim G_RateType As Short
    Dim M_Channel As Integer
    Dim m_Outlet As Integer
    Dim m_outletpos As Short
    Dim Started As Boolean
    ''' <summary>
    ''' Outlet is declared without bounds, so it stays Nothing until it is sized with ReDim or
    ''' assigned; indexing it before then throws a NullReferenceException.
    ''' </summary>
    Dim Outlet() As Integer
    ''' <summary>
    ''' Friend lets other code in the same assembly read or set the current table.
    ''' </summary>
    Friend m_Table As String
    Dim m_rno As Integer
    Dim m_DDLY As Integer
    ''' <summary>
    ''' Each hierarchy level is held as a number here and paired with a name field below.
    ''' </summary>
    Dim mGroup As Integer
    Dim mClass As Integer
    Dim mSubClass As Integer
    Dim mItem As Integer
    Dim mGroupName As String
    Dim mClassname As String
    Dim mSubClassName As String
    Dim mItemName As String
    ''' <summary>
    ''' The service tax and cess values are Decimal, which keeps money arithmetic free of binary
    ''' floating-point rounding.
    ''' </summary>
    Dim m_SERVICETAXELIGIBLE As Boolean
    Dim m_Servicetax As Decimal
    Dim m_CESS As Decimal
    ''' <summary>
    ''' SQL is a single shared buffer, so each query built into it replaces the previous one.
    ''' </summary>
    Dim SQL As String

End Class
