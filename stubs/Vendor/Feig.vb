' Stands in for the HF (ISO 15693) reader library NorthernApex.RFID.FEIG: CPRComm on a serial port, its
' transponder and system-info types and Helpers. The reader sits on the field file's hf-port and sees its hf tags.
Imports System.IO
Imports System.IO.Ports
Imports NorthernApex.Utility

Namespace NorthernApex.RFID.FEIG

    ''' <summary>0 (no name) is non-addressed.</summary>
    Public Enum ISOMode
        Addressed = 1
        Selected
        ISO18000_6A
    End Enum

    ''' <summary>RAM and Void are the reader's working copy, EEPROM and Standard its stored copy.</summary>
    Public Enum CfgLocation
        RAM
        EEPROM
        Void
        Standard
    End Enum

    Public Class ISOSystemInfo
        Friend Sub New(afi As Byte)
            Me.AFI = afi
        End Sub

        Public ReadOnly Property AFI As Byte
    End Class

    Namespace OBIDComm
        Public Class ISOTransponderData
            Friend Sub New(uid As String)
                Me.UID = uid
                ID = Convert.ToUInt64(uid, 16)
            End Sub

            ''' <summary>The UID as hex text.</summary>
            Public ReadOnly Property UID As String
            Public ReadOnly Property ID As ULong

            Public Overrides Function ToString() As String
                Return UID
            End Function
        End Class
    End Namespace

    ''' <summary>An hf line of the field file: hf UID memory-hex [afi=XX] [locked=n,n,...].</summary>
    Friend Class HfTag
        Friend Const BlockSize As Integer = 4
        Friend ReadOnly Line As FieldLine
        Friend ReadOnly Data As OBIDComm.ISOTransponderData
        Friend Memory As Byte()
        Friend Afi As Byte
        Friend ReadOnly Locked As New SortedSet(Of Integer)

        Friend Sub New(line As FieldLine)
            Me.Line = line
            Data = New OBIDComm.ISOTransponderData(line.Words(1).ToUpperInvariant())
            Memory = If(line.Words.Length > 2, line.Words(2), "").AsHexBytes()
            ' A memory that ends inside a block is filled up with zero bytes.
            ReDim Preserve Memory(CInt(Math.Ceiling(Memory.Length / BlockSize)) * BlockSize - 1)
            For Each word In line.Words.Skip(3)
                If word.StartsWith("afi=", StringComparison.OrdinalIgnoreCase) Then Afi = Convert.ToByte(word.Substring(4), 16)
                If word.StartsWith("locked=", StringComparison.OrdinalIgnoreCase) Then
                    For Each n In word.Substring(7).Split({","c}, StringSplitOptions.RemoveEmptyEntries)
                        Locked.Add(CInt(n))
                    Next
                End If
            Next
        End Sub

        Friend ReadOnly Property BlockCount As Integer
            Get
                Return Memory.Length \ BlockSize
            End Get
        End Property

        Friend Sub Save(field As FieldFile)
            field.Store(Line.Index, String.Format("hf {0} {1} afi={2:X2}{3}", Data.UID, ArrayEx.AsString(Memory, "X2", ""), Afi,
                                                   If(Locked.Count > 0, " locked=" & String.Join(",", Locked), "")))
        End Sub
    End Class

    Public Class CPRComm
        Private Const ConfigSize As Integer = 16
        Private Const StOk As Byte = &H0, StNoTag As Byte = &H1, StLocked As Byte = &H3, StAddress As Byte = &H4,
                      StParameter As Byte = &H10, StNoReader As Byte = &H83
        Private Shared ReadOnly StatusTexts As New Dictionary(Of Byte, String) From {
            {StOk, "OK"}, {StNoTag, "No transponder"}, {StLocked, "Block locked"}, {StAddress, "Address error"},
            {StParameter, "Parameter out of range"}, {StNoReader, "No reader on the port"}}

        Private _connected As Boolean
        Private _selected As String
        Private _inventoryStart As Integer
        Private ReadOnly _ram As New Dictionary(Of Byte, Byte())

        Public Property PortName As String
        ''' <summary>The port the reader answered on.</summary>
        Public ReadOnly Property ID As String
        Public ReadOnly Property Status As Byte
        Public ReadOnly Property StatusText As String

        Public Sub Connect(portName As String, baudRate As Integer, parity As Parity, dataBits As Integer, stopBits As StopBits)
            Disconnect()
            Me.PortName = portName
            ' No serial port is opened here: the connection only counts as made when the field
            ' file lists portName on an hf-port line. The baud rate, parity, data bits and stop
            ' bits are merely recorded, whereas a serial reader library opens the port with them.
            _connected = FieldFile.Load().Find("hf-port").Any(Function(l) l.Words.Length > 1 AndAlso String.Equals(l.Words(1), portName, StringComparison.OrdinalIgnoreCase))
            If Not Ready() Then Return
            _ID = portName
            _LineSettings = String.Format("{0}, {1} baud, {2} data bits, parity {3}, stop bits {4}", portName, baudRate, dataBits, parity, stopBits)
        End Sub

        Public Sub Disconnect()
            _connected = False
            _selected = Nothing
            _ram.Clear()
        End Sub

        Public Sub Close()
            Disconnect()
        End Sub

        Public Function IsConnected() As Boolean
            Return _connected
        End Function

        Public Function IsOpen() As Boolean
            Return _connected
        End Function

        Public Function LastStatus() As Byte
            Return Status
        End Function

        Public Function LastResponseFromReader() As Byte
            Return Status
        End Function

        Public Function LastErrorText() As String
            Return StatusText
        End Function

        Public Function ErrorMessage() As String
            Return StatusText
        End Function

        ''' <summary>The serial line of the open connection.</summary>
        Friend ReadOnly Property LineSettings As String

        ''' <summary>Fills buffer in place (as far as it reaches) with the 16-byte configuration block.</summary>
        Public Function ReadConfig(block As Byte, location As CfgLocation, buffer As Byte()) As Boolean
            If Not Ready() Then Return False
            Dim data As Byte() = Nothing
            If Not IsStored(location) AndAlso _ram.TryGetValue(block, data) Then
                Array.Copy(data, buffer, Math.Min(buffer.Length, ConfigSize))
                Return True
            End If
            Dim line = StoredConfig(FieldFile.Load(), block)
            data = If(line Is Nothing, New Byte(ConfigSize - 1) {}, line.Words(2).AsHexBytes())
            Array.Copy(data, buffer, Math.Min(buffer.Length, data.Length))
            Return True
        End Function

        Public Shared Function ReadConfig(comm As CPRComm, block As Byte, location As CfgLocation, buffer As Byte()) As Boolean
            Return comm.ReadConfig(block, location, buffer)
        End Function

        Public Function ReadConfigBlock(block As Byte, location As CfgLocation, buffer As Byte()) As Boolean
            Return ReadConfig(block, location, buffer)
        End Function

        Public Function hHost_ReadCfgBytes(block As Byte, location As CfgLocation, buffer As Byte()) As Boolean
            Return ReadConfig(block, location, buffer)
        End Function

        ''' <summary>Stores the first 16 bytes of buffer (zero-filled when shorter); the stored copy goes to the field file.</summary>
        Public Function WriteConfig(block As Byte, location As CfgLocation, buffer As Byte()) As Boolean
            If Not Ready() Then Return False
            Dim data(ConfigSize - 1) As Byte
            Array.Copy(buffer, data, Math.Min(buffer.Length, ConfigSize))
            If Not IsStored(location) Then
                _ram(block) = data
                Return True
            End If
            Dim field = FieldFile.Load()
            Dim line = StoredConfig(field, block)
            field.Store(If(line Is Nothing, -1, line.Index), String.Format("hf-cfg {0} {1}", block, ArrayEx.AsString(data, "X2", "")))
            Return True
        End Function

        Public Shared Function WriteConfig(comm As CPRComm, block As Byte, location As CfgLocation, buffer As Byte()) As Boolean
            Return comm.WriteConfig(block, location, buffer)
        End Function

        Public Function WriteConfigBlock(block As Byte, location As CfgLocation, buffer As Byte()) As Boolean
            Return WriteConfig(block, location, buffer)
        End Function

        Public Function hHost_WriteCfgBytes(block As Byte, location As CfgLocation, buffer As Byte()) As Boolean
            Return WriteConfig(block, location, buffer)
        End Function

        ''' <summary>Lists every hf tag; each call starts one tag further on, as the anti-collision order of a
        ''' real inventory varies.</summary>
        Public Function Inventory(list As List(Of OBIDComm.ISOTransponderData)) As Boolean
            list.Clear()
            If Not Ready() Then Return False
            Threading.Thread.Sleep(20)
            Dim tags = HfTags(FieldFile.Load())
            For i = 0 To tags.Count - 1
                list.Add(tags((i + _inventoryStart) Mod tags.Count).Data)
            Next
            _inventoryStart = If(tags.Count = 0, 0, (_inventoryStart + 1) Mod tags.Count)
            Return Done(If(list.Count > 0, StOk, StNoTag))
        End Function

        Public Function SelectTag(id As ULong) As Boolean
            If Not Ready() Then Return False
            Dim tag = HfTags(FieldFile.Load()).FirstOrDefault(Function(t) t.Data.ID = id)
            If tag Is Nothing Then Return Done(StNoTag)
            _selected = tag.Data.UID
            Return True
        End Function

        Public Function WriteBlocks(mode As ISOMode, id As ULong, firstBlock As Byte, count As Integer, blockSize As Integer, data As Byte()) As Boolean
            Dim field = FieldFile.Load()
            Dim tag = FindTag(field, mode, id)
            If tag Is Nothing OrElse Not CheckRange(tag, firstBlock, count) Then Return False
            ' Only 4-byte blocks are accepted, whereas ISO 15693 tags may use larger blocks.
            If blockSize <> HfTag.BlockSize OrElse data Is Nothing OrElse data.Length < count * blockSize Then Return Done(StParameter)
            If Enumerable.Range(firstBlock, count).Any(Function(b) tag.Locked.Contains(b)) Then Return Done(StLocked)
            Array.Copy(data, 0, tag.Memory, firstBlock * HfTag.BlockSize, count * HfTag.BlockSize)
            tag.Save(field)
            Return True
        End Function

        ''' <summary>data gets count blocks of 4 bytes, security one byte per block (1 = locked).</summary>
        Public Function ReadBlocks(mode As ISOMode, id As ULong, firstBlock As Byte, count As Byte, ByRef data As Byte(), ByRef security As Byte()) As Boolean
            Dim tag = FindTag(FieldFile.Load(), mode, id)
            If tag Is Nothing OrElse Not CheckRange(tag, firstBlock, count) Then Return False
            data = tag.Memory.Skip(firstBlock * HfTag.BlockSize).Take(count * HfTag.BlockSize).ToArray()
            security = Enumerable.Range(firstBlock, count).Select(Function(b) If(tag.Locked.Contains(b), CByte(1), CByte(0))).ToArray()
            Return True
        End Function

        Public Function LockBlock(mode As ISOMode, id As ULong, block As Byte, lockOption As Byte) As Boolean
            Dim field = FieldFile.Load()
            Dim tag = FindTag(field, mode, id)
            If tag Is Nothing OrElse Not CheckRange(tag, block, 1) Then Return False
            tag.Locked.Add(block)
            tag.Save(field)
            Return True
        End Function

        ''' <summary>Fills status in place, one byte per block (1 = locked).</summary>
        Public Function ReadSecurityStatus(mode As ISOMode, id As ULong, firstBlock As Byte, count As Byte, status As Byte()) As Boolean
            Dim security As Byte() = Nothing
            If Not ReadBlocks(mode, id, firstBlock, count, Nothing, security) Then Return False
            Array.Copy(security, status, Math.Min(security.Length, status.Length))
            Return True
        End Function

        ''' <summary>One word per block, least significant byte first, at most maxBlocksPerCall blocks per
        ''' write command (0 = all in one); a failing command leaves the earlier ones written.</summary>
        Public Function WriteWords(id As ULong, firstBlock As Byte, wordCount As Integer, words As UInteger(), maxBlocksPerCall As Integer) As Boolean
            Dim data = words.Take(wordCount).SelectMany(Function(w) BitConverter.GetBytes(w)).ToArray()
            Dim perCall = If(maxBlocksPerCall > 0, maxBlocksPerCall, wordCount)
            For start = 0 To wordCount - 1 Step perCall
                Dim n = Math.Min(perCall, wordCount - start)
                If Not WriteBlocks(ISOMode.Addressed, id, CByte(firstBlock + start), n, HfTag.BlockSize, data.Skip(start * HfTag.BlockSize).ToArray()) Then Return False
            Next
            Return True
        End Function

        Public Function ReadWords(id As ULong, firstBlock As Byte, wordCount As Byte, ByRef words As UInteger(), maxBlocksPerCall As Integer) As Boolean
            Dim data As Byte() = Nothing
            If Not ReadBlocks(ISOMode.Addressed, id, firstBlock, wordCount, data, Nothing) Then Return False
            words = Enumerable.Range(0, wordCount).Select(Function(i) BitConverter.ToUInt32(data, i * HfTag.BlockSize)).ToArray()
            Return True
        End Function

        Public Function WriteAFI(mode As ISOMode, id As ULong, afi As Byte) As Boolean
            Dim field = FieldFile.Load()
            Dim tag = FindTag(field, mode, id)
            If tag Is Nothing Then Return False
            tag.Afi = afi
            tag.Save(field)
            Return True
        End Function

        Public Function GetSystemInfo(mode As ISOMode, id As ULong, ByRef info As ISOSystemInfo) As Boolean
            Dim tag = FindTag(FieldFile.Load(), mode, id)
            If tag Is Nothing Then Return False
            ' Only the AFI is reported, whereas an ISO 15693 Get System Information answer also
            ' carries the DSFID, memory size and IC reference.
            info = New ISOSystemInfo(tag.Afi)
            Return True
        End Function

        ''' <summary>Sets Status and StatusText; True for OK.</summary>
        Private Function Done(code As Byte) As Boolean
            _Status = code
            _StatusText = StatusTexts(code)
            Return code = StOk
        End Function

        Private Function Ready() As Boolean
            Return Done(If(_connected, StOk, StNoReader))
        End Function

        Private Shared Function IsStored(location As CfgLocation) As Boolean
            Return location = CfgLocation.EEPROM OrElse location = CfgLocation.Standard
        End Function

        Private Shared Function StoredConfig(field As FieldFile, block As Byte) As FieldLine
            Return field.Find("hf-cfg").FirstOrDefault(Function(l) l.Words.Length > 2 AndAlso l.Words(1) = block.ToString())
        End Function

        Private Shared Function HfTags(field As FieldFile) As List(Of HfTag)
            Return field.Find("hf").Where(Function(l) l.Words.Length > 1).Select(Function(l) New HfTag(l)).ToList()
        End Function

        ''' <summary>Selected mode: the selected tag. Otherwise the tag with that id; id 0 means the selected tag,
        ''' or the first tag when none is selected.</summary>
        Private Function FindTag(field As FieldFile, mode As ISOMode, id As ULong) As HfTag
            If Not Ready() Then Return Nothing
            Dim tags = HfTags(field)
            Dim tag As HfTag
            If mode = ISOMode.Selected OrElse id = 0 Then
                tag = tags.FirstOrDefault(Function(t) t.Data.UID = _selected)
                If tag Is Nothing AndAlso mode <> ISOMode.Selected Then tag = tags.FirstOrDefault()
            Else
                tag = tags.FirstOrDefault(Function(t) t.Data.ID = id)
            End If
            If tag Is Nothing Then Done(StNoTag)
            Return tag
        End Function

        Private Function CheckRange(tag As HfTag, firstBlock As Integer, count As Integer) As Boolean
            Return Done(If(count >= 0 AndAlso firstBlock + count <= tag.BlockCount, StOk, StAddress))
        End Function
    End Class

    Public NotInheritable Class Helpers
        ''' <summary>Opens at 38400 baud, 8 data bits, even parity, 1 stop bit; throws when no reader answers.</summary>
        Public Shared Sub OpenCPRComm(comm As CPRComm, port As String)
            comm.Connect(port, 38400, Parity.Even, 8, StopBits.One)
            If Not comm.IsConnected() Then Throw New IOException(comm.StatusText & ": " & port)
        End Sub

        Public Shared Sub CloseCPRComm(comm As CPRComm)
            comm.Disconnect()
        End Sub

        ''' <summary>The serial line the reader answers on.</summary>
        Public Shared Function GetSerialInfo(comm As CPRComm) As Object
            If Not comm.IsConnected() Then Throw New IOException("The reader is not connected.")
            Return comm.LineSettings
        End Function
    End Class

End Namespace
