' Action > Tag Read (frmTagRead) against the FEIG reader stand-in and a field file the test writes.
Public Class TagReadTests

    ''' <summary>
    ''' Min takes the alphabetically first serial port name, while UHFReaderTests uses Max, so the
    ''' two readers share a port only when the machine has a single one.
    ''' </summary>
    Private Shared ReadOnly Port As String = IO.Ports.SerialPort.GetPortNames().Min()

    <Fact>
    Public Sub ReadCountsEachTagUntilStopAndClosingReenablesTheActionEntries()
        UseField("hf-port " & Port, "hf E004010000000001", "hf E004010000000002", "hf E004010000000003")
        LabelInitializer.My.Settings.LR200ReaderPort = Port
        Dim main = ShownMainWindow()
        main.TagReadMenuItem.PerformClick()
        Dim tagRead = frmTagRead.Instance
        ' This point lies two pixels inside the Read button's top-left corner, and it is probed to
        ' find which control is topmost there before, during and after reading.
        Dim spot = tagRead.ReadButton.Location + New Drawing.Size(2, 2)
        Assert.Same(tagRead.ReadButton, tagRead.GetChildAtPoint(spot))
        Dim onTopDuringRead As Control = Nothing
        Dim ticks = 0
        Using stopper As New Timer() With {.Interval = 50}
            AddHandler stopper.Tick, Sub()
                                         ticks += 1
                                         onTopDuringRead = tagRead.GetChildAtPoint(spot)
                                         ' Stop is clicked once all three tags show a count of at
                                         ' least 3, or after 200 ticks (about 10 seconds at 50
                                         ' ms), so the test cannot hang.
                                         If ticks > 200 OrElse (tagRead.TagListView.Items.Count = 3 AndAlso tagRead.TagListView.Items.Cast(Of ListViewItem).All(Function(i) CInt(i.SubItems(1).Text) >= 3)) Then tagRead.StopButton.PerformClick()
                                     End Sub
            stopper.Start()
            tagRead.ReadButton.PerformClick()
        End Using
        ' The tags are sorted first because the list's own order is not checked.
        Assert.Equal({"E004010000000001", "E004010000000002", "E004010000000003"}, tagRead.TagListView.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).OrderBy(Function(t) t))
        Assert.True(tagRead.TagListView.Items.Cast(Of ListViewItem).All(Function(i) CInt(i.SubItems(1).Text) >= 3))
        Assert.True(tagRead.ReadButton.Enabled)
        Assert.Same(tagRead.StopButton, onTopDuringRead)
        Assert.Same(tagRead.ReadButton, tagRead.GetChildAtPoint(spot))
        tagRead.ClearButton.PerformClick()
        Assert.Empty(tagRead.TagListView.Items)
        ' The menu entry stays disabled while the form is open, even after Clear.
        Assert.False(main.TagReadMenuItem.Enabled)
        tagRead.Close()
        Assert.True({main.TagReadMenuItem, main.VerificationMenuItem, main.InitializationMenuItem, main.ReadOnlyVerificationMenuItem}.All(Function(m) m.Enabled))
        Assert.True({main.TagReadToolButton, main.VerificationToolButton, main.InitializationToolButton, main.RoVerificationToolButton}.All(Function(b) b.Enabled))
        main.Hide()
    End Sub

    <Fact>
    Public Sub ReadOnAPortWithoutTheReaderSaysTheSetUpFailed()
        UseField("hf-port " & Port, "hf E004010000000001")
        ' The field file still puts the reader on Port, so only the configured port is wrong.
        LabelInitializer.My.Settings.LR200ReaderPort = "/dev/ttyNONE"
        Using tagRead As New frmTagRead()
            tagRead.Show()
            tagRead.ReadButton.PerformClick()
            Assert.Equal("Setting up CPR-M for scanning failed", tagRead.StatusMessageLabel.Text)
            Assert.Empty(tagRead.TagListView.Items)
            Assert.True(tagRead.ReadButton.Enabled)
        End Using
    End Sub

End Class
