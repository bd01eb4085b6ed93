''' <summary>
''' Holds a country code and the disposable and treatment type codes, built either with all three
''' set to zero or from given values. ParseOptions needs exactly three comma-separated unsigned
''' integers: "5,2,1" gives country 5, disposable type 2 and treatment type 1. Any other token count
''' returns Nothing. A token that is not a non-negative number makes CUInt throw.
''' </summary>
Public Class Avedro
    Public CountryCode As UInt32
    Public DisposableType As AvedroRfid.RfidTagDisposable.eTagDisposableType
    Public TreatmentType As AvedroRfid.RfidTagDisposable.eTagTreatmentType

    Public Sub New()
        CountryCode = 0
        DisposableType = CType(0, AvedroRfid.RfidTagDisposable.eTagDisposableType)
        TreatmentType = CType(0, AvedroRfid.RfidTagDisposable.eTagTreatmentType)
    End Sub

    Public Sub New(ByVal CCode As UInt32, ByVal DType As AvedroRfid.RfidTagDisposable.eTagDisposableType, ByVal TType As AvedroRfid.RfidTagDisposable.eTagTreatmentType)
        CountryCode = CCode
        DisposableType = DType
        TreatmentType = TType
    End Sub

    Public Shared Function ParseOptions(ByVal Options As String) As Avedro
        Dim tokens As String()
        Dim ret As Avedro = Nothing
        tokens = Options.Split(New Char() {","c})

        If tokens.Length = 3 Then
            ret = New Avedro(CUInt(tokens(0)), CType(CInt(CUInt(tokens(1))), AvedroRfid.RfidTagDisposable.eTagDisposableType), CType(CInt(CUInt(tokens(2))), AvedroRfid.RfidTagDisposable.eTagTreatmentType))
        End If

        Return ret
    End Function

End Class
