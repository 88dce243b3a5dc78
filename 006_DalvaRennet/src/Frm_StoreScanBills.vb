''' <summary>
''' Stores scanned image files against the record identified by G_BCtrlno and G_TypeID, and shows
''' how many are kept for it. Load shows the current count. Add lets the user pick one or more image
''' files, inserts each file's name and full bytes as its own scanbills row stamped with the server
''' time, and then recounts. Both globals must be set before the form opens, because every query
''' filters on them.
''' </summary>
Public Class Frm_StoreScanBills

    Sub ShowCount()
        Dim DR As DataRow = GetDRParams("select count(*) cnt from scanbills where typeid=@typeid and bctrlno=@bctrlno", New SqlClient.SqlParameter("@typeid", G_TypeID), New SqlClient.SqlParameter("@bctrlno", G_BCtrlno))
        LabelInfo.Text = "Documents kept : " & DR("cnt")
    End Sub

    Private Sub Frm_StoreScanBills_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        MyBase.Dispose()
    End Sub

    Private Sub Frm_StoreScanBills_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ShowCount()
    End Sub

    Private Sub ButtonAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAdd.Click
        ' The scanner saves the page as an image file; the file is kept in scanbills under the
        ' record (G_BCtrlno) and kind of record (G_TypeID) the caller set.
        Using OFD As New OpenFileDialog
            OFD.Filter = "Images|*.jpg;*.jpeg;*.png;*.bmp;*.gif;*.tif;*.tiff"
            OFD.Multiselect = True
            If OFD.ShowDialog <> DialogResult.OK Then Exit Sub
            Try
                For Each F As String In OFD.FileNames
                    ' Each file is a separate insert, so an exception ends the loop with the
                    ' earlier files already stored, and the count shown afterwards includes them.
                    ExecuteSQLWithParams("insert into scanbills (typeid,bctrlno,txndt,filename,picdata) values (@typeid,@bctrlno,getdate(),@filename,@picdata)", _
                        New SqlClient.SqlParameter("@typeid", G_TypeID), New SqlClient.SqlParameter("@bctrlno", G_BCtrlno), _
                        New SqlClient.SqlParameter("@filename", IO.Path.GetFileName(F)), New SqlClient.SqlParameter("@picdata", SqlDbType.Image) With {.Value = IO.File.ReadAllBytes(F)})
                Next
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using
        ShowCount()
    End Sub

    Private Sub ButtonExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExit.Click
        Me.Close()
    End Sub
End Class
