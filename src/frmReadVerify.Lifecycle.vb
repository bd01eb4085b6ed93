' Drives the read-verify form's lifecycle: profile data loads when it opens, and closing clears
' the counting settings, re-enables the main form's actions and releases any connected readers.
' DetectBaudRate and the close override share _mercuryReader, so the connection the baud search
' opens is the one closed at shutdown.
Partial Public Class frmReadVerify

#Region "Initializations"

    Friend WithEvents _resultList As System.Windows.Forms.ListBox
    ''' <summary>
    ''' Holds the Profiles table that ProfilesAdapter fills in OnLoad.
    ''' </summary>
    Friend WithEvents LabelsData As LabelsDBDataSet
    Friend WithEvents ProfilesAdapter As LabelInitializer.LabelsDBDataSetTableAdapters.ProfilesTableAdapter
    Friend WithEvents LabelLengthLabel As System.Windows.Forms.Label
    Friend WithEvents TagTypeLabel As System.Windows.Forms.Label
    Friend WithEvents LabelStopLabel As System.Windows.Forms.Label
    Friend WithEvents LabelSpeedLabel As System.Windows.Forms.Label
    Friend WithEvents ReadPowerLabel As System.Windows.Forms.Label
    Friend WithEvents ScanTimeOutLabel As System.Windows.Forms.Label
    Friend WithEvents ScanRetriesLabel As System.Windows.Forms.Label
    Friend WithEvents PauseButton As System.Windows.Forms.Button
    Friend WithEvents StartButton As System.Windows.Forms.Button
    Friend WithEvents TotalTagsLabel As System.Windows.Forms.Label
    Friend WithEvents PassedLabel As System.Windows.Forms.Label
    Friend WithEvents FailedLabel As System.Windows.Forms.Label
    Friend WithEvents PFailedLabel As System.Windows.Forms.Label
    Friend WithEvents RollQtyTextBox As System.Windows.Forms.TextBox
    Friend WithEvents VerificationNameTextBox As System.Windows.Forms.TextBox
    Friend WithEvents TimeLabel As System.Windows.Forms.Label
    Friend WithEvents LogTableAdapter As LabelInitializer.LabelsDBDataSetTableAdapters.LogTableTableAdapter
    Friend WithEvents TagIdLabel As System.Windows.Forms.Label
    Friend WithEvents StatusStrip As System.Windows.Forms.StatusStrip
    Friend WithEvents ProcessStatusLabel As System.Windows.Forms.ToolStripStatusLabel

#End Region

    Protected Overrides Sub OnLoad(ByVal e As EventArgs)
        MyBase.OnLoad(e)
        ' Loads the Profiles rows into LabelsData after the base load has run; Fill returns the
        ' number of rows added.
        Dim ProfileCount As Integer = ProfilesAdapter.Fill(LabelsData.Profiles)
    End Sub

    Protected Overrides Sub OnFormClosing(ByVal e As FormClosingEventArgs)
        MyBase.OnFormClosing(e)
        ' All eight Count flags are set to False and the main form's action entries re-enabled,
        ' whatever state the verify run left them in.
        My.Settings.CountCarriers = False
        My.Settings.CountEmptyCarriers = False
        My.Settings.CountLabels = False
        My.Settings.CountMisreads = False
        My.Settings.CountSkips = False
        My.Settings.CountVerifies = False
        My.Settings.CountPasses = False
        My.Settings.CountFails = False
        My.Forms.frmMain.EnableActionEntries()

        ' Each reader is checked for Nothing and for a live connection before release, so closing
        ' works whether or not a reader was ever created.
        If _feigReader IsNot Nothing AndAlso _feigReader.IsConnected() Then _feigReader.Disconnect()
        If _mercuryReader IsNot Nothing AndAlso _mercuryReader.IsConnected() Then _mercuryReader.Close()

        If _waitForm IsNot Nothing Then _waitForm.Dispose()
    End Sub

    Private Function DetectBaudRate(ByVal portName As String, ByRef UsedBaudRate As Integer) As String
        If _mercuryReader Is Nothing Then
            _mercuryReader = New NorthernApex.RFID.ThingMagic.MercuryComm()
        Else
            ' An existing reader is closed first, so each Connect attempt below starts from a
            ' closed connection.
            _mercuryReader.Close()
        End If
        If String.IsNullOrWhiteSpace(portName) = False Then

            ' Rates are tried in list order and the first that connects wins; UsedBaudRate is
            ' written only on success, so it keeps the caller's value if none connects or the port
            ' name is blank.
            For Each BaudRate In BaudRateList
                _mercuryReader.Connect(portName, BaudRate)
                If _mercuryReader.IsConnected() Then
                    UsedBaudRate = BaudRate
                    Exit For
                End If
            Next
        End If

        ' Nothing means success; any other return is the error text for the caller to show.
        If _mercuryReader.IsConnected() = False Then
            Return "Reader not configured properly."
        Else
            Return Nothing
        End If
    End Function

End Class
