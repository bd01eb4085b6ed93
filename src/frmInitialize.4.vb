Imports NorthernApex.RFID.ThingMagic
Imports Cognex.InSight
Imports NorthernApex
Imports System.Security.Cryptography
Imports System.Data.SqlClient
Imports Microsoft.Reporting.WinForms
Imports Singletons

Partial Public Class frmInitialize
    Inherits Form

    Private Sub PrintLabels(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancelButton.Click
        Dim msgText As String = ""
        Try
            ' The cancel button's caption doubles as the batch state. It is compared with the same
            ' text written back at the end of the stop path, so changing one of the two captions
            ' without the other breaks the start/stop toggle.
            If SingletonHolder089.Invoke(InstanceHolder007.InvokeOn(CancelButton), EmbeddedStrings.ReadString(6552), EmbeddedData.ReadInt32(7840) <> 0) = EmbeddedData.ReadInt32(7844) Then
                ' Reset before the category checks because only some branches set this flag, and
                ' the reader connection below depends on it. Without the reset, a previous batch's
                ' mode would carry over.
                _isMercuryMode = EmbeddedData.ReadInt32(7848) <> 0
                Using waitForm As frmWait = SingletonHolder1493.Invoke(EmbeddedStrings.ReadString(8554), EmbeddedData.ReadDouble(7852))
                    Holder001.InvokeOn(waitForm)
                    SingletonHolder1362.InvokeOn(waitForm)

                    Dim profile As LabelsDBDataSet.ProfilesRow = DirectCast(StaticHolder053.InvokeOn(DirectCast(StaticHolder052.InvokeOn(ProfilesBindingSource), DataRowView)), LabelsDBDataSet.ProfilesRow)
                    Dim category As String = Holder089.InvokeOn(profile)

                    If SingletonHolder089.Invoke(category, EmbeddedStrings.ReadString(8583), EmbeddedData.ReadInt32(7860) <> 0) = EmbeddedData.ReadInt32(7864) OrElse SingletonHolder089.Invoke(category, EmbeddedStrings.ReadString(8592), EmbeddedData.ReadInt32(7868) <> 0) = EmbeddedData.ReadInt32(7872) Then
                        _currentState = CType(EmbeddedData.ReadInt32(7876), ProtocolTables.ProtocolCode)
                    ElseIf SingletonHolder089.Invoke(category, EmbeddedStrings.ReadString(8605), EmbeddedData.ReadInt32(7880) <> 0) = EmbeddedData.ReadInt32(7884) Then
                        SingletonHolder071.Invoke(EmbeddedStrings.ReadString(8612), EmbeddedStrings.ReadString(8723), CType(EmbeddedData.ReadInt32(7888), MessageBoxButtons), CType(EmbeddedData.ReadInt32(7892), MessageBoxIcon))
                        Exit Sub
                    ElseIf SingletonHolder089.Invoke(category, EmbeddedStrings.ReadString(8756), EmbeddedData.ReadInt32(7896) <> 0) = EmbeddedData.ReadInt32(7900) Then
                        _aspTag = Nothing
                        If Not Holder054.Invoke(SingletonHolder0333.InvokeOn(profile)) Then
                            _aspTag = SingletonHolder0833.Invoke(SingletonHolder0333.InvokeOn(profile))
                        End If
                        ' The state chosen here depends on whether a tag was parsed on this start.
                        If _aspTag IsNot Nothing Then
                            _currentState = CType(EmbeddedData.ReadInt32(7904), ProtocolTables.ProtocolCode)
                        Else
                            _currentState = CType(EmbeddedData.ReadInt32(7908), ProtocolTables.ProtocolCode)
                        End If
                    ElseIf SingletonHolder089.Invoke(category, EmbeddedStrings.ReadString(8773), EmbeddedData.ReadInt32(7912) <> 0) = EmbeddedData.ReadInt32(7916) Then
                        _currentState = CType(EmbeddedData.ReadInt32(7920), ProtocolTables.ProtocolCode)
                        _avedroDevice = SingletonHolder1223.Invoke(SingletonHolder0333.InvokeOn(profile))
                        If _avedroDevice Is Nothing Then
                            Dim objResult As DialogResult = SingletonHolder071.Invoke(EmbeddedStrings.ReadString(8800), EmbeddedStrings.ReadString(8927), CType(EmbeddedData.ReadInt32(7924), MessageBoxButtons), CType(EmbeddedData.ReadInt32(7928), MessageBoxIcon))
                            Exit Sub
                        End If
                    ElseIf SingletonHolder089.Invoke(category, EmbeddedStrings.ReadString(8964), EmbeddedData.ReadInt32(7932) <> 0) = EmbeddedData.ReadInt32(7936) Then
                        _currentState = CType(EmbeddedData.ReadInt32(7940), ProtocolTables.ProtocolCode)
                        _fallbackSource = TagData2.Parse(SingletonHolder0333.InvokeOn(profile))
                        If _fallbackSource Is Nothing Then
                            Dim objResult As DialogResult = SingletonHolder071.Invoke(EmbeddedStrings.ReadString(8977), EmbeddedStrings.ReadString(8927), CType(EmbeddedData.ReadInt32(7944), MessageBoxButtons), CType(EmbeddedData.ReadInt32(7948), MessageBoxIcon))
                            Exit Sub
                        End If
                    ElseIf SingletonHolder089.Invoke(category, EmbeddedStrings.ReadString(9104), EmbeddedData.ReadInt32(7952) <> 0) = EmbeddedData.ReadInt32(7956) Then
                        _currentState = CType(EmbeddedData.ReadInt32(7960), ProtocolTables.ProtocolCode)
                        If Holder071.InvokeOn(profile) Then
                            SingletonHolder071.Invoke(EmbeddedStrings.ReadString(9117), EmbeddedStrings.ReadString(8927), CType(EmbeddedData.ReadInt32(7964), MessageBoxButtons), CType(EmbeddedData.ReadInt32(7968), MessageBoxIcon))
                            Exit Sub
                        End If
                        _jobName = SingletonHolder0333.InvokeOn(profile)
                        If Not ConnectVision() Then
                            Dim objResult As DialogResult = SingletonHolder071.Invoke(EmbeddedStrings.ReadString(9244), EmbeddedStrings.ReadString(9317), CType(EmbeddedData.ReadInt32(7972), MessageBoxButtons), CType(EmbeddedData.ReadInt32(7976), MessageBoxIcon))
                            Exit Sub
                        End If
                    ElseIf SingletonHolder089.Invoke(category, EmbeddedStrings.ReadString(9358), EmbeddedData.ReadInt32(7980) <> 0) = EmbeddedData.ReadInt32(7984) Then
                        _isMercuryMode = EmbeddedData.ReadInt32(7988) <> 0
                        _currentState = CType(EmbeddedData.ReadInt32(7992), ProtocolTables.ProtocolCode)
                        Dim wordCount As UShort = CUShort(EmbeddedData.ReadInt32(7996))
                        Dim options As UHFGen2Options = Holder055.Invoke(SingletonHolder0333.InvokeOn(profile))
                        ' The word count depends only on the profile options' length, so the
                        ' initial value is always overwritten.
                        If options.Length = EmbeddedData.ReadInt32(8000) Then
                            wordCount = CUShort(EmbeddedData.ReadInt32(8004))
                        Else
                            wordCount = CUShort(EmbeddedData.ReadInt32(8008))
                        End If
                        _tagData = SingletonHolder0562.Invoke(ProfileValueReader.InvokeOn(profile), wordCount)
                    ElseIf SingletonHolder089.Invoke(category, EmbeddedStrings.ReadString(9375), EmbeddedData.ReadInt32(8012) <> 0) = EmbeddedData.ReadInt32(8016) Then
                        _isMercuryMode = EmbeddedData.ReadInt32(8020) <> 0
                        _currentState = CType(EmbeddedData.ReadInt32(8024), ProtocolTables.ProtocolCode)
                        Dim wordCount As UShort = CUShort(EmbeddedData.ReadInt32(8028))
                        Dim options As UHFGen2Options = Holder055.Invoke(SingletonHolder0333.InvokeOn(profile))
                        If options.Length = EmbeddedData.ReadInt32(8032) Then
                            wordCount = CUShort(EmbeddedData.ReadInt32(8036))
                        Else
                            wordCount = CUShort(EmbeddedData.ReadInt32(8040))
                        End If
                        ' This category passes no profile value. Its data comes from the external
                        ' source prepared next, and a failure there ends the start.
                        _tagData = SingletonHolder0562.Invoke(Nothing, wordCount)
                        If Not ConnectVision() Then
                            SingletonHolder071.Invoke(EmbeddedStrings.ReadString(9244), EmbeddedStrings.ReadString(9317), CType(EmbeddedData.ReadInt32(8044), MessageBoxButtons), CType(EmbeddedData.ReadInt32(8048), MessageBoxIcon))
                            Exit Sub
                        End If
                    Else
                        _currentState = CType(EmbeddedData.ReadInt32(8052), ProtocolTables.ProtocolCode)
                    End If

                    ' This prompt appears only for one protocol state and a non-blank filter list.
                    ' Any answer other than the expected button cancels the start.
                    If _currentState = EmbeddedData.ReadInt32(8056) AndAlso Not SingletonHolder1472.InvokeOn(profile) Then
                        If SingletonHolder089.Invoke(SingletonHolder0122.InvokeOn(profile), "", EmbeddedData.ReadInt32(8060) <> 0) <> EmbeddedData.ReadInt32(8064) Then
                            If SingletonHolder071.Invoke(EmbeddedStrings.ReadString(9412), EmbeddedStrings.ReadString(9596), CType(EmbeddedData.ReadInt32(8068), MessageBoxButtons), CType(EmbeddedData.ReadInt32(8072), MessageBoxIcon)) <> EmbeddedData.ReadInt32(8076) Then
                                Exit Sub
                            End If
                        End If
                    End If

                    If _isMercuryMode Then
                        ' The profile address is clamped into a fixed range before connecting, so
                        ' out-of-range settings still reach ConnectMercuryReader with a bounded
                        ' value.
                        _deviceAddress = CUShort(SingletonHolder073.InvokeOn(profile))
                        If _deviceAddress < EmbeddedData.ReadInt32(8080) Then
                            _deviceAddress = CUShort(EmbeddedData.ReadInt32(8084))
                        End If
                        If _deviceAddress > EmbeddedData.ReadInt32(8088) Then
                            _deviceAddress = CUShort(EmbeddedData.ReadInt32(8092))
                        End If
                        ' The reader is connected before the read limit and filter prompts are
                        ' checked. Exiting at those later steps happens after a connection has
                        ' been made.
                        If Not ConnectTM() Then
                            Exit Sub
                        End If
                    ElseIf Not ConnectFeig() Then
                        Exit Sub
                    End If

                    ' The RSI device is connected only when that setting is on. Otherwise the
                    ' method continues without it.
                    If Holder0853.InvokeOn(SingletonHolder008.Invoke()) AndAlso Not ConnectRSID() Then
                        Exit Sub
                    End If

                    ' The read limit comes from the description box. If the check fails, a message
                    ' is shown and nothing is started.
                    If Holder038.Invoke(RowValueReader.InvokeOn(DescriptionBox)) Then
                        _maxReads = SingletonHolder1172.Invoke(RowValueReader.InvokeOn(DescriptionBox))
                    Else
                        Dim objResult As DialogResult = SingletonHolder071.Invoke(EmbeddedStrings.ReadString(9633), EmbeddedStrings.ReadString(9712), CType(EmbeddedData.ReadInt32(8096), MessageBoxButtons), CType(EmbeddedData.ReadInt32(8100), MessageBoxIcon))
                        Exit Sub
                    End If

                    _errorText = StaticHolder037.InvokeOn(profile)
                    _database = StaticHolder123.Invoke(StaticHolder098.InvokeOn(SingletonHolder008.Invoke()))

                    ' Same condition as the earlier filter prompt, negated flag included. The list
                    ' is split on a single separator character, and one answer here still cancels
                    ' the start.
                    If Not SingletonHolder1472.InvokeOn(profile) AndAlso SingletonHolder089.Invoke(SingletonHolder0122.InvokeOn(profile), "", EmbeddedData.ReadInt32(8104) <> 0) <> EmbeddedData.ReadInt32(8108) Then
                        _filterEnabled = EmbeddedData.ReadInt32(8112) <> 0
                        Dim separators As Char() = New Char(EmbeddedData.ReadInt32(8116) - 1) {}
                        separators(EmbeddedData.ReadInt32(8120)) = ChrW(EmbeddedData.ReadInt32(8124))
                        Me._excludedIds = Holder131.InvokeOn(SingletonHolder0122.InvokeOn(profile), separators)
                        If SingletonHolder071.Invoke(EmbeddedStrings.ReadString(9753), EmbeddedStrings.ReadString(10073), CType(EmbeddedData.ReadInt32(8128), MessageBoxButtons), CType(EmbeddedData.ReadInt32(8132), MessageBoxIcon)) = EmbeddedData.ReadInt32(8136) Then
                            Exit Sub
                        End If
                    Else
                        _filterEnabled = EmbeddedData.ReadInt32(8140) <> 0
                    End If

                    _readTimeout = SingletonHolder0303.InvokeOn(profile)
                    _itemCount = SingletonHolder103.InvokeOn(profile)
                    If Holder0853.InvokeOn(SingletonHolder008.Invoke()) Then
                        ' Uses values from the RSI device, so this branch needs the
                        ' ConnectRsiDevice call above to have succeeded. Both places test the same
                        ' setting.
                        _settingNumber12 = CInt(MathHelper.Invoke(SingletonHolder1452.InvokeOn(_rsiDevice) / EmbeddedData.ReadDouble(8144) / (SingletonHolder0683.InvokeOn(_rsiDevice) / EmbeddedData.ReadDouble(8152)) * EmbeddedData.ReadDouble(8160) + EmbeddedData.ReadDouble(8168)))
                    Else
                        _settingNumber12 = InstanceHolder053.InvokeOn(SingletonHolder008.Invoke())
                    End If
                    _blockCount = SingletonHolder0283.InvokeOn(profile)
                    _dataOffset = SingletonHolder113.InvokeOn(profile)
                    ' Extra data is required or not depending only on whether the offset equals
                    ' the block count.
                    If _dataOffset = _blockCount Then
                        _isDataRequired = EmbeddedData.ReadInt32(8176) <> 0
                    Else
                        _isDataRequired = EmbeddedData.ReadInt32(8180) <> 0
                    End If
                    _expectedBuffer = InputBytes
                    ' The label text shown for the batch is built from the same input bytes kept
                    ' as the expected buffer.
                    _labelText = NorthernApex.Utility.ArrayEx.AsString(Of Byte)(_expectedBuffer, EmbeddedStrings.ReadString(10124), "")

                    ' Controls, counters and displays are reset only here, after every check has
                    ' passed. A start abandoned by any Exit Sub above leaves the previous batch's
                    ' figures on screen.
                    StaticHolder096.InvokeOn(CategoryBox, EmbeddedData.ReadInt32(8184) <> 0)
                    StaticHolder096.InvokeOn(ActionButton, EmbeddedData.ReadInt32(8188) <> 0)
                    Holder121.InvokeOn(CancelButton, EmbeddedStrings.ReadString(10129))
                    _retryCount = EmbeddedData.ReadInt32(8192)
                    _readCount = EmbeddedData.ReadInt32(8196)
                    _settingNumber2 = EmbeddedData.ReadInt32(8200)
                    SingletonHolder0663.InvokeOn(MessageLabel, EmbeddedStrings.ReadString(2510))
                    _logRecordId = EmbeddedData.ReadInt32(8204)
                    SingletonHolder0663.InvokeOn(ProgressLabel, EmbeddedStrings.ReadString(2510))
                    SingletonHolder0663.InvokeOn(AverageLabel, EmbeddedStrings.ReadString(10138))
                    SingletonHolder0663.InvokeOn(ElapsedLabel, EmbeddedStrings.ReadString(7836))
                    SingletonHolder0863.InvokeOn(Holder113.InvokeOn(LabelList))
                    _limitReached = EmbeddedData.ReadInt32(8208) <> 0
                    _errorShown = EmbeddedData.ReadInt32(8212) <> 0
                    _isConnected = EmbeddedData.ReadInt32(8216) <> 0
                    StaticHolder096.InvokeOn(PreviewPanel, EmbeddedData.ReadInt32(8220) <> 0)
                    ' Cleared so the read loop never compares against an EPC from an earlier
                    ' batch.
                    _expectedEpc = Nothing
                    _batchStopwatch = StopwatchFactory.Invoke()
                    SingletonHolder137.InvokeOn(_batchStopwatch)
                    Dim focused As Boolean = Holder081.InvokeOn(ActionButton)
                End Using
                ' The read loop runs after the Using block, so the wait form is already disposed
                ' while tags are being read.
                RunReadLoop()
                Exit Sub
            End If

            ' Stopping starts here. The stopwatch is halted first, so elapsed time no longer grows
            ' while the screen is restored and the log entry is written.
            SingletonHolder097.InvokeOn(_batchStopwatch)
            StaticHolder096.InvokeOn(PreviewPanel, EmbeddedData.ReadInt32(8224) <> 0)
            Holder121.InvokeOn(ActionButton, EmbeddedStrings.ReadString(7460))
            _isConnected = EmbeddedData.ReadInt32(8228) <> 0
            StaticHolder096.InvokeOn(CategoryBox, EmbeddedData.ReadInt32(8232) <> 0)
            Holder121.InvokeOn(CancelButton, EmbeddedStrings.ReadString(6552))
            StaticHolder096.InvokeOn(ActionButton, EmbeddedData.ReadInt32(8236) <> 0)
            ' The log entry is saved after the controls are restored but before the limit message,
            ' so it is written even if that dialog stays open.
            SaveLogEntry()
            ' The flag is cleared before the message, so the next stop does not report the limit
            ' again.
            If _limitReached Then
                _limitReached = EmbeddedData.ReadInt32(8240) <> 0
                Dim objResult As DialogResult = SingletonHolder071.Invoke(EmbeddedStrings.ReadString(10143), EmbeddedStrings.ReadString(10204), CType(EmbeddedData.ReadInt32(8244), MessageBoxButtons), CType(EmbeddedData.ReadInt32(8248), MessageBoxIcon))
            End If

        Catch ex As Exception
            Logger.Log(Logger.LogLevel.Error, "Starting or stopping the batch failed: {0}", ex)
            LabelList.Items.Insert(0, ex.Message)
        End Try
    End Sub
End Class
