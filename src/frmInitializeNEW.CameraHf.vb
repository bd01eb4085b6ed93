' Initializes a label in a staged loop: a camera snapshot yields the label code, which is stored
' in the shared HF tag data object, written to the first entry of the transponder list and then
' read back into a shared buffer for comparison. The form's camera, reader connection, transponder
' list and settings must be set up before the call. Progress and failures go to the log and to the
' top of the result list.
Imports Cognex.InSight
Imports NorthernApex.RFID.FEIG
Imports NorthernApex

Partial Public Class frmInitializeNEW
    Inherits System.Windows.Forms.Form

#Region "Label Procedures"

    ''' <summary>
    ''' Takes a picture and reads the label code, writes it to the label's transponder and reads it back to verify it
    ''' </summary>
    ''' <returns>A bool indicating success or failure to initialize the label</returns>
    Private Function TryInitializeLabel() As Boolean
        ' Fails at once, without using any attempts, when there is no camera object or it reports
        ' not connected.
        If _camera Is Nothing OrElse _camera.State = CvsInSightState.NotConnected Then
            Logger.Log(Logger.LogLevel.Error, "Vision System Not Connected.")
            ResultList.Items.Insert(0, "Vision System Not Connected.")
            Return False
        End If

        Dim tagData As String
        Dim attempt As Integer = 0
        Dim stage As Integer = 0
        tagData = Nothing

        ' Stage 0 acquires, 1 writes and 2 verifies; attempt resets on each stage change, so each
        ' stage gets its own ScanRetries tries. Example with ScanRetries = 3: the label is missed
        ' once, then found (stage 1, attempt 0), the write fails twice and then succeeds (stage
        ' 2), and a matching read returns True. A zero or negative ScanRetries skips the loop and
        ' returns False.
        While attempt < _settings.Profile.ScanRetries
            Select Case stage
                Case 0
                    ' Triggers an acquisition and then takes the result set; a Nothing result set
                    ' is handled like a lost connection below.
                    _camera.ManualAcquire(True)
                    Dim results As CvsResultSet = _camera.Results

                    If results IsNot Nothing Then
                        ' The code cell is located through a symbolic tag built from the label
                        ' code tool name; a missing tag ends the call without a retry.
                        Dim newTag As CvsSymbolicTag = _camera.SymbolicTags(_labelCodeToolName & ".LabelCode")

                        Dim location As New CvsCellLocation
                        ImageBox.Image = results.Image.ToBitmap()

                        If newTag IsNot Nothing Then
                            location = newTag.CellLocation
                        Else
                            ResultList.Items.Insert(0, "The Symbolic Tag Does not Exist: " & _labelCodeToolName)
                            Return False
                        End If

                        ' Only a LocateFailed status counts as a missed label and costs an
                        ' attempt; any other status reads the cell value as the code.
                        If results.Status <> CvsResultSetStatus.LocateFailed Then
                            Dim codeCell As Cognex.InSight.Cell.CvsCell = results.Cells(location)
                            Dim codeReadString As String = codeCell.Value

                            tagData = codeReadString
                            ' Setting DataStr supplies the byte array and block length that stage
                            ' 1 writes and stage 2 compares against.
                            _currentTagDataHf.DataStr = tagData
                            stage += 1
                            attempt = 0
                        Else
                            tagData = Nothing
                            ResultList.Items.Insert(0, "Label Not Found.")
                            attempt += 1
                        End If
                    Else
                        Logger.Log(Logger.LogLevel.Error, "Vision System Not Connected.")
                        ResultList.Items.Insert(0, "Vision System Not Connected.")
                        Return False
                    End If

                Case 1
                    ' A failed select or write costs one attempt of the current stage; the write
                    ' starts at block 0 with DataBlockLength blocks of BlockSize bytes.
                    If _cprComm.SelectTag(_transponders(0).ID) Then
                        If _cprComm.WriteBlocks(ISOMode.Selected, 0UL, 0, _currentTagDataHf.DataBlockLength, _currentTagDataHf.BlockSize, _currentTagDataHf.DataAsByteArray) Then
                            stage += 1
                            attempt = 0
                        Else
                            attempt += 1
                            Logger.Log(Logger.LogLevel.Warning, "Label {0}: writing the transponder failed ({1}): {2}", _tagId, GetStatusText(CByte(_cprComm.Status)), _cprComm.ErrorMessage)
                        End If
                    Else
                        attempt += 1
                        Logger.Log(Logger.LogLevel.Warning, "Label {0}: selecting the transponder failed ({1}): {2}", _tagId, GetStatusText(CByte(_cprComm.Status)), _cprComm.ErrorMessage)
                        ResultList.Items.Insert(0, "Transponder not found.")
                    End If

                Case 2
                    If _cprComm.SelectTag(_transponders(0).ID) Then
                        Dim securityStatus As Byte() = Nothing
                        ' Reads the same number of blocks from block 0 into _readBuffer; a failed
                        ' read or select is retried.
                        If _cprComm.ReadBlocks(ISOMode.Selected, 0UL, 0, CByte(_currentTagDataHf.DataBlockLength), _readBuffer, securityStatus) Then
                            ' A successful read that differs from the written bytes is final and
                            ' returns False without using the remaining attempts.
                            If NorthernApex.Utility.ArrayEx.Compare(Of Byte)(_currentTagDataHf.DataAsByteArray, _readBuffer) = 0 Then
                                Return True
                            End If
                            Logger.Log(Logger.LogLevel.Error, "Label {0}: verification failed, the data read back does not match.", _tagId)
                            Return False
                        End If
                        attempt += 1
                        Logger.Log(Logger.LogLevel.Warning, "Label {0}: reading the transponder failed ({1}): {2}", _tagId, GetStatusText(CByte(_cprComm.Status)), _cprComm.ErrorMessage)
                    Else
                        attempt += 1
                        Logger.Log(Logger.LogLevel.Warning, "Label {0}: selecting the transponder for verification failed ({1}): {2}", _tagId, GetStatusText(CByte(_cprComm.Status)), _cprComm.ErrorMessage)
                    End If
            End Select
        End While
        ' Reached when any stage runs out of attempts.
        Return False

    End Function

    ''' <summary>
    ''' The reader's status byte for the log; its meaning follows in the reader's error message.
    ''' </summary>
    Private Function GetStatusText(ByVal status As Byte) As String
        ' Formats the byte as two uppercase hex digits, so 5 gives "status 05h" and 130 gives
        ' "status 82h".
        Return String.Format("status {0:X2}h", status)
    End Function

#End Region

End Class
