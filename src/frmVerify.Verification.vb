' Runs the form's label verification pass: one button toggles between setting up a run and
' stopping it. The start branch of OnVerifyClick picks a protocol from the selected profile's tag
' type, checks the reader and optional PLC, resets every counter and then hands over to
' RunVerification. That loop reads each label with WaitForTag, checks it against the database and
' the tag itself, updates the counters and displays, and signals the PLC. When the roll quantity
' or the failures-in-a-row limit is reached, the loop calls OnVerifyClick again, whose stop branch
' saves a log entry. WaitForTag and the delay between labels share the deadline field
' _lastScanTime.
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

        If ConfirmButton.Text = EmbeddedStrings.ReadString(6552) Then

            ' Because of the Using block, the wait window lives only while setup runs. Each early
            ' Return below also closes it.
            Using w As New frmWait(EmbeddedStrings.ReadString(8554), EmbeddedData.ReadDouble(26040))

                w.Show()
                ' Refresh paints the window at once, since the setup that follows runs on the UI
                ' thread without pumping messages.
                w.Refresh()

                ' The cast expects the binding source's current item to be a DataRowView over a
                ' ProfilesRow.
                Dim row As ProfilesRow = CType(CType(ProfilesBindingSource.Current, DataRowView).Row, ProfilesRow)
                Dim code As String = row.TagType
                ' Cleared so that a device or label record of an earlier run's profile is not reused.
                _avedroDevice = Nothing
                _zalbeNexTag = Nothing
                ' TagType selects the protocol code in _activeSession. Two codes share one
                ' protocol, and unrecognised codes fall to the Else default. Where ProfileOptions
                ' must parse and fails, a message is shown and setup stops before the reader or
                ' any counter is touched.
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
                    _zalbeNexTag = ZalbeNexTag.Parse(row.ProfileOptions)
                    If _zalbeNexTag Is Nothing Then
                        MessageBox.Show(EmbeddedStrings.ReadString(8977), EmbeddedStrings.ReadString(8927), CType(EmbeddedData.ReadInt32(26100), MessageBoxButtons), CType(EmbeddedData.ReadInt32(26104), MessageBoxIcon))
                        Return
                    End If
                    ' Only tags of this one KindCode take the profile's BlockData as their note.
                    If _zalbeNexTag.KindCode = EmbeddedData.ReadInt32(26108) Then
                        _zalbeNexTag.SetNote(row.BlockData)
                    End If
                ElseIf code = EmbeddedStrings.ReadString(8605) Then
                    _activeSession = CType(CByte(EmbeddedData.ReadInt32(26120)), ProtocolTables.ProtocolCode)
                Else
                    _activeSession = CType(CByte(EmbeddedData.ReadInt32(26124)), ProtocolTables.ProtocolCode)
                End If

                ' These checks run before the counters are reset, so a failure leaves the previous
                ' run's figures on screen.
                If Not VerifyReader() Then Return

                If My.Settings.UsePLC AndAlso Not InitializeDevice() Then Return

                ' IsNumeric accepts decimals, which CInt then rounds. For example, "12.5" gives 12
                ' labels, because halves round to even.
                If IsNumeric(ProfileNameBox.Text) Then
                    _rollQuantity = CInt(ProfileNameBox.Text)
                Else
                    MessageBox.Show(EmbeddedStrings.ReadString(28192), EmbeddedStrings.ReadString(9712), CType(EmbeddedData.ReadInt32(26128), MessageBoxButtons), CType(EmbeddedData.ReadInt32(26132), MessageBoxIcon))
                    Return
                End If

                _profileName = row.ProfileName
                _scanSpeedValue = row.LabelSpeed
                _readPowerValue = row.ReadPower

                If My.Settings.UsePLC Then
                    ' The delay is LabelLength divided by LabelFeedTime, each scaled by a stored
                    ' constant, then multiplied by a stored factor and given a stored offset. CInt
                    ' rounds the result.
                    _delayMs = CInt(_rsiDevice.LabelLength / EmbeddedData.ReadDouble(26136) / (_rsiDevice.LabelFeedTime / EmbeddedData.ReadDouble(26144)) * EmbeddedData.ReadDouble(26152) + EmbeddedData.ReadDouble(26160))
                Else
                    _delayMs = My.Settings.DefaultTagAdvanceTime
                End If

                ' When ProfileOptions produced a device, a stored fixed timeout replaces the
                ' profile's ScanTimeOut.
                If _avedroDevice IsNot Nothing Then
                    _scanTimeout = EmbeddedData.ReadInt32(26168)
                Else
                    ' This is the profile's ScanTimeOut scaled down. CInt rounds halves to the
                    ' nearest even number.
                    _scanTimeout = CInt(row.ScanTimeOut / EmbeddedData.ReadDouble(26172))
                End If

                PrinterComboBox.Enabled = EmbeddedData.ReadInt32(26180) <> 0
                PauseButton.Enabled = EmbeddedData.ReadInt32(26184) <> 0
                ConfirmButton.Text = EmbeddedStrings.ReadString(10129)
                _failuresInRow = EmbeddedData.ReadInt32(26188)
                _passedCount = EmbeddedData.ReadInt32(26192)
                _failedLabels = EmbeddedData.ReadInt32(26196)
                LabelCountLabel.Text = EmbeddedStrings.ReadString(2510)
                _passedLabels = EmbeddedData.ReadInt32(26200)
                FailedLabel.Text = EmbeddedStrings.ReadString(2510)
                ElapsedLabel.Text = EmbeddedStrings.ReadString(10138)
                HintLabel.Text = EmbeddedStrings.ReadString(7836)
                _noAnswerCount = EmbeddedData.ReadInt32(26204)
                BadTagLabel.Text = CStr(_noAnswerCount)
                _notInDatabaseCount = EmbeddedData.ReadInt32(26208)
                HeaderLabel.Text = CStr(_notInDatabaseCount)
                _noReadCount = EmbeddedData.ReadInt32(26212)
                NoReadDataLabel.Text = CStr(_noReadCount)
                _failedVerificationCount = EmbeddedData.ReadInt32(26216)
                BadVerificationLabel.Text = CStr(_failedVerificationCount)
                TagListBox.Items.Clear()
                _limitReached = EmbeddedData.ReadInt32(26220) <> 0
                _stopRequested = EmbeddedData.ReadInt32(26224) <> 0
                _isPaused = EmbeddedData.ReadInt32(26228) <> 0
                ' Without this clearing, a first label whose UID matched the previous run's last
                ' label would be skipped as still under the reader.
                _lastTagUid = Nothing
                ProfileNameBox.Enabled = EmbeddedData.ReadInt32(26232) <> 0
                SearchBox.Enabled = EmbeddedData.ReadInt32(26236) <> 0
                ' The stopwatch times the whole run. HintLabel shows its elapsed time, and
                ' SaveLogEntry records it.
                _pauseStopwatch = New Stopwatch()
                _pauseStopwatch.Start()
                PauseButton.Focus()
            End Using

            ' RunVerification starts after the Using block has closed the wait window. Its
            ' DoEvents calls let a second click reach the stop branch while the loop runs.
            RunVerification()

        Else

            ' Entered either from a click during a run or from RunVerification when a limit is
            ' hit.
            _pauseStopwatch.Stop()
            ProfileNameBox.Enabled = EmbeddedData.ReadInt32(26240) <> 0
            SearchBox.Enabled = EmbeddedData.ReadInt32(26244) <> 0
            PauseButton.Text = EmbeddedStrings.ReadString(7460)
            _stopRequested = EmbeddedData.ReadInt32(26248) <> 0
            PrinterComboBox.Enabled = EmbeddedData.ReadInt32(26252) <> 0
            ConfirmButton.Text = EmbeddedStrings.ReadString(6552)
            PauseButton.Enabled = EmbeddedData.ReadInt32(26256) <> 0
            ' A log entry is saved on every stop. The notice appears only when _limitReached is
            ' set, and it is cleared first so the notice shows once.
            SaveLogEntry()
            If _limitReached Then
                _limitReached = EmbeddedData.ReadInt32(26260) <> 0
                MessageBox.Show(EmbeddedStrings.ReadString(30682), EmbeddedStrings.ReadString(10204), CType(EmbeddedData.ReadInt32(26264), MessageBoxButtons), CType(EmbeddedData.ReadInt32(26268), MessageBoxIcon))
            End If

        End If

    End Sub

    ''' <summary>
    ''' _failuresInRow accumulates here, while IncrementPassedCount sets it back to a fixed value.
    ''' </summary>
    Private Sub IncrementFailedCount()
        _failedLabels = _failedLabels + EmbeddedData.ReadInt32(26272)
        FailedLabel.Text = CStr(_failedLabels)
        _failuresInRow = _failuresInRow + EmbeddedData.ReadInt32(26276)
    End Sub

    ''' <summary>
    ''' Resetting _failuresInRow here is what makes the MaxSequential check count only failures that
    ''' come back to back.
    ''' </summary>
    Private Sub IncrementPassedCount()
        _passedLabels = _passedLabels + EmbeddedData.ReadInt32(26280)
        LabelCountLabel.Text = CStr(_passedLabels)
        ' This assigns rather than adds, so it undoes any steps counted by IncrementFailedCount.
        _failuresInRow = EmbeddedData.ReadInt32(26284)
    End Sub

    ''' <summary>
    ''' Polls Inventory, which fills _tagList, until it reports a tag or the deadline passes. The
    ''' Do...Loop While body runs at least once, so even a zero timeout gives one inventory attempt.
    ''' </summary>
    Private Function WaitForTag(ByVal milliseconds As Integer) As Boolean

        _lastScanTime = Now.AddMilliseconds(milliseconds)
        Dim result As Integer
        Do
            If _cprComm.Inventory(_tagList) Then
                Return True
            End If
            ' No DoEvents is called in this loop, so the form takes no clicks and does not repaint
            ' while it polls.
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
            ' Restarted each pass, so the time in the success message covers waiting, lookup, the
            ' system-info query, matching and saving.
            _scanStopwatch = Stopwatch.StartNew()
            If Not WaitForTag(_scanTimeout) Then
                _noReadCount += 1
                NoReadDataLabel.Text = CStr(_noReadCount)
                ' passed stays False, so a no-read is also counted as a failed label below.
                result = "No tag read."
            ElseIf _tagList(0).UID = _lastTagUid Then
                ' The label handled last is still under the reader.
                Application.DoEvents()
                ' Continue Do jumps to the Loop While test, skipping the counters, the PLC signal
                ' and the delay. The same label is not counted twice, and Stop or Pause still ends
                ' the loop.
                Continue Do
            Else
                _lastTagUid = _tagList(0).UID
                ' _responseBuffer is filled from the UID's hex text before the checks below run.
                _responseBuffer = NorthernApex.Utility.ArrayEx.HexToBytes(_lastTagUid)
                ' The checks run in order, and the first one to fail decides the message and the
                ' category counter. OrElse means SaveTagRecord runs only when MatchesStoredTag
                ' returned True.
                If Not LookupTagRecord() Then
                    _notInDatabaseCount += 1
                    HeaderLabel.Text = CStr(_notInDatabaseCount)
                    result = _lastTagUid & " is not in the database."
                ElseIf Not _cprComm.GetSystemInfo(ISOMode.Addressed, _tagList(0).ID, _systemInfo) Then
                    _noAnswerCount += 1
                    BadTagLabel.Text = CStr(_noAnswerCount)
                    result = _lastTagUid & " did not answer."
                ElseIf Not MatchesStoredTag() OrElse Not SaveTagRecord() Then
                    _failedVerificationCount += 1
                    BadVerificationLabel.Text = CStr(_failedVerificationCount)
                    result = _lastTagUid & " failed verification."
                Else
                    passed = True
                    result = _pendingTagText & " verified in " & _scanStopwatch.ElapsedMilliseconds & " ms."
                End If
            End If
            ' Inserting at index 0 keeps the newest result at the top of the list.
            TagListBox.Items.Insert(0, result)
            If passed Then IncrementPassedCount() Else IncrementFailedCount()
            TotalTagsLabel.Text = CStr(_passedLabels + _failedLabels)
            ' Shows the failure rate. For example, 3 passed and 1 failed gives 1 / 4, shown as
            ' 25%.
            ElapsedLabel.Text = FormatPercent(_failedLabels / (_passedLabels + _failedLabels))
            HintLabel.Text = _pauseStopwatch.Elapsed.ToString("hh\:mm\:ss")
            If My.Settings.UsePLC Then
                ' The PLC is told whether to handle the label as good or bad.
                If passed Then _rsiDevice.StartGoodTag() Else _rsiDevice.StartBadTag()
            End If
            ' The roll quantity counts every label, passed or failed. For example, with a quantity
            ' of 100, 97 passed plus 3 failed reaches the limit.
            If _passedLabels + _failedLabels >= _rollQuantity Then _limitReached = True
            ' During a run the caption is no longer the start string, so this call takes the stop
            ' branch, which saves the log and shows the notice if _limitReached is set. Exit Sub
            ' skips the delay.
            If _limitReached OrElse _failuresInRow >= My.Settings.MaxSequential Then
                OnVerifyClick(ConfirmButton, EventArgs.Empty)
                Exit Sub
            End If
            ' The next label comes under the reader meanwhile; the deadline field is shared with
            ' WaitForTag.
            _lastScanTime = Now.AddMilliseconds(_delayMs)
            ' DoEvents in this busy wait keeps the form responsive during the delay, so Pause and
            ' Stop clicks are handled here.
            Do
                Application.DoEvents()
            Loop While Now.CompareTo(_lastScanTime) <= 0
        Loop While Not _stopRequested AndAlso Not _isPaused
    End Sub

    Private Sub SaveLogEntry()
        ' Records the profile, the fixed action "Verify", the SearchBox text, both totals, the
        ' current time and the run's elapsed time as TimeSpan text.
        LogTableAdapter.Insert(_profileName, "Verify", SearchBox.Text, _passedLabels, _failedLabels, Now, _pauseStopwatch.Elapsed.ToString())
    End Sub

#End Region

End Class
