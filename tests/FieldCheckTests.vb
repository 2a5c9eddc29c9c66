Imports NUnit.Framework

''' <summary>
''' Field checks: each page's Valid refuses an empty or malformed required field, marks it, and
''' accepts the page once it is filled. Then the Validation rules those checks rest on.
''' </summary>
<TestFixture()> _
Public Class FieldCheckTests

    ''' <summary>
    ''' NUnit runs this before every test, so each page below is built after NewRegistration has
    ''' deleted common.cyveto, cleared the registry key and reset the shared gobjDataColl and flags.
    ''' </summary>
    <SetUp()> _
    Public Sub SetUp()
        ' The returned Registration is thrown away; the call is made only for its side effects on
        ' the shared state that the pages are built against.
        NewRegistration(enumRegisterType.Uses, 3)
    End Sub

    <Test()> _
    Public Sub MethodPageNeedsAMethodOrAKey()
        ' The page is created on its own, outside any wizard, so Valid and SaveData are tested
        ' directly with no Next button involved.
        Dim ctlPage As New ctl02Method
        Assert.IsFalse(ctlPage.Valid(), "no method picked")
        ' A failed check leaves a non-empty message on the page's error provider against the
        ' combo; only its presence is asserted, not its wording.
        Assert.AreNotEqual("", ctlPage.errErrorProvider.GetError(ctlPage.cboRegisterBy))
        ' Index 1 is the second entry of the combo, which SaveData stores as "Email" under
        ' MethodDetail.
        ctlPage.cboRegisterBy.SelectedIndex = 1
        Assert.IsTrue(ctlPage.Valid())
        Assert.AreEqual("Email", ctlPage.SaveData()("MethodDetail"))

        ' Choosing to register now adds a new requirement, a key in txtRegKey, so a page that was
        ' valid a moment ago fails again.
        ctlPage.optRegisterNow.Checked = True
        Assert.IsFalse(ctlPage.Valid(), "no key typed")
        ctlPage.txtRegKey.Text = "1234"
        Assert.IsTrue(ctlPage.Valid())
        Assert.AreEqual("RegisterNow", ctlPage.SaveData()("Method"))
    End Sub

    <Test()> _
    Public Sub ClientPageNeedsAnEmailAndAnExistingClientsPassword()
        Dim ctlPage As New ctl04Client
        ' The address has nothing after the @, which Valid treats as malformed.
        ctlPage.txtEmail.Text = "jane@"
        Assert.IsFalse(ctlPage.Valid(), "malformed email")
        Assert.AreNotEqual("", ctlPage.errErrorProvider.GetError(ctlPage.txtEmail))
        ctlPage.txtEmail.Text = "jane@example.com"
        Assert.IsTrue(ctlPage.Valid())

        ' Choosing the existing-client option makes the password box required as well as the
        ' email.
        ctlPage.optExistingClient.Checked = True
        Assert.IsFalse(ctlPage.Valid(), "no password")
        ctlPage.txtPassword.Text = "secret"
        Assert.IsTrue(ctlPage.Valid())
        Assert.AreEqual("Existing", ctlPage.SaveData()("Style"))
    End Sub

    <Test()> _
    Public Sub DetailsPageNeedsNamesMatchingPasswordsAndAddress()
        Dim ctlPage As New ctl05Details1
        Assert.IsFalse(ctlPage.Valid())
        Assert.AreNotEqual("", ctlPage.errErrorProvider.GetError(ctlPage.txtFirstName))
        ' One character in each required box is enough to pass the empty check.
        For Each objBox As TextBox In New TextBox() {ctlPage.txtFirstName, ctlPage.txtLastName, ctlPage.txtStreet, ctlPage.txtSuburb, ctlPage.txtState, ctlPage.txtPostCode, ctlPage.txtCountry}
            objBox.Text = "x"
        Next
        ctlPage.txtPassword.Text = "secret"
        ' The two entries differ only in the case of the last letter, so the match check is
        ' case-sensitive.
        ctlPage.txtReEnter.Text = "secreT"
        Assert.IsFalse(ctlPage.Valid(), "passwords differ")
        Assert.AreNotEqual("", ctlPage.errErrorProvider.GetError(ctlPage.txtReEnter))
        ctlPage.txtReEnter.Text = "secret"
        Assert.IsTrue(ctlPage.Valid())
    End Sub

    <Test()> _
    Public Sub ContactPageNeedsAValidEmail()
        Dim ctlPage As New ctl06Details2
        ctlPage.txtEmail.Text = "not an email"
        Assert.IsFalse(ctlPage.Valid())
        Assert.AreNotEqual("", ctlPage.errErrorProvider.GetError(ctlPage.txtEmail))
        ctlPage.txtEmail.Text = "jane@example.com"
        Assert.IsTrue(ctlPage.Valid())
    End Sub

    <Test()> _
    Public Sub PaymentPageNeedsAMethodAndAValidCard()
        Dim ctlPage As New ctl07Payment
        ' UserClick raises the combo's OnClick by reflection so the page's click handlers run
        ' before Valid, as they would for a user.
        UserClick(ctlPage.cboPaymentType)
        Assert.IsFalse(ctlPage.Valid(), "Please Select")
        Assert.AreNotEqual("", ctlPage.errErrorProvider.GetError(ctlPage.cboPaymentType))
        ctlPage.cboPaymentType.SelectedItem = "Credit Card - VISA"
        ctlPage.TxtCardName.Text = "Jane Citizen"
        ' Twelve digits is below the thirteen that ValidCCCardNumber needs, so only the card
        ' number field is marked.
        ctlPage.txtCardNo.Text = "4111 1111 1111"
        ' Right keeps the last two digits of next year, giving an expiry of December next year in
        ' MM/YY form that is never in the past.
        ctlPage.txtExpiryDate.Text = "12/" & Right(CStr(Now.Year + 1), 2)
        Assert.IsFalse(ctlPage.Valid(), "12 digits")
        Assert.AreNotEqual("", ctlPage.errErrorProvider.GetError(ctlPage.txtCardNo))
        ctlPage.txtCardNo.Text = "4111 1111 1111 1111"
        ' With the card number fixed, a month of 13 is enough on its own to fail the page.
        ctlPage.txtExpiryDate.Text = "13/99"
        Assert.IsFalse(ctlPage.Valid(), "month 13")
        ctlPage.txtExpiryDate.Text = "12/" & Right(CStr(Now.Year + 1), 2)
        Assert.IsTrue(ctlPage.Valid())
    End Sub

    <Test()> _
    Public Sub ExpiryDateAndCardNumberRulesAtTheirEdges()
        Dim strThisYear As String = Right(CStr(Now.Year), 2)
        ' December of the current year is accepted because no month of this year comes after it.
        Assert.IsTrue(ValidMMYYDate("12/" & strThisYear))
        Assert.IsFalse(ValidMMYYDate("12/" & Right(CStr(Now.Year - 1), 2)), "past year")
        Assert.IsFalse(ValidMMYYDate("13/" & strThisYear), "month 13")
        Assert.IsFalse(ValidMMYYDate("1299"), "no slash")
        Dim strNextYear As String = Right(CStr(Now.Year + 1), 2)
        Assert.IsFalse(ValidMMYYDate("00/" & strNextYear), "month 0")
        ' A four-digit year is refused, so only the exact MM/YY form passes.
        Assert.IsFalse(ValidMMYYDate("01/20" & strNextYear), "mm/yyyy")
        Assert.IsFalse(ValidMMYYDate("x12/" & strNextYear), "text before mm/yy")
        ' Skipped in January, when no earlier month of this year exists; Format pads the month, so
        ' 3 becomes "03".
        If Now.Month > 1 Then Assert.IsFalse(ValidMMYYDate(Format(Now.Month - 1, "00") & "/" & strThisYear), "last month")

        Assert.IsFalse(ValidCCCardNumber("4111 1111 1111"), "12 digits")
        ' Dashes and spaces are ignored when digits are counted, so this counts as thirteen
        ' digits.
        Assert.IsTrue(ValidCCCardNumber("4111-1111 1111-1"), "13 digits, dashes and spaces")
        Assert.IsTrue(ValidCCCardNumber("4111111111111111111"), "19 digits")
        Assert.IsFalse(ValidCCCardNumber("411111111111111111111"), "21 digits")
        Assert.IsFalse(ValidCCCardNumber("4111 1111 1111 111x"), "not a number")
    End Sub

    <Test()> _
    Public Sub UnlockKeyCheckIgnoresTheNameAfterTheDash()
        Dim objPublicMethods As New PublicMethods
        ' EnCode ignores everything from the dash onwards, while a change in the last character of
        ' the key changes its result.
        Assert.AreEqual(objPublicMethods.EnCode("ABCDEF"), objPublicMethods.EnCode("ABCDEF-Jane Citizen"))
        Assert.AreNotEqual(objPublicMethods.EnCode("ABCDEF"), objPublicMethods.EnCode("ABCDEG"))
    End Sub

End Class
