''' <summary>
''' Holds the registration wizard's shared state as public fields: the machine and product being
''' registered, use counts, login details, the client's contact details and two address sets, and
''' payment details for an order. Wizard pages read and assign the fields directly, and nothing here
''' validates them. The auto-registration message page, for example, reads the product name, version
''' and price through gobjDataColl.
''' </summary>
Friend Class DataCollection
    ''' <summary>
    ''' Captured once when the instance is created, so a later machine rename is not reflected.
    ''' </summary>
    Public txtPCID As String = Environment.MachineName
    Public txtProductName As String = ""
    ''' <summary>
    ''' Stored as a Double, so the message page prints it with ToString and a value of 2.10 shows as
    ''' 2.1.
    ''' </summary>
    Public dblProductVersion As Double = 0

    Public txtProductFeatures As String
    Public strIsRegistered As String

    Public intNoOfUses As Integer
    Public intNoOfTrialUses As Integer
    Public strUsesType As enumRegisterType
    Public strProductDocoLink As String
    Public strCYVETOProductsLink As String
    Public bolAboutScreen As Boolean

    Public cboRegisterBy As String
    Public txtRegBox As String = ""

    Public bolRegisteredAlready As Boolean = False

    'Form 1
    Public txtNewClientEmail As String
    Public txtCurrClientEmail As String
    Public txtCurrPassword As String
    Public bolLoginError As Boolean

    'Form 2

    Public bolConnectionToWebservice As Boolean
    ''' <summary>
    ''' Both are Integers despite the txt prefix, and the contact ID stays 0 until assigned.
    ''' </summary>
    Public txtConcurrency As Integer
    Public txtClientContactID As Integer = 0
    Public txtFirstName As String = ""
    Public txtLastName As String = ""
    Public txtCompanyName As String = ""
    Public txtPosition As String = ""
    Public txtIndustry As String = ""
    Public TxtPassword As String = ""
    Public TxtReEnter As String = ""

    Public txtStreet As String = ""
    Public txtSuburb As String = ""
    Public txtState As String = ""
    Public txtPostCode As String = ""
    Public txtCountry As String = ""

    Public txtStreet2 As String = ""
    Public txtSuburb2 As String = ""
    Public txtState2 As String = ""
    Public txtPostcode2 As String = ""
    Public txtCountry2 As String = ""

    ''' <summary>
    ''' Preselected currency until another is chosen.
    ''' </summary>
    Public cboCurrency As String = "USD"

    Public txtPhoneWork As String = ""
    Public txtPhoneHome As String = ""
    Public txtMobile As String = ""

    Public txtFaxWork As String = ""
    Public txtFaxHome As String = ""

    Public txtwww As String = ""
    Public txtEmail As String = ""

    Public txtFindUs As String = ""
    Public txtSearchEngine As String = ""
    Public txtComments As String = ""

    Public chkNoEmail As Boolean = False
    Public chkNoPost As Boolean = False
    Public chkNoFax As Boolean = False

    'Form 3

    Public cboPaymentType As String
    Public TxtCardName As String
    Public txtCardNo As String
    Public txtExpiryDate As String
    Public txtPaymentDetails As String
    Public TxtRegKey As String
    Public dblProductPrice As Double
    Public bolSubmittedOrder As Boolean
End Class
