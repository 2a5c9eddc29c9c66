Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization


Namespace CYVETOWebService
    
    ''' <summary>
    ''' Client proxy for the registration SOAP service. Every web method appears three ways: a
    ''' blocking call through Invoke, and a BeginX/EndX pair through BeginInvoke/EndInvoke. Each
    ''' call packs its arguments into an object array in declaration order, and the base class
    ''' serializes them under the binding this attribute names. The reply comes back as an object
    ''' array: element 0 is the return value and any later elements are ByRef outputs. An instance
    ''' holds settings such as Url, so set them before calling.
    ''' </summary>
    <System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="RegistrationSoap", [Namespace]:="http://tempuri.org/"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class Registration
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        Public Sub New()
            MyBase.New
            ' Fixes the default endpoint. To use another server, assign Url after construction and
            ' before the call, since each request goes to whatever Url holds at that moment.
            Me.Url = "http://webservice.example/registrationservice/registration.asmx"
        End Sub
        
        ''' <summary>
        ''' Document/literal wrapped binding. The parameters travel as child elements of a wrapper
        ''' named after the method, and the action header must match the server's exactly. The
        ''' Begin/End pair below passes the same method name, so BeginInvoke finds this attribute on
        ''' this function. Renaming the function or the name string without the other breaks both
        ''' call styles.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ProdRegistrationPrice", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ProdRegistrationPrice(ProdName As String, Currency As String, AddGST As Boolean) As Decimal
            ' The array must follow this signature's parameter order, because the base class maps
            ' array elements to the attributed method's parameters by position.
            Dim results() As Object = Me.Invoke("ProdRegistrationPrice", New Object() {ProdName, Currency, AddGST})
            ' Element 0 holds the deserialized return value. With Option Strict Off, CType
            ' converts it at run time, so a reply of an unexpected type throws
            ' InvalidCastException here rather than failing at compile time.
            Return CType(results(0),Decimal)
        End Function
        
        ''' <summary>
        ''' Starts the same request and returns at once without waiting. The callback, if supplied,
        ''' runs when the reply arrives, and asyncState is exposed on the returned IAsyncResult so
        ''' the caller can match replies to requests.
        ''' </summary>
        Public Function BeginProdRegistrationPrice(ProdName As String, Currency As String, AddGST As Boolean, callback As System.AsyncCallback, asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ProdRegistrationPrice", New Object() {ProdName, Currency, AddGST}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Must receive the IAsyncResult that BeginProdRegistrationPrice returned. EndInvoke waits
        ''' for completion if needed and rethrows any SOAP fault or transport error, so failures of
        ''' the asynchronous call surface here rather than in the Begin method.
        ''' </summary>
        Public Function EndProdRegistrationPrice(asyncResult As System.IAsyncResult) As Decimal
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Decimal)
        End Function
        
        ''' <summary>
        ''' Same request shape as ProdRegistrationPrice without the Boolean, so nothing about tax is
        ''' chosen by the caller. The Decimal is still read from element 0.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ProdRegistrationPriceAutoGST", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ProdRegistrationPriceAutoGST(ProdName As String, Currency As String) As Decimal
            Dim results() As Object = Me.Invoke("ProdRegistrationPriceAutoGST", New Object() {ProdName, Currency})
            Return CType(results(0),Decimal)
        End Function
        
        Public Function BeginProdRegistrationPriceAutoGST(ProdName As String, Currency As String, callback As System.AsyncCallback, asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ProdRegistrationPriceAutoGST", New Object() {ProdName, Currency}, callback, asyncState)
        End Function
        
        Public Function EndProdRegistrationPriceAutoGST(asyncResult As System.IAsyncResult) As Decimal
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Decimal)
        End Function
        
        ''' <summary>
        ''' The DataSet is rebuilt from the XML reply. The proxy imposes no schema, so its tables
        ''' and columns are whatever the server sent.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ProdRegistrationSelect", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ProdRegistrationSelect(ProdName As String) As System.Data.DataSet
            Dim results() As Object = Me.Invoke("ProdRegistrationSelect", New Object() {ProdName})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Function BeginProdRegistrationSelect(ProdName As String, callback As System.AsyncCallback, asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ProdRegistrationSelect", New Object() {ProdName}, callback, asyncState)
        End Function
        
        Public Function EndProdRegistrationSelect(asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' The Integer result is passed back unchanged. The proxy applies no range check to it or
        ''' to intClientContactID, so any meaning of particular values rests with the server.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ProdRegistrationIsRegistered", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ProdRegistrationIsRegistered(ProdName As String, intClientContactID As Integer) As Integer
            Dim results() As Object = Me.Invoke("ProdRegistrationIsRegistered", New Object() {ProdName, intClientContactID})
            Return CType(results(0),Integer)
        End Function
        
        Public Function BeginProdRegistrationIsRegistered(ProdName As String, intClientContactID As Integer, callback As System.AsyncCallback, asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ProdRegistrationIsRegistered", New Object() {ProdName, intClientContactID}, callback, asyncState)
        End Function
        
        Public Function EndProdRegistrationIsRegistered(asyncResult As System.IAsyncResult) As Integer
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Integer)
        End Function
        
        ''' <summary>
        ''' The reply is mapped onto clsRegistrationInfo by element name, so that class's fields
        ''' must keep names that match the server's type.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ProdRegistrationInfo", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ProdRegistrationInfo(ProdName As String, intClientContactID As Integer) As clsRegistrationInfo
            Dim results() As Object = Me.Invoke("ProdRegistrationInfo", New Object() {ProdName, intClientContactID})
            Return CType(results(0),clsRegistrationInfo)
        End Function
        
        Public Function BeginProdRegistrationInfo(ProdName As String, intClientContactID As Integer, callback As System.AsyncCallback, asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ProdRegistrationInfo", New Object() {ProdName, intClientContactID}, callback, asyncState)
        End Function
        
        Public Function EndProdRegistrationInfo(asyncResult As System.IAsyncResult) As clsRegistrationInfo
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),clsRegistrationInfo)
        End Function
        
        ''' <summary>
        ''' Returns the same clsContactFullDetails type that ClientUpdate accepts, so a record read
        ''' here can be edited and passed straight back.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ClientDetail", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ClientDetail(intContactID As Integer) As clsContactFullDetails
            Dim results() As Object = Me.Invoke("ClientDetail", New Object() {intContactID})
            Return CType(results(0),clsContactFullDetails)
        End Function
        
        Public Function BeginClientDetail(intContactID As Integer, callback As System.AsyncCallback, asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ClientDetail", New Object() {intContactID}, callback, asyncState)
        End Function
        
        Public Function EndClientDetail(asyncResult As System.IAsyncResult) As clsContactFullDetails
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),clsContactFullDetails)
        End Function
        
        ''' <summary>
        ''' The only operation with an output parameter. bolConcurrencyCheck is sent to the server
        ''' as an input, and the server's value replaces it on return. For a reply array {5, True},
        ''' the function returns 5 and the caller's variable becomes True, whatever it held before.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ClientUpdate", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ClientUpdate(intContactID As Integer, objContactDetails As clsContactFullDetails, ByRef bolConcurrencyCheck As Boolean) As Integer
            Dim results() As Object = Me.Invoke("ClientUpdate", New Object() {intContactID, objContactDetails, bolConcurrencyCheck})
            ' ByRef outputs follow the return value in the reply array, so index 1 is
            ' bolConcurrencyCheck. Another ByRef parameter added after it would take index 2.
            bolConcurrencyCheck = CType(results(1),Boolean)
            Return CType(results(0),Integer)
        End Function
        
        ''' <summary>
        ''' The asynchronous form takes the flag by value because nothing can be written back when
        ''' the call starts. The updated value arrives only through EndClientUpdate.
        ''' </summary>
        Public Function BeginClientUpdate(intContactID As Integer, objContactDetails As clsContactFullDetails, bolConcurrencyCheck As Boolean, callback As System.AsyncCallback, asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ClientUpdate", New Object() {intContactID, objContactDetails, bolConcurrencyCheck}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Copies the server's flag into the caller's variable as the synchronous ClientUpdate
        ''' does, then returns element 0 as the Integer result.
        ''' </summary>
        Public Function EndClientUpdate(asyncResult As System.IAsyncResult, ByRef bolConcurrencyCheck As Boolean) As Integer
            Dim results() As Object = Me.EndInvoke(asyncResult)
            bolConcurrencyCheck = CType(results(1),Boolean)
            Return CType(results(0),Integer)
        End Function
        
        ''' <summary>
        ''' All five strings are placed in the request exactly as given. The proxy does no trimming
        ''' or validation, and the Integer result comes straight from the server.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ClientContactLoginSelect", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ClientContactLoginSelect(strEmail As String, strPassword As String, strScreenRes As String, strBrowserType As String, strNote As String) As Integer
            Dim results() As Object = Me.Invoke("ClientContactLoginSelect", New Object() {strEmail, strPassword, strScreenRes, strBrowserType, strNote})
            Return CType(results(0),Integer)
        End Function
        
        Public Function BeginClientContactLoginSelect(strEmail As String, strPassword As String, strScreenRes As String, strBrowserType As String, strNote As String, callback As System.AsyncCallback, asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ClientContactLoginSelect", New Object() {strEmail, strPassword, strScreenRes, strBrowserType, strNote}, callback, asyncState)
        End Function
        
        Public Function EndClientContactLoginSelect(asyncResult As System.IAsyncResult) As Integer
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Integer)
        End Function
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ClientEmailExistSelect", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ClientEmailExistSelect(strEmail As String) As Integer
            Dim results() As Object = Me.Invoke("ClientEmailExistSelect", New Object() {strEmail})
            Return CType(results(0),Integer)
        End Function
        
        Public Function BeginClientEmailExistSelect(strEmail As String, callback As System.AsyncCallback, asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ClientEmailExistSelect", New Object() {strEmail}, callback, asyncState)
        End Function
        
        Public Function EndClientEmailExistSelect(asyncResult As System.IAsyncResult) As Integer
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Integer)
        End Function
        
        ''' <summary>
        ''' dsProducts is serialized as XML alongside the two Decimals. The proxy does no arithmetic
        ''' on the total or the percentage; it only forwards them.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ClientSubmitOrder", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ClientSubmitOrder(intContactID As Integer, dsProducts As System.Data.DataSet, dciTotalPriceExGST As Decimal, dciGSTPercent As Decimal, strNote As String) As Integer
            Dim results() As Object = Me.Invoke("ClientSubmitOrder", New Object() {intContactID, dsProducts, dciTotalPriceExGST, dciGSTPercent, strNote})
            Return CType(results(0),Integer)
        End Function
        
        Public Function BeginClientSubmitOrder(intContactID As Integer, dsProducts As System.Data.DataSet, dciTotalPriceExGST As Decimal, dciGSTPercent As Decimal, strNote As String, callback As System.AsyncCallback, asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ClientSubmitOrder", New Object() {intContactID, dsProducts, dciTotalPriceExGST, dciGSTPercent, strNote}, callback, asyncState)
        End Function
        
        Public Function EndClientSubmitOrder(asyncResult As System.IAsyncResult) As Integer
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Integer)
        End Function
        
        ''' <summary>
        ''' A Sub, so the reply array from Invoke is discarded. The call still blocks until the
        ''' server answers and still throws on a SOAP fault, which is the only failure signal the
        ''' caller gets.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ClientDiaryInsert", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub ClientDiaryInsert(intContactID As Integer, strCategoryID As String, strDownloadVersionNo As String, strProdName As String, strRegistrationUnlockKey As String, strRegistrationComputerID As String, strRegistrationComputerName As String)
            Me.Invoke("ClientDiaryInsert", New Object() {intContactID, strCategoryID, strDownloadVersionNo, strProdName, strRegistrationUnlockKey, strRegistrationComputerID, strRegistrationComputerName})
        End Sub
        
        Public Function BeginClientDiaryInsert(intContactID As Integer, strCategoryID As String, strDownloadVersionNo As String, strProdName As String, strRegistrationUnlockKey As String, strRegistrationComputerID As String, strRegistrationComputerName As String, callback As System.AsyncCallback, asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ClientDiaryInsert", New Object() {intContactID, strCategoryID, strDownloadVersionNo, strProdName, strRegistrationUnlockKey, strRegistrationComputerID, strRegistrationComputerName}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns nothing but must still be called with the result of BeginClientDiaryInsert,
        ''' because this is where a failed insert is reported.
        ''' </summary>
        Public Sub EndClientDiaryInsert(asyncResult As System.IAsyncResult)
            Me.EndInvoke(asyncResult)
        End Sub
        
        ''' <summary>
        ''' Same as ClientDiaryInsert plus dteClientTime. XmlSerializer writes it as an
        ''' xsd:dateTime, and the proxy does no conversion of its own.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ClientDiaryInsertWithClientTime", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub ClientDiaryInsertWithClientTime(intContactID As Integer, strCategoryID As String, strDownloadVersionNo As String, strProdName As String, strRegistrationUnlockKey As String, strRegistrationComputerID As String, strRegistrationComputerName As String, dteClientTime As Date)
            Me.Invoke("ClientDiaryInsertWithClientTime", New Object() {intContactID, strCategoryID, strDownloadVersionNo, strProdName, strRegistrationUnlockKey, strRegistrationComputerID, strRegistrationComputerName, dteClientTime})
        End Sub
        
        Public Function BeginClientDiaryInsertWithClientTime(intContactID As Integer, strCategoryID As String, strDownloadVersionNo As String, strProdName As String, strRegistrationUnlockKey As String, strRegistrationComputerID As String, strRegistrationComputerName As String, dteClientTime As Date, callback As System.AsyncCallback, asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ClientDiaryInsertWithClientTime", New Object() {intContactID, strCategoryID, strDownloadVersionNo, strProdName, strRegistrationUnlockKey, strRegistrationComputerID, strRegistrationComputerName, dteClientTime}, callback, asyncState)
        End Function
        
        Public Sub EndClientDiaryInsertWithClientTime(asyncResult As System.IAsyncResult)
            Me.EndInvoke(asyncResult)
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/CurrencySelect", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CurrencySelect() As System.Data.DataSet
            ' VB sizes arrays by upper bound, so New Object(-1) {} is an empty array and the
            ' request carries an empty wrapper element.
            Dim results() As Object = Me.Invoke("CurrencySelect", New Object(-1) {})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Function BeginCurrencySelect(callback As System.AsyncCallback, asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("CurrencySelect", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndCurrencySelect(asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' The argument order differs from ClientSubmitOrder: products come first and there is no
        ''' contact ID. The Boolean result is whatever the server reports.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ClientOrderConfirmationEmail", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ClientOrderConfirmationEmail(dsProducts As System.Data.DataSet, dciTax As Decimal, dciTotal As Decimal, intInvoiceNumber As Integer, strPaymentMethod As String, strToName As String, EmailAddress As String) As Boolean
            Dim results() As Object = Me.Invoke("ClientOrderConfirmationEmail", New Object() {dsProducts, dciTax, dciTotal, intInvoiceNumber, strPaymentMethod, strToName, EmailAddress})
            Return CType(results(0),Boolean)
        End Function
        
        Public Function BeginClientOrderConfirmationEmail(dsProducts As System.Data.DataSet, dciTax As Decimal, dciTotal As Decimal, intInvoiceNumber As Integer, strPaymentMethod As String, strToName As String, EmailAddress As String, callback As System.AsyncCallback, asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ClientOrderConfirmationEmail", New Object() {dsProducts, dciTax, dciTotal, intInvoiceNumber, strPaymentMethod, strToName, EmailAddress}, callback, asyncState)
        End Function
        
        Public Function EndClientOrderConfirmationEmail(asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Boolean)
        End Function
    End Class
    
    ''' <summary>
    ''' Data-only type that the XML serializer fills from the ProdRegistrationInfo reply. The
    ''' namespace must equal the service's, and each public field maps to an element of the same
    ''' name. Renaming a field therefore leaves it at its default after deserialization instead of
    ''' raising an error.
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class clsRegistrationInfo
        
        ''' <summary>
        ''' Date and Decimal are value types, so if the reply omits their elements these fields stay
        ''' at Date.MinValue and 0.
        ''' </summary>
        Public DateLastRegistered As Date
        
        Public NewestVersionRegistered As Decimal
        
        Public HasRegisteredToManyTimesThisMonth As Boolean
    End Class
    
    ''' <summary>
    ''' Contact record used in both directions: ClientDetail returns it and ClientUpdate sends it.
    ''' XmlSerializer maps it by field name in the namespace above and writes fields in declaration
    ''' order, so names and order must match the server's type.
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class clsContactFullDetails
        
        ''' <summary>
        ''' String fields left as Nothing are omitted from a serialized request rather than sent as
        ''' empty elements.
        ''' </summary>
        Public Email As String
        
        Public FirstName As String
        
        Public Surname As String
        
        Public CoName As String
        
        Public Position As String
        
        Public Industry As String
        
        Public Address As String
        
        Public Suburb As String
        
        Public State As String
        
        Public Postcode As String
        
        Public Country As String
        
        Public PAddress As String
        
        Public PSuburb As String
        
        Public PState As String
        
        Public PPostcode As String
        
        Public PCountry As String
        
        Public PhoneW As String
        
        Public FaxW As String
        
        Public PhoneH As String
        
        Public FaxH As String
        
        Public PhoneOther As String
        
        Public WWW As String
        
        Public ReferredBy As String
        
        Public SearchEngine As String
        
        Public Note As String
        
        Public OffMailingEmail As String
        
        Public OffMailingPostal As String
        
        Public OffMailingFax As String
        
        Public CurrencyID As String
        
        ''' <summary>
        ''' The only Integer among the strings. As a value type it is always serialized, so an
        ''' update sends 0 if the caller never set it.
        ''' </summary>
        Public Concurrency As Integer
        
        Public Password As String
        
        ''' <summary>
        ''' Held as a String rather than a Date, so its format is whatever the server writes and
        ''' nothing on the client parses it.
        ''' </summary>
        Public DateUpdated As String
    End Class
    
End Namespace
