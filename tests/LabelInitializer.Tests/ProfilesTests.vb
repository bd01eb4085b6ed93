Imports LabelInitializer.LabelsDBDataSetTableAdapters

Public Class ProfilesTests

    Private Shared Function NewName() As String
        Return "T" & Guid.NewGuid().ToString("N").Substring(0, 12)
    End Function

    Private Shared Function SavedRow(name As String) As LabelsDBDataSet.ProfilesRow
        Return New ProfilesTableAdapter().GetData().SingleOrDefault(Function(r) r.ProfileName = name)
    End Function

    Private Shared Sub AddSavedProfile(frm As frmProfiles, name As String, readOnlyProfile As Boolean)
        frm.LabelsData.Profiles.AddProfilesRow(name, "", "ISO", 100, 20, 5, 3, 500, 0, readOnlyProfile, Nothing, 0, 0, Nothing, "")
        frm.SaveItemButton.PerformClick()
        frm.ProfilesBindingSource.MoveLast()
    End Sub

    <Fact>
    Public Sub EditedProfileIsSavedAndReadBack()
        Dim name = NewName()
        Using frm As New frmProfiles()
            frm.Show()
            AddSavedProfile(frm, name, False)
            frm.DescriptionTextBox.Text = "edited"
            frm.ColorTextBox.Text = "120"
            frm.SaveItemButton.PerformClick()
        End Using
        Dim row = SavedRow(name)
        Assert.Equal("edited", row.ProfileDescription)
        Assert.Equal(120, row.LabelLength)
    End Sub

    <Fact>
    Public Sub DeleteRefusesAReadOnlyProfile()
        Dim name = NewName()
        Dim prompted = False
        Using frm As New frmProfiles(), closer As New Timer() With {.Interval = 300}
            frm.Show()
            AddSavedProfile(frm, name, True)
            ' A confirmation prompt would block the test: note it and close it.
            AddHandler closer.Tick, Sub()
                                        For Each other In Application.OpenForms.Cast(Of Form)().Where(Function(f) f IsNot frm).ToList()
                                            prompted = True
                                            other.Close()
                                        Next
                                    End Sub
            closer.Start()
            frm.DeleteButton.PerformClick()
            frm.SaveItemButton.PerformClick()
        End Using
        Assert.False(prompted)
        Assert.NotNull(SavedRow(name))
    End Sub

    <Fact>
    Public Sub SaveRefusesAProfileWithoutName()
        Using frm As New frmProfiles()
            frm.Show()
            Dim row = DirectCast(frm.ProfilesBindingSource.AddNew(), DataRowView)
            row("TagType") = "ISO"
            frm.ProfilesBindingSource.MoveLast()
            Assert.Throws(Of NoNullAllowedException)(Sub() frm.SaveItemButton.PerformClick())
            Assert.Null(frm.LabelsData.Profiles.GetChanges())
        End Using
    End Sub

End Class
