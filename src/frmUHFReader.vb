' Lets the user find and test the serial port of a UHF RFID reader, and stores the chosen port in
' application settings. Every connection attempt goes through InitializeReader, which closes the
' shared connection and tries each rate in BaudRateList on one port. Auto-config repeats this over
' all sorted port names, while OK and Apply test the combo box text. The form is reached through
' the shared Instance. Closing it closes the connection, clears the port-search flag, re-enables
' the main form's menu item and saves settings.
Imports NorthernApex.RFID.ThingMagic

Public Class frmUHFReader
    ''' <summary>
    ''' One connection object is shared by every handler, and each attempt closes it first, so at
    ''' most one port is held open by this form.
    ''' </summary>
    Private m_rdrUHF As MercuryComm = New MercuryComm
    Private Shared _instance As frmUHFReader

    Public Shared ReadOnly Property Instance As frmUHFReader
        Get
            ' A closed form is disposed, so Instance builds a fresh one and callers never get a
            ' disposed form.
            If _instance Is Nothing OrElse _instance.IsDisposed Then _instance = New frmUHFReader
            Return _instance
        End Get
    End Property

    ''' <summary>
    ''' InitializeReader tries these rates in list order and stops at the first one that connects.
    ''' </summary>
    Protected BaudRateList As List(Of Integer) = New List(Of Integer)({9600, 115200, 38400, 19200}) 'populated in precedence order

    Private Sub BtnAutoConfig_Click(sender As Object, e As EventArgs) Handles BtnAutoConfig.Click
        LstStatus.Items.Clear()
        LstStatus.Items.Add("Scanning Ports...")
        LstStatus.Refresh()
        Dim Ports As String() = IO.Ports.SerialPort.GetPortNames ' scans the system and lists all active com ports
        ' Ordinal sorting gives a fixed scan order, e.g. COM1, COM10, COM3.
        Array.Sort(Ports, StringComparer.OrdinalIgnoreCase)
        ' The first port that connects at any rate wins. Exceptions from one port are swallowed so
        ' the scan moves on to the next.
        For Each Port As String In Ports
            m_rdrUHF.close()
            LstStatus.Items.Add("Testing " & Port)
            LstStatus.Refresh()
            Try
                Dim nBaudRateTest As Integer = 0
                Dim sResult As String = InitializeReader(Port, nBaudRateTest)
                If m_rdrUHF.IsConnected Then
                    My.Settings.RFIDReaderPort = Port
                    ' If the port is not in the combo list, FindStringExact returns -1 and the
                    ' selection is cleared.
                    CboPort.SelectedIndex = CboPort.FindStringExact(Port)
                    LstStatus.Items.Add("Successfully connected to a Reader on " & Port)
                    LstStatus.Items.Add("Reader Version" & ": " & m_rdrUHF.ReaderVersion)
                    Exit Sub
                End If
            Catch ex As Exception
            End Try
        Next
        ' Reached when no port connected, including when the system lists no ports.
        LstStatus.Items.Add("No Readers Found")
        LstStatus.Items.Add("Check the reader's cable and power")
    End Sub

    Private Sub BtnCancel_Click(sender As Object, e As EventArgs) Handles BtnCancel.Click
        Me.Close()
    End Sub

    Private Sub BtnOK_Click(sender As Object, e As EventArgs) Handles BtnOK.Click
        Dim sPort As String = ""
        m_rdrUHF.close()
        sPort = CboPort.Text
        Dim bConnected As Boolean = False
        Try
            Dim nBaudRateTest As Integer = 0
            Dim sResult As String = InitializeReader(sPort, nBaudRateTest)
            If m_rdrUHF.IsConnected Then
                My.Settings.RFIDReaderPort = sPort
                bConnected = True
            ElseIf MessageBox.Show("No Reader detected on port " & sPort & ".", "Failure", MessageBoxButtons.RetryCancel, MessageBoxIcon.Error) = DialogResult.Cancel Then
                My.Settings.RFIDReaderPort = sPort
                Me.Close()
                Return
            Else
                LstStatus.Items.Add("No Reader found on port " & sPort)
            End If
        Catch ex As Exception
            MessageBox.Show("Error: " & ex.Message)
        End Try
        ' The form closes only after a successful connection. An exception shows its message and
        ' keeps the form open.
        If bConnected Then
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Returns Nothing on success and "Not Connected" otherwise. nBaudRate is written only when a
    ''' rate connects, so callers' 0 stays 0 on failure. A null or empty port makes no attempt.
    ''' </summary>
    Private Function InitializeReader(sPort As String, ByRef nBaudRate As Integer) As String
        If m_rdrUHF Is Nothing Then
            m_rdrUHF = New MercuryComm
        Else
            m_rdrUHF.close()
        End If
        If Not String.IsNullOrEmpty(sPort) Then
            For Each nBaud As Integer In BaudRateList
                m_rdrUHF.Connect(sPort, nBaud)
                If m_rdrUHF.IsConnected Then
                    nBaudRate = nBaud
                    Exit For
                End If
            Next
        End If
        If Not m_rdrUHF.IsConnected Then
            Return "Not Connected"
        End If
        Return Nothing
    End Function

    Private Sub frmUHFReader_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        m_rdrUHF.close()
        My.Settings.SEARCH_FOR_COMMS_PORT = False
        My.Forms.frmMain.UhfReaderMenuItem.Enabled = True
        My.Settings.Save()
    End Sub

    Private Sub frmUHFReader_Load(sender As Object, e As EventArgs) Handles Me.Load
        RescanPorts()
        ' Preselects the saved port, or nothing if that port is no longer listed.
        CboPort.SelectedIndex = CboPort.FindStringExact(My.Settings.RFIDReaderPort)
    End Sub

    Private Sub RescanPorts()
        Dim Ports As String() = IO.Ports.SerialPort.GetPortNames ' scans the system and lists all active com ports
        Array.Sort(Ports, StringComparer.OrdinalIgnoreCase)
        ' Clearing first keeps repeated rescans from adding duplicates.
        CboPort.Items.Clear()
        For Each s As String In Ports
            CboPort.Items.Add(s)
        Next
    End Sub

    Private Sub BtnApply_Click(sender As Object, e As EventArgs) Handles BtnApply.Click
        m_rdrUHF.close()
        LstStatus.Items.Clear()
        LstStatus.Refresh()
        ' Text holds typed or selected input, so an unlisted port name can still be tried.
        If CboPort.Text = "" Then
            MessageBox.Show("Please select a port")
            Return
        End If
        Dim comm As String = CboPort.Text
        ' The port is saved before the test, so it is kept even if no reader responds.
        My.Settings.RFIDReaderPort = comm
        Dim bConnected As Boolean = False
        Try
            Dim nBaudRateTest As Integer = 0
            Dim sResult As String = InitializeReader(comm, nBaudRateTest)
            If m_rdrUHF.IsConnected Then
                LstStatus.Items.Add("Reader Found on port " & comm)
                LstStatus.Items.Add("Reader Version" & ": " & m_rdrUHF.ReaderVersion)
                bConnected = True
            Else
                LstStatus.Items.Add("No Reader found on port " & comm)
            End If
        Catch ex As Exception
            MessageBox.Show("Error: " & ex.Message)
        End Try
        If bConnected Then
            ' Selecting another port re-enables Apply through SelectedIndexChanged.
            BtnApply.Enabled = False
        End If
    End Sub

    Private Sub CboPort_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CboPort.SelectedIndexChanged
        BtnApply.Enabled = True
    End Sub

    Private Sub BtnRescanPorts_Click(sender As Object, e As EventArgs) Handles BtnRescanPorts.Click
        RescanPorts()
    End Sub
End Class
