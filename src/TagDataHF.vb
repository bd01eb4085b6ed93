Imports NorthernApex.Utility
Imports Singletons

''' <summary>
''' <para>Represents Data on a High Freqency NFC Tag.</para>
''' 
''' <para>When initialized the TAG will be padded with 00 bytes to the next blockSize.</para>
''' </summary>
Public Class TagDataHF
    ''' <summary>
    ''' Holds hex text once set; stays Nothing until a non-empty value arrives, and the array
    ''' properties read it directly.
    ''' </summary>
    Private _DataStr As String
    ''' <summary>
    ''' ReadOnly, so only the two-argument constructor can change it, and it must do so before
    ''' SetData runs.
    ''' </summary>
    ReadOnly _IsASCII As Boolean = EmbeddedData.ReadInt32(27440) <> 0
    Private _BlockSize As Int32 = EmbeddedData.ReadInt32(27444)
    ''' <summary>
    ''' Creates a new instance of TagDataHF.
    ''' </summary>
    ''' <param name="DataStr"></param>
    Public Sub New(ByVal DataStr As String)
        SetData(DataStr, EmbeddedData.ReadInt32(27448) <> 0)
    End Sub

    ''' <summary>
    ''' Creates a new instance of TagDataHF.
    ''' </summary>
    ''' <param name="DataStr"></param>
    ''' <param name="IsASCII"></param>
    Public Sub New(ByVal DataStr As String, ByVal IsASCII As Boolean)
        _IsASCII = IsASCII
        SetData(DataStr, EmbeddedData.ReadInt32(27460) <> 0)
    End Sub

    ''' <summary>
    ''' A null or empty value returns at once and keeps the previous data. When DataAlreadySet is
    ''' true, value is ignored and the current _DataStr is only re-padded.
    ''' </summary>
    Private Sub SetData(ByVal value As String, ByVal DataAlreadySet As Boolean)

        If (String.IsNullOrEmpty(value)) Then Return

        If ((Not DataAlreadySet)) Then
            If (_IsASCII) Then
                'convert to Raw Data
                _DataStr = ArrayEx.AsString(System.Text.Encoding.ASCII.GetBytes(value), EmbeddedStrings.ReadString(10124), "")
            Else
                _DataStr = value
            End If
        End If

        'Check if math is even:
        Dim extra As Int32 = (_DataStr.Length Mod (_BlockSize * EmbeddedData.ReadInt32(27420)))
        If (Not (extra = EmbeddedData.ReadInt32(27424))) Then
            ' Pads up to the next whole unit and never removes characters: with a unit of 8, 13
            ' characters gain 3.
            _DataStr = _DataStr.PadRight(_DataStr.Length + ((_BlockSize * EmbeddedData.ReadInt32(27420)) - extra), ChrW(EmbeddedData.ReadInt32(27428)))
        End If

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
            SetData(value, EmbeddedData.ReadInt32(27432) <> 0)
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


    ''' <summary>
    ''' Returns the number of blocks the Data of the Tag spans.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property DataBlockLength() As Integer
        Get
            ' Counts 16-bit words, so BlockSize is in words here; integer division drops a partial
            ' block, e.g. 10 words at size 4 give 2.
            Return DataAsUnt16Array.Length \ _BlockSize
        End Get
    End Property

    ''' <summary>
    ''' Gets or sets the size of a block of the tag.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property BlockSize() As Integer
        Get
            Return _BlockSize
        End Get
        Set(ByVal value As Integer)
            _BlockSize = value
            ' Re-runs SetData on the current data so the padding follows the new size.
            SetData(_DataStr, EmbeddedData.ReadInt32(27436) <> 0)
        End Set
    End Property

End Class
