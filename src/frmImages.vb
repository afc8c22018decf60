Public Class frmImages

    Public Sub New(strFile As String, intSeconds As Integer)
        InitializeComponent()
        'show the picture, then close after the configured seconds
        picImage.Load(strFile)
        tmrClose.Interval = intSeconds * 1000
        tmrClose.Enabled = True
    End Sub

    Private Sub tmrClose_Tick(sender As Object, e As System.EventArgs) Handles tmrClose.Tick
        tmrClose.Enabled = False
        Me.Close()
    End Sub
End Class
