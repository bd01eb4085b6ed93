Option Compare Text

Imports NorthernApex.Utility
Imports NorthernApex.RFID.ThingMagic
Imports NorthernApex.RFID.ThingMagic.C1G2
Imports NorthernApex.RFID.FEIG
Imports NorthernApex.RFID.FEIG.OBIDComm
Imports Singletons

Partial Public Class frmInitializeNEW
    Inherits System.Windows.Forms.Form

#Region " Member Variables "

#End Region

    Private Property ConfigPayload As Byte()
        Get
            Return ArrayEx.HexToBytes(InputTextBox.Text)
        End Get
        Set(ByVal value As Byte())
            InputTextBox.Text = ArrayEx.AsString(value, "X2", "")
        End Set
    End Property

    ''' <summary>
    ''' Reads the tag and returns when a tag is seen. If no tag is seen over a period of time then false is returned.
    ''' </summary>
    ''' <param name="timeoutMs">Number of ms(milliseconds) to block before returning false on no scan.</param>
    ''' <returns>True if a tag was seen; else false.</returns>
    Private Function ScanForTag(ByVal timeoutMs As Integer) As Boolean
        Dim tagCount As Byte
        Dim status As Boolean
        Dim tags As List(Of RFIDTag)

        ' The Mercury reader is used in Mercury mode; otherwise the CPR reader is polled.
        ' The deadline is set once and the body runs at least once, so a timeout of zero or less
        ' still polls one time.
        If _isMercuryMode Then
            status = False
            tags = Nothing
            _lastUpdateTime = Date.Now.AddMilliseconds(timeoutMs)
            Do
                'look for a tag
                status = _mercuryComm.StartReading()
                ' Each count request waits up to 100 ms, so one pass can overrun the deadline by
                ' about that much.
                status = _mercuryComm.GetTagCount(tagCount, 100)
                If status AndAlso tagCount > 0 Then
                    'got a tag
                    status = _mercuryComm.GetTagReads(MetaDataFlags.All, tags)
                    ' Only the first tag is used when several are read; a failed read polls again.
                    If status AndAlso tags IsNot Nothing AndAlso tags.Count > 0 Then
                        _currentTag = tags(0)
                        _tagId = _currentTag.epcString
                        NoteLabel.Text = "Tag: " & _tagId
                        Return True
                    End If
                End If
            Loop While Date.Now.CompareTo(_lastUpdateTime) <= 0
        Else
            _lastUpdateTime = Date.Now.AddMilliseconds(timeoutMs)
            Do
                'look for a tag
                If _cprComm.Inventory(_transponders) Then
                    'got a tag
                    _tagId = _transponders(0).UID
                    NoteLabel.Text = "Tag: " & _tagId
                    Return True
                End If
            Loop While Date.Now.CompareTo(_lastUpdateTime) <= 0
        End If

        Return False

    End Function

#Region " Tag Encoding State Machine "

    ''' <summary>
    ''' States run in order: 0 scan for a tag, 1 scan the label, 2 connect the imager and reload
    ''' profiles, 3 serial number line and imager trigger, 4 show counts and wait. The loop ends when
    ''' _initDone is set or an Exit Sub is reached.
    ''' </summary>
    Private Sub RunInitStateMachine()
        Dim state As Integer = 0

        Do
            Select Case state

                Case 0

                    NoteLabel.Text = "Scanning for tag..."

                    'Start the stopwatch to calculate the cycle time for the scan and encode process
                    _scanStopwatch = Stopwatch.StartNew()
                    ' StartNew already starts the stopwatch, so this call has no further effect.
                    _scanStopwatch.Start()

                    If ScanForTag(_settings.Profile.ScanTimeOut) Then

                        ' _isPaused is set after three failed imager attempts. Here it is checked
                        ' only after a tag has been seen.
                        If _isPaused Then
                            _waitForm.Close()
                            Exit Sub
                        End If

                        ' Option Compare Text makes this comparison case-insensitive. A tag equal
                        ' to _pendingLabel keeps the machine in state 0, so it scans again instead
                        ' of going on to state 1.
                        If _pendingLabel <> _tagId Then
                            state += 1
                        End If

                    Else

                        state = 0

                    End If

                Case 1

                    If TryScanLabel() Then
                        state += 1
                    Else
                        state = 0
                    End If

                Case 2

                    IncrementPassedCount()

                    If My.Settings.UsePLC Then

                        ' Connect is tried once, then Reconnect up to twice. After the third
                        ' failure _isPaused is set, and the machine still runs states 3 and 4 and
                        ' leaves at the _isPaused check in state 4.
                        Try

                            _rsiDevice.Connect()
                            Application.DoEvents()

                        Catch ex As Exception
                            'try once more

                            Dim result As DialogResult = MessageBox.Show("Failed to initialize the imager.", "Imager Error", MessageBoxButtons.OKCancel, MessageBoxIcon.Error)

                            Try

                                _rsiDevice.Reconnect()

                            Catch ex2 As Exception

                                Dim retryResult As DialogResult = MessageBox.Show("Failed to initialize the imager.", "Imager Error", MessageBoxButtons.OKCancel, MessageBoxIcon.Error)

                                Try

                                    _rsiDevice.Reconnect()

                                Catch ex3 As Exception
                                    _isPaused = True
                                    ActionButton.Text = "Failed to initialize the imager."

                                End Try
                            End Try

                        End Try

                    End If

                    ' Validate and EndEdit come before Fill so that pending edits in bound
                    ' controls are committed to the dataset first.
                    Dim isValid As Boolean = Me.Validate()

                    LabelsBindingSource.EndEdit()

                    Dim rowCount As Integer = ProfilesAdapter.Fill(LabelsDataSet.Profiles)

                    state += 1

                Case 3

                    IncrementFailedCount()

                    ' TryScanLabel has already moved the block buffer and _serialData on to the
                    ' next serial number for the label that passed.
                    ResultList.Items.Insert(0, "Starting Serial Number " & _serialData)

                    If My.Settings.UsePLC Then

                        Try

                            _rsiDevice.Trigger()
                            Application.DoEvents()

                        Catch ex As Exception
                            'try once more

                            Dim result As DialogResult = MessageBox.Show("Failed to initialize the imager.", "Imager Error", MessageBoxButtons.OKCancel, MessageBoxIcon.Error)

                            Try

                                _rsiDevice.Reconnect()

                            Catch ex2 As Exception

                                Dim retryResult As DialogResult = MessageBox.Show("Failed to initialize the imager.", "Imager Error", MessageBoxButtons.OKCancel, MessageBoxIcon.Error)

                                Try

                                    _rsiDevice.Reconnect()

                                Catch ex3 As Exception
                                    _isPaused = True
                                    ActionButton.Text = "Failed to initialize the imager."

                                End Try
                            End Try

                        End Try

                    End If

                    state += 1

                Case 4

                    ' Elapsed is a TimeSpan, shown as hh:mm:ss with fractional seconds, e.g.
                    ' 00:01:05.1234567.
                    CaptionLabel.Text = _batchStopwatch.Elapsed.ToString()

                    CountLabel.Text = _settings.ProgressText

                    LocaleLabel.Text = CStr(_settings.Processed)

                    ' When this is true the sub returns here, before the skip check and the delay.
                    If Not _settings.HasRemaining Then
                        _limitReached = True
                        WriteLabelFromProfile(New Object(), EventArgs.Empty)
                        Exit Sub
                    End If

                    state = 0

                    Me.Refresh()

                    ' Answering Yes clears the skip count and scanning goes on. No ends the loop
                    ' after this pass's delay.
                    If _settings.Skipped >= My.Settings.MaxSequential Then

                        If MessageBox.Show("Skipped labels: " & _settings.Skipped & ". Reset the counter?", "Skipped Labels", MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = DialogResult.Yes Then
                            _settings.ResetSkipped()

                        Else

                            WriteLabelFromProfile(New Object(), EventArgs.Empty)

                            _initDone = True

                        End If

                    End If

                    If _isPaused Then
                        _waitForm.Close()
                        Exit Sub
                    End If

                    ' The delay pumps messages so the form stays responsive. The deadline field is
                    ' shared with ScanForTag.
                    _lastUpdateTime = Date.Now.AddMilliseconds(_delayMs)
                    Do
                        Application.DoEvents()
                    Loop While Date.Now.CompareTo(_lastUpdateTime) <= 0

            End Select

            ' Pumping messages between states lets other handlers change flags such as _isPaused and
            ' _initDone.
            Application.DoEvents()
        Loop While Not _initDone

    End Sub

#End Region

End Class
