' Drives one camera-checked tag initialization as a retry loop that moves through three stages.
' Stage 0 triggers a camera acquisition and reads the cell behind the job's symbolic tag. Stage 1
' selects a transponder from _transponders through _cprComm and writes _proofData's NFC bytes to
' it. Stage 2 selects the transponder again, reads blocks back into _responseBuffer, checks them
' against those same bytes, and records the result through _database. The stages share
' _cameraDevice, _jobName, _cprComm, _transponders, _proofData, _responseBuffer and _scanRetries,
' and they must run in this order because stage 2 checks what stage 1 wrote.
Option Strict On
Option Explicit On
Option Infer On

Imports NorthernApex.Extensions
Imports NorthernApex
Imports NorthernApex.Logger
Imports NorthernApex.RFID
Imports NorthernApex.RFID.FEIG
Imports NorthernApex.Logger.Extension
Imports NorthernApex.Utility
Imports Cognex.InSight
Imports Cognex.InSight.Cell
Imports Singletons

Partial Public Class frmInitialize
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Checks the camera result, writes the proof data to the tag and verifies it
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function RunInitialization() As Boolean
        ' A missing camera, or a camera whose State equals a stored code, ends the method before
        ' any acquisition or tag access. The failure is logged and shown at the top of LabelList.
        If _cameraDevice Is Nothing OrElse CInt(_cameraDevice.State) = EmbeddedData.ReadInt32(9244) Then
            logger.Log(CType(EmbeddedData.ReadInt32(9248), LogLevel),
                       EmbeddedStrings.ReadString(11646),
                       New Object(EmbeddedData.ReadInt32(9252) - 1) {})
            LabelList.Items.Insert(EmbeddedData.ReadInt32(9256), EmbeddedStrings.ReadString(11697))
            Return EmbeddedData.ReadInt32(9260) <> 0
        End If

        ' cellText receives the located cell's value when the result status matches the expected
        ' code, and is reset to Nothing when it does not.
        Dim cellText As String
        ' attempts counts failures within the current stage, and stage selects which Case branch
        ' runs on each pass.
        Dim attempts As Integer = EmbeddedData.ReadInt32(9264)
        Dim stage As Integer = EmbeddedData.ReadInt32(9268)
        cellText = Nothing

        ' Each failed camera, select, write or read step uses one attempt. If _scanRetries is zero
        ' or less, the loop never runs and the method goes straight to the final return.
        While attempts < _scanRetries
            Dim resultSet As CvsResultSet
            Dim location As CvsCellLocation
            Dim tag As CvsSymbolicTag
            Dim statusByte As Byte
            Dim logArgs As Object()

            Select Case stage
                Case 0
                    ' ManualAcquire triggers one acquisition. Results is read only after it, so
                    ' the result set and the status check describe that acquisition.
                    _cameraDevice.ManualAcquire(EmbeddedData.ReadInt32(9272) <> 0)
                    resultSet = _cameraDevice.Results
                    If resultSet IsNot Nothing Then
                        ' The tag name is the job name plus a fixed suffix. If no such tag exists,
                        ' the method returns at once without using an attempt, because repeating
                        ' the acquisition cannot create the tag.
                        tag = _cameraDevice.SymbolicTags(_jobName & EmbeddedStrings.ReadString(11784))
                        location = Nothing
                        If tag IsNot Nothing Then
                            location = tag.CellLocation
                        Else
                            LabelList.Items.Insert(EmbeddedData.ReadInt32(9276),
                                                   EmbeddedStrings.ReadString(11799) & _jobName)
                            Return EmbeddedData.ReadInt32(9280) <> 0
                        End If

                        ' The result status is compared with a stored code. Only a match captures
                        ' the cell value and advances to the write stage. Any other status uses
                        ' one attempt and acquires again on the next pass.
                        If CInt(resultSet.Status) = EmbeddedData.ReadInt32(9284) Then
                            cellText = resultSet.Cells(location).Value
                            ' Moving to another stage resets the attempt count, so each stage gets
                            ' its own retry budget bounded by _scanRetries.
                            stage = stage + EmbeddedData.ReadInt32(9288)
                            attempts = EmbeddedData.ReadInt32(9292)
                        Else
                            cellText = Nothing
                            LabelList.Items.Insert(EmbeddedData.ReadInt32(9296), EmbeddedStrings.ReadString(13232))
                            attempts = attempts + EmbeddedData.ReadInt32(9300)
                        End If
                    Else
                        ' A Nothing result set also ends the method at once, after logging and
                        ' posting a LabelList entry, instead of retrying.
                        logger.Log(CType(EmbeddedData.ReadInt32(9304), LogLevel),
                                   EmbeddedStrings.ReadString(11951),
                                   New Object(EmbeddedData.ReadInt32(9308) - 1) {})
                        LabelList.Items.Insert(EmbeddedData.ReadInt32(9312), EmbeddedStrings.ReadString(12000))
                        Return EmbeddedData.ReadInt32(9316) <> 0
                    End If

                Case 1
                    ' The tag is selected by ID before each write. The payload is
                    ' _proofData.NFCDataAsHexBytes(), which is the same byte sequence that stage 2
                    ' compares against.
                    If _cprComm.SelectTag(_transponders(EmbeddedData.ReadInt32(9320)).ID) Then
                        If _cprComm.WriteBlocks(CType(EmbeddedData.ReadInt32(9324), ISOMode),
                                                        CULng(CLng(EmbeddedData.ReadInt32(9328))),
                                                        CByte(EmbeddedData.ReadInt32(9332)),
                                                        EmbeddedData.ReadInt32(9336),
                                                        EmbeddedData.ReadInt32(9340),
                                                        _proofData.NFCDataAsHexBytes()) Then
                            stage = stage + EmbeddedData.ReadInt32(9344)
                            attempts = EmbeddedData.ReadInt32(9348)
                        Else
                            ' On a failed write, the log arguments carry the transponder text,
                            ' LastStatus as a hex byte and LastErrorText. CByte raises
                            ' OverflowException if LastStatus falls outside 0 to 255.
                            attempts = attempts + EmbeddedData.ReadInt32(9352)
                            Dim writeLevel As Integer = EmbeddedData.ReadInt32(9356)
                            Dim writeMessage As String = EmbeddedStrings.ReadString(12425)
                            logArgs = New Object(EmbeddedData.ReadInt32(9360) - 1) {}
                            logArgs(EmbeddedData.ReadInt32(9364)) = _transponders(EmbeddedData.ReadInt32(9368)).ToString()
                            statusByte = CByte(_cprComm.LastStatus)
                            logArgs(EmbeddedData.ReadInt32(9372)) = statusByte.ToHex()
                            logArgs(EmbeddedData.ReadInt32(9376)) = _cprComm.LastErrorText
                            logger.Log(CType(writeLevel, LogLevel), writeMessage, logArgs)
                        End If
                    Else
                        ' A failed select uses one attempt, just as a failed write does. Unlike a
                        ' failed write, it also posts a LabelList line.
                        attempts = attempts + EmbeddedData.ReadInt32(9380)
                        Dim selectLevel As Integer = EmbeddedData.ReadInt32(9384)
                        Dim selectMessage As String = EmbeddedStrings.ReadString(12510)
                        logArgs = New Object(EmbeddedData.ReadInt32(9388) - 1) {}
                        logArgs(EmbeddedData.ReadInt32(9392)) = _transponders(EmbeddedData.ReadInt32(9396)).ToString()
                        statusByte = CByte(_cprComm.LastStatus)
                        logArgs(EmbeddedData.ReadInt32(9400)) = statusByte.ToHex()
                        logArgs(EmbeddedData.ReadInt32(9404)) = _cprComm.LastErrorText
                        logger.Log(CType(selectLevel, LogLevel), selectMessage, logArgs)
                        LabelList.Items.Insert(EmbeddedData.ReadInt32(9408), EmbeddedStrings.ReadString(12635))
                    End If

                Case 2
                    ' The transponder is selected again before the read-back, so this stage does
                    ' not depend on selection state left over from the write stage.
                    If _cprComm.SelectTag(_transponders(EmbeddedData.ReadInt32(9412)).ID) Then
                        ' securityStatus starts as Nothing and is handed to ReadBlocks together
                        ' with _responseBuffer, which receives the block data.
                        Dim securityStatus As Byte() = Nothing
                        If _cprComm.ReadBlocks(CType(EmbeddedData.ReadInt32(9416), ISOMode),
                                                       CULng(CLng(EmbeddedData.ReadInt32(9420))),
                                                       CByte(EmbeddedData.ReadInt32(9424)),
                                                       CByte(EmbeddedData.ReadInt32(9428)),
                                                       _responseBuffer,
                                                       securityStatus) Then
                            ' The expected bytes are compared with a slice of _responseBuffer
                            ' taken at a stored offset and length. The Compare result must equal a
                            ' stored code for the data to count as verified.
                            If ArrayEx.Compare(Of Byte)(_proofData.NFCDataAsHexBytes(),
                                                        ArrayEx.GetSubset(Of Byte)(_responseBuffer,
                                                                                   EmbeddedData.ReadInt32(9432),
                                                                                   EmbeddedData.ReadInt32(9436))) = EmbeddedData.ReadInt32(9440) Then
                                ' Verified data alone is not enough. Two individual bytes of
                                ' _responseBuffer must also equal stored values before the
                                ' database is updated.
                                If _responseBuffer(EmbeddedData.ReadInt32(9444)) = EmbeddedData.ReadInt32(9448) AndAlso
                                   _responseBuffer(EmbeddedData.ReadInt32(9452)) = EmbeddedData.ReadInt32(9456) Then
                                    ' The database row is written only after both checks pass. If
                                    ' UpdateiProofTable fails, the method returns False directly.
                                    ' Otherwise it returns the stored outcome.
                                    If Not _database.UpdateiProofTable(_profileName, _proofData,
                                                        _transponders(EmbeddedData.ReadInt32(9460)).ToString()) Then Return False
                                    Return EmbeddedData.ReadInt32(9464) <> 0
                                End If

                                ' When the data matches but either of the two bytes differs, the
                                ' transponder is logged and the method returns without retrying.
                                Dim lockLevel As Integer = EmbeddedData.ReadInt32(9468)
                                Dim lockMessage As String = EmbeddedStrings.ReadString(12898)
                                logArgs = New Object(EmbeddedData.ReadInt32(9472) - 1) {}
                                logArgs(EmbeddedData.ReadInt32(9476)) = _transponders(EmbeddedData.ReadInt32(9480)).ToString()
                                logger.Log(CType(lockLevel, LogLevel), lockMessage, logArgs)
                                Return EmbeddedData.ReadInt32(9484) <> 0
                            End If

                            ' A mismatch between the read-back and the written bytes ends the
                            ' method without retrying, because a repeated read would return the
                            ' same content.
                            Dim compareLevel As Integer = EmbeddedData.ReadInt32(9488)
                            Dim compareMessage As String = EmbeddedStrings.ReadString(12961)
                            logArgs = New Object(EmbeddedData.ReadInt32(9492) - 1) {}
                            logArgs(EmbeddedData.ReadInt32(9496)) = _transponders(EmbeddedData.ReadInt32(9500)).ToString()
                            logger.Log(CType(compareLevel, LogLevel), compareMessage, logArgs)
                            Return EmbeddedData.ReadInt32(9504) <> 0
                        End If

                        ' A failed ReadBlocks uses one attempt and logs the reader status and
                        ' error text. The next pass then selects the tag and reads again.
                        attempts = attempts + EmbeddedData.ReadInt32(9508)
                        Dim readLevel As Integer = EmbeddedData.ReadInt32(9512)
                        Dim readMessage As String = EmbeddedStrings.ReadString(13026)
                        logArgs = New Object(EmbeddedData.ReadInt32(9516) - 1) {}
                        logArgs(EmbeddedData.ReadInt32(9520)) = _transponders(EmbeddedData.ReadInt32(9524)).ToString()
                        statusByte = CByte(_cprComm.LastStatus)
                        logArgs(EmbeddedData.ReadInt32(9528)) = statusByte.ToHex()
                        logArgs(EmbeddedData.ReadInt32(9532)) = _cprComm.LastErrorText
                        logger.Log(CType(readLevel, LogLevel), readMessage, logArgs)
                    Else
                        ' A failed select in the read stage uses one attempt and is logged, but
                        ' unlike stage 1 it adds no LabelList line.
                        attempts = attempts + EmbeddedData.ReadInt32(9536)
                        Dim selectLevel As Integer = EmbeddedData.ReadInt32(9540)
                        Dim selectMessage As String = EmbeddedStrings.ReadString(13119)
                        logArgs = New Object(EmbeddedData.ReadInt32(9544) - 1) {}
                        logArgs(EmbeddedData.ReadInt32(9548)) = _transponders(EmbeddedData.ReadInt32(9552)).ToString()
                        statusByte = CByte(_cprComm.LastStatus)
                        logArgs(EmbeddedData.ReadInt32(9556)) = statusByte.ToHex()
                        logArgs(EmbeddedData.ReadInt32(9560)) = _cprComm.LastErrorText
                        logger.Log(CType(selectLevel, LogLevel), selectMessage, logArgs)
                    End If
            End Select
        End While

        ' Reached when attempts reaches _scanRetries in whichever stage is active, or when the
        ' loop never ran because _scanRetries is zero or less.
        Return EmbeddedData.ReadInt32(9564) <> 0
    End Function

End Class
