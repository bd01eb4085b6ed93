''' <summary>
''' This enum contains the types of RFID tags which may be interfaced through the DEVICE.
''' </summary>
Public Enum RFIDTagType
    ''' <summary>
    ''' Explicit values keep each member's number fixed even if members are reordered.
    ''' </summary>
    TI_ISO = 0
    SLI_ISO = 1
    C270 = 2
    UID = 3
    TI_ISO_AVEDRO = 4
    GAMMATAG = 5
    ISO14443A_MifareUltralight = 6
    UHFGen2 = 7
End Enum
