Imports System.Data.SqlClient
Imports System.Reflection

' Action > R/W Verification (frmVerify) against the FEIG reader stand-in, a field file the test writes and the SQL Server
' stand-in. Start's own set-up divides by hidden values (empty under their stand-in), so the test sets the fields Start
' sets and runs the form's verification loop; Pause ends the loop and Stop writes the log row.
<Collection("Field file")>
Public Class VerificationTests

    Private Shared ReadOnly ConnectionString As String = Configuration.ConfigurationManager.ConnectionStrings("LabelInitializer.My.MySettings.LabelsDBConnectionString").ConnectionString

    Shared Sub New()
        LabelInitializer.My.Settings("LabelsDBConnectionString") = ConnectionString
        LabelInitializer.My.Settings("UsePLC") = False
    End Sub

    ' Runs the loop on a field with the one tag until its label is listed, then pauses.
    Private Shared Sub VerifyLabel(form As frmVerify, uid As String)
        Dim path = IO.Path.Combine(IO.Path.GetTempPath(), "verify-field.txt")
        IO.File.WriteAllLines(path, {"hf-port COM7", "hf " & uid & " 00000000"})
        Environment.SetEnvironmentVariable("LABELINIT_FIELD", path)
        LabelInitializer.My.Settings.LR200ReaderPort = "COM7"
        ' The lookup matches the UID in the Tags column the profile name names.
        Dim fields As New Dictionary(Of String, Object) From {{"_profileName", "TagID"}, {"_failedCount", 500}, {"_tagTypeValue", 100}, {"_pauseStopwatch", Stopwatch.StartNew()}}
        For Each field In fields
            GetType(frmVerify).GetField(field.Key, BindingFlags.Instance Or BindingFlags.NonPublic).SetValue(form, field.Value)
        Next
        Assert.True(CBool(Run(form, "VerifyReader")))
        form.PauseButton.Enabled = True
        Dim ticks = 0
        Using pauser As New Timer() With {.Interval = 50}
            AddHandler pauser.Tick, Sub()
                                        ticks += 1
                                        If form.TagListBox.Items.Count < 2 AndAlso ticks < 200 Then Return
                                        pauser.Stop()
                                        form.PauseButton.PerformClick()
                                    End Sub
            pauser.Start()
            Run(form, "RunVerification")
        End Using
    End Sub

    Private Shared Function Run(form As frmVerify, method As String) As Object
        Return GetType(frmVerify).GetMethod(method, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(form, Nothing)
    End Function

    Private Shared Function Scalar(sql As String, value As String) As Object
        Using connection As New SqlConnection(ConnectionString), command As New SqlCommand(sql, connection)
            command.Parameters.AddWithValue("@Value", value)
            connection.Open()
            Return command.ExecuteScalar()
        End Using
    End Function

    <Fact>
    Public Sub TagInTagsGetsItsVerifiedTimeAndStopWritesAVerifyLogRow()
        Dim uid = "E0" & Guid.NewGuid().ToString("N").Substring(0, 14).ToUpperInvariant()
        Dim runName = "Run " & uid
        Scalar("INSERT INTO Tags (ProfileName, OrderNum, RollNum, TagID) VALUES ('Verify', 'O-1', 'R-1', @Value)", uid)
        Dim main = LabelInitializer.My.Forms.frmMain
        main.Show()
        main.VerificationMenuItem.PerformClick()
        Dim form = frmVerify.Instance
        form.SearchBox.Text = runName
        VerifyLabel(form, uid)
        Assert.StartsWith(uid & " verified in ", CStr(form.TagListBox.Items(0)))
        Assert.IsType(Of Date)(Scalar("SELECT VerifiedStamp FROM Tags WHERE TagID = @Value", uid))
        form.ConfirmButton.Text = "Stop"
        form.ConfirmButton.PerformClick()
        Assert.Equal("Verify", Scalar("SELECT RunType FROM LogTable WHERE RunName = @Value", runName))
        Assert.False(main.VerificationMenuItem.Enabled)
        form.Close()
        Assert.True({main.TagReadMenuItem, main.VerificationMenuItem, main.InitializationMenuItem, main.ReadOnlyVerificationMenuItem}.All(Function(m) m.Enabled))
        Assert.True({main.TagReadToolButton, main.VerificationToolButton, main.InitializationToolButton, main.RoVerificationToolButton}.All(Function(b) b.Enabled))
        main.Hide()
    End Sub

    <Fact>
    Public Sub TagNotInTagsCountsAsNotInTheDatabase()
        Dim uid = "E0" & Guid.NewGuid().ToString("N").Substring(0, 14).ToUpperInvariant()
        Using form As New frmVerify()
            form.Show()
            VerifyLabel(form, uid)
            Assert.Equal(uid & " is not in the database.", form.TagListBox.Items(0))
            Assert.Equal("1", form.HeaderLabel.Text)
        End Using
    End Sub

End Class
