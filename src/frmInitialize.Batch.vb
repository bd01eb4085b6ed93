' Handles CancelButton clicks as a start/stop toggle for a batch run, using the button's own text
' to decide which path runs. On the start path it takes the current profile row and picks a
' protocol state and per-category settings from its tag type. It then connects the RFID reader
' through ConnectTM or ConnectFeig, and optionally the RSI device and a vision system. Finally it
' resets counters, labels and a stopwatch and calls RunReadLoop. On the stop path it stops the
' stopwatch, re-enables controls, restores the button text and saves a log entry, and settings are
' left in form fields instead of being passed as arguments.
Imports NorthernApex.RFID.ThingMagic
Imports Cognex.InSight
Imports NorthernApex
Imports System.Security.Cryptography
Imports System.Data.SqlClient
Imports Microsoft.Reporting.WinForms
Imports Singletons

Partial Public Class frmInitialize
    Inherits Form

    ''' <summary>
    ''' Runs on every CancelButton click. Both paths sit inside one Try, so a failure on either one
    ''' ends up in the Catch at the bottom.
    ''' </summary>
    Private Sub PrintLabels(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancelButton.Click
        Dim msgText As String = ""
        Try
            ' The start path later sets the button to a different text, and the stop path sets
            ' this compared string back, so consecutive clicks alternate between the two paths.
            If VbStringComparer.Invoke(ButtonTextReader.Invoke(CancelButton), EmbeddedStrings.ReadString(6552), EmbeddedData.ReadInt32(7840) <> 0) = EmbeddedData.ReadInt32(7844) Then
                ' Reset to one embedded value on each start. Only the two Gen2 branches below
                ' overwrite it, and it later chooses between ConnectTM and ConnectFeig.
                _isMercuryMode = EmbeddedData.ReadInt32(7848) <> 0
                ' The wait form is disposed when the Using block ends, including on every Exit Sub
                ' inside it, so it is gone before RunReadLoop runs.
                Using waitForm As frmWait = WaitFormFactory.Invoke(EmbeddedStrings.ReadString(8554), EmbeddedData.ReadDouble(7852))
                    ControlShower.Invoke(waitForm)
                    ControlRefresher.Invoke(waitForm)

                    ' The profile is the row ProfilesBindingSource currently points at. Each
                    ' DirectCast throws if the object is of another type, which lands in the
                    ' Catch.
                    Dim profile As LabelsDBDataSet.ProfilesRow = DirectCast(RowViewRowReader.Invoke(DirectCast(BindingCurrentReader.Invoke(ProfilesBindingSource), DataRowView)), LabelsDBDataSet.ProfilesRow)
                    ' The tag-type text selects exactly one branch of the chain below. Each
                    ' comparison uses the same comparer with its own embedded case flag and
                    ' expected result.
                    Dim category As String = ProfileTagTypeReader.Invoke(profile)

                    ' Two category values share this branch, and it only sets the protocol state.
                    If VbStringComparer.Invoke(category, EmbeddedStrings.ReadString(8583), EmbeddedData.ReadInt32(7860) <> 0) = EmbeddedData.ReadInt32(7864) OrElse VbStringComparer.Invoke(category, EmbeddedStrings.ReadString(8592), EmbeddedData.ReadInt32(7868) <> 0) = EmbeddedData.ReadInt32(7872) Then
                        _currentState = CType(EmbeddedData.ReadInt32(7876), ProtocolTables.ProtocolCode)
                    ElseIf VbStringComparer.Invoke(category, EmbeddedStrings.ReadString(8605), EmbeddedData.ReadInt32(7880) <> 0) = EmbeddedData.ReadInt32(7884) Then
                        ' This category is refused outright: a message is shown and nothing is
                        ' connected.
                        MessageBoxShower.Invoke(EmbeddedStrings.ReadString(8612), EmbeddedStrings.ReadString(8723), CType(EmbeddedData.ReadInt32(7888), MessageBoxButtons), CType(EmbeddedData.ReadInt32(7892), MessageBoxIcon))
                        Exit Sub
                    ElseIf VbStringComparer.Invoke(category, EmbeddedStrings.ReadString(8756), EmbeddedData.ReadInt32(7896) <> 0) = EmbeddedData.ReadInt32(7900) Then
                        ' Cleared first so that a tag parsed on an earlier start is not reused
                        ' when the options are empty now.
                        _aspTag = Nothing
                        If Not EmptyStringChecker.Invoke(ProfileOptionsReader.Invoke(profile)) Then
                            _aspTag = LorratorOptionsParser.Invoke(ProfileOptionsReader.Invoke(profile))
                        End If
                        ' The state chosen here depends on whether a tag was parsed on this start.
                        If _aspTag IsNot Nothing Then
                            _currentState = CType(EmbeddedData.ReadInt32(7904), ProtocolTables.ProtocolCode)
                        Else
                            _currentState = CType(EmbeddedData.ReadInt32(7908), ProtocolTables.ProtocolCode)
                        End If
                    ElseIf VbStringComparer.Invoke(category, EmbeddedStrings.ReadString(8773), EmbeddedData.ReadInt32(7912) <> 0) = EmbeddedData.ReadInt32(7916) Then
                        ' The state is set before parsing, so when the parse returns Nothing the
                        ' method exits with _currentState already changed and no device connected.
                        _currentState = CType(EmbeddedData.ReadInt32(7920), ProtocolTables.ProtocolCode)
                        _avedroDevice = AvedroOptionsParser.Invoke(ProfileOptionsReader.Invoke(profile))
                        If _avedroDevice Is Nothing Then
                            Dim objResult As DialogResult = MessageBoxShower.Invoke(EmbeddedStrings.ReadString(8800), EmbeddedStrings.ReadString(8927), CType(EmbeddedData.ReadInt32(7924), MessageBoxButtons), CType(EmbeddedData.ReadInt32(7928), MessageBoxIcon))
                            Exit Sub
                        End If
                    ElseIf VbStringComparer.Invoke(category, EmbeddedStrings.ReadString(8964), EmbeddedData.ReadInt32(7932) <> 0) = EmbeddedData.ReadInt32(7936) Then
                        _currentState = CType(EmbeddedData.ReadInt32(7940), ProtocolTables.ProtocolCode)
                        _zalbeNexTag = ZalbeNexTag.Parse(ProfileOptionsReader.Invoke(profile))
                        If _zalbeNexTag Is Nothing Then
                            Dim objResult As DialogResult = MessageBoxShower.Invoke(EmbeddedStrings.ReadString(8977), EmbeddedStrings.ReadString(8927), CType(EmbeddedData.ReadInt32(7944), MessageBoxButtons), CType(EmbeddedData.ReadInt32(7948), MessageBoxIcon))
                            Exit Sub
                        End If
                    ElseIf VbStringComparer.Invoke(category, EmbeddedStrings.ReadString(9104), EmbeddedData.ReadInt32(7952) <> 0) = EmbeddedData.ReadInt32(7956) Then
                        _currentState = CType(EmbeddedData.ReadInt32(7960), ProtocolTables.ProtocolCode)
                        ' The options must be present here because they become _jobName.
                        If ProfileOptionsNullChecker.Invoke(profile) Then
                            MessageBoxShower.Invoke(EmbeddedStrings.ReadString(9117), EmbeddedStrings.ReadString(8927), CType(EmbeddedData.ReadInt32(7964), MessageBoxButtons), CType(EmbeddedData.ReadInt32(7968), MessageBoxIcon))
                            Exit Sub
                        End If
                        _jobName = ProfileOptionsReader.Invoke(profile)
                        ' The vision connection comes before the RFID reader, so a failure here
                        ' stops setup before ConnectTM or ConnectFeig is tried.
                        If Not ConnectVision() Then
                            Dim objResult As DialogResult = MessageBoxShower.Invoke(EmbeddedStrings.ReadString(9244), EmbeddedStrings.ReadString(9317), CType(EmbeddedData.ReadInt32(7972), MessageBoxButtons), CType(EmbeddedData.ReadInt32(7976), MessageBoxIcon))
                            Exit Sub
                        End If
                    ElseIf VbStringComparer.Invoke(category, EmbeddedStrings.ReadString(9358), EmbeddedData.ReadInt32(7980) <> 0) = EmbeddedData.ReadInt32(7984) Then
                        _isMercuryMode = EmbeddedData.ReadInt32(7988) <> 0
                        _currentState = CType(EmbeddedData.ReadInt32(7992), ProtocolTables.ProtocolCode)
                        ' The word count passed to TagDataFactory depends only on whether the
                        ' parsed Gen2 options have one particular length.
                        Dim wordCount As UShort = CUShort(EmbeddedData.ReadInt32(7996))
                        Dim options As UHFGen2Options = Gen2OptionsParser.Invoke(ProfileOptionsReader.Invoke(profile))
                        If options.Length = EmbeddedData.ReadInt32(8000) Then
                            wordCount = CUShort(EmbeddedData.ReadInt32(8004))
                        Else
                            wordCount = CUShort(EmbeddedData.ReadInt32(8008))
                        End If
                        ' This Gen2 variant seeds the tag data with the profile's block data.
                        _tagData = TagDataFactory.Invoke(ProfileBlockDataReader.Invoke(profile), wordCount)
                    ElseIf VbStringComparer.Invoke(category, EmbeddedStrings.ReadString(9375), EmbeddedData.ReadInt32(8012) <> 0) = EmbeddedData.ReadInt32(8016) Then
                        _isMercuryMode = EmbeddedData.ReadInt32(8020) <> 0
                        _currentState = CType(EmbeddedData.ReadInt32(8024), ProtocolTables.ProtocolCode)
                        Dim wordCount As UShort = CUShort(EmbeddedData.ReadInt32(8028))
                        Dim options As UHFGen2Options = Gen2OptionsParser.Invoke(ProfileOptionsReader.Invoke(profile))
                        If options.Length = EmbeddedData.ReadInt32(8032) Then
                            wordCount = CUShort(EmbeddedData.ReadInt32(8036))
                        Else
                            wordCount = CUShort(EmbeddedData.ReadInt32(8040))
                        End If
                        ' Unlike the branch above, tag data starts from Nothing rather than the
                        ' profile block data, and a vision connection is also required.
                        _tagData = TagDataFactory.Invoke(Nothing, wordCount)
                        If Not ConnectVision() Then
                            MessageBoxShower.Invoke(EmbeddedStrings.ReadString(9244), EmbeddedStrings.ReadString(9317), CType(EmbeddedData.ReadInt32(8044), MessageBoxButtons), CType(EmbeddedData.ReadInt32(8048), MessageBoxIcon))
                            Exit Sub
                        End If
                    Else
                        ' Any category matching none of the branches above falls back to a default
                        ' protocol state.
                        _currentState = CType(EmbeddedData.ReadInt32(8052), ProtocolTables.ProtocolCode)
                    End If

                    ' This first lock-block confirmation applies only to one protocol state with
                    ' lock-block text present. Any answer other than the expected one aborts
                    ' before any reader is connected.
                    If _currentState = EmbeddedData.ReadInt32(8056) AndAlso Not ProfileLockBlocksNullChecker.Invoke(profile) Then
                        If VbStringComparer.Invoke(ProfileLockBlocksReader.Invoke(profile), "", EmbeddedData.ReadInt32(8060) <> 0) <> EmbeddedData.ReadInt32(8064) Then
                            If MessageBoxShower.Invoke(EmbeddedStrings.ReadString(9412), EmbeddedStrings.ReadString(9596), CType(EmbeddedData.ReadInt32(8068), MessageBoxButtons), CType(EmbeddedData.ReadInt32(8072), MessageBoxIcon)) <> EmbeddedData.ReadInt32(8076) Then
                                Exit Sub
                            End If
                        End If
                    End If

                    If _isMercuryMode Then
                        ' The profile's read power is clamped into a fixed range before connecting, so
                        ' out-of-range settings still reach ConnectTM with a bounded
                        ' value.
                        _readPower = CUShort(ProfileReadPowerReader.Invoke(profile))
                        ' CUShort runs before these bounds checks, so a stored power outside the
                        ' UShort range throws into the Catch instead of being clamped. A value
                        ' below the lower limit is replaced by one embedded value, a value above
                        ' the upper limit by another, and anything in between is kept as read.
                        If _readPower < EmbeddedData.ReadInt32(8080) Then
                            _readPower = CUShort(EmbeddedData.ReadInt32(8084))
                        End If
                        If _readPower > EmbeddedData.ReadInt32(8088) Then
                            _readPower = CUShort(EmbeddedData.ReadInt32(8092))
                        End If
                        ' ConnectTM and ConnectFeig signal failure by returning False, and setup
                        ' then stops with no message from this method.
                        If Not ConnectTM() Then
                            Exit Sub
                        End If
                    ElseIf Not ConnectFeig() Then
                        Exit Sub
                    End If

                    ' The RSI device is connected only when the current settings enable PLC use.
                    If UsePlcSettingReader.Invoke(CurrentSettingsReader.Invoke()) AndAlso Not ConnectRSID() Then
                        Exit Sub
                    End If

                    ' The DescriptionBox text must be numeric; it becomes _maxReads, and otherwise
                    ' a message is shown and setup stops.
                    If NumericValueChecker.Invoke(TextBoxTextReader.Invoke(DescriptionBox)) Then
                        _maxReads = StringToIntegerConverter.Invoke(TextBoxTextReader.Invoke(DescriptionBox))
                    Else
                        Dim objResult As DialogResult = MessageBoxShower.Invoke(EmbeddedStrings.ReadString(9633), EmbeddedStrings.ReadString(9712), CType(EmbeddedData.ReadInt32(8096), MessageBoxButtons), CType(EmbeddedData.ReadInt32(8100), MessageBoxIcon))
                        Exit Sub
                    End If

                    _profileName = ProfileNameReader.Invoke(profile)
                    ' A new database manager is created on each start from the connection string
                    ' in the current settings.
                    _database = DbManagerFactory.Invoke(ConnectionStringSettingReader.Invoke(CurrentSettingsReader.Invoke()))

                    If Not ProfileLockBlocksNullChecker.Invoke(profile) AndAlso VbStringComparer.Invoke(ProfileLockBlocksReader.Invoke(profile), "", EmbeddedData.ReadInt32(8104) <> 0) <> EmbeddedData.ReadInt32(8108) Then
                        _lockBlocksEnabled = EmbeddedData.ReadInt32(8112) <> 0
                        ' The separator array is sized by an embedded count with one slot filled
                        ' by a single character, and the lock-block text is split on it into
                        ' _lockBlockIds.
                        Dim separators As Char() = New Char(EmbeddedData.ReadInt32(8116) - 1) {}
                        separators(EmbeddedData.ReadInt32(8120)) = ChrW(EmbeddedData.ReadInt32(8124))
                        Me._lockBlockIds = StringSplitter.Invoke(ProfileLockBlocksReader.Invoke(profile), separators)
                        ' In this second confirmation one specific answer aborts, whereas the
                        ' earlier one aborts on anything but its expected answer.
                        If MessageBoxShower.Invoke(EmbeddedStrings.ReadString(9753), EmbeddedStrings.ReadString(10073), CType(EmbeddedData.ReadInt32(8128), MessageBoxButtons), CType(EmbeddedData.ReadInt32(8132), MessageBoxIcon)) = EmbeddedData.ReadInt32(8136) Then
                            Exit Sub
                        End If
                    Else
                        _lockBlocksEnabled = EmbeddedData.ReadInt32(8140) <> 0
                    End If

                    _readTimeout = ProfileScanTimeoutReader.Invoke(profile)
                    _scanRetries = ProfileScanRetriesReader.Invoke(profile)
                    ' In this branch the delay is the label length over the feed time, each
                    ' divided by its own embedded scale, times a factor plus an offset, rounded to
                    ' an integer.
                    If UsePlcSettingReader.Invoke(CurrentSettingsReader.Invoke()) Then
                        ' Uses values from the RSI device, so this branch needs the
                        ' ConnectRSID call above to have succeeded. Both places test the same
                        ' setting.
                        _delayMs = CInt(NumberRounder.Invoke(DeviceLabelLengthReader.Invoke(_rsiDevice) / EmbeddedData.ReadDouble(8144) / (DeviceLabelFeedTimeReader.Invoke(_rsiDevice) / EmbeddedData.ReadDouble(8152)) * EmbeddedData.ReadDouble(8160) + EmbeddedData.ReadDouble(8168)))
                    Else
                        ' Without the PLC, the delay is the fixed tag-advance time from the
                        ' settings.
                        _delayMs = DefaultTagAdvanceTimeSettingReader.Invoke(CurrentSettingsReader.Invoke())
                    End If
                    _blockCount = ProfileDataLengthReader.Invoke(profile)
                    _dataOffset = ProfileConstantBytesReader.Invoke(profile)
                    ' The flag separates the case where the constant-byte count equals the data
                    ' length from every other case.
                    If _dataOffset = _blockCount Then
                        _isDataRequired = EmbeddedData.ReadInt32(8176) <> 0
                    Else
                        _isDataRequired = EmbeddedData.ReadInt32(8180) <> 0
                    End If
                    ' _serialData is the text form of the same bytes, built by ArrayEx.AsString
                    ' with an embedded separator.
                    _expectedBuffer = InputBytes
                    _serialData = NorthernApex.Utility.ArrayEx.AsString(Of Byte)(_expectedBuffer, EmbeddedStrings.ReadString(10124), "")

                    ' Controls are switched and the button relabelled here, which is what sends
                    ' the next click down the stop path.
                    ControlEnabledSetter.Invoke(CategoryBox, EmbeddedData.ReadInt32(8184) <> 0)
                    ControlEnabledSetter.Invoke(ActionButton, EmbeddedData.ReadInt32(8188) <> 0)
                    ButtonTextSetter.Invoke(CancelButton, EmbeddedStrings.ReadString(10129))
                    ' Every counter and status label is reset so that nothing from the previous
                    ' batch shows in this one.
                    _retryCount = EmbeddedData.ReadInt32(8192)
                    _readCount = EmbeddedData.ReadInt32(8196)
                    _failedCount = EmbeddedData.ReadInt32(8200)
                    LabelTextSetter.Invoke(MessageLabel, EmbeddedStrings.ReadString(2510))
                    _passedCount = EmbeddedData.ReadInt32(8204)
                    LabelTextSetter.Invoke(ProgressLabel, EmbeddedStrings.ReadString(2510))
                    LabelTextSetter.Invoke(AverageLabel, EmbeddedStrings.ReadString(10138))
                    LabelTextSetter.Invoke(ElapsedLabel, EmbeddedStrings.ReadString(7836))
                    ListBoxItemsClearer.Invoke(ListBoxItemsReader.Invoke(LabelList))
                    _limitReached = EmbeddedData.ReadInt32(8208) <> 0
                    _errorShown = EmbeddedData.ReadInt32(8212) <> 0
                    _isPaused = EmbeddedData.ReadInt32(8216) <> 0
                    ControlEnabledSetter.Invoke(PreviewPanel, EmbeddedData.ReadInt32(8220) <> 0)
                    ' Cleared so that no expected EPC from a previous batch remains.
                    _expectedEpc = Nothing
                    ' A fresh stopwatch is created for each batch, and the stop path stops this
                    ' same instance.
                    _batchStopwatch = StopwatchFactory.Invoke()
                    StopwatchStarter.Invoke(_batchStopwatch)
                    Dim focused As Boolean = ControlFocuser.Invoke(ActionButton)
                End Using
                ' Runs after the wait form has been disposed, and the method then returns without
                ' reaching the stop-path code below.
                RunReadLoop()
                Exit Sub
            End If

            ' Stop path, reached only when the button text did not match the compared string.
            StopwatchStopper.Invoke(_batchStopwatch)
            ControlEnabledSetter.Invoke(PreviewPanel, EmbeddedData.ReadInt32(8224) <> 0)
            ButtonTextSetter.Invoke(ActionButton, EmbeddedStrings.ReadString(7460))
            _isPaused = EmbeddedData.ReadInt32(8228) <> 0
            ControlEnabledSetter.Invoke(CategoryBox, EmbeddedData.ReadInt32(8232) <> 0)
            ' Restoring the text that the top comparison checks makes the next click start a new
            ' batch.
            ButtonTextSetter.Invoke(CancelButton, EmbeddedStrings.ReadString(6552))
            ControlEnabledSetter.Invoke(ActionButton, EmbeddedData.ReadInt32(8236) <> 0)
            ' The log entry is saved on every stop, after the controls are reset.
            SaveLogEntry()
            ' _limitReached is cleared before the message is shown, so the notice appears once per
            ' batch that hit the limit.
            If _limitReached Then
                _limitReached = EmbeddedData.ReadInt32(8240) <> 0
                Dim objResult As DialogResult = MessageBoxShower.Invoke(EmbeddedStrings.ReadString(10143), EmbeddedStrings.ReadString(10204), CType(EmbeddedData.ReadInt32(8244), MessageBoxButtons), CType(EmbeddedData.ReadInt32(8248), MessageBoxIcon))
            End If

        Catch ex As Exception
            ' Exceptions from either path are logged with the exception, and the message is also
            ' put at the top of LabelList.
            Logger.Log(Logger.LogLevel.Error, "Starting or stopping the batch failed: {0}", ex)
            LabelList.Items.Insert(0, ex.Message)
        End Try
    End Sub
End Class
