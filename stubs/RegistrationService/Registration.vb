' Stand-in for the vendor's registration web service, used for local runs and tests.
' Everything it knows is kept in data.xml beside it, made from products.xml at first use.
Imports System.Configuration
Imports System.IO
Imports System.Net.Mail
Imports System.Web
Imports System.Web.Services
Imports CYVETO.Registration2003.CYVETOWebService

<WebService(Namespace:="http://tempuri.org/")>
<WebServiceBinding(Name:="RegistrationSoap", Namespace:="http://tempuri.org/")>
Public Class Registration
    Inherits WebService

    ' Requests may overlap, so every read and write of the data file holds this lock
    Private Shared ReadOnly objLock As New Object

    ' Table layouts: a name, then columns as Name or Name:Type (String when no type is given).
    ' The Client table also gets every field of clsContactFullDetails.
    Private Shared ReadOnly strLayouts() As String = {
        "Product ProdName Currency SellAmt:Decimal OriginalSellAmt:Decimal",
        "Client ClientID:Int32",
        "Orders OrderID:Int32 ClientID:Int32 TotalPriceExGST:Decimal GSTPercent:Decimal Note Paid:Boolean DateOrdered:DateTime",
        "OrderItem OrderID:Int32 ProdName Currency SellAmt:Decimal OriginalSellAmt:Decimal",
        "Diary ClientID:Int32 CategoryID DownloadVersionNo ProdName RegistrationUnlockKey RegistrationComputerID RegistrationComputerName ClientTime:DateTime DateEntered:DateTime"}

    Private Shared Function LoadData() As DataSet
        Dim dsData As New DataSet("RegistrationData")
        For Each strLayout As String In strLayouts
            Dim strParts() As String = strLayout.Split(" "c)
            Dim objTable As DataTable = dsData.Tables.Add(strParts(0))
            For Each strColumn As String In strParts.Skip(1)
                Dim strNameType() As String = (strColumn & ":String").Split(":"c)
                objTable.Columns.Add(strNameType(0), Type.GetType("System." & strNameType(1)))
            Next
        Next
        For Each objField In GetType(clsContactFullDetails).GetFields()
            dsData.Tables("Client").Columns.Add(objField.Name, objField.FieldType)
        Next
        If File.Exists(DataFile()) Then
            dsData.ReadXml(DataFile())
        Else
            dsData.ReadXml(Path.Combine(HttpRuntime.AppDomainAppPath, "products.xml"))
            dsData.WriteXml(DataFile())
        End If
        Return dsData
    End Function

    Private Shared Function DataFile() As String
        Return Path.Combine(HttpRuntime.AppDomainAppPath, "data.xml")
    End Function

    ' The rows of a table whose column holds the value, compared without regard to case
    Private Shared Function Find(dsData As DataSet, strTable As String, strColumn As String, objValue As Object) As DataRow()
        Return dsData.Tables(strTable).Select(strColumn & "='" & CStr(objValue).Replace("'", "''") & "'")
    End Function

    Private Shared Function NextID(dsData As DataSet, strTable As String, strColumn As String) As Integer
        Dim objMax As Object = dsData.Tables(strTable).Compute("MAX(" & strColumn & ")", Nothing)
        Return If(IsDBNull(objMax), 1, CInt(objMax) + 1)
    End Function

    <WebMethod()>
    Public Function ProdRegistrationPrice(ProdName As String, Currency As String, AddGST As Boolean) As Decimal
        For Each objRow As DataRow In ProdRegistrationSelect(ProdName).Tables(0).Rows
            If CStr(objRow("Currency")) = Currency Then Return Math.Round(CDec(objRow("SellAmt")) * If(AddGST, 1.1D, 1D), 2, MidpointRounding.AwayFromZero)
        Next
        Return 0
    End Function

    <WebMethod()>
    Public Function ProdRegistrationPriceAutoGST(ProdName As String, Currency As String) As Decimal
        Return ProdRegistrationPrice(ProdName, Currency, Currency = "AUD")
    End Function

    <WebMethod()>
    Public Function ProdRegistrationSelect(ProdName As String) As DataSet
        Dim dsProducts As New DataSet("Products")
        SyncLock objLock
            Dim dsData As DataSet = LoadData()
            Dim objTable As DataTable = dsData.Tables("Product").Clone()
            For Each objRow As DataRow In Find(dsData, "Product", "ProdName", ProdName)
                objTable.ImportRow(objRow)
            Next
            dsProducts.Tables.Add(objTable)
        End SyncLock
        Return dsProducts
    End Function

    ' The licence server's answer: it always refuses, as nothing here is ever registered
    <WebMethod()>
    Public Function ProdRegistrationInfo(ProdName As String, intClientContactID As Integer) As clsRegistrationInfo
        Return New clsRegistrationInfo With {.DateLastRegistered = Date.MinValue, .NewestVersionRegistered = 0, .HasRegisteredToManyTimesThisMonth = False}
    End Function

    <WebMethod()>
    Public Function ClientDetail(intContactID As Integer) As clsContactFullDetails
        SyncLock objLock
            For Each objRow As DataRow In Find(LoadData(), "Client", "ClientID", intContactID)
                Dim objDetails As New clsContactFullDetails
                For Each objField In objDetails.GetType().GetFields()
                    If Not IsDBNull(objRow(objField.Name)) Then objField.SetValue(objDetails, objRow(objField.Name))
                Next
                Return objDetails
            Next
        End SyncLock
        Return Nothing
    End Function

    ' Creates a client when intContactID is 0 and returns its id. Otherwise updates the client
    ' only when the Concurrency passed is the stored one, and returns 1 either way.
    <WebMethod()>
    Public Function ClientUpdate(intContactID As Integer, objContactDetails As clsContactFullDetails, ByRef bolConcurrencyCheck As Boolean) As Integer
        SyncLock objLock
            Dim dsData As DataSet = LoadData()
            Dim objRow As DataRow
            Dim intResult As Integer = 1
            If intContactID = 0 Then
                objRow = dsData.Tables("Client").Rows.Add()
                intResult = NextID(dsData, "Client", "ClientID")
                objRow("ClientID") = intResult
                objContactDetails.Concurrency = 0
            Else
                Dim objRows() As DataRow = Find(dsData, "Client", "ClientID", intContactID)
                bolConcurrencyCheck = objRows.Length = 1 AndAlso CInt(objRows(0)("Concurrency")) = objContactDetails.Concurrency
                If Not bolConcurrencyCheck Then Return If(objRows.Length = 1, 1, 0)
                objRow = objRows(0)
            End If
            For Each objField In objContactDetails.GetType().GetFields()
                objRow(objField.Name) = If(objField.GetValue(objContactDetails), DBNull.Value)
            Next
            objRow("Concurrency") = objContactDetails.Concurrency + 1
            objRow("DateUpdated") = Now.ToString("s")
            dsData.WriteXml(DataFile())
            bolConcurrencyCheck = True
            Return intResult
        End SyncLock
    End Function

    <WebMethod()>
    Public Function ClientContactLoginSelect(strEmail As String, strPassword As String, strScreenRes As String, strBrowserType As String, strNote As String) As Integer
        SyncLock objLock
            For Each objRow As DataRow In Find(LoadData(), "Client", "Email", strEmail)
                If objRow("Password").ToString = strPassword Then Return CInt(objRow("ClientID"))
            Next
        End SyncLock
        Return 0
    End Function

    <WebMethod()>
    Public Function ClientEmailExistSelect(strEmail As String) As Integer
        SyncLock objLock
            Return If(Find(LoadData(), "Client", "Email", strEmail).Length > 0, 1, 0)
        End SyncLock
    End Function

    ' Stores the order as unpaid, with a copy of each product row, and returns its number
    <WebMethod()>
    Public Function ClientSubmitOrder(intContactID As Integer, dsProducts As DataSet, dciTotalPriceExGST As Decimal, dciGSTPercent As Decimal, strNote As String) As Integer
        SyncLock objLock
            Dim dsData As DataSet = LoadData()
            Dim intOrderID As Integer = NextID(dsData, "Orders", "OrderID")
            dsData.Tables("Orders").Rows.Add(intOrderID, intContactID, dciTotalPriceExGST, dciGSTPercent, strNote, False, Now)
            If dsProducts IsNot Nothing AndAlso dsProducts.Tables.Count > 0 Then
                For Each objProduct As DataRow In dsProducts.Tables(0).Rows
                    Dim objItem As DataRow = dsData.Tables("OrderItem").Rows.Add(intOrderID)
                    For Each objColumn As DataColumn In objItem.Table.Columns
                        If objColumn.Ordinal > 0 AndAlso objProduct.Table.Columns.Contains(objColumn.ColumnName) Then objItem(objColumn) = objProduct(objColumn.ColumnName)
                    Next
                Next
            End If
            dsData.WriteXml(DataFile())
            Return intOrderID
        End SyncLock
    End Function

    <WebMethod()>
    Public Sub ClientDiaryInsertWithClientTime(intContactID As Integer, strCategoryID As String, strDownloadVersionNo As String, strProdName As String, strRegistrationUnlockKey As String, strRegistrationComputerID As String, strRegistrationComputerName As String, dteClientTime As Date)
        SyncLock objLock
            Dim dsData As DataSet = LoadData()
            dsData.Tables("Diary").Rows.Add(intContactID, strCategoryID, strDownloadVersionNo, strProdName, strRegistrationUnlockKey, strRegistrationComputerID, strRegistrationComputerName, dteClientTime, Now)
            dsData.WriteXml(DataFile())
        End SyncLock
    End Sub

    ' Mails the confirmation to the mail sink named in web.config; False when it cannot be sent
    <WebMethod()>
    Public Function ClientOrderConfirmationEmail(dsProducts As DataSet, dciTax As Decimal, dciTotal As Decimal, intInvoiceNumber As Integer, strPaymentMethod As String, strToName As String, EmailAddress As String) As Boolean
        Dim strBody As String = "Dear " & strToName & "," & vbCrLf & vbCrLf & "Thank you for your order number " & intInvoiceNumber & "." & vbCrLf & vbCrLf
        If dsProducts IsNot Nothing AndAlso dsProducts.Tables.Count > 0 Then
            For Each objProduct As DataRow In dsProducts.Tables(0).Rows
                strBody &= objProduct("ProdName").ToString & "  " & objProduct("Currency").ToString & " " & objProduct("SellAmt").ToString & vbCrLf
            Next
        End If
        strBody &= vbCrLf & "Tax: " & dciTax & vbCrLf & "Total: " & dciTotal & vbCrLf & "Payment method: " & strPaymentMethod & vbCrLf
        Try
            Dim strHost As String = If(ConfigurationManager.AppSettings("SmtpHost"), "127.0.0.1")
            Using objSmtp As New SmtpClient(strHost, CInt(If(ConfigurationManager.AppSettings("SmtpPort"), "25")))
                objSmtp.Send(New MailMessage(New MailAddress("orders@example.com"), New MailAddress(EmailAddress, strToName)) With {.Subject = "Order confirmation " & intInvoiceNumber, .Body = strBody})
            End Using
            Return True
        Catch ex As Exception
            Console.Error.WriteLine("Confirmation not sent: " & ex.Message)
            Return False
        End Try
    End Function

End Class
