Option Strict Off
Option Explicit On

Namespace LabelsDBDataSetTableAdapters
    
    Partial Public Class ProfilesTableAdapter
        Inherits Global.System.ComponentModel.Component
        
        '''<summary>
        '''Update a row in the Profiles table.
        '''</summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Update, true)>  _
        Public Overridable Overloads Function Update(ByVal ProfileName As String, ByVal ProfileDescription As String, ByVal TagType As String, ByVal LabelLength As Integer, ByVal LabelSpeed As Integer, ByVal LabelStop As Integer, ByVal ScanRetries As Integer, ByVal ScanTimeOut As Integer, ByVal ReadPower As Integer, ByVal ReadOnlyProfile As Boolean, ByVal ProfileOptions As String, ByVal ConstantBytes As Integer, ByVal DataLength As Integer, ByVal LockBlocks As String, ByVal BlockData As String, ByVal Original_ProfileID As Integer, ByVal Original_ProfileName As String, ByVal Original_ProfileDescription As String, ByVal Original_TagType As String, ByVal Original_LabelLength As Integer, ByVal Original_LabelSpeed As Integer, ByVal Original_LabelStop As Integer, ByVal Original_ScanRetries As Integer, ByVal Original_ScanTimeOut As Integer, ByVal Original_ReadPower As Integer, ByVal Original_ReadOnlyProfile As Boolean, ByVal Original_ProfileOptions As String, ByVal Original_ConstantBytes As Integer, ByVal Original_DataLength As Integer, ByVal Original_LockBlocks As String, ByVal Original_BlockData As String, ByVal ProfileID As Integer) As Integer
            If (ProfileName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("ProfileName")
            Else
                Me.Adapter.UpdateCommand.Parameters(0).Value = CType(ProfileName,String)
            End If
            If (ProfileDescription Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(1).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(1).Value = CType(ProfileDescription,String)
            End If
            If (TagType Is Nothing) Then
                Throw New Global.System.ArgumentNullException("TagType")
            Else
                Me.Adapter.UpdateCommand.Parameters(2).Value = CType(TagType,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(3).Value = CType(LabelLength,Integer)
            Me.Adapter.UpdateCommand.Parameters(4).Value = CType(LabelSpeed,Integer)
            Me.Adapter.UpdateCommand.Parameters(5).Value = CType(LabelStop,Integer)
            Me.Adapter.UpdateCommand.Parameters(6).Value = CType(ScanRetries,Integer)
            Me.Adapter.UpdateCommand.Parameters(7).Value = CType(ScanTimeOut,Integer)
            Me.Adapter.UpdateCommand.Parameters(8).Value = CType(ReadPower,Integer)
            Me.Adapter.UpdateCommand.Parameters(9).Value = CType(ReadOnlyProfile,Boolean)
            If (ProfileOptions Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(10).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(10).Value = CType(ProfileOptions,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(11).Value = CType(ConstantBytes,Integer)
            Me.Adapter.UpdateCommand.Parameters(12).Value = CType(DataLength,Integer)
            If (LockBlocks Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(13).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(13).Value = CType(LockBlocks,String)
            End If
            If (BlockData Is Nothing) Then
                Throw New Global.System.ArgumentNullException("BlockData")
            Else
                Me.Adapter.UpdateCommand.Parameters(14).Value = CType(BlockData,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(15).Value = CType(Original_ProfileID,Integer)
            If (Original_ProfileName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_ProfileName")
            Else
                Me.Adapter.UpdateCommand.Parameters(16).Value = CType(Original_ProfileName,String)
            End If
            If (Original_ProfileDescription Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(17).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(18).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(17).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(18).Value = CType(Original_ProfileDescription,String)
            End If
            If (Original_TagType Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_TagType")
            Else
                Me.Adapter.UpdateCommand.Parameters(19).Value = CType(Original_TagType,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(20).Value = CType(Original_LabelLength,Integer)
            Me.Adapter.UpdateCommand.Parameters(21).Value = CType(Original_LabelSpeed,Integer)
            Me.Adapter.UpdateCommand.Parameters(22).Value = CType(Original_LabelStop,Integer)
            Me.Adapter.UpdateCommand.Parameters(23).Value = CType(Original_ScanRetries,Integer)
            Me.Adapter.UpdateCommand.Parameters(24).Value = CType(Original_ScanTimeOut,Integer)
            Me.Adapter.UpdateCommand.Parameters(25).Value = CType(Original_ReadPower,Integer)
            Me.Adapter.UpdateCommand.Parameters(26).Value = CType(Original_ReadOnlyProfile,Boolean)
            If (Original_ProfileOptions Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(27).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(28).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(27).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(28).Value = CType(Original_ProfileOptions,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(29).Value = CType(Original_ConstantBytes,Integer)
            Me.Adapter.UpdateCommand.Parameters(30).Value = CType(Original_DataLength,Integer)
            If (Original_LockBlocks Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(31).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(32).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(31).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(32).Value = CType(Original_LockBlocks,String)
            End If
            If (Original_BlockData Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_BlockData")
            Else
                Me.Adapter.UpdateCommand.Parameters(33).Value = CType(Original_BlockData,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(34).Value = CType(ProfileID,Integer)
            Dim previousConnectionState As Global.System.Data.ConnectionState = Me.Adapter.UpdateCommand.Connection.State
            If ((Me.Adapter.UpdateCommand.Connection.State And Global.System.Data.ConnectionState.Open)  _
                        <> Global.System.Data.ConnectionState.Open) Then
                Me.Adapter.UpdateCommand.Connection.Open
            End If
            Try 
                Dim returnValue As Integer = Me.Adapter.UpdateCommand.ExecuteNonQuery
                Return returnValue
            Finally
                If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                    Me.Adapter.UpdateCommand.Connection.Close
                End If
            End Try
        End Function
    End Class
    
End Namespace
