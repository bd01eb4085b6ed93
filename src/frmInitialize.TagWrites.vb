Option Strict Off

Imports NorthernApex
Imports NorthernApex.RFID.FEIG
Imports NorthernApex.RFID.FEIG.OBIDComm
Imports NorthernApex.Logger
Imports NorthernApex.Utility
Imports System.Drawing.Drawing2D
Imports Singletons

Partial Public Class frmInitialize
  Inherits System.Windows.Forms.Form

#Region "Private Members"
  Private _lockBlockIds() As String
#End Region

  ''' <summary>
  ''' Encode the label data, write it to the tag and verify what was written
  ''' </summary>
  ''' <returns>True if the label was written and verified</returns>
  ''' <remarks></remarks>
  Private Function InitializeLabel(ByVal labelData As String) As Boolean
    Dim tagId As String
    Dim result As Boolean
    Dim blockSize As Byte
    ' Indexed by block number in the lock-state loop below, so it must hold at least one entry per
    ' block on the tag.
    Dim readBlocks(EmbeddedData.ReadInt32(8496) - 1) As Byte
    Dim labelBytes() As Byte
    Dim expectedText As String
    Dim encodedData() As Byte
    Dim encodedText As String

    expectedText = ""
    labelBytes = HexBytesParser.Invoke(labelData)
    blockSize = CByte(EmbeddedData.ReadInt32(8500))

    Try
      _expectedBuffer = InputBytes
      expectedText = ArrayEx.AsString(_expectedBuffer, EmbeddedStrings.ReadString(10124), "")

      'Encode the label, try again once if it fails
      Try
        ' The encoder gets a second try. If that also throws, the outer Catch takes it and the
        ' method returns False.
        encodedData = LorratorDataEncryptor.Invoke(_aspTag, labelBytes)
      Catch ex As Exception
        encodedData = LorratorDataEncryptor.Invoke(_aspTag, labelBytes)
      End Try

      encodedText = ArrayEx.AsString(encodedData, EmbeddedStrings.ReadString(10124), "")
      ' The re-encoded bytes are what gets written and later compared with the read-back, so both
      ' sides of the comparison are in the same form.
      encodedData = ReencodeBytes(encodedData)
      encodedText = ArrayEx.AsString(encodedData, EmbeddedStrings.ReadString(10124), "")
      LeveledMessageLogger.Invoke(CType(EmbeddedData.ReadInt32(8504), LogLevel), EmbeddedStrings.ReadString(10985) & encodedText, New Object(EmbeddedData.ReadInt32(8508) - 1) {})

      'Program memory
      If TagBlocksWriter.Invoke(_cprComm, CType(EmbeddedData.ReadInt32(8512), ISOMode), TransponderIdReader.Invoke(TransponderListItemReader.Invoke(_transponders, EmbeddedData.ReadInt32(8516))), CByte(EmbeddedData.ReadInt32(8520)), CInt(_blockCount / blockSize), blockSize, encodedData) Then
        LeveledMessageLogger.Invoke(CType(EmbeddedData.ReadInt32(8524), LogLevel), EmbeddedStrings.ReadString(11034) & TransponderTextReader.Invoke(TransponderListItemReader.Invoke(_transponders, EmbeddedData.ReadInt32(8528))), New Object(EmbeddedData.ReadInt32(8532) - 1) {})

        'Read back what was written
        Dim securityStatus() As Byte = Nothing
        ' Same count as the write, but CByte throws OverflowException above 255 blocks, so a tag
        ' that writes may still fail here.
        If TagBlocksReader.Invoke(_cprComm, CType(EmbeddedData.ReadInt32(8536), ISOMode), TransponderIdReader.Invoke(TransponderListItemReader.Invoke(_transponders, EmbeddedData.ReadInt32(8540))), CByte(EmbeddedData.ReadInt32(8544)), CByte(_blockCount / blockSize), _responseBuffer, securityStatus) Then
          If ArrayEx.Compare(encodedData, _responseBuffer) = EmbeddedData.ReadInt32(8548) Then
            LeveledMessageLogger.Invoke(CType(EmbeddedData.ReadInt32(8552), LogLevel), EmbeddedStrings.ReadString(11071), New Object(EmbeddedData.ReadInt32(8556) - 1) {})
            encodedText = ArrayEx.AsString(ReencodeBytes(_responseBuffer), EmbeddedStrings.ReadString(10124), "")
            MessageLogger.Invoke(ArrayEx.AsString(labelBytes, EmbeddedStrings.ReadString(10124), ""))
            MessageLogger.Invoke(EmbeddedStrings.ReadString(11150) & encodedText)
            MessageLogger.Invoke(EmbeddedStrings.ReadString(11189) & tagId)

            If _lockBlocksEnabled Then
              'Lock the listed blocks
              For Each lockBlockId As String In _lockBlockIds
                ' Stops at the first block that fails to lock. Blocks already locked in this loop
                ' are not unlocked by this method.
                If Not TagBlockLocker.Invoke(_cprComm, CType(EmbeddedData.ReadInt32(8564), ISOMode), TransponderIdReader.Invoke(TransponderListItemReader.Invoke(_transponders, EmbeddedData.ReadInt32(8568))), StringToByteConverter.Invoke(lockBlockId), CByte(EmbeddedData.ReadInt32(8572))) Then
                  LeveledMessageLogger.Invoke(CType(EmbeddedData.ReadInt32(8576), LogLevel), EmbeddedStrings.ReadString(11228) & StringIdentityConverter.Invoke(lockBlockId), New Object(EmbeddedData.ReadInt32(8580) - 1) {})
                  Return EmbeddedData.ReadInt32(8584) <> 0
                End If
                LeveledMessageLogger.Invoke(CType(EmbeddedData.ReadInt32(8588), LogLevel), EmbeddedStrings.ReadString(11271) & StringIdentityConverter.Invoke(lockBlockId), New Object(EmbeddedData.ReadInt32(8592) - 1) {})
              Next

              'Check the lock state of every block
              If SecurityStatusReader.Invoke(_cprComm, CType(EmbeddedData.ReadInt32(8600), ISOMode), TransponderIdReader.Invoke(TransponderListItemReader.Invoke(_transponders, EmbeddedData.ReadInt32(8604))), CByte(EmbeddedData.ReadInt32(8608)), CByte(_blockCount / blockSize), readBlocks) Then
                ' The upper bound is computed in Double and rounded by CInt, so it follows the
                ' same rounding as the block count above.
                For blockIndex As Integer = EmbeddedData.ReadInt32(8612) To CInt(_blockCount / blockSize - EmbeddedData.ReadDouble(8616)) Step EmbeddedData.ReadInt32(8652)
                  If readBlocks(blockIndex) = EmbeddedData.ReadInt32(8624) Then
                    ' Ids are matched with Array.IndexOf, which uses exact string equality. The
                    ' text returned for a block number must therefore match the entries in
                    ' _lockBlockIds exactly.
                    If Array.IndexOf(_lockBlockIds, IntegerTextFormatter.Invoke(blockIndex)) <> EmbeddedData.ReadInt32(8628) Then
                      LeveledMessageLogger.Invoke(CType(EmbeddedData.ReadInt32(8632), LogLevel), EmbeddedStrings.ReadString(11298) & IntegerTextFormatter.Invoke(blockIndex) & EmbeddedStrings.ReadString(11311), New Object(EmbeddedData.ReadInt32(8636) - 1) {})
                      Return EmbeddedData.ReadInt32(8640) <> 0
                    End If
                  ElseIf Array.IndexOf(_lockBlockIds, IntegerTextFormatter.Invoke(blockIndex)) = EmbeddedData.ReadInt32(8644) Then
                    Return EmbeddedData.ReadInt32(8648) <> 0
                  End If
                Next
              End If
            End If

            Dim logArgs(EmbeddedData.ReadInt32(8660) - 1) As Object
            logArgs(EmbeddedData.ReadInt32(8664)) = ArrayEx.AsString(labelBytes, EmbeddedStrings.ReadString(10124), "")
            logArgs(EmbeddedData.ReadInt32(8668)) = ArrayEx.AsString(encodedData, EmbeddedStrings.ReadString(10124), "")
            LeveledMessageLogger.Invoke(CType(EmbeddedData.ReadInt32(8656), LogLevel), EmbeddedStrings.ReadString(11374), logArgs)
            Return EmbeddedData.ReadInt32(8672) <> 0
          End If
          LeveledMessageLogger.Invoke(CType(EmbeddedData.ReadInt32(8676), LogLevel), EmbeddedStrings.ReadString(11445), New Object(EmbeddedData.ReadInt32(8680) - 1) {})
        Else
          LeveledMessageLogger.Invoke(CType(EmbeddedData.ReadInt32(8684), LogLevel), EmbeddedStrings.ReadString(11524), New Object(EmbeddedData.ReadInt32(8688) - 1) {})
        End If
      Else
        LeveledMessageLogger.Invoke(CType(EmbeddedData.ReadInt32(8692), LogLevel), EmbeddedStrings.ReadString(11591), New Object(EmbeddedData.ReadInt32(8696) - 1) {})
      End If

      result = EmbeddedData.ReadInt32(8700) <> 0
    Catch ex As Exception
      Logger.Log(LogLevel.Error, "Initializing the label failed: {0}", ex)
    End Try

    ' Any exception in the Try block is logged, and result keeps its default of False.
    Return result
  End Function

  ''' <summary>
  ''' Write the treatment data to the tag and verify it
  ''' </summary>
  ''' <returns>True if the data read back matches</returns>
  ''' <remarks></remarks>
  Private Function WriteTreatmentData() As Boolean
    ' The treatment words depend on the selected transponder and on the device's country,
    ' disposable and treatment settings.
    Dim treatmentWords() As UInteger = AvedroDisposableWordsBuilder.Invoke(TransponderIdReader.Invoke(TransponderListItemReader.Invoke(_transponders, EmbeddedData.ReadInt32(8704))), _avedroDevice.CountryCode, _avedroDevice.DisposableType, _avedroDevice.TreatmentType)
    Dim readWords() As UInteger = Nothing

    ' _serialData is set before any tag access, so it holds the words even when the write fails.
    _serialData = ArrayEx.AsString(treatmentWords, EmbeddedStrings.ReadString(182), "")

    ' There is no exception handling in this method, so a failure that throws reaches the caller
    ' instead of returning False.
    If TagWordsWriter.Invoke(_cprComm, TransponderIdReader.Invoke(TransponderListItemReader.Invoke(_transponders, EmbeddedData.ReadInt32(8708))), CByte(EmbeddedData.ReadInt32(8712)), treatmentWords.Length, treatmentWords, MaxBlocksPerWriteSettingReader.Invoke(CurrentSettingsReader.Invoke())) Then
      If TagWordsReader.Invoke(_cprComm, TransponderIdReader.Invoke(TransponderListItemReader.Invoke(_transponders, EmbeddedData.ReadInt32(8716))), CByte(EmbeddedData.ReadInt32(8720)), CByte(EmbeddedData.ReadInt32(8724)), readWords, MaxBlocksPerWriteSettingReader.Invoke(CurrentSettingsReader.Invoke())) Then
        If ArrayEx.Compare(treatmentWords, readWords) = EmbeddedData.ReadInt32(8728) Then
          Return EmbeddedData.ReadInt32(8732) <> 0
        End If
      End If
    End If

    Return False
  End Function

  ''' <summary>
  ''' Write the stored data and type code to the tag and verify them against the system information
  ''' </summary>
  ''' <returns>True if the data and the type code match</returns>
  ''' <remarks></remarks>
  Private Function VerifySystemInfo() As Boolean
    Dim typeCode As Byte
    Dim words() As UInteger = _zalbeNexTag.Words
    typeCode = _zalbeNexTag.TypeCode
    Dim systemInfo As ISOSystemInfo
    Dim readWords() As UInteger = Nothing
    systemInfo = Nothing

    ' _serialData is set before any tag access, so it holds the words even when a later step fails.
    _serialData = ArrayEx.AsString(words, EmbeddedStrings.ReadString(182), "")

    If TagAfiWriter.Invoke(_cprComm, CType(EmbeddedData.ReadInt32(8736), ISOMode), TransponderIdReader.Invoke(TransponderListItemReader.Invoke(_transponders, EmbeddedData.ReadInt32(8740))), typeCode) Then
      If TagWordsWriter.Invoke(_cprComm, TransponderIdReader.Invoke(TransponderListItemReader.Invoke(_transponders, EmbeddedData.ReadInt32(8744))), CByte(EmbeddedData.ReadInt32(8748)), words.Length, words, MaxBlocksPerWriteSettingReader.Invoke(CurrentSettingsReader.Invoke())) Then
        ' System information is read after the type code and the data have been written, so the
        ' AFI compared below reflects this write.
        If TagSystemInfoReader.Invoke(_cprComm, CType(EmbeddedData.ReadInt32(8752), ISOMode), TransponderIdReader.Invoke(TransponderListItemReader.Invoke(_transponders, EmbeddedData.ReadInt32(8756))), systemInfo) Then
          ' CByte throws OverflowException for more than 255 words. This method does not catch it.
          If TagWordsReader.Invoke(_cprComm, TransponderIdReader.Invoke(TransponderListItemReader.Invoke(_transponders, EmbeddedData.ReadInt32(8760))), CByte(EmbeddedData.ReadInt32(8764)), CByte(words.Length), readWords, MaxBlocksPerWriteSettingReader.Invoke(CurrentSettingsReader.Invoke())) Then
            ' Both the data and the AFI must match for success.
            If ArrayEx.Compare(words, readWords) = EmbeddedData.ReadInt32(8768) AndAlso typeCode = systemInfo.AFI Then
              Return EmbeddedData.ReadInt32(8772) <> 0
            End If
          End If
        End If
      End If
    End If

    Return EmbeddedData.ReadInt32(8776) <> 0
  End Function

End Class
