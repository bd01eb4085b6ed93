' Stands in for the UHF (EPC Gen2) reader library NorthernApex.RFID.ThingMagic: MercuryComm,
' its enums and C1G2.RFIDTag. The reader sits on the field file's uhf-port at its baud rate and sees its uhf tags.
Imports NorthernApex.Utility

Namespace NorthernApex.RFID.ThingMagic

    Public Enum RegionCodes
        NA = 1
    End Enum

    Public Enum ReaderConfigCode
        UniqueByAntenna
        UniqueByData
        ReaderEnable
    End Enum

    Public Enum Antennas
        Antenna1 = 1
        TxRx1 = Antenna1
    End Enum

    Public Enum ProtocolValue
        Gen2 = 5
    End Enum

    Public Enum MetaDataFlags
        All = &HFF
    End Enum

    Namespace C1G2
        Public Enum MemoryBank
            EPC = 1
        End Enum

        Public Class RFIDTag
            Friend Sub New(epc As UShort())
                Me.EPC = epc
            End Sub

            Public ReadOnly Property EPC As UShort()

            ''' <summary>The EPC as hex text.</summary>
            Public ReadOnly Property epcString As String
                Get
                    Return ArrayEx.AsString(EPC, "X4", "")
                End Get
            End Property

            ''' <summary>The words read from the EPC bank from word 2 on, that is the EPC.</summary>
            Public ReadOnly Property Data As UShort()
                Get
                    Return EPC
                End Get
            End Property
        End Class
    End Namespace

    Public Class MercuryComm
        Private Const ErrNone As Byte = 0, ErrNotConnected As Byte = 1, ErrNoTag As Byte = 2, ErrNotWritable As Byte = 3
        Private Shared ReadOnly ErrorTexts As String() = {"", "Reader not connected", "No tag found", "Memory bank or address not writable"}

        Private _connected As Boolean
        Private ReadOnly _readBuffer As New List(Of C1G2.RFIDTag)

        Public ReadOnly Property ReaderVersion As String
        Public ReadOnly Property ErrorCode As Byte
        Public ReadOnly Property ErrorMessage As String

        Public Shared Function Init() As MercuryComm
            Return New MercuryComm()
        End Function

        ''' <summary>Connects only on the port and at the baud rate of a uhf-port line.</summary>
        Public Sub Connect(portName As String, baudRate As Integer)
            Close()
            _connected = FieldFile.Load().Find("uhf-port").Any(Function(l) l.Words.Length > 2 AndAlso String.Equals(l.Words(1), portName, StringComparison.OrdinalIgnoreCase) AndAlso l.Words(2) = baudRate.ToString())
            If Ready() Then _ReaderVersion = "Field-file UHF reader " & GetType(MercuryComm).Assembly.GetName().Version.ToString()
        End Sub

        Public Function IsConnected() As Boolean
            Return _connected
        End Function

        Public Sub Close()
            _connected = False
            _readBuffer.Clear()
        End Sub

        ''' <summary>Stops a running read and empties the read buffer.</summary>
        Public Sub Reset()
            If Ready() Then _readBuffer.Clear()
        End Sub

        Public Function BootFirmware() As Boolean
            Return Ready()
        End Function

        Public Function SetReadTimeout(ms As UShort) As Boolean
            Return Ready()
        End Function

        Public Function SetRegion(region As RegionCodes) As Boolean
            Return Ready()
        End Function

        Public Function SetReaderConfigurationByte(code As ReaderConfigCode, value As Byte) As Boolean
            Return Ready()
        End Function

        Public Sub SetReadPower(power As UShort)
            Ready()
        End Sub

        Public Sub SetWritePower(power As UShort)
            Ready()
        End Sub

        Public Sub SetAntenna(tx As Antennas, rx As Antennas)
            Ready()
        End Sub

        Public Function SetProtocolConfiguration(protocol As ProtocolValue, param As Byte, a As Nullable(Of Byte), b As Nullable(Of Byte)) As Boolean
            Return Ready()
        End Function

        Public Shared Function ProtocolSet(comm As MercuryComm, protocol As ProtocolValue, param As Byte, a As Nullable(Of Byte), b As Nullable(Of Byte)) As Boolean
            Return comm.SetProtocolConfiguration(protocol, param, a, b)
        End Function

        ''' <summary>One inventory round: every uhf tag goes into the read buffer.</summary>
        Public Function StartReading() As Boolean
            If Not Ready() Then Return False
            _readBuffer.Clear()
            _readBuffer.AddRange(UhfTags(FieldFile.Load()).Select(Function(l) New C1G2.RFIDTag(l.Words(1).AsHex16Array())))
            Return True
        End Function

        ''' <summary>An empty buffer is waited on for timeoutMs.</summary>
        Public Function GetTagCount(ByRef count As Byte, timeoutMs As UShort) As Boolean
            If Not Ready() Then Return False
            If _readBuffer.Count = 0 Then Threading.Thread.Sleep(timeoutMs)
            count = CByte(Math.Min(_readBuffer.Count, Byte.MaxValue))
            Return True
        End Function

        ''' <summary>Takes the tags out of the read buffer.</summary>
        Public Function GetTagReads(flags As MetaDataFlags, ByRef tags As List(Of C1G2.RFIDTag)) As Boolean
            If Not Ready() Then Return False
            tags = New List(Of C1G2.RFIDTag)(_readBuffer)
            _readBuffer.Clear()
            Return True
        End Function

        ''' <summary>Reads the first uhf tag; with none, waits timeoutMs and fails.</summary>
        Public Function ReadTag(ByRef tag As C1G2.RFIDTag, timeoutMs As UShort) As Boolean
            If Not Ready() Then Return False
            Dim line = UhfTags(FieldFile.Load()).FirstOrDefault()
            If line Is Nothing Then
                Threading.Thread.Sleep(timeoutMs)
                Return Done(ErrNoTag)
            End If
            tag = New C1G2.RFIDTag(line.Words(1).AsHex16Array())
            Return True
        End Function

        ''' <summary>Writes data into the EPC bank of the first uhf tag from wordAddress on (word 2 is the first
        ''' EPC word); the EPC grows when the data reaches past its end. The access password is not checked.</summary>
        Public Function WriteTag(password As UInteger, bank As C1G2.MemoryBank, wordAddress As UInteger, data As UShort()) As Boolean
            If Not Ready() Then Return False
            Dim field = FieldFile.Load()
            Dim line = UhfTags(field).FirstOrDefault()
            If line Is Nothing Then Return Done(ErrNoTag)
            If bank <> C1G2.MemoryBank.EPC OrElse wordAddress < 2 Then Return Done(ErrNotWritable)
            Dim epc = line.Words(1).AsHex16Array()
            Dim at = CInt(wordAddress) - 2
            ReDim Preserve epc(Math.Max(epc.Length, at + data.Length) - 1)
            Array.Copy(data, 0, epc, at, data.Length)
            field.Store(line.Index, "uhf " & ArrayEx.AsString(epc, "X4", ""))
            Return True
        End Function

        ''' <summary>Sets ErrorCode and ErrorMessage; True for no error.</summary>
        Private Function Done(code As Byte) As Boolean
            _ErrorCode = code
            _ErrorMessage = ErrorTexts(code)
            Return code = ErrNone
        End Function

        Private Function Ready() As Boolean
            Return Done(If(_connected, ErrNone, ErrNotConnected))
        End Function

        Private Shared Function UhfTags(field As FieldFile) As IEnumerable(Of FieldLine)
            Return field.Find("uhf").Where(Function(l) l.Words.Length > 1)
        End Function
    End Class

End Namespace
