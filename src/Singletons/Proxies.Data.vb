Imports LabelInitializer
Imports FEIG = NorthernApex.RFID.FEIG
Imports TM = NorthernApex.RFID.ThingMagic

Namespace Global.Singletons
    Friend NotInheritable Class ConnectionCloser
        Public Shared Sub Invoke(db As DBManager)
            db.Close()
        End Sub
    End Class
    Friend NotInheritable Class DataSetLogTableReader
        Public Shared Function Invoke(ds As LabelsDBDataSet) As LabelsDBDataSet.LogTableDataTable
            ' Returns the dataset's own LogTable instance, so rows added to it are the ones
            ' LogTableUpdater later writes.
            Return ds.LogTable
        End Function
    End Class
    Friend NotInheritable Class DataSetProfilesReader
        Public Shared Function Invoke(ds As LabelsDBDataSet) As LabelsDBDataSet.ProfilesDataTable
            Return ds.Profiles
        End Function
    End Class
    Friend NotInheritable Class DatabaseOpenChecker
        Public Shared Function Invoke(db As DBManager) As Boolean
            Return db.IsOpen()
        End Function
    End Class
    Friend NotInheritable Class DbManagerFactory
        Public Shared Function Invoke(connectionString As String) As DBManager
            ' Each call builds a separate DBManager around the given connection string.
            Return New DBManager(connectionString)
        End Function
    End Class
    Friend NotInheritable Class EncodedTagChecker
        Public Shared Function Invoke(db As DBManager, profileName As String, tagId As String) As Boolean
            ' Forwards the profile name and tag id to IsTagEncoded and returns its answer
            ' unchanged.
            Return db.IsTagEncoded(profileName, tagId)
        End Function
    End Class
    Friend NotInheritable Class LabelsDataSetFactory
        Public Shared Function Invoke() As LabelsDBDataSet
            Return New LabelsDBDataSet()
        End Function
    End Class
    Friend NotInheritable Class LogAdapterFactory
        Public Shared Function Invoke() As LabelsDBDataSetTableAdapters.LogTableTableAdapter
            ' Each call builds a new log table adapter; nothing here shares one between callers.
            Return New LabelsDBDataSetTableAdapters.LogTableTableAdapter()
        End Function
    End Class
    Friend NotInheritable Class LogFailedSetter
        Public Shared Sub Invoke(row As LabelsDBDataSet.LogTableRow, value As Integer)
            ' Failed and Passed hold Integer counts set separately.
            row.Failed = value
        End Sub
    End Class
    Friend NotInheritable Class LogPassedSetter
        Public Shared Sub Invoke(row As LabelsDBDataSet.LogTableRow, value As Integer)
            row.Passed = value
        End Sub
    End Class
    Friend NotInheritable Class LogProfileNameSetter
        Public Shared Sub Invoke(row As LabelsDBDataSet.LogTableRow, value As String)
            row.ProfileName = value
        End Sub
    End Class
    Friend NotInheritable Class LogRowAdder
        Public Shared Sub Invoke(table As LabelsDBDataSet.LogTableDataTable, row As LabelsDBDataSet.LogTableRow)
            ' Adding attaches the row to the table with RowState Added. A row built by
            ' LogTableRowFactory but never passed here is not written by LogTableUpdater.
            table.AddLogTableRow(row)
        End Sub
    End Class
    Friend NotInheritable Class LogRunNameSetter
        Public Shared Sub Invoke(row As LabelsDBDataSet.LogTableRow, value As String)
            row.RunName = value
        End Sub
    End Class
    Friend NotInheritable Class LogRunTimeSetter
        Public Shared Sub Invoke(row As LabelsDBDataSet.LogTableRow, value As String)
            row.RunTime = value
        End Sub
    End Class
    Friend NotInheritable Class LogRunTypeSetter
        Public Shared Sub Invoke(row As LabelsDBDataSet.LogTableRow, value As String)
            row.RunType = value
        End Sub
    End Class
    Friend NotInheritable Class LogStampSetter
        Public Shared Sub Invoke(row As LabelsDBDataSet.LogTableRow, value As Date)
            ' LogStamp takes a Date, such as one from CurrentTimeReader, while RunTime is stored
            ' as a String by LogRunTimeSetter.
            row.LogStamp = value
        End Sub
    End Class
    Friend NotInheritable Class LogTableRowFactory
        Public Shared Function Invoke(table As LabelsDBDataSet.LogTableDataTable) As LabelsDBDataSet.LogTableRow
            ' NewLogTableRow builds a detached row with the table's columns and defaults. The
            ' needed order is create here, set the fields, add with LogRowAdder, then write with
            ' LogTableUpdater.
            Return table.NewLogTableRow()
        End Function
    End Class
    Friend NotInheritable Class LogTableUpdater
        Public Shared Function Invoke(adapter As LabelsDBDataSetTableAdapters.LogTableTableAdapter, table As LabelsDBDataSet.LogTableDataTable) As Integer
            ' Update writes each Added, Modified or Deleted row in the table and returns how many
            ' rows it affected. One new log row gives 1.
            Return adapter.Update(table)
        End Function
    End Class
    Friend NotInheritable Class ProfileBlockDataReader
        Public Shared Function Invoke(row As LabelsDBDataSet.ProfilesRow) As String
            ' A typed getter throws StrongTypingException when the column holds DBNull. BlockData
            ' has no null checker among these proxies.
            Return row.BlockData
        End Function
    End Class
    Friend NotInheritable Class ProfileBlockDataSetter
        Public Shared Sub Invoke(row As LabelsDBDataSet.ProfilesRow, value As String)
            row.BlockData = value
        End Sub
    End Class
    Friend NotInheritable Class ProfileConstantBytesReader
        Public Shared Function Invoke(row As LabelsDBDataSet.ProfilesRow) As Integer
            Return row.ConstantBytes
        End Function
    End Class
    Friend NotInheritable Class ProfileConstantBytesSetter
        Public Shared Sub Invoke(row As LabelsDBDataSet.ProfilesRow, value As Integer)
            row.ConstantBytes = value
        End Sub
    End Class
    Friend NotInheritable Class ProfileDataLengthReader
        Public Shared Function Invoke(row As LabelsDBDataSet.ProfilesRow) As Integer
            Return row.DataLength
        End Function
    End Class
    Friend NotInheritable Class ProfileDataLengthSetter
        Public Shared Sub Invoke(row As LabelsDBDataSet.ProfilesRow, value As Integer)
            row.DataLength = value
        End Sub
    End Class
    Friend NotInheritable Class ProfileLockBlocksNullChecker
        Public Shared Function Invoke(row As LabelsDBDataSet.ProfilesRow) As Boolean
            ' Testing for DBNull here lets the caller skip ProfileLockBlocksReader instead of
            ' meeting a StrongTypingException.
            Return row.IsLockBlocksNull()
        End Function
    End Class
    Friend NotInheritable Class ProfileLockBlocksReader
        Public Shared Function Invoke(row As LabelsDBDataSet.ProfilesRow) As String
            ' Throws StrongTypingException when the column is DBNull, so call
            ' ProfileLockBlocksNullChecker first.
            Return row.LockBlocks
        End Function
    End Class
    Friend NotInheritable Class ProfileLockBlocksSetter
        Public Shared Sub Invoke(row As LabelsDBDataSet.ProfilesRow, value As String)
            row.LockBlocks = value
        End Sub
    End Class
    Friend NotInheritable Class ProfileNameReader
        Public Shared Function Invoke(row As LabelsDBDataSet.ProfilesRow) As String
            Return row.ProfileName
        End Function
    End Class
    Friend NotInheritable Class ProfileOptionsNullChecker
        Public Shared Function Invoke(row As LabelsDBDataSet.ProfilesRow) As Boolean
            ' Checks ProfileOptions for DBNull; it pairs with ProfileOptionsReader the same way
            ' the LockBlocks pair does.
            Return row.IsProfileOptionsNull()
        End Function
    End Class
    Friend NotInheritable Class ProfileOptionsReader
        Public Shared Function Invoke(row As LabelsDBDataSet.ProfilesRow) As String
            ' Throws StrongTypingException when ProfileOptions is DBNull, so call
            ' ProfileOptionsNullChecker first.
            Return row.ProfileOptions
        End Function
    End Class
    Friend NotInheritable Class ProfileOptionsSetter
        Public Shared Sub Invoke(row As LabelsDBDataSet.ProfilesRow, value As String)
            row.ProfileOptions = value
        End Sub
    End Class
    Friend NotInheritable Class ProfileReadPowerReader
        Public Shared Function Invoke(row As LabelsDBDataSet.ProfilesRow) As Integer
            Return row.ReadPower
        End Function
    End Class
    Friend NotInheritable Class ProfileRecordFactory
        Public Shared Function Invoke(row As LabelsDBDataSet.ProfilesRow) As ProfileRecord
            ' Builds a new ProfileRecord from the row on each call.
            Return New ProfileRecord(row)
        End Function
    End Class
    Friend NotInheritable Class ProfileScanRetriesReader
        Public Shared Function Invoke(row As LabelsDBDataSet.ProfilesRow) As Integer
            Return row.ScanRetries
        End Function
    End Class
    Friend NotInheritable Class ProfileScanTimeoutReader
        Public Shared Function Invoke(row As LabelsDBDataSet.ProfilesRow) As Integer
            Return row.ScanTimeOut
        End Function
    End Class
    Friend NotInheritable Class ProfileTagTypeReader
        Public Shared Function Invoke(row As LabelsDBDataSet.ProfilesRow) As String
            Return row.TagType
        End Function
    End Class
    Friend NotInheritable Class ProfilesAdapterFactory
        Public Shared Function Invoke() As LabelsDBDataSetTableAdapters.ProfilesTableAdapter
            Return New LabelsDBDataSetTableAdapters.ProfilesTableAdapter()
        End Function
    End Class
    Friend NotInheritable Class ProfilesTableCountReader
        Public Shared Function Invoke(table As LabelsDBDataSet.ProfilesDataTable) As Integer
            ' Count covers every row in the table's collection, including rows marked Deleted
            ' whose changes are not yet accepted.
            Return table.Count
        End Function
    End Class
    Friend NotInheritable Class ProfilesTableFiller
        Public Shared Function Invoke(adapter As LabelsDBDataSetTableAdapters.ProfilesTableAdapter, table As LabelsDBDataSet.ProfilesDataTable) As Integer
            ' A generated adapter clears the table before filling when its ClearBeforeFill is
            ' True, which is its default. Returns the number of rows loaded; an empty Profiles
            ' table gives 0.
            Return adapter.Fill(table)
        End Function
    End Class
    Friend NotInheritable Class RowViewRowReader
        Public Shared Function Invoke(view As DataRowView) As DataRow
            ' Returns the DataRow under the view. It must be cast to LabelsDBDataSet.ProfilesRow
            ' before the profile readers above can take it.
            Return view.Row
        End Function
    End Class
End Namespace
