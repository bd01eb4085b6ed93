Imports LabelInitializer
Namespace My
	
	<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "10.0.0.0"),  _
	 Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
	Partial Friend NotInheritable Class MySettings
		Inherits Global.System.Configuration.ApplicationSettingsBase
		
		Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()),MySettings)
		
#Region "My.Settings Auto-Save Functionality"
#If _MyType = "WindowsForms" Then
		Private Shared addedHandler As Boolean

		Private Shared addedHandlerLockObject As New Object

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
		Private Shared Sub AutoSaveSettings(ByVal sender As Global.System.Object, ByVal e As Global.System.EventArgs)
			If My.Application.SaveMySettingsOnExit Then
				Global.Singletons.SettingsAccess.Settings.Save()
			End If
		End Sub
#End If
#End Region
		
		Public Shared ReadOnly Property [Default]() As MySettings
			Get
				
#If _MyType = "WindowsForms" Then
				   If Not addedHandler Then
						SyncLock addedHandlerLockObject
							If Not addedHandler Then
								AddHandler My.Application.Shutdown, AddressOf AutoSaveSettings
								addedHandler = True
							End If
						End SyncLock
					End If
#End If
				Return defaultInstance
			End Get
		End Property
		
		<Global.System.Configuration.UserScopedSettingAttribute(),  _
		 Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		 Global.System.Configuration.DefaultSettingValueAttribute("COM2")>  _
		Public Property PLCPort() As String
			Get
				Return CType(Me("PLCPort"),String)
			End Get
			Set
				Me("PLCPort") = value
			End Set
		End Property
		
		<Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
		 Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		 Global.System.Configuration.DefaultSettingValueAttribute("Data Source=.\SQLEXPRESS;Initial Catalog=LabelsDB;Integrated Security=True"),  _
		 Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.ConnectionString)>  _
		Public ReadOnly Property LabelsDBConnectionString() As String
			Get
				Return CType(Me("LabelsDBConnectionString"),String)
			End Get
		End Property
		
		<Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
		 Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		 Global.System.Configuration.DefaultSettingValueAttribute("10")>  _
		Public ReadOnly Property MaxSequential() As Integer
			Get
				Return CType(Me("MaxSequential"),Integer)
			End Get
		End Property
		
		<Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
		 Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		 Global.System.Configuration.DefaultSettingValueAttribute("2500")>  _
		Public ReadOnly Property DefaultTagAdvanceTime() As Integer
			Get
				Return CType(Me("DefaultTagAdvanceTime"),Integer)
			End Get
		End Property
		
		<Global.System.Configuration.UserScopedSettingAttribute(),  _
		 Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		 Global.System.Configuration.DefaultSettingValueAttribute("COM3")>  _
		Public Property LR200ReaderPort() As String
			Get
				Return CType(Me("LR200ReaderPort"),String)
			End Get
			Set
				Me("LR200ReaderPort") = value
			End Set
		End Property
		
		<Global.System.Configuration.UserScopedSettingAttribute(),  _
		 Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		 Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
		Public Property SettingsUpdated() As Boolean
			Get
				Return CType(Me("SettingsUpdated"),Boolean)
			End Get
			Set
				Me("SettingsUpdated") = value
			End Set
		End Property
		
		<Global.System.Configuration.UserScopedSettingAttribute(),  _
		 Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		 Global.System.Configuration.DefaultSettingValueAttribute("16")>  _
		Public Property MaxBlocksPerWriteLR200() As Integer
			Get
				Return CType(Me("MaxBlocksPerWriteLR200"),Integer)
			End Get
			Set
				Me("MaxBlocksPerWriteLR200") = value
			End Set
		End Property
		
		<Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
		 Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		 Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
		Public ReadOnly Property UsePLC() As Boolean
			Get
				Return CType(Me("UsePLC"),Boolean)
			End Get
		End Property
		
		<Global.System.Configuration.UserScopedSettingAttribute(),  _
		 Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		 Global.System.Configuration.DefaultSettingValueAttribute("COM1")>  _
		Public Property RFIDReaderPort() As String
			Get
				Return CType(Me("RFIDReaderPort"),String)
			End Get
			Set
				Me("RFIDReaderPort") = value
			End Set
		End Property
		
		<Global.System.Configuration.UserScopedSettingAttribute(),  _
		 Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		 Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
		Public Property SEARCH_FOR_COMMS_PORT() As Boolean
			Get
				Return CType(Me("SEARCH_FOR_COMMS_PORT"),Boolean)
			End Get
			Set
				Me("SEARCH_FOR_COMMS_PORT") = value
			End Set
		End Property
		
		<Global.System.Configuration.UserScopedSettingAttribute(),  _
		 Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		 Global.System.Configuration.DefaultSettingValueAttribute("3")>  _
		Public Property MaxRetries() As Integer
			Get
				Return CType(Me("MaxRetries"),Integer)
			End Get
			Set
				Me("MaxRetries") = value
			End Set
		End Property
		
		<Global.System.Configuration.UserScopedSettingAttribute(),  _
		 Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		 Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
		Public Property CountCarriers() As Boolean
			Get
				Return CType(Me("CountCarriers"),Boolean)
			End Get
			Set
				Me("CountCarriers") = value
			End Set
		End Property
		
		<Global.System.Configuration.UserScopedSettingAttribute(),  _
		 Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		 Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
		Public Property CountEmptyCarriers() As Boolean
			Get
				Return CType(Me("CountEmptyCarriers"),Boolean)
			End Get
			Set
				Me("CountEmptyCarriers") = value
			End Set
		End Property
		
		<Global.System.Configuration.UserScopedSettingAttribute(),  _
		 Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		 Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
		Public Property CountLabels() As Boolean
			Get
				Return CType(Me("CountLabels"),Boolean)
			End Get
			Set
				Me("CountLabels") = value
			End Set
		End Property
		
		<Global.System.Configuration.UserScopedSettingAttribute(),  _
		 Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		 Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
		Public Property CountMisreads() As Boolean
			Get
				Return CType(Me("CountMisreads"),Boolean)
			End Get
			Set
				Me("CountMisreads") = value
			End Set
		End Property
		
		<Global.System.Configuration.UserScopedSettingAttribute(),  _
		 Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		 Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
		Public Property CountSkips() As Boolean
			Get
				Return CType(Me("CountSkips"),Boolean)
			End Get
			Set
				Me("CountSkips") = value
			End Set
		End Property
		
		<Global.System.Configuration.UserScopedSettingAttribute(),  _
		 Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		 Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
		Public Property CountVerifies() As Boolean
			Get
				Return CType(Me("CountVerifies"),Boolean)
			End Get
			Set
				Me("CountVerifies") = value
			End Set
		End Property
		
		<Global.System.Configuration.UserScopedSettingAttribute(),  _
		 Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		 Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
		Public Property CountPasses() As Boolean
			Get
				Return CType(Me("CountPasses"),Boolean)
			End Get
			Set
				Me("CountPasses") = value
			End Set
		End Property
		
		<Global.System.Configuration.UserScopedSettingAttribute(),  _
		 Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		 Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
		Public Property CountFails() As Boolean
			Get
				Return CType(Me("CountFails"),Boolean)
			End Get
			Set
				Me("CountFails") = value
			End Set
		End Property
	End Class
End Namespace

Namespace My
	
	<Global.Microsoft.VisualBasic.HideModuleNameAttribute(),  _
	 Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
	 Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()>  _
	Friend Module MySettingsProperty
		
		<Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")>  _
		Friend ReadOnly Property Settings() As Global.LabelInitializer.My.MySettings
			Get
				Return Global.LabelInitializer.My.MySettings.Default
			End Get
		End Property
	End Module
End Namespace

Namespace Global.Singletons
	
	<Global.Microsoft.VisualBasic.HideModuleNameAttribute(),  _
	 Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
	Friend Module SettingsAccess
		
		<Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")>  _
		Friend ReadOnly Property Settings() As Global.LabelInitializer.My.MySettings
			Get
				Return Global.LabelInitializer.My.MySettings.Default
			End Get
		End Property
	End Module
End Namespace
