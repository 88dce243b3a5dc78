' Declares value structures and enums that are shared across the program. They hold fields only
' and carry no logic.
Imports System.Runtime.InteropServices

Public Structure G_CRY1
    Dim CryNo As Integer
    Dim Crystr As String
    Dim CryStr1 As String
    Dim CryStr2 As String
    Dim CryStr3 As String
    Dim CryStr4 As String
    Dim CryStr5 As String
    Dim CryStr6 As String
    Dim CryPara1 As Object
    Dim CryPara2 As Object
    Dim CryPara3 As Object
    Dim CryPara4 As Object
    Dim CryPara5 As Object
    Dim CryPara6 As Object
    Dim CryPara7 As Object
    Dim CryTitle As String
    Dim CryCompany As Integer
    Dim CryFy As Integer
    Dim CryEmail As String
End Structure

Public Structure KITBILL
    Dim BNo As String
    Dim Dup As Integer
    Dim AddAmt As Decimal
    Dim PrintKOTs As Integer
    Dim KOTIntrim As Integer
    Dim PrintCNT As Integer
End Structure

Public Structure VH1
    Dim v1 As String
    Dim v2 As String
    Dim v3 As String
    Dim v4 As String
    Dim v5 As String
    Dim v6 As String
    Dim v7 As String
End Structure

''' <summary>
''' Sequential layout keeps cbSize before dwTime, as GetLastInputInfo expects. cbSize must hold the
''' structure size before the call.
''' </summary>
<StructLayout(LayoutKind.Sequential)>
Public Structure LASTINPUTINFO
    Dim cbSize As Integer
    Dim dwTime As Integer
End Structure

''' <summary>
''' Numbering starts at 1, so a default value of 0 matches no member.
''' </summary>
Public Enum PERSON
    TABLE = 1
    GUEST = 2
    DOOR = 3
End Enum

Public Enum LSEnum
    CASH = 1
    CREDIT = 2
    CHEQUE = 3
    GL = 4
End Enum
