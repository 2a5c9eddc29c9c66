Option Strict Off
Option Explicit On

Friend Class ctl07Payment
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Shared by Valid and the LostFocus handlers. It is True once any check in the current pass
    ''' has failed.
    ''' </summary>
    Private blnHasErrors As Boolean = False

    Public Sub New()
        MyBase.New()

        ''This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' SaveData - procedure to collate all of the data on this
    ''' user control and return it as a Visual Basic Collection object 
    ''' </summary>
    ''' <returns>Visual Basic Collection</returns>
    ''' <remarks>Check the names of the text boxes and listboxes 
    ''' on this user control to ensure that ther names are added correctly.</remarks>
    Public Function SaveData() As Collection
        ' Callers read values by these keys, which match the control names. A duplicate key would
        ' make Add throw.
        Dim CollColl As New Collection

        ' Collate all the data into a collection object
        CollColl.Add(cboPaymentType.SelectedItem, "cboPaymentType", Nothing, Nothing)
        CollColl.Add(TxtCardName.Text, "TxtCardName")
        CollColl.Add(txtCardNo.Text, "txtCardNo")
        CollColl.Add(txtExpiryDate.Text, "txtExpiryDate")
        CollColl.Add(txtComments.Text, "txtComments")
        ' The "txtPaymentDetails" key is always present: it holds whichever details box is
        ' visible, or "" for a card or no selection.
        If txtAusdirectDetails.Visible = True Then
            CollColl.Add(txtAusdirectDetails.Text, "txtPaymentDetails")
        ElseIf txtAusChequeDetails.Visible = True Then
            CollColl.Add(txtAusChequeDetails.Text, "txtPaymentDetails")
        Else
            CollColl.Add("", "txtPaymentDetails")
        End If

        'Return the collection object
        SaveData = CollColl

    End Function

    ''' <summary>
    ''' Valid - used to validate data entry on this users control
    ''' </summary>
    Public Function Valid() As Boolean
        Dim e As System.EventArgs
        Dim sender As Object
        ' Reset on each call so errors from an earlier pass do not carry over. The card field
        ' handlers set this flag as well.
        blnHasErrors = False   'Initial value

        'Call the appropriate validation method in the Validations
        'class for each control on your user control
        If cboPaymentType.Text = "" Or cboPaymentType.SelectedIndex = 0 Then
            errErrorProvider.SetError(cboPaymentType, "Please select a payment method.")
            blnHasErrors = True
        Else
            errErrorProvider.SetError(cboPaymentType, "")
        End If

        ' Indexes 3 and up are the credit card entries, after "Please Select", "Cheque" and
        ' "Direct Debit (EFT)" as loaded in cboPaymentType_Refresh. Reordering that list changes
        ' which choices get card checks.
        If cboPaymentType.SelectedIndex > 2 Then
            ' The LostFocus handlers are called directly so empty card fields are flagged here
            ' too. They do not use sender or e, which are Nothing here.
            TxtCardName_LostFocus(sender, e)
            txtCardNo_LostFocus(sender, e)
            txtExpiryDate_LostFocus(sender, e)

            'Check for a valid Credit Card Number
            If ValidCCCardNumber(txtCardNo.Text.Trim) = False Then
                errErrorProvider.SetError(txtCardNo, "The card number you have entered appears to be invalid, please enter it as xxxx xxxx xxxx xxxx.")
                ' Focus moves only to the first failing control, because blnHasErrors is tested
                ' before it is set.
                If blnHasErrors = False Then txtCardNo.Focus()
                blnHasErrors = True
            Else
                errErrorProvider.SetError(txtCardNo, "")
            End If

            If ValidMMYYDate(txtExpiryDate.Text.Trim) = False Then
                errErrorProvider.SetError(txtExpiryDate, "The date you have entered appears to be invalid, please enter it in the format mm/yy.")
                If blnHasErrors = False Then txtExpiryDate.Focus()
                blnHasErrors = True
            Else
                errErrorProvider.SetError(txtExpiryDate, "")
                ' This runs only after ValidMMYYDate accepted the text. The first two characters
                ' are the month and the last two the year, so "07/25" gives Month 7 and Year 25,
                ' read as 2025.
                Dim Month As Short = Convert.ToInt16(Microsoft.VisualBasic.Left(txtExpiryDate.Text.Trim, 2))
                Dim Year As Short = Convert.ToInt16(Microsoft.VisualBasic.Right(txtExpiryDate.Text.Trim, 2))

                ' A card expiring in the current month still passes; only earlier months of the
                ' current year fail.
                If Year + 2000 = Now.Year Then
                    If Month < Now.Month Then
                        errErrorProvider.SetError(txtExpiryDate, "The date you have entered indictaes that your card has expired.")
                        blnHasErrors = True
                    End If
                ElseIf Year + 2000 > Now.Year Then
                    'fine
                Else 'Year + 2000 < year now
                    errErrorProvider.SetError(txtExpiryDate, "The date you have entered indictaes that your card has expired.")
                    blnHasErrors = True
                End If
            End If
        End If

        Return Not blnHasErrors
    End Function

    ''' <summary>
    ''' ctl07Payment_Load - used to initialise the wizard display
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks>Do not change any of the code in this procedure</remarks>
    Private Sub ctl07Payment_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        txtAusChequeDetails.Visible = False
        txtAusdirectDetails.Visible = False
        pnlCreditCard.Visible = False
        txtComments.Text = gobjDataColl.txtComments.ToString


        Me.cboPaymentType.Items.AddRange(New Object() {"Please Select", "", "", "", "", "", "", "", "", ""})
        'To add the top form to the this control collection
        Dim frmTmp As frmWizard
        'To add the form behind to the temp form
        frmTmp = CType(Me.Parent, frmWizard)

        ' enable the next button
        With frmTmp
            .cmdNext.Visible = True
            .cmdNext.Enabled = True
            .cmdNext.Text = "Next >"

            ' enable the previous button 
            .cmdPrevious.Visible = True
            .cmdPrevious.Enabled = True
            .cmdPrevious.Text = "< Previous"
        End With

        frmTmp = Nothing
    End Sub

    Private Sub cboPaymentType_Refresh(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboPaymentType.Click
        ' The methods are loaded on the first click only, so a later click keeps the selection.
        If cboPaymentType.Items.Contains("Cheque") Then Exit Sub
        cboPaymentType.Items.Clear()

        If gobjDataColl.cboRegisterBy = "Web (Recommended)" Then
            cboPaymentType.Items.AddRange(New Object() {"Please Select", "Cheque", "Direct Debit (EFT)", "Credit Card - American Express", "Credit Card - VISA", "Credit Card - Master Card", "Credit Card - Bank Card"})
        Else
            cboPaymentType.Items.AddRange(New Object() {"Please Select", "Cheque", "Direct Debit (EFT)", "Credit Card - American Express", "Credit Card - VISA", "Credit Card - Master Card", "Credit Card - Bank Card"})
        End If
    End Sub

    Private Sub cboPaymentType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboPaymentType.SelectedIndexChanged
        ' Hide all three views first so only the one for the chosen item shows. "Please Select"
        ' leaves all of them hidden.
        txtAusChequeDetails.Visible = False
        txtAusdirectDetails.Visible = False
        pnlCreditCard.Visible = False


        ' With no selected item, fall back to index 0. If the list is empty that throws, and the
        ' handler leaves every view hidden.
        If cboPaymentType.SelectedItem Is Nothing Then
            Try
                cboPaymentType.SelectedIndex = 0
            Catch
                Exit Sub
            End Try
        End If

        If cboPaymentType.SelectedItem.ToString = "Cheque" Then
            txtAusChequeDetails.Visible = True

        ElseIf cboPaymentType.SelectedItem.ToString = "Direct Debit (EFT)" Then
            txtAusdirectDetails.Visible = True

        ElseIf cboPaymentType.SelectedItem.ToString = "Credit Card - American Express" Or _
                    cboPaymentType.SelectedItem.ToString = "Credit Card - VISA" Or _
                    cboPaymentType.SelectedItem.ToString = "Credit Card - Master Card" Or _
                    cboPaymentType.SelectedItem.ToString = "Credit Card - Bank Card" Then

            pnlCreditCard.Visible = True

        End If

    End Sub

    Private Sub TxtCardName_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCardName.LostFocus
        If CheckFilled(TxtCardName, errErrorProvider) = True Then
            SetFocus(TxtCardName)
            blnHasErrors = True
        End If
    End Sub

    Private Sub txtCardNo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCardNo.LostFocus
        If CheckFilled(txtCardNo, errErrorProvider) = True Then
            SetFocus(txtCardNo)
            blnHasErrors = True
        End If
    End Sub

    Private Sub txtExpiryDate_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtExpiryDate.LostFocus
        If CheckFilled(txtExpiryDate, errErrorProvider) = True Then
            SetFocus(txtExpiryDate)
            blnHasErrors = True
        End If

    End Sub

    Private Sub SetFocus(ByVal objTextField As System.Windows.Forms.TextBox)
        ' Focus moves only while no error is recorded, so the first failing field keeps it.
        If blnHasErrors = False Then objTextField.Focus()
    End Sub

    Public Sub UpdateProductPrice()
        ' Without a service connection only a message is shown, and the price label keeps its
        ' current visibility.
        If gobjDataColl.bolConnectionToWebservice Then
            ' A price of 0 means it has not been fetched yet. A failed call leaves it at 0, so the
            ' next call tries again.
            If gobjDataColl.dblProductPrice = 0 Then
                'We get the price of the product as the item might have 
                'been found in the webservice/xml feed

                'Instantiate a connection to the new webservice
                Dim objPM As New PublicMethods
                Dim objRegistration As New CYVETOWebService.Registration
                Dim objNetCred As System.Net.NetworkCredential = gobjWebServiceCredential()
                objRegistration.Url = objPM.WebserviceURL
                objRegistration.Credentials = objNetCred

                ' Shown and refreshed before the blocking service call so it paints. It is closed
                ' afterwards whether or not the call failed.
                Dim frmWorking As New FormWorking
                frmWorking.Show()
                frmWorking.Refresh()
                Try
                    gobjDataColl.dblProductPrice = Convert.ToDouble(objRegistration.ProdRegistrationPriceAutoGST(gobjDataColl.txtProductName, gobjDataColl.cboCurrency))
                Catch ex As Exception
                    Dim ts As New TraceSwitch("myTraceSwitch", "Will get value from config file if it exists")
                    Trace.WriteLineIf(ts.TraceError, "Error occured in ctl07Payment.ctl07Payment_Load at " & Now.ToString & ": " & ex.Message)

                    Dim strMessage As String
                    strMessage = "There was an error getting the price of this product from our servers."
                    strMessage += vbCrLf + vbCrLf + "Please contact us at info@vendor.example for the product price."
                    MessageBox.Show(strMessage, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try

                frmWorking.Close()
            End If
            ' The price label shows only for a positive price, and " inc GST" is added only for
            ' AUD.
            If gobjDataColl.dblProductPrice > 0 Then
                lblProductPrice.Visible = True
                lblProductPrice.Text = "You are about to purchase '" + gobjDataColl.txtProductName + "' for " + Format(gobjDataColl.dblProductPrice.ToString, "Currency") + " " + gobjDataColl.cboCurrency + IIf(gobjDataColl.cboCurrency = "AUD", " inc GST", "")
            End If
        Else
            'Continue as normal
            Dim strMessage As String
            strMessage = "Unable to show a price of this product as there was an error contacting our servers."
            strMessage += vbCrLf + vbCrLf + "Please go to www.vendor.example or contact us at info@vendor.example for the product price."
            MessageBox.Show(strMessage, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    Private Sub lblProductPrice_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblProductPrice.Click

    End Sub


End Class
