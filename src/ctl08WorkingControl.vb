Imports CYVETO.Registration2003.CYVETOWebService

Partial Friend Class ctl08Working
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Builds the designer-generated child controls, including SaveFileDialog1, which SaveUserFile
    ''' falls back on when it cannot write to the desktop.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#Region "Public Interfaces"

    ''' <summary>
    ''' Contributes no values to the wizard's collected data. An empty Collection is returned on
    ''' every call because this step only submits what earlier steps gathered.
    ''' </summary>
    Public Function SaveData() As Collection
        Return New Collection
    End Function

    ''' <summary>
    ''' Always passes validation, so the wizard never blocks on this step. The real success or
    ''' failure of the submission is handled inside RefreshForm.
    ''' </summary>
    Public Function Valid() As Boolean

        ' everything is vaolid
        Return True

    End Function

#End Region

    ''' <summary>
    ''' Shared builder for the printable order form. CreateHTMLFile appends the page to it, and
    ''' CreateXMLFile later reads its current contents as the HTML body of the outgoing email. It
    ''' lives at class level so both methods see the same text.
    ''' </summary>
    Private strHTMLFile As New System.Text.StringBuilder
    ''' <summary>
    ''' Set to True by CreateXMLFile when the automatic SMTP send throws and the user is sent to the
    ''' mailto fallback instead.
    ''' </summary>
    Private EmailError As Boolean = False

#Region "GUI Code"

    Private Sub ctl08Working_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    End Sub

    ''' <summary>
    ''' Entry point for this wizard step. The parent passed in is cast to frmWizard below, so it
    ''' must be that form. The method shows a progress window, then submits by email, by printable
    ''' HTML file, or through the web service, depending on cboRegisterBy. On any web failure it
    ''' returns the wizard to the payment step. Otherwise it hides the navigation buttons and moves
    ''' on to the auto-registration message page.
    ''' </summary>
    Public Sub RefreshForm(ByVal parent As System.Windows.Forms.Control)

        ' allocate the parent
        Me.Parent = parent

        ' Reset first so that only the Email branch can turn the flag on. The Fax/Post and Web
        ' branches always leave it False, and so does an unmatched option.
        [Global].gobjDataColl.bolSubmittedOrder = False

        Dim frmWorking As FormWorking
        ' The progress window is shown and then repainted at once with Refresh. The web calls and
        ' file writing that follow run on the same thread, so without Refresh the window could
        ' stay unpainted until they finish.
        frmWorking = New FormWorking()
        frmWorking.Show()
        frmWorking.Refresh()

        ' what do we do?
        Select Case [Global].gobjDataColl.cboRegisterBy

            ' The flag records whether CreateXMLFile managed to send the email. It is True only
            ' when the SMTP send succeeded, and False when the mailto fallback was used.
            Case "Email"

                'If the order was submitted successfuly
                [Global].gobjDataColl.bolSubmittedOrder = CreateXMLFile()

            ' No success flag is kept for this option. CreateHTMLFile saves the form locally, and
            ' the user prints and sends it themselves.
            Case "Fax or Post"

                ' Does a HTML file
                CreateHTMLFile()

            ' RegisterUser must run before LodgeOrder. For a new client it stores the ID the
            ' server returns in txtClientContactID, and LodgeOrder submits the order against that
            ' ID.
            Case "Web (Recommended)"

                'Update Users profile
                If RegisterUser() Then
                    ' Reached only after the contact details were saved. A failure here leaves the
                    ' profile updated but no order lodged.
                    If LodgeOrder() Then
                        'Process completed Successfully
                    Else
                        ' The user is pointed to manual processing. The progress window is closed
                        ' and the wizard is sent back to the payment step. Exit Sub skips the
                        ' button changes and the move to the message page below.
                        MessageBox.Show("The order was not successful." & ControlChars.CrLf & ControlChars.CrLf & _
                        "Please contact CYVETO on info@vendor.example to complete your order manually.", _
                        "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        frmWorking.Close()
                        CType(Me.Parent, frmWizard).ShowPage(Registration.enumSteps.stepPayment)
                        Exit Sub
                    End If
                Else
                    ' RegisterUser already shows its own message for a concurrency conflict, so in
                    ' that case this second, generic message follows it. LodgeOrder is never
                    ' called on this path.
                    MessageBox.Show("There was an error updating your details on our servers." & ControlChars.CrLf & "Please try again later. If the problem persists please email info@vendor.example and we will process your order manually.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    CType(Me.Parent, frmWizard).ShowPage(Registration.enumSteps.stepPayment)
                    frmWorking.Close()
                    Exit Sub
                End If

        End Select

        ' Reached only on success, or when no branch matched. Both navigation buttons are hidden
        ' and disabled, so the user cannot step back and submit the same order again from the
        ' message page.
        With CType(Me.Parent, frmWizard)

            ' Update form
            .cmdNext.Visible = False
            .cmdNext.Enabled = False
            .cmdNext.Text = "Next >"

            .cmdPrevious.Visible = False
            .cmdPrevious.Enabled = False
            .cmdPrevious.Text = "Previous >"

        End With
        frmWorking.Close()
        ' Closes the progress window before moving on, so it does not stay over the next page.
        CType(Me.Parent, frmWizard).ShowPage(Registration.enumSteps.stepAutoRegMsg)
    End Sub
    ''' <summary>
    ''' Copies the globally collected form fields into a clsContactFullDetails object and sends it
    ''' to the ClientUpdate web method. A zero client ID means a new client: the value returned by
    ''' the service becomes the stored client ID, and the method returns True. For an existing
    ''' client, success requires both a return of "1" and bolConcurrecyMessage being True after the
    ''' call. Any exception is written to trace output and turned into False, so RefreshForm shows
    ''' its own error.
    ''' </summary>
    Private Function RegisterUser() As Boolean

        Dim bolConcurrecyMessage As Boolean
        Dim objPublicMethods As New PublicMethods
        Dim objRegistration As New CYVETOWebService.Registration
        ' The service endpoint and credentials are configured the same way as in LodgeOrder. The
        ' URL comes from PublicMethods and the credential from gobjWebServiceCredential, and both
        ' are set before any web call is made.
        Dim objNetCred As System.Net.NetworkCredential = gobjWebServiceCredential()
        objRegistration.Url = objPublicMethods.WebserviceURL
        objRegistration.Credentials = objNetCred

        'Create clsContactFullDetails object
        Dim ObjContactDetails As New clsContactFullDetails

        ObjContactDetails.FirstName = [Global].gobjDataColl.txtFirstName.ToString
        ObjContactDetails.Surname = [Global].gobjDataColl.txtLastName.ToString
        ObjContactDetails.CoName = [Global].gobjDataColl.txtCompanyName.ToString
        ObjContactDetails.Industry = [Global].gobjDataColl.txtIndustry.ToString
        ObjContactDetails.Email = [Global].gobjDataColl.txtEmail.ToString
        ObjContactDetails.Password = [Global].gobjDataColl.TxtPassword.ToString
        ObjContactDetails.Position = [Global].gobjDataColl.txtPosition.ToString
        ObjContactDetails.Address = [Global].gobjDataColl.txtStreet.ToString
        ObjContactDetails.Suburb = [Global].gobjDataColl.txtSuburb.ToString
        ObjContactDetails.State = [Global].gobjDataColl.txtState.ToString
        ObjContactDetails.Postcode = [Global].gobjDataColl.txtPostCode.ToString
        ObjContactDetails.Country = [Global].gobjDataColl.txtCountry.ToString
        ObjContactDetails.PAddress = [Global].gobjDataColl.txtStreet2.ToString
        ObjContactDetails.PSuburb = [Global].gobjDataColl.txtSuburb2.ToString
        ObjContactDetails.PState = [Global].gobjDataColl.txtState2.ToString
        ObjContactDetails.PPostcode = [Global].gobjDataColl.txtPostcode2.ToString
        ObjContactDetails.PCountry = [Global].gobjDataColl.txtCountry2.ToString
        ObjContactDetails.PhoneW = [Global].gobjDataColl.txtPhoneWork.ToString
        ObjContactDetails.FaxW = [Global].gobjDataColl.txtFaxWork.ToString
        ObjContactDetails.PhoneH = [Global].gobjDataColl.txtPhoneHome.ToString
        ObjContactDetails.FaxH = [Global].gobjDataColl.txtFaxHome.ToString
        ObjContactDetails.PhoneOther = [Global].gobjDataColl.txtMobile.ToString
        ObjContactDetails.WWW = [Global].gobjDataColl.txtwww.ToString
        ObjContactDetails.ReferredBy = [Global].gobjDataColl.txtFindUs.ToString
        ObjContactDetails.SearchEngine = [Global].gobjDataColl.txtSearchEngine.ToString
        ObjContactDetails.Note = [Global].gobjDataColl.txtComments.ToString
        ' The three opt-out values are converted with CStr because the contact object takes them
        ' as text. A Boolean becomes "True" or "False".
        ObjContactDetails.OffMailingEmail = CStr([Global].gobjDataColl.chkNoEmail)
        ObjContactDetails.OffMailingPostal = CStr([Global].gobjDataColl.chkNoPost)
        ObjContactDetails.OffMailingFax = CStr([Global].gobjDataColl.chkNoFax)
        ObjContactDetails.CurrencyID = [Global].gobjDataColl.cboCurrency
        ' The concurrency value collected at login is sent back unchanged. Going by the message
        ' below, the server uses it to detect details that changed since login.
        ObjContactDetails.Concurrency = [Global].gobjDataColl.txtConcurrency

        Try

            ' CDbl needs the stored ID text to be numeric. Non-numeric text throws, which is
            ' caught below and returns False. An ID of 0 is treated the same as a new client.
            If [Global].gobjDataColl.txtClientContactID.ToString = "" Or CDbl([Global].gobjDataColl.txtClientContactID.ToString) = 0 Then
                'If New user. Insert the data
                [Global].gobjDataColl.txtClientContactID = objRegistration.ClientUpdate(0, ObjContactDetails, False)
                Return True
            Else
                'If user is loggedin then update the data
                If objRegistration.ClientUpdate([Global].gobjDataColl.txtClientContactID, _
                                                ObjContactDetails, bolConcurrecyMessage) = "1" Then
                    ' The Boolean passed into ClientUpdate is read after the call. When it is
                    ' False, the update counts as a conflict even though the call returned "1".
                    If bolConcurrecyMessage Then
                        Return True
                    Else
                        MessageBox.Show("Unable to update your details. Your details have changed since you have logged in." & ControlChars.CrLf & "Please try again", "Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        Return False
                    End If

                Else
                    ' Any return other than "1" is a silent failure here. Only RefreshForm's
                    ' generic message reaches the user.
                    Return False
                End If
            End If
        Catch ex As Exception
            ' The switch level comes from the application configuration if one is present. The
            ' message is written only when that level includes errors, and False is returned
            ' either way.
            Dim myTraceSwitch As New TraceSwitch("myTraceSwitch", _
                                      "Will get value from config file if it exists")

            Trace.WriteLineIf(myTraceSwitch.TraceError, _
                "Error occured in ctl08Working.RegisterUser at " & Now.ToString & ": " & ex.Message)
            Return False
        End Try

    End Function
    ''' <summary>
    ''' Builds a pipe-separated note of the computer ID, payment method and card details, with
    ''' comments added when present. It then loads the product rows and base price for the selected
    ''' product and currency. For the NoFreeUpgrade display type, both the price and the row amounts
    ''' are halved. GST is applied only for AUD. The order is submitted with ClientSubmitOrder, and
    ''' a positive order ID counts as success. The confirmation email is then attempted, but its
    ''' result does not change the return value.
    ''' </summary>
    Private Function LodgeOrder() As Boolean

        ' re init the string
        Dim strText As String = ""
        ' allocate text value
        strText &= "Computer ID: " & [Global].gobjDataColl.txtPCID & " | "
        ' Each segment ends with " | " so that the server receives one line of labelled fields.
        ' The expiry date is last and has no trailing separator.
        strText &= "Payment Method " & [Global].gobjDataColl.cboPaymentType & " | "
        strText &= "Name on Credit Card: " & [Global].gobjDataColl.TxtCardName & " | "
        strText &= "Credit Card Number: " & [Global].gobjDataColl.txtCardNo & " | "
        strText &= "Expiration Date: " & [Global].gobjDataColl.txtExpiryDate

        ' Comments of one character or fewer are left out. For example, "x" is skipped, while "ok"
        ' adds "|Notes: ok".
        If [Global].gobjDataColl.txtComments.Length > 1 Then
            strText &= "|"
            strText &= "Notes: " & [Global].gobjDataColl.txtComments
        End If

        'Create Instance of the WebMethod class
        Dim objPublicMethods As New PublicMethods
        Dim objRegistration As New CYVETOWebService.Registration
        'Create NetworkCrdentials object to validate RegistratoinWebService
        Dim objNetCred As System.Net.NetworkCredential = gobjWebServiceCredential()
        'Assign the Credentials object to webService
        objRegistration.Url = objPublicMethods.WebserviceURL
        objRegistration.Credentials = objNetCred

        ' Starts True and is cleared only by the Catch. An exception in any of the three web calls
        ' therefore marks the whole order as failed.
        Dim bolProcessIsComplete As Boolean = True

        Dim iOrderID As Integer = 0
        Dim dGSTPercent As Decimal = 0
        Dim dProdPrice As Decimal = 0
        Dim dsProdRegistrationSelect As DataSet
        Try

            ' The returned DataSet is changed in place below and then passed to both
            ' ClientSubmitOrder and the confirmation email. Both calls therefore see the same
            ' adjusted amounts.
            dsProdRegistrationSelect = objRegistration.ProdRegistrationSelect([Global].gobjDataColl.txtProductName)

            dProdPrice = objRegistration.ProdRegistrationPrice([Global].gobjDataColl.txtProductName, _
                                                            [Global].gobjDataColl.cboCurrency, False)

            'Only for trial version display 50% discount for free upgrade
            If gobjAutoRegDisplayType = ctl11AutoRegMessage.AutoRegMessageDisplayType.NoFreeUpgrade Then
                ' The discount is applied to the base price and to every product row. For example,
                ' a base price of 200 becomes 100, and a row with SellAmt 150 and OriginalSellAmt
                ' 180 becomes 75 and 90. The other display types keep full price.
                dProdPrice = CDec(dProdPrice * 0.5)
                For Each objProduct As System.Data.DataRow In dsProdRegistrationSelect.Tables(0).Rows
                    objProduct.Item("SellAmt") = CDec(objProduct.Item("SellAmt").ToString) * 0.5
                    objProduct.Item("OriginalSellAmt") = CDec(objProduct.Item("OriginalSellAmt").ToString) * 0.5
                Next
            End If

            ' Any currency other than "AUD" leaves the GST percent at 0. The same value goes to
            ' the order and to the email, so they stay consistent.
            If [Global].gobjDataColl.cboCurrency = "AUD" Then
                dGSTPercent = gdblGSTPercent
            End If

            ' The client ID must already be set, which RegisterUser takes care of. The note built
            ' above travels with the order as its free-text part.
            iOrderID = objRegistration.ClientSubmitOrder([Global].gobjDataColl.txtClientContactID, _
                                                         dsProdRegistrationSelect, _
                                                         dProdPrice, _
                                                         dGSTPercent, _
                                                         strText)

        Catch ex As Exception
            bolProcessIsComplete = False
        End Try

        ' Both conditions are needed: no exception, and a positive order ID. A service that
        ' returns 0 without throwing is still treated as a failed order.
        If bolProcessIsComplete = True And iOrderID > 0 Then
            'The order was succesfully submitted. Send a confirmation email to the client
            Try
                Dim bolEmailSucceed As Boolean = False
                bolEmailSucceed = objRegistration.ClientOrderConfirmationEmail(dsProdRegistrationSelect, dGSTPercent, _
                                        dProdPrice, iOrderID, [Global].gobjDataColl.cboPaymentType.ToString, _
                                        [Global].gobjDataColl.txtFirstName, [Global].gobjDataColl.txtEmail)
            Catch ex As Exception

            End Try
            Return True
        Else
            Return False
        End If

    End Function
    ''' <summary>
    ''' Appends a printable HTML registration form to strHTMLFile. The layout is a single
    ''' four-column table of label and value pairs, covering order details, the user profile, both
    ''' addresses, phone numbers, feedback, payment, the sending details and the computer ID. The
    ''' result is saved to the desktop through SaveUserFile, and the path it returns is kept in
    ''' gOrderFormSaveFileName.
    ''' </summary>
    Private Sub CreateHTMLFile()

        'Start File
        strHTMLFile.Append("<html><head><title>CYVETO Registration Details</title></head>" & _
                            "<body onload=""window.print;"">" & _
                            "<center>")
        strHTMLFile.Append(System.Environment.NewLine)

        'Product Information
        strHTMLFile.Append("<font face='arial' size='5'>CYVETO REGISTRATION FORM</font>")
        strHTMLFile.Append(System.Environment.NewLine)
        Dim strDate As String
        Dim strProductName As String = [Global].gobjDataColl.txtProductName
        ' The version is written using the number's default ToString format. The XML output builds
        ' the same text, so both files show it identically.
        Dim strProductVersion As String = "Version " & [Global].gobjDataColl.dblProductVersion.ToString
        strHTMLFile.Append("<br><br><font face='arial' size='3'>" & strProductName & _
                                "</font><br><font face='arial' size='3'>" & strProductVersion & "</font>")
        strHTMLFile.Append("<br><br><br>")
        strHTMLFile.Append(System.Environment.NewLine)

        'Client Email and Password 
        strHTMLFile.Append("<table width='80%' border='0'>")
        strHTMLFile.Append("<tr><td colspan='4'><font face='arial' size='3'><b>Order Information</b></font></td></tr>")
        strHTMLFile.Append(System.Environment.NewLine)

        ' A new-client email takes priority and marks the order "No". Otherwise a current-client
        ' email marks it "Yes". When both are empty the cell stays blank.
        Dim strExistingClient As String = ""
        If [Global].gobjDataColl.txtNewClientEmail <> "" Then
            strExistingClient = "No"
        ElseIf [Global].gobjDataColl.txtCurrClientEmail <> "" Then
            strExistingClient = "Yes"
        End If
        strHTMLFile.Append("<tr><td><font face='arial' size='1'><b>Existing Client:</b></font></td>" & _
                        "<td><font face='arial' size='2'>" & strExistingClient & "</font></td>")
        strHTMLFile.Append("<td>&nbsp;</td>" & _
                            "<td>&nbsp;</td></tr>")
        strHTMLFile.Append(System.Environment.NewLine)

        Dim strClientEmail As String
        ' Uses the same priority as the Existing Client row, so the email shown always matches
        ' that row's answer.
        If [Global].gobjDataColl.txtNewClientEmail <> "" Then
            strClientEmail = [Global].gobjDataColl.txtNewClientEmail
        Else
            strClientEmail = [Global].gobjDataColl.txtCurrClientEmail
        End If
        strHTMLFile.Append("<tr><td><font face='arial' size='1'><b>Client Email:</b></font></td>" & _
                            "<td><font face='arial' size='2'>" & strClientEmail & "</font></td>")
        strHTMLFile.Append("<td><font face='arial' size='1'><b>Client Password:</b></font></td>" & _
                            "<td><font face='arial' size='2'>" & [Global].gobjDataColl.TxtPassword & "</font></td></tr>")
        strHTMLFile.Append(System.Environment.NewLine)
        ' A full-width row containing a horizontal rule. The same row separates the later sections
        ' so the printed page splits into clear blocks.
        strHTMLFile.Append("<tr><td colspan='4'><br><hr><br></td></tr>")
        strHTMLFile.Append(System.Environment.NewLine)

        'User Information
        strHTMLFile.Append("<tr><td colspan='4'><font face='arial' size='3'><b>" & _
                            "User Profile Information</b></font></td></tr>")
        strHTMLFile.Append(System.Environment.NewLine)
        'User Info
        strHTMLFile.Append("<tr><td width='15%'><font face='arial' size='1'><b>First Name:</b></font></td>" & _
                            "<td width='35%'><font face='arial' size='2'>" & [Global].gobjDataColl.txtFirstName & "</font></td>")
        strHTMLFile.Append(System.Environment.NewLine)
        strHTMLFile.Append("<td width='15%'><font face='arial' size='1'><b>Position:</b></font></td>" & _
                            "<td width='35%'><font face='arial' size='2'>" & [Global].gobjDataColl.txtPosition & "</font></td></tr>")
        strHTMLFile.Append(System.Environment.NewLine)
        strHTMLFile.Append("<tr><td><font face='arial' size='1'><b>Surname:</b></font></td>" & _
                            "<td><font face='arial' size='2'>" & [Global].gobjDataColl.txtLastName & "</font></td>")
        strHTMLFile.Append(System.Environment.NewLine)
        strHTMLFile.Append("<td><font face='arial' size='1'><b>Industry:</b></font></td>" & _
                            "<td><font face='arial' size='2'>" & [Global].gobjDataColl.txtIndustry & "</font></td></tr>")
        strHTMLFile.Append(System.Environment.NewLine)
        strHTMLFile.Append("<tr><td><font face='arial' size='1'><b>Company:</b></font></td>" & _
                            "<td><font face='arial' size='2'>" & [Global].gobjDataColl.txtCompanyName & "</font></td>")
        strHTMLFile.Append(System.Environment.NewLine)
        ' Empty cells pad the last profile row out to four columns, so the table grid stays
        ' aligned.
        strHTMLFile.Append("<td></td><td></td></tr>")
        strHTMLFile.Append(System.Environment.NewLine)


        ' contact details
        strHTMLFile.Append("<tr><td colspan='4'><font face='arial' size='2'><b>Business/Home Address</b></font></td></tr>")
        strHTMLFile.Append(System.Environment.NewLine)
        strHTMLFile.Append("<tr><td><font face='arial' size='1'><b>Street:</b></font></td>" & _
                            "<td><font face='arial' size='2'>" & [Global].gobjDataColl.txtStreet & "</font></td>")
        strHTMLFile.Append(System.Environment.NewLine)
        strHTMLFile.Append("<td><font face='arial' size='1'><b>Suburb:</b></font></td>" & _
                            "<td><font face='arial' size='2'>" & [Global].gobjDataColl.txtSuburb & "</font></td></tr>")
        strHTMLFile.Append(System.Environment.NewLine)
        strHTMLFile.Append("<tr><td><font face='arial' size='1'><b>Postcode:</b></font></td>" & _
                            "<td><font face='arial' size='2'>" & [Global].gobjDataColl.txtPostCode & "</font></td>")
        strHTMLFile.Append(System.Environment.NewLine)
        strHTMLFile.Append("<td><font face='arial' size='1'><b>State:</b></font></td>" & _
                            "<td><font face='arial' size='2'>" & [Global].gobjDataColl.txtState & "</font></td></tr>")
        strHTMLFile.Append(System.Environment.NewLine)
        ' The Country row is padded with a non-breaking space pair. Some browsers do not draw
        ' empty cells, and this keeps the row the same height as the others.
        strHTMLFile.Append("<tr><td><font face='arial' size='1'><b>Country:</b></font></td>" & _
                            "<td><font face='arial' size='2'>" & [Global].gobjDataColl.txtCountry & "</font></td>")
        strHTMLFile.Append(System.Environment.NewLine)
        strHTMLFile.Append("<td><font face='arial' size='1'><b>&nbsp;</b></font></td>" & _
                            "<td><font face='arial' size='2'>&nbsp;</font></td></tr>")
        strHTMLFile.Append(System.Environment.NewLine)

        strHTMLFile.Append("<tr><td colspan='4'><font face='arial' size='2'><b>Postal Address</b></font></td></tr>")
        strHTMLFile.Append(System.Environment.NewLine)
        strHTMLFile.Append("<tr><td><font face='arial' size='1'><b>Street:</b></font></td>" & _
                            "<td><font face='arial' size='2'>" & [Global].gobjDataColl.txtStreet2 & "</font></td>")
        strHTMLFile.Append(System.Environment.NewLine)
        ' A trailing &nbsp; keeps the postal Suburb cell from collapsing when the suburb is empty.
        strHTMLFile.Append("<td><font face='arial' size='1'><b>Suburb:</b></font></td>" & _
                            "<td><font face='arial' size='2'>" & [Global].gobjDataColl.txtSuburb2 & "&nbsp;</font></td></tr>")
        strHTMLFile.Append(System.Environment.NewLine)
        strHTMLFile.Append("<tr><td><font face='arial' size='1'><b>Postcode:</b></font></td>" & _
                            "<td><font face='arial' size='2'>" & [Global].gobjDataColl.txtPostcode2 & "</font></td>")
        strHTMLFile.Append(System.Environment.NewLine)
        strHTMLFile.Append("<td><font face='arial' size='1'><b>State:</b></font></td>" & _
                            "<td><font face='arial' size='2'>" & [Global].gobjDataColl.txtState2 & "</font></td></tr>")
        strHTMLFile.Append(System.Environment.NewLine)
        ' The postal Country value spans the three remaining columns instead of being padded,
        ' which leaves room for long country names.
        strHTMLFile.Append("<tr><td><font face='arial' size='1'><b>Country:</b></font></td>" & _
                            "<td colspan='3'><font face='arial' size='2'>" & [Global].gobjDataColl.txtCountry2 & "</font></td></tr>")
        strHTMLFile.Append(System.Environment.NewLine)

        strHTMLFile.Append("<tr><td colspan='4'><br></td></tr>")
        strHTMLFile.Append("<tr><td><font face='arial' size='1'><b>Telephone (h):</b></font></td>" & _
                            "<td><font face='arial' size='2'>" & [Global].gobjDataColl.txtPhoneHome & "</font></td>")
        strHTMLFile.Append(System.Environment.NewLine)
        strHTMLFile.Append("<td><font face='arial' size='1'><b>Telephone (w):</b></font></td>" & _
                            "<td><font face='arial' size='2'>" & [Global].gobjDataColl.txtPhoneWork & "</font></td></tr>")
        strHTMLFile.Append(System.Environment.NewLine)
        strHTMLFile.Append("<tr><td><font face='arial' size='1'><b>Fax (h):</b></font></td>" & _
                            "<td><font face='arial' size='2'>" & [Global].gobjDataColl.txtFaxHome & "</font></td>")
        strHTMLFile.Append(System.Environment.NewLine)
        strHTMLFile.Append("<td><font face='arial' size='1'><b>Fax (w):</b></font></td>" & _
                            "<td><font face='arial' size='2'>" & [Global].gobjDataColl.txtFaxWork & "</font></td></tr>")
        strHTMLFile.Append(System.Environment.NewLine)
        strHTMLFile.Append("<tr><td><font face='arial' size='1'><b>Mobile/Other:</b></font></td>" & _
                            "<td><font face='arial' size='2'>" & [Global].gobjDataColl.txtMobile & "</font></td>")
        strHTMLFile.Append(System.Environment.NewLine)
        strHTMLFile.Append("<td><font face='arial' size='1'><b>www:</b></font></td>" & _
                            "<td><font face='arial' size='2'>" & [Global].gobjDataColl.txtwww & "</font></td></tr>")
        strHTMLFile.Append(System.Environment.NewLine)
        strHTMLFile.Append("<tr><td><font face='arial' size='1'><b>&nbsp;</b></font></td>" & _
                            "<td><font face='arial' size='2'>&nbsp;</font></td>")
        strHTMLFile.Append(System.Environment.NewLine)
        strHTMLFile.Append("<td><font face='arial' size='1'><b>Email:</b></font></td>" & _
                            "<td><font face='arial' size='2'>" & [Global].gobjDataColl.txtEmail & "</font></td></tr>")
        strHTMLFile.Append(System.Environment.NewLine)


        ' feedback
        strHTMLFile.Append("<tr><td colspan='4'><font face='arial' size='3'><b>Feedback</b></font></td></tr>")
        strHTMLFile.Append(System.Environment.NewLine)
        ' The labels that follow carry colspan on the font tag rather than the td. Each of these
        ' rows still has one label cell followed by a value cell spanning two columns.
        strHTMLFile.Append("<tr><td><font face='arial' size='1' colspan='2'><b>How did you find us?</b></font></td>" & _
                            "<td colspan='2'><font face='arial' size='2'>" & [Global].gobjDataColl.txtFindUs & "</font></td></tr>")
        strHTMLFile.Append(System.Environment.NewLine)
        strHTMLFile.Append("<tr><td><font face='arial' size='1' colspan='2'><b>Which internet search engine do you prefer?</b></font></td>" & _
                            "<td colspan='2'><font face='arial' size='2'>" & [Global].gobjDataColl.txtSearchEngine & "</font></td></tr>")
        strHTMLFile.Append(System.Environment.NewLine)
        strHTMLFile.Append("<tr><td><font face='arial' size='1' colspan='2'><b>Questions and Comments please?</b></font></td>" & _
                            "<td colspan='2'><font face='arial' size='2'>" & [Global].gobjDataColl.txtComments & "</font></td></tr>")
        strHTMLFile.Append(System.Environment.NewLine)
        ' The opt-out values are written in their default string form, the same text that
        ' CreateXMLString puts into NeverEmail, NeverPost and NeverFax.
        strHTMLFile.Append("<tr><td><font face='arial' size='1' colspan='2'><b>Never Email information from CYVETO?</b></font></td>" & _
                            "<td colspan='2'><font face='arial' size='2'>" & [Global].gobjDataColl.chkNoEmail & "</font></td></tr>")
        strHTMLFile.Append(System.Environment.NewLine)
        strHTMLFile.Append("<tr><td><font face='arial' size='1' colspan='2'><b>Never Post information from CYVETO?</b></font></td>" & _
                            "<td colspan='2'><font face='arial' size='2'>" & [Global].gobjDataColl.chkNoPost & "</font></td></tr>")
        strHTMLFile.Append(System.Environment.NewLine)
        strHTMLFile.Append("<tr><td><font face='arial' size='1' colspan='2'><b>Never Fax information from CYVETO?</b></font></td>" & _
                            "<td colspan='2'><font face='arial' size='2'>" & [Global].gobjDataColl.chkNoFax & "</font></td></tr>")
        strHTMLFile.Append(System.Environment.NewLine)

        ' Payment
        strHTMLFile.Append("<tr><td colspan='4'><br><hr><br></td></tr>")
        strHTMLFile.Append(System.Environment.NewLine)
        strHTMLFile.Append("<tr><td colspan='4'><font face='arial' size='3'><b>Payment Options</b></font></td></tr>")
        strHTMLFile.Append(System.Environment.NewLine)
        strHTMLFile.Append("<tr><td><font face='arial' size='1'><b>Payment Method:</b></font></td>" & _
                            "<td colspan='3'><font face='arial' size='2'>" & [Global].gobjDataColl.cboPaymentType & "</font></td></tr>")
        strHTMLFile.Append(System.Environment.NewLine)

        ' Card rows appear only for payment types other than "Cheque", "Direct Debit (EFT)" and
        ' the "Please Select" placeholder. For example, a card type shows name, number and expiry,
        ' while "Cheque" falls to the free-text branch.
        If [Global].gobjDataColl.cboPaymentType <> "Cheque" And [Global].gobjDataColl.cboPaymentType <> "Direct Debit (EFT)" And [Global].gobjDataColl.cboPaymentType <> "Please Select" Then
            strHTMLFile.Append("<tr><td><font face='arial' size='1'><b>Card Name:</b></font></td>" & _
                                "<td><font face='arial' size='2'>" & [Global].gobjDataColl.TxtCardName & "</font></td>")
            strHTMLFile.Append(System.Environment.NewLine)
            strHTMLFile.Append("<td><font face='arial' size='1'><b>Card Number:</b></font></td>" & _
                                "<td><font face='arial' size='2'>" & [Global].gobjDataColl.txtCardNo & "</font></td></tr>")
            strHTMLFile.Append(System.Environment.NewLine)
            strHTMLFile.Append("<tr><td><font face='arial' size='1'><b>Expiry Date:</b></font></td>" & _
                                "<td colspan='3'><font face='arial' size='2'>" & [Global].gobjDataColl.txtExpiryDate & "</font></td></tr>")
            strHTMLFile.Append(System.Environment.NewLine)
        Else
            ' Line breaks in the free-text details are turned into <br> tags. Without this, HTML
            ' would collapse a multi-line entry into a single line.
            strHTMLFile.Append("<tr><td valign='top'><font face='arial' size='1'><b>Payment Details:</b></font></td>" & _
                                "<td colspan='3'><font face='arial' size='2'>" & Replace([Global].gobjDataColl.txtPaymentDetails, ControlChars.CrLf, "<br>") & _
                                "</font></td></tr>")
            strHTMLFile.Append(System.Environment.NewLine)
        End If


        strHTMLFile.Append("<tr><td colspan='4'><br><hr><br></td></tr>")
        strHTMLFile.Append(System.Environment.NewLine)


        ' Fixed block of send-to contact details, placed as one full-width row near the end of the
        ' page.
        Dim strFax As String = "<font face='arial' size='3'><b>Fax To:</b></font><br><font face='arial' size='2'>Sample Vendor Pty Limited +61 2 5550 0100 <br><br><font face='arial' size='3'><b>Send To:</b></font><br><font face='arial' size='2'>Sample Vendor Pty Limited <br> 1 - 3 Example Road <br>Sampletown, Sydney NSW 2000 <br>AUSTRALIA </font><br><br><font face='arial' size='3'><b>Email To:</b></font><br><font face='arial' size='2'>info@vendor.example</font>"



        strHTMLFile.Append("<tr><td colspan='4'><br>" & strFax & "</td></tr>")

        ' Computer information
        strHTMLFile.Append(System.Environment.NewLine)
        ' Three empty columns push the computer ID and date cell to the bottom-right corner of the
        ' last row.
        strHTMLFile.Append("<tr><td colspan='3'><font face='arial' size='2'>&nbsp;</font></td>")
        strHTMLFile.Append("<td valign='bottom' align='right'><font face='arial' size='1'>" & [Global].gobjDataColl.txtPCID & _
            "<br>" & strDate & _
            "</font></td>")
        strHTMLFile.Append(System.Environment.NewLine)
        ' The table is closed before the centring and the body, so the page ends with its tags
        ' properly nested.
        strHTMLFile.Append("</tr></table>")
        ' end
        strHTMLFile.Append("</center></body></html>")

        ' Save the file locally
        MsgBox("This application will attempt to save a datafile to your desktop.  If this attempt fails you will be prompted to save the file in a location you desire.", MsgBoxStyle.Information)
        ' SaveUserFile returns either the saved path or an empty string when the user cancels the
        ' fallback dialog. The stored value is whatever came back.
        gOrderFormSaveFileName = SaveUserFile(strHTMLFile.ToString, "CYVETORegistrationClientDetails.htm", System.Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory))


    End Sub
    ''' <summary>
    ''' Builds the XML version of the registration details by string concatenation, one element per
    ''' line. The root is ClientDetails, with product information, UserInformation (General,
    ''' BusinessAddress, PostalAddress and ContactDetails), FeedBack and PaymentOptions.
    ''' CreateXMLFile calls it twice: once for the saved file and once for the mailto body.
    ''' </summary>
    Private Function CreateXMLString() As String
        Dim strXml As New System.Text.StringBuilder
        strXml.Append("<?xml version='1.0' encoding='utf-8' ?>" & Environment.NewLine)
        strXml.Append("<ClientDetails>" & Environment.NewLine)

        'Product Information
        strXml.Append("<ProductName>" & [Global].gobjDataColl.txtProductName & "</ProductName>" & Environment.NewLine)
        ' "Version " is added in front so this element matches the version line printed on the
        ' HTML form.
        strXml.Append("<ProductVersion>Version " & [Global].gobjDataColl.dblProductVersion.ToString & "</ProductVersion>" & Environment.NewLine)
        strXml.Append("<PCID>" & [Global].gobjDataColl.txtPCID & "</PCID>" & Environment.NewLine)

        strXml.Append("<UserInformation>" & Environment.NewLine)
        strXml.Append("<General>" & Environment.NewLine)

        strXml.Append("<FirstName>" & [Global].gobjDataColl.txtFirstName & "</FirstName>" & Environment.NewLine)
        strXml.Append("<Surname>" & [Global].gobjDataColl.txtLastName & "</Surname>" & Environment.NewLine)
        strXml.Append("<Company>" & [Global].gobjDataColl.txtCompanyName & "</Company>" & Environment.NewLine)
        strXml.Append("<Position>" & [Global].gobjDataColl.txtPosition & "</Position>" & Environment.NewLine)
        strXml.Append("<Industry>" & [Global].gobjDataColl.txtIndustry & "</Industry>" & Environment.NewLine)
        strXml.Append("<Password>" & [Global].gobjDataColl.TxtPassword & "</Password>" & Environment.NewLine)

        strXml.Append("</General>" & Environment.NewLine)

        strXml.Append("<BusinessAddress>" & Environment.NewLine)
        strXml.Append("<Street>" & [Global].gobjDataColl.txtStreet & "</Street>" & Environment.NewLine)
        strXml.Append("<Postcode>" & [Global].gobjDataColl.txtPostCode & "</Postcode>" & Environment.NewLine)
        strXml.Append("<Country>" & [Global].gobjDataColl.txtCountry & "</Country>" & Environment.NewLine)
        strXml.Append("<Suburb>" & [Global].gobjDataColl.txtSuburb & "</Suburb>" & Environment.NewLine)
        strXml.Append("<State>" & [Global].gobjDataColl.txtState & "</State>" & Environment.NewLine)
        strXml.Append("</BusinessAddress>" & Environment.NewLine)

        strXml.Append("<PostalAddress>" & Environment.NewLine)
        strXml.Append("<Street>" & [Global].gobjDataColl.txtStreet2 & "</Street>" & Environment.NewLine)
        strXml.Append("<Postcode>" & [Global].gobjDataColl.txtPostcode2 & "</Postcode>" & Environment.NewLine)
        strXml.Append("<Country>" & [Global].gobjDataColl.txtCountry2 & "</Country>" & Environment.NewLine)
        strXml.Append("<Suburb>" & [Global].gobjDataColl.txtSuburb2 & "</Suburb>" & Environment.NewLine)
        strXml.Append("<State>" & [Global].gobjDataColl.txtState2 & "</State>" & Environment.NewLine)
        strXml.Append("</PostalAddress>" & Environment.NewLine)

        strXml.Append("<ContactDetails>" & Environment.NewLine)
        strXml.Append("<TelephoneHome>" & [Global].gobjDataColl.txtPhoneHome & "</TelephoneHome>" & Environment.NewLine)
        strXml.Append("<TelephoneWork>" & [Global].gobjDataColl.txtPhoneWork & "</TelephoneWork>" & Environment.NewLine)
        strXml.Append("<FaxHome>" & [Global].gobjDataColl.txtFaxHome & "</FaxHome>" & Environment.NewLine)
        strXml.Append("<FaxWork>" & [Global].gobjDataColl.txtFaxWork & "</FaxWork>" & Environment.NewLine)
        strXml.Append("<Mobile>" & [Global].gobjDataColl.txtMobile & "</Mobile>" & Environment.NewLine)
        strXml.Append("<WWW>" & [Global].gobjDataColl.txtwww & "</WWW>" & Environment.NewLine)
        strXml.Append("<Email>" & [Global].gobjDataColl.txtEmail & "</Email>" & Environment.NewLine)
        strXml.Append("</ContactDetails>" & Environment.NewLine)

        strXml.Append("</UserInformation>" & Environment.NewLine)

        strXml.Append("<FeedBack>" & Environment.NewLine)
        strXml.Append("<FindUs>" & [Global].gobjDataColl.txtFindUs & "</FindUs>" & Environment.NewLine)
        strXml.Append("<SearchEngine>" & [Global].gobjDataColl.txtSearchEngine & "</SearchEngine>" & Environment.NewLine)
        strXml.Append("<Questions>" & [Global].gobjDataColl.txtComments & "</Questions>" & Environment.NewLine)
        strXml.Append("<NeverEmail>" & [Global].gobjDataColl.chkNoEmail & "</NeverEmail>" & Environment.NewLine)
        strXml.Append("<NeverPost>" & [Global].gobjDataColl.chkNoPost & "</NeverPost>" & Environment.NewLine)
        strXml.Append("<NeverFax>" & [Global].gobjDataColl.chkNoFax & "</NeverFax>" & Environment.NewLine)
        strXml.Append("</FeedBack>" & Environment.NewLine)

        strXml.Append("<PaymentOptions>" & Environment.NewLine)
        strXml.Append("<PaymentMethod>" & [Global].gobjDataColl.cboPaymentType & "</PaymentMethod>" & Environment.NewLine)
        ' Card fields and OtherDetails are all written whatever the payment type. The reader of
        ' the file decides which ones apply, unlike the HTML form, which shows only one set.
        strXml.Append("<CardName>" & [Global].gobjDataColl.TxtCardName & "</CardName>" & Environment.NewLine)
        strXml.Append("<CardNumber>" & [Global].gobjDataColl.txtCardNo & "</CardNumber>" & Environment.NewLine)
        strXml.Append("<CardExpiry>" & [Global].gobjDataColl.txtExpiryDate & "</CardExpiry>" & Environment.NewLine)
        strXml.Append("<OtherDetails>" & [Global].gobjDataColl.txtPaymentDetails & "</OtherDetails>" & Environment.NewLine)
        strXml.Append("</PaymentOptions>" & Environment.NewLine)

        strXml.Append("</ClientDetails>" & Environment.NewLine)

        Return strXml.ToString

    End Function
    ''' <summary>
    ''' Saves the XML details to the desktop first, so a file exists to attach. When cboRegisterBy
    ''' is "Email", the file is then sent as an attachment over SMTP, with strHTMLFile as the HTML
    ''' body. A successful send deletes the local file and returns True. A failed send opens a
    ''' mailto link instead, sets EmailError and returns False. For any other registration option
    ''' the method returns the Boolean default, False.
    ''' </summary>
    Private Function CreateXMLFile() As Boolean

        MsgBox("This application will attempt to save a datafile containing your registration details to your desktop and then email it to CYVETO." & ControlChars.CrLf & "If this attempt fails you will be prompted to save the file in a location you desire.", MsgBoxStyle.Information)
        'Create XMLFile and save it on desktop
        gOrderFormSaveFileName = SaveUserFile(CreateXMLString, "CYVETORegistrationClientDetails.xml", System.Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory))
        'Sends Status Report
        If [Global].gobjDataColl.cboRegisterBy = "Email" Then

            ' A second progress window is opened for the duration of the send. The Finally block
            ' hides it on every path out of the Try.
            Dim frmWorking As FormWorking
            frmWorking = New FormWorking()
            frmWorking.Show()
            frmWorking.Refresh()

            'Create a new email message
            Dim objMailMessage As New System.Web.Mail.MailMessage

            ' needed to add these
            objMailMessage.To = "info@vendor.example"
            objMailMessage.From = "productregistration@vendor.example"

            'attach this file to the mail object
            objMailMessage.Attachments.Add(New System.Web.Mail.MailAttachment(gOrderFormSaveFileName))
            objMailMessage.Subject = "CYVETO Registration Email"
            'Set this email as HTML Formated
            objMailMessage.BodyFormat = System.Web.Mail.MailFormat.Html
            'Fill in the message body
            objMailMessage.Body = strHTMLFile.ToString

            Try

                ' The SMTP host is read from the shared setting "SmtpServer" through gstrSetting,
                ' with a host name as its second argument. It is assigned before Send, because
                ' SmtpMail uses this static property for every message.
                System.Web.Mail.SmtpMail.SmtpServer = gstrSetting("SmtpServer", "mail.vendor.example")
                System.Web.Mail.SmtpMail.Send(objMailMessage)
                Try
                    ' The local copy is deleted only after a successful send. A failed delete is
                    ' ignored, so it cannot turn a delivered email into a reported failure.
                    System.IO.File.Delete(gOrderFormSaveFileName)
                Catch ex As Exception

                End Try
                Return True 'email ok
            Catch ex As Exception
                ' Email failed, open mailto link
                MsgBox("The email could not be sent automatically. Please proceed with attaching and emailing the file manually. " & vbLf & vbCr & "Please find the file to be attached here " & gOrderFormSaveFileName & vbLf & vbCr & vbLf & vbCr & " By clicking OK your default email application will be launched attach the file and send the email to continue with the registration process")
                Try
                    ' Starting a mailto URI opens the user's default mail client with the XML text
                    ' in the body. If no handler is registered the exception is ignored, and the
                    ' user is left with the saved file only.
                    System.Diagnostics.Process.Start("mailto:info@vendor.example?subject=CYVETO Registration Details&Body=Please send this email so we can process your registration <br> " & CreateXMLString)
                Catch ex2 As Exception

                End Try
                ' The method returns False here even though a mail client may have opened.
                ' RefreshForm therefore records the order as not submitted.
                EmailError = True
                Return False 'email failed
            Finally
                ' Runs on both the success and failure returns. The message reference is dropped
                ' and the progress window is hidden before control goes back to RefreshForm.
                objMailMessage = Nothing
                frmWorking.Hide()
            End Try

        End If
    End Function
    ''' <summary>
    ''' Writes the given text to strTempLocation\strFileName, overwriting any existing file, and
    ''' returns that path. If anything in the write throws, it falls back to a save dialog whose
    ''' filter is chosen from the file's extension. It returns the path the user picked, or an empty
    ''' string if the dialog is cancelled.
    ''' </summary>
    Private Function SaveUserFile(ByVal strHtmlFile As String, ByVal strFileName As String, ByVal strTempLocation As String) As String

        Dim strPath As String

        Try
            ' FileMode.Create replaces an existing file of the same name. Repeated registrations
            ' therefore overwrite the previous desktop copy instead of failing.
            Dim objFilestream As New System.IO.FileStream(strTempLocation & "\" & strFileName, IO.FileMode.Create)
            Dim objStreamWriter As New System.IO.StreamWriter(objFilestream)
            objStreamWriter.Write(strHtmlFile)
            ' The writer is closed before the stream so that buffered text is flushed into the
            ' file.
            objStreamWriter.Close()
            objFilestream.Close()

            ' The returned path is built exactly as it was for the write, so callers get the file
            ' that was just created.
            strPath = strTempLocation & "\" & strFileName
            Return strPath

        Catch ex As Exception
            'Prompt user
            If strFileName.Substring(strFileName.LastIndexOf(".") + 1, 3) = "xml" Then
                Me.SaveFileDialog1.Filter = "XML Files|*.xml"
            Else
                Me.SaveFileDialog1.Filter = "HTML Files|*.htm"
            End If

            SaveFileDialog1.FilterIndex = 0
            ' The suggested name defaults to the same file name used for the desktop attempt, so
            ' only the folder changes.
            SaveFileDialog1.FileName = strFileName
            If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                ' OpenFile opens the chosen file for writing, and the result is cast to FileStream
                ' so it can be written the same way as the desktop path.
                Dim objFilestream As IO.FileStream = CType(SaveFileDialog1.OpenFile, IO.FileStream)
                Dim objStreamWriter As New System.IO.StreamWriter(objFilestream)
                objStreamWriter.Write(strHtmlFile)
                objStreamWriter.Close()
                objFilestream.Close()
                ' FileName holds the full path the user picked after the dialog closes. Callers
                ' store it and may attach it to the email.
                Return SaveFileDialog1.FileName
            End If

            ' A cancelled dialog gives an empty path. The file is not saved anywhere in this case.
            Return ""

        End Try

    End Function

#End Region

End Class
