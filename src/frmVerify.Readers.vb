' Prepares the two devices that this form drives. VerifyReader opens the RFID reader through
' _cprComm. It then reads configuration blocks 1 to 4 from EEPROM into the shared _readBuffer and
' rewrites any block that differs from its stored table. InitializeDevice creates the label device
' on the configured port and sends it the speed, length and stop values shown on the form. Both
' methods log progress to TagListBox and return False instead of throwing.
Option Explicit On
Option Infer Off
Option Strict On

Imports System.Text
Imports System.IO.Ports
Imports LabelInitializer.Constants

Partial Public Class frmVerify

    Inherits System.Windows.Forms.Form

    Private Function VerifyReader() As Boolean

        Dim port As String, baud As Integer, portParity As Parity, data As Integer, [stop] As StopBits

        Try

            ' The port is closed first and reopened with the settings read below, so each run uses
            ' the current port setting.
            _cprComm.Disconnect()

            port = My.Settings.LR200ReaderPort
            baud = 38400
            ' The line is the one the LR2000 setup window opens this reader with: 38400 baud,
            ' 8 data bits, even parity, 1 stop bit.
            portParity = Parity.Even
            data = 8
            [stop] = StopBits.One
            _cprComm.Connect(port, baud, portParity, data, [stop])
            ' When Connect leaves the link down without raising an exception, the else branch
            ' reports the failure.
            If _cprComm.IsConnected() Then

                TagListBox.Items.Add("Reader connected.")

                ' Every block is read into the same _readBuffer, so each block must be compared
                ' before the next one is read.
                _cprComm.ReadConfig(1, NorthernApex.RFID.FEIG.CfgLocation.EEPROM, _readBuffer)
                ' A block that differs from its table is written to both RAM and EEPROM. A block
                ' that already matches gets no write at all.
                If Not NorthernApex.Utility.ArrayEx.Compare(Of Byte)(_readBuffer, Singletons.ProtocolTables.ReaderConfigBlock1) Then
                    _cprComm.WriteConfig(1, NorthernApex.RFID.FEIG.CfgLocation.RAM, Singletons.ProtocolTables.ReaderConfigBlock1)
                    _cprComm.WriteConfig(1, NorthernApex.RFID.FEIG.CfgLocation.EEPROM, Singletons.ProtocolTables.ReaderConfigBlock1)
                End If

                _cprComm.ReadConfig(2, NorthernApex.RFID.FEIG.CfgLocation.EEPROM, _readBuffer)
                If Not NorthernApex.Utility.ArrayEx.Compare(Of Byte)(_readBuffer, Singletons.ProtocolTables.ReaderConfigBlock2) Then
                    _cprComm.WriteConfig(2, NorthernApex.RFID.FEIG.CfgLocation.RAM, Singletons.ProtocolTables.ReaderConfigBlock2)
                    _cprComm.WriteConfig(2, NorthernApex.RFID.FEIG.CfgLocation.EEPROM, Singletons.ProtocolTables.ReaderConfigBlock2)
                End If

                _cprComm.ReadConfig(3, NorthernApex.RFID.FEIG.CfgLocation.EEPROM, _readBuffer)
                If Not NorthernApex.Utility.ArrayEx.Compare(Of Byte)(_readBuffer, Singletons.ProtocolTables.ReaderConfigBlock3) Then
                    _cprComm.WriteConfig(3, NorthernApex.RFID.FEIG.CfgLocation.RAM, Singletons.ProtocolTables.ReaderConfigBlock3)
                    _cprComm.WriteConfig(3, NorthernApex.RFID.FEIG.CfgLocation.EEPROM, Singletons.ProtocolTables.ReaderConfigBlock3)
                End If

                _cprComm.ReadConfig(4, NorthernApex.RFID.FEIG.CfgLocation.EEPROM, _readBuffer)
                If Not NorthernApex.Utility.ArrayEx.Compare(Of Byte)(_readBuffer, Singletons.ProtocolTables.ReaderConfigBlock4) Then
                    _cprComm.WriteConfig(4, NorthernApex.RFID.FEIG.CfgLocation.RAM, Singletons.ProtocolTables.ReaderConfigBlock4)
                    _cprComm.WriteConfig(4, NorthernApex.RFID.FEIG.CfgLocation.EEPROM, Singletons.ProtocolTables.ReaderConfigBlock4)
                End If

                ' True means the reader is connected and its four blocks are in place.
                Return True

            Else
                TagListBox.Items.Add("Unable to connect to the reader.")
                Return False

            End If

        Catch ex As Exception

            ' Any exception from connecting, reading or writing leads here with the same message,
            ' so the log cannot tell a connection failure from a configuration failure.
            TagListBox.Items.Add("Unable to connect to the reader.")
            Return False

        End Try

    End Function
    Private Function InitializeDevice() As Boolean

        Try
            _rsiDevice = RSIDevice.Create(My.Settings.PLCPort)

            TagListBox.Items.Add("Label device connected.")

            ' The values come from label text, so non-numeric text makes CInt throw. That failure
            ' is then reported as an initialization failure, even though "connected" was already
            ' logged.
            _rsiDevice.SetLabelSpeed(CInt(LabelSpeedLabel.Text))
            ' Each of these sleeps blocks the calling thread for 100 ms between commands.
            Threading.Thread.Sleep(100)
            _rsiDevice.SetLabelLength(CInt(LabelLengthLabel.Text))
            Threading.Thread.Sleep(100)
            _rsiDevice.SetLabelStop(CInt(LabelStopLabel.Text))

        Catch ex As Exception
            TagListBox.Items.Add("Unable to initialize the label device.")
            Return False
        End Try

        Return True

    End Function

End Class
