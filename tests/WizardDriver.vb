Imports System.Reflection
Imports NUnit.Framework

''' <summary>
''' Helpers shared by the tests: clean licence data, a driver for the modal wizard, and clicks on
''' the pages' own controls.
''' </summary>
Friend Module WizardDriver

    Friend ReadOnly bytKey As Byte() = New Byte(31) {}
    Friend colMessages As New List(Of String)

    ''' <summary>
    ''' Removes common.cyveto and the registry key, then starts the library as a host does.
    ''' </summary>
    Friend Function NewRegistration(ByVal RegisterType As enumRegisterType, ByVal intUnits As Integer) As Registration
        gobjDataColl = New DataCollection
        gobjDataColl.txtProductName = "Sample Product"
        Dim objPublicMethods As New PublicMethods
        If IO.File.Exists(gstrXMLFileLocation) Then IO.File.Delete(gstrXMLFileLocation)
        objPublicMethods.ClearRegistryKeys()
        objPublicMethods.ClearFromHiddenXMLRegistrationFile()
        gobjAutoRegDisplayType = ctl11AutoRegMessage.AutoRegMessageDisplayType.None
        gbolUserAcceptedAgreement = True
        gbolIncreasedUsersUses = True
        colMessages.Clear()
        Return New Registration(RegisterType, intUnits, "Sample Product", 1.5, "Fast[br]Small", "http://127.0.0.1/guide", "http://127.0.0.1/products")
    End Function

    Friend Function State(ByVal strAnswer As String) As String
        Return New Registration().Decrypt(strAnswer, bytKey)
    End Function

    Friend Function UsesLeft() As String
        Return New PublicMethods().ReadXMLFile(XMLRowNumber.UsesLeft)
    End Function

    ''' <summary>
    ''' Runs objStart, which opens the wizard modally. Once the wizard shows, objStep drives it and
    ''' the wizard is hidden, so objStart returns. Message boxes are closed and their text kept.
    ''' </summary>
    Friend Sub Drive(ByVal objStart As Action, ByVal objStep As Action(Of frmWizard))
        Dim bolStepped As Boolean = False
        Dim objError As Exception = Nothing
        ' Two timers: a message box opened by a step runs its own loop inside the step's tick.
        Dim objStepTimer As New Timer()
        Dim objMessageTimer As New Timer()
        objStepTimer.Interval = 50
        objMessageTimer.Interval = 50
        AddHandler objStepTimer.Tick, Sub()
                                          For Each frmOpen As Form In New ArrayList(Application.OpenForms)
                                              If bolStepped OrElse Not (TypeOf frmOpen Is frmWizard AndAlso frmOpen.Visible) Then Continue For
                                              bolStepped = True
                                              Try
                                                  objStep(CType(frmOpen, frmWizard))
                                              Catch ex As Exception
                                                  objError = ex
                                              End Try
                                              frmOpen.Hide()
                                          Next
                                      End Sub
        AddHandler objMessageTimer.Tick, Sub()
                                             For Each frmOpen As Form In New ArrayList(Application.OpenForms)
                                                 If Not frmOpen.GetType.Name.Contains("MessageBox") Then Continue For
                                                 colMessages.Add(MessageText(frmOpen))
                                                 frmOpen.Close()
                                             Next
                                         End Sub
        objStepTimer.Start()
        objMessageTimer.Start()
        Try
            objStart()
        Finally
            objStepTimer.Stop()
            objMessageTimer.Stop()
        End Try
        Assert.IsTrue(bolStepped, "The wizard was not shown")
        If objError IsNot Nothing Then Throw New Exception("Wizard step failed", objError)
    End Sub

    Private Function MessageText(ByVal frmMessage As Form) As String
        For Each objField As FieldInfo In frmMessage.GetType.GetFields(BindingFlags.Instance Or BindingFlags.NonPublic)
            If objField.FieldType Is GetType(String) AndAlso objField.Name.ToLower.Contains("text") Then Return CStr(objField.GetValue(frmMessage))
        Next
        Return frmMessage.Text
    End Function

    ''' <summary>
    ''' Raises a control's Click (or DoubleClick) as a user's click does, so its handlers run.
    ''' </summary>
    Friend Sub UserClick(ByVal ctlTarget As Control, Optional ByVal strEvent As String = "OnClick", Optional ByVal objArgs As EventArgs = Nothing)
        ctlTarget.GetType.GetMethod(strEvent, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(ctlTarget, New Object() {If(objArgs, EventArgs.Empty)})
    End Sub

    Friend Function Page(ByVal frmWiz As frmWizard, ByVal intPage As Integer) As Control
        Return CType(frmWiz.Pages(intPage.ToString), Control)
    End Function

    ''' <summary>
    ''' The page the wizard shows now.
    ''' </summary>
    Friend Function Shown(ByVal frmWiz As frmWizard) As Control
        For Each objEntry As DictionaryEntry In frmWiz.Pages
            If frmWiz.Controls.Contains(CType(objEntry.Value, Control)) Then Return CType(objEntry.Value, Control)
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Changes one of the host's appSettings, in its config file as a user would.
    ''' </summary>
    Friend Sub SetSetting(ByVal strKey As String, ByVal strValue As String)
        Dim objConfig As Configuration.Configuration = Configuration.ConfigurationManager.OpenExeConfiguration(Configuration.ConfigurationUserLevel.None)
        objConfig.AppSettings.Settings(strKey).Value = strValue
        objConfig.Save()
    End Sub

End Module
