Imports AvedroRfid
Imports NorthernApex
Imports NorthernApex.Utility
Imports NorthernApex.RFID
Imports NorthernApex.RFID.FEIG
Imports NorthernApex.RFID.ThingMagic
Imports Cognex.InSight
Imports Cognex.InSight.Cell

Partial Public Class frmInitializeNEW
	Inherits System.Windows.Forms.Form

#Region " INTELLIGENT CAMERA OCR "

	Private Const LOGCAT As String = "Camera OCR: "

	''' <summary>
	''' Reads the OCR text, matches it with the label data and writes it to the RFID tag.
	''' </summary>
	''' <returns>Returns whether outcome was successful.</returns>
	Private Function ReadTagWithRetries() As Boolean
		' Sanity check.
		If (_camera Is Nothing OrElse _camera.State = CvsInSightState.Offline) Then
			Const ERROR_MSG1 As String = "Confirm Camera Ethernet Connection"
			Logger.Log(Logger.LogLevel.Error, LOGCAT & ERROR_MSG1)
			ResultList.Items.Insert(0, ERROR_MSG1)
			Return False
		End If

		Dim error_message As String
		' Every stage advance after the match resets tries to 0, so ScanRetries limits the retries
		' of the picture and match together, then of each later stage separately. With ScanRetries
		' of 0 or less the loop never runs and the result is False.
		Dim tries As Integer = 0
		' Stages run in order: 0 takes the picture, 1 matches the text, 2 writes the label
		' data, 3 writes the init command, 4 verifies.
		Dim stage As Integer = 0
		error_message = Nothing

		' Loop until successful...
		Do While tries < _settings.Profile.ScanRetries
			Dim statusCode As Byte
			Select Case stage
				Case 0
					' Take the picture and read the OCR text.
					_camera.ManualAcquire(True)
					Dim resultSet As CvsResultSet = _camera.Results
					If (resultSet IsNot Nothing) Then
						' if we have a symbolic, use the symbolic.
						Dim symbol As CvsSymbolicTag = _camera.SymbolicTags(_jobName & "VS_RF_Data")
						Dim loc As CvsCellLocation = Nothing
						If (symbol IsNot Nothing) Then
							loc = symbol.CellLocation
						Else
							' A missing symbolic tag ends the run at once without using a
							' retry.
							ResultList.Items.Insert(0, "Error. symbolic not found: " & _jobName)
							Return False
						End If
						If (resultSet.MostSevereStatus = CvsStatusLevel.Ok) Then
							Dim cell As CvsCell = resultSet.Cells.Item(loc)
							' error_message carries the OCR text into stage 1, where it is
							' also logged if the match fails.
							error_message = cell.Value
							stage += 1
						Else
							' Retry later.
							error_message = Nothing
							ResultList.Items.Insert(0, "Image capture failed. Retrying...")
							tries += 1
						End If
					Else
						Logger.Log(Logger.LogLevel.Error, LOGCAT & "Failed to take picture. Confirm Camera Cognex IP Address")
						ResultList.Items.Insert(0, "Confirm Camera Ethernet Connection")
						Return False
					End If

				Case 1
					' Store the text and match it with the label data.
					If (Not _dbManager.RetrieveiProofData(_settings.Profile.ProfileName, error_message, _proofData)) Then
						_serialData = _proofData.ID
						' A stored TagId ends the run with success before any RFID write or
						' verification.
						If (Not String.IsNullOrEmpty(_proofData.TagId)) Then
							ResultList.Items.Insert(0, "Barcode type is read type (not used)")
							Logger.Log(Logger.LogLevel.Debug, LOGCAT & "Barcode type is RICHO. {0}, Serial ID[{1}]", _proofData.iProofBC, _proofData.ID.ToString())
							Return True
						End If
						stage += 1
						tries = 0
					Else
						tries += 1
						' The next try takes a new picture.
						stage = 0
						Logger.Log(Logger.LogLevel.Error, LOGCAT & "Failed to capture data from camera. Reading [{0}]", error_message)
						ResultList.Items.Insert(0, "Cognex Error: the label ID could not be matched.")
					End If

				Case 2
					' Write the label data to the RFID tag.
					If (_cprComm.SelectTag(_transponders(0).ID)) Then
						' Label data goes to blocks 0 to 7: 8 blocks of 4 bytes, 32 bytes in
						' all, matching the 32 bytes compared in stage 4.
						If (_cprComm.WriteBlocks(ISOMode.Selected, 0, 0, 8, 4, _proofData.NFCDataAsHexBytes())) Then
							stage += 1
							tries = 0
						Else
							tries += 1
							statusCode = CByte(_cprComm.LastResponseFromReader)
							Logger.Log(Logger.LogLevel.Error, LOGCAT & "Failed to write label data [ Transponder: {0}, Result Code: {1}, Reader Port: {2} ].", _transponders(0).ToString(), statusCode.ToString(), _cprComm.ID)
						End If
					Else
						tries += 1
						statusCode = CByte(_cprComm.LastResponseFromReader)
						Logger.Log(Logger.LogLevel.Error, LOGCAT & "Failed to select the tag [ Transponder: {0}, Result Code: {1}, Reader Port: {2} ].", _transponders(0).ToString(), statusCode.ToString(), _cprComm.ID)
						ResultList.Items.Insert(0, "Failed to select the RFID tag. Retrying...")
					End If

				Case 3
					' Write the initialization command to the RFID tag.
					If (_cprComm.SelectTag(_transponders(0).ID)) Then
						' The init command goes to block 8, right after the label data, as 1
						' block of 4 bytes.
						If (_cprComm.WriteBlocks(ISOMode.Selected, 0, 8, 1, 4, _initCommandBytes)) Then
							stage += 1
							tries = 0
						Else
							tries += 1
							statusCode = CByte(_cprComm.LastResponseFromReader)
							Logger.Log(Logger.LogLevel.Error, LOGCAT & "Failed to write init command [ Transponder: {0}, Result Code: {1}, Reader Port: {2} ].", _transponders(0).ToString(), statusCode.ToString(), _cprComm.ID)
						End If
					Else
						tries += 1
						statusCode = CByte(_cprComm.LastResponseFromReader)
						Logger.Log(Logger.LogLevel.Error, LOGCAT & "Failed to select the tag [ Transponder: {0}, Result Code: {1}, Reader Port: {2} ].", _transponders(0).ToString(), statusCode.ToString(), _cprComm.ID)
					End If

				Case 4
					' Read back and verify the RFID tag.
					If (_cprComm.SelectTag(_transponders(0).ID)) Then
						Dim security As Byte() = Nothing
						' 9 blocks of 4 bytes give 36 bytes: bytes 0 to 31 hold the label data
						' and bytes 32 to 35 hold the init-command block.
						If (_cprComm.ReadBlocks(ISOMode.Selected, 0, 0, 9, _readBuffer, security)) Then
							Dim expected As Byte() = _proofData.NFCDataAsHexBytes()
							Dim actual As Byte() = ArrayEx.GetSubset(Of Byte)(_readBuffer, 0, 32)
							' A data or init-command mismatch returns False at once; only
							' failed select and read calls are retried.
							If (ArrayEx.Compare(Of Byte)(expected, actual) = 0) Then
								' Only the first two bytes of the init-command block are
								' checked.
								If (_readBuffer(32) = _initCommandBytes(0) AndAlso _readBuffer(33) = _initCommandBytes(1)) Then
									Return _dbManager.UpdateiProofTable(_settings.Profile.ProfileName, _proofData, _transponders(0).ToString())
								End If
								Logger.Log(Logger.LogLevel.Error, LOGCAT & "Init command not found on tag [ Transponder: {0} ].", _transponders(0).ToString())
								Return False
							End If
							Logger.Log(Logger.LogLevel.Error, LOGCAT & "Label data does not match tag [ Transponder: {0} ].", _transponders(0).ToString())
							Return False
						End If
						tries += 1
						statusCode = CByte(_cprComm.LastResponseFromReader)
						Logger.Log(Logger.LogLevel.Error, LOGCAT & "Failed to read the tag [ Transponder: {0}, Result Code: {1}, Reader Port: {2} ].", _transponders(0).ToString(), statusCode.ToString(), _cprComm.ID)
					Else
						tries += 1
						statusCode = CByte(_cprComm.LastResponseFromReader)
						Logger.Log(Logger.LogLevel.Error, LOGCAT & "Failed to select the tag [ Transponder: {0}, Result Code: {1}, Reader Port: {2} ].", _transponders(0).ToString(), statusCode.ToString(), _cprComm.ID)
					End If
			End Select
		Loop

		Return False
	End Function

#End Region

End Class
