' Lets the user pick the serial port used to reach the PLC, tests it by calling RSIDevice.Create,
' and stores the chosen port in My.Settings.PLCPort. A single shared form instance is reused until
' it is disposed. The port list comes from the system's serial port names, sorted. Apply, OK and
' auto-config each try a connection and treat any exception from RSIDevice.Create as a failure. On
' close, the form updates the main form's PLC menu item and saves the settings.
Imports System.IO.Ports
Public Class frmPLC
    Public Sub New()
        InitializeComponent()
    End Sub

    Private _rsiDevice As RSIDevice
    Private Shared _instance As frmPLC

    Public Shared ReadOnly Property Instance As frmPLC
        Get
            ' A closed form is disposed, so a new one is built on the next access instead of
            ' returning the dead instance.
            If _instance Is Nothing OrElse _instance.IsDisposed Then _instance = New frmPLC
            Return _instance
        End Get
    End Property

    Private Sub frmPLC_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' The menu item is checked only when Apply is disabled, which happens only after a
        ' successful Apply.
        My.Forms.frmMain.PlcMenuItem.Checked = (ApplyButton.Enabled <> True)
        My.Forms.frmMain.PlcMenuItem.Enabled = True
        ' Saves the settings so the chosen port persists after the form closes.
        My.Settings.Save()
    End Sub

    Private Sub frmPLC_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        RefreshPortDropDown()
        ' If the saved port is no longer listed, FindString returns -1, which leaves the list with
        ' no selection.
        PortComboBox.SelectedIndex = PortComboBox.FindString(My.Settings.PLCPort)
    End Sub

    Private Sub btnRescanPorts_Click(sender As Object, e As EventArgs) Handles RescanPortsButton.Click
        RefreshPortDropDown()
    End Sub

    Private Sub RefreshPortDropDown()
        Dim ports As String() = IO.Ports.SerialPort.GetPortNames
        Array.Sort(ports)
        PortComboBox.Items.Clear()
        For Each port As String In ports
            Dim success As Integer = PortComboBox.Items.Add(port)
        Next
    End Sub

    Private Sub btnAutoConfig_Click(sender As Object, e As EventArgs) Handles AutoConfigButton.Click
        StatusListBox.Items.Clear()
        StatusListBox.Items.Add("Searching for the PLC...")
        StatusListBox.Refresh()
        Dim portNames As String() = SerialPort.GetPortNames
        Array.Sort(portNames)
        ' Ports are tried in sorted order, and the first one where Create does not throw is saved
        ' and selected. Any exception just moves on to the next port.
        For Each port As String In portNames
            StatusListBox.Items.Add("Scanning port " & port & "...-")
            StatusListBox.Refresh()
            Try
                _rsiDevice = RSIDevice.Create(port)
                My.Settings.PLCPort = port
                PortComboBox.SelectedIndex = PortComboBox.FindString(port)
                Dim success As Integer = StatusListBox.Items.Add("Connection successful on port " & port)
                Exit Sub
            Catch ex As Exception
            End Try
        Next
        Dim failed As Integer = StatusListBox.Items.Add("No PLC was found on any port.")
        StatusListBox.Items.Add("Check the cable and power, then try again.")
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles OkButton.Click
        Dim newPort As String = ""
        newPort = PortComboBox.Text
        Try
            _rsiDevice = RSIDevice.Create(newPort)
            My.Settings.PLCPort = newPort
        Catch ex As Exception
            ' Retry saves the port even though the connection failed and closes the form. Cancel
            ' leaves the form open with a failure line in the status list.
            If MessageBox.Show("Could not connect to the PLC on port " & newPort & ". Click Retry to keep this port anyway, or Cancel to choose another.", "PLC Connection Error", MessageBoxButtons.RetryCancel, MessageBoxIcon.Error) = DialogResult.Retry Then
                My.Settings.PLCPort = newPort
                Me.Close()
                Exit Sub
            End If
            Dim failed As Integer = StatusListBox.Items.Add("Connection failed on port " & newPort)
            Exit Sub
        End Try
        Me.Close()
    End Sub

    Private Sub btnApply_Click(sender As Object, e As EventArgs) Handles ApplyButton.Click
        StatusListBox.Items.Clear()
        StatusListBox.Refresh()
        If PortComboBox.Text = "" Then
            Dim answer As DialogResult = MessageBox.Show("Please select a COM port.")
            Exit Sub
        End If
        Dim newPort As String = PortComboBox.Text
        ' The port is saved before the connection attempt, so it is stored even if the connection
        ' fails.
        My.Settings.PLCPort = newPort
        Try
            _rsiDevice = RSIDevice.Create(newPort)
            Dim success As Integer = StatusListBox.Items.Add("Connection successful on port " & newPort)
        Catch ex As Exception
            Dim failed As Integer = StatusListBox.Items.Add("Connection failed on port " & newPort)
            Exit Sub
        End Try
        ' Apply stays enabled after a failure, so the user can try again.
        ApplyButton.Enabled = False
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles CancelButton.Click
        Me.Close()
    End Sub
End Class
