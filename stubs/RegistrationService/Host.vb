' Stand-in for the vendor's registration web service, used for local runs and tests.
' Serves the folder above bin/ (registration.asmx, privacy.htm) on 127.0.0.1 through ASP.NET.
' Usage: mono bin/RegistrationService.exe [port], port 8731 by default.
Imports System.IO
Imports System.Net
Imports System.Web
Imports System.Web.Hosting

Module Host
    Private objApp As AppHost

    Sub Main(strArgs() As String)
        Dim strPrefix As String = "http://127.0.0.1:" & If(strArgs.Length > 0, strArgs(0), "8731") & "/"
        Dim strDir As String = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, ".."))
        objApp = CType(ApplicationHost.CreateApplicationHost(GetType(AppHost), "/", strDir), AppHost)
        Dim objListener As New HttpListener
        objListener.Prefixes.Add(strPrefix)
        objListener.Start()
        Console.WriteLine("Serving " & strDir & " at " & strPrefix)
        Do
            Threading.ThreadPool.QueueUserWorkItem(AddressOf Answer, objListener.GetContext())
        Loop
    End Sub

    ' Hands one request to ASP.NET and copies its answer back
    Private Sub Answer(objState As Object)
        Dim objContext As HttpListenerContext = CType(objState, HttpListenerContext)
        Try
            With objContext.Request
                Dim msBody As New MemoryStream
                .InputStream.CopyTo(msBody)
                Dim objResult() As Object = objApp.Process(.HttpMethod, .Url.AbsolutePath.TrimStart("/"c), .Url.Query.TrimStart("?"c), .ContentType, .Headers("SOAPAction"), msBody.ToArray())
                objContext.Response.StatusCode = CInt(objResult(0))
                objContext.Response.ContentType = CStr(objResult(1))
                Dim bytBody() As Byte = CType(objResult(2), Byte())
                objContext.Response.OutputStream.Write(bytBody, 0, bytBody.Length)
            End With
        Catch ex As Exception
            Console.Error.WriteLine(ex)
            objContext.Response.StatusCode = 500
        End Try
        objContext.Response.Close()
    End Sub
End Module

' Lives in the ASP.NET application's domain and runs requests there
Public Class AppHost
    Inherits MarshalByRefObject

    ' Returns the status, the content type and the body
    Public Function Process(strVerb As String, strPage As String, strQuery As String, strContentType As String, strSoapAction As String, bytBody() As Byte) As Object()
        Dim objRequest As New WorkerRequest(strPage, strQuery) With {.strVerb = strVerb, .strContentType = strContentType, .strSoapAction = strSoapAction, .bytBody = bytBody}
        HttpRuntime.ProcessRequest(objRequest)
        ' A request that has not ended within 60 seconds is answered with whatever status and body
        ' it has written so far.
        objRequest.objDone.WaitOne(60000)
        Return {objRequest.intStatus, objRequest.strOutContentType, objRequest.msOutput.ToArray()}
    End Function

    Public Overrides Function InitializeLifetimeService() As Object
        Return Nothing
    End Function
End Class

' Passes the verb, Content-Type, SOAPAction and body in, and keeps the status, content type and body
Public Class WorkerRequest
    Inherits SimpleWorkerRequest

    Public strVerb, strContentType, strSoapAction As String
    Public bytBody() As Byte
    Public intStatus As Integer = 200
    Public strOutContentType As String = "text/html"
    Public msOutput As New MemoryStream
    Public objDone As New Threading.ManualResetEvent(False)

    Public Sub New(strPage As String, strQuery As String)
        MyBase.New(strPage, strQuery, TextWriter.Null)
    End Sub

    ''' <summary>
    ''' SimpleWorkerRequest always reports GET, so this passes on the listener's verb and lets SOAP
    ''' POSTs reach the service.
    ''' </summary>
    Public Overrides Function GetHttpVerbName() As String
        Return strVerb
    End Function

    ''' <summary>
    ''' Apart from Content-Type and Content-Length, the base gives no known headers, so cookies and
    ''' Host never reach ASP.NET.
    ''' </summary>
    Public Overrides Function GetKnownRequestHeader(intIndex As Integer) As String
        If intIndex = HeaderContentType Then Return strContentType
        If intIndex = HeaderContentLength Then Return bytBody.Length.ToString
        Return MyBase.GetKnownRequestHeader(intIndex)
    End Function

    Public Overrides Function GetUnknownRequestHeader(strName As String) As String
        Return If(strName = "SOAPAction", strSoapAction, Nothing)
    End Function

    Public Overrides Function GetUnknownRequestHeaders() As String()()
        Return If(strSoapAction Is Nothing, Nothing, {New String() {"SOAPAction", strSoapAction}})
    End Function

    Public Overrides Function GetPreloadedEntityBody() As Byte()
        Return bytBody
    End Function

    Public Overrides Function IsEntireEntityBodyIsPreloaded() As Boolean
        Return True
    End Function

    Public Overrides Sub SendStatus(intStatusCode As Integer, strDescription As String)
        intStatus = intStatusCode
    End Sub

    ''' <summary>
    ''' Only Content-Type is kept; any other response header that ASP.NET sets is not sent back.
    ''' </summary>
    Public Overrides Sub SendKnownResponseHeader(intIndex As Integer, strValue As String)
        If intIndex = HeaderContentType Then strOutContentType = strValue
    End Sub

    Public Overrides Sub SendResponseFromMemory(bytData() As Byte, intLength As Integer)
        msOutput.Write(bytData, 0, intLength)
    End Sub

    ' Static pages such as privacy.htm come this way
    Public Overrides Sub SendResponseFromFile(strFile As String, lngOffset As Long, lngLength As Long)
        Dim bytFile() As Byte = File.ReadAllBytes(strFile)
        msOutput.Write(bytFile, CInt(lngOffset), CInt(If(lngLength < 0, bytFile.Length - lngOffset, lngLength)))
    End Sub

    Public Overrides Sub EndOfRequest()
        objDone.Set()
    End Sub
End Class
