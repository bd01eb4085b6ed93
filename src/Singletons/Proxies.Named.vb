Imports LabelInitializer
Imports FEIG = NorthernApex.RFID.FEIG
Imports TM = NorthernApex.RFID.ThingMagic

Namespace Global.Singletons
    Friend NotInheritable Class AntennaSetter
        Public Shared Sub Execute(comm As TM.MercuryComm, tx As TM.Antennas, rx As TM.Antennas)
            comm.SetAntenna(tx, rx)
        End Sub
    End Class
    Friend NotInheritable Class Base64Encoder
        Public Shared Function Execute(t As FEIG.OBIDComm.ISOTransponderData) As String
            Return t.ToString()
        End Function
        Public Shared Function InvokeInstance(t As FEIG.OBIDComm.ISOTransponderData) As String
            Return t.ToString()
        End Function
    End Class
    Friend NotInheritable Class BlockWriter
        Public Shared Function Execute(comm As FEIG.CPRComm, id As ULong, firstBlock As Byte, wordCount As Byte, ByRef words As UInteger(), maxBlocksPerCall As Integer) As Boolean
            Return comm.ReadWords(id, firstBlock, wordCount, words, maxBlocksPerCall)
        End Function
        Public Shared Function InvokeInstance(comm As FEIG.CPRComm, id As ULong, firstBlock As Byte, wordCount As Byte, ByRef words As UInteger(), maxBlocksPerCall As Integer) As Boolean
            Return comm.ReadWords(id, firstBlock, wordCount, words, maxBlocksPerCall)
        End Function
    End Class
    Friend NotInheritable Class CameraFactory
        Public Shared Function Invoke() As Cognex.InSight.CvsInSight
            Return New Cognex.InSight.CvsInSight()
        End Function
    End Class
    Friend NotInheritable Class CaretPositioner
        Public Shared Sub Invoke(box As TextBoxBase, value As Integer)
            box.SelectionStart = value
        End Sub
    End Class
    Friend NotInheritable Class ComboIndexHolder
        Public Shared Sub Invoke(combo As ComboBox, index As Integer)
            combo.SelectedIndex = index
        End Sub
    End Class
    Friend NotInheritable Class ComboIndexSetter
        Public Shared Sub Invoke(combo As ComboBox, index As Integer)
            combo.SelectedIndex = index
        End Sub
    End Class
    Friend NotInheritable Class ComboItemFinder
        Public Shared Function Invoke(combo As ComboBox, text As String) As Integer
            Return combo.FindStringExact(text)
        End Function
    End Class
    Friend NotInheritable Class ConnectionCloser
        Public Shared Sub Invoke(db As DBManager)
            db.Close()
        End Sub
    End Class
    Friend NotInheritable Class ConnectionState2
        Public Shared Function Invoke(db As DBManager) As Boolean
            Return db.IsOpen()
        End Function
    End Class
    Friend NotInheritable Class ControlColorSetter
        Public Shared Sub Invoke(c As Control, value As Color)
            c.BackColor = value
        End Sub
    End Class
    Friend NotInheritable Class ControlTextSetter
        Public Shared Sub Invoke(item As ToolStripItem, value As String)
            item.Text = value
        End Sub
    End Class
    Friend NotInheritable Class DataSetAccessor
        Public Shared Function Invoke(ds As LabelsDBDataSet) As LabelsDBDataSet.LogTableDataTable
            Return ds.LogTable
        End Function
    End Class
    Friend NotInheritable Class FeigPortNameGetter
        Public Shared Function Execute(s As Global.LabelInitializer.My.MySettings) As String
            Return s.LR200ReaderPort
        End Function
    End Class
    Friend NotInheritable Class LogCodeSetter
        Public Shared Sub Invoke(row As LabelsDBDataSet.LogTableRow, value As String)
            row.RunName = value
        End Sub
    End Class
    Friend NotInheritable Class MathHelper
        Public Shared Function Execute(value As Double) As Double
            Return Math.Round(value)
        End Function
        Public Shared Function Invoke(value As Double) As Double
            Return Math.Round(value)
        End Function
    End Class
    Friend NotInheritable Class MessageFormatter
        Public Shared Function Run(format As String, args As Object()) As String
            Return String.Format(format, args)
        End Function
    End Class
    Friend NotInheritable Class ProfileDataReader
        Public Shared Function Run(row As LabelsDBDataSet.ProfilesRow) As String
            Return row.BlockData
        End Function
    End Class
    Friend NotInheritable Class ProfileTextHolder
        Public Shared Function Invoke(row As LabelsDBDataSet.ProfilesRow) As String
            Return row.BlockData
        End Function
    End Class
    Friend NotInheritable Class ProfileValueReader
        Public Shared Function InvokeOn(row As LabelsDBDataSet.ProfilesRow) As String
            Return row.BlockData
        End Function
    End Class
    Friend NotInheritable Class RowValueReader
        Public Shared Function Invoke(box As TextBox) As String
            Return box.Text
        End Function
        Public Shared Function InvokeOn(box As TextBox) As String
            Return box.Text
        End Function
        Public Shared Function Run(box As TextBox) As String
            Return box.Text
        End Function
    End Class
    Friend NotInheritable Class StopwatchFactory
        Public Shared Function Invoke() As Stopwatch
            Return New Stopwatch()
        End Function
    End Class
    Friend NotInheritable Class StringChecker
        Public Shared Function Invoke(value As String) As Boolean
            Return String.IsNullOrEmpty(value)
        End Function
        Public Shared Function Run(value As String) As Boolean
            Return String.IsNullOrEmpty(value)
        End Function
    End Class
    Friend NotInheritable Class SystemInfoReader
        Public Shared Function Execute(comm As FEIG.CPRComm, mode As FEIG.ISOMode, id As ULong, afi As Byte) As Boolean
            Return comm.WriteAFI(mode, id, afi)
        End Function
        Public Shared Function InvokeInstance(comm As FEIG.CPRComm, mode As FEIG.ISOMode, id As ULong, afi As Byte) As Boolean
            Return comm.WriteAFI(mode, id, afi)
        End Function
    End Class
End Namespace
