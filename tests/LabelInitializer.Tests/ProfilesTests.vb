''' <summary>
''' Drives frmProfiles against the program's database to check saving, edits, the two-step delete,
''' read-only profiles and the missing-name rule. The shared constructor makes sure Profiles holds
''' at least one row before any window opens. AddSavedProfile adds a row through the window's own
''' dataset, saves it and moves to the last position, so later edits and deletes land on that row.
''' AnsweringYes closes every message box the window raises and keeps its caption, so the tests can
''' count prompts.
''' </summary>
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
            ' The test expects ColorTextBox to be bound to LabelLength, because the value 120 is
            ' read back from that column.
            frm.ColorTextBox.Text = "120"
            frm.SaveItemButton.PerformClick()
        End Using
        ' This is read after the window is disposed, so only what Save wrote counts.
        Dim row = SavedProfile(name)
        Assert.Equal("edited", row.ProfileDescription)
        Assert.Equal(120, row.LabelLength)
    End Sub

    ''' <summary>
    ''' Answers Yes to every message box the window shows and records their captions.
    ''' </summary>
    Private Shared Function AnsweringYes(captions As List(Of String)) As Timer
        Dim answer As New Timer() With {.Interval = 200}
        AddHandler answer.Tick, Sub()
                                    ' Any open form whose type is declared inside MessageBox
                                    ' counts as a prompt; setting DialogResult closes the modal
                                    ' box, and the Timer keeps ticking inside that box's message
                                    ' loop.
                                    For Each prompt In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.GetType().DeclaringType Is GetType(MessageBox)).ToList()
                                        captions.Add(prompt.Text)
                                        prompt.DialogResult = DialogResult.Yes
                                    Next
                                End Sub
        answer.Start()
        Return answer
    End Function

    <Fact>
    Public Sub DeleteAsksTwiceAndRefusesAReadOnlyProfile()
        Dim removable = UniqueName("T"), kept = UniqueName("T")
        Dim captions As New List(Of String)
        Using frm As New frmProfiles()
            frm.Show()
            AddSavedProfile(frm, removable, False)
            AddSavedProfile(frm, kept, True)
            Using AnsweringYes(captions)
                ' The position is on the read-only profile added last: no caption is recorded, so
                ' the delete is refused before any question is asked.
                frm.DeleteButton.PerformClick()
                Assert.Empty(captions)
                ' Count - 2 is the removable profile, which was added just before the read-only
                ' one.
                frm.ProfilesBindingSource.Position = frm.ProfilesBindingSource.Count - 2
                frm.DeleteButton.PerformClick()
            End Using
            Assert.Equal(2, captions.Where(Function(c) c = "DELETE").Count())
            frm.SaveItemButton.PerformClick()
        End Using
        Assert.Null(SavedProfile(removable))
        Assert.NotNull(SavedProfile(kept))
    End Sub

    <Fact>
    Public Sub DeleteWithTheDatabaseUnreachableShowsTheError()
        Dim captions As New List(Of String)
        Using frm As New frmProfiles()
            frm.Show()
            AddSavedProfile(frm, UniqueName("T"), False)
            ' A closed port makes the delete's database access fail; Finally restores the program
            ' connection for the other tests.
            LabelInitializer.My.Settings("LabelsDBConnectionString") = "Data Source=127.0.0.1,1;Initial Catalog=LabelsDB;User ID=sa;Password=x;Connect Timeout=2"
            Try
                Using AnsweringYes(captions)
                    frm.DeleteButton.PerformClick()
                End Using
            Finally
                UseProgramConnection()
            End Try
        End Using
        ' Both confirmations appear, then one error box with an empty caption.
        Assert.Equal({"DELETE", "DELETE", ""}, captions)
    End Sub

    <Fact>
    Public Sub SaveRefusesAProfileWithoutName()
        Using frm As New frmProfiles()
            frm.Show()
            Dim row = DirectCast(frm.ProfilesBindingSource.AddNew(), DataRowView)
            row("TagType") = "ISO"
            frm.ProfilesBindingSource.MoveLast()
            Assert.Throws(Of NoNullAllowedException)(Sub() frm.SaveItemButton.PerformClick())
            ' The row added without a ProfileName must end Detached after the failed save, so it
            ' is not left in the table.
            Assert.Equal(DataRowState.Detached, row.Row.RowState)
        End Using
    End Sub

End Class
