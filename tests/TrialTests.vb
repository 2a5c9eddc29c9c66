Imports NUnit.Framework

''' <summary>
''' The trial check in uses and days mode, its answer and the non-silent check, and the rules of
''' the licence data they rest on.
''' </summary>
<TestFixture()> _
Public Class TrialTests

    <Test()> _
    Public Sub UsesModeSpendsOneUseACallUntilUnregistered()
        ' Uses mode with two uses; nothing is stored until the first check runs.
        Dim objRegistration As Registration = NewRegistration(enumRegisterType.Uses, 2)
        ' The first silent check answers Trialling and creates both the licence file and the
        ' registry key.
        Assert.AreEqual("Trialling", State(objRegistration.IsRegistered(True)))
        Assert.IsTrue(IO.File.Exists(gstrXMLFileLocation), "common.cyveto")
        Assert.IsNotNull(Microsoft.Win32.Registry.CurrentUser.OpenSubKey(gstrRegistryLocation), "registry key")

        ' Each Init followed by a silent check spends one use: with two uses the first two checks
        ' answer Trialling and the third Unregistered.
        objRegistration.Init(enumRegisterType.Uses, 2, "Sample Product", 1.5, "", "", "")
        Assert.AreEqual("Trialling", State(objRegistration.IsRegistered(True)))
        objRegistration.Init(enumRegisterType.Uses, 2, "Sample Product", 1.5, "", "", "")
        Assert.AreEqual("Unregistered", State(objRegistration.IsRegistered(True)))
    End Sub

    <Test()> _
    Public Sub DaysModeTrialsUntilTheStoredDate()
        Dim objRegistration As Registration = NewRegistration(enumRegisterType.Days, 5)
        Assert.AreEqual("Trialling", State(objRegistration.IsRegistered(True)))
        ' Days mode stores the end date, today plus five days, rather than a count.
        Assert.AreEqual(Date.Today.AddDays(5), CDate(New PublicMethods().ReadXMLFile(XMLRowNumber.DaysLeft)))

        ' Writing yesterday's date moves the stored end into the past, so after Init the check
        ' answers Unregistered.
        Call New PublicMethods().WriteXMLFile(XMLRowNumber.DaysLeft, Date.Today.AddDays(-1).ToShortDateString)
        objRegistration.Init(enumRegisterType.Days, 5, "Sample Product", 1.5, "", "", "")
        Assert.AreEqual("Unregistered", State(objRegistration.IsRegistered(True)))
    End Sub

    <Test()> _
    Public Sub DecryptGivesThePlainState()
        Dim objRegistration As Registration = NewRegistration(enumRegisterType.Uses, 2)
        ' Encrypt and Decrypt round-trip the state text with the key that State also uses.
        Assert.AreEqual("Registered", objRegistration.Decrypt(New PublicMethods().Encrypt("Registered"), bytKey))
    End Sub

    <Test()> _
    Public Sub NonSilentCheckShowsIntroAndContinueOrQuit()
        Dim objRegistration As Registration = NewRegistration(enumRegisterType.Uses, 3)
        Dim strRemaining As String = ""
        Dim strAnswer As String = ""
        ' Without True the check opens the wizard modally, so Drive is needed to answer it.
        Drive(Sub() strAnswer = objRegistration.IsRegistered(), _
              Sub(frmWiz)
                  Dim ctlIntro As ctl00Intro = CType(Page(frmWiz, 0), ctl00Intro)
                  strRemaining = ctlIntro.lblRemaining.Text
                  UserClick(ctlIntro.pnlEval)
              End Sub)
        ' Three uses less the one spent by this call leave two.
        Assert.AreEqual("2 uses remaining", strRemaining)
        Assert.AreEqual("Trialling", State(strAnswer))

        objRegistration.Init(enumRegisterType.Uses, 3, "Sample Product", 1.5, "", "", "")
        Drive(Sub() strAnswer = objRegistration.IsRegistered(), _
              Sub(frmWiz) UserClick(CType(Page(frmWiz, 0), ctl00Intro).pnlQuit))
        Assert.AreEqual("DeniedUserAgreement", State(strAnswer))
        ' Three uses less the one spent in the first run give two; the Quit run leaves that count
        ' unchanged.
        Assert.AreEqual("2", UsesLeft(), "the use spent by Quit is given back")
    End Sub

    <Test()> _
    Public Sub ExpiredTrialSaysSoOnTheIntroPage()
        ' With zero uses the trial has already expired when the wizard opens.
        Dim objRegistration As Registration = NewRegistration(enumRegisterType.Uses, 0)
        Dim strRemaining As String = ""
        Drive(Sub() objRegistration.ShowWizard(), _
              Sub(frmWiz) strRemaining = CType(Page(frmWiz, 0), ctl00Intro).lblRemaining.Text)
        Assert.AreEqual("This product's trial period has expired.", strRemaining)
    End Sub

    <Test()> _
    Public Sub LicenceDataKeepsTheLowestUsesAndEarliestDate()
        Dim objRegistration As Registration = NewRegistration(enumRegisterType.Uses, 5)
        objRegistration.IsRegistered(True)
        IO.File.Delete(gstrXMLFileLocation)
        objRegistration.Init(enumRegisterType.Uses, 5, "Sample Product", 1.5, "", "", "")
        objRegistration.IsRegistered(True)
        ' Two checks of five uses leave three, even though the licence file was deleted between
        ' them, because the registry copy kept the count.
        Assert.AreEqual("3", UsesLeft(), "deleting common.cyveto gives no uses back")

        objRegistration = NewRegistration(enumRegisterType.Days, 5)
        objRegistration.IsRegistered(True)
        Dim objKey As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(gstrRegistryLocation, True)
        ' Only the registry copy gets a date two days back; the read returns it, the earlier of
        ' the two copies.
        objKey.SetValue(XMLRowNumber.DaysLeft, New PublicMethods().Encrypt(Date.Today.AddDays(-2).ToShortDateString))
        objKey.Close()
        Assert.AreEqual(Date.Today.AddDays(-2), CDate(New PublicMethods().ReadXMLFile(XMLRowNumber.DaysLeft)))
    End Sub

    <Test()> _
    Public Sub ObsoleteChecksAnswerFalse()
        ' Both older checks answer False for these arguments.
        Assert.IsFalse(New CYVETORegistration().NewYearCheck("Sample Product", 5, 1))
        Assert.IsFalse(New CYVETORegistration().YearlyCheck("Sample Product", 5, 1))
    End Sub

End Class
