' File > Setup > LR2000 (frmLR200) against the FEIG reader stand-in and a field file the test writes.
Public Class LR200Tests

    ''' <summary>
    ''' The greatest serial port name as text; each test writes this port into the field file as its
    ''' hf-port line.
    ''' </summary>
    Private Shared ReadOnly Port As String = IO.Ports.SerialPort.GetPortNames().Max()

    <Fact>
    Public Sub AutoConfigFindsTheReaderAndOkSavesItsPortAndBlocks()
        UseField("hf-port " & Port)
        ' Because the test starts from an empty saved port and 16 blocks, a reopened window that
        ' shows Port and 8 blocks proves OK saved both.
        LabelInitializer.My.Settings.LR200ReaderPort = ""
        LabelInitializer.My.Settings.MaxBlocksPerWriteLR200 = 16
        Dim main = ShownMainWindow()
        main.Tilr200MenuItem.PerformClick()
        Dim setup = frmLR200.Instance
        setup.AutoConfigButton.PerformClick()
        Assert.Contains("Reader found on port " & Port, setup.StatusListBox.Items.Cast(Of String))
        Assert.StartsWith("Serial Number: " & Port, setup.StatusListBox.Items(setup.StatusListBox.Items.Count - 1).ToString())
        Assert.Equal(Port, setup.PortComboBox.Text)
        setup.MaxBlocks8RadioButton.Checked = True
        setup.OkButton.PerformClick()
        Assert.True(setup.IsDisposed AndAlso main.Tilr200MenuItem.Enabled)
        ' Reload drops the in-memory settings and reads the stored ones, so the reopened window
        ' can only show what OK persisted.
        LabelInitializer.My.Settings.Reload()
        main.Tilr200MenuItem.PerformClick()
        Dim reopened = frmLR200.Instance
        Assert.Equal(Port, reopened.PortComboBox.Text)
        Assert.True(reopened.MaxBlocks8RadioButton.Checked)
        reopened.Close()
        main.Hide()
    End Sub

    <Fact>
    Public Sub ApplyReportsAPortWithoutTheReader()
        UseField("hf-port " & Port)
        Using setup As New frmLR200()
            setup.Show()
            ' This port is not named in the field file, so Apply must report the failure and stay
            ' enabled for another try.
            setup.PortComboBox.Text = "/dev/ttyNONE"
            setup.ApplyButton.PerformClick()
            Assert.Equal("Couldn't connect to port /dev/ttyNONE", setup.StatusListBox.Items(0))
            Assert.True(setup.ApplyButton.Enabled)
        End Using
    End Sub

End Class
