' Holds one record parsed from an array of strings, with typed fields for IDs, a barcode with
' offset and code length, NFC data as hex text, a tag id and a timestamp. Parse fills the fields
' from fixed indexes in the array, and TryParse wraps it so that any exception leaves NewValue as
' Nothing. The NFC helpers all start from iProofNFC: NFCDataAsHexBytes turns the hex text into
' bytes, and the other two build on that result.
Imports System.Runtime.CompilerServices
Imports NorthernApex.Utility
Imports Singletons

Public Class iProofData
#Disable Warning NamingProperties ' Namen van eigenschappen zullen niet vooraf worden voorafgegaan door onderdeel
#Disable Warning ElementsMustHaveDocumentation ' Elements must have a documentation header
    Public ID As Integer
    Public iProofID As String
    Public iProofBC As String
    Public iProofBCOffset As Int32
    Public iProofCodeLength As Int32
    Public iProofNFC As String
    Public TagId As String
    Public TimeStamp As DateTime

#Enable Warning ElementsMustHaveDocumentation ' Elements must have a documentation header
#Enable Warning NamingProperties ' Namen van eigenschappen zullen niet vooraf worden voorafgegaan door onderdeel

    ''' <summary>
    ''' Any exception from Parse, such as an index past the array's end, is caught and leaves
    ''' NewValue as Nothing; the result compares that null check against a stored flag.
    ''' </summary>
    Public Shared Function TryParse(ByVal Data As String(), ByRef NewValue As iProofData) As Boolean
        NewValue = Nothing
        Try
            NewValue = Parse(Data)
        Catch ex As Exception
            NewValue = Nothing
        End Try
        Return (NewValue Is Nothing) = (EmbeddedData.ReadInt32(27464) <> 0)
    End Function

    Public Shared Function Parse(ByVal Data As String()) As iProofData
        ' Rejects a null array or one whose length differs from the stored count before any index
        ' is read.
        If ((Data Is Nothing) OrElse (Not (Data.Length = EmbeddedData.ReadInt32(27468)))) Then Return Nothing

        Dim w As New iProofData

        If (Not Int32.TryParse(Data(EmbeddedData.ReadInt32(27472)), w.ID)) Then Return Nothing

        w.iProofID = Data(EmbeddedData.ReadInt32(27476))

        w.iProofBC = Data(EmbeddedData.ReadInt32(27480))
        If (Not Int32.TryParse(Data(EmbeddedData.ReadInt32(27484)), w.iProofBCOffset)) Then Return Nothing
        If (Not Int32.TryParse(Data(EmbeddedData.ReadInt32(27488)), w.iProofCodeLength)) Then Return Nothing
        w.iProofNFC = Data(EmbeddedData.ReadInt32(27492))
        w.TagId = Data(EmbeddedData.ReadInt32(27496))
        ' A timestamp that fails to parse does not reject the record; TimeStamp keeps its default
        ' value.
        Dim pe As Boolean = DateTime.TryParse(Data(EmbeddedData.ReadInt32(27500)), w.TimeStamp)

        Return w
    End Function

    Public Function NFCDataAsHexBytes() As Byte()
        If Not String.IsNullOrEmpty(iProofNFC) Then
            NFCDataAsHexBytes = iProofNFC.AsHexBytes()
        Else
            NFCDataAsHexBytes = Nothing
        End If
    End Function

    Public Function NFCDataAsReversedHexBytes() As Byte()
        Dim b As Byte() = NFCDataAsHexBytes()
        If (b Is Nothing) Then Return b
        ' Byte count integer-divided by a stored divisor, so any remainder of bytes is not read.
        Dim l As Int32 = (b.Length \ EmbeddedData.ReadInt32(27504))
        Dim br As New ByteReader(b)
        Dim bw As New ByteWriter(EmbeddedData.ReadInt32(27508) <> 0)
        bw.Write(br.ReadDWord(l))
        Return bw.ToArray
    End Function

    Public Function NFCDataAsHexString() As String
        If Not String.IsNullOrEmpty(iProofNFC) Then
            ' Rebuilds the text from the parsed bytes, joined with a stored separator, so its form
            ' can differ from iProofNFC.
            Return ArrayEx.AsString(NFCDataAsHexBytes(), EmbeddedStrings.ReadString(10124), "")
        End If
        Return Nothing
    End Function

End Class
