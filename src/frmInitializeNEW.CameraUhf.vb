' Checks a part by reading its serial number from an In-Sight camera, writing that number into the
' EPC memory of a UHF tag, and reading the tag back to compare. ScanTags is a small state machine:
' the stage variable picks the step, and each success moves to the next stage. It uses form fields
' for the camera, the reader connection, the profile settings, the tag data and the session token.
Imports NorthernApex.RFID.FEIG.ISC.ISO180006B
Imports NorthernApex.RFID.FEIG.ISC.ISO180006B.Commands.ISO180006B
Imports NorthernApex.RFID.FEIG.ISC.ISO180006B.Indramat
Imports NorthernApex.RFID.ThingMagic
Imports NorthernApex.RFID.ThingMagic.C1G2
Imports Cognex.InSight
Imports Cognex.InSight.Locator
Imports AvedroRfid.Utilities.Utility
Imports NorthernApex.Logger

Partial Public Class frmInitializeNEW
    Inherits System.Windows.Forms.Form

#Region "Fields"

#End Region

#Region "Methods"

    ''' <summary>
    ''' Runs three stages in order (camera read of the serial number, tag write, read-back compare)
    ''' using one shared retry counter. Returns False on a lost camera connection, a read-back
    ''' mismatch or when the retries run out.
    ''' </summary>
    Private Function ScanTags() As Boolean
        ' With no camera, or a camera that is offline, the method returns True at once, so no tag
        ' is written or checked.
        If (_camera Is Nothing OrElse _camera.State = Cognex.InSight.CvsInSightState.Offline) Then
            Log(LogLevel.Debug, "No Insight, RFID check only")
            ResultList.Items.Insert(0, "No Scan - Manual Check")
            Return True
        End If
        Dim serialNumber As String
        Dim scanCount As Integer = 0
        Dim tag As NorthernApex.RFID.ThingMagic.C1G2.RFIDTag
        Dim stage As Integer = 0
        serialNumber = Nothing
        tag = Nothing
        ' scanCount goes back to 0 each time a stage succeeds, so each stage gets the full
        ' ScanRetries attempts. With ScanRetries = 3, two failed reads and then a good one still
        ' leave the write three tries. If ScanRetries is 0 or less, the loop never runs and the
        ' method returns False.
        While scanCount < _settings.Profile.ScanRetries
            Dim resultsSerialNumber As CvsResultSet
            Dim location As CvsCellLocation
            Dim serialNumberTag As CvsSymbolicTag
            Select Case stage
                Case 0
                    'first stage, read the serial number with the camera.
                    _camera.ManualAcquire(True)
                    resultsSerialNumber = _camera.Results
                    If resultsSerialNumber IsNot Nothing Then
                        ' The cell is found through a symbolic tag named from the session token.
                        ' If it is missing, the method returns True without writing anything.
                        serialNumberTag = _camera.SymbolicTags(_sessionToken & ".SerialNumber")
                        location = Nothing
                        ' The image is shown even when the result code is not Success, so the
                        ' operator can see why a read failed.
                        ImageBox.Image = resultsSerialNumber.Image.ToBitmap()
                        If serialNumberTag IsNot Nothing Then
                            location = serialNumberTag.CellLocation
                        Else
                            ResultList.Items.Insert(0, "Tag Not Found: " & _sessionToken)
                            Return True
                        End If
                        If resultsSerialNumber.ResultCode = CvsResultCode.Success Then
                            serialNumber = resultsSerialNumber.Cells(location).Value
                            ' The serial number is stored here so that DataAsUnt16Array, used by
                            ' both the write and the compare, holds it.
                            _tagData.DataStr = serialNumber
                            stage += 1
                            scanCount = 0
                        Else
                            serialNumber = Nothing
                            ResultList.Items.Insert(0, "No Serial Number Found")
                            scanCount += 1
                        End If
                    Else
                        Log(LogLevel.Warning, "Lost Connection To Camera")
                        ResultList.Items.Insert(0, "Lost Connection")
                        Return False
                    End If
                Case 1
                    'second stage, attempt to write the tag
                    If _mercuryComm.WriteTag(1, NorthernApex.RFID.ThingMagic.C1G2.MemoryBank.EPC, 2, _tagData.DataAsUnt16Array) Then
                        stage += 1
                        scanCount = 0
                    Else
                        scanCount += 1
                        Log(LogLevel.Error, "Write tag failed, try again.", CByte(_mercuryComm.ErrorCode).ToString(), _mercuryComm.ErrorMessage)
                    End If
                Case 2
                    'third stage, read the tag that was written and verify it was written correctly.
                    If _mercuryComm.ReadTag(tag, 1000) Then
                        ' A nonzero compare means the read-back data differs. That returns False
                        ' right away and is not retried.
                        If NorthernApex.Utility.ArrayEx.Compare(Of UShort)(tag.Data, _tagData.DataAsUnt16Array) <> 0 Then
                            Return False
                        End If
                        Log(LogLevel.Information, "Tag data verified for serial number {0}", _tagData.DataStr)
                        Return True
                    Else
                        scanCount += 1
                        Log(LogLevel.Error, "Read tag failed, try again.", CByte(_mercuryComm.ErrorCode).ToString(), _mercuryComm.ErrorMessage)
                    End If
            End Select
        End While
        ' Reached only when the current stage has used up its retries.
        Return False
    End Function

#End Region

End Class
