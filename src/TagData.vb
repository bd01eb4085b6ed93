Imports NorthernApex.Utility
Imports Singletons

''' <summary>
''' <para>Represents Data on a Ultra High Freqency Tag.</para>
''' 
''' <para>This class can separate PC and EPC data.</para>
''' <para>When initialized the TAG will be padded with 00 bytes to the length given by the PC.</para>
''' </summary>
''' <remarks></remarks>
Public Class TagData
    Private _DataStr As String
    ''' <summary>
    ''' PC used by the one-argument constructor; the data length is taken from it.
    ''' </summary>
    Private _UHFPC As UInt16 = CUShort(EmbeddedData.ReadInt32(27396))
    ReadOnly _IsASCII As Boolean = EmbeddedData.ReadInt32(27400) <> 0
    ''' <summary>
    ''' Creates a new instance of the TagData Class.
    ''' </summary>
    ''' <param name="DataStr"></param>
    ''' <remarks></remarks>
    Public Sub New(ByVal DataStr As String)
        SetData(DataStr)
    End Sub

    ''' <summary>
    ''' Creates a new instance of the TagData Class.
    ''' </summary>
    ''' <param name="DataStr"></param>
    ''' <param name="UHFPC"></param>
    ''' <remarks></remarks>
    Public Sub New(ByVal DataStr As String, ByVal UHFPC As UInt16)
        ' The PC must be set before SetData, because SetData takes the data length from it.
        _UHFPC = UHFPC
        SetData(DataStr)
    End Sub

    ''' <summary>
    ''' Creates a new instance of the TagData Class.
    ''' </summary>
    ''' <param name="DataStr"></param>
    ''' <param name="UHFPC"></param>
    ''' <param name="IsASCII"></param>
    ''' <remarks></remarks>
    Public Sub New(ByVal DataStr As String, ByVal UHFPC As UInt16, ByVal IsASCII As Boolean)
        _UHFPC = UHFPC
        ' Set before SetData so the ASCII conversion uses the passed flag.
        _IsASCII = IsASCII
        SetData(DataStr)
    End Sub

    Private Sub SetData(ByVal value As String)
        ' Null or empty keeps the earlier data; on construction _DataStr stays Nothing.
        If String.IsNullOrEmpty(value) Then Return
        If _IsASCII Then
            'convert Ascii to RawData
            _DataStr = ArrayEx.AsString(System.Text.Encoding.ASCII.GetBytes(value), EmbeddedStrings.ReadString(10124), "")
        Else
            _DataStr = value
        End If
        ' Length in characters comes from the high bits of the PC, scaled by a stored factor; CInt
        ' rounds to the nearest integer.
        Dim pc As Int32 = CInt((_UHFPC >> EmbeddedData.ReadInt32(27376)) * EmbeddedData.ReadDouble(27380))
        ' Pads to at least pc characters, then takes a pc-long slice, so longer data is cut: with
        ' pc 24, 20 characters gain 4 pad characters.
        _DataStr = _DataStr.PadRight(pc, ChrW(EmbeddedData.ReadInt32(27388))).Substring(EmbeddedData.ReadInt32(27392), pc)
    End Sub

    ''' <summary>
    ''' Gets or sets the Data as a string.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property DataStr() As String
        Get
            Return _DataStr
        End Get
        Set(ByVal value As String)
            ' The PC cannot change after construction, so new data always gets the same length.
            SetData(value)
        End Set
    End Property

    ''' <summary>
    ''' Gets wheter or not the Data was set as ASCII
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property IsASCII() As Boolean
        Get
            Return _IsASCII
        End Get
    End Property

    ''' <summary>
    ''' Returns the Data including the PC as an Array of UnsignedInt16
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property DataWithPCAsUInt16Array() As UInt16()
        Get
            ' The PC word comes first, ahead of the data words.
            Return ArrayEx.Concat(_UHFPC, DataAsUnt16Array)
        End Get
    End Property

    ''' <summary>
    ''' Returns the Data as an Array of UnsignedInt16
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property DataAsUnt16Array() As UInt16()
        Get
            Return _DataStr.AsHex16Array()
        End Get
    End Property

    ''' <summary>
    ''' Returns the Data as an Array of Bytes.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property DataAsByteArray() As Byte()
        Get
            Return _DataStr.AsHexBytes()
        End Get
    End Property

End Class
