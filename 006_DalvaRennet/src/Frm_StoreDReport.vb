' The store's report day by day, in the layout and with the work of Frm_PurItemWise.
Public Class Frm_StoreDReport
    Inherits Frm_PurItemWise

    ''' <summary>
    ''' The base constructor runs first, so only the title is set here.
    ''' </summary>
    Public Sub New()
        Me.Text = "Store - Daily Report"
    End Sub

    Protected Overrides ReadOnly Property ReportSQL As String
        Get
            ' Gives one row per day for the store. Each value is qty*rate/luperhu; for example,
            ' qty 2000 at rate 50 with luperhu 1000 gives 100. Purchases also subtract damt, and
            ' adjustments count receipts as plus and issues as minus. Days are compared as day
            ' counts, so the time of day does not matter.
            Return "select convert(varchar(11),h.txndt,106) [Day]," & _
                "cast(sum(case when h.amttyp='C' and h.adjust='N' then h.qty*h.rate/cast(i.luperhu as decimal(18,3))-isnull(h.damt,0) else 0 end) as decimal(18,2)) [Purchase Value]," & _
                "cast(sum(case when h.amttyp='D' and h.adjust='N' then h.qty*h.rate/cast(i.luperhu as decimal(18,3)) else 0 end) as decimal(18,2)) [Issue Value]," & _
                "cast(sum(case when h.adjust='Y' then (case when h.amttyp='C' then 1 else -1 end)*h.qty*h.rate/cast(i.luperhu as decimal(18,3)) else 0 end) as decimal(18,2)) [Adjustment Value] " & _
                "from storehist h join storeitems i on h.ctrlno=i.ctrlno " & _
                "where i.storeno=@storeno and i.luperhu<>0 and datediff(d,'1/1/90',h.txndt) between datediff(d,'1/1/90',@sdt) and datediff(d,'1/1/90',@edt) group by convert(varchar(11),h.txndt,106),datediff(d,'1/1/90',h.txndt) order by datediff(d,'1/1/90',h.txndt)"
        End Get
    End Property

    Protected Overrides ReadOnly Property Totals As String()
        Get
            ' These names must match the column aliases in ReportSQL exactly.
            Return {"Purchase Value", "Issue Value", "Adjustment Value"}
        End Get
    End Property
End Class
