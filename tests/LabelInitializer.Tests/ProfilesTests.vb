Public Class ProfilesTests

    Shared Sub New()
        UseProgramConnection()
        ' Under Mono the first row added to an empty table under the bound window moves the position inside the
        ' table's index update, and the index breaks; so the window is tested over a table that holds a profile.
        Dim data As New LabelsDBDataSet()
        Dim adapter As New LabelsDBDataSetTableAdapters.ProfilesTableAdapter()
        adapter.Fill(data.Profiles)
        If data.Profiles.Count = 0 Then
            data.Profiles.AddProfilesRow(UniqueName("T"), "", "ISO", 100, 20, 5, 3, 500, 0, False, Nothing, 0, 0, Nothing, "")
            adapter.Update(data.Profiles)
        End If
    End Sub

    Private Shared Sub AddSavedProfile(frm As frmProfiles, name As String, readOnlyProfile As Boolean)
        frm.LabelsData.Profiles.AddProfilesRow(name, "", "ISO", 100, 20, 5, 3, 500, 0, readOnlyProfile, Nothing, 0, 0, Nothing, "")
        frm.SaveItemButton.PerformClick()
        frm.ProfilesBindingSource.MoveLast()
    End Sub

    <Fact>
    Public Sub EditedProfileIsSavedAndReadBack()
        Dim name = UniqueName("T")
        Using frm As New frmProfiles()
            frm.Show()
            AddSavedProfile(frm, name, False)
            frm.DescriptionTextBox.Text = "edited"
            frm.ColorTextBox.Text = "120"
            frm.SaveItemButton.PerformClick()
        End Using
        Dim row = SavedProfile(name)
        Assert.Equal("edited", row.ProfileDescription)
        Assert.Equal(120, row.LabelLength)
    End Sub

    <Fact>
    Public Sub DeleteAsksTwiceAndRefusesAReadOnlyProfile()
        Dim removable = UniqueName("T"), kept = UniqueName("T")
        Dim prompts = 0
        Using frm As New frmProfiles(), answer As New Timer() With {.Interval = 200}
            frm.Show()
            AddSavedProfile(frm, removable, False)
            AddSavedProfile(frm, kept, True)
            AddHandler answer.Tick, Sub()
                                        For Each prompt In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.GetType().DeclaringType Is GetType(MessageBox)).ToList()
                                            prompts += 1
                                            prompt.DialogResult = DialogResult.Yes
                                        Next
                                    End Sub
            answer.Start()
            frm.DeleteButton.PerformClick()
            Assert.Equal(0, prompts)
            frm.ProfilesBindingSource.Position = frm.ProfilesBindingSource.Count - 2
            frm.DeleteButton.PerformClick()
            Assert.Equal(2, prompts)
            frm.SaveItemButton.PerformClick()
        End Using
        Assert.Null(SavedProfile(removable))
        Assert.NotNull(SavedProfile(kept))
    End Sub

    <Fact>
    Public Sub SaveRefusesAProfileWithoutName()
        Using frm As New frmProfiles()
            frm.Show()
            Dim row = DirectCast(frm.ProfilesBindingSource.AddNew(), DataRowView)
            row("TagType") = "ISO"
            frm.ProfilesBindingSource.MoveLast()
            Assert.Throws(Of NoNullAllowedException)(Sub() frm.SaveItemButton.PerformClick())
            Assert.Equal(DataRowState.Detached, row.Row.RowState)
        End Using
    End Sub

End Class
