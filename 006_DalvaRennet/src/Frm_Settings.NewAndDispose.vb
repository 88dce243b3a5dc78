Partial Public Class Frm_Settings
    Inherits System.Windows.Forms.Form

    Dim DS As New DataSet()
    Dim DS1 As New DataSet()
    '//VARIABLES FOR LOADING & SAVING SETTINGS
    Dim SettingsARR(0)() As Object
#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Components are skipped when called from the finalizer or when none were created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Runs in Finally so the form's own resources are released even if disposing the
            ' components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer

#End Region

End Class
