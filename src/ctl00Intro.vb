''' <summary>
''' Intro page of a wizard that sits inside a frmWizard and offers three clickable panels: register,
''' continue evaluation and quit. On load it hides the wizard's Next and Previous buttons, then
''' shows or hides panels and texts according to the registration state read from gobjDataColl.
''' Clicking a panel, or any label or picture inside it, is forwarded to the wizard's Next, Accept
''' or Cancel handler, so navigation still runs through the wizard. Hovering a panel highlights it
''' and resets the other two to their resting colour.
''' </summary>
Public Class ctl00Intro

    Public Sub New()
        MyBase.New()

        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Returns an empty Collection, since the page gathers no input for the wizard to store.
    ''' </summary>
    Public Function SaveData() As Collection

        Return New Collection

    End Function

    Public Function Valid() As Boolean

        Return True 'No input to control, so can't be invalid

    End Function

    Private Sub ctl00Intro_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim strRegLevel As String

        ' The cast throws InvalidCastException if the page is hosted anywhere but a frmWizard. The
        ' page's own panels take over navigation from the hidden Next and Previous buttons.
        With CType(Parent, frmWizard)
            .cmdNext.Visible = False
            .cmdPrevious.Visible = False
        End With

        ' All three panels and the evaluation texts are reset on each load, because the Select
        ' Case below only hides panels or replaces text.
        pnlEval.Visible = True
        pnlRegister.Visible = True
        pnlQuit.Visible = True

        ctlEval2.Text = "Continue evaluation"
        ctlEval3.Text = "If you have not yet decided whether to purchase our product, you may continue your review by choosing this option."
        lblWelcome.Text = "Thank you for using " & gobjDataColl.txtProductName & ". " & _
                                        "Unfortunately, this is not a free product."

        strRegLevel = gobjDataColl.strIsRegistered

        ' Matching is on these exact strings. Any other value leaves all three panels visible and
        ' lblRemaining unchanged.
        Select Case strRegLevel
            Case "Trialling"
                ' For example, 5 uses with a type of Days gives "5 days remaining".
                lblRemaining.Text = gobjDataColl.intNoOfUses & " " & gobjDataColl.strUsesType.ToString.ToLower & " remaining"
            Case "Unregistered"
                lblRemaining.Text = "This product's trial period has expired."
                ' Once the trial has expired, evaluation is no longer offered, so only register
                ' and quit remain.
                pnlEval.Visible = False
            Case "Registered"
                lblRemaining.Text = "This product is registered"
                ' A registered user sees only the evaluation panel, relabelled as a plain Continue
                ' with its description cleared.
                pnlRegister.Visible = False
                pnlQuit.Visible = False
                ctlEval2.Text = "Continue"
                ctlEval3.Text = ""
        End Select

    End Sub

#Region " Panel Control "

    Private Sub pnlRegister_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pnlRegister.Click

        ' Registering advances the wizard just as its Next button would, passing Nothing as the
        ' sender.
        CType(Parent, frmWizard).cmdNext_Click(Nothing, EventArgs.Empty)

    End Sub

    Private Sub pnlRegister_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles pnlRegister.MouseEnter

        ' Highlights this panel and calls the other two leave handlers directly to return them to
        ' WhiteSmoke.
        pnlRegister.BackColor = Color.Gainsboro

        pnlEval_Leave(Nothing, EventArgs.Empty)
        pnlQuit_Leave(Nothing, EventArgs.Empty)

    End Sub

    Private Sub pnlRegister_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles pnlRegister.MouseLeave

        pnlRegister.BackColor = Color.WhiteSmoke

    End Sub

    Private Sub pnlEval_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pnlEval.Click

        ' Continuing the evaluation goes through the wizard's Accept handler rather than Next.
        CType(Parent, frmWizard).cmdAccept_Click(Nothing, EventArgs.Empty)

    End Sub

    Private Sub pnlEval_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles pnlEval.MouseEnter

        pnlEval.BackColor = Color.Gainsboro

        pnlRegister_Leave(Nothing, EventArgs.Empty)
        pnlQuit_Leave(Nothing, EventArgs.Empty)

    End Sub

    Private Sub pnlEval_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles pnlEval.MouseLeave

        ' WhiteSmoke is the resting colour that every leave handler restores.
        pnlEval.BackColor = Color.WhiteSmoke

    End Sub

    Private Sub pnlQuit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pnlQuit.Click

        ' Quitting runs the wizard's Cancel handler.
        CType(Parent, frmWizard).cmdCancel_Click(Nothing, EventArgs.Empty)

    End Sub

    Private Sub pnlQuit_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles pnlQuit.MouseEnter

        pnlQuit.BackColor = Color.Gainsboro

        pnlRegister_Leave(Nothing, EventArgs.Empty)
        pnlEval_Leave(Nothing, EventArgs.Empty)

    End Sub

    Private Sub pnlQuit_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles pnlQuit.MouseLeave

        pnlQuit.BackColor = Color.WhiteSmoke

    End Sub

#Region " Control Clicked "

    'get rid of the effet of clicking on one of the labels/pictures, register now, continue
    'eval, quit

    Private Sub ctlRegister_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
                    Handles ctlRegister1.Click, ctlRegister2.Click, ctlRegister3.Click

        ' A click on a child label or picture does not reach the panel, so each one is forwarded
        ' to the panel's handler.
        pnlRegister_Click(Nothing, EventArgs.Empty)

    End Sub

    Private Sub ctlRegister_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) _
                    Handles ctlRegister1.MouseEnter, ctlRegister2.MouseEnter, ctlRegister3.MouseEnter

        ' Keeps the panel highlighted when the pointer moves onto one of its child controls.
        pnlRegister_Enter(Nothing, EventArgs.Empty)

    End Sub

    Private Sub ctlRegister_Leave(ByVal sender As Object, ByVal e As System.EventArgs) _
                    Handles ctlRegister1.MouseEnter, ctlRegister2.MouseEnter, ctlRegister3.MouseEnter

        pnlRegister_Leave(Nothing, EventArgs.Empty)

    End Sub

    Private Sub ctlEval_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
                    Handles ctlEval1.Click, ctlEval2.Click, ctlEval3.Click

        ' Forwards child clicks so the whole evaluation area acts as one button.
        pnlEval_Click(Nothing, EventArgs.Empty)

    End Sub

    Private Sub ctlEval_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) _
                    Handles ctlEval1.MouseEnter, ctlEval2.MouseEnter, ctlEval3.MouseEnter

        pnlEval_Enter(Nothing, EventArgs.Empty)

    End Sub

    Private Sub ctlEval_Leave(ByVal sender As Object, ByVal e As System.EventArgs) _
                    Handles ctlEval1.MouseEnter, ctlEval2.MouseEnter, ctlEval3.MouseEnter

        pnlEval_Leave(Nothing, EventArgs.Empty)

    End Sub

    Private Sub ctlQuit_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
                    Handles ctlQuit1.Click, ctlQuit2.Click, ctlQuit3.Click

        ' Forwards child clicks so the whole quit area acts as one button.
        pnlQuit_Click(Nothing, EventArgs.Empty)

    End Sub

    Private Sub ctlQuit_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) _
                Handles ctlQuit1.MouseEnter, ctlQuit2.MouseEnter, ctlQuit3.MouseEnter

        pnlQuit_Enter(Nothing, EventArgs.Empty)

    End Sub

    Private Sub ctlQuit_Leave(ByVal sender As Object, ByVal e As System.EventArgs) _
                Handles ctlQuit1.MouseEnter, ctlQuit2.MouseEnter, ctlQuit3.MouseEnter

        pnlQuit_Leave(Nothing, EventArgs.Empty)

    End Sub


#End Region

#End Region

End Class
