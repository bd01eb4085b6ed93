Imports System.Data.SqlClient

' Action > Initialization (frmInitializeNEW): the batch-count rule and the Tags row a started batch stores per label.
Public Class InitializationTests

    <Fact>
    Public Sub BatchEndsWhenPassedAndFailedLabelsReachTheCount()
        ' Passed and failed labels both count toward Limit: with Limit 2, one success leaves one
        ' label to go, and one failure then ends the batch at 100%.
        Dim counter As New Singletons.LabelCounter With {.Limit = 2}
        Assert.Equal("0%", counter.ProgressText)
        counter.RecordSuccess()
        Assert.True(counter.HasRemaining)
        counter.RecordFailure()
        Assert.False(counter.HasRemaining)
        Assert.Equal("100%", counter.ProgressText)
    End Sub

    <Fact>
    Public Sub EncodedLabelIsStoredWithTheBatchOrderRollAndSourceRoll()
        ' Sixteen upper-case hex digits from a new GUID give a TagID that should not yet be in
        ' Tags, so the first IsTagEncoded check is False.
        Dim tagId = Guid.NewGuid().ToString("N").Substring(0, 16).ToUpperInvariant()
        Dim counter As New Singletons.LabelCounter With {.Profile = New ProfileRecord With {.ProfileName = "Init"}, .OrderNum = "O-7", .RollNum = "R-3", .SourceRollNum = "S-1"}
        Dim db As New DBManager(ConnectionString)
        Assert.False(db.IsTagEncoded("Init", tagId))
        Assert.True(db.InsertTagActivityEntry(counter, tagId, "00000001"))
        Assert.True(db.IsTagEncoded("Init", tagId))
        ' Reads the row straight from Tags to check the columns InsertTagActivityEntry stored from
        ' the counter and the serial data.
        Using connection As New SqlConnection(ConnectionString), command As New SqlCommand("SELECT ProfileName, OrderNum, RollNum, SourceRollNum, SerialData FROM Tags WHERE TagID = @TagID", connection)
            command.Parameters.AddWithValue("@TagID", tagId)
            connection.Open()
            Using reader = command.ExecuteReader()
                Assert.True(reader.Read())
                Assert.Equal({"Init", "O-7", "R-3", "S-1", "00000001"}, Enumerable.Range(0, 5).Select(Function(i) reader.GetString(i)).ToArray())
            End Using
        End Using
        ' The test expects False, not an exception, once OrderNum is Nothing; the same TagID also
        ' already has a row by now.
        counter.OrderNum = Nothing
        Assert.False(db.InsertTagActivityEntry(counter, tagId, "00000002"))
    End Sub

    <Fact>
    Public Sub ProofRecordUpdateOnAnUnreachableDatabaseIsAFailure()
        ' Port 1 on the local host with a two-second timeout makes the connection fail quickly;
        ' the update must report False rather than throw.
        Dim db As New DBManager("Data Source=127.0.0.1,1;Initial Catalog=LabelsDB;User ID=sa;Password=x;Connect Timeout=2")
        Assert.False(db.UpdateiProofTable("Init", New iProofData With {.ID = 1}, "E004010000000001"))
    End Sub

End Class
