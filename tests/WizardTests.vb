Imports NUnit.Framework

''' <summary>
''' The registration wizard, the unlock key, the about screen and unregistering, as ShowWizard and
''' ShowAbout open them.
''' </summary>
<TestFixture()> _
Public Class WizardTests

    ''' <summary>
    ''' Clicking the intro page's register panel must lead straight to the method page, whose
    ''' register-by list holds exactly three choices in this order.
    ''' </summary>
    <Test()> _
    Public Sub RegisterOnTheIntroPageOpensTheMethodPage()
        Dim objRegistration As Registration = NewRegistration(enumRegisterType.Uses, 3)
        Dim ctlShown As Control = Nothing
        Drive(Sub() objRegistration.ShowWizard(), _
              Sub(frmWiz)
                  UserClick(CType(Page(frmWiz, 0), ctl00Intro).pnlRegister)
                  ctlShown = Shown(frmWiz)
              End Sub)
        Assert.IsInstanceOf(GetType(ctl02Method), ctlShown)
        CollectionAssert.AreEqual(New String() {"Web (Recommended)", "Email", "Fax or Post"}, CType(ctlShown, ctl02Method).cboRegisterBy.Items)
    End Sub

    ''' <summary>
    ''' A key that fails the check still reaches the registered page, which reports "INVALID KEY";
    ''' Previous returns to the method page, and the product stays unregistered.
    ''' </summary>
    <Test()> _
    Public Sub WrongUnlockKeyIsInvalidAndPreviousLeadsBack()
        Dim objRegistration As Registration = NewRegistration(enumRegisterType.Uses, 3)
        Dim strResult As String = ""
        Dim ctlBack As Control = Nothing
        Drive(Sub() objRegistration.ShowWizard(), _
              Sub(frmWiz)
                  ' Page index 2 is the method page, the same index that Page casts to ctl02Method
                  ' below.
                  frmWiz.ShowPage(2)
                  Dim ctlMethod As ctl02Method = CType(Page(frmWiz, 2), ctl02Method)
                  ' With register-now checked, Next must lead to ctl10Registered, as the cast two
                  ' steps later requires.
                  ctlMethod.optRegisterNow.Checked = True
                  ctlMethod.txtRegKey.Text = "12345678-Jane Citizen"
                  frmWiz.cmdNext.PerformClick()
                  ' Results are copied into outer variables so the assertions can run after Drive
                  ' returns.
                  strResult = CType(Shown(frmWiz), ctl10Registered).lblRegistered.Text
                  frmWiz.cmdPrevious.PerformClick()
                  ctlBack = Shown(frmWiz)
              End Sub)
        Assert.AreEqual("INVALID KEY", strResult)
        Assert.IsInstanceOf(GetType(ctl02Method), ctlBack)
        ' A fresh PublicMethods reads the stored state, so a rejected key must have left nothing
        ' registered.
        Assert.IsFalse(New PublicMethods().RegisteredCheck())
    End Sub

    ''' <summary>
    ''' With 5 uses, About shows the name with its version, features one per line and the uses left;
    ''' its Next acts as Register Now, and the count stays at 5.
    ''' </summary>
    <Test()> _
    Public Sub AboutScreenShowsTheProductAndSpendsNoUse()
        Dim objRegistration As Registration = NewRegistration(enumRegisterType.Uses, 5)
        Dim ctlAbout As ctl01About = Nothing
        Dim ctlNext As Control = Nothing
        Drive(Sub() objRegistration.ShowAbout(), _
              Sub(frmWiz)
                  ctlAbout = CType(Shown(frmWiz), ctl01About)
                  frmWiz.cmdNext.PerformClick()
                  ctlNext = Shown(frmWiz)
              End Sub)
        Assert.AreEqual("Sample Product Version 1.5", ctlAbout.lblRegistration.Text)
        ' The features are expected one per line, joined by vbCrLf.
        Assert.AreEqual("Fast" & vbCrLf & "Small", ctlAbout.lblFunctionality.Text)
        StringAssert.StartsWith("You have 5 Uses remaining", ctlAbout.lblNote2.Text)
        Assert.IsInstanceOf(GetType(ctl02Method), ctlNext, "Register Now")
        Assert.AreEqual("5", UsesLeft())
    End Sub

    <Test()> _
    Public Sub AboutDialogShowsARegisteredProduct()
        ' Registration and the registered-to name are stored before the dialog opens, so About
        ' reads them from there.
        NewRegistration(enumRegisterType.Uses, 5).IsRegistered(True)
        Call New PublicMethods().WriteXMLFile(XMLRowNumber.RegisteredTo, "Jane Citizen")
        Dim ctlAbout As ctl01About = Nothing
        Dim bolNextShown As Boolean = True
        ' Only the name, version and owner are asserted here, not the functionality text.
        Drive(Sub() Call New AboutDialog("Sample Product", 2.5, "One[br]Two", "", "").ShowAbout(), _
              Sub(frmWiz)
                  ctlAbout = CType(Shown(frmWiz), ctl01About)
                  bolNextShown = frmWiz.cmdNext.Visible
              End Sub)
        Assert.AreEqual("Sample Product Version 2.5", ctlAbout.lblRegistration.Text)
        Assert.AreEqual("Jane Citizen", ctlAbout.lblRegisteredTo.Text)
        ' A registered product gets no Next button on the About screen.
        Assert.IsFalse(bolNextShown, "no Register Now for a registered product")
    End Sub

    <Test()> _
    Public Sub DoubleClickOnTheHiddenLabelUnregisters()
        Dim objRegistration As Registration = NewRegistration(enumRegisterType.Uses, 5)
        objRegistration.IsRegistered(True)
        Drive(Sub() objRegistration.ShowWizard(), _
              Sub(frmWiz) UserClick(frmWiz.lblUnregester, "OnDoubleClick"))
        CollectionAssert.Contains(colMessages, "Product is Unregistered.")
        ' After unregistering, the uses left must read 5 again.
        Assert.AreEqual("5", UsesLeft(), "the spent use is back")
    End Sub

End Class
