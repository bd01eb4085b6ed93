' File > Setup > PLC against the RSI unit stand-in (stubs/RsiUnit, started by test.sh).
Public Class PlcTests

    <Fact>
    Public Sub AutoConfigFindsTheUnitAndApplySavesItsPort()
        Dim port As String
        Using plc As New frmPLC()
            plc.Show()
            plc.AutoConfigButton.PerformClick()
            ' Auto-configuration fills the port box with the port it connected on; a fresh
            ' RSIDevice on that port must connect too.
            port = plc.PortComboBox.Text
            Assert.Equal("Connection successful on port " & port, plc.StatusListBox.Items(plc.StatusListBox.Items.Count - 1))
            Assert.True(RSIDevice.Create(port).isConnected)
            plc.ApplyButton.PerformClick()
            ' Apply disables itself after saving; the reopened window showing the same port proves
            ' the port was stored.
            Assert.False(plc.ApplyButton.Enabled)
            plc.Close()
        End Using
        Using reopened As New frmPLC()
            reopened.Show()
            Assert.Equal(port, reopened.PortComboBox.Text)
        End Using
    End Sub

    <Fact>
    Public Sub OkAfterAConnectionClosesTheWindowThroughItsClosingSteps()
        Dim main = ShownMainWindow()
        main.PlcMenuItem.PerformClick()
        Dim plc = frmPLC.Instance
        plc.AutoConfigButton.PerformClick()
        plc.OkButton.PerformClick()
        ' OK after a connection must dispose the window and re-enable the menu item that opened
        ' it.
        Assert.True(plc.IsDisposed)
        Assert.True(main.PlcMenuItem.Enabled)
        main.Hide()
    End Sub

    <Fact>
    Public Sub ApplyReportsAPortWithoutAUnit()
        Using plc As New frmPLC()
            plc.Show()
            ' No unit answers on this port, so the first status line reports the failure and Apply
            ' stays enabled.
            plc.PortComboBox.Text = "/dev/ttyUSB9"
            plc.ApplyButton.PerformClick()
            Assert.Equal("Connection failed on port /dev/ttyUSB9", plc.StatusListBox.Items(0))
            Assert.True(plc.ApplyButton.Enabled)
        End Using
    End Sub

End Class
