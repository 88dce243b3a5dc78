Option Strict On
Option Explicit On

Namespace My.Resources

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module Resources

        Friend ReadOnly Property XMARK() As Global.System.Drawing.Bitmap
            Get
                Return New Global.System.Drawing.Bitmap(16, 16)
            End Get
        End Property

        Friend ReadOnly Property xMARK1() As Global.System.Drawing.Bitmap
            Get
                Return New Global.System.Drawing.Bitmap(16, 16)
            End Get
        End Property

        Friend ReadOnly Property acpayee() As Global.System.Drawing.Bitmap
            Get
                Return New Global.System.Drawing.Bitmap(70, 70)
            End Get
        End Property
    End Module
End Namespace
