' WinForms tests share the open forms, the settings and the field file, so test classes run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Friend Module TestSetup

    Friend ReadOnly ConnectionString As String = Configuration.ConfigurationManager.ConnectionStrings("LabelInitializer.My.MySettings.LabelsDBConnectionString").ConnectionString

    ''' <summary>
    ''' Under the test host Mono's settings provider finds no config file, so the program's connection string is
    ''' handed over from the test config.
    ''' </summary>
    Friend Sub UseProgramConnection()
        LabelInitializer.My.Settings("LabelsDBConnectionString") = ConnectionString
    End Sub

End Module
