' Starts and stops a labelling batch from one button. When the button shows its start caption, the
' handler builds a LabelCounter from the selected profile row and the text boxes. It then picks a
' protocol status and per-type options from the profile's tag type, connecting a camera for some
' types, and configures one of two reader paths. After that it optionally connects an RSI device,
' creates the database manager, resets the run flags and controls, starts timing and finally calls
' RunInitStateMachine. Otherwise it stops timing, restores the controls, saves a log entry and
' reports a reached limit once. Results are left in form fields such as _settings, _tagData,
' _lockBlockIds and _delayMs, and any exception is logged and shown in ResultList instead of
' propagating.
Imports Singletons

Partial Public Class frmInitializeNEW
    Inherits Form

    ''' <summary>
    ''' The start/stop choice rests only on the button text. The start branch writes a new caption
    ''' to the button, and the stop branch writes back the same string this test compares against,
    ''' so the two branches alternate only while those strings stay matched.
    ''' </summary>
    Private Sub WriteLabelFromProfile(ByVal sender As Object, ByVal e As EventArgs) Handles ConfirmButton.Click
        ' Declared outside the inner Try so the Finally can see it. As a local it starts as
        ' Nothing, so if WaitFormFactory throws, the Finally skips the close.
        Dim waitForm As frmWait
        Dim profileRow As LabelsDBDataSet.ProfilesRow
        Dim dataFlag As Boolean
        Dim parts As String()
        Dim startBlock As UShort
        Dim fujitsuOptions As UHFGen2Options
        Dim isoStartBlock As UShort
        Dim isoOptions As UHFGen2Options
        Try
            If VbStringComparer.Invoke(ButtonTextReader.Invoke(ConfirmButton), EmbeddedStrings.ReadString(6552), EmbeddedData.ReadInt32(11736) <> 0) = EmbeddedData.ReadInt32(11740) Then
                ' This is a default for the flag that later selects ConfigureReader or
                ' ConfigureFeigReader. Two of the tag-type branches below assign it again.
                _isMercuryMode = EmbeddedData.ReadInt32(11744) <> 0
                waitForm = WaitFormFactory.Invoke(EmbeddedStrings.ReadString(8554), EmbeddedData.ReadDouble(11748))
                Try
                    ' Showing and then refreshing paints the wait form before the blocking setup
                    ' work runs on the UI thread.
                    ControlShower.Invoke(waitForm)
                    ControlRefresher.Invoke(waitForm)
                    ControlVisibilitySetter.Invoke(ImageBox, EmbeddedData.ReadInt32(11756) <> 0)
                    ' The image from any previous run is cleared. Some camera branches below set
                    ' ImageBox visibility again.
                    PictureBoxImageSetter.Invoke(ImageBox, Nothing)
                    ' The current item of LabelsBindingSource must be a DataRowView over a
                    ' ProfilesRow. If there is no current item or the row is of another type, a
                    ' cast throws and the outer Catch logs it.
                    profileRow = DirectCast(RowViewRowReader.Invoke(DirectCast(BindingCurrentReader.Invoke(LabelsBindingSource), DataRowView)), LabelsDBDataSet.ProfilesRow)
                    ' A new LabelCounter on every start, so no batch values carry over in
                    ' _settings from the previous run.
                    _settings = New LabelCounter()
                    _settings.Profile = ProfileRecordFactory.Invoke(profileRow)
                    ' The order and roll texts are taken as typed. Only the key text is validated.
                    _settings.OrderNum = TextBoxTextReader.Invoke(SearchTextBox)
                    _settings.RollNum = TextBoxTextReader.Invoke(NameTextBox)
                    ' The key text must pass this check before Limit is set. Otherwise the
                    ' start is abandoned, with _isMercuryMode and the image box already
                    ' changed above.
                    If NumericValueChecker.Invoke(TextBoxTextReader.Invoke(KeyTextBox)) Then
                        _settings.Limit = StringToIntegerConverter.Invoke(TextBoxTextReader.Invoke(KeyTextBox))
                    Else
                        Dim result As DialogResult = MessageBoxShower.Invoke(EmbeddedStrings.ReadString(9633), EmbeddedStrings.ReadString(9712), CType(EmbeddedData.ReadInt32(11760), MessageBoxButtons), CType(EmbeddedData.ReadInt32(11764), MessageBoxIcon))
                        Return
                    End If
                    _settings.SourceRollNum = TextBoxTextReader.Invoke(PathTextBox)
                    ' Each branch below compares this tag type against a stored string. Only the
                    ' first match runs, and an unmatched type falls through to the final Else.
                    Dim tagType As String = _settings.Profile.TagType
                    Dim separators As Char()
                    ' These two tag types get a status and nothing else: no options parsing and no
                    ' camera.
                    If VbStringComparer.Invoke(tagType, EmbeddedStrings.ReadString(8583), EmbeddedData.ReadInt32(11768) <> 0) = EmbeddedData.ReadInt32(11772) OrElse VbStringComparer.Invoke(tagType, EmbeddedStrings.ReadString(8592), EmbeddedData.ReadInt32(11776) <> 0) = EmbeddedData.ReadInt32(11780) Then
                        _settings.Status = CType(EmbeddedData.ReadInt32(11784), ProtocolTables.ProtocolCode)
                    Else
                        ' This tag type is refused with a message before any device is touched.
                        If VbStringComparer.Invoke(tagType, EmbeddedStrings.ReadString(8605), EmbeddedData.ReadInt32(11788) <> 0) = EmbeddedData.ReadInt32(11792) Then
                            Dim result As DialogResult = MessageBoxShower.Invoke(EmbeddedStrings.ReadString(8612), EmbeddedStrings.ReadString(8723), CType(EmbeddedData.ReadInt32(11796), MessageBoxButtons), CType(EmbeddedData.ReadInt32(11800), MessageBoxIcon))
                            Return
                        End If
                        If VbStringComparer.Invoke(tagType, EmbeddedStrings.ReadString(8756), EmbeddedData.ReadInt32(11804) <> 0) = EmbeddedData.ReadInt32(11808) Then
                            ' When the check on the profile field is true, _aspTag stays
                            ' Nothing, and the status below follows that.
                            _aspTag = Nothing
                            If Not EmptyStringChecker.Invoke(ProfileOptionsReader.Invoke(profileRow)) Then
                                _aspTag = LorratorOptionsParser.Invoke(ProfileOptionsReader.Invoke(profileRow))
                            End If
                            If _aspTag IsNot Nothing Then
                                _settings.Status = CType(EmbeddedData.ReadInt32(11812), ProtocolTables.ProtocolCode)
                            Else
                                _settings.Status = CType(EmbeddedData.ReadInt32(11816), ProtocolTables.ProtocolCode)
                            End If
                        ElseIf VbStringComparer.Invoke(tagType, EmbeddedStrings.ReadString(8773), EmbeddedData.ReadInt32(11820) <> 0) = EmbeddedData.ReadInt32(11824) Then
                            _settings.Status = CType(EmbeddedData.ReadInt32(11828), ProtocolTables.ProtocolCode)
                            ' The status is assigned before parsing. If the parse yields Nothing,
                            ' the handler returns with that status already in _settings.
                            _avedroDevice = AvedroOptionsParser.Invoke(ProfileOptionsReader.Invoke(profileRow))
                            If _avedroDevice Is Nothing Then
                                Dim result As DialogResult = MessageBoxShower.Invoke(EmbeddedStrings.ReadString(8800), EmbeddedStrings.ReadString(8927), CType(EmbeddedData.ReadInt32(11832), MessageBoxButtons), CType(EmbeddedData.ReadInt32(11836), MessageBoxIcon))
                                Return
                            End If
                        ElseIf VbStringComparer.Invoke(tagType, EmbeddedStrings.ReadString(8964), EmbeddedData.ReadInt32(11840) <> 0) = EmbeddedData.ReadInt32(11844) Then
                            _settings.Status = CType(EmbeddedData.ReadInt32(11848), ProtocolTables.ProtocolCode)
                            ' The options text goes through ZalbeNexTag.Parse, and a Nothing
                            ' result aborts the start with a message.
                            _zalbeNexTag = ZalbeNexTag.Parse(ProfileOptionsReader.Invoke(profileRow))
                            If _zalbeNexTag Is Nothing Then
                                Dim result As DialogResult = MessageBoxShower.Invoke(EmbeddedStrings.ReadString(8977), EmbeddedStrings.ReadString(8927), CType(EmbeddedData.ReadInt32(11852), MessageBoxButtons), CType(EmbeddedData.ReadInt32(11856), MessageBoxIcon))
                                Return
                            End If
                            If _zalbeNexTag.KindCode = EmbeddedData.ReadInt32(11860) Then
                                ' The profile's block data is attached as a note only when the
                                ' parsed kind code equals a stored value.
                                _zalbeNexTag.SetNote(ProfileBlockDataReader.Invoke(profileRow))
                            End If
                        ElseIf VbStringComparer.Invoke(tagType, EmbeddedStrings.ReadString(9104), EmbeddedData.ReadInt32(11864) <> 0) = EmbeddedData.ReadInt32(11868) Then
                            ControlVisibilitySetter.Invoke(ImageBox, EmbeddedData.ReadInt32(11872) <> 0)
                            _settings.Status = CType(EmbeddedData.ReadInt32(11876), ProtocolTables.ProtocolCode)
                            ' The options field is checked for null before being read as the
                            ' camera job name, because a missing job name makes the camera start
                            ' meaningless here.
                            If ProfileOptionsNullChecker.Invoke(profileRow) Then
                                Dim result As DialogResult = MessageBoxShower.Invoke(EmbeddedStrings.ReadString(9117), EmbeddedStrings.ReadString(8927), CType(EmbeddedData.ReadInt32(11880), MessageBoxButtons), CType(EmbeddedData.ReadInt32(11884), MessageBoxIcon))
                                Return
                            End If
                            _jobName = ProfileOptionsReader.Invoke(profileRow)
                            ' A camera that fails to connect aborts the start. Status and
                            ' _jobName stay as already set.
                            If Not ConnectCamera() Then
                                Dim result As DialogResult = MessageBoxShower.Invoke(EmbeddedStrings.ReadString(9244), EmbeddedStrings.ReadString(9317), CType(EmbeddedData.ReadInt32(11888), MessageBoxButtons), CType(EmbeddedData.ReadInt32(11892), MessageBoxIcon))
                                Return
                            End If
                        ElseIf VbStringComparer.Invoke(tagType, EmbeddedStrings.ReadString(13321), EmbeddedData.ReadInt32(11896) <> 0) = EmbeddedData.ReadInt32(11900) Then
                            ControlVisibilitySetter.Invoke(ImageBox, EmbeddedData.ReadInt32(11904) <> 0)
                            _settings.Status = CType(EmbeddedData.ReadInt32(11908), ProtocolTables.ProtocolCode)
                            ' This default survives unless the options split below produces the
                            ' expected part count and a numeric flag part.
                            dataFlag = EmbeddedData.ReadInt32(11912) <> 0
                            Dim optionsText As String = ProfileOptionsReader.Invoke(profileRow)
                            separators = New Char(EmbeddedData.ReadInt32(11916) - 1) {}
                            separators(EmbeddedData.ReadInt32(11920)) = ChrW(EmbeddedData.ReadInt32(11924))
                            ' The options text is split on a separator array whose size and
                            ' character are read from EmbeddedData.
                            parts = StringSplitter.Invoke(optionsText, separators)
                            ' Only a split with exactly the expected number of parts sets the
                            ' flag and port. Otherwise dataFlag keeps its default from above
                            ' and _labelCodeToolName keeps its previous value.
                            If parts.Length = EmbeddedData.ReadInt32(11928) Then
                                If NumericValueChecker.Invoke(parts(EmbeddedData.ReadInt32(11932))) Then
                                    ' The inner If turns the equality test into 1 or 0, and that
                                    ' result is compared with another stored number. So dataFlag
                                    ' is either the equality result or its inverse, depending on
                                    ' that number.
                                    dataFlag = If(CLng(StringToUIntegerConverter.Invoke(parts(EmbeddedData.ReadInt32(11936)))) = EmbeddedData.ReadInt32(11940), 1, 0) = EmbeddedData.ReadInt32(11944)
                                End If
                                _labelCodeToolName = parts(EmbeddedData.ReadInt32(11948))
                            End If
                            ' The HF tag data starts with no data, only the flag, and is created
                            ' before the camera connects. A failed connection therefore still
                            ' leaves this object in the field.
                            _currentTagDataHf = HfTagDataFactory.Invoke(Nothing, dataFlag)
                            If Not ConnectCamera() Then
                                Dim result As DialogResult = MessageBoxShower.Invoke(EmbeddedStrings.ReadString(9244), EmbeddedStrings.ReadString(9317), CType(EmbeddedData.ReadInt32(11952), MessageBoxButtons), CType(EmbeddedData.ReadInt32(11956), MessageBoxIcon))
                                Return
                            End If
                        ElseIf VbStringComparer.Invoke(tagType, EmbeddedStrings.ReadString(9358), EmbeddedData.ReadInt32(11960) <> 0) = EmbeddedData.ReadInt32(11964) Then
                            ' This branch sets the reader-path flag again and, unlike the
                            ' neighbouring branches, neither connects a camera nor changes
                            ' ImageBox.
                            _isMercuryMode = EmbeddedData.ReadInt32(11968) <> 0
                            _settings.Status = CType(EmbeddedData.ReadInt32(11972), ProtocolTables.ProtocolCode)
                            startBlock = CUShort(EmbeddedData.ReadInt32(11976))
                            fujitsuOptions = Gen2OptionsParser.Invoke(ProfileOptionsReader.Invoke(profileRow))
                            ' The start block depends only on whether the parsed options length
                            ' equals a stored number, and each outcome assigns its own stored
                            ' block number.
                            If fujitsuOptions.Length = EmbeddedData.ReadInt32(11980) Then
                                startBlock = CUShort(EmbeddedData.ReadInt32(11984))
                            Else
                                startBlock = CUShort(EmbeddedData.ReadInt32(11988))
                            End If
                            ' The tag data is built from the profile's block data starting at the
                            ' chosen block.
                            _tagData = TagDataFactory.Invoke(ProfileBlockDataReader.Invoke(profileRow), startBlock)
                        ElseIf VbStringComparer.Invoke(tagType, EmbeddedStrings.ReadString(13354), EmbeddedData.ReadInt32(11992) <> 0) = EmbeddedData.ReadInt32(11996) Then
                            ControlVisibilitySetter.Invoke(ImageBox, EmbeddedData.ReadInt32(12000) <> 0)
                            _isMercuryMode = EmbeddedData.ReadInt32(12004) <> 0
                            _settings.Status = CType(EmbeddedData.ReadInt32(12008), ProtocolTables.ProtocolCode)
                            isoStartBlock = CUShort(EmbeddedData.ReadInt32(12012))
                            isoOptions = Gen2OptionsParser.Invoke(ProfileOptionsReader.Invoke(profileRow))
                            If isoOptions.Length = EmbeddedData.ReadInt32(12016) Then
                                isoStartBlock = CUShort(EmbeddedData.ReadInt32(12020))
                            Else
                                isoStartBlock = CUShort(EmbeddedData.ReadInt32(12024))
                            End If
                            ' The options data string is kept as _sessionToken, and the tag data
                            ' starts empty, with ASCII handling taken from the parsed options.
                            _sessionToken = isoOptions.DataStr
                            _tagData = TagDataAsciiFactory.Invoke(Nothing, isoStartBlock, isoOptions.IsASCII)
                            If Not ConnectCamera() Then
                                Dim result As DialogResult = MessageBoxShower.Invoke(EmbeddedStrings.ReadString(9244), EmbeddedStrings.ReadString(9317), CType(EmbeddedData.ReadInt32(12028), MessageBoxButtons), CType(EmbeddedData.ReadInt32(12032), MessageBoxIcon))
                                Return
                            End If
                        Else
                            ' The fallback status for any tag type not matched above.
                            _settings.Status = CType(EmbeddedData.ReadInt32(12036), ProtocolTables.ProtocolCode)
                        End If
                    End If

                    ' For one status, a profile with non-empty lock blocks needs the user's
                    ' confirmation. Any answer other than the stored one aborts before a reader is
                    ' configured.
                    If CByte(_settings.Status) = EmbeddedData.ReadInt32(12040) Then
                        If Not ProfileLockBlocksNullChecker.Invoke(profileRow) Then
                            ' Comparing with "" and testing for inequality is a non-empty test.
                            ' The null check above comes first because a null field cannot be read
                            ' as a string.
                            If VbStringComparer.Invoke(ProfileLockBlocksReader.Invoke(profileRow), "", EmbeddedData.ReadInt32(12044) <> 0) <> EmbeddedData.ReadInt32(12048) Then
                                If CInt(MessageBoxShower.Invoke(EmbeddedStrings.ReadString(9412), EmbeddedStrings.ReadString(9596), CType(EmbeddedData.ReadInt32(12052), MessageBoxButtons), CType(EmbeddedData.ReadInt32(12056), MessageBoxIcon))) <> EmbeddedData.ReadInt32(12060) Then
                                    Return
                                End If
                            End If
                        End If
                    End If

                    If _isMercuryMode Then
                        ' CUShort throws OverflowException when ReadPower is negative or above
                        ' 65535, and the outer Catch handles it. In-range values are clamped next.
                        _readPower = CUShort(_settings.Profile.ReadPower)
                        ' A power below the stored lower bound is replaced with the stored floor,
                        ' and the next check does the same against the upper bound. For example,
                        ' with bounds L and H, any value under L becomes the floor and any value
                        ' over H becomes the ceiling.
                        If _readPower < EmbeddedData.ReadInt32(12064) Then
                            _readPower = CUShort(EmbeddedData.ReadInt32(12068))
                        End If
                        If _readPower > EmbeddedData.ReadInt32(12072) Then
                            _readPower = CUShort(EmbeddedData.ReadInt32(12076))
                        End If
                        ' A failed configuration returns quietly from here. The Finally still
                        ' closes the wait form, and RunInitStateMachine is not reached.
                        If Not ConfigureReader() Then
                            Return
                        End If
                    ElseIf Not ConfigureFeigReader() Then
                        Return
                    End If

                    ' The PLC setting is read again at the delay calculation. That calculation
                    ' relies on _rsiDevice having been connected under this same setting.
                    If UsePlcSettingReader.Invoke(CurrentSettingsReader.Invoke()) Then
                        ' A failed RSI connection aborts after the reader has already been
                        ' configured.
                        If Not ConnectRsiDevice() Then
                            Return
                        End If
                    End If

                    ' A new database manager is made on every start from the connection string in
                    ' the current settings, replacing any previous one.
                    _dbManager = DbManagerFactory.Invoke(ConnectionStringSettingReader.Invoke(CurrentSettingsReader.Invoke()))

                    ' The same non-empty lock-block test as above, but applied for every status,
                    ' not just one.
                    If Not ProfileLockBlocksNullChecker.Invoke(profileRow) AndAlso VbStringComparer.Invoke(ProfileLockBlocksReader.Invoke(profileRow), "", EmbeddedData.ReadInt32(12080) <> 0) <> EmbeddedData.ReadInt32(12084) Then
                        _lockBlocksEnabled = EmbeddedData.ReadInt32(12088) <> 0
                        Dim idText As String = ProfileLockBlocksReader.Invoke(profileRow)
                        separators = New Char(EmbeddedData.ReadInt32(12092) - 1) {}
                        separators(EmbeddedData.ReadInt32(12096)) = ChrW(EmbeddedData.ReadInt32(12100))
                        ' The ids are split on a separator read from EmbeddedData and kept for use
                        ' after this handler returns.
                        _lockBlockIds = StringSplitter.Invoke(idText, separators)
                        ' Here the start aborts when the answer equals the stored value, the
                        ' opposite sense of the earlier prompt. By this point the lock-block flag
                        ' and ids are already set.
                        If CInt(MessageBoxShower.Invoke(EmbeddedStrings.ReadString(9753), EmbeddedStrings.ReadString(10073), CType(EmbeddedData.ReadInt32(12104), MessageBoxButtons), CType(EmbeddedData.ReadInt32(12108), MessageBoxIcon))) = EmbeddedData.ReadInt32(12112) Then
                            Return
                        End If
                    Else
                        ' Without lock blocks only the flag changes, and _lockBlockIds keeps
                        ' whatever a previous start left in it.
                        _lockBlocksEnabled = EmbeddedData.ReadInt32(12116) <> 0
                    End If

                    If UsePlcSettingReader.Invoke(CurrentSettingsReader.Invoke()) Then
                        ' The delay is label length over a stored divisor, divided by feed time
                        ' over another stored divisor, scaled by a stored factor plus a stored
                        ' offset, then rounded. For example, with length Len, feed time T and
                        ' stored numbers a, b, c and d, the result is round((Len/a)/(T/b)*c + d).
                        _delayMs = CInt(NumberRounder.Invoke(DeviceLabelLengthReader.Invoke(_rsiDevice) / EmbeddedData.ReadDouble(12120) / (DeviceLabelFeedTimeReader.Invoke(_rsiDevice) / EmbeddedData.ReadDouble(12128)) * EmbeddedData.ReadDouble(12136) + EmbeddedData.ReadDouble(12144)))
                    Else
                        ' Without the PLC, the fixed tag-advance time from the settings is used
                        ' instead of a device-derived one.
                        _delayMs = DefaultTagAdvanceTimeSettingReader.Invoke(CurrentSettingsReader.Invoke())
                    End If

                    ' When every data byte is constant, ConstantBytes equals DataLength, and one
                    ' stored value decides _isDataRequired. Any other profile gets the second
                    ' stored value.
                    If _settings.Profile.ConstantBytes = _settings.Profile.DataLength Then
                        _isDataRequired = EmbeddedData.ReadInt32(12152) <> 0
                    Else
                        _isDataRequired = EmbeddedData.ReadInt32(12156) <> 0
                    End If

                    _blockBuffer = ConfigPayload
                    ' The same payload is kept as text, each byte formatted and joined with a
                    ' stored separator string.
                    _serialData = NorthernApex.Utility.ArrayEx.AsString(Of Byte)(_blockBuffer, EmbeddedStrings.ReadString(10124), "")
                    ControlEnabledSetter.Invoke(LanguageComboBox, EmbeddedData.ReadInt32(12160) <> 0)
                    ControlEnabledSetter.Invoke(ActionButton, EmbeddedData.ReadInt32(12164) <> 0)
                    ' The button now carries the caption that fails the start test, so the next
                    ' click takes the stop branch.
                    ButtonTextSetter.Invoke(ConfirmButton, EmbeddedStrings.ReadString(10129))
                    LabelTextSetter.Invoke(RowsLabel, EmbeddedStrings.ReadString(2510))
                    LabelTextSetter.Invoke(SummaryLabel, EmbeddedStrings.ReadString(2510))
                    LabelTextSetter.Invoke(CountLabel, EmbeddedStrings.ReadString(10138))
                    LabelTextSetter.Invoke(CaptionLabel, EmbeddedStrings.ReadString(7836))
                    ListBoxItemsClearer.Invoke(ListBoxItemsReader.Invoke(ResultList))
                    ' Reset on every start. The stop branch reports only while _limitReached
                    ' is true, and then clears it.
                    _limitReached = EmbeddedData.ReadInt32(12168) <> 0
                    ' The run flags are reset together before the timers start, so the first timer
                    ' tick sees a fresh state.
                    _initDone = EmbeddedData.ReadInt32(12172) <> 0
                    _isPaused = EmbeddedData.ReadInt32(12176) <> 0
                    ControlEnabledSetter.Invoke(SidePanel, EmbeddedData.ReadInt32(12180) <> 0)
                    _pendingLabel = Nothing
                    ' A fresh stopwatch for each batch. The stop branch reads it from this field.
                    _batchStopwatch = StopwatchFactory.Invoke()
                    StopwatchStarter.Invoke(_batchStopwatch)
                    RefreshTimer.Start()
                    Dim focused As Boolean = ControlFocuser.Invoke(ActionButton)
                Finally
                    ' The Finally runs on every exit from the inner Try, including each early
                    ' Return, so the wait form never stays open.
                    If waitForm IsNot Nothing Then
                        FormCloser.Invoke(waitForm)
                    End If
                End Try
                ' Reached only when the setup block ran to its end. Each early Return leaves the
                ' whole Sub, so it skips this call. The call comes after the wait form has closed.
                RunInitStateMachine()
            Else
                ' The stop branch halts timing and the refresh timer first, then re-enables the
                ' controls and restores the start caption before saving the log entry.
                StopwatchStopper.Invoke(_batchStopwatch)
                RefreshTimer.Stop()
                ControlEnabledSetter.Invoke(SidePanel, EmbeddedData.ReadInt32(12184) <> 0)
                ButtonTextSetter.Invoke(ActionButton, EmbeddedStrings.ReadString(7460))
                _isPaused = EmbeddedData.ReadInt32(12188) <> 0
                ControlEnabledSetter.Invoke(LanguageComboBox, EmbeddedData.ReadInt32(12192) <> 0)
                ButtonTextSetter.Invoke(ConfirmButton, EmbeddedStrings.ReadString(6552))
                ControlEnabledSetter.Invoke(ActionButton, EmbeddedData.ReadInt32(12196) <> 0)
                SaveLogEntry()
                ' The limit message is shown at most once per stop, because the flag is cleared
                ' before the box is shown.
                If _limitReached Then
                    _limitReached = EmbeddedData.ReadInt32(12200) <> 0
                    MessageBoxShower.Invoke(EmbeddedStrings.ReadString(10143), EmbeddedStrings.ReadString(10204), CType(EmbeddedData.ReadInt32(12204), MessageBoxButtons), CType(EmbeddedData.ReadInt32(12208), MessageBoxIcon))
                End If
            End If
        Catch ex As Exception
            ' The log level, format and argument count all come from EmbeddedData. The exception
            ' message fills the argument slot at a stored index.
            Dim level As Integer = EmbeddedData.ReadInt32(12212)
            Dim format As String = EmbeddedStrings.ReadString(13387)
            Dim args As Object() = New Object(EmbeddedData.ReadInt32(12216) - 1) {}
            args(EmbeddedData.ReadInt32(12220)) = ExceptionMessageReader.Invoke(ex)
            LeveledMessageLogger.Invoke(CType(level, NorthernApex.Logger.LogLevel), format, args)
            ' The error text is also inserted into ResultList at a stored position, so the user
            ' sees it without checking the log.
            ListBoxItemInserter.Invoke(ListBoxItemsReader.Invoke(ResultList), EmbeddedData.ReadInt32(12224), TwoStringConcatenator.Invoke(EmbeddedStrings.ReadString(13474), ExceptionMessageReader.Invoke(ex)))
        End Try
    End Sub

End Class
