' Records batch results in the log table and runs the retry loop that scans or programs one label.
' SaveLogEntry builds a LogTableRow from the _settings counters, the two text boxes and
' _batchStopwatch, adds it to the dataset and writes it back through LogAdapter. TryScanLabel
' tries up to the profile's ScanRetries times, picking one device or tag-type path per attempt. On
' success it logs the tag activity, updates StatusLabel and ResultList, and may turn _blockBuffer
' into _serialData. Both methods rely on _settings, _tagId and the stopwatches being set before
' they are called.
Partial Class frmInitializeNEW
    Inherits System.Windows.Forms.Form

    Private Sub SaveLogEntry()
        ' Logging is skipped when both the success and failure counters match stored values, so
        ' such a batch adds no row.
        If _settings.Successes = Singletons.EmbeddedData.ReadInt32(12392) And _settings.Failures = Singletons.EmbeddedData.ReadInt32(12396) Then
            Return
        End If
        ' The row comes from the dataset's log table but does not join it until LogRowAdder runs
        ' below.
        Dim row As LabelsDBDataSet.LogTableRow = Singletons.LogTableRowFactory.Invoke(Singletons.DataSetLogTableReader.Invoke(LabelsDataSet))
        Singletons.LogProfileNameSetter.Invoke(row, _settings.Profile.ProfileName)
        Singletons.LogRunTypeSetter.Invoke(row, Singletons.EmbeddedStrings.ReadString(10794))
        ' The run name joins the search text, a stored separator and the name text, in that order.
        Singletons.LogRunNameSetter.Invoke(row, Singletons.ThreeStringConcatenator.Invoke(Singletons.TextBoxTextReader.Invoke(SearchTextBox), Singletons.EmbeddedStrings.ReadString(10823), Singletons.TextBoxTextReader.Invoke(NameTextBox)))
        Singletons.LogPassedSetter.Invoke(row, _settings.Successes)
        Singletons.LogFailedSetter.Invoke(row, _settings.Failures)
        Dim logRow As LabelsDBDataSet.LogTableRow = row
        Dim currentTime As DateTime = Singletons.CurrentTimeReader.Invoke()
        ' The current time is formatted to text and parsed back to a date, so the stored stamp
        ' keeps only what that format keeps.
        Singletons.LogStampSetter.Invoke(logRow, Singletons.StringToDateConverter.Invoke(Singletons.DateTextFormatter.Invoke(currentTime)))
        ' Batch run time is stored as the stopwatch's elapsed value converted to text.
        Singletons.LogRunTimeSetter.Invoke(row, Singletons.StopwatchElapsedReader.Invoke(_batchStopwatch).ToString())
        Singletons.LogRowAdder.Invoke(Singletons.DataSetLogTableReader.Invoke(LabelsDataSet), row)
        ' Only this update sends the added row to the database through LogAdapter; the returned
        ' count is held in a local.
        Dim updated As Integer = Singletons.LogTableUpdater.Invoke(LogAdapter, Singletons.DataSetLogTableReader.Invoke(LabelsDataSet))
    End Sub

    Private Function TryScanLabel() As Boolean
        Dim attempt As Integer = Singletons.EmbeddedData.ReadInt32(12400)
        ' In Mercury mode the pending label is set to a stored string and scanning goes ahead
        ' without checking whether the tag is already encoded.
        If _isMercuryMode Then
            _pendingLabel = Singletons.EmbeddedStrings.ReadString(13515)
        ElseIf Singletons.EncodedTagChecker.Invoke(_dbManager, _settings.Profile.ProfileName, _tagId) Then
            ' An already-encoded tag is reported in ResultList and becomes the pending label, and
            ' the method returns without entering the retry loop.
            Singletons.ListBoxItemInserter.Invoke(Singletons.ListBoxItemsReader.Invoke(ResultList), Singletons.EmbeddedData.ReadInt32(12404), Singletons.TwoStringConcatenator.Invoke(_tagId, Singletons.EmbeddedStrings.ReadString(10826)))
            _pendingLabel = _tagId
            Return Singletons.EmbeddedData.ReadInt32(12408) <> 0
        End If
        Dim result As Boolean = (Singletons.EmbeddedData.ReadInt32(12412) And &HFF) <> 0
        ' Branch order decides the path: any device object present wins over a job name, which
        ' wins over the tag-type checks, and VerifyTag is the fallback. Paths that set attempt to
        ' ScanRetries run only once.
        While attempt < _settings.Profile.ScanRetries
            If _avedroDevice IsNot Nothing Then
                result = WriteTagIdentity()
            ElseIf _aspTag IsNot Nothing Then
                result = ProgramLabel(_tagId)
            ElseIf _zalbeNexTag IsNot Nothing Then
                result = VerifyTagAfi()
            ElseIf Not Singletons.EmptyStringChecker.Invoke(_jobName) Then
                result = ReadTagWithRetries()
                attempt = _settings.Profile.ScanRetries
            ElseIf Singletons.VbStringComparer.Invoke(_settings.Profile.TagType, Singletons.EmbeddedStrings.ReadString(13321), Singletons.EmbeddedData.ReadInt32(12416) <> 0) = Singletons.EmbeddedData.ReadInt32(12420) Then
                result = TryInitializeLabel()
                attempt = _settings.Profile.ScanRetries
                ' After one initialization pass, the serial data is taken from the HF tag data
                ' text.
                _serialData = Singletons.HfTagDataTextReader.Invoke(_currentTagDataHf)
            ElseIf Singletons.VbStringComparer.Invoke(_settings.Profile.TagType, Singletons.EmbeddedStrings.ReadString(13354), Singletons.EmbeddedData.ReadInt32(12424) <> 0) = Singletons.EmbeddedData.ReadInt32(12428) Then
                result = ScanTags()
                attempt = _settings.Profile.ScanRetries
                _serialData = Singletons.TagDataTextReader.Invoke(_tagData)
            Else
                result = VerifyTag()
            End If
            If result Then
                ' A successful scan is written to tag activity before the status bar and list are
                ' updated.
                Dim logged As Boolean = _dbManager.InsertTagActivityEntry(_settings, _tagId, _serialData)
                Dim statusTarget As System.Windows.Forms.ToolStripStatusLabel = StatusLabel
                Dim statusText As String = Singletons.EmbeddedStrings.ReadString(10883)
                Dim stamp As DateTime = Singletons.CurrentTimeReader.Invoke()
                Singletons.ToolStripItemTextSetter.Invoke(statusTarget, Singletons.TwoStringConcatenator.Invoke(statusText, Singletons.LongTimeFormatter.Invoke(stamp)))
                ' The scan stopwatch stops here, so the milliseconds shown in the list cover the
                ' time up to success.
                Singletons.StopwatchStopper.Invoke(_scanStopwatch)
                Dim items As System.Windows.Forms.ListBox.ObjectCollection = Singletons.ListBoxItemsReader.Invoke(ResultList)
                Dim position As Integer = Singletons.EmbeddedData.ReadInt32(12432)
                Dim lineFormat As String = Singletons.EmbeddedStrings.ReadString(10922)
                ' The array length and slot indexes come from stored values. Its slots carry the
                ' processed count, tag id, serial data and elapsed milliseconds for the format
                ' string.
                Dim values As Object() = New Object(Singletons.EmbeddedData.ReadInt32(12436) - 1) {}
                values(Singletons.EmbeddedData.ReadInt32(12440)) = _settings.Processed
                values(Singletons.EmbeddedData.ReadInt32(12444)) = _tagId
                values(Singletons.EmbeddedData.ReadInt32(12448)) = _serialData
                values(Singletons.EmbeddedData.ReadInt32(12452)) = Singletons.StopwatchMillisecondsReader.Invoke(_scanStopwatch)
                Singletons.ListBoxItemInserter.Invoke(items, position, Singletons.MessageFormatter.Invoke(lineFormat, values))
                If Not _isMercuryMode Then
                    _pendingLabel = _tagId
                End If
                If _isDataRequired Then
                    ' The buffer is combined with the profile's ConstantBytes. A Nothing result
                    ' triggers a profile write and a message box.
                    _blockBuffer = TransformBytes(_blockBuffer, _settings.Profile.ConstantBytes)
                    If _blockBuffer Is Nothing Then
                        WriteLabelFromProfile(Singletons.ObjectValueCopier.Invoke(Singletons.PlainObjectFactory.Invoke()), Singletons.EmptyEventArgsFactory.Invoke())
                        _initDone = Singletons.EmbeddedData.ReadInt32(12456) <> 0
                        Dim answer As System.Windows.Forms.DialogResult = Singletons.MessageBoxShower.Invoke(Singletons.EmbeddedStrings.ReadString(10436), Singletons.EmbeddedStrings.ReadString(10537), CType(Singletons.EmbeddedData.ReadInt32(12460), System.Windows.Forms.MessageBoxButtons), CType(Singletons.EmbeddedData.ReadInt32(12464), System.Windows.Forms.MessageBoxIcon))
                    End If
                    ' The buffer is rendered as text with a stored separator between bytes.
                    _serialData = NorthernApex.Utility.ArrayEx.AsString(Of Byte)(_blockBuffer, Singletons.EmbeddedStrings.ReadString(10124), "")
                    If _isMercuryMode Then
                        ' In Mercury mode the rendered text is also copied into _tagData.
                        Singletons.TagDataTextSetter.Invoke(_tagData, _serialData)
                    End If
                End If
                Return Singletons.EmbeddedData.ReadInt32(12468) <> 0
            End If
            ' Each failed attempt advances the counter by a stored step, so the loop ends once it
            ' reaches ScanRetries.
            attempt += Singletons.EmbeddedData.ReadInt32(12472)
        End While
        ' This is reached only when every allowed attempt has failed.
        Return Singletons.EmbeddedData.ReadInt32(12476) <> 0
    End Function
End Class
