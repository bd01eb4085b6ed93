' Stands in for the vendor utility library NorthernApex.Utility: array helpers (ArrayEx), byte reader and
' writer, and the hex String/Byte extensions.
Imports System.Globalization
Imports System.Runtime.CompilerServices

Namespace NorthernApex.Utility

    ''' <summary>Result of <see cref="ArrayEx.Compare"/>: compares with an Integer (0 = equal, else -1/1 like a sort
    ''' comparison); Not is True when the arrays differ.</summary>
    Public Structure CompareResult
        Private ReadOnly _value As Integer

        Friend Sub New(value As Integer)
            _value = value
        End Sub

        Public Shared Operator Not(r As CompareResult) As Boolean
            Return r._value <> 0
        End Operator

        Public Shared Operator =(r As CompareResult, value As Integer) As Boolean
            Return r._value = value
        End Operator

        Public Shared Operator <>(r As CompareResult, value As Integer) As Boolean
            Return r._value <> value
        End Operator
    End Structure

    Public NotInheritable Class ArrayEx

        Public Shared Function AsString(Of T)(values As T(), format As String, separator As String) As String
            If values Is Nothing Then Return String.Empty
            Return String.Join(separator, values.Select(Function(v) If(TypeOf v Is IFormattable, DirectCast(v, IFormattable).ToString(format, CultureInfo.InvariantCulture), CStr(CObj(v)))))
        End Function

        ''' <summary>Element by element, then by length; Nothing sorts first.</summary>
        Public Shared Function Compare(Of T)(first As T(), second As T()) As CompareResult
            If first Is second Then Return New CompareResult(0)
            If first Is Nothing Then Return New CompareResult(-1)
            If second Is Nothing Then Return New CompareResult(1)
            For i = 0 To Math.Min(first.Length, second.Length) - 1
                Dim c = Comparer(Of T).Default.Compare(first(i), second(i))
                If c <> 0 Then Return New CompareResult(Math.Sign(c))
            Next
            Return New CompareResult(first.Length.CompareTo(second.Length))
        End Function

        Public Shared Function GetSubset(Of T)(source As T(), start As Integer, count As Integer) As T()
            Dim result(count - 1) As T
            Array.Copy(source, start, result, 0, count)
            Return result
        End Function

        Public Shared Function HexToBytes(hex As String) As Byte()
            Return hex.AsHexBytes()
        End Function

        Public Shared Function Concat(Of T)(first As T, rest As T()) As T()
            Dim result(rest.Length) As T
            result(0) = first
            rest.CopyTo(result, 1)
            Return result
        End Function

        ''' <summary>Skips offset bytes, then reads every whole double word left.</summary>
        Public Shared Function ToUInt32Array(reader As ByteReader, offset As Integer) As UInt32()
            reader.ReadBytes(offset)
            Return reader.ReadDWord(reader.Remaining \ 4)
        End Function
    End Class

    Public Class ByteReader
        Private ReadOnly _data As Byte()
        Private _position As Integer

        Public Sub New(data As Byte())
            _data = data
        End Sub

        Friend ReadOnly Property Remaining As Integer
            Get
                Return _data.Length - _position
            End Get
        End Property

        ''' <summary>Returns fewer than count bytes when the data ends first.</summary>
        Public Function ReadBytes(count As Integer) As Byte()
            Dim n = Math.Max(0, Math.Min(count, Remaining))
            Dim result(n - 1) As Byte
            Array.Copy(_data, _position, result, 0, n)
            _position += n
            Return result
        End Function

        ''' <summary>Reads count little-endian double words.</summary>
        Public Function ReadDWord(count As Integer) As UInteger()
            Dim words(count - 1) As UInteger
            For i = 0 To count - 1
                If Remaining < 4 Then Throw New IndexOutOfRangeException("Not enough data for a double word.")
                words(i) = BitConverter.ToUInt32(_data, _position)
                _position += 4
            Next
            Return words
        End Function
    End Class

    Public Class ByteWriter
        Private ReadOnly _bigEndian As Boolean
        Private ReadOnly _bytes As New List(Of Byte)

        ''' <param name="bigEndian">True writes each double word most significant byte first.</param>
        Public Sub New(bigEndian As Boolean)
            _bigEndian = bigEndian
        End Sub

        Public Sub WriteBytes(data As Byte())
            _bytes.AddRange(data)
        End Sub

        Public Sub Write(words As UInteger())
            For Each w In words
                Dim b = BitConverter.GetBytes(w)
                If BitConverter.IsLittleEndian = _bigEndian Then Array.Reverse(b)
                _bytes.AddRange(b)
            Next
        End Sub

        Public ReadOnly Property Result As Byte()
            Get
                Return ToArray()
            End Get
        End Property

        Public Function ToArray() As Byte()
            Return _bytes.ToArray()
        End Function
    End Class

    Public Module HexExtensions

        ''' <summary>Two hex digits per byte; an odd last digit makes a byte of its own.</summary>
        <Extension>
        Public Function AsHexBytes(text As String) As Byte()
            Dim result((text.Length + 1) \ 2 - 1) As Byte
            For i = 0 To result.Length - 1
                result(i) = Convert.ToByte(text.Substring(i * 2, Math.Min(2, text.Length - i * 2)), 16)
            Next
            Return result
        End Function

        ''' <summary>Four hex digits per word; a shorter tail makes a word of its own.</summary>
        <Extension>
        Public Function AsHex16Array(text As String) As UShort()
            Dim result((text.Length + 3) \ 4 - 1) As UShort
            For i = 0 To result.Length - 1
                result(i) = Convert.ToUInt16(text.Substring(i * 4, Math.Min(4, text.Length - i * 4)), 16)
            Next
            Return result
        End Function

        <Extension>
        Public Function ToHex(value As Byte) As String
            Return value.ToString("X2", CultureInfo.InvariantCulture)
        End Function
    End Module
End Namespace
