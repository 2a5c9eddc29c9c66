Imports System.IO

''' <summary>
''' Summary of AboutDialog.
''' </summary>
Public Class AboutDialog

    Public Sub New(ByVal strProductName As String, ByVal dblProductVersion As Double, ByVal strProductFeatures As String, ByVal strProductDocoLink As String, ByVal strCYVETOProductsLink As String)

        Try
            Dim sLogFile As New FileStream(System.IO.Path.GetDirectoryName([Global].gstrXMLFileLocation) & "\" & "CYVETORegistration2002.log", FileMode.Append)
            Dim tr As New TextWriterTraceListener(CType(sLogFile, Stream))
            'output to log file
            Debug.Listeners.Add(tr)
            Debug.AutoFlush = True

            'how to turn on/off: Modify TraceSwitch mysalary (switch object) in your Main() method or attaching a configuration source 
            '(such as the application configurator section in a Web or program configuration file) before you can call Trace functions. 
            '^ These functions can be called from a COM. Because of this, we cannot reply upon a configuration file. 
            '								Init the switch here						name		description
            Dim ts As New System.Diagnostics.TraceSwitch("myTraceSwitch", "Will get value from config file if it exists")

            Trace.WriteLineIf(ts.TraceInfo, "Created a new instance of the CYVETORegistration dll: " & Now().ToString())

        Catch ex As Exception
            'Do nothing  e.g. this is becuase permissions exist . 
            'Error in log file class :You need permissions to modify files stored on the ASP.net Publish folder
            'C:\Inetpub\wwwroot\Voting2007\CYVETOVotingWebApp3\App_Code> ->than run -> CACLS CYVETOVotingWebApp3_Code /T /E /G YourMachineName\ASPNET:W

        End Try

        gobjDataColl.txtProductName = strProductName
        gobjDataColl.dblProductVersion = dblProductVersion
        gobjDataColl.txtProductFeatures = strProductFeatures
        gobjDataColl.strProductDocoLink = strProductDocoLink
        gobjDataColl.strCYVETOProductsLink = strCYVETOProductsLink
    End Sub

    Public Sub ShowAbout()
        gobjDataColl.bolAboutScreen = True
        gobjDataColl.strIsRegistered = "Registered"
        Dim objAboutWizard As New frmWizard
        objAboutWizard.Text = gobjDataColl.txtProductName
        objAboutWizard.ShowPage(1)
        objAboutWizard.ShowDialog()
    End Sub
End Class
