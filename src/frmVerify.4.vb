#Region "Imports"

Imports LabelInitializer.LabelsDBDataSet
Imports NorthernApex.RFID.FEIG
Imports Singletons

#End Region

Partial Public Class frmVerify
    Inherits System.Windows.Forms.Form

#Region "  Fields  "

#End Region

#Region "  Methods  "

    Private Sub OnVerifyClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConfirmButton.Click

        ' ConfirmButton's text doubles as the run state. The start branch swaps it for a
        ' different string, and only the stop branch puts this one back.
        If ConfirmButton.Text = EmbeddedStrings.ReadString(6552) Then

            ' Each early Return below still disposes the wait window. It also closes before
            ' RunVerification starts.
            Using w As New frmWait(EmbeddedStrings.ReadString(8554), EmbeddedData.ReadDouble(26040))

                w.Show()
                w.Refresh()

                ' This needs a current profile row. With nothing selected, Current is Nothing
                ' and reading .Row throws.
                Dim row As ProfilesRow = CType(CType(ProfilesBindingSource.Current, DataRowView).Row, ProfilesRow)
                Dim code As String = row.TagType
                ' Cleared so that a device or label record of an earlier run's profile is not reused.
                _avedroDevice = Nothing
                _currentLabelRecord = Nothing
                ' The profile code picks the protocol, and any unrecognised code falls through
                ' to the default in the Else branch.
                If code = EmbeddedStrings.ReadString(8583) OrElse code = EmbeddedStrings.ReadString(8592) Then
                    _activeSession = CType(CByte(EmbeddedData.ReadInt32(26064)), ProtocolTables.ProtocolCode)
                ElseIf code = EmbeddedStrings.ReadString(8773) Then
                    _activeSession = CType(CByte(EmbeddedData.ReadInt32(26076)), ProtocolTables.ProtocolCode)
                    _avedroDevice = Avedro.ParseOptions(row.ProfileOptions)
                    If _avedroDevice Is Nothing Then
                        MessageBox.Show(EmbeddedStrings.ReadString(8800), EmbeddedStrings.ReadString(8927), CType(EmbeddedData.ReadInt32(26080), MessageBoxButtons), CType(EmbeddedData.ReadInt32(26084), MessageBoxIcon))
                        Return
                    End If
                ElseIf code = EmbeddedStrings.ReadString(8964) Then
                    _activeSession = CType(CByte(EmbeddedData.ReadInt32(26096)), ProtocolTables.ProtocolCode)
                    _currentLabelRecord = TagData2.Parse(row.ProfileOptions)
                    If _currentLabelRecord Is Nothing Then
                        MessageBox.Show(EmbeddedStrings.ReadString(8977), EmbeddedStrings.ReadString(8927), CType(EmbeddedData.ReadInt32(26100), MessageBoxButtons), CType(EmbeddedData.ReadInt32(26104), MessageBoxIcon))
                        Return
                    End If
                    ' The note is copied only for records of this kind.
                    If _currentLabelRecord.KindCode = EmbeddedData.ReadInt32(26108) Then
                        _currentLabelRecord.SetNote(row.BlockData)
                    End If
                ElseIf code = EmbeddedStrings.ReadString(8605) Then
                    _activeSession = CType(CByte(EmbeddedData.ReadInt32(26120)), ProtocolTables.ProtocolCode)
                Else
                    _activeSession = CType(CByte(EmbeddedData.ReadInt32(26124)), ProtocolTables.ProtocolCode)
                End If

                ' Every check up to here returns before any counter, label or control changes.
                ' A rejected start leaves the form idle and leaves the previous stopwatch
                ' alone.
                If Not VerifyReader() Then Return

                ' The device is initialized only under this setting. The pulse calculation
                ' below reads _rsiDevice under the same setting, so this order must hold.
                If My.Settings.UsePLC AndAlso Not InitializeDevice() Then Return

                ' The tag type comes from the text box. Text that IsNumeric rejects stops the
                ' start with a message.
                If IsNumeric(ProfileNameBox.Text) Then
                    _tagTypeValue = CInt(ProfileNameBox.Text)
                Else
                    MessageBox.Show(EmbeddedStrings.ReadString(28192), EmbeddedStrings.ReadString(9712), CType(EmbeddedData.ReadInt32(26128), MessageBoxButtons), CType(EmbeddedData.ReadInt32(26132), MessageBoxIcon))
                    Return
                End If

                _profileName = row.ProfileName
                _scanSpeedValue = row.LabelSpeed
                _readPowerValue = row.ReadPower

                If My.Settings.UsePLC Then
                    ' This is derived from the device's pulse length and period. CInt rounds
                    ' halves to the nearest even number.
                    _partialFailedCount = CInt(_rsiDevice.LabelLength / EmbeddedData.ReadDouble(26136) / (_rsiDevice.LabelFeedTime / EmbeddedData.ReadDouble(26144)) * EmbeddedData.ReadDouble(26152) + EmbeddedData.ReadDouble(26160))
                Else
                    _partialFailedCount = My.Settings.DefaultTagAdvanceTime
                End If

                If _avedroDevice IsNot Nothing Then
                    _failedCount = EmbeddedData.ReadInt32(26168)
                Else
                    ' This is the profile's FailTime scaled down. CInt rounds halves to the
                    ' nearest even number.
                    _failedCount = CInt(row.ScanTimeOut / EmbeddedData.ReadDouble(26172))
                End If

                PrinterComboBox.Enabled = EmbeddedData.ReadInt32(26180) <> 0
                PauseButton.Enabled = EmbeddedData.ReadInt32(26184) <> 0
                ConfirmButton.Text = EmbeddedStrings.ReadString(10129)
                _progressStep = EmbeddedData.ReadInt32(26188)
                _passedCount = EmbeddedData.ReadInt32(26192)
                _labelLengthSetting = EmbeddedData.ReadInt32(26196)
                LabelCountLabel.Text = EmbeddedStrings.ReadString(2510)
                _labelSpeedSetting = EmbeddedData.ReadInt32(26200)
                FailedLabel.Text = EmbeddedStrings.ReadString(2510)
                ElapsedLabel.Text = EmbeddedStrings.ReadString(10138)
                HintLabel.Text = EmbeddedStrings.ReadString(7836)
                _labelStopSetting = EmbeddedData.ReadInt32(26204)
                BadTagLabel.Text = CStr(_labelStopSetting)
                _scanTimeoutSetting = EmbeddedData.ReadInt32(26208)
                HeaderLabel.Text = CStr(_scanTimeoutSetting)
                _retryLimit = EmbeddedData.ReadInt32(26212)
                NoReadDataLabel.Text = CStr(_retryLimit)
                _totalTagCount = EmbeddedData.ReadInt32(26216)
                BadVerificationLabel.Text = CStr(_totalTagCount)
                TagListBox.Items.Clear()
                _logEnabled = EmbeddedData.ReadInt32(26220) <> 0
                _isBusy = EmbeddedData.ReadInt32(26224) <> 0
                _autoStartEnabled = EmbeddedData.ReadInt32(26228) <> 0
                _currentProfileName = Nothing
                ProfileNameBox.Enabled = EmbeddedData.ReadInt32(26232) <> 0
                SearchBox.Enabled = EmbeddedData.ReadInt32(26236) <> 0
                ' Each run gets a fresh stopwatch, so the elapsed time never carries over from
                ' an earlier run.
                _pauseStopwatch = New Stopwatch()
                _pauseStopwatch.Start()
                PauseButton.Focus()
            End Using

            RunVerification()

        Else

            ' This branch is reached only while a run is active, and the start branch creates
            ' _pauseStopwatch before it changes the button text.
            _pauseStopwatch.Stop()
            ProfileNameBox.Enabled = EmbeddedData.ReadInt32(26240) <> 0
            SearchBox.Enabled = EmbeddedData.ReadInt32(26244) <> 0
            PauseButton.Text = EmbeddedStrings.ReadString(7460)
            _isBusy = EmbeddedData.ReadInt32(26248) <> 0
            PrinterComboBox.Enabled = EmbeddedData.ReadInt32(26252) <> 0
            ConfirmButton.Text = EmbeddedStrings.ReadString(6552)
            PauseButton.Enabled = EmbeddedData.ReadInt32(26256) <> 0
            ' A log entry is saved on every stop. The notice appears only when _logEnabled is
            ' set, and it is cleared first so the notice shows once.
            SaveLogEntry()
            If _logEnabled Then
                _logEnabled = EmbeddedData.ReadInt32(26260) <> 0
                MessageBox.Show(EmbeddedStrings.ReadString(30682), EmbeddedStrings.ReadString(10204), CType(EmbeddedData.ReadInt32(26264), MessageBoxButtons), CType(EmbeddedData.ReadInt32(26268), MessageBoxIcon))
            End If

        End If

    End Sub

    ''' <summary>
    ''' _progressStep accumulates here, while AdvanceTimeCount sets it back to a fixed value.
    ''' </summary>
    Private Sub AdvanceLabelCount()
        _labelLengthSetting = _labelLengthSetting + EmbeddedData.ReadInt32(26272)
        FailedLabel.Text = CStr(_labelLengthSetting)
        _progressStep = _progressStep + EmbeddedData.ReadInt32(26276)
    End Sub

    Private Sub AdvanceTimeCount()
        _labelSpeedSetting = _labelSpeedSetting + EmbeddedData.ReadInt32(26280)
        LabelCountLabel.Text = CStr(_labelSpeedSetting)
        ' This assigns rather than adds, so it undoes any steps counted by AdvanceLabelCount.
        _progressStep = EmbeddedData.ReadInt32(26284)
    End Sub

    ''' <summary>
    ''' This polls the reader until a tag is read or the deadline passes, and returns True on
    ''' the first read.
    ''' </summary>
    Private Function WaitForTag(ByVal milliseconds As Integer) As Boolean

        _lastScanTime = Now.AddMilliseconds(milliseconds)
        Dim result As Integer
        Do
            If _cprComm.Inventory(_tagList) Then
                Return True
            End If
            result = Now.CompareTo(_lastScanTime)
        Loop While result <= EmbeddedData.ReadInt32(26292)

        Return False

    End Function

    ''' <summary>
    ''' Verifies label after label until Stop, Pause, the roll quantity or MaxSequential failed
    ''' labels in a row.
    ''' </summary>
    Private Sub RunVerification()
        Dim passed As Boolean
        Dim result As String
        Do
            passed = False
            _scanStopwatch = Stopwatch.StartNew()
            If Not WaitForTag(_failedCount) Then
                _retryLimit += 1
                NoReadDataLabel.Text = CStr(_retryLimit)
                result = "No tag read."
            ElseIf _tagList(0).UID = _currentProfileName Then
                ' The label handled last is still under the reader.
                Application.DoEvents()
                Continue Do
            Else
                _currentProfileName = _tagList(0).UID
                _responseBuffer = NorthernApex.Utility.ArrayEx.HexToBytes(_currentProfileName)
                If Not LookupTagRecord() Then
                    _scanTimeoutSetting += 1
                    HeaderLabel.Text = CStr(_scanTimeoutSetting)
                    result = _currentProfileName & " is not in the database."
                ElseIf Not _cprComm.GetSystemInfo(ISOMode.Addressed, _tagList(0).ID, _systemInfo) Then
                    _labelStopSetting += 1
                    BadTagLabel.Text = CStr(_labelStopSetting)
                    result = _currentProfileName & " did not answer."
                ElseIf Not MatchesStoredTag() OrElse Not SaveTagRecord() Then
                    _totalTagCount += 1
                    BadVerificationLabel.Text = CStr(_totalTagCount)
                    result = _currentProfileName & " failed verification."
                Else
                    passed = True
                    result = _pendingTagText & " verified in " & _scanStopwatch.ElapsedMilliseconds & " ms."
                End If
            End If
            TagListBox.Items.Insert(0, result)
            If passed Then AdvanceTimeCount() Else AdvanceLabelCount()
            TotalTagsLabel.Text = CStr(_labelSpeedSetting + _labelLengthSetting)
            ElapsedLabel.Text = FormatPercent(_labelLengthSetting / (_labelSpeedSetting + _labelLengthSetting))
            HintLabel.Text = _pauseStopwatch.Elapsed.ToString("hh\:mm\:ss")
            If My.Settings.UsePLC Then
                If passed Then _rsiDevice.StartGoodTag() Else _rsiDevice.StartBadTag()
            End If
            If _labelSpeedSetting + _labelLengthSetting >= _tagTypeValue Then _logEnabled = True
            If _logEnabled OrElse _progressStep >= My.Settings.MaxSequential Then
                OnVerifyClick(ConfirmButton, EventArgs.Empty)
                Exit Sub
            End If
            ' The next label comes under the reader meanwhile; the deadline field is shared with
            ' WaitForTag.
            _lastScanTime = Now.AddMilliseconds(_partialFailedCount)
            Do
                Application.DoEvents()
            Loop While Now.CompareTo(_lastScanTime) <= 0
        Loop While Not _isBusy AndAlso Not _autoStartEnabled
    End Sub

    Private Sub SaveLogEntry()
        LogTableAdapter.Insert(_profileName, "Verify", SearchBox.Text, _labelSpeedSetting, _labelLengthSetting, Now, _pauseStopwatch.Elapsed.ToString())
    End Sub

#End Region

End Class
