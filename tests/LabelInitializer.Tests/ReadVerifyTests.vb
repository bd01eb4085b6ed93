Imports System.Data.SqlClient

' Action > Read-Only (frmReadVerify) against the FEIG reader stand-in, a field file the test writes and the SQL Server
' stand-in. The profile labels' bindings and Start's running caption come from the string stand-in (empty), so the test
' puts the scan time-out in its label and gives the button a running caption before it stops the run.
<Collection("Field file")>
Public Class ReadVerifyTests

    Private Shared ReadOnly ConnectionString As String = Configuration.ConfigurationManager.ConnectionStrings("LabelInitializer.My.MySettings.LabelsDBConnectionString").ConnectionString

    Shared Sub New()
        LabelInitializer.My.Settings("LabelsDBConnectionString") = ConnectionString
        LabelInitializer.My.Settings("UsePLC") = False
        LabelInitializer.My.Settings("DefaultTagAdvanceTime") = 10
        Scalar("DELETE FROM Profiles WHERE ProfileName = @Value", "ReadOnly roll")
        Scalar("INSERT INTO Profiles (ProfileName, ProfileDescription, TagType, LabelLength, LabelSpeed, LabelStop, ScanRetries, ScanTimeOut, BlockData) VALUES (@Value, 'HF roll', 'ISO15693', 72, 10, 5, 3, 20, '')", "ReadOnly roll")
    End Sub

    Private Shared Function Scalar(sql As String, value As String) As Object
        Using connection As New SqlConnection(ConnectionString), command As New SqlCommand(sql, connection)
            command.Parameters.AddWithValue("@Value", value)
            connection.Open()
            Return command.ExecuteScalar()
        End Using
    End Function

    ' Opens the window from the menu, runs the roll on a field with the given tags until three labels are counted, stops
    ' it, closes the window and returns the run's Passed and Failed from LogTable.
    Private Shared Function RunThreeLabels(ParamArray uids() As String) As Integer()
        Dim path = IO.Path.Combine(IO.Path.GetTempPath(), "readverify-field.txt")
        IO.File.WriteAllLines(path, {"hf-port COM7"}.Concat(uids.Select(Function(uid) "hf " & uid & " 00000000")))
        Environment.SetEnvironmentVariable("LABELINIT_FIELD", path)
        LabelInitializer.My.Settings.LR200ReaderPort = "COM7"
        Dim runName = "Roll " & Guid.NewGuid().ToString("N").Substring(0, 12)
        Dim main = LabelInitializer.My.Forms.frmMain
        main.Show()
        main.ReadOnlyVerificationMenuItem.PerformClick()
        Dim form = frmReadVerify.Instance
        form.ProfilesBindingSource.Position = form.ProfilesBindingSource.Find("ProfileName", "ReadOnly roll")
        form.RollQtyTextBox.Text = "100"
        form.VerificationNameTextBox.Text = runName
        form.ScanTimeOutLabel.Text = "20"
        Dim ticks = 0
        Using stopper As New Timer() With {.Interval = 20}
            AddHandler stopper.Tick, Sub()
                                         ticks += 1
                                         If Val(form.TotalTagsLabel.Text) < 3 AndAlso ticks < 500 Then Return
                                         stopper.Stop()
                                         form.StartButton.Text = "Stop"
                                         form.StartButton.PerformClick()
                                     End Sub
            stopper.Start()
            form.StartButton.PerformClick()
        End Using
        Assert.False(main.ReadOnlyVerificationMenuItem.Enabled)
        form.Close()
        Assert.True({main.TagReadMenuItem, main.VerificationMenuItem, main.InitializationMenuItem, main.ReadOnlyVerificationMenuItem}.All(Function(m) m.Enabled))
        Assert.True({main.TagReadToolButton, main.VerificationToolButton, main.InitializationToolButton, main.RoVerificationToolButton}.All(Function(b) b.Enabled))
        main.Hide()
        Assert.Equal("-", Scalar("SELECT RunType FROM LogTable WHERE RunName = @Value", runName))
        Return {CInt(Scalar("SELECT Passed FROM LogTable WHERE RunName = @Value", runName)), CInt(Scalar("SELECT Failed FROM LogTable WHERE RunName = @Value", runName))}
    End Function

    <Fact>
    Public Sub EachNewTagIsCountedAndStopWritesAReadOnlyLogRow()
        Dim counts = RunThreeLabels("E004010000000001", "E004010000000002", "E004010000000003")
        Assert.True(counts(0) >= 3)
        Assert.Equal(0, counts(1))
    End Sub

    <Fact>
    Public Sub ATagStillUnderTheReaderCountsAsAMissedLabel()
        Dim counts = RunThreeLabels("E004010000000009")
        Assert.Equal(1, counts(0))
        Assert.True(counts(1) >= 2)
    End Sub

End Class
