' Stands in for the treatment-disposable tag library AvedroRfid: the tag option enums and the words
' written to such a tag.
Namespace AvedroRfid

    Public Class RfidTagDisposable
        Public Enum eTagDisposableType
            None
            SingleUse
            MultiUse
        End Enum

        Public Enum eTagTreatmentType
            None
            Standard
            Extended
            Custom
        End Enum

        ''' <summary>UID low and high half, country, then disposable type (high half) with treatment type (low half).</summary>
        Public Shared Function BuildWords(uid As ULong, country As UInteger, disposable As eTagDisposableType, treatment As eTagTreatmentType) As UInteger()
            Return New UInteger() {CUInt(uid And &HFFFFFFFFUL), CUInt(uid >> 32), country, (CUInt(disposable) << 16) Or (CUInt(treatment) And &HFFFFUI)}
        End Function
    End Class
End Namespace
