#Region " Imports "

Imports CYVETO.Registration2003.ctl11AutoRegMessage
Imports Microsoft.Win32

#End Region

Module [Global]

	''' <summary>
	''' Each value is a row position in the licence data. Changing a number moves which row that
	''' field is read from or written to.
	''' </summary>
	Enum XMLRowNumber
		RegisteredTo = 0
		IsRegistered = 1
		UsesLeft = 2
		DaysLeft = 3
		RegistrationKey = 4
		HasRegisteredOnCYVETODatabase = 5
	End Enum

	''' <summary>
	''' Numbering starts at 10, clear of the 0 to 5 used by XMLRowNumber.
	''' </summary>
	Enum RegistryAdditionalRowNumber
		LastVersionNumber = 10
		ClientContactID = 11
		Email = 12
		Password = 13
	End Enum

#Region " Web Service "

	Public Const gstrWebServiceURLInternal As String = "https://webservice.example/registrationwebservice/registration.asmx"
	Public Const gstrWebServiceURLExternal As String = "https://webservice.example/registrationwebservice/registration.asmx"
	Public Const gstrWebServiceUserName As String = "ServiceUser"
	Public Const gstrWebServicePassword As String = "<password>"
	Public Const gstrWebServiceDomain As String = "EXAMPLEDOMAIN"
	Public Const gstrWebsiteIPAddress As String = "203.0.113.10"
	Public Const gstrWebsitePrivacyPage As String = "https://www.example/company/privacy.aspx"

	''' <summary>
	''' The host program's appSettings value named strKey, or strDefault when it sets none. Lets a
	''' host point the addresses above, and the others the library looks up, at another server.
	''' </summary>
	Public Function gstrSetting(ByVal strKey As String, ByVal strDefault As String) As String
		' Read from the host's config file itself: under Mono, ConfigurationManager.AppSettings
		' comes back empty once a web service proxy has been created.
		Dim objSetting As System.Configuration.KeyValueConfigurationElement = System.Configuration.ConfigurationManager.OpenExeConfiguration(System.Configuration.ConfigurationUserLevel.None).AppSettings.Settings(strKey)
		If objSetting Is Nothing Then Return strDefault
		Return objSetting.Value
	End Function

	''' <summary>
	''' The account the web service is called with, from the host program's appSettings
	''' gstrWebServiceUserName, gstrWebServicePassword and gstrWebServiceDomain; empty where unset.
	''' </summary>
	Public Function gobjWebServiceCredential() As System.Net.NetworkCredential
		Return New System.Net.NetworkCredential(gstrSetting("gstrWebServiceUserName", ""), gstrSetting("gstrWebServicePassword", ""), gstrSetting("gstrWebServiceDomain", ""))
	End Function

#End Region   'Web Service

	''' <summary>
	''' Stored as a fraction, so 0.1 is ten percent. A price of 200 carries 20 GST.
	''' </summary>
	Public Const gdblGSTPercent As Double = 0.1

#Region " DataCollection "

	'To use the global data collection, always access it with gobjDataColl so
	'that it stands out and is clear that it is a global object.
	Public gobjDataColl As New DataCollection

#End Region   'DataCollection

#Region " Global Variables "

	Public gbolIncreasedUsersUses As Boolean = True

	Public gdblNewestVersion As Double = 0        'This value is updated when
	'the Web Service is called to check whether
	'there is another version of the software 
	'available. It is stored in the registry to
	'save computers from validating the Web
	'Service each time.
	Public gstrFileName As String           'This variable contains the path that is used
	'to create the file if it doesn't exist and is
	'loaded with the XPointer value from the common.cyveto
	'load statement. Again, it is global so that it can be 
	'used in the Core object without a lot of code in the
	'Registration form.

	Public ReadOnly Property gstrXMLFileLocation As String
		Get
			Const gstrXMLFileName As String = "common.cyveto"
			' GetCallingAssembly gives the assembly that called this property, so the file
			' sits beside that caller.
			Dim objTestAssembly As System.Reflection.Assembly = System.Reflection.Assembly.GetCallingAssembly()
			Dim strFilePath As String = System.IO.Path.GetDirectoryName(objTestAssembly.Location)
			'The file is located in the main program folder
			Return strFilePath & "\" & gstrXMLFileName
		End Get
	End Property

	''' <summary>
	''' Built from the machine-wide Common Files folder, so every user of the computer shares
	''' one path.
	''' </summary>
	Public ReadOnly Property gstrHiddenFileLocation As String
		Get
			'Hidden file is located in the System folder under Common Files
			Return System.Environment.GetFolderPath(Environment.SpecialFolder.CommonProgramFiles) & "\System\indirect32.dll"
		End Get
	End Property

	Public ReadOnly Property gstrRegistryLocation As String
		Get
			Dim cls As New PublicMethods
			' The key name is built from gobjDataColl.txtProductName, so that value must be
			' loaded before this property is read.
			Dim strEncryptedValue As String = cls.Encrypt(gobjDataColl.txtProductName)
			Return "SOFTWARE\Microsoft\Internet Explorer\Filters\" & strEncryptedValue
		End Get
	End Property

	Public gstrRegVersion As String       'This variable contains the registry version number
	Public gobjAutoRegDisplayType As AutoRegMessageDisplayType     'This variable is used by all the automatic registration forms and loads from common.cyveto (DP Gen Value)
	Public gfrmEncrypt As Registration              'Form to Hash data. Used by all objects and forms

	''' <summary>
	''' Boolean value that initiates whether the user has accepted the software's
	''' legal disclaimer. This validation is only performed on server applications.
	''' Is set True if Regional or other is not installed (eg Single User)
	''' </summary>
	Public gbolUserAcceptedAgreement As Boolean = True
	Public gOrderFormSaveFileName As String

#End Region   'Global Variables

End Module
