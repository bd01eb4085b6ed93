' Checks a tag over one of several reader paths chosen by _settings.Status, switches the form
' between paused and running, and repacks a byte block. VerifyTag passes _blockBuffer to
' TagBlocksWriter over _cprComm, fills _readBuffer through TagBlocksReader and compares the two
' buffers, with optional lock and security-status checks driven by _lockBlockIds. The Gen2 path
' instead uses _mercuryComm and the words from _tagData. Return values, addresses and counts all
' come from EmbeddedData reads, and ActionButton_Click re-enters RunInitStateMachine when it
' resumes.
Imports Singletons

Partial Class frmInitializeNEW
    Inherits Form

    Private Function VerifyTag() As Boolean
        ' VB sizes an array by its upper bound, so the read value minus one gives a length equal
        ' to the read value: a read of 16 gives elements 0 to 15.
        Dim a As Byte() = New Byte(EmbeddedData.ReadInt32(13640) - 1) {}
        Dim c As String
        Dim d As Integer
        Dim e As NorthernApex.RFID.ThingMagic.C1G2.RFIDTag
        Dim f As Byte()

        ' If Status is above 255, CByte throws OverflowException. The subtraction widens to
        ' Integer, and any result other than 0, 1, 2 or 7 skips every branch and reaches the final
        ' return.
        Select Case CByte(_settings.Status) - EmbeddedData.ReadInt32(13644)
            Case 0
                ' In cases 0 and 1 the transponder from _transponders goes first to
                ' FeigTagSelector. If that fails, no block call is made.
                If FeigTagSelector.Invoke(_cprComm, TransponderIdReader.Invoke(TransponderListItemReader.Invoke(_transponders, EmbeddedData.ReadInt32(13788)))) Then
                    ' The block count is DataLength divided by a stored divisor and then rounded.
                    ' With DataLength 32 and divisor 4, the count is 8. The writer takes this
                    ' count as Integer.
                    If TagBlocksWriter.Invoke(_cprComm, EmbeddedData.ReadInt32(13792), EmbeddedData.ReadInt32(13796), EmbeddedData.ReadInt32(13800), CInt(NumberRounder.Invoke(_settings.Profile.DataLength / EmbeddedData.ReadDouble(13804))), EmbeddedData.ReadInt32(13812), _blockBuffer) Then
                        f = Nothing
                        ' The reader takes the count as Byte, so a rounded count above 255 throws
                        ' here even when the writer accepted it.
                        If TagBlocksReader.Invoke(_cprComm, EmbeddedData.ReadInt32(13816), EmbeddedData.ReadInt32(13820), EmbeddedData.ReadInt32(13824), CByte(NumberRounder.Invoke(_settings.Profile.DataLength / EmbeddedData.ReadDouble(13828))), _readBuffer, f) Then
                            If NorthernApex.Utility.ArrayEx.Compare(Of Byte)(_blockBuffer, _readBuffer) = EmbeddedData.ReadInt32(13836) Then
                                Return EmbeddedData.ReadInt32(13840) <> 0
                            End If
                        End If
                    End If
                End If

            ' Uses the same select, write, read and compare sequence as case 0, reading its own
            ' EmbeddedData offsets. AndAlso skips the compare when the read fails.
            Case 1
                If FeigTagSelector.Invoke(_cprComm, TransponderIdReader.Invoke(TransponderListItemReader.Invoke(_transponders, EmbeddedData.ReadInt32(13844)))) Then
                    If TagBlocksWriter.Invoke(_cprComm, EmbeddedData.ReadInt32(13848), EmbeddedData.ReadInt32(13852), EmbeddedData.ReadInt32(13856), CInt(NumberRounder.Invoke(_settings.Profile.DataLength / EmbeddedData.ReadDouble(13860))), EmbeddedData.ReadInt32(13868), _blockBuffer) Then
                        f = Nothing
                        If TagBlocksReader.Invoke(_cprComm, EmbeddedData.ReadInt32(13872), EmbeddedData.ReadInt32(13876), EmbeddedData.ReadInt32(13880), CByte(NumberRounder.Invoke(_settings.Profile.DataLength / EmbeddedData.ReadDouble(13884))), _readBuffer, f) AndAlso NorthernApex.Utility.ArrayEx.Compare(Of Byte)(_blockBuffer, _readBuffer) = EmbeddedData.ReadInt32(13892) Then
                            Return EmbeddedData.ReadInt32(13896) <> 0
                        End If
                    End If
                End If

            Case 2
                ' Unlike cases 0 and 1, no separate select call is made. The transponder ID goes
                ' straight into the write and read calls.
                If TagBlocksWriter.Invoke(_cprComm, EmbeddedData.ReadInt32(13648), TransponderIdReader.Invoke(TransponderListItemReader.Invoke(_transponders, EmbeddedData.ReadInt32(13652))), EmbeddedData.ReadInt32(13656), CInt(NumberRounder.Invoke(_settings.Profile.DataLength / EmbeddedData.ReadDouble(13660))), EmbeddedData.ReadInt32(13668), _blockBuffer) Then
                    f = Nothing
                    If TagBlocksReader.Invoke(_cprComm, EmbeddedData.ReadInt32(13672), TransponderIdReader.Invoke(TransponderListItemReader.Invoke(_transponders, EmbeddedData.ReadInt32(13676))), EmbeddedData.ReadInt32(13680), CByte(NumberRounder.Invoke(_settings.Profile.DataLength / EmbeddedData.ReadDouble(13684))), _readBuffer, f) AndAlso NorthernApex.Utility.ArrayEx.Compare(Of Byte)(_blockBuffer, _readBuffer) = EmbeddedData.ReadInt32(13692) Then
                        ' When locking is off, a matching read-back goes directly to the return
                        ' below the lock block.
                        If _lockBlocksEnabled Then
                            Dim h As String() = _lockBlockIds
                            Dim g As Integer = EmbeddedData.ReadInt32(13696)
                            ' An empty _lockBlockIds skips this loop. If _lockBlockIds is Nothing,
                            ' h.Length throws NullReferenceException.
                            Do While g < h.Length
                                c = h(g)
                                ' Any listed identifier that TagBlockLocker rejects ends the
                                ' check before the block at 72 is read.
                                If Not TagBlockLocker.Invoke(_cprComm, EmbeddedData.ReadInt32(13700), TransponderIdReader.Invoke(TransponderListItemReader.Invoke(_transponders, EmbeddedData.ReadInt32(13704))), StringToByteConverter.Invoke(c), CByte(EmbeddedData.ReadInt32(13708))) Then
                                    Return EmbeddedData.ReadInt32(13712) <> 0
                                End If
                                g += EmbeddedData.ReadInt32(13716)
                            Loop

                            ' If this status read fails, control reaches the same return used when
                            ' locking is off.
                            If SecurityStatusReader.Invoke(_cprComm, EmbeddedData.ReadInt32(13720), TransponderIdReader.Invoke(TransponderListItemReader.Invoke(_transponders, EmbeddedData.ReadInt32(13724))), EmbeddedData.ReadInt32(13728), CByte(NumberRounder.Invoke(_settings.Profile.DataLength / EmbeddedData.ReadDouble(13732))), a) Then
                                Dim start As Integer = EmbeddedData.ReadInt32(13740)
                                ' The loop runs from start to i inclusive, so i must stay below
                                ' a.Length. With DataLength 32, divisor 4 and offset 1, i is 7.
                                Dim i As Integer = CInt(NumberRounder.Invoke(_settings.Profile.DataLength / EmbeddedData.ReadDouble(13744) - EmbeddedData.ReadDouble(13752)))
                                d = start
                                ' Each position d is judged by its byte in a and by whether the
                                ' identifier built from d is in _lockBlockIds. Either branch can end
                                ' the loop early.
                                Do While d <= i
                                    ' Array.IndexOf gives -1 when the formatted identifier is
                                    ' absent from _lockBlockIds. Which index test applies depends
                                    ' on the status byte at d.
                                    If a(d) = EmbeddedData.ReadInt32(13760) Then
                                        If Array.IndexOf(_lockBlockIds, IntegerTextFormatter.Invoke(d)) <> EmbeddedData.ReadInt32(13764) Then
                                            Return EmbeddedData.ReadInt32(13768) <> 0
                                        End If
                                    Else
                                        If Array.IndexOf(_lockBlockIds, IntegerTextFormatter.Invoke(d)) = EmbeddedData.ReadInt32(13772) Then
                                            Return EmbeddedData.ReadInt32(13776) <> 0
                                        End If
                                    End If
                                    d += EmbeddedData.ReadInt32(13780)
                                Loop
                            End If
                        End If
                        ' Reached after a matching read-back, whether or not the lock checks ran
                        ' to the end.
                        Return EmbeddedData.ReadInt32(13784) <> 0
                    End If
                End If

            Case 7
                ' e is reset and handed to Gen2TagReader. TagEpcReader then reads its EPC, which
                ' is compared with the same _tagData words that were written.
                e = Nothing
                If Gen2TagWriter.Invoke(_mercuryComm, CUInt(EmbeddedData.ReadInt32(13900)), EmbeddedData.ReadInt32(13904), CUInt(EmbeddedData.ReadInt32(13908)), TagDataWordsReader.Invoke(_tagData)) Then
                    If Gen2TagReader.Invoke(_mercuryComm, e, CUShort(EmbeddedData.ReadInt32(13912))) Then
                        If NorthernApex.Utility.ArrayEx.Compare(Of UShort)(TagEpcReader.Invoke(e), TagDataWordsReader.Invoke(_tagData)) <> EmbeddedData.ReadInt32(13916) Then
                            Return EmbeddedData.ReadInt32(13920) <> 0
                        End If
                    End If
                End If
        End Select

        ' Reached when no branch returned: an unmatched status, a failed call or a compare result
        ' that did not lead to a return.
        Return EmbeddedData.ReadInt32(13924) <> 0
    End Function

    ''' <summary>
    ''' Each click flips between the paused and running states. Both the flags and the button text
    ''' come from embedded data, and focus ends on ConfirmButton either way.
    ''' </summary>
    Private Sub ActionButton_Click(sender As Object, e As EventArgs) Handles ActionButton.Click
        ControlRefresher.Invoke(Me)
        If _isPaused Then
            _isPaused = EmbeddedData.ReadInt32(13928) <> 0
            _initDone = EmbeddedData.ReadInt32(13932) <> 0
            ButtonTextSetter.Invoke(ActionButton, EmbeddedStrings.ReadString(7460))
            ' Only the resume side restarts the state machine, after _initDone has been reset.
            RunInitStateMachine()
        Else
            ' _waitForm is shown and repainted before _isPaused changes, so it is visible while
            ' the pause takes effect.
            ControlShower.Invoke(_waitForm)
            ControlRefresher.Invoke(_waitForm)
            _isPaused = EmbeddedData.ReadInt32(13936) <> 0
            ButtonTextSetter.Invoke(ActionButton, EmbeddedStrings.ReadString(10338))
        End If
        ControlFocuser.Invoke(ConfirmButton)
    End Sub

    ''' <summary>
    ''' Wraps data in a reader, copies one chunk of the length read from EmbeddedData into a new
    ''' writer, and returns the writer's result. Bytes past that chunk are not copied.
    ''' </summary>
    Private Function ConvertBlock(data As Byte()) As Byte()
        Dim reader As NorthernApex.Utility.ByteReader = ByteReaderFactory.Invoke(data)
        Dim writer As NorthernApex.Utility.ByteWriter = ByteWriterFactory.Invoke(EmbeddedData.ReadInt32(13940) <> 0)
        ByteChunkWriter.Invoke(writer, ByteChunkReader.Invoke(reader, EmbeddedData.ReadInt32(13944)))
        Return ByteWriterResultReader.Invoke(writer)
    End Function
End Class
