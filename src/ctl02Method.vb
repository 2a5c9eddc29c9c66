''' <summary>
''' Wizard page 2: how the user registers. Either by a method picked from the list (Web, Email
''' or Fax or Post), by typing an unlock key, or by logging in as someone who has already
''' registered the product.
''' </summary>
Friend Class ctl02Method

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' "Method" is "RegisterBy", "RegisterNow" or "RegisteredAlready"; "MethodDetail" holds the
    ''' method picked or the key typed.
    ''' </summary>
    Public Function SaveData() As Collection
        Dim CollColl As New Collection

        If optRegisterNow.Checked Then
            CollColl.Add("RegisterNow", "Method")
            CollColl.Add(txtRegKey.Text.Trim, "MethodDetail")
        ElseIf optRegisteredAlready.Checked Then
            CollColl.Add("RegisteredAlready", "Method")
            CollColl.Add("", "MethodDetail")
        Else
            CollColl.Add("RegisterBy", "Method")
            CollColl.Add(cboRegisterBy.Text, "MethodDetail")
        End If

        SaveData = CollColl
    End Function

    Public Function Valid() As Boolean
        Dim bolHasErrors As Boolean = False

        errErrorProvider.SetError(cboRegisterBy, "")
        errErrorProvider.SetError(txtRegKey, "")

        If optRegisterBy.Checked AndAlso cboRegisterBy.SelectedIndex < 0 Then
            errErrorProvider.SetError(cboRegisterBy, "Please select a registration method.")
            bolHasErrors = True
        ElseIf optRegisterNow.Checked Then
            bolHasErrors = CheckFilled(txtRegKey, errErrorProvider)
        End If

        Return Not bolHasErrors
    End Function

End Class
