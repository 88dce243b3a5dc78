' A partial Windows Forms class marked designer-generated that declares WithEvents controls for an
' auto-bill amount and an OTA group with rate and amount boxes for commission, GST, TCS and TDS,
' plus private state for search text, a row view, a dataset and refresh flags.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_Reservation
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents means any Handles clause for this field follows whichever control is assigned to
    ''' it.
    ''' </summary>
    Friend WithEvents TBNumberAutoBillAmt As JalroDex.TBNUmber
    Friend WithEvents Label79 As System.Windows.Forms.Label
    Friend WithEvents GroupBoxOTA As System.Windows.Forms.GroupBox
    Friend WithEvents Label80 As System.Windows.Forms.Label
    Friend WithEvents Label81 As System.Windows.Forms.Label
    Friend WithEvents Label82 As System.Windows.Forms.Label
    Friend WithEvents TBTCSAmt As JalroDex.TBNUmber
    Friend WithEvents TBGSTAmt As JalroDex.TBNUmber
    Friend WithEvents TBCommAmt As JalroDex.TBNUmber
    Friend WithEvents TBTCSRate As JalroDex.TBNUmber
    Friend WithEvents TBGSTRate As JalroDex.TBNUmber
    Friend WithEvents TBCommRate As JalroDex.TBNUmber
    Friend WithEvents Label83 As System.Windows.Forms.Label
    Friend WithEvents Label84 As System.Windows.Forms.Label
    Friend WithEvents Label85 As System.Windows.Forms.Label
    Friend WithEvents CheckBoxOTACommission As System.Windows.Forms.CheckBox
    Friend WithEvents Label86 As System.Windows.Forms.Label
    Friend WithEvents TBTDSAmt As JalroDex.TBNUmber
    Friend WithEvents TBTDSRate As JalroDex.TBNUmber
    Friend WithEvents Label87 As System.Windows.Forms.Label

    ''' <summary>
    ''' Class-level Dim fields are private and shared by every part of the partial class.
    ''' </summary>
    Dim SearchSTR As String
    Dim DRV As DataRowView

    Dim m_Temp As String
    Dim EditRow As Integer
    Dim DS As DataSet
    ''' <summary>
    ''' These flags start as False until code sets them.
    ''' </summary>
    Dim FirstTimeTab2Selected As Boolean
    Dim FirstTimeTab3Selected As Boolean
    Dim ReFreshing As Boolean
    Dim Started As Boolean
    ''' <summary>
    ''' The array is Nothing until it is assigned or ReDim'd, so indexing it before then throws.
    ''' </summary>
    Dim MST() As Object

End Class
