Imports LabelInitializer
Imports FEIG = NorthernApex.RFID.FEIG
Imports TM = NorthernApex.RFID.ThingMagic

Namespace Global.Singletons
    Friend NotInheritable Class InstanceHolder003
        Public Shared Function Invoke(combo As ComboBox) As ComboBox.ObjectCollection
            Return combo.Items
        End Function
    End Class
    Friend NotInheritable Class InstanceHolder007
        Public Shared Function InvokeOn(button As ButtonBase) As String
            Return button.Text
        End Function
        Public Shared Function Run(button As ButtonBase) As String
            Return button.Text
        End Function
    End Class
    Friend NotInheritable Class InstanceHolder011
        Public Shared Function Execute(cam As Cognex.InSight.CvsInSight) As Cognex.InSight.CvsInSight.StatusConst
            Return cam.Status
        End Function
    End Class
    Friend NotInheritable Class InstanceHolder014
        Public Shared Function Execute(rfidType As LORRATORTag.RFID_CONST_TYPE) As LORRATORTag
            Return New LORRATORTag(rfidType)
        End Function
    End Class
    Friend NotInheritable Class InstanceHolder016
        Public Shared Sub Invoke(c As Control, value As String)
            c.Text = value
        End Sub
    End Class
    Friend NotInheritable Class InstanceHolder023
        Public Shared Function Invoke(sw As Stopwatch) As TimeSpan
            Return sw.Elapsed
        End Function
    End Class
    Friend NotInheritable Class InstanceHolder026
        Public Shared Sub Invoke(row As LabelsDBDataSet.LogTableRow, value As Date)
            row.LogStamp = value
        End Sub
    End Class
    Friend NotInheritable Class InstanceHolder043
        Public Shared Sub Invoke(row As LabelsDBDataSet.LogTableRow, value As String)
            row.ProfileName = value
        End Sub
    End Class
    Friend NotInheritable Class InstanceHolder049
        Public Shared Function Invoke() As Color
            Return SystemColors.Window
        End Function
    End Class
    Friend NotInheritable Class InstanceHolder050
        Public Shared Sub Execute(comm As FEIG.CPRComm, portName As String, baudRate As Integer, parity As System.IO.Ports.Parity, dataBits As Integer, stopBits As System.IO.Ports.StopBits)
            comm.Connect(portName, baudRate, parity, dataBits, stopBits)
        End Sub
    End Class
    Friend NotInheritable Class InstanceHolder051
        Public Shared Function Invoke(comm As TM.MercuryComm, password As UInteger, bank As TM.C1G2.MemoryBank, wordAddress As UInteger, data As UShort()) As Boolean
            Return comm.WriteTag(password, bank, wordAddress, data)
        End Function
    End Class
    Friend NotInheritable Class InstanceHolder053
        Public Shared Function InvokeOn(s As Global.LabelInitializer.My.MySettings) As Integer
            Return s.DefaultTagAdvanceTime
        End Function
        Public Shared Function Run(s As Global.LabelInitializer.My.MySettings) As Integer
            Return s.DefaultTagAdvanceTime
        End Function
    End Class
    Friend NotInheritable Class InstanceHolder055
        Public Shared Sub Apply(f As Form, value As Color)
            f.BackColor = value
        End Sub
    End Class
    Friend NotInheritable Class InstanceHolder064
        Public Shared Function Run(ex As Exception) As String
            Return ex.Message
        End Function
    End Class
    Friend NotInheritable Class InstanceHolder067
        Public Shared Function Invoke(s As String, startIndex As Integer, length As Integer) As String
            Return s.Substring(startIndex, length)
        End Function
    End Class
    Friend NotInheritable Class InstanceHolder076
        Public Shared Function [Call]() As System.Text.Encoding
            Return System.Text.Encoding.ASCII
        End Function
        Public Shared Function Execute() As System.Text.Encoding
            Return System.Text.Encoding.ASCII
        End Function
    End Class
    Friend NotInheritable Class InstanceHolder080
        Public Shared Function Invoke(table As LabelsDBDataSet.LogTableDataTable) As LabelsDBDataSet.LogTableRow
            Return table.NewLogTableRow()
        End Function
    End Class
    Friend NotInheritable Class InstanceHolder083
        Public Shared Function Invoke(items As ComboBox.ObjectCollection) As Integer
            Return items.Count
        End Function
    End Class
    Friend NotInheritable Class InstanceHolder085
        Public Shared Function Invoke(c As Control) As Control.ControlCollection
            Return c.Controls
        End Function
    End Class
    Friend NotInheritable Class InstanceHolder096
        Public Shared Function Execute(format As String, arg0 As Object, arg1 As Object, arg2 As Object) As String
            Return String.Format(format, arg0, arg1, arg2)
        End Function
    End Class
    Friend NotInheritable Class InstanceHolder100
        Public Shared Sub Execute(comm As TM.MercuryComm, power As UShort)
            comm.SetWritePower(power)
        End Sub
    End Class
    Friend NotInheritable Class InstanceHolder108
        Public Shared Function Invoke() As LabelsDBDataSetTableAdapters.LogTableTableAdapter
            Return New LabelsDBDataSetTableAdapters.LogTableTableAdapter()
        End Function
    End Class
    Friend NotInheritable Class InstanceHolder116
        Public Shared Function Execute(comm As FEIG.CPRComm, block As Byte, location As FEIG.CfgLocation, buffer As Byte()) As Boolean
            Return comm.ReadConfig(block, location, buffer)
        End Function
    End Class
    Friend NotInheritable Class InstanceHolder122
        Public Shared Function Execute(value As String) As Byte
            Return CByte(value)
        End Function
        Public Shared Function Invoke(value As String) As Byte
            Return CByte(value)
        End Function
    End Class
    Friend NotInheritable Class InstanceHolder123
        Public Shared Function Execute(value As UInteger) As String
            Return CStr(value)
        End Function
    End Class
    Friend NotInheritable Class InstanceHolder133
        Public Shared Function Execute(comm As FEIG.CPRComm, mode As FEIG.ISOMode, id As ULong, firstBlock As Byte, count As Byte, ByRef data As Byte(), ByRef security As Byte()) As Boolean
            Return comm.ReadBlocks(mode, id, firstBlock, count, data, security)
        End Function
        Public Shared Function Invoke(comm As FEIG.CPRComm, mode As FEIG.ISOMode, id As ULong, firstBlock As Byte, count As Byte, ByRef data As Byte(), ByRef security As Byte()) As Boolean
            Return comm.ReadBlocks(mode, id, firstBlock, count, data, security)
        End Function
        Public Shared Function InvokeInstance(comm As FEIG.CPRComm, mode As FEIG.ISOMode, id As ULong, firstBlock As Byte, count As Byte, ByRef data As Byte(), ByRef security As Byte()) As Boolean
            Return comm.ReadBlocks(mode, id, firstBlock, count, data, security)
        End Function
    End Class
    Friend NotInheritable Class InstanceHolder138
        Public Shared Sub Invoke(row As LabelsDBDataSet.LogTableRow, value As String)
            row.RunType = value
        End Sub
    End Class
    Friend NotInheritable Class InstanceHolder141
        Public Shared Sub Invoke(item As ToolStripMenuItem, value As Boolean)
            item.Enabled = value
        End Sub
    End Class
    Friend NotInheritable Class InstanceHolder142
        Public Shared Function Run(str0 As String, str1 As String) As String
            Return String.Concat(str0, str1)
        End Function
    End Class
    Friend NotInheritable Class InstanceHolder150
        Public Shared Function Execute(comm As FEIG.CPRComm, mode As FEIG.ISOMode, id As ULong, block As Byte, lockOption As Byte) As Boolean
            Return comm.LockBlock(mode, id, block, lockOption)
        End Function
        Public Shared Function Invoke(comm As FEIG.CPRComm, mode As FEIG.ISOMode, id As ULong, block As Byte, lockOption As Byte) As Boolean
            Return comm.LockBlock(mode, id, block, lockOption)
        End Function
        Public Shared Function InvokeInstance(comm As FEIG.CPRComm, mode As FEIG.ISOMode, id As ULong, block As Byte, lockOption As Byte) As Boolean
            Return comm.LockBlock(mode, id, block, lockOption)
        End Function
    End Class
End Namespace
