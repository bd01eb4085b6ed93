' Connects and configures the devices this form initializes: a MercuryComm RFID reader, a CPRComm
' reader, an RSI unit and a Cognex In-Sight camera. Each connect routine adds progress text to
' LabelList and returns a Boolean rather than throwing, since any exception becomes False. They
' work through form fields (_mercuryComm, _cprComm, _configBuffer, _rsiDevice, _cameraDevice), so
' a second call reuses or replaces the connection from an earlier one. ConnectTM depends on
' InitializeTMR to open the port, and ConnectVision calls FreeVision before making a new camera
' object.
Imports System.IO.Ports

Imports NorthernApex.ComponentModel
Imports NorthernApex.Configuration
Imports NorthernApex.Forms
Imports NorthernApex.RFID.FEIG
Imports NorthernApex.RFID.ThingMagic
Imports NorthernApex.Utility

Imports Cognex.InSight

Imports Singletons


Partial Public Class frmInitialize
    Inherits Form

#Region "Instance Variables"

    '' Declare communications for readers

#End Region


#Region "Comm Init"

    ''' <summary>
    ''' Makes the MercuryComm object once and later only closes it, so a retry reopens the same
    ''' instance. Returns Nothing on success and an error text otherwise, so callers test it with
    ''' IsNullOrEmpty.
    ''' </summary>
    Private Function InitializeTMR(ByVal com As String, ByRef Baud As Integer) As String
        '' Creating the MercuryCOMM to be used for the RFID Scanner
        If _mercuryComm Is Nothing Then
            _mercuryComm = MercuryComm.Init()
        Else
            _mercuryComm.Close()
        End If

        '' Connect the RFID to the preferred port, if there is one
        If Not String.IsNullOrEmpty(com) Then
            ' Tries each rate in BaudRateList order and stops at the first that connects, writing
            ' that rate back through Baud. If none connects, Baud keeps the caller's value.
            For Each br As Integer In BaudRateList
                _mercuryComm.Connect(com, br)
                If _mercuryComm.IsConnected() Then
                    Baud = br : Exit For
                End If
            Next
        End If

        '' The devices couldn't connect
        If _mercuryComm.IsConnected() = False Then Return Messages.Error_InvalidConnection
        Return Nothing
    End Function

    Private Function ConnectTM() As Boolean
        Dim complated As Nullable(Of Byte)
        Try
            Dim tmrBaud As Integer
            Dim connectResult As Boolean
            Dim errMessage As String = Nothing

            ' Starting value only; InitializeTMR replaces it when a baud rate succeeds.
            tmrBaud = 9600
            errMessage = InitializeTMR(My.Settings.RFIDReaderPort, tmrBaud)

            If Not String.IsNullOrEmpty(errMessage) Then
                LabelList.Items.Add("Error Connecting To The Reader")
                Return False
            End If

            connectResult = False
            If _mercuryComm.IsConnected() Then
                LabelList.Items.Add(Messages.Mercury.ConnectionSuccessful)

                ' Each setup step runs only if every earlier step returned True, so connectResult
                ' ends False at the first failure.
                _mercuryComm.Reset()
                connectResult = _mercuryComm.BootFirmware()
                If connectResult Then connectResult = _mercuryComm.SetReadTimeout(200)
                If connectResult Then connectResult = _mercuryComm.SetRegion(RegionCodes.NA)
                If connectResult Then connectResult = _mercuryComm.SetReaderConfigurationByte(ReaderConfigCode.UniqueByAntenna, 0)
                If connectResult Then connectResult = _mercuryComm.SetReaderConfigurationByte(ReaderConfigCode.UniqueByData, 0)

                ' Power, antenna and protocol settings are sent whatever connectResult is, and
                ' they don't change it.
                _mercuryComm.SetReadPower(_readPower)
                _mercuryComm.SetWritePower(_readPower)
                _mercuryComm.SetAntenna(Antennas.TxRx1, Antennas.TxRx1)

                MercuryComm.ProtocolSet(_mercuryComm, ProtocolValue.Gen2, 0, complated, 1)
                MercuryComm.ProtocolSet(_mercuryComm, ProtocolValue.Gen2, 1, 0, complated)
                MercuryComm.ProtocolSet(_mercuryComm, ProtocolValue.Gen2, 2, 0, 0)
                MercuryComm.ProtocolSet(_mercuryComm, ProtocolValue.Gen2, 3, complated, 0)

                ' A failed setup closes the port, so later IsConnected checks see the reader as
                ' down.
                If Not connectResult Then
                    LabelList.Items.Add("")
                    _mercuryComm.Close()
                End If
            End If

            Return connectResult
        Catch ex As Exception
            LabelList.Items.Add(Messages.Mercury.ConnectionFailed)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Disconnects first so that repeated calls reopen the port. The link runs at 38400 baud, 8
    ''' data bits, even parity, one stop bit.
    ''' </summary>
    Private Function ConnectFeig() As Boolean
        Try
            _cprComm.Disconnect()
            _cprComm.Connect(My.Settings.LR200ReaderPort, 38400, Parity.Even, 8, StopBits.One)

            If _cprComm.IsConnected() Then
                LabelList.Items.Add("")

                '' Rewrite each configuration block that differs from the expected one
                CPRComm.ReadConfig(_cprComm, 1, CfgLocation.EEPROM, _configBuffer)
                If ArrayEx.Compare(_configBuffer, ProtocolTables.ReaderConfigBlock1) <> 0 Then
                    CPRComm.WriteConfig(_cprComm, 1, CfgLocation.RAM, ProtocolTables.ReaderConfigBlock1)
                    CPRComm.WriteConfig(_cprComm, 1, CfgLocation.EEPROM, ProtocolTables.ReaderConfigBlock1)
                End If

                CPRComm.ReadConfig(_cprComm, 2, CfgLocation.EEPROM, _configBuffer)
                If ArrayEx.Compare(_configBuffer, ProtocolTables.ReaderConfigBlock2) <> 0 Then
                    CPRComm.WriteConfig(_cprComm, 2, CfgLocation.RAM, ProtocolTables.ReaderConfigBlock2)
                    CPRComm.WriteConfig(_cprComm, 2, CfgLocation.EEPROM, ProtocolTables.ReaderConfigBlock2)
                End If

                CPRComm.ReadConfig(_cprComm, 3, CfgLocation.EEPROM, _configBuffer)
                If ArrayEx.Compare(_configBuffer, ProtocolTables.ReaderConfigBlock3) <> 0 Then
                    CPRComm.WriteConfig(_cprComm, 3, CfgLocation.RAM, ProtocolTables.ReaderConfigBlock3)
                    CPRComm.WriteConfig(_cprComm, 3, CfgLocation.EEPROM, ProtocolTables.ReaderConfigBlock3)
                End If

                CPRComm.ReadConfig(_cprComm, 4, CfgLocation.EEPROM, _configBuffer)
                If ArrayEx.Compare(_configBuffer, ProtocolTables.ReaderConfigBlock4) <> 0 Then
                    CPRComm.WriteConfig(_cprComm, 4, CfgLocation.RAM, ProtocolTables.ReaderConfigBlock4)
                    CPRComm.WriteConfig(_cprComm, 4, CfgLocation.EEPROM, ProtocolTables.ReaderConfigBlock4)
                End If
            Else
                LabelList.Items.Add("")
                Return False
            End If

        Catch ex As Exception
            LabelList.Items.Add("")
            Return False
        End Try

        ' Reached only when the port connected and no block read or write threw.
        Return True
    End Function

    Private Function ConnectRSID() As Boolean
        Try
            ' The success message is added before any setting is sent, so a setter that throws
            ' leaves both the success and the failure lines in LabelList.
            _rsiDevice = RSIDevice.Create(My.Settings.PLCPort)
            LabelList.Items.Add(Messages.RSIDeviceMessages.RSIDeviceConnectionSuccess)

            ' Speed, length and stop come from the trimmed text of SerialLabel, ModelLabel and
            ' HeightLabel. The calling thread waits half a second between sends.
            _rsiDevice.SetLabelSpeed(Trim(SerialLabel.Text))
            Threading.Thread.Sleep(500)
            _rsiDevice.SetLabelLength(Trim(ModelLabel.Text))
            Threading.Thread.Sleep(500)
            _rsiDevice.SetLabelStop(Trim(HeightLabel.Text))

        Catch ex As Exception
            LabelList.Items.Add(Messages.RSIDeviceMessages.RSIDeviceConnectionFailure)
            Return False
        End Try

        Return True
    End Function

    ''' <summary>
    ''' Does nothing when no camera exists. Otherwise it disconnects, disposes and clears the field,
    ''' so ConnectVision can always start from a new object.
    ''' </summary>
    Private Sub FreeVision()
        If _cameraDevice Is Nothing Then Return

        _cameraDevice.Disconnect()
        _cameraDevice.Dispose()

        _cameraDevice = Nothing
    End Sub

    Private Function ConnectVision() As Boolean
        If _cameraDevice IsNot Nothing Then FreeVision()
        _cameraDevice = New CvsInSight()

        _cameraDevice.Connect(Messages.Vision_IP_Address, "", "", False, False)
        ' True only when the camera reports CVS_ONLINE right after Connect returns.
        Return _cameraDevice.Status = CvsInSight.StatusConst.CVS_ONLINE
    End Function


#End Region


End Class

''' <summary>
''' Text shown by the connect routines, grouped by device.
''' </summary>
Friend Module Messages
    Friend Const Error_InvalidConnection As String = "Could not connect to the reader."
    ''' <summary>
    ''' Read once from EmbeddedStrings when the module is first used, then reused for every camera
    ''' connect.
    ''' </summary>
    Friend ReadOnly Vision_IP_Address As String = EmbeddedStrings.ReadString(8522)
    Friend Class Mercury
        Friend Const ConnectionSuccessful As String = "Connected to the reader."
        Friend Const ConnectionFailed As String = "Error connecting to the reader."
    End Class
    Friend Class RSIDeviceMessages
        Friend Const RSIDeviceConnectionSuccess As String = "Connected to the RSI unit."
        Friend Const RSIDeviceConnectionFailure As String = "Error connecting to the RSI unit."
    End Class
End Module
