' Holds the tag-validation and scan-toggle logic of the initialization form. ValidateTag picks a
' branch from _currentState. The reader branches write _expectedBuffer to the tag through
' _cprComm, read it back into _responseBuffer and compare the two. One of those branches can also
' lock the blocks listed in _lockBlockIds and check their security status. Another branch writes
' _tagData through _mercuryComm and checks the EPC that comes back. ToggleScanClick flips
' _isPaused, either restarting RunReadLoop or showing _waitForm.
Imports NorthernApex
Imports NorthernApex.RFID
Imports NorthernApex.RFID.ThingMagic
Imports NorthernApex.RFID.FEIG
Imports NorthernApex.Utility
Imports Singletons

Partial Public Class frmInitialize
    Inherits System.Windows.Forms.Form

#Region "Properties"

#End Region

#Region "Private Functions"

    ''' <summary>
    ''' Writes the expected data to the tag in the field and reads it back to verify it.
    ''' </summary>
    Private Function ValidateTag() As Boolean

        Dim statusData As Byte()
        ' statusData is sized from embedded data and filled by ReadSecurityStatus, so its length
        ' must cover every index the status loop visits.
        statusData = New Byte(EmbeddedData.ReadInt32(9568) - 1) {}
        Dim lockBlockId As String
        Dim blockIndex As Integer
        Dim readTag As C1G2.RFIDTag
        Dim extraData As Byte()

        ' The state is converted to a byte and offset by an embedded value. Any result without a
        ' matching Case, including the empty Cases 3 to 6, drops to the final return.
        Select Case CByte(_currentState) - EmbeddedData.ReadInt32(9572)

            Case 0
                ' This branch selects the tag first, then passes a fixed address from embedded
                ' data rather than the tag ID to the write and read.
                If _cprComm.SelectTag(_transponders(EmbeddedData.ReadInt32(9716)).ID) Then
                    ' The block count is _blockCount divided by an embedded double. CInt rounds
                    ' half to even, so a quotient of 2.5 becomes 2 and 3.5 becomes 4.
                    If _cprComm.WriteBlocks(CType(EmbeddedData.ReadInt32(9720), FEIG.ISOMode), CULng(EmbeddedData.ReadInt32(9724)), CByte(EmbeddedData.ReadInt32(9728)), CInt(_blockCount / EmbeddedData.ReadDouble(9732)), EmbeddedData.ReadInt32(9740), _expectedBuffer) Then
                        extraData = Nothing
                        ' extraData is cleared so that no value from an earlier pass is handed to
                        ' ReadBlocks.
                        If _cprComm.ReadBlocks(CType(EmbeddedData.ReadInt32(9744), FEIG.ISOMode), CULng(EmbeddedData.ReadInt32(9748)), CByte(EmbeddedData.ReadInt32(9752)), CByte(_blockCount / EmbeddedData.ReadDouble(9756)), _responseBuffer, extraData) Then
                            ' Success needs the comparison to equal an embedded value. A failure
                            ' in the select, write, read or compare falls through to the final
                            ' return.
                            If ArrayEx.Compare(_expectedBuffer, _responseBuffer) = EmbeddedData.ReadInt32(9764) Then
                                Return EmbeddedData.ReadInt32(9768) <> 0
                            End If
                        End If
                    End If
                End If

            Case 1
                ' Runs the same select, write, read and compare sequence as Case 0, but holds each
                ' result in a Boolean local and takes its own embedded parameters.
                Dim bSelected As Boolean = _cprComm.SelectTag(_transponders(EmbeddedData.ReadInt32(9772)).ID)
                If bSelected Then
                    Dim bWritten As Boolean = _cprComm.WriteBlocks(CType(EmbeddedData.ReadInt32(9776), FEIG.ISOMode), CULng(EmbeddedData.ReadInt32(9780)), CByte(EmbeddedData.ReadInt32(9784)), CInt(_blockCount / EmbeddedData.ReadDouble(9788)), EmbeddedData.ReadInt32(9796), _expectedBuffer)
                    If bWritten Then
                        extraData = Nothing
                        Dim bRead As Boolean = _cprComm.ReadBlocks(CType(EmbeddedData.ReadInt32(9800), FEIG.ISOMode), CULng(EmbeddedData.ReadInt32(9804)), CByte(EmbeddedData.ReadInt32(9808)), CByte(_blockCount / EmbeddedData.ReadDouble(9812)), _responseBuffer, extraData)
                        If bRead Then
                            If ArrayEx.Compare(_expectedBuffer, _responseBuffer) = EmbeddedData.ReadInt32(9820) Then
                                Return EmbeddedData.ReadInt32(9824) <> 0
                            End If
                        End If
                    End If
                End If

            Case 2
                ' Each call here addresses the tag directly by its transponder ID, with no
                ' separate select step.
                If _cprComm.WriteBlocks(CType(EmbeddedData.ReadInt32(9576), FEIG.ISOMode), _transponders(EmbeddedData.ReadInt32(9580)).ID, CByte(EmbeddedData.ReadInt32(9584)), CInt(_blockCount / EmbeddedData.ReadDouble(9588)), EmbeddedData.ReadInt32(9596), _expectedBuffer) Then
                    extraData = Nothing
                    If _cprComm.ReadBlocks(CType(EmbeddedData.ReadInt32(9600), FEIG.ISOMode), _transponders(EmbeddedData.ReadInt32(9604)).ID, CByte(EmbeddedData.ReadInt32(9608)), CByte(_blockCount / EmbeddedData.ReadDouble(9612)), _responseBuffer, extraData) Then
                        If ArrayEx.Compare(_expectedBuffer, _responseBuffer) = EmbeddedData.ReadInt32(9620) Then
                            ' Locking runs only after the written data has been read back and
                            ' matched.
                            If _lockBlocksEnabled Then
                                ''Lock the excluded blocks
                                For Each lockBlockId In _lockBlockIds
                                    ' Each lock ID string goes through CByte, so it must be
                                    ' numeric text from 0 to 255 or the conversion throws. The
                                    ' first lock that fails ends validation.
                                    If Not _cprComm.LockBlock(CType(EmbeddedData.ReadInt32(9628), FEIG.ISOMode), _transponders(EmbeddedData.ReadInt32(9632)).ID, CByte(lockBlockId), CByte(EmbeddedData.ReadInt32(9636))) Then
                                        Return EmbeddedData.ReadInt32(9640) <> 0
                                    End If
                                Next

                                ''Check the lock status of every block
                                If _cprComm.ReadSecurityStatus(CType(EmbeddedData.ReadInt32(9648), FEIG.ISOMode), _transponders(EmbeddedData.ReadInt32(9652)).ID, CByte(EmbeddedData.ReadInt32(9656)), CByte(_blockCount / EmbeddedData.ReadDouble(9660)), statusData) Then
                                    ' The loop bounds and step come from embedded data and
                                    ' _blockCount. The upper bound is rounded by CInt after the
                                    ' subtraction.
                                    For blockIndex = EmbeddedData.ReadInt32(9668) To CInt(_blockCount / EmbeddedData.ReadDouble(9672) - EmbeddedData.ReadDouble(9680)) Step EmbeddedData.ReadInt32(9708)
                                        ' Membership is tested with blockIndex.ToString(), so lock
                                        ' IDs must be plain decimal text. For example, "3" matches
                                        ' block 3 but "03" does not.
                                        If statusData(blockIndex) = EmbeddedData.ReadInt32(9688) Then
                                            If Array.IndexOf(_lockBlockIds, blockIndex.ToString()) = EmbeddedData.ReadInt32(9692) Then
                                                Continue For
                                            End If
                                            Return EmbeddedData.ReadInt32(9696) <> 0
                                        End If
                                        If Array.IndexOf(_lockBlockIds, blockIndex.ToString()) = EmbeddedData.ReadInt32(9700) Then
                                            Return EmbeddedData.ReadInt32(9704) <> 0
                                        End If
                                    Next
                                End If
                            End If
                            ' Reached after a matching compare when locking is off, when
                            ' ReadSecurityStatus returns False, or when every status entry passes
                            ' the checks.
                            Return EmbeddedData.ReadInt32(9712) <> 0
                        End If
                    End If
                End If

            Case 3

            Case 4

            Case 5

            Case 6

            Case 7
                readTag = Nothing
                ' Writes _tagData as UInt16 words into a memory bank and at an offset both chosen
                ' from embedded data.
                If _mercuryComm.WriteTag(CUInt(EmbeddedData.ReadInt32(9828)), CType(EmbeddedData.ReadInt32(9832), C1G2.MemoryBank), CUInt(EmbeddedData.ReadInt32(9836)), _tagData.DataAsUnt16Array) Then
                    ' readTag starts as Nothing and is expected to be filled by ReadTag. Its EPC
                    ' is then compared with the words just written.
                    If _mercuryComm.ReadTag(readTag, CUShort(EmbeddedData.ReadInt32(9840))) Then
                        ' Unlike the reader branches, this test uses inequality against the
                        ' embedded value.
                        If ArrayEx.Compare(readTag.EPC, _tagData.DataAsUnt16Array) <> EmbeddedData.ReadInt32(9844) Then
                            Return EmbeddedData.ReadInt32(9848) <> 0
                        End If
                    End If
                End If

        End Select

        ' Common exit for unmatched states and for any step that did not return earlier.
        Return EmbeddedData.ReadInt32(9852) <> 0

    End Function

    ''' <summary>
    ''' Passes the first 64 bytes of bytArray through a ByteReader into a new ByteWriter and returns
    ''' the writer's result.
    ''' </summary>
    Private Function ReencodeBytes(ByVal bytArray As Byte()) As Byte()

        Dim brL As ByteReader = New ByteReader(bytArray)
        Dim bwL As ByteWriter = New ByteWriter(True)
        bwL.WriteBytes(brL.ReadBytes(64))

        Return bwL.Result

    End Function

#End Region

#Region "Form Methods"

    Private Sub ToggleScanClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ActionButton.Click
        ' Repaints the form before the pause state changes.
        Me.Refresh()
        ' Resuming clears the pause and error flags, relabels the button and restarts RunReadLoop.
        ' Pausing shows _waitForm before setting the flag.
        If _isPaused Then
            _isPaused = EmbeddedData.ReadInt32(9856) <> 0
            _errorShown = EmbeddedData.ReadInt32(9860) <> 0
            ActionButton.Text = EmbeddedStrings.ReadString(7460)
            RunReadLoop()
        Else
            _waitForm.Show()
            _waitForm.Refresh()
            _isPaused = EmbeddedData.ReadInt32(9864) <> 0
            ActionButton.Text = EmbeddedStrings.ReadString(10338)
        End If
        ' Focus moves to CancelButton on both paths.
        CancelButton.Focus()
    End Sub

#End Region

End Class
