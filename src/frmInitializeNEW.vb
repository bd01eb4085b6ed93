' Runs a single shared initialization window. On load it fills the profiles table from the label
' database and briefly shows a wait form. On close it restores the main window's tool buttons and
' menu items and releases the camera, database and communication links. Most switches and counts
' are read from EmbeddedData at fixed offsets, and a nonzero integer means enabled. Pass and fail
' counters go through the shared settings object and are echoed into labels, a timer mirrors a
' batch stopwatch, and a private byte routine works backward over a copied array and publishes its
' result to ConfigPayload.
Imports Singletons

Partial Class frmInitializeNEW
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Friend WithEvents ConfirmButton As System.Windows.Forms.Button
    Friend WithEvents ResultList As System.Windows.Forms.ListBox
    Friend WithEvents StatusBar As System.Windows.Forms.StatusStrip
    Friend WithEvents StatusLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents RefreshTimer As System.Windows.Forms.Timer
    ''' <summary>
    ''' Dataset whose Profiles table OnLoad fills; that table's row count decides whether
    ''' ConfirmButton's state is changed.
    ''' </summary>
    Friend LabelsDataSet As LabelInitializer.LabelsDBDataSet
    Friend WithEvents LabelsBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents ProfilesAdapter As LabelInitializer.LabelsDBDataSetTableAdapters.ProfilesTableAdapter
    Friend WithEvents LanguageComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents TitleLabel As System.Windows.Forms.Label
    Friend WithEvents SubtitleLabel As System.Windows.Forms.Label
    Friend WithEvents DescriptionLabel As System.Windows.Forms.Label
    Friend WithEvents NoteLabel As System.Windows.Forms.Label
    Friend WithEvents OptionsGroup As System.Windows.Forms.GroupBox
    Friend WithEvents HeaderLabel As System.Windows.Forms.Label
    Friend WithEvents FooterLabel As System.Windows.Forms.Label
    Friend WithEvents SerialLabel As System.Windows.Forms.Label
    Friend WithEvents NameTextBox As System.Windows.Forms.TextBox
    Friend WithEvents PathTextBox As System.Windows.Forms.TextBox
    Friend WithEvents KeyTextBox As System.Windows.Forms.TextBox
    Friend WithEvents KeyLabel As System.Windows.Forms.Label
    Friend WithEvents ValueLabel As System.Windows.Forms.Label
    Friend WithEvents CountLabel2 As System.Windows.Forms.Label
    Friend WithEvents ActionButton As System.Windows.Forms.Button
    Friend WithEvents ProgressLabel As System.Windows.Forms.Label
    Friend WithEvents SearchTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ErrorLabel As System.Windows.Forms.Label
    Friend WithEvents InfoLabel As System.Windows.Forms.Label
    Friend WithEvents WarningLabel As System.Windows.Forms.Label
    Friend TimeLabel As System.Windows.Forms.Label
    Friend WithEvents DateLabel As System.Windows.Forms.Label
    Friend WithEvents LocaleLabel As System.Windows.Forms.Label
    Friend WithEvents CountLabel As System.Windows.Forms.Label
    Friend WithEvents RowsLabel As System.Windows.Forms.Label
    Friend WithEvents SummaryLabel As System.Windows.Forms.Label
    Friend WithEvents LogAdapter As LabelInitializer.LabelsDBDataSetTableAdapters.LogTableTableAdapter
    Friend WithEvents HintLabel As System.Windows.Forms.Label
    Friend WithEvents CaptionLabel As System.Windows.Forms.Label
    Friend WithEvents MainPanel As System.Windows.Forms.Panel
    Friend WithEvents SidePanel As System.Windows.Forms.Panel
    Friend WithEvents FooterPanel As System.Windows.Forms.Panel
    Friend WithEvents InputTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ImageBox As System.Windows.Forms.PictureBox

    ''' <summary>
    ''' Cached form behind Instance; it is replaced once the old form has been disposed, for example
    ''' after it was closed.
    ''' </summary>
    Private Shared _instance As frmInitializeNEW

    Public Shared ReadOnly Property Instance As frmInitializeNEW
        Get
            ' A fresh form is created when none exists or the previous one is disposed, because a
            ' disposed form cannot be shown again.
            If _instance Is Nothing OrElse _instance.IsDisposed Then _instance = New frmInitializeNEW
            Return _instance
        End Get
    End Property

    ''' <summary>
    ''' Sets the main window's four action entries from stored values after the base handler
    ''' runs, and releases the devices. Nothing of this runs when a handler set e.Cancel.
    ''' </summary>
    Protected Overrides Sub OnFormClosing(ByVal e As System.Windows.Forms.FormClosingEventArgs)
        MyBase.OnFormClosing(e)
        ' Stops here if the base handler or any FormClosing handler cancelled, so the main window
        ' and the devices stay as they are while this form remains open.
        If e.Cancel Then Return
        ' Eight frmMain controls each read one four-byte stored integer, at consecutive offsets
        ' from 11368 to 11396; a nonzero value enables the control.
        My.Forms.frmMain.VerificationToolButton.Enabled = EmbeddedData.ReadInt32(11368) <> 0
        My.Forms.frmMain.InitializationToolButton.Enabled = EmbeddedData.ReadInt32(11372) <> 0
        My.Forms.frmMain.RoVerificationToolButton.Enabled = EmbeddedData.ReadInt32(11376) <> 0
        My.Forms.frmMain.TagReadToolButton.Enabled = EmbeddedData.ReadInt32(11380) <> 0
        My.Forms.frmMain.VerificationMenuItem.Enabled = EmbeddedData.ReadInt32(11384) <> 0
        My.Forms.frmMain.InitializationMenuItem.Enabled = EmbeddedData.ReadInt32(11388) <> 0
        My.Forms.frmMain.ReadOnlyVerificationMenuItem.Enabled = EmbeddedData.ReadInt32(11392) <> 0
        My.Forms.frmMain.TagReadMenuItem.Enabled = EmbeddedData.ReadInt32(11396) <> 0

        ' Each resource is released only if it was created, and the database and links are closed
        ' only while still open or connected, so closing still works when setup never created
        ' them.
        If Not _camera Is Nothing Then
            _camera.Disconnect()
            _camera.Dispose()
        End If
        If Not _dbManager Is Nothing Then
            If _dbManager.IsOpen() Then
                _dbManager.Close()
            End If
        End If
        If Not _cprComm Is Nothing Then
            If _cprComm.IsConnected() Then
                _cprComm.Disconnect()
            End If
        End If
        If Not _mercuryComm Is Nothing Then
            If _mercuryComm.IsConnected() Then
                _mercuryComm.Close()
            End If
        End If
        _waitForm.Dispose()
    End Sub

    Protected Overrides Sub OnLoad(ByVal e As EventArgs)
        MyBase.OnLoad(e)

        Me.ProfilesAdapter.Fill(LabelsDataSet.Profiles)
        ' ConfirmButton is changed only when the profile row count equals the stored value;
        ' otherwise it keeps its designer state.
        If LabelsDataSet.Profiles.Count = EmbeddedData.ReadInt32(11400) Then
            Me.ConfirmButton.Enabled = EmbeddedData.ReadInt32(11404) <> 0
        End If
        ' Stored flags switch the form around showing the wait form; Refresh paints the wait form
        ' at once, since no message loop runs between Show and Hide.
        Me.Enabled = EmbeddedData.ReadInt32(11408) <> 0
        _waitForm.Show()
        _waitForm.Refresh()
        Me.Enabled = EmbeddedData.ReadInt32(11412) <> 0
        _waitForm.Hide()
    End Sub

    Private Function TransformBytes(ByVal source As Byte(), ByVal startIndex As Integer) As Byte()
        If source Is Nothing Then
            Return Nothing
        End If
        ' The result length comes from a stored offset. The copy below moves source.Length bytes,
        ' so result must be at least as long as source or Array.Copy throws.
        Dim result As Byte() = New Byte(source.Length - EmbeddedData.ReadInt32(11416)) {}
        Dim done As Boolean
        ' The walk starts at an index counted back from the end of source and moves toward
        ' startIndex.
        Dim index As Integer = source.Length - EmbeddedData.ReadInt32(11424)
        Dim stopIndex As Integer = startIndex
        done = EmbeddedData.ReadInt32(11428) <> 0
        Array.Copy(source, EmbeddedData.ReadInt32(11432), result, EmbeddedData.ReadInt32(11436), source.Length)
        ' Each step either changes the current byte and sets done from a stored flag, or
        ' overwrites the byte with a stored value and moves the index by a stored step.
        While index >= stopIndex AndAlso Not done
            If result(index) < EmbeddedData.ReadInt32(11440) Then
                result(index) = CByte(result(index) + EmbeddedData.ReadInt32(11444))
                done = EmbeddedData.ReadInt32(11448) <> 0
            Else
                result(index) = CByte(EmbeddedData.ReadInt32(11452))
                index = index - EmbeddedData.ReadInt32(11456)
            End If
        End While
        ' If the walk passes startIndex before done becomes true, Nothing is returned and
        ' ConfigPayload is left unchanged.
        If Not done Then
            Return Nothing
        End If
        ConfigPayload = result
        Return result
    End Function

    ''' <summary>
    ''' Records a failure in _settings, then shows the running failure total in RowsLabel.
    ''' </summary>
    Private Sub IncrementFailedCount()
        _settings.RecordFailure()
        Me.RowsLabel.Text = CStr(_settings.Failures)
    End Sub

    ''' <summary>
    ''' Counterpart for successes; the total goes to SummaryLabel.
    ''' </summary>
    Private Sub IncrementPassedCount()
        _settings.RecordSuccess()
        Me.SummaryLabel.Text = CStr(_settings.Successes)
    End Sub

    ''' <summary>
    ''' On each tick, shows the batch stopwatch's elapsed time in TimeSpan's default text form.
    ''' </summary>
    Private Sub RefreshTimer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles RefreshTimer.Tick
        Me.CaptionLabel.Text = _batchStopwatch.Elapsed.ToString()
    End Sub

#End Region

End Class
