Imports LabelInitializer
Imports FEIG = NorthernApex.RFID.FEIG
Imports TM = NorthernApex.RFID.ThingMagic

Namespace Global.Singletons
    Friend NotInheritable Class Holder001
        Public Shared Sub Invoke(c As Control)
            c.Show()
        End Sub
        Public Shared Sub InvokeOn(c As Control)
            c.Show()
        End Sub
        Public Shared Sub Run(c As Control)
            c.Show()
        End Sub
    End Class
    Friend NotInheritable Class Holder007
        Public Shared Sub Invoke(tip As ToolTip, c As Control, caption As String)
            tip.SetToolTip(c, caption)
        End Sub
    End Class
    Friend NotInheritable Class Holder009
        Public Shared Function Invoke() As Color
            Return Color.LimeGreen
        End Function
    End Class
    Friend NotInheritable Class Holder015
        Public Shared Function [Call](value As Byte, format As String) As String
            Return value.ToString(format)
        End Function
    End Class
    Friend NotInheritable Class Holder018
        Public Shared Function Invoke(validator As NorthernApex.Windows.Forms.FormValidator, c As Control) As Boolean
            Return validator.Validate(c)
        End Function
    End Class
    Friend NotInheritable Class Holder019
        Public Shared Function Invoke(table As LabelsDBDataSet.ProfilesDataTable) As Integer
            Return table.Count
        End Function
    End Class
    Friend NotInheritable Class Holder022
        Public Shared Function Execute(items As ListBox.ObjectCollection, item As Object) As Integer
            Return items.Add(item)
        End Function
    End Class
    Friend NotInheritable Class Holder024
        Public Shared Function Invoke(row As LabelsDBDataSet.ProfilesRow) As ProfileRecord
            Return New ProfileRecord(row)
        End Function
    End Class
    Friend NotInheritable Class Holder026
        Public Shared Function Invoke(data As TagData) As UShort()
            Return data.DataAsUnt16Array
        End Function
    End Class
    Friend NotInheritable Class Holder038
        Public Shared Function [Call](expression As Object) As Boolean
            Return IsNumeric(expression)
        End Function
        Public Shared Function Invoke(expression As Object) As Boolean
            Return IsNumeric(expression)
        End Function
    End Class
    Friend NotInheritable Class Holder042
        Public Shared Function Execute(comm As FEIG.CPRComm, mode As FEIG.ISOMode, id As ULong, firstBlock As Byte, count As Integer, blockSize As Integer, data As Byte()) As Boolean
            Return comm.WriteBlocks(mode, id, firstBlock, count, blockSize, data)
        End Function
        Public Shared Function Invoke(comm As FEIG.CPRComm, mode As FEIG.ISOMode, id As ULong, firstBlock As Byte, count As Integer, blockSize As Integer, data As Byte()) As Boolean
            Return comm.WriteBlocks(mode, id, firstBlock, count, blockSize, data)
        End Function
        Public Shared Function InvokeInstance(comm As FEIG.CPRComm, mode As FEIG.ISOMode, id As ULong, firstBlock As Byte, count As Integer, blockSize As Integer, data As Byte()) As Boolean
            Return comm.WriteBlocks(mode, id, firstBlock, count, blockSize, data)
        End Function
    End Class
    Friend NotInheritable Class Holder043
        Public Shared Function Invoke(data As TagDataHF) As String
            Return data.DataStr
        End Function
    End Class
    Friend NotInheritable Class Holder044
        Public Shared Sub Invoke(box As TextBox, value As String)
            box.Text = value
        End Sub
    End Class
    Friend NotInheritable Class Holder048
        Public Shared Function [Call](hex As String) As Byte()
            Return NorthernApex.Utility.ArrayEx.HexToBytes(hex)
        End Function
        Public Shared Function Invoke(hex As String) As Byte()
            Return NorthernApex.Utility.ArrayEx.HexToBytes(hex)
        End Function
    End Class
    Friend NotInheritable Class Holder054
        Public Shared Function Invoke(value As String) As Boolean
            Return String.IsNullOrEmpty(value)
        End Function
    End Class
    Friend NotInheritable Class Holder055
        Public Shared Function Invoke(options As String) As UHFGen2Options
            Return UHFGen2Options.ParseUHFGen2Options(options)
        End Function
    End Class
    Friend NotInheritable Class Holder056
        Public Shared Sub Invoke(row As LabelsDBDataSet.LogTableRow, value As Integer)
            row.Failed = value
        End Sub
    End Class
    Friend NotInheritable Class Holder066
        Public Shared Function Run() As Date
            Return Date.Now
        End Function
    End Class
    Friend NotInheritable Class Holder068
        Public Shared Function Execute(comm As TM.MercuryComm, region As TM.RegionCodes) As Boolean
            Return comm.SetRegion(region)
        End Function
    End Class
    Friend NotInheritable Class Holder071
        Public Shared Function Invoke(row As LabelsDBDataSet.ProfilesRow) As Boolean
            Return row.IsProfileOptionsNull()
        End Function
        Public Shared Function InvokeOn(row As LabelsDBDataSet.ProfilesRow) As Boolean
            Return row.IsProfileOptionsNull()
        End Function
        Public Shared Function Run(row As LabelsDBDataSet.ProfilesRow) As Boolean
            Return row.IsProfileOptionsNull()
        End Function
    End Class
    Friend NotInheritable Class Holder072
        Public Shared Function Execute(str0 As String, str1 As String) As String
            Return String.Concat(str0, str1)
        End Function
        Public Shared Function Invoke(str0 As String, str1 As String) As String
            Return String.Concat(str0, str1)
        End Function
        Public Shared Function Run(str0 As String, str1 As String) As String
            Return String.Concat(str0, str1)
        End Function
    End Class
    Friend NotInheritable Class Holder074
        Public Shared Function Invoke(sw As Stopwatch) As Long
            Return sw.ElapsedMilliseconds
        End Function
    End Class
    Friend NotInheritable Class Holder077
        Public Shared Sub Invoke(items As ListBox.ObjectCollection, index As Integer, item As Object)
            items.Insert(index, item)
        End Sub
        Public Shared Sub Run(items As ListBox.ObjectCollection, index As Integer, item As Object)
            items.Insert(index, item)
        End Sub
    End Class
    Friend NotInheritable Class Holder081
        Public Shared Function Invoke(c As Control) As Boolean
            Return c.Focus()
        End Function
        Public Shared Function InvokeOn(c As Control) As Boolean
            Return c.Focus()
        End Function
        Public Shared Function Run(c As Control) As Boolean
            Return c.Focus()
        End Function
    End Class
    Friend NotInheritable Class Holder084
        Public Shared Sub Apply(c As Control, value As Image)
            c.BackgroundImage = value
        End Sub
    End Class
    Friend NotInheritable Class Holder0853
        Public Shared Function InvokeOn(s As Global.LabelInitializer.My.MySettings) As Boolean
            Return s.UsePLC
        End Function
    End Class
    Friend NotInheritable Class Holder086
        Public Shared Function Execute(value As Decimal) As Integer
            Return CInt(value)
        End Function
    End Class
    Friend NotInheritable Class Holder088
        Public Shared Function Invoke(ds As LabelsDBDataSet) As LabelsDBDataSet.ProfilesDataTable
            Return ds.Profiles
        End Function
    End Class
    Friend NotInheritable Class Holder089
        Public Shared Function Invoke(row As LabelsDBDataSet.ProfilesRow) As String
            Return row.TagType
        End Function
        Public Shared Function InvokeOn(row As LabelsDBDataSet.ProfilesRow) As String
            Return row.TagType
        End Function
    End Class
    Friend NotInheritable Class Holder092
        Public Shared Function Invoke(data As TagData) As String
            Return data.DataStr
        End Function
    End Class
    Friend NotInheritable Class Holder097
        Public Shared Sub Invoke(box As TextBox, value As CharacterCasing)
            box.CharacterCasing = value
        End Sub
    End Class
    Friend NotInheritable Class Holder099
        Public Shared Function Invoke(enc As System.Text.Encoding, s As String) As Byte()
            Return enc.GetBytes(s)
        End Function
    End Class
    Friend NotInheritable Class Holder102
        Public Shared Sub Execute(d As RSIDevice, value As Integer)
            d.SetLabelSpeed(value)
        End Sub
    End Class
    Friend NotInheritable Class Holder103
        Public Shared Function Invoke(adapter As LabelsDBDataSetTableAdapters.LogTableTableAdapter, table As LabelsDBDataSet.LogTableDataTable) As Integer
            Return adapter.Update(table)
        End Function
    End Class
    Friend NotInheritable Class Holder107
        Public Shared Function Execute(comm As FEIG.CPRComm, id As ULong, firstBlock As Byte, wordCount As Integer, words As UInteger(), maxBlocksPerCall As Integer) As Boolean
            Return comm.WriteWords(id, firstBlock, wordCount, words, maxBlocksPerCall)
        End Function
        Public Shared Function InvokeInstance(comm As FEIG.CPRComm, id As ULong, firstBlock As Byte, wordCount As Integer, words As UInteger(), maxBlocksPerCall As Integer) As Boolean
            Return comm.WriteWords(id, firstBlock, wordCount, words, maxBlocksPerCall)
        End Function
    End Class
    Friend NotInheritable Class Holder110
        Public Shared Sub Invoke(box As TextBoxBase, value As Integer)
            box.MaxLength = value
        End Sub
    End Class
    Friend NotInheritable Class Holder113
        Public Shared Function Execute(list As ListBox) As ListBox.ObjectCollection
            Return list.Items
        End Function
        Public Shared Function Invoke(list As ListBox) As ListBox.ObjectCollection
            Return list.Items
        End Function
        Public Shared Function InvokeOn(list As ListBox) As ListBox.ObjectCollection
            Return list.Items
        End Function
        Public Shared Function Run(list As ListBox) As ListBox.ObjectCollection
            Return list.Items
        End Function
    End Class
    Friend NotInheritable Class Holder121
        Public Shared Sub Invoke(button As ButtonBase, value As String)
            button.Text = value
        End Sub
        Public Shared Sub InvokeOn(button As ButtonBase, value As String)
            button.Text = value
        End Sub
        Public Shared Sub Run(button As ButtonBase, value As String)
            button.Text = value
        End Sub
    End Class
    Friend NotInheritable Class Holder126
        Public Shared Function Invoke(db As DBManager, profileName As String, tagId As String) As Boolean
            Return db.IsTagEncoded(profileName, tagId)
        End Function
    End Class
    Friend NotInheritable Class Holder131
        Public Shared Function Invoke(s As String, separator As Char()) As String()
            Return s.Split(separator)
        End Function
        Public Shared Function InvokeOn(s As String, separator As Char()) As String()
            Return s.Split(separator)
        End Function
        Public Shared Function Run(s As String, separator As Char()) As String()
            Return s.Split(separator)
        End Function
    End Class
    Friend NotInheritable Class Holder145
        Public Shared Sub Invoke(row As LabelsDBDataSet.LogTableRow, value As Integer)
            row.Passed = value
        End Sub
    End Class
    Friend NotInheritable Class Holder147
        Public Shared Sub Execute(cam As Cognex.InSight.CvsInSight, host As String, userName As String, password As String, forceConnect As Boolean, connectAsync As Boolean)
            cam.Connect(host, userName, password, forceConnect, connectAsync)
        End Sub
    End Class
End Namespace
