' Logs a finished batch as a log-table row and runs the write-and-confirm loop for the current
' tag. InitializeLabels first asks the database whether the tag is already encoded. If not, it
' retries one device-specific routine up to _scanRetries times. On success it records tag
' activity, stops _loadStopwatch, lists the result and sets _expectedEpc, and may decode
' _expectedBuffer into _serialData.
Imports Microsoft.Reporting.WinForms
Imports System.Drawing.Printing
Imports NorthernApex
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports NorthernApex.Utility
Imports Singletons

Partial Public Class frmInitialize
    Inherits System.Windows.Forms.Form

    Private Sub SaveLogEntry()
        ' No row is written when both counts equal their embedded values.
        If _passedCount = EmbeddedData.ReadInt32(8424) And _failedCount = EmbeddedData.ReadInt32(8428) Then Exit Sub

        Dim Log As LabelsDBDataSet.LogTableRow = LabelsData.LogTable.NewLogTableRow()
        Log.ProfileName = _profileName
        Log.RunType = EmbeddedStrings.ReadString(10794)
        Log.RunName = SearchBox.Text & EmbeddedStrings.ReadString(10823) & NameBox.Text
        Log.Passed = _passedCount
        Log.Failed = _failedCount
        ' Round-tripping through the string form drops fractions of a second.
        Log.LogStamp = CDate(Date.Now.ToString())
        Log.RunTime = _batchStopwatch.Elapsed.ToString()

        LabelsData.LogTable.AddLogTableRow(Log)
        ' Without Update the new row stays only in the in-memory dataset.
        LogAdapter.Update(LabelsData.LogTable)
    End Sub

    Private Function InitializeLabels() As Boolean
        Dim iIteration As Integer = EmbeddedData.ReadInt32(8432)

        'Check to see if ID already exists in the database
        If _database.IsTagEncoded(_profileName, _tagId) Then
            LabelList.Items.Insert(EmbeddedData.ReadInt32(8436), _tagId & EmbeddedStrings.ReadString(10826))
            _expectedEpc = _tagId
            Return EmbeddedData.ReadInt32(8440) <> 0
        End If

        Dim labelWritten As Boolean = (EmbeddedData.ReadInt32(8444) And &HFF) <> 0

        While iIteration < _scanRetries

            ' Only the first non-null device field in this order is used, even if several are set.
            If _avedroDevice IsNot Nothing Then
                labelWritten = WriteTreatmentData()
            ElseIf _aspTag IsNot Nothing Then
                labelWritten = InitializeLabel(_tagId)
            ElseIf _zalbeNexTag IsNot Nothing Then
                labelWritten = VerifySystemInfo()
            ElseIf Not String.IsNullOrEmpty(_jobName) Then
                labelWritten = ProcessLabelResult()
                ' Job-name mode gets a single attempt, because this assignment ends the loop after
                ' the current pass.
                iIteration = _scanRetries
            Else
                labelWritten = ValidateTag()
            End If

            If labelWritten Then
                _database.InsertTagActivity(_profileName, SearchBox.Text, NameBox.Text, _tagId, CodeBox.Text, _serialData)

                StatusLabel.Text = EmbeddedStrings.ReadString(10883) & Date.Now.ToLongTimeString()

                'Stop stopwatch
                _loadStopwatch.Stop()

                ' The array size and the slot indexes must match the placeholders of the format
                ' string used below.
                Dim args As Object() = New Object(EmbeddedData.ReadInt32(8452) - 1) {}
                args(EmbeddedData.ReadInt32(8456)) = _readCount
                args(EmbeddedData.ReadInt32(8460)) = _tagId
                args(EmbeddedData.ReadInt32(8464)) = _serialData
                args(EmbeddedData.ReadInt32(8468)) = _loadStopwatch.ElapsedMilliseconds
                LabelList.Items.Insert(EmbeddedData.ReadInt32(8448), String.Format(EmbeddedStrings.ReadString(10922), args))

                _expectedEpc = _tagId

                If _isDataRequired Then
                    _expectedBuffer = Decode(_expectedBuffer, _dataOffset)
                    If _expectedBuffer Is Nothing Then
                        PrintLabels(New Object, New EventArgs)
                        _errorShown = EmbeddedData.ReadInt32(8472) <> 0
                        MessageBox.Show(EmbeddedStrings.ReadString(10436), EmbeddedStrings.ReadString(10537), CType(EmbeddedData.ReadInt32(8476), MessageBoxButtons), CType(EmbeddedData.ReadInt32(8480), MessageBoxIcon))
                    End If

                    _serialData = ArrayEx.AsString(Of Byte)(_expectedBuffer, EmbeddedStrings.ReadString(10124), "")
                    If _isMercuryMode Then
                        _tagData.DataStr = _serialData
                    End If
                End If

                Return EmbeddedData.ReadInt32(8484) <> 0
            End If

            ' If every attempt fails, the loop exits when iIteration reaches _scanRetries. If
            ' _scanRetries is at or below the starting count, no attempt is made.
            iIteration += EmbeddedData.ReadInt32(8488)
        End While

        Return EmbeddedData.ReadInt32(8492) <> 0
    End Function

End Class
