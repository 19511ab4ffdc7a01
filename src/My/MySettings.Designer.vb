Namespace My

	<Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(), _
	 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "10.0.0.0"), _
	 Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
	Partial Friend NotInheritable Class MySettings
		Inherits Global.System.Configuration.ApplicationSettingsBase

		Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings), MySettings)

#Region "My.Settings Auto-Save Functionality"
#If _MyType = "WindowsForms" Then
		Private Shared addedHandler As Boolean

		Private Shared addedHandlerLockObject As New Object

		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
		Private Shared Sub AutoSaveSettings(ByVal sender As Global.System.Object, ByVal e As Global.System.EventArgs)
			If My.Application.SaveMySettingsOnExit Then
				My.Settings.Save()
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

		<Global.System.Configuration.UserScopedSettingAttribute(), _
		 Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
		 Global.System.Configuration.DefaultSettingValueAttribute("C:\")> _
		Public Property CExSaveFolder() As String
			Get
				Return CType(Me("CExSaveFolder"), String)
			End Get
			Set(ByVal value As String)
				Me("CExSaveFolder") = value
			End Set
		End Property

		<Global.System.Configuration.UserScopedSettingAttribute(), _
		 Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
		 Global.System.Configuration.DefaultSettingValueAttribute("C:\")> _
		Public Property F120AccessFrom() As String
			Get
				Return CType(Me("F120AccessFrom"), String)
			End Get
			Set(ByVal value As String)
				Me("F120AccessFrom") = value
			End Set
		End Property

		<Global.System.Configuration.UserScopedSettingAttribute(), _
		 Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
		 Global.System.Configuration.DefaultSettingValueAttribute("C:\")> _
		Public Property F120ExcelFrom() As String
			Get
				Return CType(Me("F120ExcelFrom"), String)
			End Get
			Set(ByVal value As String)
				Me("F120ExcelFrom") = value
			End Set
		End Property

		<Global.System.Configuration.UserScopedSettingAttribute(), _
		 Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
		 Global.System.Configuration.DefaultSettingValueAttribute("")> _
		Public Property F000Computer() As String
			Get
				Return CType(Me("F000Computer"), String)
			End Get
			Set(ByVal value As String)
				Me("F000Computer") = value
			End Set
		End Property

		<Global.System.Configuration.UserScopedSettingAttribute(), _
		 Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
		 Global.System.Configuration.DefaultSettingValueAttribute("root")> _
		Public Property F000ID() As String
			Get
				Return CType(Me("F000ID"), String)
			End Get
			Set(ByVal value As String)
				Me("F000ID") = value
			End Set
		End Property

		<Global.System.Configuration.UserScopedSettingAttribute(), _
		 Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
		 Global.System.Configuration.DefaultSettingValueAttribute("")> _
		Public Property F000PW() As String
			Get
				Return CType(Me("F000PW"), String)
			End Get
			Set(ByVal value As String)
				Me("F000PW") = value
			End Set
		End Property

		<Global.System.Configuration.UserScopedSettingAttribute(), _
		 Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
		 Global.System.Configuration.DefaultSettingValueAttribute("")> _
		Public Property F000DbName() As String
			Get
				Return CType(Me("F000DbName"), String)
			End Get
			Set(ByVal value As String)
				Me("F000DbName") = value
			End Set
		End Property

		<Global.System.Configuration.UserScopedSettingAttribute(), _
		 Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
		 Global.System.Configuration.DefaultSettingValueAttribute("0")> _
		Public Property F000CharsetIndex() As Integer
			Get
				Return CType(Me("F000CharsetIndex"), Integer)
			End Get
			Set(ByVal value As Integer)
				Me("F000CharsetIndex") = value
			End Set
		End Property

		<Global.System.Configuration.UserScopedSettingAttribute(), _
		 Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
		 Global.System.Configuration.DefaultSettingValueAttribute("")> _
		Public Property CnSt() As String
			Get
				Return CType(Me("CnSt"), String)
			End Get
			Set(ByVal value As String)
				Me("CnSt") = value
			End Set
		End Property

		<Global.System.Configuration.UserScopedSettingAttribute(), _
		 Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
		 Global.System.Configuration.DefaultSettingValueAttribute("-1")> _
		Public Property F120ToCbxSI() As Integer
			Get
				Return CType(Me("F120ToCbxSI"), Integer)
			End Get
			Set(ByVal value As Integer)
				Me("F120ToCbxSI") = value
			End Set
		End Property

		<Global.System.Configuration.UserScopedSettingAttribute(), _
		 Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
		 Global.System.Configuration.DefaultSettingValueAttribute("-1")> _
		Public Property F120FromCbxSI() As Integer
			Get
				Return CType(Me("F120FromCbxSI"), Integer)
			End Get
			Set(ByVal value As Integer)
				Me("F120FromCbxSI") = value
			End Set
		End Property

		<Global.System.Configuration.UserScopedSettingAttribute(), _
		 Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
		 Global.System.Configuration.DefaultSettingValueAttribute("True")> _
		Public Property F120RdoExcelFrom() As Boolean
			Get
				Return CType(Me("F120RdoExcelFrom"), Boolean)
			End Get
			Set(ByVal value As Boolean)
				Me("F120RdoExcelFrom") = value
			End Set
		End Property

		<Global.System.Configuration.UserScopedSettingAttribute(), _
		 Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
		 Global.System.Configuration.DefaultSettingValueAttribute("True")> _
		Public Property F120RdoToOld() As Boolean
			Get
				Return CType(Me("F120RdoToOld"), Boolean)
			End Get
			Set(ByVal value As Boolean)
				Me("F120RdoToOld") = value
			End Set
		End Property

		<Global.System.Configuration.UserScopedSettingAttribute(), _
		 Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
		 Global.System.Configuration.DefaultSettingValueAttribute("C:\Program Files\MySQL\MySQL Server 5.5\bin\mysqldump.exe")> _
		Public Property F140PathDumpExe() As String
			Get
				Return CType(Me("F140PathDumpExe"), String)
			End Get
			Set(ByVal value As String)
				Me("F140PathDumpExe") = value
			End Set
		End Property

		<Global.System.Configuration.UserScopedSettingAttribute(), _
		 Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
		 Global.System.Configuration.DefaultSettingValueAttribute("")> _
		Public Property F140PW1() As String
			Get
				Return CType(Me("F140PW1"), String)
			End Get
			Set(ByVal value As String)
				Me("F140PW1") = value
			End Set
		End Property

		<Global.System.Configuration.UserScopedSettingAttribute(), _
		 Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
		 Global.System.Configuration.DefaultSettingValueAttribute("")> _
		Public Property F140PW2() As String
			Get
				Return CType(Me("F140PW2"), String)
			End Get
			Set(ByVal value As String)
				Me("F140PW2") = value
			End Set
		End Property

		<Global.System.Configuration.UserScopedSettingAttribute(), _
		 Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
		 Global.System.Configuration.DefaultSettingValueAttribute("")> _
		Public Property F140User1() As String
			Get
				Return CType(Me("F140User1"), String)
			End Get
			Set(ByVal value As String)
				Me("F140User1") = value
			End Set
		End Property

		<Global.System.Configuration.UserScopedSettingAttribute(), _
		 Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
		 Global.System.Configuration.DefaultSettingValueAttribute("")> _
		Public Property F140User2() As String
			Get
				Return CType(Me("F140User2"), String)
			End Get
			Set(ByVal value As String)
				Me("F140User2") = value
			End Set
		End Property

		<Global.System.Configuration.UserScopedSettingAttribute(), _
		 Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
		 Global.System.Configuration.DefaultSettingValueAttribute("C:\")> _
		Public Property F140SaveFolder() As String
			Get
				Return CType(Me("F140SaveFolder"), String)
			End Get
			Set(ByVal value As String)
				Me("F140SaveFolder") = value
			End Set
		End Property

		<Global.System.Configuration.UserScopedSettingAttribute(), _
		 Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
		 Global.System.Configuration.DefaultSettingValueAttribute("C:\Program Files\MySQL\MySQL Server 5.5\bin\mysql.exe")> _
		Public Property F140PathMySqlExe() As String
			Get
				Return CType(Me("F140PathMySqlExe"), String)
			End Get
			Set(ByVal value As String)
				Me("F140PathMySqlExe") = value
			End Set
		End Property
	End Class
End Namespace

Namespace My

	<Global.Microsoft.VisualBasic.HideModuleNameAttribute(), _
	 Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
	 Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()> _
	Friend Module MySettingsProperty

		<Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")> _
		Friend ReadOnly Property Settings() As Global.PrilaDex.My.MySettings
			Get
				Return Global.PrilaDex.My.MySettings.Default
			End Get
		End Property
	End Module
End Namespace
