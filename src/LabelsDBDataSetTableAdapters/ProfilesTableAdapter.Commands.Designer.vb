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
        Private Sub InitializeMappingsAndCommands()
            Me.Adapter2 = New Global.System.Data.SqlClient.SqlDataAdapter()
            Dim tableMapping As Global.System.Data.Common.DataTableMapping = New Global.System.Data.Common.DataTableMapping()
            tableMapping.SourceTable = "Table"
            tableMapping.DataSetTable = "Profiles"
            tableMapping.ColumnMappings.Add("ProfileID", "ProfileID")
            tableMapping.ColumnMappings.Add("ProfileName", "ProfileName")
            tableMapping.ColumnMappings.Add("ProfileDescription", "ProfileDescription")
            tableMapping.ColumnMappings.Add("TagType", "TagType")
            tableMapping.ColumnMappings.Add("LabelLength", "LabelLength")
            tableMapping.ColumnMappings.Add("LabelSpeed", "LabelSpeed")
            tableMapping.ColumnMappings.Add("LabelStop", "LabelStop")
            tableMapping.ColumnMappings.Add("ScanRetries", "ScanRetries")
            tableMapping.ColumnMappings.Add("ScanTimeOut", "ScanTimeOut")
            tableMapping.ColumnMappings.Add("ReadPower", "ReadPower")
            tableMapping.ColumnMappings.Add("ReadOnlyProfile", "ReadOnlyProfile")
            tableMapping.ColumnMappings.Add("ProfileOptions", "ProfileOptions")
            tableMapping.ColumnMappings.Add("ConstantBytes", "ConstantBytes")
            tableMapping.ColumnMappings.Add("DataLength", "DataLength")
            tableMapping.ColumnMappings.Add("LockBlocks", "LockBlocks")
            tableMapping.ColumnMappings.Add("BlockData", "BlockData")
            Me.Adapter2.TableMappings.Add(tableMapping)
            Me.Adapter2.DeleteCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me.Adapter2.DeleteCommand.Connection = Me.Connection
            Me.Adapter2.DeleteCommand.CommandText = "DELETE FROM [Profiles] WHERE (([ProfileID] = @Original_ProfileID) AND ([ProfileN"& _ 
                "ame] = @Original_ProfileName) AND ((@IsNull_ProfileDescription = 1 AND [ProfileD"& _ 
                "escription] IS NULL) OR ([ProfileDescription] = @Original_ProfileDescription)) A"& _ 
                "ND ([TagType] = @Original_TagType) AND ([LabelLength] = @Original_LabelLength) A"& _ 
                "ND ([LabelSpeed] = @Original_LabelSpeed) AND ([LabelStop] = @Original_LabelStop)"& _ 
                " AND ([ScanRetries] = @Original_ScanRetries) AND ([ScanTimeOut] = @Original_Scan"& _ 
                "TimeOut) AND ([ReadPower] = @Original_ReadPower) AND ([ReadOnlyProfile] = @Origi"& _ 
                "nal_ReadOnlyProfile) AND ((@IsNull_ProfileOptions = 1 AND [ProfileOptions] IS NU"& _ 
                "LL) OR ([ProfileOptions] = @Original_ProfileOptions)) AND ([ConstantBytes] = @Or"& _ 
                "iginal_ConstantBytes) AND ([DataLength] = @Original_DataLength) AND ((@IsNull_Lo"& _ 
                "ckBlocks = 1 AND [LockBlocks] IS NULL) OR ([LockBlocks] = @Original_LockBlocks))"& _ 
                " AND ([BlockData] = @Original_BlockData))"
            Me.Adapter2.DeleteCommand.CommandType = Global.System.Data.CommandType.Text
            Me.Adapter2.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ProfileID", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "ProfileID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me.Adapter2.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ProfileName", Global.System.Data.SqlDbType.VarChar, 255, Global.System.Data.ParameterDirection.Input, 0, 0, "ProfileName", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me.Adapter2.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_ProfileDescription", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ProfileDescription", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me.Adapter2.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ProfileDescription", Global.System.Data.SqlDbType.VarChar, 255, Global.System.Data.ParameterDirection.Input, 0, 0, "ProfileDescription", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me.Adapter2.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_TagType", Global.System.Data.SqlDbType.VarChar, 255, Global.System.Data.ParameterDirection.Input, 0, 0, "TagType", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me.Adapter2.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_LabelLength", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "LabelLength", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me.Adapter2.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_LabelSpeed", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "LabelSpeed", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me.Adapter2.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_LabelStop", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "LabelStop", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me.Adapter2.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ScanRetries", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "ScanRetries", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me.Adapter2.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ScanTimeOut", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "ScanTimeOut", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me.Adapter2.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ReadPower", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "ReadPower", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me.Adapter2.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ReadOnlyProfile", Global.System.Data.SqlDbType.Bit, 1, Global.System.Data.ParameterDirection.Input, 0, 0, "ReadOnlyProfile", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me.Adapter2.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_ProfileOptions", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ProfileOptions", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me.Adapter2.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ProfileOptions", Global.System.Data.SqlDbType.VarChar, 255, Global.System.Data.ParameterDirection.Input, 0, 0, "ProfileOptions", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me.Adapter2.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ConstantBytes", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "ConstantBytes", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me.Adapter2.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_DataLength", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "DataLength", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me.Adapter2.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_LockBlocks", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LockBlocks", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me.Adapter2.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_LockBlocks", Global.System.Data.SqlDbType.VarChar, 255, Global.System.Data.ParameterDirection.Input, 0, 0, "LockBlocks", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me.Adapter2.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_BlockData", Global.System.Data.SqlDbType.VarChar, 255, Global.System.Data.ParameterDirection.Input, 0, 0, "BlockData", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me.Adapter2.InsertCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me.Adapter2.InsertCommand.Connection = Me.Connection
            Me.Adapter2.InsertCommand.CommandText = "INSERT INTO [Profiles] ([ProfileName], [ProfileDescription], [TagType], [LabelLe"& _ 
                "ngth], [LabelSpeed], [LabelStop], [ScanRetries], [ScanTimeOut], [ReadPower], [Re"& _ 
                "adOnlyProfile], [ProfileOptions], [ConstantBytes], [DataLength], [LockBlocks], ["& _ 
                "BlockData]) VALUES (@ProfileName, @ProfileDescription, @TagType, @LabelLength, @"& _ 
                "LabelSpeed, @LabelStop, @ScanRetries, @ScanTimeOut, @ReadPower, @ReadOnlyProfile"& _ 
                ", @ProfileOptions, @ConstantBytes, @DataLength, @LockBlocks, @BlockData); SELECT"& _ 
                " ProfileID, ProfileName, ProfileDescription, TagType, LabelLength, LabelSpeed, L"& _ 
                "abelStop, ScanRetries, ScanTimeOut, ReadPower, ReadOnlyProfile, ProfileOptions, "& _ 
                "ConstantBytes, DataLength, LockBlocks, BlockData FROM Profiles WHERE (ProfileID "& _ 
                "= SCOPE_IDENTITY())"
            Me.Adapter2.InsertCommand.CommandType = Global.System.Data.CommandType.Text
            Me.Adapter2.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ProfileName", Global.System.Data.SqlDbType.VarChar, 255, Global.System.Data.ParameterDirection.Input, 0, 0, "ProfileName", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me.Adapter2.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ProfileDescription", Global.System.Data.SqlDbType.VarChar, 255, Global.System.Data.ParameterDirection.Input, 0, 0, "ProfileDescription", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me.Adapter2.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@TagType", Global.System.Data.SqlDbType.VarChar, 255, Global.System.Data.ParameterDirection.Input, 0, 0, "TagType", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me.Adapter2.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LabelLength", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "LabelLength", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me.Adapter2.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LabelSpeed", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "LabelSpeed", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me.Adapter2.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LabelStop", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "LabelStop", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me.Adapter2.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ScanRetries", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "ScanRetries", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me.Adapter2.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ScanTimeOut", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "ScanTimeOut", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me.Adapter2.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ReadPower", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "ReadPower", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me.Adapter2.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ReadOnlyProfile", Global.System.Data.SqlDbType.Bit, 1, Global.System.Data.ParameterDirection.Input, 0, 0, "ReadOnlyProfile", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me.Adapter2.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ProfileOptions", Global.System.Data.SqlDbType.VarChar, 255, Global.System.Data.ParameterDirection.Input, 0, 0, "ProfileOptions", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me.Adapter2.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ConstantBytes", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "ConstantBytes", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me.Adapter2.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@DataLength", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "DataLength", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me.Adapter2.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LockBlocks", Global.System.Data.SqlDbType.VarChar, 255, Global.System.Data.ParameterDirection.Input, 0, 0, "LockBlocks", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me.Adapter2.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BlockData", Global.System.Data.SqlDbType.VarChar, 255, Global.System.Data.ParameterDirection.Input, 0, 0, "BlockData", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me.Adapter2.UpdateCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me.Adapter2.UpdateCommand.Connection = Me.Connection
            Me.Adapter2.UpdateCommand.CommandText = "UPDATE [Profiles] SET [ProfileName] = @ProfileName, [ProfileDescription] = @Prof"& _ 
                "ileDescription, [TagType] = @TagType, [LabelLength] = @LabelLength, [LabelSpeed]"& _ 
                " = @LabelSpeed, [LabelStop] = @LabelStop, [ScanRetries] = @ScanRetries, [ScanTim"& _ 
                "eOut] = @ScanTimeOut, [ReadPower] = @ReadPower, [ReadOnlyProfile] = @ReadOnlyPro"& _ 
                "file, [ProfileOptions] = @ProfileOptions, [ConstantBytes] = @ConstantBytes, [Dat"& _ 
                "aLength] = @DataLength, [LockBlocks] = @LockBlocks, [BlockData] = @BlockData WHE"& _ 
                "RE (([ProfileID] = @Original_ProfileID) AND ([ProfileName] = @Original_ProfileNa"& _ 
                "me) AND ((@IsNull_ProfileDescription = 1 AND [ProfileDescription] IS NULL) OR (["& _ 
                "ProfileDescription] = @Original_ProfileDescription)) AND ([TagType] = @Original_"& _ 
                "TagType) AND ([LabelLength] = @Original_LabelLength) AND ([LabelSpeed] = @Origin"& _ 
                "al_LabelSpeed) AND ([LabelStop] = @Original_LabelStop) AND ([ScanRetries] = @Ori"& _ 
                "ginal_ScanRetries) AND ([ScanTimeOut] = @Original_ScanTimeOut) AND ([ReadPower] "& _ 
                "= @Original_ReadPower) AND ([ReadOnlyProfile] = @Original_ReadOnlyProfile) AND ("& _ 
                "(@IsNull_ProfileOptions = 1 AND [ProfileOptions] IS NULL) OR ([ProfileOptions] ="& _ 
                " @Original_ProfileOptions)) AND ([ConstantBytes] = @Original_ConstantBytes) AND "& _ 
                "([DataLength] = @Original_DataLength) AND ((@IsNull_LockBlocks = 1 AND [LockBloc"& _ 
                "ks] IS NULL) OR ([LockBlocks] = @Original_LockBlocks)) AND ([BlockData] = @Origi"& _ 
                "nal_BlockData)); SELECT ProfileID, ProfileName, ProfileDescription, TagType, Lab"& _ 
                "elLength, LabelSpeed, LabelStop, ScanRetries, ScanTimeOut, ReadPower, ReadOnlyPr"& _ 
                "ofile, ProfileOptions, ConstantBytes, DataLength, LockBlocks, BlockData FROM Pro"& _ 
                "files WHERE (ProfileID = @ProfileID)"
            Me.Adapter2.UpdateCommand.CommandType = Global.System.Data.CommandType.Text
            Me.Adapter2.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ProfileName", Global.System.Data.SqlDbType.VarChar, 255, Global.System.Data.ParameterDirection.Input, 0, 0, "ProfileName", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me.Adapter2.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ProfileDescription", Global.System.Data.SqlDbType.VarChar, 255, Global.System.Data.ParameterDirection.Input, 0, 0, "ProfileDescription", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me.Adapter2.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@TagType", Global.System.Data.SqlDbType.VarChar, 255, Global.System.Data.ParameterDirection.Input, 0, 0, "TagType", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me.Adapter2.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LabelLength", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "LabelLength", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me.Adapter2.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LabelSpeed", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "LabelSpeed", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me.Adapter2.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LabelStop", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "LabelStop", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me.Adapter2.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ScanRetries", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "ScanRetries", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me.Adapter2.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ScanTimeOut", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "ScanTimeOut", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me.Adapter2.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ReadPower", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "ReadPower", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me.Adapter2.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ReadOnlyProfile", Global.System.Data.SqlDbType.Bit, 1, Global.System.Data.ParameterDirection.Input, 0, 0, "ReadOnlyProfile", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me.Adapter2.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ProfileOptions", Global.System.Data.SqlDbType.VarChar, 255, Global.System.Data.ParameterDirection.Input, 0, 0, "ProfileOptions", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me.Adapter2.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ConstantBytes", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "ConstantBytes", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me.Adapter2.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@DataLength", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "DataLength", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me.Adapter2.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LockBlocks", Global.System.Data.SqlDbType.VarChar, 255, Global.System.Data.ParameterDirection.Input, 0, 0, "LockBlocks", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me.Adapter2.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BlockData", Global.System.Data.SqlDbType.VarChar, 255, Global.System.Data.ParameterDirection.Input, 0, 0, "BlockData", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me.Adapter2.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ProfileID", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "ProfileID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me.Adapter2.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ProfileName", Global.System.Data.SqlDbType.VarChar, 255, Global.System.Data.ParameterDirection.Input, 0, 0, "ProfileName", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me.Adapter2.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_ProfileDescription", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ProfileDescription", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me.Adapter2.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ProfileDescription", Global.System.Data.SqlDbType.VarChar, 255, Global.System.Data.ParameterDirection.Input, 0, 0, "ProfileDescription", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me.Adapter2.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_TagType", Global.System.Data.SqlDbType.VarChar, 255, Global.System.Data.ParameterDirection.Input, 0, 0, "TagType", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me.Adapter2.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_LabelLength", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "LabelLength", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me.Adapter2.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_LabelSpeed", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "LabelSpeed", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me.Adapter2.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_LabelStop", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "LabelStop", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me.Adapter2.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ScanRetries", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "ScanRetries", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me.Adapter2.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ScanTimeOut", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "ScanTimeOut", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me.Adapter2.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ReadPower", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "ReadPower", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me.Adapter2.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ReadOnlyProfile", Global.System.Data.SqlDbType.Bit, 1, Global.System.Data.ParameterDirection.Input, 0, 0, "ReadOnlyProfile", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me.Adapter2.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_ProfileOptions", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ProfileOptions", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me.Adapter2.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ProfileOptions", Global.System.Data.SqlDbType.VarChar, 255, Global.System.Data.ParameterDirection.Input, 0, 0, "ProfileOptions", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me.Adapter2.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ConstantBytes", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "ConstantBytes", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me.Adapter2.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_DataLength", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "DataLength", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me.Adapter2.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_LockBlocks", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LockBlocks", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me.Adapter2.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_LockBlocks", Global.System.Data.SqlDbType.VarChar, 255, Global.System.Data.ParameterDirection.Input, 0, 0, "LockBlocks", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me.Adapter2.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_BlockData", Global.System.Data.SqlDbType.VarChar, 255, Global.System.Data.ParameterDirection.Input, 0, 0, "BlockData", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me.Adapter2.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ProfileID", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "ProfileID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitCommands()
            Me._commandArray = New Global.System.Data.SqlClient.SqlCommand(29) {}
            Me._commandArray(0) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandArray(0).Connection = Me.Connection
            Me._commandArray(0).CommandText = "SELECT ProfileID, ProfileName, ProfileDescription, TagType, LabelLength, LabelSp"& _ 
                "eed, LabelStop, ScanRetries, ScanTimeOut, ReadPower, ReadOnlyProfile, ProfileOpt"& _ 
                "ions, ConstantBytes, DataLength, LockBlocks, BlockData FROM Profiles"
            Me._commandArray(0).CommandType = Global.System.Data.CommandType.Text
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
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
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
