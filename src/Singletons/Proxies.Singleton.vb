Imports LabelInitializer
Imports FEIG = NorthernApex.RFID.FEIG
Imports TM = NorthernApex.RFID.ThingMagic

Namespace Global.Singletons
    Friend NotInheritable Class SingletonHolder003
        Public Shared Sub Invoke(c As Control)
            c.Hide()
        End Sub
    End Class
    Friend NotInheritable Class SingletonHolder008
        Public Shared Function Invoke() As Global.LabelInitializer.My.MySettings
            Return SettingsAccess.Settings
        End Function
    End Class
    Friend NotInheritable Class SingletonHolder0113
        Public Shared Function Invoke(value As Byte) As Byte?
            Return New Nullable(Of Byte)(value)
        End Function
    End Class
    Friend NotInheritable Class SingletonHolder0122
        Public Shared Function InvokeOn(row As LabelsDBDataSet.ProfilesRow) As String
            Return row.LockBlocks
        End Function
        Public Shared Function Run(row As LabelsDBDataSet.ProfilesRow) As String
            Return row.LockBlocks
        End Function
    End Class
    Friend NotInheritable Class SingletonHolder0133
        Public Shared Sub Invoke(items As ComboBox.ObjectCollection)
            items.Clear()
        End Sub
    End Class
    Friend NotInheritable Class SingletonHolder019
        Public Shared Sub Invoke(item As ToolStripButton, value As Boolean)
            item.Enabled = value
        End Sub
    End Class
    Friend NotInheritable Class SingletonHolder0192
        Public Shared Function Execute(value As Integer) As String
            Return value.ToString()
        End Function
        Public Shared Function Invoke(value As Integer) As String
            Return value.ToString()
        End Function
    End Class
    Friend NotInheritable Class SingletonHolder0193
        Public Shared Function Run(o As Object) As Object
            Return System.Runtime.CompilerServices.RuntimeHelpers.GetObjectValue(o)
        End Function
    End Class
    Friend NotInheritable Class SingletonHolder020
        Public Shared Function Execute(t As FEIG.OBIDComm.ISOTransponderData) As ULong
            Return t.ID
        End Function
        Public Shared Function Invoke(t As FEIG.OBIDComm.ISOTransponderData) As ULong
            Return t.ID
        End Function
        Public Shared Function InvokeInstance(t As FEIG.OBIDComm.ISOTransponderData) As ULong
            Return t.ID
        End Function
    End Class
    Friend NotInheritable Class SingletonHolder0213
        Public Shared Function Execute(format As String, arg0 As Object, arg1 As Object) As String
            Return String.Format(format, arg0, arg1)
        End Function
    End Class
    Friend NotInheritable Class SingletonHolder022
        Public Shared Function Invoke(c As ComboBox) As Integer
            Return c.SelectedIndex
        End Function
    End Class
    Friend NotInheritable Class SingletonHolder023
        Public Shared Function Invoke(tag As TM.C1G2.RFIDTag) As UShort()
            Return tag.EPC
        End Function
    End Class
    Friend NotInheritable Class SingletonHolder0243
        Public Shared Function Run(d As Date) As String
            Return d.ToLongTimeString()
        End Function
    End Class
    Friend NotInheritable Class SingletonHolder0273
        Public Shared Sub Execute(comm As FEIG.CPRComm)
            comm.Disconnect()
        End Sub
        Public Shared Sub Invoke(comm As FEIG.CPRComm)
            comm.Disconnect()
        End Sub
    End Class
    Friend NotInheritable Class SingletonHolder0282
        Public Shared Function Invoke(comm As TM.MercuryComm, ByRef tag As TM.C1G2.RFIDTag, timeoutMs As UShort) As Boolean
            Return comm.ReadTag(tag, timeoutMs)
        End Function
    End Class
    Friend NotInheritable Class SingletonHolder0283
        Public Shared Function Invoke(row As LabelsDBDataSet.ProfilesRow) As Integer
            Return row.DataLength
        End Function
        Public Shared Function InvokeOn(row As LabelsDBDataSet.ProfilesRow) As Integer
            Return row.DataLength
        End Function
    End Class
    Friend NotInheritable Class SingletonHolder0292
        Public Shared Function Invoke(tag As LORRATORTag) As LORRATORTag.RFID_CONST_TYPE
            Return tag.RFIDType
        End Function
    End Class
    Friend NotInheritable Class SingletonHolder0303
        Public Shared Function InvokeOn(row As LabelsDBDataSet.ProfilesRow) As Integer
            Return row.ScanTimeOut
        End Function
    End Class
    Friend NotInheritable Class SingletonHolder0313
        Public Shared Sub Invoke(r As RadioButton, value As Boolean)
            r.Checked = value
        End Sub
    End Class
    Friend NotInheritable Class SingletonHolder033
        Public Shared Function Execute(tag As LORRATORTag, tagId As Byte()) As Byte()
            Return tag.GetEncryptedDataBytes(tagId)
        End Function
        Public Shared Function InvokeInstance(tag As LORRATORTag, tagId As Byte()) As Byte()
            Return tag.GetEncryptedDataBytes(tagId)
        End Function
    End Class
    Friend NotInheritable Class SingletonHolder0333
        Public Shared Function Invoke(row As LabelsDBDataSet.ProfilesRow) As String
            Return row.ProfileOptions
        End Function
        Public Shared Function InvokeOn(row As LabelsDBDataSet.ProfilesRow) As String
            Return row.ProfileOptions
        End Function
        Public Shared Function Run(row As LabelsDBDataSet.ProfilesRow) As String
            Return row.ProfileOptions
        End Function
    End Class
    Friend NotInheritable Class SingletonHolder0342
        Public Shared Function Invoke(s As String, width As Integer, pad As Char) As String
            Return s.PadRight(width, pad)
        End Function
    End Class
    Friend NotInheritable Class SingletonHolder0352
        Public Shared Function Execute(comm As FEIG.CPRComm, mode As FEIG.ISOMode, id As ULong, ByRef info As FEIG.ISOSystemInfo) As Boolean
            Return comm.GetSystemInfo(mode, id, info)
        End Function
        Public Shared Function InvokeInstance(comm As FEIG.CPRComm, mode As FEIG.ISOMode, id As ULong, ByRef info As FEIG.ISOSystemInfo) As Boolean
            Return comm.GetSystemInfo(mode, id, info)
        End Function
    End Class
    Friend NotInheritable Class SingletonHolder036
        Public Shared Function Invoke(controls As Control.ControlCollection, key As String) As Control
            Return controls(key)
        End Function
    End Class
    Friend NotInheritable Class SingletonHolder0363
        Public Shared Function Invoke(r As RadioButton) As Boolean
            Return r.Checked
        End Function
    End Class
    Friend NotInheritable Class SingletonHolder037
        Public Shared Sub Invoke(n As NumericUpDown, value As Decimal)
            n.Value = value
        End Sub
    End Class
    Friend NotInheritable Class SingletonHolder039
        Public Shared Function Execute(a As Color, b As Color) As Boolean
            Return a = b
        End Function
    End Class
    Friend NotInheritable Class SingletonHolder0412
        Public Shared Function Execute(flag As Boolean) As NorthernApex.Utility.ByteWriter
            Return New NorthernApex.Utility.ByteWriter(flag)
        End Function
    End Class
    Friend NotInheritable Class SingletonHolder0423
        Public Shared Sub Invoke(c As Control)
            c.Refresh()
        End Sub
    End Class
    Friend NotInheritable Class SingletonHolder044
        Public Shared Function Invoke(enc As System.Text.Encoding, bytes As Byte()) As String
            Return enc.GetString(bytes)
        End Function
    End Class
    Friend NotInheritable Class SingletonHolder045
        Public Shared Function Execute(a As Color, b As Color) As Boolean
            Return a <> b
        End Function
    End Class
    Friend NotInheritable Class SingletonHolder0462
        Public Shared Function Execute(data As Byte()) As NorthernApex.Utility.ByteReader
            Return New NorthernApex.Utility.ByteReader(data)
        End Function
    End Class
    Friend NotInheritable Class SingletonHolder051
        Public Shared Function Execute(l As Label) As String
            Return l.Text
        End Function
    End Class
    Friend NotInheritable Class SingletonHolder052
        Public Shared Function Invoke() As LabelsDBDataSetTableAdapters.ProfilesTableAdapter
            Return New LabelsDBDataSetTableAdapters.ProfilesTableAdapter()
        End Function
    End Class
    Friend NotInheritable Class SingletonHolder0522
        Public Shared Sub Execute(d As RSIDevice, value As Integer)
            d.SetLabelStop(value)
        End Sub
    End Class
    Friend NotInheritable Class SingletonHolder0523
        Public Shared Sub Apply(lb As ListBox, value As Boolean)
            lb.HorizontalScrollbar = value
        End Sub
    End Class
    Friend NotInheritable Class SingletonHolder054
        Public Shared Function Execute(list As List(Of FEIG.OBIDComm.ISOTransponderData), index As Integer) As FEIG.OBIDComm.ISOTransponderData
            Return list(index)
        End Function
        Public Shared Function Invoke(list As List(Of FEIG.OBIDComm.ISOTransponderData), index As Integer) As FEIG.OBIDComm.ISOTransponderData
            Return list(index)
        End Function
        Public Shared Function InvokeInstance(list As List(Of FEIG.OBIDComm.ISOTransponderData), index As Integer) As FEIG.OBIDComm.ISOTransponderData
            Return list(index)
        End Function
    End Class
    Friend NotInheritable Class SingletonHolder0562
        Public Shared Function Invoke(data As String, pc As UShort) As TagData
            Return New TagData(data, pc)
        End Function
    End Class
    Friend NotInheritable Class SingletonHolder0603
        Public Shared Function Invoke(container As System.ComponentModel.IContainer) As System.Windows.Forms.Timer
            Return New System.Windows.Forms.Timer(container)
        End Function
    End Class
    Friend NotInheritable Class SingletonHolder0612
        Public Shared Function Invoke(n As NumericUpDown) As Decimal
            Return n.Value
        End Function
    End Class
    Friend NotInheritable Class SingletonHolder0632
        Public Shared Function Invoke(adapter As LabelsDBDataSetTableAdapters.ProfilesTableAdapter, table As LabelsDBDataSet.ProfilesDataTable) As Integer
            Return adapter.Fill(table)
        End Function
    End Class
    Friend NotInheritable Class SingletonHolder064
        Public Shared Function Run() As Object
            Return New Object()
        End Function
    End Class
    Friend NotInheritable Class SingletonHolder065
        Public Shared Sub Invoke(row As LabelsDBDataSet.ProfilesRow, value As Integer)
            row.DataLength = value
        End Sub
    End Class
    Friend NotInheritable Class SingletonHolder0663
        Public Shared Sub Invoke(l As Label, value As String)
            l.Text = value
        End Sub
        Public Shared Sub InvokeOn(l As Label, value As String)
            l.Text = value
        End Sub
        Public Shared Sub Run(l As Label, value As String)
            l.Text = value
        End Sub
    End Class
    Friend NotInheritable Class SingletonHolder0673
        Public Shared Function Execute(comm As TM.MercuryComm) As Boolean
            Return comm.IsConnected()
        End Function
        Public Shared Function Invoke(comm As TM.MercuryComm) As Boolean
            Return comm.IsConnected()
        End Function
    End Class
    Friend NotInheritable Class SingletonHolder0682
        Public Shared Sub Invoke(n As NumericUpDown, value As Decimal)
            n.Maximum = value
        End Sub
    End Class
    Friend NotInheritable Class SingletonHolder0683
        Public Shared Function InvokeOn(d As RSIDevice) As Integer
            Return d.LabelFeedTime
        End Function
        Public Shared Function Run(d As RSIDevice) As Integer
            Return d.LabelFeedTime
        End Function
    End Class
    Friend NotInheritable Class SingletonHolder071
        Public Shared Function Invoke(text As String, caption As String, buttons As MessageBoxButtons, icon As MessageBoxIcon) As DialogResult
            Return MessageBox.Show(text, caption, buttons, icon)
        End Function
        Public Shared Function Run(text As String, caption As String, buttons As MessageBoxButtons, icon As MessageBoxIcon) As DialogResult
            Return MessageBox.Show(text, caption, buttons, icon)
        End Function
    End Class
    Friend NotInheritable Class SingletonHolder073
        Public Shared Function InvokeOn(row As LabelsDBDataSet.ProfilesRow) As Integer
            Return row.ReadPower
        End Function
    End Class
    Friend NotInheritable Class SingletonHolder0732
        Public Shared Function Execute(s As String, ByRef result As UInteger) As Boolean
            Return UInteger.TryParse(s, result)
        End Function
    End Class
    Friend NotInheritable Class SingletonHolder075
        Public Shared Sub Execute(cam As Cognex.InSight.CvsInSight)
            cam.Disconnect()
        End Sub
        Public Shared Sub Invoke(cam As Cognex.InSight.CvsInSight)
            cam.Disconnect()
        End Sub
    End Class
    Friend NotInheritable Class SingletonHolder0753
        Public Shared Sub Invoke(row As LabelsDBDataSet.ProfilesRow, value As String)
            row.LockBlocks = value
        End Sub
    End Class
    Friend NotInheritable Class SingletonHolder0792
        Public Shared Sub Invoke(row As LabelsDBDataSet.ProfilesRow, value As Integer)
            row.ConstantBytes = value
        End Sub
    End Class
    Friend NotInheritable Class SingletonHolder0833
        Public Shared Function [Call](options As String) As LORRATORTag
            Return LORRATORTag.ParseOptions(options)
        End Function
        Public Shared Function Invoke(options As String) As LORRATORTag
            Return LORRATORTag.ParseOptions(options)
        End Function
    End Class
    Friend NotInheritable Class SingletonHolder0853
        Public Shared Function Run(s As Global.LabelInitializer.My.MySettings) As Boolean
            Return s.UsePLC
        End Function
    End Class
    Friend NotInheritable Class SingletonHolder0862
        Public Shared Function Invoke(data As String, isAscii As Boolean) As TagDataHF
            Return New TagDataHF(data, isAscii)
        End Function
    End Class
    Friend NotInheritable Class SingletonHolder0863
        Public Shared Sub InvokeOn(items As ListBox.ObjectCollection)
            items.Clear()
        End Sub
        Public Shared Sub Run(items As ListBox.ObjectCollection)
            items.Clear()
        End Sub
    End Class
    Friend NotInheritable Class SingletonHolder089
        Public Shared Function [Call](a As String, b As String, textCompare As Boolean) As Integer
            Return Microsoft.VisualBasic.CompilerServices.Operators.CompareString(a, b, textCompare)
        End Function
        Public Shared Function Execute(a As String, b As String, textCompare As Boolean) As Integer
            Return Microsoft.VisualBasic.CompilerServices.Operators.CompareString(a, b, textCompare)
        End Function
        Public Shared Function Invoke(a As String, b As String, textCompare As Boolean) As Integer
            Return Microsoft.VisualBasic.CompilerServices.Operators.CompareString(a, b, textCompare)
        End Function
        Public Shared Function Run(a As String, b As String, textCompare As Boolean) As Integer
            Return Microsoft.VisualBasic.CompilerServices.Operators.CompareString(a, b, textCompare)
        End Function
    End Class
    Friend NotInheritable Class SingletonHolder0893
        Public Shared Sub Execute(comm As TM.MercuryComm)
            comm.Close()
        End Sub
        Public Shared Sub Invoke(comm As TM.MercuryComm)
            comm.Close()
        End Sub
    End Class
    Friend NotInheritable Class SingletonHolder0953
        Public Shared Sub Invoke(t As TagData, value As String)
            t.DataStr = value
        End Sub
    End Class
    Friend NotInheritable Class SingletonHolder097
        Public Shared Sub Invoke(sw As Stopwatch)
            sw.Stop()
        End Sub
        Public Shared Sub InvokeOn(sw As Stopwatch)
            sw.Stop()
        End Sub
        Public Shared Sub Run(sw As Stopwatch)
            sw.Stop()
        End Sub
    End Class
    Friend NotInheritable Class SingletonHolder098
        Public Shared Function Execute(s As Global.LabelInitializer.My.MySettings) As Integer
            Return s.MaxBlocksPerWriteLR200
        End Function
        Public Shared Function InvokeInstance(s As Global.LabelInitializer.My.MySettings) As Integer
            Return s.MaxBlocksPerWriteLR200
        End Function
    End Class
    Friend NotInheritable Class SingletonHolder099
        Public Shared Function Execute(comm As FEIG.CPRComm, block As Byte, location As FEIG.CfgLocation, data As Byte()) As Boolean
            Return comm.WriteConfig(block, location, data)
        End Function
    End Class
    Friend NotInheritable Class SingletonHolder0993
        Public Shared Function Invoke(comm As FEIG.CPRComm, id As ULong) As Boolean
            Return comm.SelectTag(id)
        End Function
    End Class
    Friend NotInheritable Class SingletonHolder1003
        Public Shared Sub Apply(b As Button, value As Color)
            b.BackColor = value
        End Sub
    End Class
    Friend NotInheritable Class SingletonHolder101
        Public Shared Sub Run(f As Form)
            f.Close()
        End Sub
    End Class
    Friend NotInheritable Class SingletonHolder1022
        Public Shared Function Invoke(c As Control) As Color
            Return c.BackColor
        End Function
    End Class
    Friend NotInheritable Class SingletonHolder103
        Public Shared Function InvokeOn(row As LabelsDBDataSet.ProfilesRow) As Integer
            Return row.ScanRetries
        End Function
    End Class
    Friend NotInheritable Class SingletonHolder104
        Public Shared Sub Execute(source As Array, sourceIndex As Integer, destination As Array, destinationIndex As Integer, length As Integer)
            Array.Copy(source, sourceIndex, destination, destinationIndex, length)
        End Sub
    End Class
    Friend NotInheritable Class SingletonHolder107
        Public Shared Sub Execute(d As RSIDevice, value As Integer)
            d.SetLabelLength(value)
        End Sub
    End Class
    Friend NotInheritable Class SingletonHolder1073
        Public Shared Sub Execute(comm As TM.MercuryComm)
            comm.Reset()
        End Sub
    End Class
    Friend NotInheritable Class SingletonHolder108
        Public Shared Function Invoke(items As ComboBox.ObjectCollection, item As Object) As Integer
            Return items.Add(item)
        End Function
    End Class
    Friend NotInheritable Class SingletonHolder109
        Public Shared Sub Invoke(message As String)
            NorthernApex.Logger.Log(message)
        End Sub
    End Class
    Friend NotInheritable Class SingletonHolder110
        Public Shared Sub Invoke(row As LabelsDBDataSet.ProfilesRow, value As String)
            row.ProfileOptions = value
        End Sub
    End Class
    Friend NotInheritable Class SingletonHolder112
        Public Shared Function Invoke(c As ComboBox) As String
            Return c.Text
        End Function
    End Class
    Friend NotInheritable Class SingletonHolder113
        Public Shared Function Invoke(row As LabelsDBDataSet.ProfilesRow) As Integer
            Return row.ConstantBytes
        End Function
        Public Shared Function InvokeOn(row As LabelsDBDataSet.ProfilesRow) As Integer
            Return row.ConstantBytes
        End Function
    End Class
    Friend NotInheritable Class SingletonHolder1143
        Public Shared Function Execute(comm As TM.MercuryComm) As Boolean
            Return comm.BootFirmware()
        End Function
    End Class
    Friend NotInheritable Class SingletonHolder1152
        Public Shared Function Invoke(controls As Control.ControlCollection, index As Integer) As Control
            Return controls(index)
        End Function
    End Class
    Friend NotInheritable Class SingletonHolder1162
        Public Shared Function Execute(comm As FEIG.CPRComm) As Boolean
            Return comm.IsConnected()
        End Function
        Public Shared Function Invoke(comm As FEIG.CPRComm) As Boolean
            Return comm.IsConnected()
        End Function
    End Class
    Friend NotInheritable Class SingletonHolder1172
        Public Shared Function [Call](s As String) As Integer
            Return CInt(s)
        End Function
        Public Shared Function Execute(s As String) As Integer
            Return CInt(s)
        End Function
        Public Shared Function Invoke(s As String) As Integer
            Return CInt(s)
        End Function
    End Class
    Friend NotInheritable Class SingletonHolder1183
        Public Shared Sub Execute(comm As TM.MercuryComm, power As UShort)
            comm.SetReadPower(power)
        End Sub
    End Class
    Friend NotInheritable Class SingletonHolder119
        Public Shared Function Invoke(w As NorthernApex.Utility.ByteWriter) As Byte()
            Return w.Result
        End Function
    End Class
    Friend NotInheritable Class SingletonHolder120
        Public Shared Function Invoke() As TM.MercuryComm
            Return New TM.MercuryComm()
        End Function
    End Class
    Friend NotInheritable Class SingletonHolder1223
        Public Shared Function [Call](options As String) As Avedro
            Return Avedro.ParseOptions(options)
        End Function
        Public Shared Function Invoke(options As String) As Avedro
            Return Avedro.ParseOptions(options)
        End Function
    End Class
    Friend NotInheritable Class SingletonHolder1242
        Public Shared Function Execute() As Color
            Return SystemColors.Control
        End Function
        Public Shared Function Invoke() As Color
            Return SystemColors.Control
        End Function
    End Class
    Friend NotInheritable Class SingletonHolder1243
        Public Shared Sub Invoke(ms As Integer)
            System.Threading.Thread.Sleep(ms)
        End Sub
    End Class
    Friend NotInheritable Class SingletonHolder1292
        Public Shared Sub Invoke(row As LabelsDBDataSet.ProfilesRow, value As String)
            row.BlockData = value
        End Sub
    End Class
    Friend NotInheritable Class SingletonHolder130
        Public Shared Function Invoke(r As NorthernApex.Utility.ByteReader, count As Integer) As Byte()
            Return r.ReadBytes(count)
        End Function
    End Class
    Friend NotInheritable Class SingletonHolder1313
        Public Shared Function Invoke() As LabelsDBDataSet
            Return New LabelsDBDataSet()
        End Function
    End Class
    Friend NotInheritable Class SingletonHolder1322
        Public Shared Sub Apply(c As Control, value As Boolean)
            c.Visible = value
        End Sub
        Public Shared Sub Run(c As Control, value As Boolean)
            c.Visible = value
        End Sub
    End Class
    Friend NotInheritable Class SingletonHolder1332
        Public Shared Function Invoke(uid As ULong, country As UInteger, disposable As AvedroRfid.RfidTagDisposable.eTagDisposableType, treatment As AvedroRfid.RfidTagDisposable.eTagTreatmentType) As UInteger()
            Return AvedroRfid.RfidTagDisposable.BuildWords(uid, country, disposable, treatment)
        End Function
    End Class
    Friend NotInheritable Class SingletonHolder135
        Public Shared Function Execute(comm As TM.MercuryComm, protocol As TM.ProtocolValue, param As Byte, a As Byte?, b As Byte?) As Boolean
            Return comm.SetProtocolConfiguration(protocol, param, a, b)
        End Function
    End Class
    Friend NotInheritable Class SingletonHolder1362
        Public Shared Sub Invoke(c As Control)
            c.Refresh()
        End Sub
        Public Shared Sub InvokeOn(c As Control)
            c.Refresh()
        End Sub
        Public Shared Sub Run(c As Control)
            c.Refresh()
        End Sub
    End Class
    Friend NotInheritable Class SingletonHolder137
        Public Shared Sub InvokeOn(sw As Stopwatch)
            sw.Start()
        End Sub
        Public Shared Sub Run(sw As Stopwatch)
            sw.Start()
        End Sub
    End Class
    Friend NotInheritable Class SingletonHolder139
        Public Shared Function Run() As EventArgs
            Return New EventArgs()
        End Function
    End Class
    Friend NotInheritable Class SingletonHolder1392
        Public Shared Function Execute(comm As TM.MercuryComm, ms As UShort) As Boolean
            Return comm.SetReadTimeout(ms)
        End Function
    End Class
    Friend NotInheritable Class SingletonHolder1422
        Public Shared Function [Call](value As UInteger) As String
            Return CStr(value)
        End Function
    End Class
    Friend NotInheritable Class SingletonHolder143
        Public Shared Function Invoke(tag As LORRATORTag) As String
            Return tag.GetCSVString()
        End Function
    End Class
    Friend NotInheritable Class SingletonHolder1452
        Public Shared Function InvokeOn(d As RSIDevice) As Integer
            Return d.LabelLength
        End Function
        Public Shared Function Run(d As RSIDevice) As Integer
            Return d.LabelLength
        End Function
    End Class
    Friend NotInheritable Class SingletonHolder146
        Public Shared Sub Invoke(c As System.ComponentModel.Component)
            c.Dispose()
        End Sub
    End Class
    Friend NotInheritable Class SingletonHolder147
        Public Shared Sub Execute(cam As Cognex.InSight.CvsInSight)
            cam.Dispose()
        End Sub
        Public Shared Sub Invoke(cam As Cognex.InSight.CvsInSight)
            cam.Dispose()
        End Sub
    End Class
    Friend NotInheritable Class SingletonHolder1472
        Public Shared Function InvokeOn(row As LabelsDBDataSet.ProfilesRow) As Boolean
            Return row.IsLockBlocksNull()
        End Function
        Public Shared Function Run(row As LabelsDBDataSet.ProfilesRow) As Boolean
            Return row.IsLockBlocksNull()
        End Function
    End Class
    Friend NotInheritable Class SingletonHolder1473
        Public Shared Function Execute(value As Integer) As String
            Return CStr(value)
        End Function
    End Class
    Friend NotInheritable Class SingletonHolder1493
        Public Shared Function Invoke(message As String, opacity As Double) As frmWait
            Return New frmWait(message, opacity)
        End Function
    End Class
    Friend NotInheritable Class SingletonHolder151
        Public Shared Function Invoke() As Bitmap
            Return ImageResources.ApexBackground
        End Function
    End Class
End Namespace
