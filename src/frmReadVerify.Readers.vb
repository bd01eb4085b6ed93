' This partial form class prepares three serial devices before verification: a ThingMagic RFID
' reader, a FEIG reader and an RSI label printer. Each routine returns True or False and writes a
' progress or failure line to _resultList, so the operator can see which device failed. They share
' the form's device objects, _readPower and _feigConfigBuffer, and take their port names from
' My.Settings. None of these routines calls another, so the caller sets the order and decides what
' to do after a False result.
Imports System.Threading
Imports NorthernApex.RFID.ThingMagic
Imports NorthernApex.RFID.FEIG
Imports NorthernApex.Utility
Imports Singletons

Partial Public Class frmReadVerify
    Inherits System.Windows.Forms.Form

#Region "Declarations"

    'Declare thingmagic variables

    'Declare FEIG variables

    'Declare SATO/RSI device object

#End Region

#Region "UI Functions"


    Private Function VerifyThingMagicReader() As Boolean
        ' status is never assigned, so every SetProtocolConfiguration argument that passes it
        ' carries no value.
        Dim status As Nullable(Of Byte)

        Try
            'Declare variables
            Dim errMessage As String = Nothing
            ' 9600 is the rate handed to DetectBaudRate; only the error text it returns is used to
            ' judge detection.
            Dim baudRate As Integer = 9600
            Dim success As Boolean

            'Detect the comport and baud rate on which the thingmagic reader is listening
            errMessage = DetectBaudRate(My.Settings.RFIDReaderPort, baudRate)

            ' Any non-empty error text counts as "not detected". Nothing or an empty string lets
            ' configuration continue.
            If Not String.IsNullOrEmpty(errMessage) Then
                _resultList.Items.Add("RFID reader was not detected.")
                Return False
            Else
                ' If the reader is not connected, success stays False and the function returns
                ' False without adding any message.
                success = False

                'Check to see if the reader is open
                If _mercuryReader.IsConnected() Then
                    _resultList.Items.Add("Configuring RFID reader...")
                    _mercuryReader.Reset()

                    ' The steps form a chain: each one runs only while every earlier step
                    ' succeeded. The first failure skips the rest and leaves success False.
                    success = _mercuryReader.BootFirmware()
                    If success Then
                        success = _mercuryReader.SetReadTimeout(1000)
                    End If
                    If success Then
                        success = _mercuryReader.SetRegion(RegionCodes.NA)
                    End If
                    If success Then
                        success = _mercuryReader.SetReaderConfigurationByte(ReaderConfigCode.ReaderEnable, 0)
                    End If
                    If success Then
                        success = _mercuryReader.SetReaderConfigurationByte(ReaderConfigCode.UniqueByData, 0)
                    End If

                    'Set the read and write power
                    _mercuryReader.SetReadPower(_readPower)
                    ' The power, antenna and protocol calls below run whether or not the chain
                    ' succeeded, and their results never affect the return value. Write power uses
                    ' the same _readPower value as read power.
                    _mercuryReader.SetWritePower(_readPower)

                    'Set the antennas
                    _mercuryReader.SetAntenna(Antennas.Antenna1, Antennas.Antenna1)

                    'Set the protocol configuration
                    _mercuryReader.SetProtocolConfiguration(ProtocolValue.Gen2, 0, status, New Nullable(Of Byte)(0))
                    _mercuryReader.SetProtocolConfiguration(ProtocolValue.Gen2, 1, New Nullable(Of Byte)(0), status)
                    _mercuryReader.SetProtocolConfiguration(ProtocolValue.Gen2, 2, New Nullable(Of Byte)(0), New Nullable(Of Byte)(0))
                    _mercuryReader.SetProtocolConfiguration(ProtocolValue.Gen2, 3, status, New Nullable(Of Byte)(0))

                    ' A failed chain closes the reader, so a later attempt starts from a closed
                    ' port.
                    If Not success Then
                        _resultList.Items.Add("RFID reader could not be configured.")
                        _mercuryReader.Close()
                    End If
                End If
            End If
            Return success
        Catch ex As Exception
            ' Any exception, including one from DetectBaudRate, ends as False with a generic
            ' message.
            _resultList.Items.Add("Error detected while configuring the RFID reader.")
            Return False
        End Try
    End Function

#End Region

#Region "Reading Functions"


    Private Function VerifyFeigReader() As Boolean
        Try
            'Close the reader before the comport is opened again
            _feigReader.Close()
            ' The port is reopened at a fixed 9600 baud, no parity, 8 data bits and one stop bit.
            _feigReader.Connect(My.Settings.LR200ReaderPort,
                                   9600, System.IO.Ports.Parity.None, 8, System.IO.Ports.StopBits.One)

            'Check to see if the reader is open
            If _feigReader.IsOpen Then
                _resultList.Items.Add("Checking FEIG reader configuration...")

                'Check and store the first configuration block
                _feigReader.hHost_ReadCfgBytes(CByte(1), CfgLocation.Void, _feigConfigBuffer)
                ' Each block is read into the shared buffer and compared with the expected table.
                ' On a mismatch the table is written to both the Void and Standard locations. A
                ' matching block is left untouched, so a reader that is already configured gets no
                ' writes.
                If ArrayEx.Compare(_feigConfigBuffer, ProtocolTables.ReaderConfigBlock1) = False Then
                    _feigReader.hHost_WriteCfgBytes(CByte(1), CfgLocation.Void, ProtocolTables.ReaderConfigBlock1)
                    _feigReader.hHost_WriteCfgBytes(CByte(1), CfgLocation.Standard, ProtocolTables.ReaderConfigBlock1)
                End If

                'Check and store the second configuration block
                _feigReader.hHost_ReadCfgBytes(CByte(2), CfgLocation.Void, _feigConfigBuffer)
                If ArrayEx.Compare(_feigConfigBuffer, ProtocolTables.ReaderConfigBlock2) = False Then
                    _feigReader.hHost_WriteCfgBytes(CByte(2), CfgLocation.Void, ProtocolTables.ReaderConfigBlock2)
                    _feigReader.hHost_WriteCfgBytes(CByte(2), CfgLocation.Standard, ProtocolTables.ReaderConfigBlock2)
                End If

                'Check and store the third configuration block
                _feigReader.hHost_ReadCfgBytes(CByte(3), CfgLocation.Void, _feigConfigBuffer)
                If ArrayEx.Compare(_feigConfigBuffer, ProtocolTables.ReaderConfigBlock3) = False Then
                    _feigReader.hHost_WriteCfgBytes(CByte(3), CfgLocation.Void, ProtocolTables.ReaderConfigBlock3)
                    _feigReader.hHost_WriteCfgBytes(CByte(3), CfgLocation.Standard, ProtocolTables.ReaderConfigBlock3)
                End If

                'Check and store the fourth configuration block
                _feigReader.hHost_ReadCfgBytes(CByte(4), CfgLocation.Void, _feigConfigBuffer)
                If ArrayEx.Compare(_feigConfigBuffer, ProtocolTables.ReaderConfigBlock4) = False Then
                    _feigReader.hHost_WriteCfgBytes(CByte(4), CfgLocation.Void, ProtocolTables.ReaderConfigBlock4)
                    _feigReader.hHost_WriteCfgBytes(CByte(4), CfgLocation.Standard, ProtocolTables.ReaderConfigBlock4)
                End If

            Else
                'Show the message and exit
                _resultList.Items.Add("FEIG reader could not be initialized.")
                ' The port did not open, so none of the configuration blocks were read or written.
                Return False
            End If

        Catch ex As Exception
            _resultList.Items.Add("FEIG reader could not be initialized.")
            Return False
        End Try

        ' True means the port opened and no call threw. The results of the write calls are not
        ' checked.
        Return True
    End Function

#End Region

#Region "Printing Functions"


    ''' <summary>
    ''' CInt throws if a label text is not numeric, and the Catch turns that into False with the
    ''' printer message.
    ''' </summary>
    Private Function ConnectRsiDevice() As Boolean
        Try

            'Initiate object with the comname
            _rsiDevice = RSIDevice.Create(My.Settings.PLCPort)

            _resultList.Items.Add("Connecting to label printer...")

            'Send the label settings to the printer
            _rsiDevice.SetLabelSpeed(CInt(LabelSpeedLabel.Text))
            ' Waits 100 ms between successive commands to the printer.
            Thread.Sleep(100)
            _rsiDevice.SetLabelLength(CInt(LabelLengthLabel.Text))
            Thread.Sleep(100)
            _rsiDevice.SetLabelStop(CInt(LabelStopLabel.Text))
        Catch ex As Exception
            _resultList.Items.Add("Label printer could not be initialized.")
            Return False
        End Try

        Return True
    End Function

#End Region

End Class
