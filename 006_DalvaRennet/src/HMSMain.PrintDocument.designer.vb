Imports System.ComponentModel
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports System.IO.Directory
Imports DalvaRen.HKModule
Imports Microsoft.VisualBasic.Devices
Imports System.Security.Authentication
Partial Class HMSMain
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "


    Public WithEvents PD1 As PrintDocument
#End Region
End Class
