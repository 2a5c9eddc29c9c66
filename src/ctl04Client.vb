''' <summary>
''' Wizard page 4: a new client gives an email address, an existing client an email address and
''' password. frmWizard.ProcessPage4 checks them on the web service.
''' </summary>
Friend Class ctl04Client

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' "Style" is "New" for a new client and "Existing" otherwise.
    ''' </summary>
    Public Function SaveData() As Collection
        Dim CollColl As New Collection

        If optNewClient.Checked Then
            CollColl.Add("New", "Style")
        Else
            CollColl.Add("Existing", "Style")
        End If
        CollColl.Add(txtEmail.Text.Trim, "Email")
        CollColl.Add(txtPassword.Text, "Password")

        SaveData = CollColl
    End Function

    Public Function Valid() As Boolean
        Dim bolHasErrors As Boolean = False

        If ValidEmail(txtEmail.Text.Trim) Then
            errErrorProvider.SetError(txtEmail, "")
        Else
            errErrorProvider.SetError(txtEmail, "Please enter a valid email address.")
            bolHasErrors = True
        End If

        If optExistingClient.Checked Then
            If CheckFilled(txtPassword, errErrorProvider) Then bolHasErrors = True
        Else
            errErrorProvider.SetError(txtPassword, "")
        End If

        Return Not bolHasErrors
    End Function

    ''' <summary>
    ''' Called after ProcessPage4 has set gobjDataColl.bolLoginError, to say why the page stays.
    ''' </summary>
    Public Sub UpdateUI()
        If Not gobjDataColl.bolLoginError Then Exit Sub

        If optNewClient.Checked Then
            lblEmailError.Text = "This email address is already registered. Please log in as an existing client."
        ElseIf Not gobjDataColl.bolConnectionToWebservice Then
            lblLoginError.Text = "Our servers could not be reached. Please check your Internet connection and try again."
        Else
            lblLoginError.Text = "The email address or password is incorrect."
        End If
    End Sub

    ''' <summary>
    ''' Called each time the page is shown. The password is only asked of an existing client; the
    ''' messages that UpdateUI showed stay.
    ''' </summary>
    Public Sub RefreshForm()
        lblPassword.Visible = optExistingClient.Checked
        txtPassword.Visible = optExistingClient.Checked
    End Sub

    Private Sub optClient_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optNewClient.CheckedChanged, optExistingClient.CheckedChanged
        RefreshForm()
    End Sub

End Class
