' Settings form for a serial-port reader. It lists the machine's serial ports, lets the user find
' the reader automatically, test a chosen port or save it, and stores the port and a
' blocks-per-write choice in application settings. All button handlers reuse one connection
' object, and each closes it before connecting again. A shared property hands out one instance and
' rebuilds it after disposal. Closing the form releases the connection, re-enables a main-form
' menu item and saves the settings.
Imports NorthernApex.RFID

Public Class frmLR200

    ''' <summary>
    ''' Shared by every handler. Its open state carries over between clicks until a handler or form
    ''' closing closes it.
    ''' </summary>
    Private CPRComm As New FEIG.CPRComm()
    Private Shared _instance As frmLR200

    Public Shared ReadOnly Property Instance As frmLR200
        Get
            ' A closed form is disposed, so the IsDisposed check makes the next call build a fresh
            ' form instead of returning the dead one.
            If _instance Is Nothing OrElse _instance.IsDisposed Then _instance = New frmLR200
            Return _instance
        End Get
    End Property

    Protected Overrides Sub OnFormClosing(ByVal e As System.Windows.Forms.FormClosingEventArgs)
        MyBase.OnFormClosing(e)
        FEIG.Helpers.CloseCPRComm(CPRComm)

        My.Forms.frmMain.Tilr200MenuItem.Enabled = True
        ' Maps the checked radio button back to a count. With none checked, 0 is stored, which
        ' OnLoad later replaces with 16.
        If MaxBlocks4RadioButton.Checked Then
            My.Settings.MaxBlocksPerWriteLR200 = 4
        ElseIf MaxBlocks8RadioButton.Checked Then
            My.Settings.MaxBlocksPerWriteLR200 = 8
        ElseIf MaxBlocks16RadioButton.Checked Then
            My.Settings.MaxBlocksPerWriteLR200 = 16
        ElseIf MaxBlocks32RadioButton.Checked Then
            My.Settings.MaxBlocksPerWriteLR200 = 32
        Else
            My.Settings.MaxBlocksPerWriteLR200 = 0
        End If
        My.Settings.Save()
    End Sub

    Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)
        MyBase.OnLoad(e)

        Me.RescanPorts()
        ' FindStringExact returns -1 when the saved port is no longer listed, which leaves no item
        ' selected.
        Me.PortComboBox.SelectedIndex = Me.PortComboBox.FindStringExact(My.Settings.LR200ReaderPort)
        ' Any stored value other than 4, 8, 16 or 32, including the 0 written on closing, is reset
        ' to 16.
        Select Case My.Settings.MaxBlocksPerWriteLR200
            Case 4
                Me.MaxBlocks4RadioButton.Checked = True
            Case 8
                Me.MaxBlocks8RadioButton.Checked = True
            Case 16
                Me.MaxBlocks16RadioButton.Checked = True
            Case 32
                Me.MaxBlocks32RadioButton.Checked = True
            Case Else
                My.Settings.MaxBlocksPerWriteLR200 = 16
                Me.MaxBlocks16RadioButton.Checked = True
        End Select

    End Sub

    Private Sub RescanPorts()
        Dim ports As String() = System.IO.Ports.SerialPort.GetPortNames()
        ' Sorting ignores case, so the list order does not depend on the order the system reports
        ' ports.
        Array.Sort(ports, StringComparer.OrdinalIgnoreCase)
        Me.PortComboBox.Items.Clear()
        For Each port As String In ports
            Me.PortComboBox.Items.Add(port)
        Next
    End Sub

    Private Sub RescanPortsButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RescanPortsButton.Click
        Me.RescanPorts()
    End Sub

    Private Sub AutoConfigButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AutoConfigButton.Click
        Me.StatusListBox.Items.Clear()
        Me.StatusListBox.Items.Add("Searching for the reader...")
        ' Refresh repaints immediately because the probing loop below runs on the UI thread and
        ' blocks painting until it ends.
        Me.StatusListBox.Refresh()
        Dim ports As String() = System.IO.Ports.SerialPort.GetPortNames()
        Array.Sort(ports, StringComparer.OrdinalIgnoreCase)
        For Each port As String In ports
            FEIG.Helpers.CloseCPRComm(Me.CPRComm)
            Me.CPRComm.PortName = port
            Me.StatusListBox.Items.Add("Working on " & port)
            Me.StatusListBox.Refresh()
            Try
                ' Fixed line settings of 38400 baud, even parity, 8 data bits and one stop bit,
                ' the same ones the Apply button uses.
                Me.CPRComm.Connect(port, 38400, System.IO.Ports.Parity.Even, 8, System.IO.Ports.StopBits.One)
                If Not Me.CPRComm.IsOpen Then
                    FEIG.Helpers.CloseCPRComm(Me.CPRComm)
                    Continue For
                End If
                ' The serial number is read first, so a port that fails here is neither stored nor reported.
                Dim serialNumber As String = FEIG.Helpers.GetSerialInfo(Me.CPRComm).ToString()
                My.Settings.LR200ReaderPort = port
                Me.PortComboBox.SelectedIndex = Me.PortComboBox.FindStringExact(port)
                Me.StatusListBox.Items.Add("Reader found on port " & port)
                Me.StatusListBox.Items.Add("Serial Number" & ": " & serialNumber)
            Catch ex As Exception
                ' A failure to connect or to read the serial number moves on to the next port. The
                ' next pass closes the connection first.
                Continue For
            End Try
            ' Reached only after a successful serial read, so the first responding port in sorted
            ' order wins. For example, if COM1 and COM3 both answer, COM1 is kept.
            Exit Sub
        Next
        ' Also reached when the machine has no serial ports at all.
        Me.StatusListBox.Items.Add("No reader was found.")
        Me.StatusListBox.Items.Add("Check the reader's cable and power, then try again.")
    End Sub

    Private Sub ApplyButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ApplyButton.Click
        FEIG.Helpers.CloseCPRComm(Me.CPRComm)
        Me.StatusListBox.Items.Clear()
        Me.StatusListBox.Refresh()
        If Me.PortComboBox.Text = "" Then
            MessageBox.Show("Please select a port first.")
            Exit Sub
        End If
        Dim portname As String = Me.PortComboBox.Text
        ' Stored before the connection attempt, so the port stays saved even when the attempt
        ' fails.
        My.Settings.LR200ReaderPort = portname

        Try
            Me.CPRComm.Connect(portname, 38400, System.IO.Ports.Parity.Even, 8, System.IO.Ports.StopBits.One)
            If Me.CPRComm.IsOpen Then
                Me.StatusListBox.Items.Add("Reader found on port " & portname)
                Me.StatusListBox.Items.Add("Serial Number" & ": " & FEIG.Helpers.GetSerialInfo(Me.CPRComm).ToString())
                ' Stays disabled after success until the SelectedIndexChanged handler re-enables
                ' it when another port is picked.
                Me.ApplyButton.Enabled = False
            Else
                FEIG.Helpers.CloseCPRComm(Me.CPRComm)
                Me.StatusListBox.Items.Add("Couldn't connect to port " & portname)
            End If
        Catch ex As Exception
            Me.StatusListBox.Items.Add("Couldn't connect to port " & portname)
        End Try

    End Sub

    Private Sub OkButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OkButton.Click

        Dim portname As String = ""
        FEIG.Helpers.CloseCPRComm(Me.CPRComm)
        portname = PortComboBox.Text

        Try
            ' Unlike Apply, the open goes through the helper and only an exception counts as
            ' failure.
            FEIG.Helpers.OpenCPRComm(Me.CPRComm, portname)
            My.Settings.LR200ReaderPort = portname
        Catch ex As Exception
            ' Yes saves the unverified port and closes the form. No keeps the form open with the
            ' error listed.
            If MessageBox.Show("Couldn't connect to port " & portname & ". Save this port anyway?", "Reader Port", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                My.Settings.LR200ReaderPort = portname
                Me.Close()
                Exit Sub
            End If
            Me.StatusListBox.Items.Add("Couldn't connect to port " & portname)
            Exit Sub
        End Try
        ' Closing runs OnFormClosing, which releases the connection just opened and saves the
        ' settings.
        Me.Close()
    End Sub

    Private Sub CancelButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancelButton.Click
        Me.Close()
    End Sub

    Private Sub PortComboBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PortComboBox.SelectedIndexChanged
        ApplyButton.Enabled = True
    End Sub
End Class
