' Reads a label string from an In-Sight camera, looks it up in the database, writes the matching
' record and a frame buffer to an RFID tag through a FEIG reader, then reads the tag back to check
' it. ProcessLabelResult runs these as numbered steps inside one retry loop and returns whether
' the label ends up done. Steps pass data through shared form fields: labelToCheck goes from the
' camera step to the lookup, and _proofData goes from the lookup to every tag step. Every tag step
' uses the first entry of _transponders. GetLogString formats that transponder for logs and for
' the database update.
Imports NorthernApex
Imports NorthernApex.Logger
Imports NorthernApex.RFID.FEIG
Imports NorthernApex.Utility

Partial Public Class frmInitialize
    Inherits System.Windows.Forms.Form

#Region "ProcessLabelResult"
    ''' <summary>
    ''' Returns False when the camera gives nothing, a step fails or its tries run out, and True for
    ''' a written and saved label or one already valid or set; details are in the log and LabelList.
    ''' If _scanRetries is zero or less, the loop never runs and nothing is read or written.
    ''' </summary>
    Private Function ProcessLabelResult() As Boolean
        If _cameraDevice Is Nothing OrElse _cameraDevice.State = Cognex.InSight.CvsInSightState.Online Then
            L.W(LogLevel.Warning, "Label is already encoded and validated. Skipping.")
            Me.LabelList.Items.Insert(0, "Label is already encoded and validated. Skipping.")
            Return True
        End If

        Dim startCount As Integer = 0
        Dim cnt As Integer = 0
        ' Declared outside the loop so the value read in step 0 is still there when step 1 runs on
        ' a later pass.
        Dim labelToCheck As String = Nothing

        ' cnt is the current step, from 0 to 4. startCount counts retries of that step and goes
        ' back to 0 each time a step after the match succeeds, so the picture and match share up to
        ' _scanRetries tries and each later step gets its own. When they run out, False is returned.
        While startCount < _scanRetries
            Dim result4Label As Cognex.InSight.CvsResultSet
            Dim cellToFind As Cognex.InSight.CvsCellLocation
            Dim tag As Cognex.InSight.CvsSymbolicTag

            Select Case cnt
                Case 0
                    ' Triggers a single acquisition, and Results is read right after it; a Nothing
                    ' result ends the run at once with no retry.
                    _cameraDevice.ManualAcquire(True)
                    result4Label = _cameraDevice.Results

                    If result4Label Is Nothing Then
                        L.W(LogLevel.Error, "pic_get_ResultDragTo is nothing")
                        LabelList.Items.Insert(0, "pic_get_ResultDragTo is nothing")
                        Return False
                    End If

                    Dim cd = _cameraDevice.SymbolicTags

                    ' The tag name is _jobName with a fixed suffix; if the camera has no such tag,
                    ' the run ends with False without using a retry.
                    tag = cd.Item(_jobName & "ReadString")
                    cellToFind = Nothing

                    If Not tag Is Nothing Then
                        cellToFind = tag.CellLocation
                    Else
                        LabelList.Items.Insert(0, "No such tag: " & _jobName)
                        Return False
                    End If

                    ' Only an Ok status lets the cell be read and moves on to step 1; any worse
                    ' status uses one retry and takes a new picture.
                    If result4Label.MostSevereStatus = Cognex.InSight.CvsStatusLevel.Ok Then
                        Dim tempResultsCell As Cognex.InSight.Cell.CvsCell = result4Label.Cells(cellToFind)
                        labelToCheck = tempResultsCell.Value
                        cnt += 1
                    Else
                        labelToCheck = Nothing
                        LabelList.Items.Insert(0, "Can't Find Result String")
                        startCount += 1
                    End If

                Case 1
                    ' tmpValid is True when RetrieveiProofData returns False, and the later steps
                    ' use _proofData as this call leaves it.
                    Dim tmpValid As Boolean = Not _database.RetrieveiProofData(_profileName, labelToCheck, _proofData)

                    If tmpValid Then
                        _serialData = _proofData.ToString

                        ' A record that already has a TagId ends the run with True, so nothing is
                        ' written to the RFID tag.
                        If Not String.IsNullOrEmpty(_proofData.TagId) Then
                            LabelList.Items.Insert(0, "Tag Already Valid")
                            L.W(LogLevel.Warning, "Tag Already Valid: {0} -> {1}", _proofData.iProofBC, _proofData.ID.ToString)
                            Return True
                        Else
                            cnt += 1
                            startCount = 0
                        End If

                    Else

                        ' Failed lookups share the retry count with step 0; for example, with
                        ' _scanRetries = 3, one bad picture (1), one lookup miss (2) and one more
                        ' bad picture (3) end the loop with False.
                        startCount = startCount + 1
                        ' The next try takes a new picture.
                        cnt = 0
                        L.W(LogLevel.Warning, "Not Valid in DB: {0}", labelToCheck)
                        LabelList.Items.Insert(0, "Not Valid in DB")
                    End If

                Case 2
                    ' Steps 2 to 4 each select _transponders(0) before acting, so the collection
                    ' needs at least one entry, and only the first is used. A failure keeps cnt
                    ' unchanged, so the same step runs again.
                    If _cprComm.SelectTag(_transponders(0).ID) Then
                        ' These bytes from the record are what step 4 compares against the first 8
                        ' bytes read back.
                        If _cprComm.WriteBlocks(ISOMode.ISO18000_6A, 0, 32, 0, 8, _proofData.NFCDataAsHexBytes()) Then
                            cnt += 1
                            startCount = 0
                        Else
                            startCount += 1
                            L.W(LogLevel.Warning, "Invalid FEIG Tag ID: {0}, Status: {1}, Msg: {2}", GetLogString(_transponders(0)), CByte(_cprComm.Status).ToString, _cprComm.StatusText)
                        End If
                    Else
                        startCount += 1
                        L.W(LogLevel.Warning, "Can't Find FEIG Tag ID: {0}, Status: {1}, Msg: {2}", GetLogString(_transponders(0)), CByte(_cprComm.Status).ToString, _cprComm.StatusText)
                        LabelList.Items.Insert(0, "Can't Find FEIG Tag ID")
                    End If

                Case 3
                    If _cprComm.SelectTag(_transponders(0).ID) Then
                        ' Uses the same WriteBlocks arguments as step 2, with _frameBuffer as the
                        ' data.
                        If _cprComm.WriteBlocks(ISOMode.ISO18000_6A, 0, 32, 0, 8, _frameBuffer) Then
                            cnt += 1
                            startCount = 0
                        Else
                            startCount += 1
                            L.W(LogLevel.Warning, "Can't Read FEIG Tag ID: {0}, Status: {1}, Msg: {2}", GetLogString(_transponders(0)), CByte(_cprComm.Status).ToString, _cprComm.StatusText)
                        End If
                    Else
                        startCount += 1
                        L.W(LogLevel.Warning, "Can't Select FEIG Tag ID: {0}, Status: {1}, Msg: {2}", GetLogString(_transponders(0)), CByte(_cprComm.Status).ToString, _cprComm.StatusText)
                    End If

                Case 4

                    'Validate FEIG Tag Data
                    'Confirm agreement between SerialNumber and Label's irecord specified
                    If _cprComm.SelectTag(_transponders(0).ID) Then
                        ' After a successful read, bytes 0 to 7 of _responseBuffer hold the data
                        ' to compare and bytes 8 and 9 decide whether the database is updated.
                        If _cprComm.ReadBlocks(ISOMode.ISO18000_6A, 0, 32, 8, _responseBuffer, Nothing) Then
                            Dim expectedData As Byte() = _proofData.NFCDataAsHexBytes()
                            Dim epcData = ArrayEx.GetSubset(Of Byte)(_responseBuffer, 0, 8)
                            ' A result of 0 counts as a match. Any other result returns False at
                            ' once, with no retry, unlike a failed select or read.
                            Dim intComp = ArrayEx.Compare(Of Byte)(expectedData, epcData)
                            If intComp = 0 Then

                                'check if it is a good tag and if not already set it to good and save it to the database
                                If _responseBuffer(8) = 0 AndAlso _responseBuffer(9) = 0 Then
                                    ' The method returns whatever the database update reports, so
                                    ' a failed save gives False after the tag has been written and
                                    ' checked.
                                    Dim saved As Boolean = _database.UpdateiProofTable(_profileName, _proofData, GetLogString(_transponders(0)))
                                    Return saved
                                End If
                                L.W(LogLevel.Warning, "Tag Already Set: {0}", GetLogString(_transponders(0)))
                                Return True
                            End If
                            L.W(LogLevel.Warning, "Tag Compare Failed: {0}", GetLogString(_transponders(0)))
                            Return False
                        End If

                        ' Reached only when the read fails; the next pass selects the tag again
                        ' and reads again.
                        startCount += 1
                        L.W(LogLevel.Warning, "Can't Read FEIG Tag Data: {0}, Status: {1}, Msg: {2}", GetLogString(_transponders(0)), CByte(_cprComm.Status).ToString, _cprComm.StatusText)
                    Else
                        startCount += 1
                        L.W(LogLevel.Warning, "Can't Select FEIG Tag ID: {0}, Status: {1}, Msg: {2}", GetLogString(_transponders(0)), CByte(_cprComm.Status).ToString, _cprComm.StatusText)
                    End If

            End Select

        End While

        ' Reached only when startCount reaches _scanRetries, or when the loop never runs.
        Return False
    End Function

    ''' <summary>
    ''' The transponder's ToString text is used in every tag log line and is also passed to
    ''' UpdateiProofTable.
    ''' </summary>
    Private Function GetLogString(ByVal transponder As OBIDComm.ISOTransponderData) As String
        Return transponder.ToString()
    End Function
#End Region


End Class
