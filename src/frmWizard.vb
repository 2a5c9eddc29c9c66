Option Explicit On


Friend Class frmWizard
	Inherits System.Windows.Forms.Form

    Private ctlPage As Object
	Private intCurrentPage As Integer
    Public Pages As New Hashtable


    Protected Overloads Sub Dispose()
    End Sub

    Public Sub ShowPage(ByVal PageID As Integer)

        'This sub is used to change to each of the wizard's pages


#Region " Setting the buttons with thier correct states"

        If [Global].gobjDataColl.bolAboutScreen Then 'This part sets up the buttons for the about screen
            cmdPrevious.Visible = False
            cmdPrevious.Enabled = False
            cmdPrevious.Text = "< Previous"

            If [Global].gobjDataColl.strIsRegistered <> "Registered" Then
                cmdNext.Visible = True
                cmdNext.Enabled = True
                cmdNext.Text = "Register Now"
            Else
                cmdNext.Visible = False
                cmdNext.Enabled = False
            End If

            cmdAccept.Visible = True
            cmdAccept.Enabled = True
            cmdAccept.Text = "OK"
            Me.AcceptButton = Me.cmdAccept
            Me.CancelButton = Me.cmdCancel
            Me.ActiveControl = Me.cmdAccept
            cmdCancel.Visible = False
        Else 'This part sets up the buttons for the wizard
            cmdPrevious.Visible = True
            cmdPrevious.Enabled = True
            cmdPrevious.Text = "< Previous"

            cmdNext.Visible = True
            cmdNext.Enabled = True
            cmdNext.Text = "Next >"

            cmdAccept.Visible = True
            cmdAccept.Enabled = True

            If [Global].gobjDataColl.strIsRegistered = "Unregistered" Then
                cmdAccept.Text = "Register Later"
            Else
                cmdAccept.Text = "I Agree" 'Means I agree to the end users agreement
            End If

            cmdCancel.Visible = True
            cmdCancel.Enabled = True
            cmdCancel.Text = "Cancel"
        End If
#End Region

#Region " Remove the page if it is there and set the value of the current page "

        Try
            'Need to remove the existing page before adding in the next one
            If Me.Controls.Contains(ctlPage) Then
                Me.Controls.Remove(ctlPage)
            End If
        Catch
            'If the user open the application, closes it then opens himself, it'll throw an error since there's never any CTLpage in the controls to remove
        End Try
        intCurrentPage = PageID 'Set the current page so the buttons know what to do
#End Region

        If Me.Pages.Contains(PageID.ToString) Then
            'If the page is already loaded
            ctlPage = CType(Me.Pages.Item(PageID.ToString), System.Windows.Forms.Control)
        Else
            'Need to load a new page into the hashtable
            Select Case PageID
                Case 0 : Pages.Add(PageID.ToString, New ctl00Intro)
                Case 1 : Pages.Add(PageID.ToString, New ctl01About)
                Case 2 : Pages.Add(PageID.ToString, New ctl02Method)
                Case 3 : Pages.Add(PageID.ToString, New ctl03Connection)
                Case 4 : Pages.Add(PageID.ToString, New ctl04Client)
                Case 5 : Pages.Add(PageID.ToString, New ctl05Details1)
                Case 6 : Pages.Add(PageID.ToString, New ctl06Details2)
                Case 7 : Pages.Add(PageID.ToString, New ctl07Payment)
                Case 8 : Pages.Add(PageID.ToString, New ctl08Working)
                Case 9 : Pages.Add(PageID.ToString, New ctl09Paid)
                Case 10 : Pages.Add(PageID.ToString, New ctl10Registered)
                Case 11 : Pages.Add(PageID.ToString, New ctl11AutoRegMessage)
            End Select


            'Calibrate the page size to the current screen resolution
            Dim g As Graphics = Me.CreateGraphics
            Dim dpixRatio As Double = g.DpiX / 96

            ctlPage = Me.Pages(PageID.ToString)

            With ctlPage
                .BackColor = Color.White
                .Location = New Point(CInt(119 * dpixRatio), CInt(76 * dpixRatio))
                .Name = "ctlPage" & PageID.ToString
                .Size = New Size(CInt(472 * dpixRatio), CInt(368 * dpixRatio))
                .TabIndex = 1
            End With
        End If

        'Here set the default states for each of the pages to be used:
        '      Hide/unhide buttons, clear the page data if required etc
        Select Case PageID
            Case 0 'Intro Page
                cmdPrevious.Visible = False
                cmdNext.Visible = False
                cmdAccept.Visible = False
                cmdCancel.Visible = False
            Case 1 'About Page
                cmdPrevious.Visible = False
                cmdPrevious.Enabled = False
            Case 4 'Client Page
                Pages.Item(PageID.ToString).RefreshForm()
            Case 7 'ctl07Payment page
                Pages.Item(PageID.ToString).UpdateProductPrice()
            Case 8 'Working page
                Pages.Item(PageID.ToString).RefreshForm(Me)
            Case 9 'Payment has been paid page
                cmdPrevious.Visible = False
                cmdPrevious.Enabled = False
                cmdNext.Visible = False
            Case 10 'Registered page
                Pages.Item(PageID.ToString).CheckRegistrationId(Me)
            Case 11 'AutoReg page
                Pages.Item(PageID.ToString).RefreshForm()
        End Select

        'And now show the page
        Me.Controls.Add(ctlPage)

    End Sub


    Public Sub cmdAccept_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdAccept.Click
        ' Within About Dialog: Close and launch wizard
        ' Within Agreement Dilalog: Close Wizard without Registering
        [Global].gbolUserAcceptedAgreement = True
        Me.Hide()
    End Sub


    Public Sub cmdCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancel.Click

        'Check if the user has used up all his/her Uses. Use to Reg Later.
        [Global].gbolUserAcceptedAgreement = False

        If Not ([Global].gbolIncreasedUsersUses) Then

            [Global].gbolIncreasedUsersUses = True

            Dim objPublicMethod As New PublicMethods
            Dim intUsesRemaining As Integer = objPublicMethod.UsesRemaining([Global].gobjDataColl.strUsesType)

            If ([Global].gobjDataColl.strUsesType = enumRegisterType.Uses And intUsesRemaining > 0) Then
                objPublicMethod.IncrementNoOfUses()
            End If

        End If

        Me.Hide()

    End Sub


    Public Sub cmdNext_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdNext.Click
        'This checks to see if all the fields are entered correctly
        If Not Me.ctlPage.Valid() Then
            Exit Sub
        End If

        'This takes the data from that page and puts it into the data collection class
        Select Case intCurrentPage
            Case 0 'Intro Page
                ShowPage(2)
            Case 2 'Register By
                ProcessPage2()
            Case 3
                If [Global].gobjDataColl.txtRegBox = "" Then
                    ShowPage(4)
                End If
            Case 4 'Clients Details
                ProcessPage4()
            Case 5 'Details 1 Page
                'This method takes the data from the page and puts it into the apropate place in the data collection class and saves the post code
                With CType(Me.ctlPage, ctl05Details1)
                    [Global].gobjDataColl.txtFirstName = .SaveData()("txtFirstName").ToString()
                    [Global].gobjDataColl.txtLastName = .SaveData()("txtLastName").ToString()
                    [Global].gobjDataColl.txtCompanyName = .SaveData()("txtCompanyName").ToString()
                    [Global].gobjDataColl.txtPosition = .SaveData()("txtPosition").ToString()
                    [Global].gobjDataColl.txtIndustry = .SaveData()("txtIndustry").ToString()
                    [Global].gobjDataColl.TxtPassword = .SaveData()("txtPassword").ToString()
                    [Global].gobjDataColl.TxtReEnter = .SaveData()("txtReEnter").ToString()
                    'Save the postal address details
                    [Global].gobjDataColl.txtStreet = .SaveData()("txtStreet").ToString()
                    [Global].gobjDataColl.txtSuburb = .SaveData()("txtSuburb").ToString()
                    [Global].gobjDataColl.txtState = .SaveData()("txtState").ToString()
                    [Global].gobjDataColl.txtPostCode = .SaveData()("txtPostCode").ToString()
                    [Global].gobjDataColl.txtCountry = .SaveData()("txtCountry").ToString()
                    'Save the physcal address details
                    [Global].gobjDataColl.txtStreet2 = .SaveData()("txtStreet2").ToString()
                    [Global].gobjDataColl.txtSuburb2 = .SaveData()("txtSuburb2").ToString()
                    [Global].gobjDataColl.txtState2 = .SaveData()("txtState2").ToString()
                    [Global].gobjDataColl.txtPostcode2 = .SaveData()("txtPostCode2").ToString()
                    [Global].gobjDataColl.txtCountry2 = .SaveData()("txtCountry2").ToString()
                End With
                ShowPage(6)
            Case 6 'Details 2 Page
                'This method takes the data from the page and puts it into the apropate place in the data collection class and saves the post code
                With CType(Me.ctlPage, ctl06Details2)
                    [Global].gobjDataColl.txtPhoneWork = .SaveData()("txtPhoneWork").ToString()
                    [Global].gobjDataColl.txtPhoneHome = .SaveData()("txtPhoneHome").ToString()
                    [Global].gobjDataColl.txtMobile = .SaveData()("txtMobile").ToString()
                    [Global].gobjDataColl.txtFaxWork = .SaveData()("txtFaxWork").ToString()
                    [Global].gobjDataColl.txtFaxHome = .SaveData()("txtFaxHome").ToString()
                    [Global].gobjDataColl.txtwww = .SaveData()("txtwww").ToString()
                    [Global].gobjDataColl.txtEmail = .SaveData()("txtEmail").ToString()
                    [Global].gobjDataColl.txtFindUs = .SaveData()("txtFindUs").ToString()
                    [Global].gobjDataColl.txtSearchEngine = .SaveData()("txtSearchEngine").ToString()
                    [Global].gobjDataColl.chkNoEmail = Convert.ToBoolean(.SaveData()("chkNoEmail").ToString())
                    [Global].gobjDataColl.chkNoPost = Convert.ToBoolean(.SaveData()("chkNoPost").ToString())
                    [Global].gobjDataColl.chkNoFax = Convert.ToBoolean(.SaveData()("chkNoFax").ToString())
                    [Global].gobjDataColl.cboCurrency = .SaveData()("cboCurrency").ToString()
                End With
                ShowPage(7)
            Case 7 'Payment Page
                'This method takes the data from the page and puts it into the apropriate place in the data collection class
                With CType(Me.ctlPage, ctl07Payment)
                    [Global].gobjDataColl.cboPaymentType = .SaveData()("cboPaymentType").ToString()
                    [Global].gobjDataColl.TxtCardName = .SaveData()("TxtCardName").ToString()
                    [Global].gobjDataColl.txtCardNo = .SaveData()("txtCardNo").ToString()
                    [Global].gobjDataColl.txtExpiryDate = .SaveData()("txtExpiryDate").ToString()
                    [Global].gobjDataColl.txtPaymentDetails = .SaveData()("txtPaymentDetails").ToString()
                    [Global].gobjDataColl.txtComments = .SaveData()("txtComments").ToString()
                End With
                ShowPage(8)
            Case 8 'Working Page
                ShowPage(9)
            Case 9 'Paid Page
                ShowPage(10)
            Case 10 'Registered Page
                Me.Hide() 'Just unload the form when finnished
            Case 11 'AutoReg Page
                ShowPage(5)
            Case Else
                If [Global].gobjDataColl.bolAboutScreen = True Then
                    cmdNext.Visible = True
                    cmdNext.Enabled = True
                    cmdNext.Text = "Next >"

                    cmdPrevious.Visible = True
                    cmdPrevious.Enabled = True
                    cmdPrevious.Text = "< Previous"
                End If
                ShowPage(intCurrentPage + 1)
        End Select

    End Sub


    Private Sub cmdPrevious_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdPrevious.Click
        'This make sure that the back buttons goes to the correct places because some of the pages don't go backwards step by step
        Select Case intCurrentPage
            Case 1 'Following are the pages that do not have a previous button except less simple pages.
            Case 2 'Register by still goes back in multiples if need be because its already been set
                If [Global].gobjDataColl.bolAboutScreen = True Then
                    ShowPage(1)
                Else
                    ShowPage(0)
                End If
            Case 4
                ShowPage(2)
            Case 10 'Process screen
                ShowPage(2)
            Case 11 'AutoReg screen
                ShowPage(4)
            Case Else
                ShowPage(intCurrentPage - 1)
        End Select
    End Sub

    Private Sub frmWizard_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'Moving the LinkLabel, PictureBox is the parent of LinkLabel.
        lklPrivacy.Parent = PictureBox1
        lklPrivacy.BackColor = Color.FromArgb(0, lklPrivacy.BackColor)
        lklPrivacy.Top = lklPrivacy.Top - PictureBox1.Top

        'Setting stuff for the about page
        Me.lblVersion.Text &= System.Reflection.Assembly.GetExecutingAssembly.GetName.Version.Major.ToString & "." & System.Reflection.Assembly.GetExecutingAssembly.GetName.Version.Minor.ToString

    End Sub


    Private Sub ProcessPage2()
        Dim ctlRegBy As ctl02Method = CType(Me.ctlPage, ctl02Method)

        If ctlRegBy.SaveData()("Method").ToString() = "RegisterBy" Then
            [Global].gobjDataColl.cboRegisterBy = ctlRegBy.SaveData()("MethodDetail").ToString()
            [Global].gobjDataColl.txtRegBox = ""
            [Global].gobjDataColl.bolRegisteredAlready = False

            If [Global].gobjDataColl.cboRegisterBy = "Web (Recommended)" Then
                Dim frmConnection As New FormWorking
                frmConnection.Show()
                frmConnection.Refresh()

                If IsConnected() = True Then
                    frmConnection.Hide()
                    ShowPage(4)
                Else
                    frmConnection.Hide()
                    ShowPage(3)
                End If

            Else
                ShowPage(4)
            End If

        ElseIf ctlRegBy.SaveData()("Method").ToString() = "RegisterNow" Then
            [Global].gobjDataColl.cboRegisterBy = ""
            [Global].gobjDataColl.txtRegBox = ctlRegBy.SaveData()("MethodDetail").ToString()
            [Global].gobjDataColl.bolRegisteredAlready = False
            ShowPage(10)

        ElseIf ctlRegBy.SaveData()("Method").ToString() = "RegisteredAlready" Then
            [Global].gobjDataColl.cboRegisterBy = "Web (Recommended)"
            [Global].gobjDataColl.txtRegBox = ""
            [Global].gobjDataColl.bolRegisteredAlready = True

            Dim frmConnection As New FormWorking
            frmConnection.Show()
            frmConnection.Refresh()

            If IsConnected() = True Then
                frmConnection.Hide()
                ShowPage(4)
            Else
                frmConnection.Hide()
                ShowPage(3)
            End If
        End If
    End Sub

    Private Sub ProcessPage4()
        Dim ctlClientDetail As ctl04Client = CType(Me.ctlPage, ctl04Client)
        ctlClientDetail.lblEmailError.Text = ""
        ctlClientDetail.lblLoginError.Text = ""
        [Global].gobjDataColl.txtNewClientEmail = ""
        [Global].gobjDataColl.txtCurrClientEmail = ""
        [Global].gobjDataColl.txtCurrPassword = ""

        'Get the email address and password (if supplied)
        If ctlClientDetail.SaveData()("Style").ToString() = "New" Then
            [Global].gobjDataColl.txtNewClientEmail = ctlClientDetail.SaveData()("Email").ToString()
        Else
            [Global].gobjDataColl.txtCurrClientEmail = ctlClientDetail.SaveData()("Email").ToString()
            [Global].gobjDataColl.txtCurrPassword = ctlClientDetail.SaveData()("Password").ToString()
        End If

        'Set error variables to signify no error
        [Global].gobjDataColl.bolLoginError = False
        [Global].gobjDataColl.bolConnectionToWebservice = False

        'Create objects required
        Dim objPublicMethods As New PublicMethods
        Dim webRegistration As New CYVETOWebService.Registration
        Dim ncCredentials As Net.NetworkCredential = gobjWebServiceCredential()
        webRegistration.Url = objPublicMethods.WebserviceURL()
        webRegistration.Credentials = ncCredentials


        'Login to user based on email and possibly password
        If [Global].gobjDataColl.txtNewClientEmail = "" Then 'Login a current client

            Dim intClientContactID As Integer = 0

            'show form saying waiting for network
            Dim frmwait As New FormWorking()
            frmwait.Show()
            frmwait.Refresh()

            'pass the user details to the web service and then evaluate the results
            Try
                intClientContactID = webRegistration.ClientContactLoginSelect([Global].gobjDataColl.txtCurrClientEmail, [Global].gobjDataColl.txtCurrPassword, "", "", "Login though CYVETO Registration")
                [Global].gobjDataColl.bolConnectionToWebservice = True

            Catch e As Exception
                'Record the connection to the webservice has failed
                Dim myTraceSwitch As TraceSwitch = New TraceSwitch("myTraceSwitch", "Will get value from config file if it exists")
                Trace.WriteLineIf(myTraceSwitch.TraceError, "Error occured in frmWizard.ProcessPage4 when attempting to access the webservice for login at " & Now.ToString & ": " & e.Message)

            End Try


            'Check to see if webservice access was successful
            If intClientContactID = 0 Then
                'The webservice connection failed or the user login failed
                [Global].gobjDataColl.bolLoginError = True
                ctlClientDetail.UpdateUI()
                frmwait.Close()
                ShowPage(4)
            Else
                'The user was found and the webservice connection was made

                'Fill client data into the data object
                FillClientData(webRegistration, CType(intClientContactID, String))

                'Write login credentials to registry for that user to save them from entering them again 
                objPublicMethods.WriteRegistry([Global].RegistryAdditionalRowNumber.ClientContactID, CType(intClientContactID, String))
                objPublicMethods.WriteRegistry([Global].RegistryAdditionalRowNumber.Email, [Global].gobjDataColl.txtCurrClientEmail)
                objPublicMethods.WriteRegistry([Global].RegistryAdditionalRowNumber.Password, [Global].gobjDataColl.txtCurrPassword)


                Dim objRegistrationInfo As CYVETOWebService.clsRegistrationInfo = webRegistration.ProdRegistrationInfo([Global].gobjDataColl.txtProductName, intClientContactID)
                frmwait.Close()

                'Check that the user wants to buy this product and also that the user wants to reregister the program
                Dim ts As TimeSpan = objRegistrationInfo.DateLastRegistered.Subtract(Date.MinValue)
                If ts.Days = 0 Then
                    If [Global].gobjDataColl.bolRegisteredAlready Then
                        'The user has said that they have already registered this product. However the 
                        'registration database shows that this product was never purchased.
                        [Global].gobjAutoRegDisplayType = ctl11AutoRegMessage.AutoRegMessageDisplayType.ProductNotPurchased
                        ShowPage(11)
                    Else
                        ShowPage(5)
                    End If
                Else
                    'Do the normal autoregistration processing
                    ProcessAutoReg(webRegistration, objRegistrationInfo, CType(intClientContactID, String))
                End If
            End If
        Else 'Begin new client creation
            'Just check if the email address is in the database 
            Dim bolUserFound As Boolean = False

            'show form saying waiting for network
            Dim frmwait As New FormWorking()
            frmwait.Show()
            frmwait.Refresh()

            Try
                bolUserFound = Convert.ToBoolean(webRegistration.ClientEmailExistSelect([Global].gobjDataColl.txtNewClientEmail))
                [Global].gobjDataColl.bolConnectionToWebservice = True
            Catch
            End Try

            frmwait.Close()

            If bolUserFound = True Then
                'Oh no, the user is already in the database
                [Global].gobjDataColl.bolLoginError = True
                ctlClientDetail.UpdateUI()
                ShowPage(4)
            Else
                'Jump to next page, great!
                ShowPage(5)
            End If
        End If

    End Sub

    Private Sub ProcessAutoReg(ByVal objweb As CYVETOWebService.Registration, ByVal objRegistrationInfo As CYVETOWebService.clsRegistrationInfo, ByVal intClientContactID As String)
        [Global].gdblNewestVersion = CDbl(objRegistrationInfo.NewestVersionRegistered)

        'Set the dblProductVersion variable to always be what the user is registering
        Dim dblProdVersion As Double = [Global].gobjDataColl.dblProductVersion

        'Is there a registration for the current product?
        If [Global].gdblNewestVersion = 0 Then
            'If no, then this user has never bought this product. Just set these variables so this shows in the diary
            [Global].gdblNewestVersion = dblProdVersion
        End If

        Dim ts As TimeSpan

        'Check if they have registered twice in one month
        If objRegistrationInfo.HasRegisteredToManyTimesThisMonth = True Then
            'This user has already registered the product try to change this
            If [Global].gobjDataColl.bolRegisteredAlready = True Then
                'This user has already registered the product try to change this
                objweb.ClientDiaryInsertWithClientTime(CInt(intClientContactID), "PRDFU", dblProdVersion.ToString, [Global].gobjDataColl.txtProductName, [Global].gobjDataColl.txtRegBox, [Global].gobjDataColl.txtPCID, System.Environment.UserName & "/" & System.Environment.UserDomainName & "/" & System.Environment.MachineName, System.DateTime.Now)

                'Show the error message to the user
                [Global].gobjAutoRegDisplayType = ctl11AutoRegMessage.AutoRegMessageDisplayType.RegisteredToManyTimesThisMonth
                ShowPage(11)
            Else
                ShowPage(5)
            End If

        ElseIf [Global].gdblNewestVersion < dblProdVersion Then
            'The client deserves a free upgrade - as the latest version that they have purchased is
            'less than the new registration version
            RegisterUser(objweb, dblProdVersion, intClientContactID)

        Else
            ts = DateTime.Now.Subtract(objRegistrationInfo.DateLastRegistered)
            If ts.Days <= 365 Then
                'The client deserves a free upgrade - as they have purchased something in the last year
                RegisterUser(objweb, dblProdVersion, intClientContactID)
            Else
                If [Global].gobjDataColl.bolRegisteredAlready = True Then 'This is taking care of reinstalling the same product
                    'No free upgrade has been given (this client is more than a year behind on buying his product)
                    [Global].gobjDataColl.dblProductPrice = [Global].gobjDataColl.dblProductPrice * 0.5
                    objweb.ClientDiaryInsertWithClientTime(CInt(intClientContactID), "PRDFT", dblProdVersion.ToString, [Global].gobjDataColl.txtProductName, [Global].gobjDataColl.txtRegBox, [Global].gobjDataColl.txtPCID, System.Environment.UserName & "/" & System.Environment.UserDomainName & "/" & System.Environment.MachineName, System.DateTime.Now)

                    'Show the error message to the user
                    [Global].gobjAutoRegDisplayType = ctl11AutoRegMessage.AutoRegMessageDisplayType.NoFreeUpgrade
                    ShowPage(11)

                Else 'Taking care of Upgrade, but the product ID was not found in the CYVETO database


                    ShowPage(5)

                End If
            End If
        End If

    End Sub


    Private Sub RegisterUser(ByVal objweb As CYVETOWebService.Registration, ByVal dblProdVersion As Double, ByVal intClientContactID As String)
        'Register the user into the system
        Dim objPublicMethod As New PublicMethods
        [Global].gobjDataColl.txtRegBox = objPublicMethod.EnCode([Global].gobjDataColl.txtPCID) & "-" & [Global].gobjDataColl.txtFirstName & " " & [Global].gobjDataColl.txtLastName
        objweb.ClientDiaryInsertWithClientTime(CInt(intClientContactID), "PRDREG", dblProdVersion.ToString, [Global].gobjDataColl.txtProductName, [Global].gobjDataColl.txtRegBox, [Global].gobjDataColl.txtPCID, System.Environment.UserName & "/" & System.Environment.UserDomainName & "/" & System.Environment.MachineName, System.DateTime.Now)

        Me.ShowPage(10)
    End Sub

    Private Sub FillClientData(ByVal objweb As CYVETOWebService.Registration, ByVal intClientContactID As String)
        Dim objRegContactFullDetails As CYVETOWebService.clsContactFullDetails = objweb.ClientDetail(CInt(intClientContactID))

        'Fill in the data object with relevent information
        [Global].gobjDataColl.txtClientContactID = CInt(intClientContactID)
        [Global].gobjDataColl.txtConcurrency = objRegContactFullDetails.Concurrency

        [Global].gobjDataColl.TxtPassword = [Global].gobjDataColl.txtCurrPassword
        [Global].gobjDataColl.TxtReEnter = [Global].gobjDataColl.txtCurrPassword

        [Global].gobjDataColl.txtFirstName = objRegContactFullDetails.FirstName.ToString()
        [Global].gobjDataColl.txtLastName = objRegContactFullDetails.Surname.ToString()
        [Global].gobjDataColl.txtCompanyName = objRegContactFullDetails.CoName.ToString()
        [Global].gobjDataColl.txtIndustry = objRegContactFullDetails.Industry.ToString()
        [Global].gobjDataColl.txtPosition = objRegContactFullDetails.Position.ToString()

        [Global].gobjDataColl.txtStreet = objRegContactFullDetails.Address.ToString()
        [Global].gobjDataColl.txtSuburb = objRegContactFullDetails.Suburb.ToString()
        [Global].gobjDataColl.txtState = objRegContactFullDetails.State.ToString()
        [Global].gobjDataColl.txtPostCode = objRegContactFullDetails.Postcode.ToString()
        [Global].gobjDataColl.txtCountry = objRegContactFullDetails.Country.ToString()

        [Global].gobjDataColl.txtStreet2 = objRegContactFullDetails.PAddress.ToString()
        [Global].gobjDataColl.txtSuburb2 = objRegContactFullDetails.PSuburb.ToString()
        [Global].gobjDataColl.txtState2 = objRegContactFullDetails.PState.ToString()
        [Global].gobjDataColl.txtPostcode2 = objRegContactFullDetails.PPostcode.ToString()
        [Global].gobjDataColl.txtCountry2 = objRegContactFullDetails.PCountry.ToString()

        [Global].gobjDataColl.txtPhoneWork = objRegContactFullDetails.PhoneW.ToString()
        [Global].gobjDataColl.txtFaxWork = objRegContactFullDetails.FaxW.ToString()
        [Global].gobjDataColl.txtPhoneHome = objRegContactFullDetails.PhoneH.ToString()
        [Global].gobjDataColl.txtFaxHome = objRegContactFullDetails.FaxH.ToString()
        [Global].gobjDataColl.txtMobile = objRegContactFullDetails.PhoneOther.ToString()

        [Global].gobjDataColl.txtwww = objRegContactFullDetails.WWW.ToString()
        [Global].gobjDataColl.txtFindUs = objRegContactFullDetails.ReferredBy
        [Global].gobjDataColl.txtSearchEngine = objRegContactFullDetails.SearchEngine
        [Global].gobjDataColl.txtComments = objRegContactFullDetails.Note
        [Global].gobjDataColl.chkNoEmail = CBool(objRegContactFullDetails.OffMailingEmail) 'To say they don't recieve emails
        [Global].gobjDataColl.chkNoPost = CBool(objRegContactFullDetails.OffMailingPostal)
        [Global].gobjDataColl.chkNoFax = CBool(objRegContactFullDetails.OffMailingFax)
        [Global].gobjDataColl.dblProductPrice = Convert.ToDouble(objweb.ProdRegistrationPriceAutoGST([Global].gobjDataColl.txtProductName, [Global].gobjDataColl.cboCurrency))
    End Sub


    Private Sub lblUnregester_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblUnregester.DoubleClick

        Dim objPublicMethod As New PublicMethods
        Dim blnClipboardClear As Boolean = objPublicMethod.ClearFromHiddenXMLRegistrationFile
        If IO.File.Exists([Global].gstrXMLFileLocation) Then IO.File.Delete([Global].gstrXMLFileLocation)
        Dim blnXMLFileRecreated As Boolean = objPublicMethod.CreateXMLRegistrationFile
        Dim blnRegistryCleared As Boolean = objPublicMethod.ClearRegistryKeys
        If blnXMLFileRecreated And blnRegistryCleared Then
            MessageBox.Show("Product is Unregistered.", "Confirmation", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.Hide()
        End If

    End Sub

    Private Sub lklPrivacy_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lklPrivacy.LinkClicked
        Dim Policy As New frmPrivacy
        Policy.ShowPolicy()
    End Sub


    Private Function IsConnected() As Boolean

        Dim GoogleIP As String = [Global].gstrSetting("ConnectionCheckIPAddress", "216.239.33.101")
        Try
            Dim HostEntry As System.Net.IPHostEntry = System.Net.Dns.GetHostByAddress(GoogleIP)
            Return True

        Catch ex As Exception
            Return False
        End Try

    End Function
End Class
