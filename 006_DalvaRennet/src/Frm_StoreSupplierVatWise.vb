' The store's report supplier by supplier and VAT rate, in the layout and with the work of Frm_PurItemWise.
Public Class Frm_StoreSupplierVatWise
    Inherits Frm_PurItemWise

    Public Sub New()
        Me.Text = "Purchase Report - Supplier & VAT Grouping"
    End Sub

    Protected Overrides ReadOnly Property ReportSQL As String
        Get
            ' Returns one row per supplier and VAT rate, over purchases (amttyp 'C') that are not
            ' adjustments and whose lines fall on days @sdt to @edt inclusive. Value is price less
            ' discount, and a supplier with no name row shows as Cash.
            Return "select isnull((select name from suppliers where sid=b.supplier),'Cash') [Supplier],cast(h.strate as decimal(18,2)) [VAT %]," & _
                "cast(sum(isnull(h.price,0)-isnull(h.damt,0)) as decimal(18,2)) [Purchase Value],cast(sum(isnull(h.saletax,0)) as decimal(18,2)) [VAT] " & _
                "from storebills b join storehist h on b.bctrlno=h.bctrlno " & _
                "where b.storeno=@storeno and b.amttyp='C' and b.adjust='N' and datediff(d,'1/1/90',h.txndt) between datediff(d,'1/1/90',@sdt) and datediff(d,'1/1/90',@edt) group by b.supplier,h.strate order by 1,2"
        End Get
    End Property

    Protected Overrides ReadOnly Property Totals As String()
        Get
            ' Only these two columns get a total.
            Return {"Purchase Value", "VAT"}
        End Get
    End Property
End Class
