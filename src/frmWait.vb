Public Class frmWait

    Public Sub New(ByVal Message As String, ByVal frmOpacity As Double)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        MessageLabel.Text = Message
        ' Replaces the designer's 0.8; 0.0 is fully transparent and 1.0 opaque.
        Me.Opacity = frmOpacity

    End Sub

    Private Sub frmWait_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        Me.Refresh()

    End Sub

    Public Sub CloseMe()

        Me.Close()

    End Sub

End Class
