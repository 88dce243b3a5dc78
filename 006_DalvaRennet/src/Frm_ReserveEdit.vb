' Declares the designer-managed controls and the private state fields shared across the partial
' Frm_ReserveEdit form class; no logic runs here.
Imports System.Data.OleDb
Imports CrystalDecisions.Shared
Imports JalroDex

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_ReserveEdit
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer
    Friend WithEvents Label83 As Label
    Friend WithEvents Label84 As Label
    Friend WithEvents Label85 As Label
    Friend WithEvents Label11 As Label
    ''' <summary>
    ''' WithEvents lets methods elsewhere in the class attach to these numeric boxes' events through
    ''' Handles clauses.
    ''' </summary>
    Friend WithEvents TBTDSAmt As JalroDex.TBNUmber
    Friend WithEvents TBTDSRate As JalroDex.TBNUmber
    Friend WithEvents Label12 As Label

    Dim R_Company As Integer
    Dim R_CNo As Integer


    Private NetReserve As String
    Private SQL As String
    Private DRV As DataRowView
    Dim m_Temp As String
    Dim EditRow As Integer
    Dim DS As DataSet

    ''' <summary>
    ''' Visual Basic initialises these Boolean fields to False.
    ''' </summary>
    Private FirstTimeTab2Selected As Boolean
    Private FirstTimeTab3Selected As Boolean
    Private ReFreshing As Boolean
    Dim Started As Boolean
End Class
