Namespace LabelsDBDataSetTableAdapters
    
    Partial Public Class ProfilesTableAdapter
        Inherits Global.System.ComponentModel.Component
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Insert, true)>  _
        Public Overloads Overridable Function Insert( _
                    ByVal ProfileName As String,  _
                    ByVal ProfileDescription As String,  _
                    ByVal TagType As String,  _
                    ByVal LabelLength As Integer,  _
                    ByVal LabelSpeed As Integer,  _
                    ByVal LabelStop As Integer,  _
                    ByVal ScanRetries As Integer,  _
                    ByVal ScanTimeOut As Integer,  _
                    ByVal ReadPower As Integer,  _
                    ByVal ReadOnlyProfile As Boolean,  _
                    ByVal ProfileOptions As String,  _
                    ByVal ConstantBytes As Integer,  _
                    ByVal DataLength As Integer,  _
                    ByVal LockBlocks As String,  _
                    ByVal BlockData As String) As Integer
            If (ProfileName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("ProfileName")
            Else
                Me.Adapter.InsertCommand.Parameters(0).Value = CType(ProfileName,String)
            End If
            If (ProfileDescription Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(1).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(1).Value = CType(ProfileDescription,String)
            End If
            If (TagType Is Nothing) Then
                Throw New Global.System.ArgumentNullException("TagType")
            Else
                Me.Adapter.InsertCommand.Parameters(2).Value = CType(TagType,String)
            End If
            Me.Adapter.InsertCommand.Parameters(3).Value = CType(LabelLength,Integer)
            Me.Adapter.InsertCommand.Parameters(4).Value = CType(LabelSpeed,Integer)
            Me.Adapter.InsertCommand.Parameters(5).Value = CType(LabelStop,Integer)
            Me.Adapter.InsertCommand.Parameters(6).Value = CType(ScanRetries,Integer)
            Me.Adapter.InsertCommand.Parameters(7).Value = CType(ScanTimeOut,Integer)
            Me.Adapter.InsertCommand.Parameters(8).Value = CType(ReadPower,Integer)
            Me.Adapter.InsertCommand.Parameters(9).Value = CType(ReadOnlyProfile,Boolean)
            If (ProfileOptions Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(10).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(10).Value = CType(ProfileOptions,String)
            End If
            Me.Adapter.InsertCommand.Parameters(11).Value = CType(ConstantBytes,Integer)
            Me.Adapter.InsertCommand.Parameters(12).Value = CType(DataLength,Integer)
            If (LockBlocks Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(13).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(13).Value = CType(LockBlocks,String)
            End If
            If (BlockData Is Nothing) Then
                Throw New Global.System.ArgumentNullException("BlockData")
            Else
                Me.Adapter.InsertCommand.Parameters(14).Value = CType(BlockData,String)
            End If
            Dim previousConnectionState As Global.System.Data.ConnectionState = Me.Adapter.InsertCommand.Connection.State
            If ((Me.Adapter.InsertCommand.Connection.State And Global.System.Data.ConnectionState.Open)  _
                        <> Global.System.Data.ConnectionState.Open) Then
                Me.Adapter.InsertCommand.Connection.Open
            End If
            Try 
                Dim returnValue As Integer = CType(Me.Adapter.InsertCommand.ExecuteNonQuery,Integer)
                Return returnValue
            Finally
                If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                    Me.Adapter.InsertCommand.Connection.Close
                End If
            End Try
        End Function
    End Class
    
End Namespace
