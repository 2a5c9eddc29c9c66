Imports System.IO
Imports NUnit.Framework

''' <summary>
''' Web orders for new and existing clients, "already registered", Email and Fax or Post orders,
''' the connection page and the privacy policy, against the stand-ins that stubs/start runs,
''' checked by what the service's data file, the mail folder or the Desktop holds afterwards.
''' </summary>
<TestFixture()> _
Public Class OrderTests

    ''' <summary>
    ''' GetFullPath resolves the four ".." steps from the test binaries folder to the stubs folder,
    ''' which holds the service's data file and the mail folder.
    ''' </summary>
    Private ReadOnly strStubs As String = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../../stubs"))
    Private objRegistration As Registration
    Private strEmail As String

    <SetUp()> _
    Public Sub SetUp()
        objRegistration = NewRegistration(enumRegisterType.Uses, 5)
        ' Eight hex characters of a dashless Guid give each test its own address, so lookups by
        ' Email in the persistent data file find only this test's client and Single does not
        ' throw.
        strEmail = "client" & Guid.NewGuid.ToString("N").Substring(0, 8) & "@example.com"
        ' The Desktop folder may be missing on a test machine; it is created so a save to the
        ' Desktop has somewhere to go.
        Directory.CreateDirectory(Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory))
    End Sub

    Private Function Service() As CYVETOWebService.Registration
        Dim objService As New CYVETOWebService.Registration
        ' The proxy is pointed at the same URL that PublicMethods gives the library, so the tests
        ' and the wizard talk to one service.
        objService.Url = New PublicMethods().WebserviceURL()
        Return objService
    End Function

    ''' <summary>
    ''' A client already on the service, with the password "secret".
    ''' </summary>
    Private Function ExistingClient() As Integer
        Dim objDetails As New CYVETOWebService.clsContactFullDetails
        ' Every public String field is set to "Stored " plus its name, so FirstName becomes
        ' "Stored FirstName", which the existing-client test later finds on the details page.
        For Each objField As Reflection.FieldInfo In objDetails.GetType.GetFields
            If objField.FieldType Is GetType(String) Then objField.SetValue(objDetails, "Stored " & objField.Name)
        Next
        objDetails.Email = strEmail
        objDetails.Password = "secret"
        objDetails.OffMailingEmail = "False" : objDetails.OffMailingPostal = "False" : objDetails.OffMailingFax = "False"
        ' Its Integer result is used by callers as the ClientID when they look up the Client and
        ' Orders tables.
        Return Service().ClientUpdate(0, objDetails, False)
    End Function

    ''' <summary>
    ''' The rows of a table in the service's data file whose column holds the value.
    ''' </summary>
    Private Function Rows(ByVal strTable As String, ByVal strColumn As String, ByVal objValue As Object) As DataRow()
        Dim dsData As New DataSet
        ' The file is read again on every call, so each lookup sees whatever the service has
        ' written since.
        dsData.ReadXml(Path.Combine(strStubs, "RegistrationService/data.xml"))
        ' A table the service has not written yet is absent from the DataSet; an empty array lets
        ' callers count zero rows instead of failing.
        If dsData.Tables(strTable) Is Nothing Then Return New DataRow() {}
        ' Both sides are compared as text, so an Integer ClientID of 7 matches a column holding
        ' "7".
        Return dsData.Tables(strTable).Rows.Cast(Of DataRow).Where(Function(objRow) objRow(strColumn).ToString = objValue.ToString).ToArray
    End Function

    Private Function MailTo(ByVal strText As String) As String
        For Each strFile As String In Directory.GetFiles(Path.Combine(strStubs, "mail/new"))
            Dim strMail As String = File.ReadAllText(strFile)
            ' Only the first Base64 part is decoded: the text after the six-letter marker up to
            ' the next dash is appended, so text inside an attached file can be found too.
            Dim intAttachment As Integer = strMail.IndexOf("Base64")
            If intAttachment > 0 Then strMail &= Text.Encoding.UTF8.GetString(Convert.FromBase64String(strMail.Substring(intAttachment + 6).Split("-"c)(0)))
            If strMail.Contains(strText) Then Return strMail
        Next
        ' An empty result makes the callers' Contains assertions fail when no mail matched.
        Return ""
    End Function

    ''' <summary>
    ''' On page 2 picks a method (or "already registered") and presses Next.
    ''' </summary>
    Private Sub ChooseMethod(ByVal frmWiz As frmWizard, ByVal strMethod As String)
        ' The wizard jumps straight to page 2 without passing through the intro page.
        frmWiz.ShowPage(2)
        Dim ctlMethod As ctl02Method = CType(Shown(frmWiz), ctl02Method)
        If strMethod = "" Then
            ctlMethod.optRegisteredAlready.Checked = True
        Else
            ctlMethod.cboRegisterBy.SelectedItem = strMethod
        End If
        ' PerformClick runs Next as a button press would, so the page is validated before the
        ' wizard moves on.
        frmWiz.cmdNext.PerformClick()
    End Sub

    Private Sub LogIn(ByVal frmWiz As frmWizard, ByVal strPassword As String)
        ' The cast throws unless the client page is the one showing.
        Dim ctlClient As ctl04Client = CType(Shown(frmWiz), ctl04Client)
        ' An empty password means the new-client path; the existing-client option is only ever set
        ' here, never cleared.
        If strPassword <> "" Then ctlClient.optExistingClient.Checked = True
        ctlClient.txtEmail.Text = strEmail
        ctlClient.txtPassword.Text = strPassword
        frmWiz.cmdNext.PerformClick()
    End Sub

    ''' <summary>
    ''' Fills what pages 5 and 6 still lack, picks the currency on page 6 when one is given, pays by
    ''' cheque on page 7 and presses Next.
    ''' </summary>
    Private Sub FillAndOrder(ByVal frmWiz As frmWizard, Optional ByVal strCurrency As String = "")
        Dim ctlDetails As ctl05Details1 = CType(Shown(frmWiz), ctl05Details1)
        For Each objBox As TextBox In New TextBox() {ctlDetails.txtFirstName, ctlDetails.txtLastName, ctlDetails.txtStreet, ctlDetails.txtSuburb, ctlDetails.txtState, ctlDetails.txtPostCode, ctlDetails.txtCountry}
            ' Only empty boxes are filled, so values loaded from the service for an existing
            ' client are kept.
            If objBox.Text = "" Then objBox.Text = "New " & objBox.Name
        Next
        ' In a single-line If every statement after Then is conditional, so both password boxes
        ' are set together and the match check passes.
        If ctlDetails.txtPassword.Text = "" Then ctlDetails.txtPassword.Text = "secret" : ctlDetails.txtReEnter.Text = "secret"
        frmWiz.cmdNext.PerformClick()
        If strCurrency <> "" Then
            Dim ctlDetails2 As ctl06Details2 = CType(Shown(frmWiz), ctl06Details2)
            ctlDetails2.cboCurrency.SelectedItem = strCurrency
            ' Setting SelectedItem does not raise SelectionChangeCommitted, which comes only from
            ' a user's pick, so it is raised by reflection for the page's handler to run.
            UserClick(ctlDetails2.cboCurrency, "OnSelectionChangeCommitted")
        End If
        frmWiz.cmdNext.PerformClick()
        Dim ctlPayment As ctl07Payment = CType(Shown(frmWiz), ctl07Payment)
        UserClick(ctlPayment.cboPaymentType)
        ctlPayment.cboPaymentType.SelectedItem = "Cheque"
        frmWiz.cmdNext.PerformClick()
    End Sub

    ''' <summary>
    ''' A new client orders by the method; returns what the paid page says.
    ''' </summary>
    Private Function NewClientOrder(ByVal strMethod As String) As String
        ' The step runs inside the wizard's modal loop, so the result is passed out through this
        ' captured variable and read after Drive returns.
        Dim strPaid As String = ""
        Drive(Sub() objRegistration.ShowWizard(), _
              Sub(frmWiz)
                  ChooseMethod(frmWiz, strMethod)
                  LogIn(frmWiz, "")
                  FillAndOrder(frmWiz)
                  strPaid = CType(Shown(frmWiz), ctl09Paid).lblMessage.Text
              End Sub)
        Return strPaid
    End Function

    ''' <summary>
    ''' The one order of the client with the email used in this test.
    ''' </summary>
    Private Function TheOrder() As DataRow
        ' The client is found by email, then its order by ClientID; Single fails the test when no
        ' order was stored or more than one was.
        Return Rows("Orders", "ClientID", Rows("Client", "Email", strEmail).Single()("ClientID")).Single
    End Function

    <Test()> _
    Public Sub WebOrderOfANewClient()
        Dim strPaid As String = NewClientOrder("Web (Recommended)")
        StringAssert.Contains("order has been submitted", strPaid)
        Dim objOrder As DataRow = TheOrder()
        Assert.AreEqual(49.95D, CDec(objOrder("TotalPriceExGST")), "the full USD price")
        ' Lower-casing accepts either "False" or "false" as the stored value.
        Assert.AreEqual("false", objOrder("Paid").ToString.ToLower)
        StringAssert.Contains("Thank you for your order number " & objOrder("OrderID").ToString, MailTo(strEmail))
    End Sub

    <Test()> _
    Public Sub WebOrderOfAnExistingClient()
        Dim intClientID As Integer = ExistingClient()
        Dim strEmailError As String = ""
        Dim strLoginError As String = ""
        Dim strFirstName As String = ""
        Dim strPrice As String = ""
        Drive(Sub() objRegistration.ShowWizard(), _
              Sub(frmWiz)
                  ChooseMethod(frmWiz, "Web (Recommended)")
                  ' The new-client path with an email already on the service stops on the client
                  ' page and shows the email error.
                  LogIn(frmWiz, "")
                  strEmailError = CType(Shown(frmWiz), ctl04Client).lblEmailError.Text
                  ' A wrong password keeps the client page with a login error; the correct one
                  ' leads on to the details page.
                  LogIn(frmWiz, "wrong")
                  strLoginError = CType(Shown(frmWiz), ctl04Client).lblLoginError.Text
                  LogIn(frmWiz, "secret")
                  ' The first name comes from the service's stored client, not from anything
                  ' typed.
                  strFirstName = CType(Shown(frmWiz), ctl05Details1).txtFirstName.Text
                  FillAndOrder(frmWiz, "AUD")
                  ' Page reads page 7 by its key even though the wizard has moved past it.
                  strPrice = CType(Page(frmWiz, 7), ctl07Payment).lblProductPrice.Text
              End Sub)
        StringAssert.EndsWith("76.95 AUD inc GST", strPrice, "the price in the currency picked on page 6")
        StringAssert.StartsWith("This email address is already registered", strEmailError)
        Assert.AreEqual("The email address or password is incorrect.", strLoginError)
        Assert.AreEqual("Stored FirstName", strFirstName)
        ' The stored Concurrency reads 2 after the order, showing the order wrote the client
        ' record again.
        Assert.AreEqual("2", Rows("Client", "ClientID", intClientID)(0)("Concurrency").ToString, "the order updated the client")
        Assert.AreEqual(1, Rows("Orders", "ClientID", intClientID).Length)
    End Sub

    <Test()> _
    Public Sub OrderAfterAChangeOnTheServiceIsRefused()
        Dim intClientID As Integer = ExistingClient()
        Dim ctlShown As Control = Nothing
        Drive(Sub() objRegistration.ShowWizard(), _
              Sub(frmWiz)
                  ChooseMethod(frmWiz, "Web (Recommended)")
                  LogIn(frmWiz, "secret")
                  Dim objDetails As CYVETOWebService.clsContactFullDetails = Service().ClientDetail(intClientID)
                  ' Updating the client on the service after login leaves the wizard holding an
                  ' older copy of the record when it orders.
                  Service().ClientUpdate(intClientID, objDetails, False)
                  FillAndOrder(frmWiz)
                  ctlShown = Shown(frmWiz)
              End Sub)
        ' The refusal arrives as a message box, whose text Drive's message timer closed and kept
        ' in colMessages.
        Assert.IsTrue(colMessages.Exists(Function(strText) strText.StartsWith("Unable to update your details")))
        Assert.IsInstanceOf(GetType(ctl07Payment), ctlShown, "back to the payment page")
        ' No order is stored for the refused attempt.
        Assert.AreEqual(0, Rows("Orders", "ClientID", intClientID).Length)
    End Sub

    <Test()> _
    Public Sub HalfPriceOnlyAfterNoFreeUpgrade()
        ' The display type is set before the wizard opens; the expected price is half the full
        ' 49.95, 24.975.
        gobjAutoRegDisplayType = ctl11AutoRegMessage.AutoRegMessageDisplayType.NoFreeUpgrade
        NewClientOrder("Web (Recommended)")
        Dim objOrder As DataRow = TheOrder()
        Assert.AreEqual(24.975D, CDec(objOrder("TotalPriceExGST")))
        ' The USD line of the order carries the same halved amount as the order total.
        Assert.AreEqual(24.975D, CDec(Rows("OrderItem", "OrderID", objOrder("OrderID")).Single(Function(objItem) objItem("Currency").ToString = "USD")("SellAmt")))
    End Sub

    <Test()> _
    Public Sub AlreadyRegisteredIsRefusedByTheLicenceServer()
        ' The client exists on the service but has no purchase; the returned ID is not needed.
        ExistingClient()
        Dim strHeading As String = ""
        Dim ctlNext As Control = Nothing
        Drive(Sub() objRegistration.ShowWizard(), _
              Sub(frmWiz)
                  ' An empty method picks the "already registered" option.
                  ChooseMethod(frmWiz, "")
                  LogIn(frmWiz, "secret")
                  strHeading = CType(Shown(frmWiz), ctl11AutoRegMessage).lblHeading.Text
                  ' Next from the message page leads on to the details page so the client can buy.
                  frmWiz.cmdNext.PerformClick()
                  ctlNext = Shown(frmWiz)
              End Sub)
        Assert.AreEqual("You have not purchased this product from us", strHeading)
        Assert.IsInstanceOf(GetType(ctl05Details1), ctlNext)
        ' The refused check leaves the product unregistered.
        Assert.IsFalse(New PublicMethods().RegisteredCheck())
    End Sub

    <Test()> _
    Public Sub EmailOrderIsMailedToTheVendor()
        Dim strPaid As String = NewClientOrder("Email")
        StringAssert.Contains("have been emailed to us", strPaid)
        ' MailTo searches the decoded attachment as well, where the client's address sits inside
        ' an Email element.
        Dim strMail As String = MailTo("<Email>" & strEmail & "</Email>")
        StringAssert.Contains("CYVETO Registration Email", strMail)
        StringAssert.Contains("CYVETORegistrationClientDetails.xml", strMail)
    End Sub

    <Test()> _
    Public Sub FaxOrPostOrderIsSavedOnTheDesktop()
        Dim strPaid As String = NewClientOrder("Fax or Post")
        ' The paid page names the file the order form was saved to, and that file holds the
        ' client's email.
        StringAssert.Contains(gOrderFormSaveFileName, strPaid)
        StringAssert.Contains(strEmail, File.ReadAllText(gOrderFormSaveFileName))
    End Sub

    <Test()> _
    Public Sub NoConnectionPageLeadsOnOrBack()
        Dim ctlPages As New List(Of Control)
        ' An unusable address makes the connection check fail so the connection page is shown;
        ' Finally restores the address because the change is saved to the config file and would
        ' affect later tests.
        SetSetting("ConnectionCheckIPAddress", "no address")
        Try
            Drive(Sub() objRegistration.ShowWizard(), _
                  Sub(frmWiz)
                      ChooseMethod(frmWiz, "Web (Recommended)")
                      ctlPages.Add(Shown(frmWiz))
                      ' Next from the connection page goes on to the client page.
                      frmWiz.cmdNext.PerformClick()
                      ctlPages.Add(Shown(frmWiz))
                      frmWiz.ShowPage(3)
                      ' Previous from page 3 returns to the method page.
                      frmWiz.cmdPrevious.PerformClick()
                      ctlPages.Add(Shown(frmWiz))
                  End Sub)
        Finally
            SetSetting("ConnectionCheckIPAddress", "127.0.0.1")
        End Try
        Assert.IsInstanceOf(GetType(ctl03Connection), ctlPages(0))
        Assert.IsInstanceOf(GetType(ctl04Client), ctlPages(1))
        Assert.IsInstanceOf(GetType(ctl02Method), ctlPages(2))
    End Sub

    <Test()> _
    Public Sub PrivacyPolicyIsSavedBesideTheLibrary()
        Dim strPolicy As String = Path.Combine(Path.GetDirectoryName(GetType(Registration).Assembly.Location), "Privacy.htm")
        ' The file is deleted first so reading it afterwards proves the click wrote it.
        File.Delete(strPolicy)
        Drive(Sub() objRegistration.ShowWizard(), _
              Sub(frmWiz)
                  Try
                      ' OnLinkClicked needs the clicked link in its arguments; reflection wraps
                      ' any exception in TargetInvocationException, and only a Win32Exception
                      ' inside it is ignored.
                      UserClick(frmWiz.lklPrivacy, "OnLinkClicked", New LinkLabelLinkClickedEventArgs(frmWiz.lklPrivacy.Links(0)))
                  Catch ex As Reflection.TargetInvocationException When TypeOf ex.InnerException Is ComponentModel.Win32Exception
                      ' This Mono opens no document with Process.Start, even with a desktop opener.
                  End Try
              End Sub)
        Dim strSaved As String = File.ReadAllText(strPolicy)
        StringAssert.StartsWith("<font face='arial' size='2'><!-- Start of privacy policy", strSaved)
        ' The saved text starts with the policy's opening marker but holds no end marker.
        StringAssert.DoesNotContain("End of privacy policy", strSaved)
    End Sub

End Class
