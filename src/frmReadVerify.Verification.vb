' Runs one verification pass over a roll of RFID labels. The Start button handler reads the
' selected profile and chooses a reader path (Mercury or FEIG). It checks that reader and, when
' UsePLC is set, the RSI device, then works out the expected count, protocol code and label delay.
' It resets counters and UI and starts _scanTimer before calling RunVerification. RunVerification
' loops over WaitForTag, which leaves its result in the shared _tagId, and tallies passes and
' failures. When it finishes, it calls the same handler again so that the stop branch restores the
' UI and writes a log row through SaveLogEntry.
Imports NorthernApex.RFID

Imports NorthernApex.RFID.FEIG
Imports Singletons

Partial Public Class frmReadVerify
    Inherits System.Windows.Forms.Form

    Private Sub VerifyButtonClick(sender As System.Object, e As System.EventArgs) Handles StartButton.Click
        ' The branch depends on StartButton.Text, and each branch rewrites that text: the start
        ' branch changes it, and the stop branch puts back the string this test compares against.
        ' That is how a second call, from the user or from RunVerification, reaches the stop
        ' branch.
        If String.Compare(StartButton.Text, EmbeddedStrings.ReadString(6552), EmbeddedData.ReadInt32(22192) <> 0) = EmbeddedData.ReadInt32(22196) Then
            ' Any Exit Sub inside the Try still runs the Finally, so the wait form closes and
            ' RunVerification is not reached.
            Dim waitForm As New frmWait(EmbeddedStrings.ReadString(8554), EmbeddedData.ReadDouble(22200))
            Try
                waitForm.Show()
                waitForm.Refresh()
                ' Needs a profile row selected in ProfilesBindingSource; the stop branch reads the
                ' same row again in SaveLogEntry.
                Dim profile As LabelsDBDataSet.ProfilesRow = CType(CType(ProfilesBindingSource.Current, DataRowView).Row, LabelsDBDataSet.ProfilesRow)
                ' This is the default reader mode; only the two tag types tested below can change
                ' it, and they also take the read power from the profile.
                _isMercuryMode = EmbeddedData.ReadInt32(22208) <> 0
                Dim labelName As String = profile.TagType
                If String.Compare(labelName, EmbeddedStrings.ReadString(9358), EmbeddedData.ReadInt32(22212) <> 0) = EmbeddedData.ReadInt32(22216) OrElse String.Compare(labelName, EmbeddedStrings.ReadString(9375), EmbeddedData.ReadInt32(22220) <> 0) = EmbeddedData.ReadInt32(22224) Then
                    ' CUShort throws OverflowException if ReadPower is negative or above 65535,
                    ' so out-of-range values fail before the clamps below are reached.
                    _readPower = CUShort(profile.ReadPower)
                    ' Power from the profile is kept between two bounds from EmbeddedData; a value
                    ' past either bound is replaced by a fixed value.
                    If _readPower < EmbeddedData.ReadInt32(22228) Then
                        _readPower = CUShort(EmbeddedData.ReadInt32(22232))
                    End If
                    If _readPower > EmbeddedData.ReadInt32(22236) Then
                        _readPower = CUShort(EmbeddedData.ReadInt32(22240))
                    End If
                    _isMercuryMode = EmbeddedData.ReadInt32(22244) <> 0
                End If

                ' If a reader check fails, the handler returns before the counters and UI are
                ' reset, so the previous run's figures stay on screen.
                If _isMercuryMode Then
                    If Not VerifyThingMagicReader() Then
                        Exit Sub
                    End If
                Else
                    If Not VerifyFeigReader() Then
                        Exit Sub
                    End If
                End If
                If My.Settings.UsePLC Then
                    If Not ConnectRsiDevice() Then
                        Exit Sub
                    End If
                End If
                ' IsNumeric accepts decimals, which CInt rounds, so a roll quantity of "12.6"
                ' gives an _expectedCount of 13.
                If IsNumeric(RollQtyTextBox.Text) Then
                    _expectedCount = CInt(RollQtyTextBox.Text)
                Else
                    Dim result As DialogResult = MessageBox.Show(EmbeddedStrings.ReadString(28192), EmbeddedStrings.ReadString(9712), CType(EmbeddedData.ReadInt32(22248), MessageBoxButtons), CType(EmbeddedData.ReadInt32(22252), MessageBoxIcon))
                    Exit Sub
                End If
                _logMessage = profile.ProfileDescription
                _labelLength = profile.LabelLength
                Dim labelType As String = profile.TagType
                ' The protocol code comes from the tag type: two type names share one code, a
                ' third type has its own, and every other type gets a default.
                If String.Compare(labelType, EmbeddedStrings.ReadString(8583), EmbeddedData.ReadInt32(22256) <> 0) = EmbeddedData.ReadInt32(22260) OrElse String.Compare(labelType, EmbeddedStrings.ReadString(8592), EmbeddedData.ReadInt32(22264) <> 0) = EmbeddedData.ReadInt32(22268) Then
                    _currentReadMode = CType(CByte(EmbeddedData.ReadInt32(22272)), ProtocolTables.ProtocolCode)
                ElseIf String.Compare(labelType, EmbeddedStrings.ReadString(8605), EmbeddedData.ReadInt32(22276) <> 0) = EmbeddedData.ReadInt32(22280) Then
                    _currentReadMode = CType(CByte(EmbeddedData.ReadInt32(22284)), ProtocolTables.ProtocolCode)
                Else
                    _currentReadMode = CType(CByte(EmbeddedData.ReadInt32(22288)), ProtocolTables.ProtocolCode)
                End If
                If My.Settings.UsePLC Then
                    ' The delay grows with line speed and shrinks with label pitch, and CInt
                    ' rounds the result. A LabelLength of zero makes the quotient infinite, and
                    ' CInt then throws.
                    _delayMs = CInt(_rsiDevice.LabelFeedTime / EmbeddedData.ReadDouble(22292) / (_rsiDevice.LabelLength / EmbeddedData.ReadDouble(22300)) * EmbeddedData.ReadDouble(22308) + EmbeddedData.ReadDouble(22316))
                Else
                    ' Without the PLC there is no line speed to work from, so a fixed delay from
                    ' settings is used.
                    _delayMs = My.Settings.DefaultTagAdvanceTime
                End If
                Me.ProfileNameComboBox.Enabled = EmbeddedData.ReadInt32(22324) <> 0
                Me.PauseButton.Enabled = EmbeddedData.ReadInt32(22328) <> 0
                Me.StartButton.Text = EmbeddedStrings.ReadString(10129)
                ' Counters, flags and labels are reset here, after every check has passed, so an
                ' aborted start leaves the last run's results intact.
                _retryCount = EmbeddedData.ReadInt32(22332)
                _failureCount = EmbeddedData.ReadInt32(22336)
                _failedCount = EmbeddedData.ReadInt32(22340)
                Me.PassedLabel.Text = EmbeddedStrings.ReadString(2510)
                _passedCount = EmbeddedData.ReadInt32(22344)
                Me.FailedLabel.Text = EmbeddedStrings.ReadString(2510)
                Me.PFailedLabel.Text = EmbeddedStrings.ReadString(10138)
                Me.TimeLabel.Text = EmbeddedStrings.ReadString(7836)
                Me._resultList.Items.Clear()
                _isComplete = EmbeddedData.ReadInt32(22348) <> 0
                _finished = EmbeddedData.ReadInt32(22352) <> 0
                _cancelRequested = EmbeddedData.ReadInt32(22356) <> 0
                ' A new Stopwatch per run makes the elapsed time and the logged duration start at
                ' zero.
                _scanTimer = New Stopwatch()
                _scanTimer.Start()
                Me.Refresh()
                Me.RollQtyTextBox.Enabled = EmbeddedData.ReadInt32(22360) <> 0
                Me.VerificationNameTextBox.Enabled = EmbeddedData.ReadInt32(22364) <> 0
            Finally
                If waitForm IsNot Nothing Then waitForm.Close()
            End Try
            ' This is called outside the Try so that the wait form is already closed while the
            ' long reading loop runs.
            RunVerification()
        Else
            ' Stopping _scanTimer also ends RunVerification's outer loop, which tests IsRunning
            ' after each label.
            _scanTimer.Stop()
            Me.RollQtyTextBox.Enabled = EmbeddedData.ReadInt32(22368) <> 0
            Me.VerificationNameTextBox.Enabled = EmbeddedData.ReadInt32(22372) <> 0
            Me.PauseButton.Text = EmbeddedStrings.ReadString(7460)
            _finished = EmbeddedData.ReadInt32(22376) <> 0
            Me.ProfileNameComboBox.Enabled = EmbeddedData.ReadInt32(22380) <> 0
            Me.StartButton.Text = EmbeddedStrings.ReadString(6552)
            Me.PauseButton.Enabled = EmbeddedData.ReadInt32(22384) <> 0
            ' The log row is written on every stop, whether the roll was completed, stopped by the
            ' user or halted by too many failures in a row.
            SaveLogEntry()
            ' _isComplete is set only by RunVerification when the total reaches the roll quantity;
            ' it is cleared here so that the message shows once.
            If _isComplete Then
                _isComplete = EmbeddedData.ReadInt32(22388) <> 0
                Dim result As DialogResult = MessageBox.Show(EmbeddedStrings.ReadString(28279), EmbeddedStrings.ReadString(10204), CType(EmbeddedData.ReadInt32(22392), MessageBoxButtons), CType(EmbeddedData.ReadInt32(22396), MessageBoxIcon))
            End If
        End If
    End Sub

    ''' <summary>
    ''' FailedLabel shows _failedCount. _retryCount grows with each call until
    ''' IncrementVerifiedCount resets it, so it counts the calls made since the last verified tag.
    ''' </summary>
    Private Sub IncrementFailedCount()
        _failedCount += EmbeddedData.ReadInt32(22400)
        Me.FailedLabel.Text = CStr(_failedCount)
        _retryCount += EmbeddedData.ReadInt32(22404)
    End Sub

    Private Sub IncrementVerifiedCount()
        _passedCount += EmbeddedData.ReadInt32(22408)
        Me.PassedLabel.Text = CStr(_passedCount)
        _retryCount = EmbeddedData.ReadInt32(22412)
    End Sub

    ''' <summary>
    ''' The function polls the active reader until a read succeeds or the deadline passes. On a
    ''' timeout _tagId keeps its old value, which RunVerification then treats as a failure because
    ''' it still equals _lastTagId.
    ''' </summary>
    Private Function WaitForTag(timeout As Integer) As Boolean
        If _isMercuryMode Then
            Me._deadline = DateTime.Now.AddMilliseconds(timeout)
            Do
                ' The whole timeout is passed to each ReadTag call as a UShort, so a timeout above
                ' 65535 ms throws OverflowException.
                If _mercuryReader.ReadTag(_currentTag, CUShort(timeout)) Then
                    _tagId = _currentTag.epcString
                    Me.TagIdLabel.Text = EmbeddedStrings.ReadString(10239) & _tagId
                    Return EmbeddedData.ReadInt32(22416) <> 0
                End If
            Loop While DateTime.Now.CompareTo(_deadline) <= EmbeddedData.ReadInt32(22420)
        Else
            Me._deadline = DateTime.Now.AddMilliseconds(timeout)
            Do
                If _feigReader.Inventory(_transponderList) Then
                    ' Only one entry of the inventory list is used, even when the FEIG reader
                    ' returns several transponders.
                    _tagId = _transponderList(EmbeddedData.ReadInt32(22424)).UID
                    Me.TagIdLabel.Text = EmbeddedStrings.ReadString(10239) & _tagId
                    Return EmbeddedData.ReadInt32(22428) <> 0
                End If
            Loop While DateTime.Now.CompareTo(_deadline) <= EmbeddedData.ReadInt32(22432)
        End If
        Return EmbeddedData.ReadInt32(22436) <> 0
    End Function

    ''' <summary>
    ''' Reads label after label until Stop, the roll quantity or MaxSequential labels in a row without
    ''' a new tag. WaitForTag leaves the ID it read in _tagId, so an ID other than the last one
    ''' is a verified tag.
    ''' </summary>
    Private Sub RunVerification()
        Dim verified As Boolean
        Do
            ' The timeout is parsed from the label text with CInt, so non-numeric text throws
            ' here.
            WaitForTag(CInt(ScanTimeOutLabel.Text))
            verified = _tagId <> _lastTagId
            If verified Then
                _lastTagId = _tagId
                IncrementVerifiedCount()
            Else
                IncrementFailedCount()
            End If
            TotalTagsLabel.Text = CStr(_passedCount + _failedCount)
            ' Example: 97 passed and 3 failed gives 3 / 100 = 0.03, which is shown as a
            ' percentage.
            PFailedLabel.Text = FormatPercent(_failedCount / (_passedCount + _failedCount))
            TimeLabel.Text = _scanTimer.Elapsed.ToString("hh\:mm\:ss")
            If My.Settings.UsePLC Then
                If verified Then _rsiDevice.StartGoodTag() Else _rsiDevice.StartBadTag()
            End If
            ' Example: with a roll quantity of 500, 499 passes and 1 failure make a total of 500,
            ' which ends the run.
            If _passedCount + _failedCount >= _expectedCount Then _isComplete = True
            If _isComplete OrElse _retryCount >= My.Settings.MaxSequential Then
                ' Calling the click handler here takes its stop branch, because the start branch
                ' changed StartButton.Text. Exit Sub is needed so that this loop does not continue
                ' after the stop has run.
                VerifyButtonClick(StartButton, EventArgs.Empty)
                Exit Sub
            End If
            ' The next label comes under the reader meanwhile; the deadline field is shared with
            ' WaitForTag.
            _deadline = DateTime.Now.AddMilliseconds(_delayMs)
            Do
                ' DoEvents keeps the form responsive during the feed delay, so a Stop click can
                ' run here; the IsDisposed test ends the loop if the form is closed meanwhile.
                Application.DoEvents()
            Loop While DateTime.Now.CompareTo(_deadline) <= 0
        Loop While _scanTimer.IsRunning AndAlso Not IsDisposed
    End Sub

    Private Sub SaveLogEntry()
        Dim profile As LabelsDBDataSet.ProfilesRow = CType(CType(ProfilesBindingSource.Current, DataRowView).Row, LabelsDBDataSet.ProfilesRow)
        ' The elapsed time is stored with TimeSpan's default ToString format, unlike the hh:mm:ss
        ' shown in TimeLabel.
        LogTableAdapter.Insert(profile.ProfileName, "-", VerificationNameTextBox.Text, _passedCount, _failedCount, DateTime.Now, _scanTimer.Elapsed.ToString())
    End Sub
End Class
