' Sets up the workstation's devices for the initialization form: an RFID reader found by trying
' several baud rates, a sign device, a second reader whose stored configuration tables are checked
' and rewritten, and a camera. ConfigureReader calls TryConnectBaudRates and then runs a setup
' sequence on the shared _mercuryComm object. ConfigureFeigReader works through _cprComm and the
' shared _configBuffer, ConnectRsiDevice fills _rsiDevice, and ConnectCamera and DisconnectCamera
' own _camera. Port names come from CurrentSettingsReader, and most steps log progress to the
' ResultList list box while returning a Boolean made by comparing stored integers with zero.
Imports System.IO.Ports
Imports AvedroRfid.RFID
Imports NorthernApex.RFID.ThingMagic
Imports NorthernApex.RFID.FEIG
Imports Cognex.InSight
Imports NorthernApex.Utility
Imports NorthernApex.Utility.ArrayEx
Imports NorthernApex.Utility.FileIO
Imports NorthernApex.Utility.Collection
Imports Singletons

Partial Public Class frmInitializeNEW
    Inherits System.Windows.Forms.Form

#Region "Declarations"
#Region "RFID Reader Communications"
#End Region

#Region "Camera Communications"
#End Region

#End Region

#Region "Workstation Specific Hardware Setup Functions"

#Region "RFID Reader"
    ''' <summary>
    ''' Returns Nothing when _mercuryComm ends up connected, otherwise an error text. baudRate is
    ''' written only when an entry of BaudRateList connects, so after a failure the caller's value
    ''' is left as it was passed in.
    ''' </summary>
    Private Function TryConnectBaudRates(portName As String, ByRef baudRate As Integer) As String
        ' The first call creates the comm object. Later calls reuse it after passing it to
        ' MercuryReaderCloser.
        If _mercuryComm Is Nothing Then
            _mercuryComm = MercuryReaderFactory.Invoke()
        Else
            MercuryReaderCloser.Invoke(_mercuryComm)
        End If

        If Not EmptyStringChecker.Invoke(portName) Then
            ' Rates are tried in list order, and the loop stops at the first one
            ' MercuryConnectionChecker accepts; for example, if the second entry connects, later
            ' entries are never tried and baudRate holds the second.
            For Each br As Integer In BaudRateList
                MercuryReaderConnector.Invoke(_mercuryComm, portName, br)
                If MercuryConnectionChecker.Invoke(_mercuryComm) Then
                    baudRate = br
                    Exit For
                End If
            Next
        End If

        ' This check runs after the loop, so a portName that EmptyStringChecker accepts skips every
        ' attempt and is judged by the existing connection state.
        If Not MercuryConnectionChecker.Invoke(_mercuryComm) Then
            Return EmbeddedStrings.ReadString(7977)
        End If

        ' Nothing is the success signal that ConfigureReader passes to EmptyStringChecker.
        Return Nothing
    End Function

    ''' <summary>
    ''' Connects through TryConnectBaudRates and, once connected, resets the reader and runs the
    ''' firmware boot, timeout, region and two configuration-byte steps, chaining their results. The
    ''' function returns isInitialized, or a stored value when the connection fails or an exception
    ''' is thrown.
    ''' </summary>
    Private Function ConfigureReader() As Boolean
        Try
            Dim tmpBaud As Integer
            Dim isInitialized As Boolean
            Dim errMessage As String = Nothing
            tmpBaud = EmbeddedData.ReadInt32(11460)
            errMessage = TryConnectBaudRates(RfidReaderPortSettingReader.Invoke(CurrentSettingsReader.Invoke()), tmpBaud)

            ' errMessage holds the text returned above. When EmptyStringChecker rejects it, a failure was
            ' reported, so the entry is logged and setup stops here.
            If Not EmptyStringChecker.Invoke(errMessage) Then
                ListBoxItemAdder.Invoke(ListBoxItemsReader.Invoke(ResultList), EmbeddedStrings.ReadString(8012))
                Return EmbeddedData.ReadInt32(11464) <> 0
            End If

            ' This stored default is the result when MercuryConnectionChecker reports no
            ' connection, because the setup block below is then skipped.
            isInitialized = CByte(EmbeddedData.ReadInt32(11468)) <> 0

            If MercuryConnectionChecker.Invoke(_mercuryComm) Then
                ListBoxItemAdder.Invoke(ListBoxItemsReader.Invoke(ResultList), EmbeddedStrings.ReadString(8087))

                ' The reset runs before FirmwareBooter, whose result starts the chain. Because
                ' AndAlso short-circuits, a False at any step means the timeout, region and
                ' config-byte setters after it are not called.
                MercuryReaderResetter.Invoke(_mercuryComm)
                isInitialized = FirmwareBooter.Invoke(_mercuryComm)
                isInitialized = isInitialized AndAlso ReadTimeoutSetter.Invoke(_mercuryComm, CUShort(EmbeddedData.ReadInt32(11472)))
                isInitialized = isInitialized AndAlso ReaderRegionSetter.Invoke(_mercuryComm, CType(EmbeddedData.ReadInt32(11476), RegionCodes))
                isInitialized = isInitialized AndAlso ReaderConfigByteSetter.Invoke(_mercuryComm, CType(EmbeddedData.ReadInt32(11480), ReaderConfigCode), CByte(EmbeddedData.ReadInt32(11484)))
                isInitialized = isInitialized AndAlso ReaderConfigByteSetter.Invoke(_mercuryComm, CType(EmbeddedData.ReadInt32(11488), ReaderConfigCode), CByte(EmbeddedData.ReadInt32(11492)))
                ' The power, antenna and protocol calls run whatever isInitialized holds, and
                ' their results do not feed it, so they affect the outcome only by throwing into
                ' the Catch. Both read and write power are set from _readPower.
                ReadPowerSetter.Invoke(_mercuryComm, _readPower)
                WritePowerSetter.Invoke(_mercuryComm, _readPower)
                AntennaSetter.Invoke(_mercuryComm, CType(EmbeddedData.ReadInt32(11496), Antennas), CType(EmbeddedData.ReadInt32(11500), Antennas))
                ' Each ProtocolConfigSetter call has two optional byte slots: Nothing leaves a
                ' slot empty, and NullableByteWrapper fills it with a stored value. The first and
                ' fourth calls fill only the second slot, the second fills only the first, and the
                ' third fills both.
                ProtocolConfigSetter.Invoke(_mercuryComm, CType(EmbeddedData.ReadInt32(11504), ProtocolValue), CByte(EmbeddedData.ReadInt32(11508)), Nothing, NullableByteWrapper.Invoke(CByte(EmbeddedData.ReadInt32(11512))))
                ProtocolConfigSetter.Invoke(_mercuryComm, CType(EmbeddedData.ReadInt32(11516), ProtocolValue), CByte(EmbeddedData.ReadInt32(11520)), NullableByteWrapper.Invoke(CByte(EmbeddedData.ReadInt32(11524))), Nothing)
                ProtocolConfigSetter.Invoke(_mercuryComm, CType(EmbeddedData.ReadInt32(11528), ProtocolValue), CByte(EmbeddedData.ReadInt32(11532)), NullableByteWrapper.Invoke(CByte(EmbeddedData.ReadInt32(11536))), NullableByteWrapper.Invoke(CByte(EmbeddedData.ReadInt32(11540))))
                ProtocolConfigSetter.Invoke(_mercuryComm, CType(EmbeddedData.ReadInt32(11544), ProtocolValue), CByte(EmbeddedData.ReadInt32(11548)), Nothing, NullableByteWrapper.Invoke(CByte(EmbeddedData.ReadInt32(11552))))

                ' A failed sequence logs an entry and passes the comm object to
                ' MercuryReaderCloser, the same call made before a reconnect.
                If Not isInitialized Then
                    ListBoxItemAdder.Invoke(ListBoxItemsReader.Invoke(ResultList), EmbeddedStrings.ReadString(8144))
                    MercuryReaderCloser.Invoke(_mercuryComm)
                End If
            End If
            Return isInitialized
        Catch ex As Exception
            ' An exception thrown by TryConnectBaudRates or by any setup call ends here, giving a
            ' logged entry and a stored result in place of isInitialized.
            ListBoxItemAdder.Invoke(ListBoxItemsReader.Invoke(ResultList), EmbeddedStrings.ReadString(8225))
            Return EmbeddedData.ReadInt32(11556) <> 0
        End Try
    End Function
#End Region

#Region "RSI Sign"
    ''' <summary>
    ''' Creates _rsiDevice on the port from PlcPortSettingReader and sends it three integers
    ''' converted from label text. The result is one stored value when the sequence completes and
    ''' another when any step throws.
    ''' </summary>
    Private Function ConnectRsiDevice() As Boolean
        Try
            _rsiDevice = RsiDeviceFactory.Invoke(PlcPortSettingReader.Invoke(CurrentSettingsReader.Invoke()))
            ListBoxItemAdder.Invoke(ListBoxItemsReader.Invoke(ResultList), EmbeddedStrings.ReadString(8440))

            ' The footer, header and serial texts are sent in that order, with a
            ' ThreadSleeper call between each.
            DeviceLabelSpeedSetter.Invoke(_rsiDevice, StringToIntegerConverter.Invoke(LabelTextReader.Invoke(FooterLabel)))
            ThreadSleeper.Invoke(EmbeddedData.ReadInt32(11704))
            ' HeaderLabel goes to the length setter, just as FooterLabel went to the speed setter,
            ' so each setter's source is fixed here and not by the label's name.
            DeviceLabelLengthSetter.Invoke(_rsiDevice, StringToIntegerConverter.Invoke(LabelTextReader.Invoke(HeaderLabel)))
            ThreadSleeper.Invoke(EmbeddedData.ReadInt32(11708))
            ' SerialLabel's value goes to the stop setter, and no pause follows this last send.
            DeviceLabelStopSetter.Invoke(_rsiDevice, StringToIntegerConverter.Invoke(LabelTextReader.Invoke(SerialLabel)))
        Catch ex As Exception
            ListBoxItemAdder.Invoke(ListBoxItemsReader.Invoke(ResultList), EmbeddedStrings.ReadString(8473))
            Return EmbeddedData.ReadInt32(11712) <> 0
        End Try
        Return EmbeddedData.ReadInt32(11716) <> 0
    End Function
#End Region

#Region "Truth Table Media Gate Outputs"
    ''' <summary>
    ''' Opens _cprComm on the port from Lr200ReaderPortSettingReader. For each of four configuration
    ''' tables it reads the reader's copy into _configBuffer, compares it with the matching
    ''' ProtocolTables block, and writes that block twice when they differ. A failed connection and
    ''' an exception log the same text and return stored values.
    ''' </summary>
    Private Function ConfigureFeigReader() As Boolean
        Try
            ' _cprComm is passed to FeigReaderDisconnector before the port is opened, so each run
            ' starts from the same call.
            FeigReaderDisconnector.Invoke(_cprComm)

            ' The arguments after the port are stored integers, two of them cast to the
            ' System.IO.Ports Parity and StopBits types.
            FeigReaderConnector.Invoke(_cprComm, Lr200ReaderPortSettingReader.Invoke(CurrentSettingsReader.Invoke()), EmbeddedData.ReadInt32(11564), CType(EmbeddedData.ReadInt32(11568), Parity), EmbeddedData.ReadInt32(11572), CType(EmbeddedData.ReadInt32(11576), StopBits))

            If FeigConnectionChecker.Invoke(_cprComm) Then
                ListBoxItemAdder.Invoke(ListBoxItemsReader.Invoke(ResultList), EmbeddedStrings.ReadString(8312))

                ' Each table is read into the shared _configBuffer, so every compare sees only the
                ' most recent read.
                FeigConfigReader.Invoke(_cprComm, CByte(EmbeddedData.ReadInt32(11580)), CType(EmbeddedData.ReadInt32(11584), CfgLocation), _configBuffer)
                ' Any Compare result other than the stored value counts as a mismatch and triggers
                ' both writes; when it matches, neither write runs and the next table is read.
                If Compare(Of Byte)(_configBuffer, ProtocolTables.ReaderConfigBlock1) <> EmbeddedData.ReadInt32(11588) Then
                    ' The same block is sent in two writes, each with its own byte and CfgLocation
                    ' arguments read separately from the stored data.
                    FeigConfigWriter.Invoke(_cprComm, CByte(EmbeddedData.ReadInt32(11592)), CType(EmbeddedData.ReadInt32(11596), CfgLocation), ProtocolTables.ReaderConfigBlock1)
                    FeigConfigWriter.Invoke(_cprComm, CByte(EmbeddedData.ReadInt32(11600)), CType(EmbeddedData.ReadInt32(11604), CfgLocation), ProtocolTables.ReaderConfigBlock1)
                End If

                FeigConfigReader.Invoke(_cprComm, CByte(EmbeddedData.ReadInt32(11608)), CType(EmbeddedData.ReadInt32(11612), CfgLocation), _configBuffer)
                If Compare(Of Byte)(_configBuffer, ProtocolTables.ReaderConfigBlock2) <> EmbeddedData.ReadInt32(11616) Then
                    FeigConfigWriter.Invoke(_cprComm, CByte(EmbeddedData.ReadInt32(11620)), CType(EmbeddedData.ReadInt32(11624), CfgLocation), ProtocolTables.ReaderConfigBlock2)
                    FeigConfigWriter.Invoke(_cprComm, CByte(EmbeddedData.ReadInt32(11628)), CType(EmbeddedData.ReadInt32(11632), CfgLocation), ProtocolTables.ReaderConfigBlock2)
                End If

                FeigConfigReader.Invoke(_cprComm, CByte(EmbeddedData.ReadInt32(11636)), CType(EmbeddedData.ReadInt32(11640), CfgLocation), _configBuffer)
                If Compare(Of Byte)(_configBuffer, ProtocolTables.ReaderConfigBlock3) <> EmbeddedData.ReadInt32(11644) Then
                    FeigConfigWriter.Invoke(_cprComm, CByte(EmbeddedData.ReadInt32(11648)), CType(EmbeddedData.ReadInt32(11652), CfgLocation), ProtocolTables.ReaderConfigBlock3)
                    FeigConfigWriter.Invoke(_cprComm, CByte(EmbeddedData.ReadInt32(11656)), CType(EmbeddedData.ReadInt32(11660), CfgLocation), ProtocolTables.ReaderConfigBlock3)
                End If

                FeigConfigReader.Invoke(_cprComm, CByte(EmbeddedData.ReadInt32(11664)), CType(EmbeddedData.ReadInt32(11668), CfgLocation), _configBuffer)
                If Compare(Of Byte)(_configBuffer, ProtocolTables.ReaderConfigBlock4) <> EmbeddedData.ReadInt32(11672) Then
                    FeigConfigWriter.Invoke(_cprComm, CByte(EmbeddedData.ReadInt32(11676)), CType(EmbeddedData.ReadInt32(11680), CfgLocation), ProtocolTables.ReaderConfigBlock4)
                    FeigConfigWriter.Invoke(_cprComm, CByte(EmbeddedData.ReadInt32(11684)), CType(EmbeddedData.ReadInt32(11688), CfgLocation), ProtocolTables.ReaderConfigBlock4)
                End If
            Else
                ListBoxItemAdder.Invoke(ListBoxItemsReader.Invoke(ResultList), EmbeddedStrings.ReadString(8367))
                Return EmbeddedData.ReadInt32(11692) <> 0
            End If
        Catch ex As Exception
            ListBoxItemAdder.Invoke(ListBoxItemsReader.Invoke(ResultList), EmbeddedStrings.ReadString(8367))
            Return EmbeddedData.ReadInt32(11696) <> 0
        End Try
        ' Reached only after a connected pass through all four tables, whether or not any write
        ' was made.
        Return EmbeddedData.ReadInt32(11700) <> 0
    End Function
#End Region

#Region "InSight Camera"
    ''' <summary>
    ''' Returns at once when there is no camera, so a second call does nothing. Otherwise it
    ''' disconnects, disposes and clears _camera in that order.
    ''' </summary>
    Private Sub DisconnectCamera()
        If _camera Is Nothing Then
            Return
        End If
        CameraDisconnector.Invoke(_camera)
        CameraDisposer.Invoke(_camera)
        ' Clearing the field lets this method and ConnectCamera see that no camera exists.
        _camera = Nothing
    End Sub

    ''' <summary>
    ''' Replaces any existing camera with a new one and connects it using two stored strings, an
    ''' empty string and two stored flags. No exception is caught here, so a connect failure that
    ''' throws reaches the caller.
    ''' </summary>
    Private Function ConnectCamera() As Boolean
        If _camera IsNot Nothing Then DisconnectCamera()
        _camera = CameraFactory.Invoke()
        CameraConnector.Invoke(_camera, EmbeddedStrings.ReadString(8522), EmbeddedStrings.ReadString(8543), "", EmbeddedData.ReadInt32(11720) <> 0, EmbeddedData.ReadInt32(11724) <> 0)

        ' The status maps to 1 when it equals one stored integer and to 0 otherwise, and the
        ' function returns whether that 1 or 0 equals a second stored integer; for example, a
        ' matching status returns True only when the second integer is 1.
        Return If(CInt(CameraStatusReader.Invoke(_camera)) = EmbeddedData.ReadInt32(11728), 1, 0) = EmbeddedData.ReadInt32(11732)
    End Function
#End Region

#End Region
End Class
