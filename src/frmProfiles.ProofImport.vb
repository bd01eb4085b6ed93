Imports Singletons

Partial Public Class frmProfiles
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Both boxes are declared WithEvents so that Handles clauses can bind to them.
    ''' OnZalbeNexTagTypeChanged adds them to _profileValidator or removes them, and it toggles
    ''' whether they are enabled.
    ''' </summary>
    Friend WithEvents ZalbeNexBlockDataText As System.Windows.Forms.TextBox
    Friend WithEvents ZalbeNexAfiText As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Empty or null text skips the pattern and returns a configured flag. Otherwise the trimmed
    ''' text is tested against _epcPattern, which ApplyCasingSelection sets from the Gen2 length and
    ''' ASCII choices. IsMatch succeeds on a match anywhere in the text, so only an anchored pattern
    ''' checks the whole value.
    ''' </summary>
    Protected Function ValidateUHFEPC(ByVal Ctrl As Control) As Boolean
        If (String.IsNullOrEmpty(Ctrl.Text)) Then
            Return EmbeddedData.ReadInt32(20596) <> 0
        Else
            Dim vt As String = Ctrl.Text.Trim()
            Return System.Text.RegularExpressions.Regex.IsMatch(vt, Me._epcPattern)
        End If
    End Function

    'PROFILE PROOF SETUP (RX/BLOCK DATA)
    '***********************************
    Private Sub OnPlaceholderClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LockGroup.Click

    End Sub
    Private Sub OnPlaceholderChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ZalbeNexBlockDataText.TextChanged

    End Sub
    Private Sub OnPlaceholderShown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LockGroup.VisibleChanged

    End Sub
    ''' <summary>
    ''' StoreProfileOptions reads CodeTextBox2 only when neither of the other two country radios is
    ''' checked.
    ''' </summary>
    Private Sub SyncCountryCodeEnabled(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DefaultCountryRadioButton.CheckedChanged
        CodeTextBox2.Enabled = DefaultCountryRadioButton.Checked
    End Sub

    ''' <summary>
    ''' The category index selects one of three layouts for the filter and the two ZalbeNex boxes.
    ''' The validator has the two boxes registered only while the middle branch's index is selected.
    ''' FilterTextBox later feeds the mask that StoreProfileOptions passes to ZalbeNexTag.Parse.
    ''' </summary>
    Private Sub OnZalbeNexTagTypeChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CategoryComboBox.SelectedIndexChanged
        ' An index at or below the configured threshold, including -1 when nothing is selected,
        ' leaves every control and the validator as they were.
        If CategoryComboBox.SelectedIndex > EmbeddedData.ReadInt32(20600) Then
            If CategoryComboBox.SelectedIndex = EmbeddedData.ReadInt32(20604) Then
                _profileValidator.RemoveControl(ZalbeNexBlockDataText)
                _profileValidator.RemoveControl(ZalbeNexAfiText)
                FilterTextBox.Enabled = EmbeddedData.ReadInt32(20608) <> 0
                ZalbeNexBlockDataText.Enabled = EmbeddedData.ReadInt32(20612) <> 0
                ZalbeNexAfiText.Enabled = EmbeddedData.ReadInt32(20616) <> 0

            ElseIf CategoryComboBox.SelectedIndex = EmbeddedData.ReadInt32(20620) Then
                FilterTextBox.Enabled = EmbeddedData.ReadInt32(20624) <> 0
                ' CStr of an integer gives plain decimal digits. StoreProfileOptions later formats
                ' this text into the tag mask.
                FilterTextBox.Text = CStr(EmbeddedData.ReadInt32(20628))
                ZalbeNexBlockDataText.Enabled = EmbeddedData.ReadInt32(20632) <> 0
                ZalbeNexAfiText.Enabled = EmbeddedData.ReadInt32(20636) <> 0
                _profileValidator.AddControl(ZalbeNexBlockDataText, Nothing, EmbeddedStrings.ReadString(26004), EmbeddedData.ReadInt32(20640) <> 0)
                _profileValidator.AddControl(ZalbeNexAfiText, Nothing, EmbeddedStrings.ReadString(26037), EmbeddedData.ReadInt32(20644) <> 0)

            Else
                _profileValidator.RemoveControl(ZalbeNexBlockDataText)
                _profileValidator.RemoveControl(ZalbeNexAfiText)
                FilterTextBox.Enabled = EmbeddedData.ReadInt32(20648) <> 0
                FilterTextBox.Text = CStr(EmbeddedData.ReadInt32(20652))
                ZalbeNexBlockDataText.Enabled = EmbeddedData.ReadInt32(20656) <> 0
                ZalbeNexAfiText.Enabled = EmbeddedData.ReadInt32(20660) <> 0
            End If
        End If
    End Sub

    ''' <summary>
    ''' This has the same shape as ValidateUHFEPC, with its own result for empty input. It also uses
    ''' _epcPattern, so its outcome depends on the Gen2 settings last applied.
    ''' </summary>
    Protected Function ValidateZalbeNexBlockData(ByVal Ctrl As Control) As Boolean
        If (String.IsNullOrEmpty(Ctrl.Text)) Then
            Return EmbeddedData.ReadInt32(20664) <> 0
        Else
            Dim vt As String = Ctrl.Text.Trim()
            Return System.Text.RegularExpressions.Regex.IsMatch(vt, Me._epcPattern)
        End If
    End Function

    'Imports acceptable values from file to proof data
    Private Function ReadProofFile(ByVal inFilePath As String) As List(Of iProofData)
        ' An empty file yields an empty list. The first line is taken as a header and discarded.
        ' Each later line is split on one configured character, and TryParse decides whether it
        ' becomes a record. Rejected lines are dropped without notice.
        Dim retVal As List(Of iProofData) = New List(Of iProofData)
        Using fileToRead As System.IO.StreamReader = System.IO.File.OpenText(inFilePath)
            Dim currentValues() As String
            If Not fileToRead.EndOfStream Then
                Dim columnHeaders As String = fileToRead.ReadLine()
                While Not fileToRead.EndOfStream

                    Dim currentLine As String = fileToRead.ReadLine()
                    Dim newProof As iProofData

                    'Parse a line and add it to the list of proofs
                    currentValues = currentLine.Split(New Char() {ChrW(EmbeddedData.ReadInt32(20676))})
                    ' In VB a Dim without an initializer inside a loop keeps its value from the
                    ' previous pass, so this reset makes each TryParse start from Nothing.
                    newProof = Nothing
                    If (iProofData.TryParse(currentValues, newProof)) Then
                        retVal.Add(newProof)
                    End If
                End While
            End If
        End Using
        Return (retVal)
    End Function

    ''' <summary>
    ''' Each pick replaces _proofDataList, even with a file that has no parsable lines. When
    ''' _isFeatureEnabled is false, the records are saved at once, with the notes text used as the
    ''' profile ID. Otherwise they wait for SaveProofSet.
    ''' </summary>
    Private Sub OnFileSelected(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LoadProofDataButton.Click
        Me.ProofCsvDialog.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments

        If (CInt(Me.ProofCsvDialog.ShowDialog()) = EmbeddedData.ReadInt32(20680)) Then
            Me._proofDataList = ReadProofFile(Me.ProofCsvDialog.FileName)
            If (Not (Me._isFeatureEnabled)) Then
                SaveProofRecords(Me.NotesTextBox.Text, Me._proofDataList)
            End If
        End If
    End Sub

    ''' <summary>
    ''' The profile row is looked up by ID and inserted only when absent, and then the loaded proof
    ''' list is saved under that ID. SaveProofRecords opens its own connection after this Using has
    ''' closed. An exception from either step ends the remaining work and is shown in a message box.
    ''' </summary>
    Private Sub SaveProofSet(ByVal ProfileID As String)
        Dim lCMD As Data.SqlClient.SqlCommand
        Dim lInsertCMD As Data.SqlClient.SqlCommand
        Dim lRdr As Data.SqlClient.SqlDataReader
        Try
            Using lConn As Data.SqlClient.SqlConnection = New Data.SqlClient.SqlConnection(My.Settings.LabelsDBConnectionString)
                Call lConn.Open()
                lCMD = lConn.CreateCommand()
                lCMD.CommandText = EmbeddedStrings.ReadString(26068) & "@ProfileID" & EmbeddedStrings.ReadString(26268)
                lCMD.Parameters.AddWithValue("@ProfileID", ProfileID)
                lRdr = lCMD.ExecuteReader()
                lInsertCMD = lConn.CreateCommand()
                ' The reader is closed before the insert runs because a SqlConnection allows only
                ' one open reader unless multiple active result sets are enabled.
                If Not lRdr.HasRows Then
                    lRdr.Close()
                    lInsertCMD.CommandText = EmbeddedStrings.ReadString(24328) & "@ProfileID" & EmbeddedStrings.ReadString(26285) & "@ProfileID" & EmbeddedStrings.ReadString(26362)
                    lInsertCMD.Parameters.AddWithValue("@ProfileID", ProfileID)
                    Dim lRows As Integer = lInsertCMD.ExecuteNonQuery()
                End If
            End Using
            Me.SaveProofRecords(ProfileID, Me._proofDataList)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' A Nothing list, or a count equal to the configured value, returns before any connection
    ''' opens. Each record gets its own command on one shared connection. A row count other than the
    ''' expected one is logged with its SQL, and the loop goes on to the next record.
    ''' </summary>
    Private Sub SaveProofRecords(ByVal ProfileID As String, ByVal proofList As List(Of iProofData))
        Dim lSQL As String
        Dim lCMD As Data.SqlClient.SqlCommand
        If (Not (proofList) Is Nothing) Then
            If (proofList.Count = EmbeddedData.ReadInt32(20708)) Then
                Return
            End If
            Using lConn As Data.SqlClient.SqlConnection = New Data.SqlClient.SqlConnection(My.Settings.LabelsDBConnectionString)
                Call lConn.Open()
                For Each lProof As iProofData In proofList
                    lCMD = lConn.CreateCommand()
                    Dim lFormat As String = EmbeddedStrings.ReadString(26890)
                    ' Argument {0} is the literal parameter name, which the parameter added below
                    ' binds. The other fields are inlined as text produced by the two formatters.
                    lSQL = String.Format(lFormat,
                                         "@ProfileID",
                                         CStr(lProof.ID),
                                         FormatSqlString(lProof.iProofID, EmbeddedData.ReadInt32(20728), EmbeddedData.ReadInt32(20732) <> 0),
                                         FormatSqlString(lProof.iProofBC, EmbeddedData.ReadInt32(20740), EmbeddedData.ReadInt32(20744) <> 0),
                                         CStr(lProof.iProofBCOffset),
                                         CStr(lProof.iProofCodeLength),
                                         FormatSqlString(lProof.iProofNFC, EmbeddedData.ReadInt32(20760), EmbeddedData.ReadInt32(20764) <> 0),
                                         FormatSqlString(lProof.TagId, EmbeddedData.ReadInt32(20772), EmbeddedData.ReadInt32(20776) <> 0),
                                         FormatSqlDate(lProof.TimeStamp, EmbeddedStrings.ReadString(885), EmbeddedData.ReadInt32(20784) <> 0))
                    lCMD.CommandText = lSQL
                    lCMD.Parameters.AddWithValue("@ProfileID", ProfileID)
                    If (lCMD.ExecuteNonQuery() <> EmbeddedData.ReadInt32(20788)) Then
                        NorthernApex.Logger.Log(CType(EmbeddedData.ReadInt32(20792), NorthernApex.Logger.LogLevel), EmbeddedStrings.ReadString(27726), lSQL)
                    End If
                Next
            End Using
        End If
    End Sub

    ''' <summary>
    ''' Null is treated as empty, and a maxLength of zero or less disables truncation. Truncation
    ''' happens before quotes are doubled. For example, "O'Neil" with maxLength 3 becomes "O'N",
    ''' then 'O''N', so the result can exceed maxLength.
    ''' </summary>
    Private Shared Function FormatSqlString(ByVal value As String, ByVal maxLength As Integer, ByVal allowNull As Boolean) As String
        If String.IsNullOrEmpty(value) AndAlso allowNull Then Return "NULL"
        value = If(value, "")
        If maxLength > 0 AndAlso value.Length > maxLength Then value = value.Substring(0, maxLength)
        Return "'" & value.Replace("'", "''") & "'"
    End Function

    ''' <summary>
    ''' DateTime.MinValue is the only value that becomes NULL, and only when allowNull is set. The
    ''' invariant culture keeps the formatted text independent of the machine's regional settings.
    ''' </summary>
    Private Shared Function FormatSqlDate(ByVal value As DateTime, ByVal format As String, ByVal allowNull As Boolean) As String
        If value = DateTime.MinValue AndAlso allowNull Then Return "NULL"
        Return "'" & value.ToString(format, Globalization.CultureInfo.InvariantCulture) & "'"
    End Function
End Class
