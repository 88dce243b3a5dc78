' The lock number of each room's card lock (room.code, which the occupancy chart encodes on a guest card), in the
' layout and with the work of Frm_RoomMaster.
Public Class Frm_LockNumbers
    Inherits Frm_RoomMaster

    Public Sub New()
        Me.Text = "Safe Lock Serial Numbers"
    End Sub

    Protected Overrides ReadOnly Property EditedColumns As String()
        Get
            Return {"code"}
        End Get
    End Property

    Protected Overrides Sub SetHeadings()
        DGV1.Columns("code").HeaderText = "Lock Number"
    End Sub
End Class
