' Declares the designer-generated half of a Windows form: the controls that the form's code works
' with, and the state that code keeps between events. Being WithEvents, the control fields let
' handlers in the class bind to them through Handles clauses. The rate and amount boxes and most
' grid columns use types from the JalroDex library. The remaining fields are per-instance
' variables shared by every method of the partial class.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_QCheckUNew
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend makes each control reachable from code in the same assembly, and reassigning a
    ''' WithEvents field moves any Handles-bound event wiring to the new instance.
    ''' </summary>
    Friend WithEvents TBGSTAmt As JalroDex.TBNUmber
    Friend WithEvents TBCommAmt As JalroDex.TBNUmber
    Friend WithEvents TBTCSRate As JalroDex.TBNUmber
    Friend WithEvents TBGSTRate As JalroDex.TBNUmber
    Friend WithEvents TBCommRate As JalroDex.TBNUmber
    Friend WithEvents Label75 As System.Windows.Forms.Label
    Friend WithEvents Label74 As System.Windows.Forms.Label
    Friend WithEvents Label73 As System.Windows.Forms.Label
    Friend WithEvents CheckBoxOTACommission As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxExpectedDepartureDate As System.Windows.Forms.CheckBox
    Friend WithEvents Label76 As System.Windows.Forms.Label
    Friend WithEvents TbTDSAmt As JalroDex.TBNUmber
    Friend WithEvents TBTDSRate As JalroDex.TBNUmber
    Friend WithEvents Label80 As System.Windows.Forms.Label
    Friend WithEvents Button3 As System.Windows.Forms.Button
    ''' <summary>
    ''' These grid columns are fields of the form itself, so code can refer to a column directly
    ''' instead of looking it up by name or index.
    ''' </summary>
    Friend WithEvents RNOA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents male As JalroDex.NumericDGVColumn
    Friend WithEvents Female As JalroDex.NumericDGVColumn
    Friend WithEvents Child As JalroDex.NumericDGVColumn
    Friend WithEvents GRNO As JalroDex.NumericDGVColumn
    Friend WithEvents Rent As JalroDex.NumericDGVColumn
    Friend WithEvents Nett As JalroDex.NumericDGVColumn
    Friend WithEvents ExtraBed As JalroDex.NumericDGVColumn
    Friend WithEvents Food As JalroDex.NumericDGVColumn
    Friend WithEvents ORGRENT As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RNO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As DataGridViewTextBoxColumn

    ''' <summary>
    ''' With no As clause, this field is typed Object under the language's implicit typing, so
    ''' members used on it are resolved at run time.
    ''' </summary>
    Dim MST
    ''' <summary>
    ''' Dim at class level makes these fields Private; each form instance holds its own copy,
    ''' starting at zero, False or Nothing until assigned.
    ''' </summary>
    Dim m_HM As Long
    Dim DR As DataRow
    Dim DoNotChange As Boolean
    Dim CurrCell As Long
    Dim Populating As Boolean
    Dim Started As Boolean
    Dim X As Long
    Dim FindErrorInRent As Boolean
    Dim PPSTR As String
    Dim PPSTR1 As String
    Dim NoChange As Boolean
    Dim mMale As Long
    Dim mFemale As Long
    Dim mRent As Decimal
    ''' <summary>
    ''' Int16 limits these two fields to the range -32768 through 32767, unlike the Long fields
    ''' around them.
    ''' </summary>
    Dim GGridEntered As Int16
    Dim Grid1Entered As Int16
    Dim Mstr As String
    Dim Grid2s As String
    Dim intShiftDown As Long
    Dim intAltDown As Long
    Dim intCtrlDown As Long
    Dim Res_Rent1 As Decimal
    Dim Res_Rent2 As Decimal
    Dim m_Memo As String
    Dim Rows As Long
    Dim m_RCNo As Long
    Dim Yes_Reserved As Long
    Dim Res_Qname As String
    Dim Gst_Cno_First As Boolean
    Dim Gno As Long
    Dim First As Boolean
    Dim FIRST1 As Boolean
    Dim M_Grpname As String
    Dim P_LTonTariff As Boolean
    Dim IsGroup As Boolean
    Dim M_Pax As Long
    Dim DS As DataSet
    Dim DRV As DataRowView
    Dim FirstTimeTab2Selected As Boolean
    Dim FirstTimeTab3Selected As Boolean
    Dim ReFreshing As Boolean
    Dim mStopExtra As Boolean
    Dim mOTACOMMCtrlno As Long
    Dim Guest_Company As Long
    Dim Guest_Company_CommEligibility As Long
    Dim ORGReservedRent As Decimal
End Class
