''' <summary>
''' Wizard page 9, shown once an order has gone through. It thanks the user and says what
''' happened for the method chosen; the wizard's Accept button closes it.
''' </summary>
Friend Class ctl09Paid

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Public Function SaveData() As Collection
        Return New Collection
    End Function

    Public Function Valid() As Boolean
        Return True
    End Function

    Private Sub ctl09Paid_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        With DirectCast(Me.Parent, frmWizard)
            .cmdAccept.Visible = True
            .cmdAccept.Enabled = True
            .cmdAccept.Text = "OK"
            .cmdCancel.Visible = False
        End With

        Select Case gobjDataColl.cboRegisterBy
            Case "Web (Recommended)"
                lblMessage.Text = "Your order has been submitted. A confirmation has been emailed to you, and your unlock key will be sent once payment has been received."
            Case "Email"
                If gobjDataColl.bolSubmittedOrder Then
                    lblMessage.Text = "Your registration details have been emailed to us. Your unlock key will be sent once payment has been received."
                Else
                    lblMessage.Text = "Your registration details could not be emailed. They have been saved to " & gOrderFormSaveFileName & vbCrLf & vbCrLf & "Please email this file to info@vendor.example."
                End If
            Case "Fax or Post"
                lblMessage.Text = "Please print the order form saved to " & gOrderFormSaveFileName & " and fax or post it to us. Your unlock key will be sent once payment has been received."
        End Select
    End Sub

End Class
