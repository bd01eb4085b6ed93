' Describes a tag by kind and serial number and derives a one-byte type code and a list of 32-bit
' words from the kind. Parse reads fields separated by control character 6. A Manual tag takes its
' type code from the optional hex suffix. It takes its words from a Base64 note, which must be set
' through SetNote before Words or WordsText is read. The words are rebuilt on each access.
Imports LabelInitializer
Imports NorthernApex

Namespace Global.Singletons
    Friend Class ZalbeNexTag

        Public Enum TagKind
            AAC
            UPID
            TAB
            Cartridge
            CRA_AAC
            Manual
        End Enum

        Private _kind As TagKind
        Private _serialNumber As UInt32
        ''' <summary>
        ''' Used only by Manual tags. It stays Nothing until SetNote runs, and decoding Nothing
        ''' fails.
        ''' </summary>
        Private _note As String
        ''' <summary>
        ''' Used only as the Manual type code. The two-argument constructor leaves it 0.
        ''' </summary>
        Private _suffix As Byte


        Public Sub New(ByVal kind As TagKind, ByVal serialNumber As UInt32)
            _kind = kind
            _serialNumber = serialNumber
        End Sub

        Public Sub New(ByVal kind As TagKind, ByVal serialNumber As UInt32, ByVal suffix As Byte)
            Me.New(kind, serialNumber)
            _suffix = suffix
        End Sub

        Public Shared Function Parse(ByVal value As String) As ZalbeNexTag
            Dim AM As ZalbeNexTag = Nothing

            Dim tokens As String()
            Dim Seps As Char() = {Chr(6)}
            tokens = value.Split(Seps)
            ' Two fields are the kind index and a decimal serial: "3" + Chr(6) + "1234" gives a
            ' Cartridge with serial 1234.
            If tokens.Length() = 2 Then
                If IsNumeric(tokens(0)) AndAlso IsNumeric(tokens(1)) Then
                    ' CType does not check that the number is a defined kind, so an out-of-range
                    ' value reaches the Case Else branches later.
                    AM = New ZalbeNexTag(CType(CInt(tokens(0)), TagKind), CUInt(tokens(1)))
                End If
            ElseIf tokens.Length() = 4 Then
                If IsNumeric(tokens(0)) Then
                    If IsNumeric(tokens(1)) Then
                        AM = New ZalbeNexTag(CType(CInt(tokens(0)), TagKind), CUInt(tokens(1)), Convert.ToByte(tokens(2), 16))
                    End If
                End If
            End If

            Return AM
        End Function

        Public ReadOnly Property SerialNumber As UInt32
            Get
                Return _serialNumber
            End Get
        End Property

        Public ReadOnly Property KindCode As Integer
            Get
                Return CInt(_kind)
            End Get
        End Property

        Public ReadOnly Property TypeCode As Byte
            Get
                Return GetTypeCode(_kind)
            End Get
        End Property

        Public ReadOnly Property Words As UInt32()
            Get
                Return BuildWords(_kind)
            End Get
        End Property

        Public ReadOnly Property WordsText As String
            Get
                ' Joins the words with ", " and no prefix.
                Return NorthernApex.Utility.ArrayEx.AsString(Of UInt32)(BuildWords(_kind), "", ", ")
            End Get
        End Property

        Public Sub SetNote(ByVal note As String)
            _note = note
        End Sub

        ''' <summary>
        ''' Each fixed kind maps to a constant code, and Manual returns the parsed suffix. An
        ''' undefined kind logs a warning and yields 0.
        ''' </summary>
        Public Function GetTypeCode(ByVal kind As TagKind) As Byte
            Dim ret As Byte
            Select Case kind
                Case TagKind.AAC
                    ret = CByte(&H10)
                Case TagKind.UPID
                    ret = CByte(&H20)
                Case TagKind.TAB
                    ret = CByte(&H40)
                Case TagKind.Cartridge
                    ret = CByte(&H50)
                Case TagKind.CRA_AAC
                    ret = CByte(&H70)
                Case TagKind.Manual
                    ret = _suffix
                Case Else
                    Logger.Log(Logger.LogLevel.WARNING, String.Format("Invalid AM type: {0}", kind.ToString()))
                    Return &H0
            End Select
            Return ret
        End Function

        ''' <summary>
        ''' Only Cartridge embeds the serial, as the second word: serial 1234 gives {&amp;H40000212,
        ''' 1234, &amp;H50020300, 0, &amp;H26002301, 0}.
        ''' </summary>
        Private Function BuildWords(ByVal kind As TagKind) As UInt32()
            Select Case kind
                Case TagKind.AAC
                    Return New UInt32() {CUInt(&H20)}
                Case TagKind.UPID
                    Return New UInt32() {CUInt(&H10000112), CUInt(&H20000112)}
                Case TagKind.TAB
                    Return New UInt32() {CUInt(&H30000112)}
                Case TagKind.Cartridge
                    Return New UInt32() {CUInt(&H40000212), _serialNumber, CUInt(&H50020300), 0, CUInt(&H26002301), 0}
                Case TagKind.CRA_AAC
                    Return New UInt32() {CUInt(&H10010600)}
                Case TagKind.Manual
                    ' The note is decoded from Base64 and its bytes are regrouped into 32-bit
                    ' words by the NorthernApex helpers.
                    Dim bytesFromStr As New NorthernApex.Utility.ByteReader(Convert.FromBase64String(_note))
                    Return NorthernApex.Utility.ArrayEx.ToUInt32Array(bytesFromStr, 0)
                Case Else
                    Logger.Log(Logger.LogLevel.ERR, String.Format("Invalid AM type: {0}", kind.ToString()))
                    ' An undefined kind yields a single all-ones word and an error log entry.
                    Return New UInt32() {&HFFFFFFFFUI}
            End Select
        End Function

    End Class
End Namespace
