' A wizard page user control that shows either a Help About panel or a registration status page,
' depending on a flag in the shared gobjDataColl object. On Load it reads the registration state
' string from gobjDataColl. It then sets its own labels and the parent frmWizard's Next, Previous,
' Accept and Cancel buttons to match. The control must sit directly inside a frmWizard, because it
' casts Parent to that type several times. SaveData and Valid are the page's hooks for the wizard;
' here they add no data and always pass.
Option Strict On
Option Explicit On 

Imports System.Web
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Web.Mail
Imports System.IO.IsolatedStorage
Imports System.IO
Imports System.Security.Cryptography
Imports Microsoft.Win32
Imports System.Management
Imports System.Windows.Forms

Friend Class ctl01About
    Inherits System.Windows.Forms.UserControl

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub


#End Region

    ''' <summary>
    ''' Returns a new, empty Collection, so this page adds no values to anything the wizard gathers.
    ''' </summary>
    Public Function SaveData() As Collection
        Dim objCollection As New Collection

        SaveData = objCollection
    End Function

    ''' <summary>
    ''' Always returns True, so this page never reports a validation failure.
    ''' </summary>
    Public Function Valid() As Boolean
        Valid = True
    End Function

    ''' <summary>
    ''' The state is compared against the exact strings "Registered", "Trialling" and
    ''' "Unregistered". Any other value changes only the button defaults, the title and the features
    ''' text.
    ''' </summary>
    Private Sub ctl01About_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim objPM As New PublicMethods

        Dim pRegistered As String
        pRegistered = gobjDataColl.strIsRegistered


        'Set Next/Previous buttons
        With CType(Me.Parent, frmWizard)

            ' These are defaults for the page; the branches below may hide Next, relabel it, or
            ' relabel Accept.
            .cmdNext.Visible = True
            .cmdNext.Enabled = True
            .cmdNext.Text = "Next >"
            .cmdPrevious.Visible = False
            .cmdPrevious.Enabled = False
            .cmdPrevious.Text = "< Previous"

        End With


        ' About mode shows the About panel and rewrites the wizard buttons so that Accept serves
        ' as OK.
        If gobjDataColl.bolAboutScreen Then 'This is the Help About Screen

            pnlAbout.Visible = True


            ' Every state other than "Registered" gets the remaining-uses message here. For
            ' example, with intNoOfUses 5 and strUsesType "Days", it reads "You have 5 Days
            ' remaining...", and the unit keeps its case in this branch.
            If pRegistered <> "Registered" Then
                lblNote2.Text = "You have " & _
                                gobjDataColl.intNoOfUses & " " & _
                                gobjDataColl.strUsesType.ToString & _
                                " remaining to use this software. After that you must register the product."
            Else
                lblNote2.Text = ""
            End If


            lnkDocumentation.Text = "Online User Guide"
            lnkCYVETOProducts.Text = "Purchase CYVETO Products"

            lblNote.Visible = False


            Dim frmW As frmWizard = CType(Me.Parent, frmWizard)

            'Set registration information
            If pRegistered = "Registered" Then
                frmW.cmdNext.Visible = False
                frmW.cmdNext.Enabled = False
                lblRegisteredTo.Visible = True
                lblRegisteredToTitle.Visible = True
                'Get name from XML file & populate textbox
                Try
                    ' If the registered name cannot be read, both name labels are hidden instead
                    ' of the error leaving Load.
                    lblRegisteredTo.Text = objPM.ReadXMLFile(XMLRowNumber.RegisteredTo)
                Catch ex As Exception
                    lblRegisteredTo.Visible = False
                    lblRegisteredToTitle.Visible = False
                End Try
            Else
                ' An unregistered user sees Next relabelled "Register Now", which leads on into
                ' the wizard.
                frmW.cmdNext.Text = "Register Now"
                lblRegisteredTo.Visible = False
                lblRegisteredToTitle.Visible = False
            End If

            ' About mode relabels Accept as "OK" and hides Cancel, leaving one way to close.
            frmW.cmdAccept.Text = "OK"
            frmW.cmdCancel.Visible = False


        Else

            pnlAbout.Visible = False


            ' Registration mode uses lblNote for the state message and hides the About panel.
            If pRegistered = "Trialling" Then


                'show Trial messages


                With lblNote
                    .Visible = True
                    .Text = "This is an unregistered version of  " & gobjDataColl.txtProductName & ". " & _
                                "By clicking on the 'Register Later' button, you acknowledge that this software " & _
                                "is being used for evaluation purposes only."
                End With

                ' Unlike the About branch, this lowercases the unit, so "Days" shows as "days".
                lblNote2.Text = "You have " & _
                    gobjDataColl.intNoOfUses & " " & _
                    gobjDataColl.strUsesType.ToString.ToLower & _
                    " remaining to use this software. After that you must register the product."

            ElseIf pRegistered = "Unregistered" Then

                With lblNote
                    .Visible = True
                    .Text = "This product's trial period has expired.  Please register now to use it again, or enter your unlock key if you have one."
                End With

                ' For an expired trial, the second note is cleared and the wizard's Accept button
                ' is then disabled.
                lblNote2.Text = ""

                'Disable finish button
                CType(Me.Parent, frmWizard).cmdAccept.Enabled = False

            ElseIf pRegistered = "Registered" Then

                lblRegisteredTo.Visible = True
                lblRegisteredToTitle.Visible = True
                'Get name from XML file & populate textbox
                lblRegisteredTo.Text = objPM.ReadXMLFile(XMLRowNumber.RegisteredTo)
                'Set wizard finish button

                With CType(Me.Parent, frmWizard)
                    ' A registered user gets no Next step; Accept becomes "OK" and Cancel is
                    ' hidden.
                    .cmdNext.Visible = False
                    .cmdNext.Enabled = False
                    .cmdAccept.Text = "OK"
                    .cmdCancel.Visible = False
                End With

            End If

        End If

        ' With product name "X" and version 2.1, this gives "X Version 2.1", and registration mode
        ' appends " Registration".
        lblRegistration.Text = gobjDataColl.txtProductName & " Version " & gobjDataColl.dblProductVersion.ToString

        If Not gobjDataColl.bolAboutScreen Then
            'Add " Registration" to the title if not the Help | About screen
            lblRegistration.Text = lblRegistration.Text & " Registration"
        End If


        ' The feature text marks line breaks with "[br]", which become CR/LF pairs for the label.
        lblFunctionality.Text = Replace(gobjDataColl.txtProductFeatures, "[br]", vbCrLf)

    End Sub

    Private Sub linkCYVETO_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles linkCYVETO.LinkClicked
        System.Diagnostics.Process.Start("Http://www.vendor.example")
    End Sub

    ''' <summary>
    ''' Hands the stored documentation link to the shell, which opens it with the default handler.
    ''' </summary>
    Private Sub lnkDocumentation_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkDocumentation.LinkClicked
        System.Diagnostics.Process.Start(gobjDataColl.strProductDocoLink)
    End Sub

    Private Sub lnkCYVETOProducts_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkCYVETOProducts.LinkClicked
        System.Diagnostics.Process.Start(gobjDataColl.strCYVETOProductsLink)
    End Sub


End Class
