Imports NorthernApex.RFID
Imports NorthernApex.Utility

Partial Public Class frmVerify
    Inherits System.Windows.Forms.Form

    ' Section 1
    ' Tag found collection

    ' Section 2
    ' Functions
    ' Returns true if a tag is found
    Private Function LookupTagRecord() As Boolean
        ' Clear first so Rows.Count below counts only this query's rows, not rows left from an
        ' earlier fill.
        TagDetailData.Tags.Clear()

        Dim connS As SqlClient.SqlConnection = New SqlClient.SqlConnection(My.Settings.LabelsDBConnectionString)
        Dim str As String
        Dim adp As SqlClient.SqlDataAdapter

        Try

            If connS.State <> ConnectionState.Open Then
                connS.Open()
            End If

            ' Only the first tag found is looked up.
            str = _tagList(0).UID

            adp = New SqlClient.SqlDataAdapter("SELECT * FROM Tags WHERE " & _profileName & " = @TagValue", connS)
            adp.SelectCommand.Parameters.AddWithValue("@TagValue", str)

            'Fill adp with Tags table
            adp.Fill(TagDetailData.Tags)

            'Count the number of rows in table
            Select Case TagDetailData.Tags.Rows.Count
                ' Exactly one match is required; no row and duplicate rows both return False.
                Case 1

                    ' MatchesStoredTag compares the tag response against this, so this lookup has
                    ' to succeed first.
                    _storedId = ArrayEx.HexToBytes(TagDetailData.Tags(0).TagID)

                    _pendingTagText = TagDetailData.Tags(0).TagID

                    Return True

                Case Is > 1
                    Return False
                Case Else

                    Return False

            End Select

        Finally

            If Not adp Is Nothing Then

                adp.Dispose()

            End If

            If Not connS Is Nothing Then

                connS.Dispose()

            End If

        End Try

    End Function
    ' Returns true if the tag is found and UID matches what is stored
    Private Function MatchesStoredTag() As Boolean
        If Not _zalbeNexTag Is Nothing Then
            ' With a label record selected, the AFI must equal its TypeCode before comparing.
            If _systemInfo.AFI = _zalbeNexTag.TypeCode Then
                ' Compare the response to the stored UID. If matching then returns true to advance system
                If ArrayEx.Compare(_responseBuffer, _storedId) = 0 Then

                    ' Stopped only on a match, so elapsed time ends at the first matching read.
                    _scanStopwatch.Stop()
                    Return True

                End If

            End If

        Else
            ' Tag is not selected yet. Compare the response to the stored UID. If matching then returns true.
            If ArrayEx.Compare(_responseBuffer, _storedId) = 0 Then

                _scanStopwatch.Stop()
                Return True
            End If


        End If

        Return False

    End Function
    ' Returns true if tag is verified for lot
    Private Function SaveTagRecord() As Boolean
        TagDetailData.Tags.Clear()

        Dim connC As SqlClient.SqlConnection
        Dim str As String
        Dim adp As SqlClient.SqlDataAdapter

        Try

            connC = New SqlClient.SqlConnection(My.Settings.LabelsDBConnectionString)

            If connC.State <> ConnectionState.Open Then
                connC.Open()
            End If

            str = _tagList(0).ToString()

            adp = New SqlClient.SqlDataAdapter("SELECT * FROM Tags WHERE " & _profileName & " = @TagValue", connC)
            adp.SelectCommand.Parameters.AddWithValue("@TagValue", str)

            Dim num As Integer = adp.Fill(TagDetailData.Tags)

            ' The builder derives the UPDATE from this adapter's SELECT, which needs a key column
            ' in Tags.
            _commandBuilder.DataAdapter = adp
            adp.UpdateCommand = _commandBuilder.GetUpdateCommand()

            ' With no matching row this throws, and the catch returns False without writing
            ' anything.
            Dim tagRow As TagDetailDS.TagsRow = TagDetailData.Tags(0)
            ' The string round trip drops fractions of a second, e.g. 14:05:07.836 is stored as
            ' 14:05:07.
            tagRow.VerifiedStamp = CDate(Date.Now.ToString())

            adp.Update(TagDetailData.Tags)

            Return True

        Catch ex As Exception

            Return False

        Finally

            If Not adp Is Nothing Then

                adp.Dispose()

            End If

            If Not connC Is Nothing Then

                connC.Dispose()

            End If

        End Try

    End Function

    ' Events
    Private Sub PauseButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PauseButton.Click

        Me.Update()

        If _isPaused Then
            _isPaused = False
            _stopRequested = False
            PauseButton.Text = "Start"
            Me.RunVerification()

        Else
            _waitForm.CloseMe()

            ' A disposed form cannot be shown again, so a new frmWait is needed next time.
            _waitForm.Dispose()
            _isPaused = True
            PauseButton.Text = "Pause"

        End If

        ConfirmButton.Focus()
    End Sub

End Class
