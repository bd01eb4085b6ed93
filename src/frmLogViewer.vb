''' <summary>
''' Shows the log table in one reused window and narrows its rows by profile name, run name and run
''' type. Instance returns the existing form, making a new one only when none exists or it was
''' disposed. Load fills LogTable, closing re-enables the main form's viewer entries, and all three
''' handlers write the same style of BindingSource filter.
''' </summary>
Public Class frmLogViewer
    Private Shared _instance As frmLogViewer

    Public Shared ReadOnly Property Instance As frmLogViewer
        Get
            ' IsDisposed is checked too, so a disposed form is replaced rather than handed back.
            If _instance Is Nothing OrElse _instance.IsDisposed Then _instance = New frmLogViewer
            Return _instance
        End Get
    End Property

    Private Sub frmLogViewer_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Re-enables the entries that opening the viewer disabled.
        frmMain.LogViewerMenuItem.Enabled = True
        frmMain.LogViewerToolButton.Enabled = True
    End Sub

    Private Sub frmLogViewer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.LogTableAdapter.Fill(Me.LabelsDBDataSet.LogTable)
    End Sub

    ''' <summary>
    ''' CheckedChanged fires for both the radio losing its check and the one gaining it, so the
    ''' filter is rebuilt twice per switch with the same result.
    ''' </summary>
    Private Sub RunType_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles InitializationRadio.CheckedChanged, VerificationRadio.CheckedChanged, ReadVerifyRadio.CheckedChanged
        Dim filter As String = ""

        'Checks that the filter controls are filled out, if so add to filter
        If (ProfileTextBox.Text <> "") Then
            ' Quotes are doubled so the text stays inside the literal, e.g. ab'c becomes 'ab''c'.
            ' The trailing AND is safe because a RunType term is always appended after it.
            filter = filter + "ProfileName LIKE '" + ProfileTextBox.Text.Replace("'", "''") + "' AND "
        End If
        If (RunNameTextBox.Text <> "") Then
            filter = filter + "RunName LIKE '" + RunNameTextBox.Text.Replace("'", "''") + "' AND "
        End If
        If (InitializationRadio.Checked) Then
            filter = filter + "RunType LIKE 'Set' "
        ElseIf (VerificationRadio.Checked) Then
            filter = filter + "RunType LIKE 'Verify' "
        Else
            ' Reached when neither Initialization nor Verification is checked.
            filter = filter + "RunType LIKE '-' "
        End If

        LogTableBindingSource.Filter = filter
    End Sub

    Private Sub FilterButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles FilterButton.Click
        Dim filter As String = ""

        'Checks that the filter controls are filled out, if so add to filter
        If (ProfileTextBox.Text <> "") Then
            filter = filter + "ProfileName LIKE '" + ProfileTextBox.Text.Replace("'", "''") + "' AND "
        End If
        If (RunNameTextBox.Text <> "") Then
            filter = filter + "RunName LIKE '" + RunNameTextBox.Text.Replace("'", "''") + "' AND "
        End If
        If (InitializationRadio.Checked) Then
            filter = filter + "RunType LIKE 'Set' "
        ElseIf (VerificationRadio.Checked) Then
            filter = filter + "RunType LIKE 'Verify' "
        Else
            filter = filter + "RunType LIKE '-' "
        End If

        LogTableBindingSource.Filter = filter
    End Sub

    Private Sub ClearFilter(ByVal sender As Object, ByVal e As EventArgs) Handles ClearFilterButton.Click
        Dim filter As String = ""
        ProfileTextBox.Text = ""
        RunNameTextBox.Text = ""
        ' Only the run-type term remains after clearing, so the run-type choice is kept.
        If (InitializationRadio.Checked) Then
            filter = "RunType LIKE 'Set' "
        ElseIf (VerificationRadio.Checked) Then
            filter = "RunType LIKE 'Verify' "
        Else
            filter = "RunType LIKE '-' "
        End If

        LogTableBindingSource.Filter = filter
    End Sub

End Class
