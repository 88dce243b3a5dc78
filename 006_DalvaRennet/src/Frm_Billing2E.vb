' Declares the controls and two form-level fields that belong to one partial part of a Windows
' Forms billing form.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Drawing.Printing
Imports iTextSharp.text.pdf
Imports System.Drawing.Imaging
Imports System.Data.SqlTypes
Imports System.Data.SqlClient

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_Billing2E
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handlers in other parts of this partial class attach to these controls
    ''' through Handles clauses.
    ''' </summary>
    Friend WithEvents TBGSTIN As JalroDex.TBNUmber
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents DTP2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents DTP1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents DTPBillDAte As System.Windows.Forms.DateTimePicker
    Friend WithEvents TBFPName As JalroDex.TBNUmber
    Friend WithEvents Label28 As System.Windows.Forms.Label

    ''' <summary>
    ''' Started is False until some code sets it.
    ''' </summary>
    Dim Started As Boolean
    ''' <summary>
    ''' FS is Nothing until it is assigned.
    ''' </summary>
    Dim FS As String
End Class
