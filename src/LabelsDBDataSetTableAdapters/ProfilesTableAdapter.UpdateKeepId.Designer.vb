Option Strict Off
Option Explicit On

Namespace LabelsDBDataSetTableAdapters
    
    Partial Public Class ProfilesTableAdapter
        Inherits Global.System.ComponentModel.Component

        '''<summary>
        '''Update a row in the Profiles table using the given information.
        '''</summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Update, true)>  _
        Public Overloads Overridable Function Update(ByVal ProfileName As String, ByVal ProfileDescription As String, ByVal TagType As String, ByVal LabelLength As Integer, ByVal LabelSpeed As Integer, ByVal LabelStop As Integer, ByVal ScanRetries As Integer, ByVal ScanTimeOut As Integer, ByVal ReadPower As Integer, ByVal ReadOnlyProfile As Boolean, ByVal ProfileOptions As String, ByVal ConstantBytes As Integer, ByVal DataLength As Integer, ByVal LockBlocks As String, ByVal BlockData As String, ByVal Original_ProfileID As Integer, ByVal Original_ProfileName As String, ByVal Original_ProfileDescription As String, ByVal Original_TagType As String, ByVal Original_LabelLength As Integer, ByVal Original_LabelSpeed As Integer, ByVal Original_LabelStop As Integer, ByVal Original_ScanRetries As Integer, ByVal Original_ScanTimeOut As Integer, ByVal Original_ReadPower As Integer, ByVal Original_ReadOnlyProfile As Boolean, ByVal Original_ProfileOptions As String, ByVal Original_ConstantBytes As Integer, ByVal Original_DataLength As Integer, ByVal Original_LockBlocks As String, ByVal Original_BlockData As String) As Integer
            Return Me.Update(ProfileName, ProfileDescription, TagType, LabelLength, LabelSpeed, LabelStop, ScanRetries, ScanTimeOut, ReadPower, ReadOnlyProfile, ProfileOptions, ConstantBytes, DataLength, LockBlocks, BlockData, Original_ProfileID, Original_ProfileName, Original_ProfileDescription, Original_TagType, Original_LabelLength, Original_LabelSpeed, Original_LabelStop, Original_ScanRetries, Original_ScanTimeOut, Original_ReadPower, Original_ReadOnlyProfile, Original_ProfileOptions, Original_ConstantBytes, Original_DataLength, Original_LockBlocks, Original_BlockData, Original_ProfileID)
        End Function
    End Class
End Namespace
