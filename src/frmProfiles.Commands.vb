Imports System.Data.SqlClient
Imports NorthernApex.Windows.Forms
Imports Singletons

Partial Class frmProfiles
    Inherits Form

#Region "Form Loading"
    Protected Overrides Sub OnLoad(ByVal e As EventArgs)
        MyBase.OnLoad(e)

        ' Each list is cleared before it is filled, so loading the form again does not double the
        ' items. The order of the items fixes their indexes, which LoadAvedroOptions uses to
        ' select colour and font and LoadLorratorOptions uses to select the type.
        ColorComboBox.Items.Clear()
        ColorComboBox.Items.Add(EmbeddedStrings.ReadString(23552))
        ColorComboBox.Items.Add(EmbeddedStrings.ReadString(24033))
        ColorComboBox.Items.Add(EmbeddedStrings.ReadString(24060))

        FontComboBox.Items.Clear()
        FontComboBox.Items.Add(EmbeddedStrings.ReadString(23552))
        FontComboBox.Items.Add(EmbeddedStrings.ReadString(23478))
        FontComboBox.Items.Add(EmbeddedStrings.ReadString(24067))
        FontComboBox.Items.Add(EmbeddedStrings.ReadString(24082))

        CategoryComboBox.Items.Clear()
        ' The position of each item here is the index that LoadZalbeNexOptions selects from the
        ' tag's KindCode.
        CategoryComboBox.Items.Add(EmbeddedStrings.ReadString(24101))
        CategoryComboBox.Items.Add(EmbeddedStrings.ReadString(24108))
        CategoryComboBox.Items.Add(EmbeddedStrings.ReadString(24117))
        CategoryComboBox.Items.Add(EmbeddedStrings.ReadString(24124))
        CategoryComboBox.Items.Add(EmbeddedStrings.ReadString(24143))
        CategoryComboBox.Items.Add(EmbeddedStrings.ReadString(24158))

        AspJjrTypeCombo.Items.Clear()
        AspJjrTypeCombo.Items.Add(EmbeddedStrings.ReadString(24171))
        AspJjrTypeCombo.Items.Add(EmbeddedStrings.ReadString(24212))
        AspJjrTypeCombo.Items.Add(EmbeddedStrings.ReadString(24251))

        ' Each group reads two stored values, a visibility flag and then a DockStyle, from offsets
        ' four apart.
        ApplyGroupLayout(PreviewGroup, CBool(EmbeddedData.ReadInt32(19532)), CType(EmbeddedData.ReadInt32(19536), DockStyle))
        ApplyGroupLayout(SectionTwo, CBool(EmbeddedData.ReadInt32(19540)), CType(EmbeddedData.ReadInt32(19544), DockStyle))
        ApplyGroupLayout(LockGroup, CBool(EmbeddedData.ReadInt32(19548)), CType(EmbeddedData.ReadInt32(19552), DockStyle))
        ApplyGroupLayout(KillGroup, CBool(EmbeddedData.ReadInt32(19556)), CType(EmbeddedData.ReadInt32(19560), DockStyle))
        ApplyGroupLayout(Iso15693InSightGroup, CBool(EmbeddedData.ReadInt32(19564)), CType(EmbeddedData.ReadInt32(19568), DockStyle))
        ApplyGroupLayout(ClearGroup, CBool(EmbeddedData.ReadInt32(19572)), CType(EmbeddedData.ReadInt32(19576), DockStyle))
        ApplyGroupLayout(FormatGroup, CBool(EmbeddedData.ReadInt32(19580)), CType(EmbeddedData.ReadInt32(19584), DockStyle))
        ApplyGroupLayout(LabelGroup, CBool(EmbeddedData.ReadInt32(19588)), CType(EmbeddedData.ReadInt32(19592), DockStyle))

        ' The Profiles table is filled here, after the combo lists exist, so the binding source
        ' can show its rows.
        Me.ProfilesAdapter.Fill(Me.LabelsData.Profiles)

        _profileValidator = New FormValidator()
        _epcValidator = New FormValidator()

        ' Only the EPC validator gets a rule here, ValidateUHFEPC on DetailsTextBox;
        ' _profileValidator is created empty.
        _epcValidator.AddValidatorByControl(DetailsTextBox, Nothing, New FormValidator.CustomValidator(AddressOf ValidateUHFEPC), True)
    End Sub
#End Region

#Region " Profiles "

    Private Sub SaveProfile(sender As Object, e As System.EventArgs) Handles SaveItemButton.Click
        ' Validate and StoreProfileOptions write the option controls into the current row. EndEdit
        ' then commits the row, so the adapter's Update sends that row along with any pending
        ' inserts and deletes.
        Me.Validate()
        StoreProfileOptions()
        ProfilesBindingSource.EndEdit()
        ProfilesAdapter.Update(LabelsData.Profiles)

        ' The logging block runs only while _isFeatureEnabled is set and the Active box state,
        ' taken as 1 or 0, equals the stored value.
        If _isFeatureEnabled And (If(ActiveCheckBox.Checked, 1, 0) = EmbeddedData.ReadInt32(19600)) Then
            Using formWait As frmWait = New frmWait(EmbeddedStrings.ReadString(24288), EmbeddedData.ReadDouble(19604))
                formWait.Show()
                ' Refresh paints the wait form before the database work below holds the UI thread.
                formWait.Refresh()

                WriteLog(NotesTextBox.Text)

                ' This category text is the same stored string that OnPositionChanged uses to pick
                ' the code-box tag kind.
                If CategoryComboBox2.Text = EmbeddedStrings.ReadString(9104) Then
                    SaveProofSet(NotesTextBox.Text)
                End If

                ' The flag is set again here, before the wait form closes. While it is True,
                ' OnPositionChanged skips loading.
                _isFeatureEnabled = CBool(EmbeddedData.ReadInt32(19620))
            End Using
        End If

        NotesTextBox.Enabled = CBool(EmbeddedData.ReadInt32(19624))
        ActiveCheckBox.Enabled = CBool(EmbeddedData.ReadInt32(19628))
    End Sub

    Private Sub ResetControls(sender As Object, e As System.EventArgs) Handles AddNewButton.Click
        _isFeatureEnabled = CBool(EmbeddedData.ReadInt32(19632))
        NotesTextBox.Enabled = CBool(EmbeddedData.ReadInt32(19636))
        ActiveCheckBox.Enabled = CBool(EmbeddedData.ReadInt32(19640))
    End Sub

    Private Sub SortByName(sender As Object, e As System.EventArgs) Handles CancelButton.Click
        ProfilesBindingSource.Sort = EmbeddedStrings.ReadString(6731)
    End Sub

    Private Sub SortById(sender As Object, e As System.EventArgs) Handles SaveButton.Click
        ProfilesBindingSource.Sort = EmbeddedStrings.ReadString(19466)
    End Sub

    Private Sub UpdateFilter(sender As Object, e As System.EventArgs) Handles BrowseButton.Click
        ' An empty name removes the filter altogether instead of filtering on an empty value.
        If NameTextBox.Text = "" Then
            ProfilesBindingSource.RemoveFilter()
        Else
            ' Single quotes are doubled, so a name such as O'Neil becomes O''Neil and stays inside
            ' the filter's string literal.
            ProfilesBindingSource.Filter = EmbeddedStrings.ReadString(14866) & NameTextBox.Text.Replace("'", "''") & EmbeddedStrings.ReadString(24323)
        End If
    End Sub

    Private Sub WriteLog(ByVal profileName As String)
        Try
            Using sqlDBConnection1 As SqlConnection = New SqlConnection(My.Settings.LabelsDBConnectionString)
                sqlDBConnection1.Open()
                Dim cmd As SqlCommand = sqlDBConnection1.CreateCommand
                With cmd
                    ' The query uses the same @ProfileName parameter twice, and one AddWithValue
                    ' covers both uses.
                    .CommandText = EmbeddedStrings.ReadString(24328) & "@ProfileName" & EmbeddedStrings.ReadString(24369) & "@ProfileName" & EmbeddedStrings.ReadString(25345)
                    .Parameters.AddWithValue("@ProfileName", profileName)
                End With
                cmd.ExecuteNonQuery()
            End Using
        Catch ex As Exception
            ' A failure is only shown to the user. SaveProfile then goes on to SaveProofSet and
            ' the flag reset.
            Dim Result As DialogResult = MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub DeleteProfile(sender As Object, e As System.EventArgs) Handles DeleteButton.Click
        ' While the flag is set, Delete only changes the notes box and the flag. A row is deleted
        ' only when the flag is off, Active is unchecked and both prompts are answered Yes.
        If _isFeatureEnabled Then
            NotesTextBox.Enabled = CBool(EmbeddedData.ReadInt32(19676))
            _isFeatureEnabled = CBool(EmbeddedData.ReadInt32(19680))
        ElseIf Not ActiveCheckBox.Checked Then
            If MessageBox.Show("Do you want to delete the selected profile?", "DELETE", MessageBoxButtons.YesNo,
                               MessageBoxIcon.Warning) = vbYes Then

                If MessageBox.Show("Are you sure you want to delete profile " & "?", "DELETE",
                                   MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = vbYes Then

                    Try
                        Using sqlDBConnection1 As SqlConnection = New SqlConnection(My.Settings.LabelsDBConnectionString)
                            sqlDBConnection1.Open()
                            Dim cmd As SqlCommand = sqlDBConnection1.CreateCommand
                            cmd.CommandText = EmbeddedStrings.ReadString(25727) & "@ProfileName" & EmbeddedStrings.ReadString(25752)
                            ' The row is keyed by the notes text, the same value SaveProfile
                            ' passes to WriteLog.
                            cmd.Parameters.AddWithValue("@ProfileName", NotesTextBox.Text)
                            cmd.ExecuteNonQuery()

                            ' Pending edits are committed and sent after the delete command.
                            ' RemoveCurrent below sits outside the Try block, so it runs even if
                            ' this part fails.
                            Me.Validate()
                            ProfilesBindingSource.EndEdit()
                            ProfilesAdapter.Update(LabelsData.Profiles)
                        End Using
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try
                    ' The profile also leaves the list; the next Save deletes its row from the table.
                    ProfilesBindingSource.RemoveCurrent()

                End If
            End If
        End If
    End Sub
#End Region

End Class
