''' <summary>
''' The example host: starts the library for "Sample Product" as a Windows program does.
''' Arguments: check (the default), silent, wizard, about or aboutdialog; then uses or days; then
''' how many (30 by default).
''' </summary>
Module Program

    Sub Main(ByVal strArgs() As String)
        Dim strAction As String = If(strArgs.Length > 0, strArgs(0), "check")
        Dim RegisterType As enumRegisterType = If(strArgs.Length > 1 AndAlso strArgs(1) = "days", enumRegisterType.Days, enumRegisterType.Uses)
        Dim intUnits As Integer = If(strArgs.Length > 2, CInt(strArgs(2)), 30)
        Dim strFeatures As String = "Counts trial uses or days[br]Takes orders by Web, Email, Fax or Post"
        Dim objRegistration As New Registration(RegisterType, intUnits, "Sample Product", 1.0, strFeatures, "http://127.0.0.1:8731/privacy.htm", "http://127.0.0.1:8731/privacy.htm")

        Select Case strAction
            Case "silent"
                Console.WriteLine(objRegistration.Decrypt(objRegistration.IsRegistered(True), New Byte(31) {}))
            Case "wizard"
                objRegistration.ShowWizard()
            Case "about"
                objRegistration.ShowAbout()
            Case "aboutdialog"
                Call New AboutDialog("Sample Product", 1.0, strFeatures, "http://127.0.0.1:8731/privacy.htm", "http://127.0.0.1:8731/privacy.htm").ShowAbout()
            Case Else
                Console.WriteLine(objRegistration.Decrypt(objRegistration.IsRegistered(), New Byte(31) {}))
        End Select
    End Sub

End Module
