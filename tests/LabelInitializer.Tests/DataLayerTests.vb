Imports LabelInitializer.LabelsDBDataSetTableAdapters

Public Class DataLayerTests

    ''' <summary>
    ''' Runs once before the first test of this class, so whatever UseProgramConnection sets up is
    ''' in place for both tests.
    ''' </summary>
    Shared Sub New()
        UseProgramConnection()
    End Sub

    <Fact>
    Public Sub ProfileChangedElsewhereIsNotOverwritten()
        Dim name As String = UniqueName("T")
        Dim mine As New LabelsDBDataSet()
        Dim adapter As New ProfilesTableAdapter()
        Dim row = mine.Profiles.AddProfilesRow(name, Nothing, "HF", 50, 10, 3, 2, 500, 20, False, Nothing, 0, 8, Nothing, "00")
        adapter.Update(mine.Profiles)

        ' A second dataset stands in for another user: it loads the saved row, changes ScanRetries
        ' from 2 to 9 and saves first.
        Dim theirs As New LabelsDBDataSet()
        adapter.Fill(theirs.Profiles)
        theirs.Profiles.First(Function(r) r.ProfileName = name).ScanRetries = 9
        adapter.Update(theirs.Profiles)

        ' mine still holds ScanRetries 2 as the row's original value, so the test expects the
        ' adapter's optimistic update to match no row and throw DBConcurrencyException, leaving
        ' the stored 9.
        row.ScanRetries = 5
        Assert.Throws(Of DBConcurrencyException)(Sub() adapter.Update(mine.Profiles))
        Assert.Equal(9, SavedProfile(name).ScanRetries)

        ' The stale row would fail the same way, so cleanup refills with the current values before
        ' deleting.
        mine.Profiles.Clear()
        adapter.Fill(mine.Profiles)
        mine.Profiles.First(Function(r) r.ProfileName = name).Delete()
        adapter.Update(mine.Profiles)
    End Sub

    <Fact>
    Public Sub LogRowIsAddedWithPercentFailed()
        Dim profile As String = UniqueName("T")
        Dim data As New LabelsDBDataSet()
        Dim row = data.LogTable.NewLogTableRow()
        row.ProfileName = profile
        row.RunType = "Set"
        row.RunName = "order-roll"
        row.Passed = 3
        row.Failed = 1
        row.LogStamp = New Date(2024, 5, 6, 7, 8, 9)
        row.RunTime = "00:01:30"
        data.LogTable.AddLogTableRow(row)
        Assert.Equal(1, New LogTableTableAdapter().Update(data.LogTable))

        Dim stored As New LabelsDBDataSet()
        Assert.Equal(1, New LogTableTableAdapter().FillByProfile(stored.LogTable, profile, "order-roll"))
        Dim back = stored.LogTable(0)
        Assert.Equal("Set", back.RunType)
        Assert.Equal(New Date(2024, 5, 6, 7, 8, 9), back.LogStamp)
        Assert.Equal("00:01:30", back.RunTime)
        ' PFailed is Failed over Passed plus Failed as a percentage: 1 / (3 + 1) × 100 = 25.
        Assert.Equal(25D, back.PFailed)
    End Sub

End Class
