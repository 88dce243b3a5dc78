' Part of a Windows Forms class declaring two event-bound labels and private fields for string
' values, data rows, a table and a control list that the class's methods share.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_Settings
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents LabelJalleLinPW As System.Windows.Forms.Label
    Friend WithEvents LabelJalleLinEmail As System.Windows.Forms.Label

    ''' <summary>
    ''' Dim at class level makes these fields Private; the Strings start as Nothing and the Booleans
    ''' as False until assigned.
    ''' </summary>
    Dim tomail As String
    Dim frommail As String
    Dim frompw As String
    Dim fromport As String
    Dim fromsmtp As String

    Dim DRv As DataRowView
    Dim SQL As String
    Dim Started As Boolean
    Dim RS As DataRow
    Dim Dt As DataTable
    Dim oList1 As List(Of Control)
    Dim CHANGINGVAT As Boolean
End Class
