' Downloads the privacy policy page, trims it to the part between two HTML comment markers, and
' saves it in a font tag as Privacy.htm beside the executing assembly. It then opens that file
' with the default handler while a busy form is shown. If the download fails, an earlier saved
' copy is opened instead. If only the save fails, the web page itself is opened.
Imports System.IO
Imports System.Net
Imports System.Text
Imports System.Net.Sockets

Friend Class frmPrivacy

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        ' Hides rather than closes, so the same instance can be shown again.
        Me.Hide()
    End Sub

    Public Sub ShowPolicy()
        Dim lobjFormWorking As FormWorking
        Dim intStartOfPrivacyPolicy As Integer
        Dim intEndOfPrivacyPolicy As Integer
        Dim strWebPrivacy As String
        Dim strFileName As String
        Dim lobjStreamWriter As StreamWriter
        Dim lobjWebRequest As WebClient
        Dim lbytWebPrivacy() As Byte
        Dim lobjTextEncoding As UTF8Encoding

        Dim strCurrentDir As String = System.Reflection.Assembly.GetExecutingAssembly.Location
        ' Only the folder holding the assembly remains.
        strCurrentDir = Path.GetDirectoryName(strCurrentDir)
        strFileName = strCurrentDir & "\Privacy.htm"

        Dim lobjHostEntry As System.Net.IPHostEntry
        lobjFormWorking = New FormWorking
        lobjFormWorking.Show()
        lobjFormWorking.Refresh()

            Try
                ' The configured website address is resolved first, so a name lookup failure
                ' raises before any download starts and falls to the catches below.
                lobjHostEntry = Dns.GetHostByAddress(gstrSetting("gstrWebsiteIPAddress", gstrWebsiteIPAddress))
                lobjWebRequest = New WebClient()
                lbytWebPrivacy = lobjWebRequest.DownloadData(gstrSetting("gstrWebsitePrivacyPage", gstrWebsitePrivacyPage))
                lobjTextEncoding = New UTF8Encoding()
                strWebPrivacy = lobjTextEncoding.GetString(lbytWebPrivacy)

                intStartOfPrivacyPolicy = strWebPrivacy.IndexOf("<!-- Start of privacy policy. Don't Delete this -->")
                ' Math.Max starts the search at 0 when the start marker is missing, because
                ' IndexOf with -1 would throw.
                intEndOfPrivacyPolicy = strWebPrivacy.IndexOf("<!-- End of privacy policy. Don't Delete this -->", Math.Max(intStartOfPrivacyPolicy, 0))
                ' Trims only when the start marker lies past index 0 and the end marker follows
                ' it. For example, a start of 120 and an end of 900 keep 780 characters, including
                ' the start marker but not the end marker. Otherwise the whole page is kept.
                If intStartOfPrivacyPolicy > 0 And intEndOfPrivacyPolicy > intStartOfPrivacyPolicy Then
                    strWebPrivacy = strWebPrivacy.Substring(intStartOfPrivacyPolicy, intEndOfPrivacyPolicy - intStartOfPrivacyPolicy)
                End If

                Try
                    lobjStreamWriter = New StreamWriter(strFileName)
                    Using lobjStreamWriter
                        lobjStreamWriter.Write("<font face='arial' size='2'>")
                        lobjStreamWriter.Write(strWebPrivacy)
                        lobjStreamWriter.Write("</font>")
                        lobjStreamWriter.Close()
                    End Using
                Catch e As Exception
                    MessageBox.Show("Could not save the current privacy page" & vbCrLf & vbCrLf & e.Message, "CYVETO Registration", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Process.Start(gstrSetting("gstrWebsitePrivacyPage", gstrWebsitePrivacyPage))
                End Try

            Catch lobjSckErr As SocketException
            Catch e As Exception
                MessageBox.Show("There was an error downloading a new version of the Privacy policy" & vbCrLf & vbCrLf & e.Message, "CYVETO Registation", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

        ' This runs whether or not the download succeeded, so a copy from an earlier run is still
        ' shown when offline.
        If File.Exists(strFileName) = True Then
            System.Diagnostics.Process.Start(strFileName)
        Else
            MessageBox.Show("Cannot locate the Privacy.htm file and you are not connected to the internet", "CYVETO Registration", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If

        lobjFormWorking.Close()

    End Sub


End Class
