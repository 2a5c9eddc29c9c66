''' <summary>
''' Wizard page 5: the client's name, password and addresses. The boxes start with what
''' gobjDataColl holds, so an existing client sees the details FillClientData brought back.
''' </summary>
Friend Class ctl05Details1

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' The keys are the names of the text boxes; frmWizard reads every one of them.
    ''' </summary>
    Public Function SaveData() As Collection
        Dim CollColl As New Collection

        CollColl.Add(txtFirstName.Text, "txtFirstName")
        CollColl.Add(txtLastName.Text, "txtLastName")
        CollColl.Add(txtCompanyName.Text, "txtCompanyName")
        CollColl.Add(txtPosition.Text, "txtPosition")
        CollColl.Add(txtIndustry.Text, "txtIndustry")
        CollColl.Add(txtPassword.Text, "txtPassword")
        CollColl.Add(txtReEnter.Text, "txtReEnter")
        CollColl.Add(txtStreet.Text, "txtStreet")
        CollColl.Add(txtSuburb.Text, "txtSuburb")
        CollColl.Add(txtState.Text, "txtState")
        CollColl.Add(txtPostCode.Text, "txtPostCode")
        CollColl.Add(txtCountry.Text, "txtCountry")
        CollColl.Add(txtStreet2.Text, "txtStreet2")
        CollColl.Add(txtSuburb2.Text, "txtSuburb2")
        CollColl.Add(txtState2.Text, "txtState2")
        CollColl.Add(txtPostCode2.Text, "txtPostCode2")
        CollColl.Add(txtCountry2.Text, "txtCountry2")

        SaveData = CollColl
    End Function

    ''' <summary>
    ''' First and last name, the same password typed twice, and the whole first address.
    ''' </summary>
    Public Function Valid() As Boolean
        Dim bolHasErrors As Boolean = False
        Dim objTextBox As TextBox

        For Each objTextBox In New TextBox() {txtFirstName, txtLastName, txtPassword, txtStreet, txtSuburb, txtState, txtPostCode, txtCountry}
            If CheckFilled(objTextBox, errErrorProvider) Then bolHasErrors = True
        Next

        If txtReEnter.Text <> txtPassword.Text Then
            errErrorProvider.SetError(txtReEnter, "The passwords you have entered do not match.")
            bolHasErrors = True
        Else
            errErrorProvider.SetError(txtReEnter, "")
        End If

        Return Not bolHasErrors
    End Function

    Private Sub ctl05Details1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtFirstName.Text = gobjDataColl.txtFirstName
        txtLastName.Text = gobjDataColl.txtLastName
        txtCompanyName.Text = gobjDataColl.txtCompanyName
        txtPosition.Text = gobjDataColl.txtPosition
        txtIndustry.Text = gobjDataColl.txtIndustry
        txtPassword.Text = gobjDataColl.TxtPassword
        txtReEnter.Text = gobjDataColl.TxtReEnter
        txtStreet.Text = gobjDataColl.txtStreet
        txtSuburb.Text = gobjDataColl.txtSuburb
        txtState.Text = gobjDataColl.txtState
        txtPostCode.Text = gobjDataColl.txtPostCode
        txtCountry.Text = gobjDataColl.txtCountry
        txtStreet2.Text = gobjDataColl.txtStreet2
        txtSuburb2.Text = gobjDataColl.txtSuburb2
        txtState2.Text = gobjDataColl.txtState2
        txtPostCode2.Text = gobjDataColl.txtPostcode2
        txtCountry2.Text = gobjDataColl.txtCountry2
    End Sub

End Class
