Imports LabelInitializer
Imports FEIG = NorthernApex.RFID.FEIG
Imports TM = NorthernApex.RFID.ThingMagic

Namespace Global.Singletons
    Friend NotInheritable Class StaticHolder012
        Public Shared Function [Call](value As String) As UInteger
            Return CUInt(value)
        End Function
        Public Shared Function Invoke(value As String) As UInteger
            Return CUInt(value)
        End Function
    End Class
    Friend NotInheritable Class StaticHolder016
        Public Shared Sub Invoke(row As LabelsDBDataSet.LogTableRow, value As String)
            row.RunTime = value
        End Sub
    End Class
    Friend NotInheritable Class StaticHolder017
        Public Shared Sub Invoke(table As LabelsDBDataSet.LogTableDataTable, row As LabelsDBDataSet.LogTableRow)
            table.AddLogTableRow(row)
        End Sub
    End Class
    Friend NotInheritable Class StaticHolder019
        Public Shared Function Execute(str0 As String, str1 As String, str2 As String) As String
            Return String.Concat(str0, str1, str2)
        End Function
        Public Shared Function Invoke(str0 As String, str1 As String, str2 As String) As String
            Return String.Concat(str0, str1, str2)
        End Function
        Public Shared Function Run(str0 As String, str1 As String, str2 As String) As String
            Return String.Concat(str0, str1, str2)
        End Function
    End Class
    Friend NotInheritable Class StaticHolder020
        Public Shared Sub Run(box As PictureBox, value As Image)
            box.Image = value
        End Sub
    End Class
    Friend NotInheritable Class StaticHolder023
        Public Shared Sub Invoke(writer As NorthernApex.Utility.ByteWriter, data As Byte())
            writer.WriteBytes(data)
        End Sub
    End Class
    Friend NotInheritable Class StaticHolder032
        Public Shared Function Execute(s As String) As String
            Return s.ToString()
        End Function
        Public Shared Function InvokeInstance(s As String) As String
            Return s.ToString()
        End Function
    End Class
    Friend NotInheritable Class StaticHolder036
        Public Shared Function Invoke(dataStr As String, pc As UShort, isAscii As Boolean) As TagData
            Return New TagData(dataStr, pc, isAscii)
        End Function
    End Class
    Friend NotInheritable Class StaticHolder037
        Public Shared Function InvokeOn(row As LabelsDBDataSet.ProfilesRow) As String
            Return row.ProfileName
        End Function
    End Class
    Friend NotInheritable Class StaticHolder048
        Public Shared Sub Execute(comm As TM.MercuryComm, portName As String, baudRate As Integer)
            comm.Connect(portName, baudRate)
        End Sub
    End Class
    Friend NotInheritable Class StaticHolder049
        Public Shared Function Execute(comm As FEIG.CPRComm, mode As FEIG.ISOMode, id As ULong, firstBlock As Byte, count As Byte, status As Byte()) As Boolean
            Return comm.ReadSecurityStatus(mode, id, firstBlock, count, status)
        End Function
        Public Shared Function Invoke(comm As FEIG.CPRComm, mode As FEIG.ISOMode, id As ULong, firstBlock As Byte, count As Byte, status As Byte()) As Boolean
            Return comm.ReadSecurityStatus(mode, id, firstBlock, count, status)
        End Function
        Public Shared Function InvokeInstance(comm As FEIG.CPRComm, mode As FEIG.ISOMode, id As ULong, firstBlock As Byte, count As Byte, status As Byte()) As Boolean
            Return comm.ReadSecurityStatus(mode, id, firstBlock, count, status)
        End Function
    End Class
    Friend NotInheritable Class StaticHolder052
        Public Shared Function Invoke(source As BindingSource) As Object
            Return source.Current
        End Function
        Public Shared Function InvokeOn(source As BindingSource) As Object
            Return source.Current
        End Function
        Public Shared Function Run(source As BindingSource) As Object
            Return source.Current
        End Function
    End Class
    Friend NotInheritable Class StaticHolder053
        Public Shared Function Invoke(view As DataRowView) As DataRow
            Return view.Row
        End Function
        Public Shared Function InvokeOn(view As DataRowView) As DataRow
            Return view.Row
        End Function
        Public Shared Function Run(view As DataRowView) As DataRow
            Return view.Row
        End Function
    End Class
    Friend NotInheritable Class StaticHolder058
        Public Shared Function Run(value As Date) As String
            Return value.ToString()
        End Function
    End Class
    Friend NotInheritable Class StaticHolder069
        Public Shared Function Execute() As Color
            Return Color.Red
        End Function
    End Class
    Friend NotInheritable Class StaticHolder072
        Public Shared Sub Invoke(level As NorthernApex.Logger.LogLevel, message As String, args As Object())
            NorthernApex.Logger.Log(level, message, args)
        End Sub
    End Class
    Friend NotInheritable Class StaticHolder081
        Public Shared Sub Invoke(level As NorthernApex.Logger.LogLevel, message As String, args As Object())
            NorthernApex.Logger.Log(level, message, args)
        End Sub
    End Class
    Friend NotInheritable Class StaticHolder083
        Public Shared Function Execute(s As Global.LabelInitializer.My.MySettings) As String
            Return s.PLCPort
        End Function
    End Class
    Friend NotInheritable Class StaticHolder084
        Public Shared Function Run(value As String) As Date
            Return CDate(value)
        End Function
    End Class
    Friend NotInheritable Class StaticHolder094
        Public Shared Function Invoke() As Color
            Return Color.White
        End Function
    End Class
    Friend NotInheritable Class StaticHolder096
        Public Shared Sub Apply(c As Control, value As Boolean)
            c.Enabled = value
        End Sub
        Public Shared Sub Invoke(c As Control, value As Boolean)
            c.Enabled = value
        End Sub
        Public Shared Sub InvokeOn(c As Control, value As Boolean)
            c.Enabled = value
        End Sub
        Public Shared Sub Run(c As Control, value As Boolean)
            c.Enabled = value
        End Sub
    End Class
    Friend NotInheritable Class StaticHolder098
        Public Shared Function InvokeOn(s As Global.LabelInitializer.My.MySettings) As String
            Return s.LabelsDBConnectionString
        End Function
        Public Shared Function Run(s As Global.LabelInitializer.My.MySettings) As String
            Return s.LabelsDBConnectionString
        End Function
    End Class
    Friend NotInheritable Class StaticHolder099
        Public Shared Function Execute(comm As TM.MercuryComm, code As TM.ReaderConfigCode, value As Byte) As Boolean
            Return comm.SetReaderConfigurationByte(code, value)
        End Function
    End Class
    Friend NotInheritable Class StaticHolder107
        Public Shared Function Execute(s As Global.LabelInitializer.My.MySettings) As String
            Return s.RFIDReaderPort
        End Function
    End Class
    Friend NotInheritable Class StaticHolder113
        Public Shared Function Invoke(portName As String) As RSIDevice
            Return New RSIDevice(portName)
        End Function
    End Class
    Friend NotInheritable Class StaticHolder123
        Public Shared Function Invoke(connectionString As String) As DBManager
            Return New DBManager(connectionString)
        End Function
    End Class
End Namespace
