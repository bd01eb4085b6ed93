Option Strict Off
Option Explicit On

Partial Public Class LabelsDBDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class ProfilesDataTable
        Inherits Global.System.Data.TypedTableBase(Of ProfilesRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitializeColumns()
            Me.columnProfileID = MyBase.Columns("ProfileID")
            Me.columnProfileName = MyBase.Columns("ProfileName")
            Me.columnProfileDescription = MyBase.Columns("ProfileDescription")
            Me.columnTagType = MyBase.Columns("TagType")
            Me.columnLabelLength = MyBase.Columns("LabelLength")
            Me.columnLabelSpeed = MyBase.Columns("LabelSpeed")
            Me.columnLabelStop = MyBase.Columns("LabelStop")
            Me.columnScanRetries = MyBase.Columns("ScanRetries")
            Me.columnScanTimeOut = MyBase.Columns("ScanTimeOut")
            Me.columnReadPower = MyBase.Columns("ReadPower")
            Me.columnReadOnlyProfile = MyBase.Columns("ReadOnlyProfile")
            Me.columnProfileOptions = MyBase.Columns("ProfileOptions")
            Me.columnConstantBytes = MyBase.Columns("ConstantBytes")
            Me.columnDataLength = MyBase.Columns("DataLength")
            Me.columnLockBlocks = MyBase.Columns("LockBlocks")
            Me.columnBlockData = MyBase.Columns("BlockData")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub ConfigureColumns()
            Me.columnProfileID = New Global.System.Data.DataColumn("ProfileID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnProfileID)
            Me.columnProfileName = New Global.System.Data.DataColumn("ProfileName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnProfileName)
            Me.columnProfileDescription = New Global.System.Data.DataColumn("ProfileDescription", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnProfileDescription)
            Me.columnTagType = New Global.System.Data.DataColumn("TagType", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTagType)
            Me.columnLabelLength = New Global.System.Data.DataColumn("LabelLength", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLabelLength)
            Me.columnLabelSpeed = New Global.System.Data.DataColumn("LabelSpeed", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLabelSpeed)
            Me.columnLabelStop = New Global.System.Data.DataColumn("LabelStop", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLabelStop)
            Me.columnScanRetries = New Global.System.Data.DataColumn("ScanRetries", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnScanRetries)
            Me.columnScanTimeOut = New Global.System.Data.DataColumn("ScanTimeOut", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnScanTimeOut)
            Me.columnReadPower = New Global.System.Data.DataColumn("ReadPower", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnReadPower)
            Me.columnReadOnlyProfile = New Global.System.Data.DataColumn("ReadOnlyProfile", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnReadOnlyProfile)
            Me.columnProfileOptions = New Global.System.Data.DataColumn("ProfileOptions", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnProfileOptions)
            Me.columnConstantBytes = New Global.System.Data.DataColumn("ConstantBytes", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnConstantBytes)
            Me.columnDataLength = New Global.System.Data.DataColumn("DataLength", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDataLength)
            Me.columnLockBlocks = New Global.System.Data.DataColumn("LockBlocks", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLockBlocks)
            Me.columnBlockData = New Global.System.Data.DataColumn("BlockData", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBlockData)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnProfileID}, true))
            Me.columnProfileID.AutoIncrement = true
            Me.columnProfileID.AllowDBNull = false
            Me.columnProfileID.ReadOnly = true
            Me.columnProfileID.Unique = true
            Me.columnProfileName.AllowDBNull = false
            Me.columnProfileName.MaxLength = 255
            Me.columnProfileDescription.MaxLength = 255
            Me.columnTagType.AllowDBNull = false
            Me.columnTagType.MaxLength = 255
            Me.columnLabelLength.AllowDBNull = false
            Me.columnLabelSpeed.AllowDBNull = false
            Me.columnLabelStop.AllowDBNull = false
            Me.columnScanRetries.AllowDBNull = false
            Me.columnScanTimeOut.AllowDBNull = false
            Me.columnReadPower.AllowDBNull = false
            Me.columnReadPower.DefaultValue = CType(0,Integer)
            Me.columnReadOnlyProfile.AllowDBNull = false
            Me.columnReadOnlyProfile.DefaultValue = CType(false,Boolean)
            Me.columnProfileOptions.MaxLength = 255
            Me.columnConstantBytes.AllowDBNull = false
            Me.columnConstantBytes.DefaultValue = CType(0,Integer)
            Me.columnDataLength.AllowDBNull = false
            Me.columnDataLength.DefaultValue = CType(0,Integer)
            Me.columnLockBlocks.MaxLength = 255
            Me.columnBlockData.AllowDBNull = false
            Me.columnBlockData.MaxLength = 255
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function NewProfilesRow() As ProfilesRow
            Return CType(Me.NewRow,ProfilesRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ProfilesRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(ProfilesRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.ProfilesRowChangedEvent) Is Nothing) Then
                RaiseEvent ProfilesRowChanged(Me, New ProfilesRowChangeEvent(CType(e.Row,ProfilesRow), e.Action))
            End If
        End Sub
        
    End Class
    
End Class
