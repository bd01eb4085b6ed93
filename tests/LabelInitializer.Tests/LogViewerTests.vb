''' <summary>
''' Checks how frmLogViewer filters LogTable runs by profile and run type, how it orders them, and
''' how each row's PFailed comes out. xUnit makes a new instance for each test, so the constructor
''' inserts five runs for every test: four under one fresh profile name and one under another. The
''' Shown helper snapshots the rows that pass the binding source's current filter, in its sort
''' order, and each test reads the window only through it.
''' </summary>
Public Class LogViewerTests
    Private ReadOnly _profile As String = UniqueName("L")
    Private ReadOnly _other As String = UniqueName("L")

    Shared Sub New()
        UseProgramConnection()
    End Sub

    Public Sub New()
        Using connection As New SqlClient.SqlConnection(ConnectionString)
            connection.Open()
            ' Each entry is profile, run type, run name, passed and failed: the first profile gets
            ' Set runs at 10% and 50% failed, a Verify run at 0% and a "-" run at 50%.
            For Each run In {_profile & " Set first 9 1", _profile & " Set second 1 1", _profile & " Verify first 10 0", _profile & " - first 5 5", _other & " Set other 1 0"}
                Dim parts = run.Split(" "c)
                Dim insert As New SqlClient.SqlCommand("INSERT INTO LogTable (ProfileName, RunType, RunName, Passed, Failed, LogStamp) VALUES (@p, @t, @n, @ok, @bad, GETDATE())", connection)
                insert.Parameters.AddWithValue("@p", parts(0))
                insert.Parameters.AddWithValue("@t", parts(1))
                insert.Parameters.AddWithValue("@n", parts(2))
                insert.Parameters.AddWithValue("@ok", CInt(parts(3)))
                insert.Parameters.AddWithValue("@bad", CInt(parts(4)))
                insert.ExecuteNonQuery()
            Next
        End Using
    End Sub

    Private Shared Function Shown(viewer As frmLogViewer) As IEnumerable(Of LabelsDBDataSet.LogTableRow)
        Return viewer.LogTableBindingSource.Cast(Of DataRowView)().Select(Function(v) CType(v.Row, LabelsDBDataSet.LogTableRow)).ToList()
    End Function

    <Fact>
    Public Sub RunTypeFilterShowsThatTypeOfTheProfileNewestFirst()
        Using viewer = frmLogViewer.Instance
            viewer.Show()
            viewer.ProfileTextBox.Text = _profile
            viewer.VerificationRadio.Checked = True
            Assert.Equal({"Verify"}, Shown(viewer).Select(Function(r) r.RunType))
            Assert.Equal(0D, Shown(viewer).Single().PFailed)
            viewer.ReadVerifyRadio.Checked = True
            Assert.Equal({"-"}, Shown(viewer).Select(Function(r) r.RunType))
            viewer.InitializationRadio.Checked = True
            ' Set is the Initialization run type; second was inserted after first, so newest first
            ' puts it ahead.
            Assert.Equal({"second", "first"}, Shown(viewer).Select(Function(r) r.RunName))
            Assert.Equal({50D, 10D}, Shown(viewer).Select(Function(r) r.PFailed))
        End Using
    End Sub

    <Fact>
    Public Sub LogRowsReadWithoutTheWindowHaveTheirFailurePercentage()
        Dim runs = New LabelsDBDataSetTableAdapters.LogTableTableAdapter().GetData().Where(Function(r) r.ProfileName = _profile)
        ' Read through the table adapter alone, PFailed still comes out as 0/10, 1/10, 1/2 and
        ' 5/10 in percent.
        Assert.Equal({0D, 10D, 50D, 50D}, runs.Select(Function(r) r.PFailed).OrderBy(Function(p) p))
    End Sub

    <Fact>
    Public Sub ClearFilterDropsTheProfileButKeepsTheRunType()
        Using viewer As New frmLogViewer()
            viewer.Show()
            viewer.ProfileTextBox.Text = _profile
            viewer.FilterButton.PerformClick()
            Assert.DoesNotContain(Shown(viewer), Function(r) r.ProfileName = _other)
            viewer.ClearFilterButton.PerformClick()
            Assert.Contains(Shown(viewer), Function(r) r.ProfileName = _other)
            Assert.All(Shown(viewer), Sub(r) Assert.Equal("Set", r.RunType))
        End Using
    End Sub

End Class
