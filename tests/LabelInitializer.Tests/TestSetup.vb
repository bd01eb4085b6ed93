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

    ''' <summary>
    ''' A name no earlier run has left in the database.
    ''' </summary>
    Friend Function UniqueName(prefix As String) As String
        Return prefix & Guid.NewGuid().ToString("N").Substring(0, 12)
    End Function

    Friend Function SavedProfile(name As String) As LabelsDBDataSet.ProfilesRow
        Return New LabelsDBDataSetTableAdapters.ProfilesTableAdapter().GetData().SingleOrDefault(Function(r) r.ProfileName = name)
    End Function

    ''' <summary>
    ''' The device stand-ins find their readers, ports and tags in this field file.
    ''' </summary>
    Friend Sub UseField(ParamArray lines() As String)
        Dim path = IO.Path.Combine(IO.Path.GetTempPath(), "labelinit-tests-field.txt")
        IO.File.WriteAllLines(path, lines)
        Environment.SetEnvironmentVariable("LABELINIT_FIELD", path)
    End Sub

    ''' <summary>
    ''' A fresh main window, whatever an earlier test left open in the last one.
    ''' </summary>
    Friend Function ShownMainWindow() As frmMain
        LabelInitializer.My.Forms.frmMain = Nothing
        Dim main = LabelInitializer.My.Forms.frmMain
        main.Show()
        Return main
    End Function

End Module
