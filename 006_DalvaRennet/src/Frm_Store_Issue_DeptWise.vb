' The store's report department by department, in the layout and with the work of Frm_PurItemWise.
Public Class Frm_Store_Issue_DeptWise
    Inherits Frm_PurItemWise

    Public Sub New()
        Me.Text = "Purchase/Issue - Department-Wise"
    End Sub

    Protected Overrides ReadOnly Property ReportSQL As String
        Get
            ' Purchase Value sums non-adjustment receipts ('C') less discount, and Issue Value
            ' sums non-adjustment issues ('D') with no discount taken off. Each line counts qty ×
            ' rate / luperhu, so qty 24 at rate 60 with luperhu 12 counts 120. Items without a
            ' department fall under '(No Department)', and items with luperhu 0 are left out.
            Return "select isnull(d.name,'(No Department)') [Department]," & _
                "cast(sum(case when h.amttyp='C' and h.adjust='N' then h.qty*h.rate/cast(i.luperhu as decimal(18,3))-isnull(h.damt,0) else 0 end) as decimal(18,2)) [Purchase Value]," & _
                "cast(sum(case when h.amttyp='D' and h.adjust='N' then h.qty*h.rate/cast(i.luperhu as decimal(18,3)) else 0 end) as decimal(18,2)) [Issue Value] " & _
                "from storehist h join storeitems i on h.ctrlno=i.ctrlno left join storedept d on i.storedept=d.ctrlno " & _
                "where i.storeno=@storeno and i.luperhu<>0 and datediff(d,'1/1/90',h.txndt) between datediff(d,'1/1/90',@sdt) and datediff(d,'1/1/90',@edt) group by d.name order by d.name"
        End Get
    End Property

    Protected Overrides ReadOnly Property Totals As String()
        Get
            Return {"Purchase Value", "Issue Value"}
        End Get
    End Property
End Class
