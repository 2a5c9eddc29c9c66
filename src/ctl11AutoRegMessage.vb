''' <summary>
''' Wizard page that explains why automatic registration was refused and offers a purchase instead.
''' On load it treats its parent as the frmWizard, shows Previous and Next, hides Accept and Cancel,
''' and then calls RefreshForm to fill the heading and message from the shared
''' gobjAutoRegDisplayType. SaveData returns an empty Collection and Valid returns True, so the page
''' never stops the user from moving on.
''' </summary>
Public Class ctl11AutoRegMessage

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' None, the default, means no automatic registration was refused.
    ''' </summary>
    Public Enum AutoRegMessageDisplayType
        ''' <summary>
        ''' No Case in RefreshForm matches this value, so the labels keep whatever text they already
        ''' hold.
        ''' </summary>
        None
        NoFreeUpgrade
        ProductNotPurchased
        RegisteredToManyTimesThisMonth
    End Enum

    Public Function SaveData() As Collection
        Return (New Collection)
    End Function
    Public Function Valid() As Boolean
        Return True
    End Function

    Public Sub ctl11AutoRegMessage_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim lWizard As frmWizard

        ' CType throws InvalidCastException if the page's direct parent is not a frmWizard.
        lWizard = CType(Me.Parent, frmWizard)

        lWizard.cmdPrevious.Visible = True
        lWizard.cmdNext.Visible = True
        ' The Next button belongs to the wizard and keeps whatever caption it last had, so the
        ' caption is set on every load.
        lWizard.cmdNext.Text = "Next >"

        lWizard.cmdAccept.Visible = False
        lWizard.cmdCancel.Visible = False

        lWizard = Nothing
        RefreshForm()
    End Sub

    Public Sub RefreshForm()
        ' Each case clears the message and rebuilds it, so calling this again after the display
        ' type or price changes redraws the page.
        Select Case gobjAutoRegDisplayType
            Case AutoRegMessageDisplayType.NoFreeUpgrade
                SetupPageNoFreeUpgrade()
            Case AutoRegMessageDisplayType.ProductNotPurchased
                SetupPageProductNotPurchased()
            Case AutoRegMessageDisplayType.RegisteredToManyTimesThisMonth
                SetupPageRegisteredToManyTimesThisMonth()
        End Select
    End Sub

    Private Sub SetupPageNoFreeUpgrade()
        Me.lblHeading.Text = "Exceeded free upgrade time period"
        Me.lblMessage.Text = ""
        Me.lblMessage.Text &= "Sorry we are unable to register this version of " & gobjDataColl.txtProductName & " because you have exceeded your free upgrade time period." & vbCrLf
        Me.lblMessage.Text &= vbCrLf
        Me.lblMessage.Text &= "This is version " & gobjDataColl.dblProductVersion.ToString & " and you are not able to register any version newer than " & gdblNewestVersion.ToString & vbCrLf
        Me.lblMessage.Text &= vbCrLf
        ' The "c" format uses the current culture's currency, so under en-US a price of 49.5 shows
        ' as $49.50. The 50% wording is fixed text and is not computed from the price.
        Me.lblMessage.Text &= "Please click 'Next' to purchase this new version for " & gobjDataColl.dblProductPrice.ToString("c") & " which is 50% the regular price." & vbCrLf
    End Sub

    Private Sub SetupPageProductNotPurchased()
        Me.lblHeading.Text = "You have not purchased this product from us"
        Me.lblMessage.Text = ""
        Me.lblMessage.Text &= "Sorry but our records show that you have not purchased this product from us." & vbCrLf
        Me.lblMessage.Text &= vbCrLf
        Me.lblMessage.Text &= "You can click 'Next' to purchase this new version for " & gobjDataColl.dblProductPrice.ToString("c") & "." & vbCrLf
    End Sub

    Private Sub SetupPageRegisteredToManyTimesThisMonth()
        Me.lblHeading.Text = "Too many registrations of this product"
        Me.lblMessage.Text = ""
        Me.lblMessage.Text &= "Sorry but our records show that you have registered this product on too many computers." & vbCrLf
        Me.lblMessage.Text &= vbCrLf
        Me.lblMessage.Text &= "If you believe this is incorrect then please contact CYVETO to sort out this matter." & vbCrLf
        Me.lblMessage.Text &= vbCrLf
        Me.lblMessage.Text &= "Alternatively you can click 'Next' to purchase another version for " & gobjDataColl.dblProductPrice.ToString("c") & "." & vbCrLf

    End Sub

End Class
