' Writes data to RFID transponders over the reader connection _cprComm, reads it back and compares
' it before reporting a result. Every call acts on a transponder taken from _transponders by a
' stored index, so that list must be filled first. ProgramLabel encrypts and converts an identity
' and writes it as blocks. It can then lock chosen blocks and check their security status against
' _lockBlockIds. WriteTagIdentity and VerifyTagAfi write word arrays, and VerifyTagAfi also writes
' and checks the AFI byte. Each method first stores the text of its payload in _serialData, which
' stays set after the call whatever the result.
Imports Microsoft.Reporting.WinForms
Imports NorthernApex.Utility
Imports NorthernApex.Logger
Imports NorthernApex.RFID.FEIG
Imports NorthernApex.RFID.FEIG.OBIDComm
Imports Singletons
Partial Public Class frmInitializeNEW
    Inherits Form

    Private Function ProgramLabel(identityText As String) As Boolean
        Dim blockSize As Byte
        Dim securityStatus As Byte()
        Dim identityBytes As Byte()
        Dim payloadText As String
        Dim writeData As Byte()
        Dim dataText As String
        ' The status read further down fills this array, and the check loop indexes it by block
        ' number. Its stored length must cover every index the loop reaches, or the
        ' IndexOutOfRangeException lands in the outer Catch.
        securityStatus = New Byte(EmbeddedData.ReadInt32(12480) - 1) {}
        payloadText = ""
        ' The parsed identity bytes feed the encryptor and are logged again on success, so a
        ' malformed hex string fails here before anything reaches the tag.
        identityBytes = HexBytesParser.Invoke(identityText)
        ' This block size is the divisor for the block count used by the write, the read-back and
        ' the status read. For example, a DataLength of 32 with a block size of 4 gives 8 blocks.
        blockSize = CByte(EmbeddedData.ReadInt32(12484))
        Dim lockBlockId As String
        Dim blockIndex As Integer
        Try
            _blockBuffer = ConfigPayload
            payloadText = ArrayEx.AsString(Of Byte)(_blockBuffer, EmbeddedStrings.ReadString(10124), "")
            Try
                ' The encryptor is simply called a second time if the first call throws. A second
                ' exception goes to the outer Catch, which logs it and returns False.
                writeData = LorratorDataEncryptor.Invoke(_aspTag, identityBytes)
            Catch ex As Exception
                writeData = LorratorDataEncryptor.Invoke(_aspTag, identityBytes)
            End Try
            dataText = ArrayEx.AsString(Of Byte)(writeData, EmbeddedStrings.ReadString(10124), "")
            ' The converted form is what gets written to the label and compared on read-back.
            ' _serialData also keeps the converted text.
            writeData = ConvertBlock(writeData)
            dataText = ArrayEx.AsString(Of Byte)(writeData, EmbeddedStrings.ReadString(10124), "")
            ' The converted data is logged before the write, so the log shows what was attempted
            ' even if the write then fails.
            LeveledMessageLogger.Invoke(CType(EmbeddedData.ReadInt32(12488), LogLevel), TwoStringConcatenator.Invoke(EmbeddedStrings.ReadString(10985), dataText), New Object(EmbeddedData.ReadInt32(12492) - 1) {})
            _serialData = dataText
            ' The write starts at a stored block address and covers DataLength / blockSize blocks,
            ' rounded by NumberRounder and truncated. Every later tag call in this method reuses
            ' that same count.
            If TagBlocksWriter.Invoke(_cprComm, CType(EmbeddedData.ReadInt32(12496), ISOMode), TransponderIdReader.Invoke(TransponderListItemReader.Invoke(_transponders, EmbeddedData.ReadInt32(12500))), CByte(EmbeddedData.ReadInt32(12504)), CInt(Fix(NumberRounder.Invoke(_settings.Profile.DataLength / blockSize))), blockSize, writeData) Then
                LeveledMessageLogger.Invoke(CType(EmbeddedData.ReadInt32(12508), LogLevel), TwoStringConcatenator.Invoke(EmbeddedStrings.ReadString(11034), TransponderTextReader.Invoke(TransponderListItemReader.Invoke(_transponders, EmbeddedData.ReadInt32(12512)))), New Object(EmbeddedData.ReadInt32(12516) - 1) {})
                Dim securityBytes As Byte() = Nothing
                ' The read-back uses the same start block and count, with the count cast to Byte.
                ' A count above 255 makes CByte throw an OverflowException, which the outer Catch
                ' handles.
                If TagBlocksReader.Invoke(_cprComm, CType(EmbeddedData.ReadInt32(12520), ISOMode), TransponderIdReader.Invoke(TransponderListItemReader.Invoke(_transponders, EmbeddedData.ReadInt32(12524))), CByte(EmbeddedData.ReadInt32(12528)), CByte(Fix(NumberRounder.Invoke(_settings.Profile.DataLength / blockSize))), _readBuffer, securityBytes) Then
                    ' Only this comparison result decides whether locking and the success log
                    ' happen. A mismatch logs and falls through to the final stored return.
                    If ArrayEx.Compare(Of Byte)(writeData, _readBuffer) = EmbeddedData.ReadInt32(12532) Then
                        LeveledMessageLogger.Invoke(CType(EmbeddedData.ReadInt32(12536), LogLevel), EmbeddedStrings.ReadString(11071), New Object(EmbeddedData.ReadInt32(12540) - 1) {})
                        ' The read buffer is converted back with ConvertBlock only for the log
                        ' line below. writeData itself is not changed.
                        dataText = ArrayEx.AsString(Of Byte)(ConvertBlock(_readBuffer), EmbeddedStrings.ReadString(10124), "")
                        MessageLogger.Invoke(ArrayEx.AsString(Of Byte)(identityBytes, EmbeddedStrings.ReadString(10124), ""))
                        MessageLogger.Invoke(TwoStringConcatenator.Invoke(EmbeddedStrings.ReadString(11150), dataText))
                        ' Locking and the security-status check are skipped entirely when
                        ' _lockBlocksEnabled is off. The label then passes on the read-back
                        ' comparison alone.
                        If _lockBlocksEnabled Then
                            For Each lockBlockId In _lockBlockIds
                                ' Each lock id is text that StringToByteConverter turns into a
                                ' block number. The ids are processed in array order.
                                If Not TagBlockLocker.Invoke(_cprComm, CType(EmbeddedData.ReadInt32(12548), ISOMode), TransponderIdReader.Invoke(TransponderListItemReader.Invoke(_transponders, EmbeddedData.ReadInt32(12552))), StringToByteConverter.Invoke(lockBlockId), CByte(EmbeddedData.ReadInt32(12556))) Then
                                    LeveledMessageLogger.Invoke(CType(EmbeddedData.ReadInt32(12560), LogLevel), TwoStringConcatenator.Invoke(EmbeddedStrings.ReadString(11228), StringIdentityConverter.Invoke(lockBlockId)), New Object(EmbeddedData.ReadInt32(12564) - 1) {})
                                    ' The first failed lock returns at once. Blocks locked earlier
                                    ' in the loop are not undone, and the status check never runs.
                                    Return EmbeddedData.ReadInt32(12568) <> 0
                                End If
                                LeveledMessageLogger.Invoke(CType(EmbeddedData.ReadInt32(12572), LogLevel), TwoStringConcatenator.Invoke(EmbeddedStrings.ReadString(11271), StringIdentityConverter.Invoke(lockBlockId)), New Object(EmbeddedData.ReadInt32(12576) - 1) {})
                            Next
                            ' The status read spans the same block range as the write. Its result
                            ' is only examined after every listed block has been locked.
                            If SecurityStatusReader.Invoke(_cprComm, CType(EmbeddedData.ReadInt32(12584), ISOMode), TransponderIdReader.Invoke(TransponderListItemReader.Invoke(_transponders, EmbeddedData.ReadInt32(12588))), CByte(EmbeddedData.ReadInt32(12592)), CByte(Fix(NumberRounder.Invoke(_settings.Profile.DataLength / blockSize))), securityStatus) Then
                                For blockIndex = EmbeddedData.ReadInt32(12596) To CInt(Fix(NumberRounder.Invoke(_settings.Profile.DataLength / blockSize - EmbeddedData.ReadDouble(12600)))) Step EmbeddedData.ReadInt32(12636)
                                    ' What happens to each block depends on its status byte and on
                                    ' whether its formatted index is in _lockBlockIds. Any early
                                    ' Return here skips the success log.
                                    If securityStatus(blockIndex) = EmbeddedData.ReadInt32(12608) Then
                                        ' The lookup is an exact string match between the
                                        ' formatted block index and the entries of _lockBlockIds.
                                        ' The ids must therefore use the same text form that
                                        ' IntegerTextFormatter produces.
                                        If Array.IndexOf(Of String)(_lockBlockIds, IntegerTextFormatter.Invoke(blockIndex)) = EmbeddedData.ReadInt32(12612) Then
                                            Continue For
                                        End If
                                        ' The logged message contains the formatted block index
                                        ' between two stored strings, which identifies the failing
                                        ' block.
                                        LeveledMessageLogger.Invoke(CType(EmbeddedData.ReadInt32(12616), LogLevel), ThreeStringConcatenator.Invoke(EmbeddedStrings.ReadString(11298), IntegerTextFormatter.Invoke(blockIndex), EmbeddedStrings.ReadString(11311)), New Object(EmbeddedData.ReadInt32(12620) - 1) {})
                                        Return EmbeddedData.ReadInt32(12624) <> 0
                                    End If
                                    ' The same lookup is checked again for blocks whose status
                                    ' byte did not match. Both the status byte and list membership
                                    ' take part in this check.
                                    If Array.IndexOf(Of String)(_lockBlockIds, IntegerTextFormatter.Invoke(blockIndex)) = EmbeddedData.ReadInt32(12628) Then
                                        Return EmbeddedData.ReadInt32(12632) <> 0
                                    End If
                                Next
                            End If
                        End If
                        ' The success entry logs the plain identity and the written data together
                        ' as two format arguments. This links each identity to its tag contents.
                        Dim logLevelValue As Integer = EmbeddedData.ReadInt32(12640)
                        Dim logText As String = EmbeddedStrings.ReadString(11374)
                        Dim logArgs As Object() = New Object(EmbeddedData.ReadInt32(12644) - 1) {}
                        logArgs(EmbeddedData.ReadInt32(12648)) = ArrayEx.AsString(Of Byte)(identityBytes, EmbeddedStrings.ReadString(10124), "")
                        logArgs(EmbeddedData.ReadInt32(12652)) = ArrayEx.AsString(Of Byte)(writeData, EmbeddedStrings.ReadString(10124), "")
                        LeveledMessageLogger.Invoke(CType(logLevelValue, LogLevel), logText, logArgs)
                        Return EmbeddedData.ReadInt32(12656) <> 0
                    End If
                    ' The three failure logs cover a compare mismatch, a failed read and a failed
                    ' write. All of them reach the same stored return below.
                    LeveledMessageLogger.Invoke(CType(EmbeddedData.ReadInt32(12660), LogLevel), EmbeddedStrings.ReadString(11445), New Object(EmbeddedData.ReadInt32(12664) - 1) {})
                Else
                    LeveledMessageLogger.Invoke(CType(EmbeddedData.ReadInt32(12668), LogLevel), EmbeddedStrings.ReadString(11524), New Object(EmbeddedData.ReadInt32(12672) - 1) {})
                End If
            Else
                LeveledMessageLogger.Invoke(CType(EmbeddedData.ReadInt32(12676), LogLevel), EmbeddedStrings.ReadString(11591), New Object(EmbeddedData.ReadInt32(12680) - 1) {})
            End If
            Return EmbeddedData.ReadInt32(12684) <> 0
        Catch ex As Exception
            ' Any exception in the steps above, including the CByte overflow and array index
            ' errors, is logged here with its details. The method then returns False.
            NorthernApex.Logger.Log(LogLevel.Error, "Programming the label failed: {0}", ex)
        End Try
        Return False
    End Function

    Private Function WriteTagIdentity() As Boolean
        ' The identity words come from the transponder's own ID plus the device's country code,
        ' disposable type and treatment type. The same device fields therefore give different
        ' words on each tag.
        Dim identityWords As UInteger() = AvedroDisposableWordsBuilder.Invoke(TransponderIdReader.Invoke(TransponderListItemReader.Invoke(_transponders, EmbeddedData.ReadInt32(12688))), _avedroDevice.CountryCode, _avedroDevice.DisposableType, _avedroDevice.TreatmentType)
        Dim readBack As UInteger() = Nothing
        ' _serialData is set before the write, so it holds the words even when the write fails.
        _serialData = ArrayEx.AsString(Of UInteger)(identityWords, EmbeddedStrings.ReadString(182), "")
        ' The write starts at a stored block address and is split into chunks by the
        ' MaxBlocksPerWrite setting, read from the current settings on each call.
        If TagWordsWriter.Invoke(_cprComm, TransponderIdReader.Invoke(TransponderListItemReader.Invoke(_transponders, EmbeddedData.ReadInt32(12692))), CByte(EmbeddedData.ReadInt32(12696)), identityWords.Length, identityWords, MaxBlocksPerWriteSettingReader.Invoke(CurrentSettingsReader.Invoke())) Then
            ' The read-back length is a stored byte, not identityWords.Length. The comparison
            ' below only passes when that length matches the number of words built above.
            If TagWordsReader.Invoke(_cprComm, TransponderIdReader.Invoke(TransponderListItemReader.Invoke(_transponders, EmbeddedData.ReadInt32(12700))), CByte(EmbeddedData.ReadInt32(12704)), CByte(EmbeddedData.ReadInt32(12708)), readBack, MaxBlocksPerWriteSettingReader.Invoke(CurrentSettingsReader.Invoke())) Then
                If ArrayEx.Compare(Of UInteger)(identityWords, readBack) = EmbeddedData.ReadInt32(12712) Then
                    Return EmbeddedData.ReadInt32(12716) <> 0
                End If
            End If
        End If
        ' A failed write, a failed read and a compare mismatch all end here with False. The caller
        ' cannot tell which step failed.
        Return False
    End Function

    ''' <summary>
    ''' Passes only if the written words read back unchanged and the AFI reported by the system-info
    ''' read equals _zalbeNexTag.TypeCode. Any failed call returns the stored value at the end.
    ''' </summary>
    Private Function VerifyTagAfi() As Boolean
        Dim afi As Byte
        Dim words As UInteger() = _zalbeNexTag.Words
        afi = _zalbeNexTag.TypeCode
        Dim systemInfo As ISOSystemInfo
        Dim readBack As UInteger() = Nothing
        systemInfo = Nothing
        ' _serialData is set before the AFI write, so it holds the words even if any later step
        ' fails.
        _serialData = ArrayEx.AsString(Of UInteger)(words, EmbeddedStrings.ReadString(182), "")
        ' The AFI is written before the words. If that write fails, no words are written at all.
        If TagAfiWriter.Invoke(_cprComm, CType(EmbeddedData.ReadInt32(12720), ISOMode), TransponderIdReader.Invoke(TransponderListItemReader.Invoke(_transponders, EmbeddedData.ReadInt32(12724))), afi) Then
            If TagWordsWriter.Invoke(_cprComm, TransponderIdReader.Invoke(TransponderListItemReader.Invoke(_transponders, EmbeddedData.ReadInt32(12728))), CByte(EmbeddedData.ReadInt32(12732)), words.Length, words, MaxBlocksPerWriteSettingReader.Invoke(CurrentSettingsReader.Invoke())) Then
                ' The system-info read happens only after both writes succeed. systemInfo is
                ' therefore only read after a successful call has filled it, which the AndAlso
                ' below also relies on.
                If TagSystemInfoReader.Invoke(_cprComm, CType(EmbeddedData.ReadInt32(12736), ISOMode), TransponderIdReader.Invoke(TransponderListItemReader.Invoke(_transponders, EmbeddedData.ReadInt32(12740))), systemInfo) Then
                    ' Unlike WriteTagIdentity, this read-back uses words.Length as its count. The
                    ' comparison therefore lines up with what was written, as long as the length
                    ' fits in a Byte.
                    If TagWordsReader.Invoke(_cprComm, TransponderIdReader.Invoke(TransponderListItemReader.Invoke(_transponders, EmbeddedData.ReadInt32(12744))), CByte(EmbeddedData.ReadInt32(12748)), CByte(words.Length), readBack, MaxBlocksPerWriteSettingReader.Invoke(CurrentSettingsReader.Invoke())) Then
                        If ArrayEx.Compare(Of UInteger)(words, readBack) = EmbeddedData.ReadInt32(12752) AndAlso afi = systemInfo.AFI Then
                            Return EmbeddedData.ReadInt32(12756) <> 0
                        End If
                    End If
                End If
            End If
        End If
        Return EmbeddedData.ReadInt32(12760) <> 0
    End Function
End Class
