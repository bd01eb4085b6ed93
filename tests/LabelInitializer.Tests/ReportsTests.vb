''' <summary>
''' Checks how frmRptViewer cascades from profile to orders, rolls and tags, along with its roll
''' filter and its report choice. xUnit builds a new instance for each test, so the constructor
''' stores a fresh profile with five tags: ORD-A holds rolls R1 and R2 with two tags each, and ORD-B
''' holds roll R9 with one. Opened selects that profile and ORD-A by exact text and clicks Select,
''' and each test starts from that state.
''' </summary>
Public Class ReportsTests
    Private ReadOnly _profile As String = UniqueName("R")

    Shared Sub New()
        UseProgramConnection()
    End Sub

    Public Sub New()
        Using connection As New SqlClient.SqlConnection(ConnectionString)
            connection.Open()
            Dim profile As New SqlClient.SqlCommand("INSERT INTO Profiles (ProfileName, TagType, LabelLength, LabelSpeed, LabelStop, ScanRetries, ScanTimeOut, BlockData) VALUES (@p, 'HF', 50, 10, 3, 2, 500, '00')", connection)
            profile.Parameters.AddWithValue("@p", _profile)
            profile.ExecuteNonQuery()
            ' Each entry is an order suffix, a roll and a tag suffix, giving TagIDs E00401 to
            ' E00405.
            For Each tag In {"A R1 01", "A R1 02", "A R2 03", "A R2 04", "B R9 05"}
                Dim parts = tag.Split(" "c)
                Dim insert As New SqlClient.SqlCommand("INSERT INTO Tags (ProfileName, OrderNum, RollNum, TagID, InitializedStamp) VALUES (@p, @o, @r, @t, GETDATE())", connection)
                insert.Parameters.AddWithValue("@p", _profile)
                insert.Parameters.AddWithValue("@o", "ORD-" & parts(0))
                insert.Parameters.AddWithValue("@r", parts(1))
                insert.Parameters.AddWithValue("@t", "E004" & parts(2))
                insert.ExecuteNonQuery()
            Next
        End Using
    End Sub

    Private Shared Function Opened(viewer As frmRptViewer, profile As String) As frmRptViewer
        viewer.Show()
        viewer.ProfileNameComboBox.SelectedIndex = viewer.ProfileNameComboBox.FindStringExact(profile)
        viewer.OrderNumComboBox.SelectedIndex = viewer.OrderNumComboBox.FindStringExact("ORD-A")
        viewer.SelectButton.PerformClick()
        Return viewer
    End Function

    <Fact>
    Public Sub ProfileListsOrdersOrderListsRollsAndSelectShowsItsTags()
        Using viewer = Opened(frmRptViewer.Instance, _profile)
            ' Orders lists both orders of the profile, while Rolls and Tags hold only ORD-A's, so
            ' R9 and E00405 stay out.
            Assert.Equal({"ORD-A", "ORD-B"}, viewer.TagDetails.Orders.Select(Function(r) r.OrderNum).OrderBy(Function(o) o))
            Assert.Equal({"R1", "R2"}, viewer.TagDetails.Rolls.Select(Function(r) r.RollNum).OrderBy(Function(r) r))
            Assert.Equal({"E00401", "E00402", "E00403", "E00404"}, viewer.TagDetails.Tags.Select(Function(r) r.TagID).OrderBy(Function(t) t))
            viewer.OrderDetailReportRadio.Checked = True
            ' Choosing the order detail report switches the viewer to that embedded rdlc resource.
            Assert.Equal("LabelInitializer.OrderDetailReport.rdlc", viewer.ReportDisplay.LocalReport.ReportEmbeddedResource)
        End Using
    End Sub

    <Fact>
    Public Sub GoNarrowsToOneRollAndClearFilterWidensAgain()
        Using viewer = Opened(New frmRptViewer(), _profile)
            ' Filtering on R2 narrows the tags to its two; clearing the filter restores all four
            ' of ORD-A.
            viewer.RollNumComboBox.SelectedIndex = viewer.RollNumComboBox.FindStringExact("R2")
            viewer.FilterButton.PerformClick()
            Assert.Equal({"E00403", "E00404"}, viewer.TagDetails.Tags.Select(Function(r) r.TagID).OrderBy(Function(t) t))
            viewer.ClearFilterButton.PerformClick()
            Assert.Equal(4, viewer.TagDetails.Tags.Count)
        End Using
    End Sub

End Class
