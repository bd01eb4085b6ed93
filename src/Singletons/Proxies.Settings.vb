Imports LabelInitializer
Imports FEIG = NorthernApex.RFID.FEIG
Imports TM = NorthernApex.RFID.ThingMagic

Namespace Global.Singletons
    ''' <summary>
    ''' Each reader here returns one property of the settings instance it is given, unchanged, with
    ''' no caching or checking; passing Nothing throws NullReferenceException.
    ''' </summary>
    Friend NotInheritable Class ConnectionStringSettingReader
        Public Shared Function Invoke(s As Global.LabelInitializer.My.MySettings) As String
            Return s.LabelsDBConnectionString
        End Function
    End Class
    Friend NotInheritable Class CurrentSettingsReader
        ''' <summary>
        ''' Takes no argument and returns whatever SettingsAccess.Settings holds at the moment of
        ''' the call, so its result can be passed to the readers in this file.
        ''' </summary>
        Public Shared Function Invoke() As Global.LabelInitializer.My.MySettings
            Return SettingsAccess.Settings
        End Function
    End Class
    Friend NotInheritable Class DefaultTagAdvanceTimeSettingReader
        Public Shared Function Invoke(s As Global.LabelInitializer.My.MySettings) As Integer
            Return s.DefaultTagAdvanceTime
        End Function
    End Class
    Friend NotInheritable Class Lr200ReaderPortSettingReader
        Public Shared Function Invoke(s As Global.LabelInitializer.My.MySettings) As String
            Return s.LR200ReaderPort
        End Function
    End Class
    ''' <summary>
    ''' The value comes from the property MaxBlocksPerWriteLR200, which is tied to LR200, although
    ''' the reader's own name carries no such suffix.
    ''' </summary>
    Friend NotInheritable Class MaxBlocksPerWriteSettingReader
        Public Shared Function Invoke(s As Global.LabelInitializer.My.MySettings) As Integer
            Return s.MaxBlocksPerWriteLR200
        End Function
    End Class
    Friend NotInheritable Class PlcPortSettingReader
        Public Shared Function Invoke(s As Global.LabelInitializer.My.MySettings) As String
            Return s.PLCPort
        End Function
    End Class
    Friend NotInheritable Class RfidReaderPortSettingReader
        Public Shared Function Invoke(s As Global.LabelInitializer.My.MySettings) As String
            Return s.RFIDReaderPort
        End Function
    End Class
    ''' <summary>
    ''' This is the only Boolean setting read here, while the three port readers return plain text
    ''' that is not parsed before it reaches callers.
    ''' </summary>
    Friend NotInheritable Class UsePlcSettingReader
        Public Shared Function Invoke(s As Global.LabelInitializer.My.MySettings) As Boolean
            Return s.UsePLC
        End Function
    End Class
End Namespace
