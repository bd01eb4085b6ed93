Imports System.Data.SqlClient

' Action > Read-Only (frmReadVerify) against the FEIG reader stand-in, a field file the test writes and the SQL Server
' stand-in. The profile list's table, the profile labels' bindings, Start's running caption and the counters' steps come
' from the data and string stand-ins (empty), so the test names the table, puts the scan time-out in its label, gives the
' button a running caption before it stops the run and follows the run by the tag ID shown.
<Collection("Field file")>
Public Class ReadVerifyTests

    Private Const Unbuildable As String = "frmReadVerify's constructor and InitializeControls fail on the empty values of EmbeddedData/EmbeddedStrings"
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

    ' Opens the window from the menu on a field with these lines, with the test's profile chosen.
    Private Shared Function OpenWindow(ParamArray field() As String) As frmReadVerify
        Dim path = IO.Path.Combine(IO.Path.GetTempPath(), "readverify-field.txt")
        IO.File.WriteAllLines(path, field)
        Environment.SetEnvironmentVariable("LABELINIT_FIELD", path)
        LabelInitializer.My.Settings.LR200ReaderPort = "COM7"
        LabelInitializer.My.Forms.frmMain.Show()
        LabelInitializer.My.Forms.frmMain.ReadOnlyVerificationMenuItem.PerformClick()
        Dim form = frmReadVerify.Instance
        form.ProfilesBindingSource.DataMember = "Profiles"
        form.ProfilesBindingSource.Position = form.ProfilesBindingSource.Find("ProfileName", "ReadOnly roll")
        form.RollQtyTextBox.Text = "100"
        form.ScanTimeOutLabel.Text = "20"
        Return form
    End Function

    <Fact(Skip:=Unbuildable)>
    Public Sub StartReadsTheRollAndStopWritesAReadOnlyLogRow()
        Dim form = OpenWindow("hf-port COM7", "hf E004010000000001 00000000", "hf E004010000000002 00000000")
        Dim runName = "Roll " & Guid.NewGuid().ToString("N").Substring(0, 12)
        form.VerificationNameTextBox.Text = runName
        Dim ticks = 0
        Using stopper As New Timer() With {.Interval = 20}
            AddHandler stopper.Tick, Sub()
                                         ticks += 1
                                         If Not form.TagIdLabel.Text.EndsWith("E004010000000002") AndAlso ticks < 500 Then Return
                                         stopper.Stop()
                                         form.StartButton.Text = "Stop"
                                         form.StartButton.PerformClick()
                                     End Sub
            stopper.Start()
            form.StartButton.PerformClick()
        End Using
        Assert.EndsWith("E004010000000002", form.TagIdLabel.Text)
        Assert.Equal({"ReadOnly roll", "-"}, {Scalar("SELECT ProfileName FROM LogTable WHERE RunName = @Value", runName), Scalar("SELECT RunType FROM LogTable WHERE RunName = @Value", runName)})
        Dim main = LabelInitializer.My.Forms.frmMain
        Assert.False(main.ReadOnlyVerificationMenuItem.Enabled)
        form.Close()
        Assert.True({main.TagReadMenuItem, main.VerificationMenuItem, main.InitializationMenuItem, main.ReadOnlyVerificationMenuItem}.All(Function(m) m.Enabled))
        Assert.True({main.TagReadToolButton, main.VerificationToolButton, main.InitializationToolButton, main.RoVerificationToolButton}.All(Function(b) b.Enabled))
        main.Hide()
    End Sub

    <Fact(Skip:=Unbuildable)>
    Public Sub StartWithoutTheReaderSaysSoAndLeavesTheProfileChoice()
        Dim form = OpenWindow("hf-port COM8", "hf E004010000000001 00000000")
        form.StartButton.PerformClick()
        Assert.Equal("FEIG reader could not be initialized.", form._resultList.Items(form._resultList.Items.Count - 1))
        Assert.True(form.ProfileNameComboBox.Enabled)
        form.Close()
        LabelInitializer.My.Forms.frmMain.Hide()
    End Sub

End Class
