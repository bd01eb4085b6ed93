' Holds a consumable type code (disinfectant or detergent) and turns a tag UID into encrypted
' manufacturing data through the native rfidMfgData export. An instance comes from the constructor
' or from ParseOptions, which reads one integer. GetCSVString writes that code back as a decimal
' string. GetEncryptedDataBytes passes the code and the UID to the native routine.
Imports System.Runtime.InteropServices
Imports NorthernApex

Public Class LORRATORTag
    Public Enum RFID_CONST_TYPE As Byte
        RFID_CONS_DISINF_OPA = &H0
        RFID_CONS_DETERGENT
        RFID_CONS_TYPE_MAX
    End Enum

    Public Enum RFID_CRYPT_STATUS As Byte
        RFID_CRYPT_FAIL = &H0
        RFID_CRYPT_SUCCESS = &H1
    End Enum

    ''' <summary>
    ''' The native routine fills cryptInfo in place and returns an integer status, which the caller
    ''' compares with RFID_CRYPT_SUCCESS.
    ''' </summary>
    <DllImport("\LORRATOR\encrypt.dll", EntryPoint:="rfidMfgData", CallingConvention:=CallingConvention.Cdecl)>
    Public Shared Function rfidMfgData(ByVal tagUid() As Byte, ByVal rfidConsType As Byte, ByVal cryptInfo() As Byte, ByVal len As Byte) As Integer
    End Function

    Private _rfidType As RFID_CONST_TYPE = RFID_CONST_TYPE.RFID_CONS_TYPE_MAX

    Public Sub New(ByVal RFIDType As RFID_CONST_TYPE)
        Me._rfidType = RFIDType
    End Sub

    Public Shared Function ParseOptions(ByVal Options As String) As LORRATORTag
        If Options Is Nothing Then Return Nothing
        Dim ret As LORRATORTag = Nothing
        Dim tokens = Options.Split(New Char() {","c})
        If tokens.Length() = 1 Then
            ' The integer is narrowed to the Byte enum, so "1" gives RFID_CONS_DETERGENT. A
            ' non-numeric token throws.
            ret = New LORRATORTag(CInt(tokens(0)))

        End If

        Return ret
    End Function

    Public Function GetCSVString() As String
        Dim ret As String = Nothing

        Try
            ' Any conversion error is swallowed, so the caller gets Nothing instead of an
            ' exception.
            ret = CStr(CByte(_rfidType))
        Catch ex As Exception
        End Try

        Return ret
    End Function

    Public Function GetEncryptedDataBytes(ByVal TagID() As Byte) As Byte()
        ' A bound of 35 makes a 36-byte buffer, which the native call writes into and which is
        ' returned whole on success.
        Dim DataBytes(35) As Byte

        Try
            Logger.Log("Encrypting UID inside LORRATOR tag")
            If rfidMfgData(TagID, CByte(_rfidType), DataBytes, 15) = CByte(RFID_CRYPT_STATUS.RFID_CRYPT_SUCCESS) Then
                Return DataBytes
            Else
                Return Nothing
            End If

        Catch ex As Exception
            ' The rethrow keeps the original exception text in the message but not as
            ' InnerException.
            Throw New Exception(ex.ToString())

        End Try

    End Function

    Public Property RFIDType As RFID_CONST_TYPE
        Get
            Return Me._rfidType
        End Get
        Set(ByVal value As RFID_CONST_TYPE)
            Me._rfidType = value
        End Set
    End Property

End Class
