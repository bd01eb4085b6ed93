Option Strict Off
Option Explicit On

Namespace LabelsDBDataSetTableAdapters
    
    Partial Public Class ProfilesTableAdapter
        Inherits Global.System.ComponentModel.Component
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitConnection()
            Me._connection = New Global.System.Data.SqlClient.SqlConnection()
            Me._connection.ConnectionString = Global.LabelInitializer.My.MySettings.Default.LabelsDBConnectionString
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitCommands()
            Me._commandArray = New Global.System.Data.SqlClient.SqlCommand(29) {}
            Me._commandArray(28) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandArray(28).Connection = Me.Connection
            Me._commandArray(28).CommandText = "SELECT CAST(@@IDENTITY AS INT)"
            Me._commandArray(28).CommandType = Global.System.Data.CommandType.Text
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, true)>  _
        Public Overloads Overridable Function Fill(ByVal dataTable As LabelsDBDataSet.ProfilesDataTable) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], true)>  _
        Public Overloads Overridable Function GetData() As LabelsDBDataSet.ProfilesDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(1)
            Dim dataTable As LabelsDBDataSet.ProfilesDataTable = New LabelsDBDataSet.ProfilesDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataTable As LabelsDBDataSet.ProfilesDataTable) As Integer
            Return Me.Adapter.Update(dataTable)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataSet As LabelsDBDataSet) As Integer
            Return Me.Adapter.Update(dataSet, "Profiles")
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataRow As Global.System.Data.DataRow) As Integer
            Return Me.Adapter.Update(New Global.System.Data.DataRow() {dataRow})
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataRows() As Global.System.Data.DataRow) As Integer
            Return Me.Adapter.Update(dataRows)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Delete, true)>  _
        Public Overloads Overridable Function Delete(ByVal Original_ProfileID As Integer, ByVal Original_ProfileName As String, ByVal Original_ProfileDescription As String, ByVal Original_TagType As String, ByVal Original_LabelLength As Integer, ByVal Original_LabelSpeed As Integer, ByVal Original_LabelStop As Integer, ByVal Original_ScanRetries As Integer, ByVal Original_ScanTimeOut As Integer, ByVal Original_ReadPower As Integer, ByVal Original_ReadOnlyProfile As Boolean, ByVal Original_ProfileOptions As String, ByVal Original_ConstantBytes As Integer, ByVal Original_DataLength As Integer, ByVal Original_LockBlocks As String, ByVal Original_BlockData As String) As Integer
            Me.Adapter.DeleteCommand.Parameters(0).Value = CType(Original_ProfileID,Integer)
            If (Original_ProfileName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_ProfileName")
            Else
                Me.Adapter.DeleteCommand.Parameters(1).Value = CType(Original_ProfileName,String)
            End If
            If (Original_ProfileDescription Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(2).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(3).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(2).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(3).Value = CType(Original_ProfileDescription,String)
            End If
            If (Original_TagType Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_TagType")
            Else
                Me.Adapter.DeleteCommand.Parameters(4).Value = CType(Original_TagType,String)
            End If
            Me.Adapter.DeleteCommand.Parameters(5).Value = CType(Original_LabelLength,Integer)
            Me.Adapter.DeleteCommand.Parameters(6).Value = CType(Original_LabelSpeed,Integer)
            Me.Adapter.DeleteCommand.Parameters(7).Value = CType(Original_LabelStop,Integer)
            Me.Adapter.DeleteCommand.Parameters(8).Value = CType(Original_ScanRetries,Integer)
            Me.Adapter.DeleteCommand.Parameters(9).Value = CType(Original_ScanTimeOut,Integer)
            Me.Adapter.DeleteCommand.Parameters(10).Value = CType(Original_ReadPower,Integer)
            Me.Adapter.DeleteCommand.Parameters(11).Value = CType(Original_ReadOnlyProfile,Boolean)
            If (Original_ProfileOptions Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(12).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(13).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(12).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(13).Value = CType(Original_ProfileOptions,String)
            End If
            Me.Adapter.DeleteCommand.Parameters(14).Value = CType(Original_ConstantBytes,Integer)
            Me.Adapter.DeleteCommand.Parameters(15).Value = CType(Original_DataLength,Integer)
            If (Original_LockBlocks Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(16).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(17).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(16).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(17).Value = CType(Original_LockBlocks,String)
            End If
            If (Original_BlockData Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_BlockData")
            Else
                Me.Adapter.DeleteCommand.Parameters(18).Value = CType(Original_BlockData,String)
            End If
            Dim previousConnectionState As Global.System.Data.ConnectionState = Me.Adapter.DeleteCommand.Connection.State
            If ((Me.Adapter.DeleteCommand.Connection.State And Global.System.Data.ConnectionState.Open)  _
                        <> Global.System.Data.ConnectionState.Open) Then
                Me.Adapter.DeleteCommand.Connection.Open
            End If
            Try 
                Dim returnValue As Integer = Me.Adapter.DeleteCommand.ExecuteNonQuery
                Return returnValue
            Finally
                If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                    Me.Adapter.DeleteCommand.Connection.Close
                End If
            End Try
        End Function
    End Class
    
End Namespace
