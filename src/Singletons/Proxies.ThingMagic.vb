Imports LabelInitializer
Imports FEIG = NorthernApex.RFID.FEIG
Imports TM = NorthernApex.RFID.ThingMagic

Namespace Global.Singletons
    ''' <summary>
    ''' Most classes here forward one call to the MercuryComm passed in and return that call's
    ''' result unchanged; a Nothing comm throws NullReferenceException before anything reaches the
    ''' reader.
    ''' </summary>
    Friend NotInheritable Class AntennaSetter
        Public Shared Sub Invoke(comm As TM.MercuryComm, tx As TM.Antennas, rx As TM.Antennas)
            ' Sub wrappers like this one give the caller no status, while the Function wrappers
            ' return the Boolean from the reader call as it is.
            comm.SetAntenna(tx, rx)
        End Sub
    End Class
    Friend NotInheritable Class FirmwareBooter
        Public Shared Function Invoke(comm As TM.MercuryComm) As Boolean
            Return comm.BootFirmware()
        End Function
    End Class
    Friend NotInheritable Class Gen2TagReader
        ''' <summary>
        ''' The tag is taken ByRef, so if ReadTag replaces the object through a ByRef parameter, the
        ''' replacement also reaches the caller's variable.
        ''' </summary>
        Public Shared Function Invoke(comm As TM.MercuryComm, ByRef tag As TM.C1G2.RFIDTag, timeoutMs As UShort) As Boolean
            Return comm.ReadTag(tag, timeoutMs)
        End Function
    End Class
    Friend NotInheritable Class Gen2TagWriter
        Public Shared Function Invoke(comm As TM.MercuryComm, password As UInteger, bank As TM.C1G2.MemoryBank, wordAddress As UInteger, data As UShort()) As Boolean
            Return comm.WriteTag(password, bank, wordAddress, data)
        End Function
    End Class
    Friend NotInheritable Class MercuryConnectionChecker
        Public Shared Function Invoke(comm As TM.MercuryComm) As Boolean
            Return comm.IsConnected()
        End Function
    End Class
    Friend NotInheritable Class MercuryReaderCloser
        Public Shared Sub Invoke(comm As TM.MercuryComm)
            comm.Close()
        End Sub
    End Class
    Friend NotInheritable Class MercuryReaderConnector
        ''' <summary>
        ''' Neither the port name nor the baud rate is checked here, and both reach Connect exactly
        ''' as given.
        ''' </summary>
        Public Shared Sub Invoke(comm As TM.MercuryComm, portName As String, baudRate As Integer)
            comm.Connect(portName, baudRate)
        End Sub
    End Class
    Friend NotInheritable Class MercuryReaderFactory
        Public Shared Function Invoke() As TM.MercuryComm
            ' Every call builds a new MercuryComm, so a caller that wants one shared connection
            ' must keep the instance itself.
            Return New TM.MercuryComm()
        End Function
    End Class
    Friend NotInheritable Class MercuryReaderResetter
        Public Shared Sub Invoke(comm As TM.MercuryComm)
            comm.Reset()
        End Sub
    End Class
    Friend NotInheritable Class ProtocolConfigSetter
        ''' <summary>
        ''' Because a and b are Nullable(Of Byte), either can be passed as Nothing and reaches
        ''' SetProtocolConfiguration as Nothing.
        ''' </summary>
        Public Shared Function Invoke(comm As TM.MercuryComm, protocol As TM.ProtocolValue, param As Byte, a As Byte?, b As Byte?) As Boolean
            Return comm.SetProtocolConfiguration(protocol, param, a, b)
        End Function
    End Class
    Friend NotInheritable Class ReadPowerSetter
        ''' <summary>
        ''' UShort limits power to 0 to 65535, so a larger value throws OverflowException in the
        ''' caller's conversion before this runs.
        ''' </summary>
        Public Shared Sub Invoke(comm As TM.MercuryComm, power As UShort)
            comm.SetReadPower(power)
        End Sub
    End Class
    Friend NotInheritable Class ReadTimeoutSetter
        Public Shared Function Invoke(comm As TM.MercuryComm, ms As UShort) As Boolean
            Return comm.SetReadTimeout(ms)
        End Function
    End Class
    Friend NotInheritable Class ReaderConfigByteSetter
        Public Shared Function Invoke(comm As TM.MercuryComm, code As TM.ReaderConfigCode, value As Byte) As Boolean
            Return comm.SetReaderConfigurationByte(code, value)
        End Function
    End Class
    Friend NotInheritable Class ReaderRegionSetter
        Public Shared Function Invoke(comm As TM.MercuryComm, region As TM.RegionCodes) As Boolean
            Return comm.SetRegion(region)
        End Function
    End Class
    Friend NotInheritable Class TagEpcReader
        Public Shared Function Invoke(tag As TM.C1G2.RFIDTag) As UShort()
            Return tag.EPC
        End Function
    End Class
    Friend NotInheritable Class WritePowerSetter
        Public Shared Sub Invoke(comm As TM.MercuryComm, power As UShort)
            comm.SetWritePower(power)
        End Sub
    End Class
End Namespace
