' Declares the controls of a Windows Forms form and the private state its event handlers share.
' Each control is a Friend WithEvents field, so any method of the class can attach to its events
' with a Handles clause, and code in the same assembly can reach it by name. Because the class is
' Partial, these fields and the private Dim fields below join every other declaration of
' Frm_KOT_Final into one class. The DesignerGenerated attribute marks the class as one the Windows
' Forms designer maintains.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_KOT_Final
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' With WithEvents, assigning a new instance to a field moves its Handles-clause handlers from
    ''' the old object to the new one. Until a control is assigned, the field is Nothing, and
    ''' touching its members throws NullReferenceException.
    ''' </summary>
    Friend WithEvents ButtonRefresh As System.Windows.Forms.Button
    Friend WithEvents ButtonClose As System.Windows.Forms.Button
    Friend WithEvents ComboBoxCo As System.Windows.Forms.ComboBox
    Friend WithEvents ComboServiceType As System.Windows.Forms.ComboBox
    Friend WithEvents Grid1 As System.Windows.Forms.DataGridView
    Friend WithEvents Grid2 As System.Windows.Forms.DataGridView
    Friend WithEvents ButtonDeleteKOT As System.Windows.Forms.Button
    Friend WithEvents ButtonDeleteItems As System.Windows.Forms.Button
    Friend WithEvents TBTableNo As JalroDex.TBNUmber
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Grid3 As System.Windows.Forms.DataGridView
    ''' <summary>
    ''' A TabControl reports the chosen page through SelectedTab and SelectedIndex. Controls on
    ''' pages that are not showing still keep their values, so a handler reads stale input unless it
    ''' checks which page is selected.
    ''' </summary>
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TPCash As System.Windows.Forms.TabPage
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TPRS As System.Windows.Forms.TabPage
    Friend WithEvents CheckBoxFreeFood As System.Windows.Forms.CheckBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents RoomCombo As System.Windows.Forms.ComboBox
    Friend WithEvents TPBR As System.Windows.Forms.TabPage
    Friend WithEvents BillRecText As JalroDex.TBNUmber
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TPGL As System.Windows.Forms.TabPage
    Friend WithEvents Btn_Refresh As System.Windows.Forms.Button
    Friend WithEvents Btn_New As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents GLACCombo As System.Windows.Forms.ComboBox
    Friend WithEvents TPCrCard As System.Windows.Forms.TabPage
    Friend WithEvents CrCardType As System.Windows.Forms.ComboBox
    Friend WithEvents CrCardHolder As System.Windows.Forms.TextBox
    ''' <summary>
    ''' A MaskedTextBox returns different Text depending on TextMaskFormat. MaskCompleted is True
    ''' only when every required mask position has been filled.
    ''' </summary>
    Friend WithEvents CrCardNo As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TBComp As System.Windows.Forms.TabPage
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents TBCompName As JalroDex.TBNUmber
    Friend WithEvents ButtonHidePanel7 As System.Windows.Forms.Button
    Friend WithEvents ButtonAdd As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Btn_Del As System.Windows.Forms.Button
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents ComParty As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    ''' <summary>
    ''' A column is a field like a control, so grid handlers can compare e.ColumnIndex with
    ''' Chek.Index. This stays correct even if the columns are reordered.
    ''' </summary>
    Friend WithEvents Chek As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents ButtonUpdate As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ButtonGenerate As System.Windows.Forms.Button
    Friend WithEvents ButtonBack As System.Windows.Forms.Button
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents TBPax As JalroDex.TBNUmber
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' Check and Chek are separate columns with near-identical names, so a handler must test the
    ''' exact field it means.
    ''' </summary>
    Friend WithEvents Check As System.Windows.Forms.DataGridViewCheckBoxColumn
    ''' <summary>
    ''' Click handlers on these menu items get the ToolStripMenuItem as sender. The event carries no
    ''' grid row, so the row has to come from grid state such as CurrentRow.
    ''' </summary>
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents EditThisItemToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteThisItemToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintThisKToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Code As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Discount As JalroDex.NumericDGVColumn
    Friend WithEvents OutletName As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' A click on a DataGridViewButtonColumn raises the grid's CellContentClick or CellClick event,
    ''' not an event of the column. The handler must check that e.ColumnIndex equals addcoupon.Index
    ''' and that e.RowIndex is not -1, which is the header row.
    ''' </summary>
    Friend WithEvents addcoupon As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents Couponamt As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents couponctr As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NumericDGVColumn1 As JalroDex.NumericDGVColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TBPackingChgs As JalroDex.TBNUmber
    Friend WithEvents LabelPkgChgsName As System.Windows.Forms.Label
    Friend WithEvents ShiftThisItemToOtherTableRoomToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TbnUmber1 As JalroDex.TBNUmber
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents KitPayment1 As JalroDex.KITPayment
    ''' <summary>
    ''' A SplitContainer has two panels, Panel1 and Panel2. Their sizes follow SplitterDistance and
    ''' FixedPanel.
    ''' </summary>
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents TBGSTINGLAC As JalroDex.TBNUmber
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents TBGSTINRoom As JalroDex.TBNUmber
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents TBGSTIN As JalroDex.TBNUmber
    Friend WithEvents LabelCo As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents TBGSTINsplit As JalroDex.TBNUmber
    Friend WithEvents TabControl2 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents CBToTable As System.Windows.Forms.ComboBox
    Friend WithEvents CBFromTable As System.Windows.Forms.ComboBox
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents ButtonShiftRoom As System.Windows.Forms.Button
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents CBToROOM As System.Windows.Forms.ComboBox
    Friend WithEvents CBFromRoom As System.Windows.Forms.ComboBox
    Friend WithEvents Button3 As System.Windows.Forms.Button
    ''' <summary>
    ''' RTBClient is a ListView; it shows its column headers only when View is Details. Each item's
    ''' SubItems line up with ItemName, Quantity, Amount and SNO by position, not by name.
    ''' </summary>
    Friend WithEvents RTBClient As System.Windows.Forms.ListView
    Friend WithEvents ItemName As System.Windows.Forms.ColumnHeader
    Friend WithEvents Quantity As System.Windows.Forms.ColumnHeader
    Friend WithEvents Amount As System.Windows.Forms.ColumnHeader
    Friend WithEvents SNO As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents TBGuestName As JalroDex.TBNUmber

    ''' <summary>
    ''' Class-level Dim fields are Private to Frm_KOT_Final, are shared by every partial file of the
    ''' class, and keep their values across event handlers for the life of the form. Until assigned
    ''' they hold defaults: Integers 0, Booleans False, Strings and object references Nothing, so
    ''' DR or DRV used before assignment throws NullReferenceException.
    ''' </summary>
    Dim m_ol As Integer
    ''' <summary>
    ''' DR is a single shared reference. It holds whichever row was assigned last, so a handler that
    ''' relies on an earlier assignment sees a different row once another handler has reassigned it.
    ''' </summary>
    Dim DR As DataRow, m_outlet As Integer
    ''' <summary>
    ''' DS is the only field created when the form is constructed. DataAdapter.Fill into a table
    ''' name it already holds adds rows to that table, or updates them where a primary key matches,
    ''' so old rows stay unless the table is cleared. Tables.Add with a duplicate name throws
    ''' DuplicateNameException.
    ''' </summary>
    Dim DS As New DataSet
    Dim DRV As DataRowView
    ''' <summary>
    ''' SQL and SQL1 are shared across handlers, so each holds whatever text was assigned last. Each
    ''' assignment replaces the whole string.
    ''' </summary>
    Dim SQL As String, SQL1 As String
    Dim m_Company As Integer
    ''' <summary>
    ''' Started stays False until some code sets it, and nothing here resets it.
    ''' </summary>
    Dim Started As Boolean
    Dim Table_No As String
    Dim M_FY As Integer
    ''' <summary>
    ''' Point is a structure, so assigning to P copies the coordinates; P starts at (0, 0). MMove
    ''' starts False.
    ''' </summary>
    Dim P As Point, MMove As Boolean

End Class
