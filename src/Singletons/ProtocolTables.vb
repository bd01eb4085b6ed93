' Holds shared protocol values for the program: three protocol label strings, four 16-byte reader
' configuration blocks and a byte-backed enumeration of protocol codes.
Imports LabelInitializer
Namespace Global.Singletons
Friend Module ProtocolTables
    Public Const Iso15693InSightLabel As String = "ISO15693-InSight"
    Public Const UhfGen2InSightLabel As String = "UHF Gen2-InSight"
    Public Const UhfGen2Label As String = "UHF Gen2"

    ''' <summary>
    ''' Each block is 16 bytes long and is a mutable Friend array rather than a constant, so any
    ''' code in the assembly can change its contents.
    ''' </summary>
    Friend ReaderConfigBlock1 As Byte() = {
        &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0
    }
    Friend ReaderConfigBlock2 As Byte() = {
        &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0
    }
    Friend ReaderConfigBlock3 As Byte() = {
        &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0
    }
    Friend ReaderConfigBlock4 As Byte() = {
        &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0
    }

    ''' <summary>
    ''' Backed by Byte, so each code fits in a single byte; the values skip 6 and 7.
    ''' </summary>
    Public Enum ProtocolCode As Byte
        CodeTwo = 2
        CodeThree = 3
        CodeFour = 4
        CodeFive = 5
        CodeEight = 8
        CodeNine = 9
    End Enum
End Module
End Namespace
