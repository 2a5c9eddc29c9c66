''' <summary>
''' Wizard page 6: phone numbers, email, how the client found us, mailing choices and the
''' currency (USD or AUD) the product is priced in.
''' </summary>
Friend Class ctl06Details2

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' The keys are the names of the controls; the check boxes are saved as "True" or "False".
    ''' </summary>
    Public Function SaveData() As Collection
        Dim CollColl As New Collection

        CollColl.Add(txtPhoneWork.Text, "txtPhoneWork")
        CollColl.Add(txtPhoneHome.Text, "txtPhoneHome")
        CollColl.Add(txtMobile.Text, "txtMobile")
        CollColl.Add(txtFaxWork.Text, "txtFaxWork")
        CollColl.Add(txtFaxHome.Text, "txtFaxHome")
        CollColl.Add(txtwww.Text, "txtwww")
        CollColl.Add(txtEmail.Text.Trim, "txtEmail")
        CollColl.Add(txtFindUs.Text, "txtFindUs")
        CollColl.Add(txtSearchEngine.Text, "txtSearchEngine")
        CollColl.Add(chkNoEmail.Checked.ToString, "chkNoEmail")
        CollColl.Add(chkNoPost.Checked.ToString, "chkNoPost")
        CollColl.Add(chkNoFax.Checked.ToString, "chkNoFax")
        CollColl.Add(cboCurrency.Text, "cboCurrency")

        SaveData = CollColl
    End Function

    Public Function Valid() As Boolean
        If ValidEmail(txtEmail.Text.Trim) Then
            errErrorProvider.SetError(txtEmail, "")
            Return True
        Else
            errErrorProvider.SetError(txtEmail, "Please enter a valid email address.")
            Return False
        End If
    End Function

    Private Sub ctl06Details2_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtPhoneWork.Text = gobjDataColl.txtPhoneWork
        txtPhoneHome.Text = gobjDataColl.txtPhoneHome
        txtMobile.Text = gobjDataColl.txtMobile
        txtFaxWork.Text = gobjDataColl.txtFaxWork
        txtFaxHome.Text = gobjDataColl.txtFaxHome
        txtwww.Text = gobjDataColl.txtwww
        txtEmail.Text = gobjDataColl.txtEmail
        txtFindUs.Text = gobjDataColl.txtFindUs
        txtSearchEngine.Text = gobjDataColl.txtSearchEngine
        chkNoEmail.Checked = gobjDataColl.chkNoEmail
        chkNoPost.Checked = gobjDataColl.chkNoPost
        chkNoFax.Checked = gobjDataColl.chkNoFax
        cboCurrency.SelectedItem = gobjDataColl.cboCurrency

        ' Until an email is saved here, offer the one given on the client page.
        If txtEmail.Text = "" Then
            If gobjDataColl.txtNewClientEmail <> "" Then
                txtEmail.Text = gobjDataColl.txtNewClientEmail
            Else
                txtEmail.Text = gobjDataColl.txtCurrClientEmail
            End If
        End If
    End Sub

    ''' <summary>
    ''' A price fetched so far is in the currency chosen before, so page 7 fetches it again.
    ''' </summary>
    Private Sub cboCurrency_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboCurrency.SelectionChangeCommitted
        If cboCurrency.Text <> gobjDataColl.cboCurrency Then gobjDataColl.dblProductPrice = 0
    End Sub

End Class
