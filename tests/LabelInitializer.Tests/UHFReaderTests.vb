' File > Setup > 6C/G (frmUHFReader) against the ThingMagic reader stand-in and a field file the test writes.
Public Class UHFReaderTests

    Private Shared ReadOnly Port As String = IO.Ports.SerialPort.GetPortNames().Max()

    <Fact>
    Public Sub AutoFindsTheReaderAt115200AndTheSavedPortIsSelectedOnReopen()
        UseField("uhf-port " & Port & " 115200")
        ' An empty saved port means no port is preselected before auto-configuration.
        LabelInitializer.My.Settings.RFIDReaderPort = ""
        Dim main = ShownMainWindow()
        main.UhfReaderMenuItem.PerformClick()
        Dim setup = frmUHFReader.Instance
        setup.BtnAutoConfig.PerformClick()
        Assert.Contains("Successfully connected to a Reader on " & Port, setup.LstStatus.Items.Cast(Of String))
        ' The last status line is read because the version is logged after the success message.
        Assert.StartsWith("Reader Version: ", setup.LstStatus.Items(setup.LstStatus.Items.Count - 1).ToString())
        setup.Close()
        Assert.True(main.UhfReaderMenuItem.Enabled)
        LabelInitializer.My.Settings.Reload()
        main.UhfReaderMenuItem.PerformClick()
        Dim reopened = frmUHFReader.Instance
        Assert.Equal(Port, reopened.CboPort.Text)
        reopened.BtnApply.PerformClick()
        Assert.Equal("Reader Found on port " & Port, reopened.LstStatus.Items(0))
        ' Apply is disabled once a reader is found on the chosen port.
        Assert.False(reopened.BtnApply.Enabled)
        reopened.Close()
        main.Hide()
    End Sub

    <Fact>
    Public Sub TestOnAPortWithoutTheReaderFails()
        UseField("uhf-port " & Port & " 115200")
        Using setup As New frmUHFReader()
            setup.Show()
            setup.CboPort.Text = "/dev/ttyNONE"
            setup.BtnApply.PerformClick()
            Assert.Equal("No Reader found on port /dev/ttyNONE", setup.LstStatus.Items(0))
        End Using
    End Sub

End Class
