Imports System.Diagnostics
Imports System.IO
Imports System.Reflection
Imports System.Windows.Forms

Public Class Registration

    ''' <summary>
    ''' Shared by all instances. An empty value means the state is not yet resolved. Once set, it
    ''' holds "Registered", "Trialling", "Unregistered" or "DeniedUserAgreement".
    ''' </summary>
    Friend Shared strIsRegistered As String

    ''' <summary>
    ''' Wizard pages that ctl08Working returns to: the payment page when an order fails, the
    ''' paid page once it has gone through.
    ''' </summary>
    Friend Enum enumSteps
        stepPayment = 7
        stepAutoRegMsg = 9
    End Enum
    Dim XMLFileLocation As String = ""
    Dim myLog As FileStream

    ''' <summary>
    '''     Constructor for Registration
    ''' </summary>
    Public Sub New()

    End Sub
    ''' <summary>
    '''     Comes here when registered from outLookAddin
    ''' </summary>
    ''' <param name="strXMLFileLocation"></param>
    Friend Sub New(ByVal strXMLFileLocation As String)

        ' Set before Init runs, so Init keeps this location.
        XMLFileLocation = strXMLFileLocation

    End Sub

    Public Sub New(ByVal RegisterType As enumRegisterType, ByVal intNoOfTrialUses As Integer, ByVal strProductName As String, ByVal dblProductVersion As Double, ByVal strProductFeatures As String, ByVal strProductDocoLink As String, ByVal strCYVETOProductsLink As String)

        Init(RegisterType, intNoOfTrialUses, strProductName, dblProductVersion, strProductFeatures, strProductDocoLink, strCYVETOProductsLink)

    End Sub

    ''' <summary>
    '''     Request XML File and create files/folders if required    
    '''     Connect to WebService and update ClientProductDiary value for NumberOfTrialUses if required
    ''' </summary>
    ''' <param name="RegisterType"></param>
    ''' <param name="intNoOfTrialUses"></param>
    ''' <param name="strProductName"></param>
    ''' <param name="dblProductVersion"></param>
    ''' <param name="strProductFeatures"></param>
    Sub Init(ByVal RegisterType As enumRegisterType, ByVal intNoOfTrialUses As Integer, ByVal strProductName As String, ByVal dblProductVersion As Double, ByVal strProductFeatures As String, ByVal strProductDocoLink As String, ByVal strCYVETOProductsLink As String)

        Try

            ' Logging is optional. Any failure while opening the log or adding the listener is
            ' ignored, and Init carries on.
            myLog = New FileStream(Path.GetDirectoryName(gstrXMLFileLocation) & "\CYVETORegistration2002.log", FileMode.Append)
            Dim myTraceListener As New TextWriterTraceListener(myLog)
            Debug.Listeners.Add(myTraceListener)
            Debug.AutoFlush = True
            Dim myTraceSwitch As New TraceSwitch("myTraceSwitch", "Will get value from config file if it exists")

            Trace.WriteLineIf(myTraceSwitch.TraceInfo, "Created a new instance of the CYVETORegistration dll: " & Now.ToString)

        Catch ex As Exception
            'do nothing
        Finally
        End Try

        ' A location passed to the Friend constructor takes precedence over the global one.
        If XMLFileLocation = "" Then XMLFileLocation = gstrXMLFileLocation

        gobjDataColl.intNoOfTrialUses = intNoOfTrialUses
        gobjDataColl.txtProductName = strProductName
        gobjDataColl.dblProductVersion = dblProductVersion
        gobjDataColl.txtProductFeatures = strProductFeatures
        gobjDataColl.strUsesType = RegisterType
        gobjDataColl.strProductDocoLink = strProductDocoLink
        gobjDataColl.strCYVETOProductsLink = strCYVETOProductsLink

        ' Clearing the state makes the next IsRegistered, ShowWizard or ShowAbout call work it out
        ' again.
        strIsRegistered = ""
        gfrmEncrypt = Me

    End Sub

    ''' <summary>
    '''     Returns whether application is registered or not
    ''' </summary>
    ''' <returns>((Registered || Trialling || Unregistered))</returns>
    ''' <remarks></remarks>
    '''<History>
    '''        09/25/2006    Introduce silent overload
    '''        09/21/2006    Increased functionality in resloving the "UnRegistered" state, beginning with checking for the presence of the required dat files.
    '''</History>
    Function IsRegistered(ByVal silent As Boolean) As String

        ' ensure that init function was called
        If gobjDataColl.txtProductName.Length = 0 Then
            Throw New Exception("Please run Init function first")
        Else

            ' The first call resolves the state with bolDecreaseUses True. In uses mode while
            ' trialling, this spends one stored use. Later calls reuse the cached shared value
            ' until Init resets it.
            Dim pm As PublicMethods = New PublicMethods()
            ' Get the IsRegistered Value
            If strIsRegistered.Length = 0 Then SetIsRegistered(True)

            If strIsRegistered = "Registered" Then
                gbolIncreasedUsersUses = False
            ElseIf strIsRegistered = "Trialling" Then
                ' ShowWizard may change the state to "DeniedUserAgreement". That value is then the
                ' one encrypted and returned.
                If Not silent Then ShowWizard()
            ElseIf strIsRegistered = "Unregistered" Then
                If Not silent Then ShowWizard()
            End If

            ' Runs for every state, whether silent or not.
            pm.UpdateClientDiaryIfNewVersion(silent)

            ' Encrypt the value to send back to customer
            Return pm.Encrypt(strIsRegistered)

        End If

    End Function

    Function IsRegistered() As String

        Return IsRegistered(False)

    End Function

    ''' <summary>
    '''     Displays Registration Wizard window
    ''' </summary>
    Public Sub ShowWizard()

        If gobjDataColl.txtProductName.Length = 0 Then
            Throw New Exception("Please run Init function first")
        Else

            ' Get the IsRegistered Value
            If strIsRegistered.Length = 0 Then SetIsRegistered(True)

            ' show registration wizard to user
            gobjDataColl.bolAboutScreen = False
            ' The wizard reads the state from the data collector, so it must be copied before the
            ' page is shown.
            gobjDataColl.strIsRegistered = strIsRegistered
            Dim frmWizard As New frmWizard
            gfrmEncrypt = Me
            frmWizard.ShowPage(0)
            frmWizard.ShowDialog()
            ' if user quit's wizard then exit
            If gbolUserAcceptedAgreement = False Then
                ' The dialog is modal, so this flag is read only after the user closes it. The new
                ' value replaces the cached state.
                strIsRegistered = "DeniedUserAgreement"
            End If

        End If

    End Sub

    Public Sub ShowAbout()

        If gobjDataColl.txtProductName.Length = 0 Then
            Throw New Exception("Please run Init function first")
        Else

            ' Get the IsRegistered Value
            If strIsRegistered.Length = 0 Then SetIsRegistered(False)

            ' show about screen
            gobjDataColl.bolAboutScreen = True
            ' The state above was resolved without decrementing, so opening the about screen never
            ' spends a trial use.
            gobjDataColl.strIsRegistered = strIsRegistered
            Dim frmWizard As New frmWizard
            gfrmEncrypt = Me
            frmWizard.ShowPage(1)
            frmWizard.ShowDialog()

        End If

    End Sub

    Function Decrypt(ByVal DeCptText As String, ByVal Key As Byte()) As String

        Dim PublicMethods As New PublicMethods()

        Return PublicMethods.Decrypt(DeCptText, Key)

    End Function

    ''' <summary>
    '''     Returns the remaining number of units
    ''' </summary>
    ''' <param name="bolDecreaseUses"></param>
    ''' <remarks></remarks>
    Private Function NoOfUnits(ByVal bolDecreaseUses As Boolean) As Integer

        Dim intNoLeft As Integer
        Dim PublicMethods As New PublicMethods()

        If gobjDataColl.strUsesType = enumRegisterType.Days Then
            ' In days mode the DaysLeft row holds an expiry date. A date in the past gives a
            ' negative count.
            intNoLeft = Convert.ToInt32(DateDiff(DateInterval.Day, Date.Now, CDate(PublicMethods.ReadXMLFile(XMLRowNumber.DaysLeft))))
        Else
            If bolDecreaseUses Then
                ' Uses are decremented before the count is read, so the returned number already
                ' excludes this use.
                PublicMethods.DecrementNoOfUses()
                gbolIncreasedUsersUses = False
            End If
            intNoLeft = Convert.ToInt32(PublicMethods.ReadXMLFile(XMLRowNumber.UsesLeft).ToString)
        End If

        ' if not denied agreement then register as Trialling
        If strIsRegistered <> "DeniedUserAgreement" Then
            strIsRegistered = "Trialling"
        End If

        ' update no of users for data Collector which is displayed in the About screen
        gobjDataColl.intNoOfUses = intNoLeft

        Return intNoLeft

    End Function

    Private Function NoOfUnits() As Integer

        Return NoOfUnits(False)

    End Function

    ''' <summary>
    '''     Sets registration 'strIsregistred' to whether application is Registered, Trialling or UnRegistered
    ''' </summary>
    ''' <param name="bolDecreaseUses"></param>
    ''' <remarks></remarks>
    '''<History>
    ''' 09/21/2006    Increased functionality in resloving the "UnRegistered" state, beginning with checking for the presence of the required dat files.
    '''</History>
    Private Sub SetIsRegistered(ByVal bolDecreaseUses As Boolean)

        Dim intNoLeft As Integer
        Dim PublicMethods As PublicMethods = New PublicMethods()


        ' If the required files are missing, the state is "Unregistered" without any registration
        ' check.
        If PublicMethods.IsRequiredFilesExisting() Then

            If PublicMethods.RegisteredCheck = False Then

                intNoLeft = PublicMethods.UsesRemaining(gobjDataColl.strUsesType)

                ' No units left gives "Unregistered" without calling NoOfUnits, so no use is
                ' decremented.
                If intNoLeft <= 0 Then
                    strIsRegistered = "Unregistered"
                Else
                    intNoLeft = Me.NoOfUnits(bolDecreaseUses)
                    ' registration window use to say " You have 5 uses/days left"
                    ' about box says "Trialling'
                End If
            Else

                strIsRegistered = "Registered"

            End If

        Else

            strIsRegistered = "Unregistered"

        End If

    End Sub


    ''' <summary>
    '''     Modifies System.Web.Services.XYZClass into internal classes through text substitution within the proxy class.
    ''' </summary>
    ''' <remarks>
    '''     Reference.vb is renamed to zzReference.vb, internalized and saved as Reference.vb
    '''     This is so users making milestone releases have the correct Web References when using the 
    '''     NET Framework files in the Downloader/Releases/CYVETOTimeControl.Framework
    ''' </remarks>
    Private Sub zzUpdateWebServiceReferenceFile()

        Dim asm As Assembly = Assembly.GetCallingAssembly()
        Dim filePath As String = ""
        Dim candidate As String = Path.GetDirectoryName(asm.Location) & "\..\Web References\WebService\Reference.vb"

        If File.Exists(candidate) Then filePath = candidate

        ' Checked second, so the path two levels up wins when both files exist.
        candidate = Path.GetDirectoryName(asm.Location) & "\..\..\Web References\WebService\Reference.vb"

        If File.Exists(candidate) Then filePath = candidate

        If filePath.Length > 0 Then

            Dim fileName As String = Path.GetDirectoryName(filePath) & "\zzReference.vb"
            Try
                ' Removes any leftover copy so that Move does not fail on an existing destination.
                File.Delete(fileName)
                File.Move(filePath, fileName)
                Dim srdr As StreamReader = New StreamReader(File.OpenRead(fileName))
                Dim line As String
                Dim sw As New StreamWriter(File.OpenWrite(filePath))
                Do
                    line = srdr.ReadLine()
                    ' Only the exact text "Public Class " is rewritten. All other lines are copied
                    ' as they are.
                    If line Is Nothing = False Then sw.WriteLine(line.Replace("Public Class ", "Friend Class "))
                Loop Until line Is Nothing
                srdr.Close()
                sw.Close()
                File.Delete(fileName)
            Catch ex As Exception
                ' A failure after the Move can leave the source only under zzReference.vb.
                MessageBox.Show(ex.Message)
            End Try

        End If

    End Sub

End Class
