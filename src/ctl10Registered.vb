Friend Class ctl10Registered

	Public Sub New()
		MyBase.New()

		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub

	Public Function SaveData() As Collection
		Return New Collection
	End Function

	Public Function Valid() As Boolean
		Return False
	End Function

	Public Sub ctl10Registered_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
		With DirectCast(Me.Parent, frmWizard)
			.cmdNext.Visible = False
			.cmdPrevious.Visible = False

			.cmdAccept.Visible = True
			.cmdAccept.Enabled = True
			.cmdAccept.Text = "OK"
			.cmdCancel.Visible = False

		End With

	End Sub

	Function CheckRegistrationId(ByVal parent As Control) As Boolean
		Dim strKey As String
		Dim sCompanyName As String = ""

		Dim objPublicMethods As PublicMethods
		Dim tempKeyString As String
		Dim strTempKey As String

		Me.Parent = parent ' Need to do this as it does not work on IPC

		strKey = gobjDataColl.txtRegBox

		Dim iMarker As Integer = strKey.IndexOf("-")
		If iMarker > 0 Then
			sCompanyName = strKey.Substring(iMarker + 1, strKey.Length - (iMarker + 1))
			strKey = strKey.Substring(0, strKey.IndexOf("-"))
		End If


		tempKeyString = strKey  'store the old key so that we can compare it later on.

		strTempKey = ProcessTempKey(tempKeyString)   'If we have a temp key then convert is to the original key, otherwise just return the key.

		objPublicMethods = New PublicMethods

		Dim tempKey As String = "T" & objPublicMethods.EnCode(gobjDataColl.txtPCID)


		Dim strRegKey As String = ""

		If IO.File.Exists(gstrXMLFileLocation) Then strRegKey = objPublicMethods.ReadXMLFile(XMLRowNumber.RegistrationKey)

		'Make sure that we don't reset the key if it already exists.
		If (objPublicMethods.EnCode(gobjDataColl.txtPCID) = strKey Or tempKey = strTempKey) AndAlso strRegKey <> tempKey Then
			If Not IO.File.Exists(gstrXMLFileLocation) Then
				objPublicMethods.CreateXMLRegistrationFile()
			End If

			If InStr(strKey, "T") > 0 Then 'Is a temp key
				lblRegistered.Text = "Thank you your TRIAL period has been extended"
				lblName.Visible = False
				lblNameTitle.Visible = False
				txtRegistered.Visible = False
				objPublicMethods.WriteXMLFile(XMLRowNumber.IsRegistered, "Temp")
				objPublicMethods.WriteXMLFile(XMLRowNumber.RegistrationKey, strTempKey)

				If objPublicMethods.ReadXMLFile(XMLRowNumber.UsesLeft) <> "" Then
					objPublicMethods.WriteXMLFile(XMLRowNumber.UsesLeft, (CInt(objPublicMethods.ReadXMLFile(XMLRowNumber.UsesLeft)) + 15).ToString)
					' Register 15 more times.
				End If
				If objPublicMethods.ReadXMLFile(XMLRowNumber.DaysLeft) <> "" Then
					objPublicMethods.WriteXMLFile(XMLRowNumber.DaysLeft, DateAdd(DateInterval.Day, 7, Convert.ToDateTime(objPublicMethods.ReadXMLFile(XMLRowNumber.DaysLeft))).ToShortDateString)
				End If
			Else    'registered Key
				objPublicMethods.WriteXMLFile(XMLRowNumber.RegisteredTo, sCompanyName)
				objPublicMethods.WriteXMLFile(XMLRowNumber.IsRegistered, "true")
				lblRegistered.Text = "Thank you for registering your product"
				Registration.strIsRegistered = "Registered"
				lblName.Text = objPublicMethods.ReadXMLFile(XMLRowNumber.RegisteredTo)
				If lblName.Text.Length = 0 Then lblName.Text = "Unknown"

			End If

			With DirectCast(Me.Parent, frmWizard)
				.cmdNext.Visible = False
				.cmdNext.Enabled = False
				.cmdPrevious.Visible = False
				.cmdPrevious.Enabled = False

				.cmdAccept.Visible = True
				.cmdAccept.Enabled = True
				.cmdAccept.Text = "OK"
				.cmdCancel.Visible = False
			End With
		Else 'Not valid key.
			lblRegistered.Text = "INVALID KEY"
			lblName.Visible = False
			lblNameTitle.Visible = False
			txtRegistered.Visible = False
			With DirectCast(Me.Parent, frmWizard)
				.cmdNext.Visible = False
				.cmdNext.Enabled = False
				.cmdNext.Text = "Register"

				.cmdPrevious.Visible = True
				.cmdPrevious.Enabled = True
				.cmdPrevious.Text = "< Previous"
			End With
		End If
		Me.Refresh()
	End Function


#Region "Key Validation"

	Function ProcessTempKey(ByVal strTempKeyString As String) As String
		Dim arrKeyArray() As String
		Dim x As Integer
		Dim strTempKey As String    'Holds the reverse of the temp key.

		If strTempKeyString.Length <= 1 Then Return ""

		strTempKeyString = strTempKeyString.Substring(1, strTempKeyString.Length - 1)
		ReDim arrKeyArray(strTempKeyString.Length - 1)

		For x = 0 To strTempKeyString.Length - 1
			arrKeyArray(x) = strTempKeyString(x).ToString    'Doing this so that numbers are kept. 
		Next

		For x = 0 To arrKeyArray.Length - 1
			strTempKey &= arrKeyArray(arrKeyArray.Length - 1 - x)
		Next

		Return "T" & strTempKey
	End Function

#End Region

End Class
