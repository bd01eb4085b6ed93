' Runs the tag-processing cycle as a numbered step machine on the UI thread: wait for a tag,
' initialize labels, save profiles, prepare the next data value, optionally signal an external
' device, then update counters and pause. TryReadTag polls one of two reader paths until a
' deadline and publishes the tag id through _tagId and PriceLabel, which RunReadLoop then compares
' with _expectedEpc. _lastReadTime is shared by the read deadline and the step-4 delay.
' Application.DoEvents keeps the form responsive, so handlers can set _isPaused or _errorShown,
' which end the loop.
Option Strict Off
Option Explicit On
Imports NorthernApex.RFID.ThingMagic
Imports System.Threading
Imports NorthernApex.RFID
Imports AvedroRfid
Imports Singletons
Partial Public Class frmInitialize
    Inherits System.Windows.Forms.Form


#Region "Variables"

#End Region

#Region "Declarations"

    ''' <summary>
    ''' The getter encodes the text box as ASCII, so any non-ASCII character comes back as '?'; the
    ''' setter joins the bytes into text using a separator read from EmbeddedStrings.
    ''' </summary>
    Private Property InputBytes() As System.Byte()
        Get
            Return System.Text.ASCIIEncoding.ASCII.GetBytes(Me.InputTextBox.Text)
        End Get
        Set(ByVal Value As System.Byte())

            Me.InputTextBox.Text = NorthernApex.Utility.ArrayEx.AsString(Of Byte)(Value, EmbeddedStrings.ReadString(10124), "")
        End Set
    End Property

    ''' <summary>
    ''' Waits for a tag and shows its EPC
    ''' </summary>
    ''' <param name="pComTimeout">Time in milliseconds to wait before timeout</param>
    ''' <returns>True if a tag was read; false if it timed out</returns>
    Private Function TryReadTag(ByVal pComTimeout As Integer) As Boolean
        Dim ParameterLength As Byte
        Dim ReadResult As Boolean
        Dim Tags As List(Of C1G2.RFIDTag)
        If _isMercuryMode Then
            ReadResult = True
            Tags = Nothing
            ' The deadline is fixed once, before polling. Because Do...Loop Until tests at the
            ' end, a timeout of 0 or less still makes one read attempt.
            _lastReadTime = Now.AddMilliseconds(pComTimeout)
            Do

                ReadResult = _mercuryComm.StartReading()
                ReadResult = _mercuryComm.GetTagCount(ParameterLength, CUShort(EmbeddedData.ReadInt32(8256)))
                ' A tag count is fetched only if the previous call succeeded, and it must exceed a
                ' configured threshold before tag data is requested.
                If (ReadResult = True) AndAlso ParameterLength > EmbeddedData.ReadInt32(8260) Then
                    ReadResult = _mercuryComm.GetTagReads(CType(EmbeddedData.ReadInt32(8264), MetaDataFlags), Tags)
                    ' Only the first tag in the buffer is used, even when several are present; a
                    ' failed read polls again.
                    If ReadResult AndAlso Tags IsNot Nothing AndAlso Tags.Count > 0 Then
                        _currentTag = Tags(0)
                        _tagId = _currentTag.epcString
                        PriceLabel.Text = _tagId
                        Return True
                    End If
                End If

            Loop Until Now > _lastReadTime
        Else
            _lastReadTime = Now.AddMilliseconds(pComTimeout)
            Do
                'Get the latest tags
                If _cprComm.Inventory(_transponders) Then

                    _tagId = _transponders(0).UID
                    PriceLabel.Text = _tagId
                    Return True
                End If

            Loop Until Now > _lastReadTime
        End If

        ' Reached only after the deadline passes with no tag, on either reader path.
        Return False

    End Function

    Private Sub RunReadLoop()
        ' Steps run 0 to 4 and return to 0. Any step that fails sends the machine back to 0 to
        ' wait for a tag.
        Dim loopStep As Integer = 0

        Do
            Select Case loopStep
                Case 0
                    PriceLabel.Text = ("Hides")
                    ' A fresh stopwatch starts on every pass of step 0, including the repeat after
                    ' a timed-out read.
                    _loadStopwatch = New Stopwatch()
                    _loadStopwatch.Start()
                    If TryReadTag(_readTimeout) Then
                        If _isPaused Then
                            _waitForm.Close()
                            Exit Sub
                        End If
                        ' If the tag read equals _expectedEpc, loopStep stays 0, so the same tag
                        ' is read again until a different one appears. For example, if
                        ' _expectedEpc is "A1" and "A1" is read, no processing happens.
                        If _expectedEpc <> _tagId Then
                            loopStep += 1
                        End If
                    Else
                        loopStep = 0
                    End If

                Case 1
                    ' A false result from InitializeLabels abandons this tag and returns to
                    ' waiting for a new one.
                    If InitializeLabels() Then
                        loopStep += 1
                    Else
                        loopStep = 0
                    End If

                Case 2
                    IncrementPassedCount()
                    If My.Settings.UsePLC Then
                        Try
                            ' Each failure shows a message and leads to one more attempt, so there
                            ' are at most three tries: Connect, Reconnect, Reconnect.
                            _rsiDevice.Connect()
                            Application.DoEvents()
                        Catch ex As Exception
                            MessageBox.Show(EmbeddedStrings.ReadString(10256), EmbeddedStrings.ReadString(10293), CType(EmbeddedData.ReadInt32(8324), MessageBoxButtons), CType(EmbeddedData.ReadInt32(8328), MessageBoxIcon))
                            Try
                                _rsiDevice.Reconnect()
                            Catch ex2 As Exception
                                MessageBox.Show(EmbeddedStrings.ReadString(10256), EmbeddedStrings.ReadString(10293), CType(EmbeddedData.ReadInt32(8332), MessageBoxButtons), CType(EmbeddedData.ReadInt32(8336), MessageBoxIcon))
                                Try
                                    _rsiDevice.Reconnect()
                                Catch ex3 As Exception
                                    ' After a third failure the device is treated as lost; setting
                                    ' _isPaused makes the loop close the wait form and exit at
                                    ' its next check in step 0 or step 4.
                                    _isPaused = True
                                    ActionButton.Text = EmbeddedStrings.ReadString(10338)
                                End Try
                            End Try
                        End Try
                    End If
                    ' Validate pushes pending control edits into the binding, and EndEdit commits
                    ' the current row. Only after both does Update write the Profiles table, so
                    ' the latest edit is included.
                    Validate()
                    ProfilesBindingSource.EndEdit()
                    Me.ProfilesAdapter.Update(Me.LabelsData.Profiles)
                    loopStep += 1

                Case 3
                    IncrementFailedCount()
                    ' _serialData still holds the value just written here, because it is only
                    ' advanced below.
                    LabelList.Items.Insert(0, EmbeddedStrings.ReadString(10355) & _serialData)
                    ' If Decode returns Nothing, labels are printed and _errorShown is set. The
                    ' PLC trigger below still runs, but the outer loop then ends before step 4.
                    If _isDataRequired Then
                        _expectedBuffer = Decode(_expectedBuffer, _dataOffset)
                        If _expectedBuffer Is Nothing Then
                            PrintLabels(New Object(), New EventArgs())
                            _errorShown = True
                            MessageBox.Show(EmbeddedStrings.ReadString(10436), EmbeddedStrings.ReadString(10537), CType(EmbeddedData.ReadInt32(8356), MessageBoxButtons), CType(EmbeddedData.ReadInt32(8360), MessageBoxIcon))
                        End If
                        _serialData = NorthernApex.Utility.ArrayEx.AsString(Of Byte)(_expectedBuffer, EmbeddedStrings.ReadString(10124), "")
                        If _isMercuryMode Then
                            ' In Mercury mode the next value goes into _tagData.DataStr for the
                            ' next write.
                            _tagData.DataStr = _serialData
                        End If
                    End If
                    If My.Settings.UsePLC Then
                        Try
                            ' Same three-attempt pattern as Connect in step 2; a third failure
                            ' pauses the run.
                            _rsiDevice.Trigger()
                            Application.DoEvents()
                        Catch ex As Exception
                            MessageBox.Show(EmbeddedStrings.ReadString(10256), EmbeddedStrings.ReadString(10293), CType(EmbeddedData.ReadInt32(8364), MessageBoxButtons), CType(EmbeddedData.ReadInt32(8368), MessageBoxIcon))
                            Try
                                _rsiDevice.Reconnect()
                            Catch ex2 As Exception
                                MessageBox.Show(EmbeddedStrings.ReadString(10256), EmbeddedStrings.ReadString(10293), CType(EmbeddedData.ReadInt32(8372), MessageBoxButtons), CType(EmbeddedData.ReadInt32(8376), MessageBoxIcon))
                                Try
                                    _rsiDevice.Reconnect()
                                Catch ex3 As Exception
                                    _isPaused = True
                                    ActionButton.Text = EmbeddedStrings.ReadString(10338)
                                End Try
                            End Try
                        End Try
                    End If
                    loopStep += 1

                Case 4
                    ' _readCount is at least 1 here, so the average never divides by zero. For
                    ' example, 3 failures over 4 reads gives 0.75 before formatting.
                    _readCount += 1
                    ElapsedLabel.Text = _batchStopwatch.Elapsed.ToString()
                    AverageLabel.Text = Format(_failedCount / _readCount, EmbeddedStrings.ReadString(10572))
                    CountLabel.Text = CStr(_readCount)
                    ' When the read limit is reached, labels are printed and the sub exits at
                    ' once, without closing _waitForm or running the retry prompt.
                    If _readCount >= _maxReads Then
                        _limitReached = True
                        PrintLabels(New Object(), New EventArgs())
                        Exit Sub
                    End If
                    loopStep = 0
                    Me.Refresh()
                    ' If the user's answer matches the configured DialogResult, the retry count is
                    ' cleared and the run continues; any other answer prints labels and ends the
                    ' loop after this pass.
                    If _retryCount >= My.Settings.MaxRetries Then
                        If MessageBox.Show(String.Format(EmbeddedStrings.ReadString(10587), _retryCount, EmbeddedStrings.ReadString(6026)), EmbeddedStrings.ReadString(10725), CType(EmbeddedData.ReadInt32(8400), MessageBoxButtons), CType(EmbeddedData.ReadInt32(8404), MessageBoxIcon)) = CType(EmbeddedData.ReadInt32(8408), DialogResult) Then
                            _retryCount = 0
                        Else
                            PrintLabels(New Object(), New EventArgs())
                            _errorShown = True
                        End If
                    End If
                    If _isPaused Then
                        _waitForm.Close()
                        Exit Sub
                    End If
                    ' This busy-wait lasts _delayMs and pumps messages throughout, so a pause
                    ' click is handled; it takes effect at the next _isPaused check.
                    _lastReadTime = Now.AddMilliseconds(_delayMs)
                    Do
                        Application.DoEvents()
                    Loop Until Now > _lastReadTime
            End Select

            ' The loop ends only through _errorShown; every other exit is an explicit Exit Sub.
            Application.DoEvents()
        Loop Until _errorShown
    End Sub

#End Region


End Class
