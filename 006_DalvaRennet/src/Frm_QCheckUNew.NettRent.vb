' Works out the nett rent for the check-in form, along with the commission and tax amounts that
' follow from it. CalCulateNettRent handles the single-room text boxes. It uses the ComboBoxLT
' option to decide how the entered rent becomes Label2NettRent, then calls DoCalculateCommission.
' SetRent does the same for one grid row, also sets that row's extra-bed charge, and writes the
' row's "nett" cell. DoCalculateCommission reads those "nett" cells for groups, or Label2NettRent
' otherwise, so rents must be set before it runs.
Option Compare Text
Option Strict Off
Option Explicit On

Partial Public Class Frm_QCheckUNew
    Inherits System.Windows.Forms.Form



    Public Sub CalCulateNettRent()
        Dim mNoOfGuest As Long
        Dim mNettRent As Decimal
        Dim TariffOneDayRent As Decimal

        Dim mRentType As Long = ComboBoxRentType.SelectedValue
        ' With On Error Resume Next, a failing lookup or conversion skips only that statement, and
        ' DoCalculateCommission is still reached.
        On Error Resume Next

        Select Case ComboBoxLT.SelectedIndex
            Case 0 'LT Rent 
                Label2NettRent.Text = Me.TbNumber2Rent.Text
            Case 1 'Long Term  
                mNoOfGuest = Val(TbNumber2Male.Text) + Val(TbNumber2Female.Text)
                Label2NettRent.Text = NettRent(Val(Me.TbNumber2Rent.Text), mNoOfGuest, Q_RNo, 0, "", Val(TbNumber2SC.Text),
                                           ComboBoxRentType.SelectedValue, 1, IIf(NREXST.Checked, 1, 0))
            Case 2 'Rent+ Other Charges 
                mNoOfGuest = Val(TbNumber2Male.Text) + Val(TbNumber2Female.Text)
                If Val(TbNumber2Rent.Text) <> 0 Then
                    mNettRent = GetTariff(mRentType, Q_RNo, mNoOfGuest, DateTimePickerArrivalDate.Value, 0)
                    TariffOneDayRent = FindOneDayRent(TbNumber2Rent.Text, mNoOfGuest, Q_RNo, 0, DateTimePickerArrivalDate.Value, Val(TbNumber2SC.Text), mRentType)
                    ' A rent below the one-day tariff rent leaves Label2NettRent unchanged and
                    ' falls back to option 0.
                    If Val(TbNumber2Rent.Text) < TariffOneDayRent Then
                        MsgBox("The Rent you entered is not valid for Rent+Other Charges option" & Chr(13) &
                               "SO option changed to 'LT Extra'")
                        ComboBoxLT.SelectedIndex = 0
                    Else
                        Label2NettRent.Text = mNettRent
                    End If
                Else
                    Label2NettRent.Text = Val(0)
                End If
        End Select
        DoCalculateCommission()
    End Sub

    Public Sub DoCalculateCommission()
        Dim TotalPayment As Decimal
        Dim mNoOfGuest As Long
        Try
            If IsGroup Then
                ' For a group, the payment base is the sum of every row's "nett" cell.
                For i As Long = 0 To GGrid.Rows.Count - 1
                    mNoOfGuest = Val(GGrid.Rows(i).Cells(1).Value) + Val(GGrid.Rows(i).Cells(2).Value)
                    TotalPayment += CDec(GGrid.Rows(i).Cells("nett").Value)

                Next

            Else
                mNoOfGuest = Val(TbNumber2Male.Text) + Val(TbNumber2Female.Text)
                TotalPayment = (Val(Label2NettRent.Text))
            End If

            ' The base is scaled by stay days. For example, nett 1000 over 3 days gives 3000; a 10
            ' commission rate gives 300, and an 18 GST rate on that gives 54.
            TotalPayment = (Val(TbNumber2StayPeriodinDays.Text)) * TotalPayment

            If TotalPayment <> 0 Then

                ' A zero rate leaves its amount box as it was. GST is taken from the commission
                ' box, so the commission line must run first.
                If Val(TBCommRate.Text) <> 0 Then TBCommAmt.Text = ((TotalPayment) * Val(TBCommRate.Text)) / 100
                If Val(TBGSTRate.Text) <> 0 Then TBGSTAmt.Text = ((Val((TBCommAmt.Text)) * Val(TBGSTRate.Text)) / 100)
                If Val(TBTCSRate.Text) <> 0 Then TBTCSAmt.Text = ((TotalPayment) * Val(TBTCSRate.Text)) / 100
                If Val(TBTDSRate.Text) <> 0 Then TbTDSAmt.Text = ((TotalPayment) * Val(TBTDSRate.Text)) / 100
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' This Function is Copied from FRm_QCheck its used in Multiroom and Single Room Booking DataGrid According to Rooms
    ''' </summary>
    Public Function SetRent(ByVal GRow As Long) As Decimal

        ' With no current cell, the function returns 0 without touching the row.
        If GGrid.CurrentCell Is Nothing Then Return 0

        mMale = Val(GGrid.Rows(GRow).Cells("male").Value)
        mFemale = Val(GGrid.Rows(GRow).Cells("female").Value)

        ' While column 5 is being edited, its new text is read from the editing control rather
        ' than the cell value.
        If (GGrid.CurrentCell.ColumnIndex = 5) And GGrid.EditingControl IsNot Nothing Then
            mRent = Val(CType(GGrid.EditingControl, JalroDex.TBNUmber).Text)
        Else
            mRent = Val(GGrid.Rows(GRow).Cells("rent").Value)
        End If

        Dim mNoOfGuest As Long, mNettRent As Decimal, mTariff As Decimal, TariffOneDayRent As Decimal

        Dim mRentType As Long = ComboBoxRentType.SelectedValue
        Dim mRoomNumber As Long = Val(GGrid.Rows(GRow).Cells("rno").Value)

        On Error Resume Next
        mNoOfGuest = mMale + mFemale
        If RSSETTING("AUTOBUNDLEEXBED") = 1 Then
            DR = GetDR("SELECT * FROM ROOM WHERE RNO=" & mRoomNumber, 0, 1000000)   ' Room for Calculating
            If mNoOfGuest > DR("CAPACITY") Then
                ' Extra beds are the guests over capacity divided by EVERYEX, or by 1 when EVERYEX
                ' is not positive. For example, 5 guests, capacity 3 and EVERYEX 2 give 1, so the
                ' row gets one EXBED charge.
                Me.m_HM = Math.Abs((mNoOfGuest - DR("CAPACITY")) / IIf(DR("EVERYEX") <= 0, 1, DR("EVERYEX")))
                GGrid.Rows(GRow).Cells("EXTRABED").Value = DR("EXBED") * IIf(m_HM <= 0, 1, m_HM)
            Else
                GGrid.Rows(GRow).Cells("EXTRABED").Value = 0
            End If
        End If

        Select Case ComboBoxLT.SelectedIndex
            Case 0 'LT Rent 

                mNettRent = mRent

            Case 1 'Long Term 
                mNettRent = NettRent(mRent, mNoOfGuest, mRoomNumber, 0, "", Val(TbNumber2SC.Text), ComboBoxRentType.SelectedValue, 1, IIf(NREXST.Checked, 1, 0))

            Case 2 'Rent+ Other Charges 
                If mRent <> 0 Then
                    mTariff = GetTariff(mRentType, mRoomNumber, mNoOfGuest, DateTimePickerArrivalDate.Value, 0)
                    TariffOneDayRent = FindOneDayRent(mRent, mNoOfGuest, mRoomNumber, 0, DateTimePickerArrivalDate.Value, Val(TbNumber2SC.Text), mRentType)
                    ' When the rent is too low, FindErrorInRent is set and mNettRent stays 0, so
                    ' the row's nett becomes 0.00.
                    If mRent < TariffOneDayRent Then
                        FindErrorInRent = True
                    Else
                        mNettRent = mTariff
                    End If
                Else
                    mNettRent = Val(0)
                End If

        End Select

        ' The cell gets a two-decimal string, while the caller gets the unformatted value.
        GGrid.Rows(GRow).Cells("nett").Value = Format((mNettRent), "#0.00")
        SetRent = mNettRent

    End Function

End Class
