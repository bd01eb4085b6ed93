''' <summary>
''' Help › About: the program's title and version from My.Application.Info.
''' </summary>
Public Class frmAbout
    Inherits Form

    Friend WithEvents InfoLabel As New Label()
    Friend WithEvents OKButton As New Button()

    Public Sub New()
        Me.Text = "About " & My.Application.Info.Title
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.StartPosition = FormStartPosition.CenterParent
        Me.ClientSize = New Size(320, 120)
        InfoLabel.SetBounds(12, 12, 296, 60)
        InfoLabel.Text = My.Application.Info.Title & Environment.NewLine & "Version " & My.Application.Info.Version.ToString()
        ' The button's right edge at 233 + 75 = 308 leaves the same 12-pixel margin as the label
        ' inside the 320-wide client area.
        OKButton.SetBounds(233, 85, 75, 23)
        OKButton.Text = "OK"
        OKButton.DialogResult = DialogResult.OK
        ' With DialogResult OK, clicking the button or pressing Enter closes the modal dialog.
        Me.AcceptButton = OKButton
        Me.Controls.AddRange(New Control() {InfoLabel, OKButton})
    End Sub

    Public Shared Sub ShowAbout()
        ' Using disposes the form after ShowDialog returns, because closing a modal dialog hides
        ' it without disposing it.
        Using about As New frmAbout()
            about.ShowDialog()
        End Using
    End Sub

End Class
