Option Strict Off
Option Explicit On

Partial Public Class LabelsDBDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class LogTableDataTable
        Inherits Global.System.Data.TypedTableBase(Of LogTableRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function AddLogTableRow(ByVal ProfileName As String, ByVal RunType As String, ByVal RunName As String, ByVal Passed As Integer, ByVal Failed As Integer, ByVal LogStamp As Date, ByVal PFailed As Decimal, ByVal RunTime As String) As LogTableRow
            Dim rowLogTableRow As LogTableRow = CType(Me.NewRow,LogTableRow)
            Dim columnValuesArray() As Object = New Object() {Nothing, ProfileName, RunType, RunName, Passed, Failed, LogStamp, PFailed, RunTime}
            rowLogTableRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowLogTableRow)
            Return rowLogTableRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function AddLogTableRow(ByVal ProfileName As String, ByVal RunType As String, ByVal RunName As String, ByVal Passed As Integer, ByVal Failed As Integer, ByVal LogStamp As Date, ByVal RunTime As String) As LogTableRow
            Dim rowLogTableRow As LogTableRow = CType(Me.NewRow,LogTableRow)
            Dim columnValuesArray() As Object = New Object() {Nothing, ProfileName, RunType, RunName, Passed, Failed, LogStamp, Nothing, RunTime}
            rowLogTableRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowLogTableRow)
            Return rowLogTableRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function FindByrecID(ByVal recID As Integer) As LogTableRow
            Return CType(Me.Rows.Find(New Object() {recID}),LogTableRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As LogTableDataTable = CType(MyBase.Clone,LogTableDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New LogTableDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnrecID = MyBase.Columns("recID")
            Me.columnProfileName = MyBase.Columns("ProfileName")
            Me.columnRunType = MyBase.Columns("RunType")
            Me.columnRunName = MyBase.Columns("RunName")
            Me.columnPassed = MyBase.Columns("Passed")
            Me.columnFailed = MyBase.Columns("Failed")
            Me.columnLogStamp = MyBase.Columns("LogStamp")
            Me.columnPFailed = MyBase.Columns("PFailed")
            Me.columnRunTime = MyBase.Columns("RunTime")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitializeColumns()
            Me.columnrecID = New Global.System.Data.DataColumn("recID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnrecID)
            Me.columnProfileName = New Global.System.Data.DataColumn("ProfileName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnProfileName)
            Me.columnRunType = New Global.System.Data.DataColumn("RunType", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRunType)
            Me.columnRunName = New Global.System.Data.DataColumn("RunName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRunName)
            Me.columnPassed = New Global.System.Data.DataColumn("Passed", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPassed)
            Me.columnFailed = New Global.System.Data.DataColumn("Failed", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFailed)
            Me.columnLogStamp = New Global.System.Data.DataColumn("LogStamp", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLogStamp)
            Me.columnPFailed = New Global.System.Data.DataColumn("PFailed", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPFailed)
            Me.columnRunTime = New Global.System.Data.DataColumn("RunTime", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRunTime)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnrecID}, true))
            Me.columnrecID.AutoIncrement = true
            Me.columnrecID.AllowDBNull = false
            Me.columnrecID.ReadOnly = true
            Me.columnrecID.Unique = true
            Me.columnProfileName.AllowDBNull = false
            Me.columnProfileName.MaxLength = 255
            Me.columnRunType.AllowDBNull = false
            Me.columnRunType.MaxLength = 255
            Me.columnRunName.AllowDBNull = false
            Me.columnRunName.MaxLength = 255
            Me.columnPassed.AllowDBNull = false
            Me.columnFailed.AllowDBNull = false
            Me.columnLogStamp.AllowDBNull = false
            Me.columnPFailed.ReadOnly = true
            Me.columnRunTime.MaxLength = 255
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function NewLogTableRow() As LogTableRow
            Return CType(Me.NewRow,LogTableRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New LogTableRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(LogTableRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub SetTableNamespace()
            Me.PFailedColumn.Expression = "IIF((Passed + Failed) = 0, 0, Failed * 100.0 / (Passed + Failed))"
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent LogTableRowChanged(Me, New LogTableRowChangeEvent(CType(e.Row,LogTableRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent LogTableRowChanging(Me, New LogTableRowChangeEvent(CType(e.Row,LogTableRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent LogTableRowDeleted(Me, New LogTableRowChangeEvent(CType(e.Row,LogTableRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent LogTableRowDeleting(Me, New LogTableRowChangeEvent(CType(e.Row,LogTableRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub RemoveLogTableRow(ByVal row As LogTableRow)
            Me.Rows.Remove(row)
        End Sub
        
    End Class
    
End Class
