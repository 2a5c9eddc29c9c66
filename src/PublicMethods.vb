Imports System.IO
Imports Microsoft.Win32
Imports System.Text
Imports System.Security.Cryptography
Imports System.Data
Imports System.Xml
Imports System.Net
Imports System.Web.Services


''' <summary>
''' Keeps a product's trial and registration state (a registered flag, remaining uses, an expiry
''' date, a registration key and related values) in three copies: a plain XML file whose values are
''' encrypted one by one, a registry key under the current user, and a hidden file whose whole XML
''' text is encrypted. IsRequiredFilesExisting creates any missing copy and should run before
''' ReadXMLFile, WriteXMLFile and the counters, which throw when the plain XML file is missing.
''' ReadXMLFile reads one value from all three copies, picks a winner by a per-value rule, and calls
''' WriteXMLFile to copy that winner into every copy when they disagree. Every stored value goes
''' through Encrypt/Decrypt with the fixed built-in key. The file paths, the registry path and the
''' product data come from shared globals such as gstrXMLFileLocation, gstrHiddenFileLocation,
''' gstrRegistryLocation and gobjDataColl.
''' </summary>
Class PublicMethods
#Region "Encryption"
    ''' <summary>
    ''' Encrypts the text with the given key and returns the ciphertext as Base64. The text is
    ''' written through a StreamWriter into a CryptoStream over a MemoryStream, and the buffered
    ''' bytes are then read back out.
    ''' </summary>
    Function Encrypt(ByVal EnCptText As String, ByVal Password() As Byte) As String
        Dim msEncrypt As MemoryStream
        Dim csEncrypt As CryptoStream
        Dim swEncrypt As StreamWriter

        ' Empty input comes back unchanged, so empty slots stay empty through Encrypt and Decrypt.
        If EnCptText = String.Empty Then Return EnCptText


        ' This call is outside the Try, so a key of a length Rijndael does not accept (16, 24 or
        ' 32 bytes) throws to the caller here. Decrypt, by contrast, catches that case.
        Dim myRijndael As RijndaelManaged = InitializeRijndaelManaged(Password)

        ' Encrypt the string into an array of encrypted Byte values.
        Dim cipherText() As Byte

        ' Set up a Rijndael encrypter.
        Dim encryptor As ICryptoTransform = myRijndael.CreateEncryptor()

        ' Create the streams used for encryption.
        Try
            msEncrypt = New MemoryStream
            Try
                csEncrypt = New CryptoStream(msEncrypt, encryptor, CryptoStreamMode.Write)
                Try
                    ' StreamWriter uses UTF-8 by default, so the bytes that are encrypted are the
                    ' UTF-8 form of the text.
                    swEncrypt = New StreamWriter(csEncrypt)

                    'Write all data to the stream.
                    swEncrypt.Write(EnCptText)
                    ' The order matters. The writer is flushed first so that every buffered
                    ' character reaches the CryptoStream. Only then does FlushFinalBlock add the
                    ' PKCS7 padding and emit the last block; padding applied earlier would cut off
                    ' the trailing text.
                    swEncrypt.Flush()
                    csEncrypt.FlushFinalBlock()

                    ' The stream is rewound so that the Read below starts at the first ciphertext
                    ' byte.
                    msEncrypt.Position = 0

                    ReDim cipherText(Convert.ToInt32(msEncrypt.Length))

                    msEncrypt.Read(cipherText, 0, Convert.ToInt32(msEncrypt.Length))

                    ' Return the encrypted byte array.
                    Return Convert.ToBase64String(cipherText)
                Finally
                    swEncrypt.Close()
                End Try
            Finally
                csEncrypt.Close()
            End Try
        Catch ex As Exception
            ' On any failure the plain input is returned as it was, so the result alone does not
            ' show whether encryption happened.
            Dim swTRegistration As New TraceSwitch("myTraceSwitch", "Will get value from config file if it exists")
            Trace.WriteLineIf(swTRegistration.TraceError, "Error occured in PublicMethods.Encrypt at " & Now.ToString & ": " & ex.Message)
            Return EnCptText
        Finally
            msEncrypt.Close()
        End Try


    End Function
    ''' <summary>
    ''' The one-argument overload uses a fixed built-in 32-byte key. Every value the rest of this
    ''' class stores goes through it, so the matching one-argument Decrypt can read it back.
    ''' </summary>
    Function Encrypt(ByVal EnCptText As String) As String
        'Default password
        Dim Key() As Byte = New Byte(31) {} 'Placeholder: set the 32-byte default key

        Return Encrypt(EnCptText, Key)

    End Function
    ''' <summary>
    ''' Reverses Encrypt. Empty input comes back empty. Input that is not valid Base64, a bad key,
    ''' or data that fails to decrypt all give String.Empty instead of an exception.
    ''' </summary>
    Function Decrypt(ByVal DeCptText As String, ByVal Password() As Byte) As String
        Dim msDecrypt As MemoryStream
        Dim csDecrypt As CryptoStream
        Dim srDencrypt As String

        'This returns the string back unencrypted if it is an empty string as the rest of the code crashes otherwise
        If DeCptText = String.Empty Then Return DeCptText


        Try


            ' Unlike in Encrypt, a key of an invalid length fails inside the outer Try and
            ' produces String.Empty.
            Dim myRijndael As RijndaelManaged = InitializeRijndaelManaged(Password)

            Dim ciphertext() As Byte
            Try
                ' Text that was never encrypted (plain readable text) fails Base64 decoding and
                ' maps to String.Empty rather than to itself.
                ciphertext = Convert.FromBase64String(DeCptText)
            Catch
                'This is used as the string that is passed in is not BASE-64 encoded.  Instead it is just readable plain text
                Return String.Empty
            End Try

            ' Create the streams used for decryption.
            Try
                msDecrypt = New MemoryStream
                Try

                    ' Create a Rijndael decrytor to perform the stream transform.
                    Dim decryptor As ICryptoTransform = myRijndael.CreateDecryptor()
                    ' In write mode the decryptor turns the ciphertext written into it into
                    ' plaintext bytes inside msDecrypt.
                    csDecrypt = New CryptoStream(msDecrypt, decryptor, CryptoStreamMode.Write)
                    csDecrypt.Write(ciphertext, 0, ciphertext.Length - 1)
                    ' FlushFinalBlock checks and strips the PKCS7 padding. With a wrong key or
                    ' damaged data this is where an exception normally surfaces, and the inner
                    ' Catch turns it into String.Empty.
                    csDecrypt.FlushFinalBlock()

                    msDecrypt.Position = 0
                    Dim Length As Integer = Convert.ToInt32(msDecrypt.Length)

                    ReDim ciphertext(Length - 1)
                    msDecrypt.Read(ciphertext, 0, Length)

                    Dim i As Integer
                    ' Each decrypted byte becomes one Char, so the result matches the original
                    ' text for single-byte (ASCII) characters.
                    For i = 0 To Length - 1
                        srDencrypt += Convert.ToChar(ciphertext(i))
                    Next
                    Return srDencrypt
                Catch ex As Exception
                    Dim swTRegistration As New TraceSwitch("myTraceSwitch", "Will get value from config file if it exists")
                    Trace.WriteLineIf(swTRegistration.TraceError, "Error occured in PublicMethods.Decrypt at " & Now.ToString & ": " & ex.Message)
                    Return String.Empty
                Finally
                    csDecrypt.Close()
                End Try
            Finally
                msDecrypt.Close()
            End Try

        Catch ex As Exception
            Dim swTRegistration As New TraceSwitch("myTraceSwitch", "Will get value from config file if it exists")
            Trace.WriteLineIf(swTRegistration.TraceError, "Error occured in PublicMethods.Decrypt at " & Now.ToString & ": " & ex.Message)
            Return String.Empty
        End Try

    End Function
    ''' <summary>
    ''' Counterpart of the one-argument Encrypt, using the same fixed key, so it can read anything
    ''' stored by this class.
    ''' </summary>
    Function Decrypt(ByVal DeCptText As String) As String
        'Default password
        Dim Key() As Byte = New Byte(31) {} 'Placeholder: set the 32-byte default key

        Return Decrypt(DeCptText, Key)

    End Function

    ''' <summary>
    ''' Builds the cipher shared by Encrypt and Decrypt: Rijndael in its default CBC mode with a
    ''' 256-bit block, PKCS7 padding, a fixed IV and the caller's bytes as the key. Both directions
    ''' must build it identically or decryption fails.
    ''' </summary>
    Private Function InitializeRijndaelManaged(ByVal Password() As Byte) As RijndaelManaged
        'Initialize a new instance of the RijndaelManaged
        'class (and set some block parameters and padding)
        Dim myRijndael As RijndaelManaged = New RijndaelManaged()

        ' A 256-bit block requires a 32-byte IV. This block size is outside the AES standard, so
        ' output from here can only be read by a Rijndael implementation set to the same block
        ' size.
        myRijndael.BlockSize = 256
        myRijndael.Padding = PaddingMode.PKCS7

        'Default IV
        Dim Init_Vector() As Byte = New Byte(31) {141, 48, 215, 103, 162, 193, 173, 119, 198, 24, 192, 126, 139, 254, 135, 171, 240, 93, 181, 125, 72, 172, 176, 23, 179, 201, 118, 36, 231, 178, 243, 210}

        ' Because the IV is the same on every call, the same text and key always encrypt to the
        ' same Base64 string.
        myRijndael.IV = Init_Vector


        ' Create an encryptor and a decryptor using our encryption method, key, and vector.
        myRijndael.Key = Password
        Return myRijndael
    End Function
#End Region

    ''' <summary>
    ''' Derives an eight-digit-or-shorter code from a string and the product name. For example, "AB"
    ''' with product name "ab": 65 Xor 97 = 32 gives 12345 + 32 = 12377; then 66 Xor 98 = 32 is
    ''' appended, giving 1237732, which has fewer than eight digits and is returned whole as
    ''' "1237732".
    ''' </summary>
    Public Function EnCode(ByVal strEncrypt As String) As String

        ' Only the part before the first dash takes part in the code.
        If InStr(strEncrypt, "-") > 0 Then
            strEncrypt = strEncrypt.Substring(0, strEncrypt.IndexOf("-"))
        End If

        ' After this cut the input is never longer than the product name, so the Mid$ calls on the
        ' product name below always find a character at position intX.
        If strEncrypt.Length > gobjDataColl.txtProductName.Length Then
            strEncrypt = strEncrypt.Substring(0, gobjDataColl.txtProductName.Length)
        End If

        Dim lngTemp As Double = 0
        Dim intX As Integer
        Dim intFromHere As Integer
        Dim intLength As Integer
        Dim strTemp As String
        ' Every code starts from this seed, so an empty input returns "12345".
        lngTemp = 12345

        For intX = 1 To strEncrypt.Length
            ' Odd positions add the XOR of the two characters' codes. Even positions append its
            ' digits to the running number.
            If intX Mod 2 = 0 Then
                ' Str puts a leading space before non-negative numbers, and Val ignores spaces. So
                ' Val(" 12377" & " 32") reads as 1237732, which concatenates the digits.
                lngTemp = Val(Str(lngTemp) & Str(Asc(Mid$(strEncrypt, intX, 1)) Xor Asc(Mid$(gobjDataColl.txtProductName, intX, 1))))
            Else
                lngTemp = lngTemp + (Asc(Mid$(strEncrypt, intX, 1)) Xor Asc(Mid$(gobjDataColl.txtProductName, intX, 1)))
            End If
        Next

        ' The start index is clamped to zero so that values shorter than eight characters are
        ' taken whole. A value of 123456789012 gives start 4 and "56789012".
        If lngTemp.ToString.Length - 8 < 0 Then
            intFromHere = 0
        Else
            intFromHere = lngTemp.ToString.Length - 8
        End If

        If lngTemp.ToString.Length < 8 Then
            intLength = lngTemp.ToString.Length
        Else
            intLength = 8
        End If
        strTemp = lngTemp.ToString.Substring(intFromHere, intLength)

        Return strTemp

    End Function

    ''' <summary>
    ''' Overwrites the plain XML file with a fresh trial state: not registered, plus either a use
    ''' count or an expiry date depending on the trial type. The element order here fixes the column
    ''' positions that ReadXMLFile and WriteXMLFile reach by row number.
    ''' </summary>
    Public Function CreateXMLRegistrationFile() As Boolean

        Try
            ' File.CreateText replaces any existing file, so calling this resets the trial
            ' recorded in the plain file.
            Dim MyXmlStreamWriter As StreamWriter = File.CreateText(gstrXMLFileLocation)

            'XML Version and Encoding Declaration
            MyXmlStreamWriter.WriteLine("<?xml version='1.0' encoding='utf-8' ?>")

            'XML Root Element
            MyXmlStreamWriter.WriteLine("<CYVETODetails>")

            'company name
            MyXmlStreamWriter.WriteLine("<CompanyName></CompanyName>")

            'company address
            MyXmlStreamWriter.WriteLine("<CompanyAddress>" & Encrypt("False") & "</CompanyAddress>")

            'company phone
            If gobjDataColl.strUsesType = enumRegisterType.Uses Then
                ' For a uses-based trial the remaining count is stored, encrypted, in the
                ' CompanyPhone slot.
                MyXmlStreamWriter.WriteLine("<CompanyPhone>" & Encrypt(gobjDataColl.intNoOfTrialUses.ToString) & "</CompanyPhone>")
            Else
                MyXmlStreamWriter.WriteLine("<CompanyPhone></CompanyPhone>")
            End If

            'company fax
            If gobjDataColl.strUsesType = enumRegisterType.Days Then
                ' For a days-based trial the slot holds the expiry date (now plus the trial
                ' length) in the current culture's short date format. ReadXMLFile later parses it
                ' back with Convert.ToDateTime.
                Dim DateValue As DateTime = DateTime.Now.AddDays(gobjDataColl.intNoOfTrialUses)
                MyXmlStreamWriter.WriteLine("<CompanyFax>" & Encrypt(DateValue.ToShortDateString()) & "</CompanyFax>")
            ElseIf gobjDataColl.strUsesType = enumRegisterType.Uses Then
                MyXmlStreamWriter.WriteLine("<CompanyFax></CompanyFax>")
            Else
                ' For any other trial type no CompanyFax element is written at all.
                MsgBox("Logic Error")
            End If

            'company profile
            MyXmlStreamWriter.WriteLine("<CompanyProfile></CompanyProfile>")

            'company email
            MyXmlStreamWriter.WriteLine("<CompanyEmail></CompanyEmail>")

            'close up the root element tag
            MyXmlStreamWriter.WriteLine("</CYVETODetails>")

            ' The writer is closed only on success; an exception before this point is logged and
            ' gives False.
            MyXmlStreamWriter.Close()

            Return True
        Catch ex As Exception
            Dim swTRegistration As New TraceSwitch("myTraceSwitch", "Will get value from config file if it exists")
            Trace.WriteLineIf(swTRegistration.TraceError, "Error occured in PublicMethods.CreateXMLRegistrationFile at " & Now.ToString & ": " & ex.Message)
            Return False
        End Try



    End Function
    ''' <summary>
    ''' Makes sure the hidden file holds a table named after the product, with the same six columns
    ''' and one fresh-trial row as the plain XML file. Tables already present, including those of
    ''' other products, are read back and kept, so several products can share one hidden file.
    ''' </summary>
    Public Function CreateHiddenXMLRegistrationFile() As Boolean

        Dim myDataset As New DataSet()

        Try
            If File.Exists(gstrHiddenFileLocation) Then
                ' The existing file is decrypted into a stream first, because it holds encrypted
                ' text rather than XML.
                myDataset.ReadXml(HiddenXMLRegistrationFileRead, XmlReadMode.Auto)
            End If

            ' An existing table for this product is left untouched, so its trial state is not
            ' reset.
            If myDataset.Tables(gobjDataColl.txtProductName) Is Nothing Then

                'add a table for the product
                Dim myDataTable As New DataTable(gobjDataColl.txtProductName)

                'define columns for dataset
                myDataTable.Columns.Add(New DataColumn("CompanyName", GetType(String)))
                myDataTable.Columns.Add(New DataColumn("CompanyAddress", GetType(String)))
                myDataTable.Columns.Add(New DataColumn("CompanyPhone", GetType(String)))
                myDataTable.Columns.Add(New DataColumn("CompanyFax", GetType(String)))
                myDataTable.Columns.Add(New DataColumn("CompanyProfile", GetType(String)))
                myDataTable.Columns.Add(New DataColumn("CompanyEmail", GetType(String)))

                Dim myDataRow As DataRow
                ' CompanyName, CompanyProfile and CompanyEmail stay DBNull in the new row.
                myDataRow = myDataTable.NewRow

                'addr1
                myDataRow.Item("CompanyAddress") = Encrypt("False")

                'company phone
                If gobjDataColl.strUsesType = enumRegisterType.Uses Then
                    myDataRow.Item("CompanyPhone") = Encrypt(gobjDataColl.intNoOfTrialUses.ToString)
                End If

                'company fax
                If gobjDataColl.strUsesType = enumRegisterType.Days Then
                    Dim DateValue As DateTime = DateTime.Now.AddDays(gobjDataColl.intNoOfTrialUses)
                    myDataRow.Item("CompanyFax") = Encrypt(DateValue.ToShortDateString())
                End If

                myDataTable.Rows.Add(myDataRow)
                myDataset.Tables.Add(myDataTable)
            End If

            Dim xmlStream As New MemoryStream()
            ' The schema is written inline with the data so that the column types survive the next
            ' read.
            myDataset.WriteXml(xmlStream, XmlWriteMode.WriteSchema)

            ' The whole XML document, schema included, is encrypted as a single string before it
            ' is saved.
            HiddenXMLRegistrationFileWrite(xmlStream)

            Return True
        Catch ex As Exception
            Dim swTRegistration As New TraceSwitch("myTraceSwitch", "Will get value from config file if it exists")
            Trace.WriteLineIf(swTRegistration.TraceError, "Error occured in PublicMethods.CreateHiddenXMLRegistrationFile at " & Now.ToString & ": " & ex.Message)
            Return False
        End Try

    End Function
    ''' <summary>
    ''' Removes only this product's table from the hidden file and saves the rest back, encrypted.
    ''' Gives False when the file is missing or any step fails.
    ''' </summary>
    Public Function ClearFromHiddenXMLRegistrationFile() As Boolean
        If File.Exists(gstrHiddenFileLocation) Then
            Try
                Dim myDataset As New DataSet()
                myDataset.ReadXml(HiddenXMLRegistrationFileRead, XmlReadMode.Auto)

                If myDataset.Tables(gobjDataColl.txtProductName) IsNot Nothing Then
                    myDataset.Tables.Remove(gobjDataColl.txtProductName)
                End If

                Dim xmlStream As New MemoryStream()
                myDataset.WriteXml(xmlStream, XmlWriteMode.WriteSchema)
                HiddenXMLRegistrationFileWrite(xmlStream)

                Return True
            Catch ex As Exception
                Dim swTRegistration As New TraceSwitch("myTraceSwitch", "Will get value from config file if it exists")
                Trace.WriteLineIf(swTRegistration.TraceError, "Error occured in PublicMethods.ClearFromHiddenXMLRegistrationFile at " & Now.ToString & ": " & ex.Message)
                Return False
            End Try
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Creates the registry key if needed and writes six values named "0" to "5", matching the
    ''' column positions of the XML copies. Existing values are overwritten, which resets the trial
    ''' state held in the registry.
    ''' </summary>
    Public Function CreateRegistryKeys() As Boolean

        Dim rkUnencrypted As RegistryKey

        ' CreateSubKey opens the key if it already exists and creates it otherwise.
        rkUnencrypted = Registry.CurrentUser.CreateSubKey(gstrRegistryLocation)

        If rkUnencrypted Is Nothing Then
            Return False
        End If

        'Sets the values of the keys in the registry for the unencrypted values
        'In the Hidden_XML_File_Location file these values are always present,
        'However in this registry file they might not be, because the key for the file
        'will already have been created if one  exists.

        'complaint rows
        rkUnencrypted.SetValue(0, "")

        'validation
        rkUnencrypted.SetValue(1, Encrypt("False"))

        'uses
        If gobjDataColl.strUsesType = enumRegisterType.Uses Then
            ' The slot for the other trial type is set to an empty string, which Decrypt returns
            ' as empty.
            rkUnencrypted.SetValue(2, Encrypt(gobjDataColl.intNoOfTrialUses.ToString))
        Else
            rkUnencrypted.SetValue(2, "")
        End If

        'days
        If gobjDataColl.strUsesType = enumRegisterType.Days Then
            Dim DateValue As DateTime = DateTime.Now.AddDays(gobjDataColl.intNoOfTrialUses)
            rkUnencrypted.SetValue(3, Encrypt(DateValue.ToShortDateString()))
        Else
            rkUnencrypted.SetValue(3, "")
        End If

        ' Slots 4 and 5 start empty, like the unused elements of the XML copies.
        rkUnencrypted.SetValue(4, "")

        rkUnencrypted.SetValue(5, "")

        ' The key is closed only on the success path, and exceptions from CreateSubKey or SetValue
        ' propagate to the caller.
        rkUnencrypted.Close()

        Return True

    End Function
    ''' <summary>
    ''' DeleteSubKey throws when the key is missing or still has subkeys; in both cases this logs
    ''' the error and returns False.
    ''' </summary>
    Public Function ClearRegistryKeys() As Boolean

        Try
            Registry.CurrentUser.DeleteSubKey(gstrRegistryLocation)
            Return True
        Catch ex As Exception
            Dim swTRegistration As New TraceSwitch("myTraceSwitch", "Will get value from config file if it exists")
            Trace.WriteLineIf(swTRegistration.TraceError, "Error occured in PublicMethods.ClearRegistryKeys at " & Now.ToString & ": " & ex.Message)
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Ensures the plain XML file, the registry key and the hidden file exist and recreates
    ''' whichever is missing. Returns False only when the plain file is still missing after creation
    ''' or cannot be written. Other failures are logged, and True is still returned.
    ''' </summary>
    Public Function IsRequiredFilesExisting() As Boolean

        'Does XML file exist? If not create
        If File.Exists(gstrXMLFileLocation) = False Then
            ' The result is not checked here; the existence test below decides whether to
            ' continue.
            CreateXMLRegistrationFile()
            Dim swTRegistration As New TraceSwitch("myTraceSwitch", "Will get value from config file if it exists")
            Trace.WriteLineIf(swTRegistration.TraceError, "Created common.cyveto Registration File")
        End If

        'Note:  This while will prevent something odd from happening that can crash the installer
        If File.Exists(gstrXMLFileLocation) Then
            ' First test the ability to write to the file
            Try

                ' Opening in append mode and closing at once changes nothing in the file but
                ' raises UnauthorizedAccessException when the user lacks write access, which is
                ' caught below.
                Dim xmlWriter As New StreamWriter(gstrXMLFileLocation, True)

                xmlWriter.Close()

            Catch uae As UnauthorizedAccessException
                Dim swTRegistration As New TraceSwitch("myTraceSwitch", "Will get value from config file if it exists")
                Trace.WriteLineIf(swTRegistration.TraceError, "Error occured in Registration.IsRegistered at " & Now.ToString & ": " & uae.Message)

                MessageBox.Show("You do not have enough permissions to the directory '" & Path.GetDirectoryName(gstrXMLFileLocation) & "'." + vbCrLf + "Read, Write and modify privileges are required to run in this directory." + vbCrLf + vbCrLf + "Please ask your administrator to provide you with sufficient privileges for this directory.", "Insufficient privileges", MessageBoxButtons.OK, MessageBoxIcon.Error)
                ' The registration state is set to "Unregistered" before refusing to continue.
                Registration.strIsRegistered = "Unregistered"
                Return False

            Catch ex As Exception
                Dim swTRegistration As New TraceSwitch("myTraceSwitch", "Will get value from config file if it exists")
                Trace.WriteLineIf(swTRegistration.TraceError, "Error occured in Registration.IsRegistered at " & Now.ToString & ": " & ex.Message)

            End Try
        Else
            MessageBox.Show("Cannot continue as a required file is missing. Please re-install the application." & vbCrLf & vbCrLf & "Note: You can download it from " & "http://www.vendor.example/download.", gobjDataColl.txtProductName & " – Setup Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Registration.strIsRegistered = "Unregistered"
            Return False
        End If

        Dim rkUnencrypted As RegistryKey

        'Does the registry file exist? If not create
        Try
            ' The key is opened read-only just to test whether it exists.
            rkUnencrypted = Registry.CurrentUser.OpenSubKey(gstrRegistryLocation, False)

            If rkUnencrypted Is Nothing Then
                ' Keys are created only when absent, so an existing registry trial state is never
                ' reset here.
                CreateRegistryKeys()
            Else
                rkUnencrypted.Close()
            End If
        Catch ex As Exception
            Dim swTRegistration As New TraceSwitch("myTraceSwitch", "Will get value from config file if it exists")
            Trace.WriteLineIf(swTRegistration.TraceError, "Error attempting to create registry keys in PublicMethods.IsRequiredFilesExisting at " & Now.ToString & ": " & ex.Message)
        End Try


        'Does the hidden XML file exist? If not create
        Try
            If System.IO.File.Exists(gstrHiddenFileLocation) = False Then
                CreateHiddenXMLRegistrationFile()

            Else
                Try
                    'Check to make sure XML File is OK
                    Dim myDataSet As New DataSet()
                    ' Reading verifies that the hidden file decrypts to valid XML and shows
                    ' whether this product has its table.
                    myDataSet.ReadXml(HiddenXMLRegistrationFileRead, XmlReadMode.ReadSchema)
                    If myDataSet.Tables(gobjDataColl.txtProductName) Is Nothing Then
                        ' A readable file without this product's table gets one added; other
                        ' tables are kept.
                        CreateHiddenXMLRegistrationFile()
                    End If
                Catch ex As Exception
                    Dim swTRegistration As New TraceSwitch("myTraceSwitch", "Will get value from config file if it exists")
                    Trace.WriteLineIf(swTRegistration.TraceError, "Error occured in PublicMethods.IsRequiredFilesExisting at " & Now.ToString & ": " & ex.Message)
                    If System.IO.File.Exists(gstrHiddenFileLocation) Then
                        Dim FI As New FileInfo(gstrHiddenFileLocation)
                        ' Only a zero-length hidden file is deleted and rebuilt. A non-empty file
                        ' that cannot be read is logged and left as it is.
                        If FI.Length = 0 Then
                            System.IO.File.Delete(gstrHiddenFileLocation)
                            CreateHiddenXMLRegistrationFile()
                        End If
                    End If
                End Try

            End If

        Catch ex As Exception
            Dim swTRegistration As New TraceSwitch("myTraceSwitch", "Will get value from config file if it exists")
            Trace.WriteLineIf(swTRegistration.TraceError, "Error attempting to create Hidden XML file in PublicMethods.IsRequiredFilesExisting at " & Now.ToString & ": " & ex.Message)
        End Try

        Return True

    End Function

    ''' <summary>
    ''' Returns the hidden file's decrypted XML in a MemoryStream positioned at its start, ready for
    ''' DataSet.ReadXml. Decrypt's rules apply, so an unreadable file yields an empty stream.
    ''' </summary>
    Private Function HiddenXMLRegistrationFileRead() As MemoryStream

        Dim sr As StreamReader = New StreamReader(gstrHiddenFileLocation)
        Dim xmlStream As New MemoryStream()
        ' The writer is flushed but not closed, because closing a StreamWriter also closes the
        ' MemoryStream the caller needs.
        Dim sw As StreamWriter = New StreamWriter(xmlStream)

        'Write the decrytion text to the memoryStream
        sw.Write(Decrypt(sr.ReadToEnd()))

        sr.Close()
        sw.Flush()
        xmlStream.Flush()
        ' The stream is rewound so that ReadXml starts at the beginning of the text just written.
        xmlStream.Position = 0

        'return a complete stream
        Return xmlStream
    End Function
    ''' <summary>
    ''' Encrypts the whole XML text held in the stream and replaces the hidden file with it. Gives
    ''' False on failure.
    ''' </summary>
    Private Function HiddenXMLRegistrationFileWrite(ByVal xmlStream As MemoryStream) As Boolean
        'Set it to be back at the beginning
        Try
            ' Callers hand over a stream just filled by WriteXml, which leaves it positioned at
            ' the end.
            xmlStream.Position = 0
            Dim sr As New StreamReader(xmlStream)
            ' False means overwrite: the file always receives the complete, newly encrypted
            ' document.
            Dim sw As New StreamWriter(gstrHiddenFileLocation, False)
            sw.Write(Encrypt(sr.ReadToEnd()))
            sw.Close()
            Return True
        Catch ex As Exception
            Dim swTRegistration As New TraceSwitch("myTraceSwitch", "Will get value from config file if it exists")
            Trace.WriteLineIf(swTRegistration.TraceError, "Error occured in PublicMethods.HiddenXMLRegistrationFileWrite at " & Now.ToString & ": " & ex.Message)
            Return False

        End Try
    End Function

    ''' <summary>
    ''' Returns the days until the stored expiry date (zero or negative once it has passed) or the
    ''' stored remaining uses. A trial type that is neither returns the Integer default of 0.
    ''' </summary>
    Public Function UsesRemaining(ByVal RegisterType As enumRegisterType) As Integer
        Try
            If RegisterType = enumRegisterType.Days Then
                ' DateDiff counts days from now to the reconciled expiry date that ReadXMLFile
                ' returns.
                Return Convert.ToInt32(DateDiff(DateInterval.Day, DateTime.Now, Convert.ToDateTime(ReadXMLFile(XMLRowNumber.DaysLeft))))
            ElseIf RegisterType = enumRegisterType.Uses Then
                Return Convert.ToInt32(ReadXMLFile(XMLRowNumber.UsesLeft))
            End If
        Catch
            ' When the stored value cannot be read or converted, the trial is marked as used up in
            ' every copy (expiry set to now, or uses set to 0) and 0 is returned, so damaged data
            ' ends the trial.
            Try
                If RegisterType = enumRegisterType.Days Then
                    WriteXMLFile(XMLRowNumber.DaysLeft, DateTime.Now)
                ElseIf RegisterType = enumRegisterType.Uses Then
                    WriteXMLFile(XMLRowNumber.UsesLeft, 0)
                End If
            Catch
            End Try
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Any read or conversion failure counts as not registered.
    ''' </summary>
    Public Function RegisteredCheck() As Boolean
        Dim boResult As Boolean = False
        Try
            boResult = Convert.ToBoolean(ReadXMLFile(XMLRowNumber.IsRegistered))
        Catch ex As Exception
            Dim swTRegistration As New TraceSwitch("myTraceSwitch", "Will get value from config file if it exists")
            Trace.WriteLineIf(swTRegistration.TraceError, "Error occured in PublicMethods.RegisteredCheck at " & Now.ToString & ": " & ex.Message)
        End Try
        Return boResult
    End Function

    ''' <summary>
    ''' Reads one value from the plain XML file, the registry and the hidden file, decrypts them,
    ''' chooses one by a rule that depends on the value, and copies it into all three copies when
    ''' they differ. The enum value serves as the column index in both XML copies and as the
    ''' registry value name, so its numbers must match the layout written by the Create methods.
    ''' </summary>
    Public Function ReadXMLFile(ByVal RowNumber As XMLRowNumber) As String

        'Check if the file exists
        Dim rkUnencrypted As RegistryKey

        ' A missing plain XML file is the one condition that throws; the other two copies are
        ' optional.
        If File.Exists(gstrXMLFileLocation) = False Then
            Throw New Exception("Cannot find the file: " & gstrXMLFileLocation)
        End If


        'If no value for the key is found then that row will be the lowest
        Dim FromXML As String
        Dim FromRegistry As String
        Dim FromHidden As String

        Dim drcRow As DataRow
        Dim dstDataSet As DataSet

        'Check if the XML file can be read, otherwise tell the user
        Try
            dstDataSet = New DataSet()
            dstDataSet.ReadXml(gstrXMLFileLocation)
            ' The plain file is inferred as a single table with one row, whose columns follow the
            ' element order.
            drcRow = dstDataSet.Tables(0).Rows(0)
            FromXML = drcRow.ItemArray(RowNumber).ToString
        Catch uae As UnauthorizedAccessException
            Dim swTRegistration As New TraceSwitch("myTraceSwitch", "Will get value from config file if it exists")
            Trace.WriteLineIf(swTRegistration.TraceError, "Error occurred trying to read the XML file because there is no permissions in PublicMethods.ReadXMLFile at " & Now.ToString & ": " & uae.Message)

            MessageBox.Show("You do not have enough permissions to the directory '" & Path.GetDirectoryName(gstrXMLFileLocation) & "'." + vbCrLf + "Read, Write and modify privileges are required to run in this directory." + vbCrLf + vbCrLf + "Please ask your administrator to provide you with sufficient privileges for this directory.", "Insufficient privileges", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Registration.strIsRegistered = "Unregistered"

        Catch ex As Exception
            Dim swTRegistration As New TraceSwitch("myTraceSwitch", "Will get value from config file if it exists")
            Trace.WriteLineIf(swTRegistration.TraceError, "Error occurred trying to read the XML file in PublicMethods.ReadXMLFile at " & Now.ToString & ": " & ex.Message)
        End Try

        'initialisation
        FromRegistry = FromXML
        ' Copies that cannot be read keep the plain file's value, so they take part in the
        ' comparison without changing the result.
        FromHidden = FromXML

        'getting the readRow value from the registry
        Try
            rkUnencrypted = Registry.CurrentUser.OpenSubKey(gstrRegistryLocation, False)
            If rkUnencrypted IsNot Nothing Then
                ' With the key present but the value missing, the empty default is used, and it
                ' decrypts to empty.
                FromRegistry = Convert.ToString(rkUnencrypted.GetValue(RowNumber, ""))
            End If
        Catch ex As Exception
            Dim swTRegistration As New TraceSwitch("myTraceSwitch", "Will get value from config file if it exists")
            Trace.WriteLineIf(swTRegistration.TraceError, "Error occurred trying to read from the registry key in PublicMethods.ReadXMLFile at " & Now.ToString & ": " & ex.Message)
        Finally
            If rkUnencrypted IsNot Nothing Then
                rkUnencrypted.Close()
            End If
        End Try

        'getting the readRow value from the Hidden Registration File
        If File.Exists(gstrHiddenFileLocation) Then
            Try
                ' Append-open test for write access, as in IsRequiredFilesExisting; the read
                ' happens only when it succeeds.
                Dim xmlWriter As New StreamWriter(gstrHiddenFileLocation, True)
                xmlWriter.Close()

                'now read it
                Dim myDataset As New DataSet
                myDataset.ReadXml(HiddenXMLRegistrationFileRead, XmlReadMode.Auto)
                Dim myDatarow As DataRow
                myDatarow = myDataset.Tables(gobjDataColl.txtProductName).Rows(0)
                FromHidden = myDatarow.ItemArray(RowNumber).ToString

            Catch uae As UnauthorizedAccessException
                Dim swTRegistration As New TraceSwitch("myTraceSwitch", "Will get value from config file if it exists")
                Trace.WriteLineIf(swTRegistration.TraceError, "Error occurred trying to read the hidden XML file because there is no permissions in PublicMethods.ReadXMLFile at " & Now.ToString & ": " & uae.Message)

            Catch ex As Exception
                Dim swTRegistration As New TraceSwitch("myTraceSwitch", "Will get value from config file if it exists")
                Trace.WriteLineIf(swTRegistration.TraceError, "Error occurred trying to read the hidden XML file in PublicMethods.ReadXMLFile at " & Now.ToString & ": " & ex.Message)

            End Try
        End If

        'Decrypt the values
        FromXML = Decrypt(FromXML)
        ' All three are compared as plaintext. Text that does not decrypt becomes empty and then
        ' fails the conversions below.
        FromRegistry = Decrypt(FromRegistry)
        FromHidden = Decrypt(FromHidden)

        'deal with conflicting values
        Dim HighestValue As String

        Try
            ' Each comparison sits in its own Try, so an unparsable copy is skipped rather than
            ' aborting the choice. The plain file's value is the starting point in every case.
            Select Case RowNumber

                'For registerd the higher value is the correct value (registerd = true or false)
                Case XMLRowNumber.IsRegistered
                    ' A copy that reads True wins, so once any copy says registered, that value
                    ' spreads to all.
                    HighestValue = FromXML
                    Try
                        If Convert.ToBoolean(FromRegistry) = True Then
                            HighestValue = FromRegistry
                        End If
                    Catch
                    End Try
                    Try
                        If Convert.ToBoolean(FromHidden) = True Then
                            HighestValue = FromHidden
                        End If
                    Catch
                    End Try

                    'for noOfUses the lower value is correct (use the lower one)
                Case XMLRowNumber.UsesLeft
                    ' The smallest count wins. Plain file "5", registry "3" and hidden "4" give
                    ' "3", which is then written to all three.
                    HighestValue = FromXML
                    Try
                        If Convert.ToInt32(FromRegistry) < Convert.ToInt32(HighestValue) Then
                            HighestValue = FromRegistry
                        End If
                    Catch
                    End Try
                    Try
                        If Convert.ToInt32(FromHidden) < Convert.ToInt32(HighestValue) Then
                            HighestValue = FromHidden
                        End If
                    Catch
                    End Try

                    'for noOfDays the lower the value the better (the smaller date) 
                Case XMLRowNumber.DaysLeft
                    ' The earliest expiry date wins, so pushing one copy's date later has no
                    ' effect while another copy holds an earlier one.
                    HighestValue = FromXML
                    Try
                        If Convert.ToDateTime(FromRegistry) < Convert.ToDateTime(HighestValue) Then
                            HighestValue = FromRegistry
                        End If
                    Catch
                    End Try
                    Try
                        If Convert.ToDateTime(FromHidden) < Convert.ToDateTime(HighestValue) Then
                            HighestValue = FromHidden
                        End If
                    Catch
                    End Try

                    'for registerd the higher value is the correct value (registerd = true or false)
                Case XMLRowNumber.HasRegisteredOnCYVETODatabase
                    HighestValue = FromXML
                    Try
                        If Convert.ToBoolean(FromRegistry) = True Then
                            HighestValue = FromRegistry
                        End If
                    Catch
                    End Try
                    Try
                        If Convert.ToBoolean(FromHidden) = True Then
                            HighestValue = FromHidden
                        End If
                    Catch
                    End Try

                ' A non-empty hidden value beats a non-empty registry value, which beats the plain
                ' file's value.
                Case XMLRowNumber.RegistrationKey
                    'rule: change any non-blank to the new key

                    HighestValue = FromXML

                    If FromRegistry <> String.Empty Then
                        HighestValue = FromRegistry
                    End If

                    If FromHidden <> String.Empty Then
                        HighestValue = FromHidden
                    End If


                ' Only the plain file is consulted for this value.
                Case XMLRowNumber.RegisteredTo
                    HighestValue = FromXML

            End Select
        Catch ex As Exception
            Dim swTRegistration As New TraceSwitch("myTraceSwitch", "Will get value from config file if it exists")
            Trace.WriteLineIf(swTRegistration.TraceError, "Error finding the lowest uses or date in PublicMethods.ReadXMLFile at " & Now.ToString & ": " & ex.Message)
        End Try


        'change any most recent value in all locations
        If FromXML = HighestValue = False Or _
            FromRegistry = HighestValue = False Or _
            FromHidden = HighestValue = False Then
            ' Runs when any copy differs from the chosen value. WriteXMLFile encrypts it again and
            ' stores it in every copy.
            WriteXMLFile(RowNumber, HighestValue)
        End If

        Return HighestValue

    End Function

    ''' <summary>
    ''' Reads one of the extra registry-only values by its enum number and decrypts it. Gives an
    ''' empty string when the key is missing, the value is absent or an error occurs.
    ''' </summary>
    Public Function ReadRegistry(ByVal RowNumber As RegistryAdditionalRowNumber) As String
        'Check if the file exists
        Dim rkUnencrypted As RegistryKey

        Try
            rkUnencrypted = Registry.CurrentUser.OpenSubKey(gstrRegistryLocation, False)
            If rkUnencrypted IsNot Nothing Then
                Return Decrypt(Convert.ToString(rkUnencrypted.GetValue(RowNumber, "")))
            End If
        Catch ex As Exception
            Dim swTRegistration As New TraceSwitch("myTraceSwitch", "Will get value from config file if it exists")
            Trace.WriteLineIf(swTRegistration.TraceError, "Error occurred trying to read from the registry key in PublicMethods.ReadRegistry at " & Now.ToString & ": " & ex.Message)
        Finally
            If rkUnencrypted IsNot Nothing Then
                rkUnencrypted.Close()
            End If
        End Try

        Return ""
    End Function

    ''' <summary>
    ''' Encrypts the value once and stores the same ciphertext in the plain XML file, the registry
    ''' and the hidden file, in that order. Throws when the plain file is missing. A missing
    ''' registry key or hidden file is skipped without error.
    ''' </summary>
    Public Sub WriteXMLFile(ByVal RowNumber As XMLRowNumber, ByVal strValue As String)

        'Encrypt the new string
        strValue = Encrypt(strValue)

        'Check if the file exists
        If File.Exists(gstrXMLFileLocation) Then

            'Write Value to XMLFile
            Dim dstDataSet As DataSet
            Dim drcRow As DataRow
            Try
                dstDataSet = New DataSet()
                dstDataSet.ReadXml(gstrXMLFileLocation)
                drcRow = dstDataSet.Tables(0).Rows(0)
                ' The column is reached by the enum's number, so it must match the element order
                ' from CreateXMLRegistrationFile.
                drcRow(RowNumber) = strValue
                dstDataSet.WriteXml(gstrXMLFileLocation)
            Catch uae As UnauthorizedAccessException
                Dim swTRegistration As New TraceSwitch("myTraceSwitch", "Will get value from config file if it exists")
                Trace.WriteLineIf(swTRegistration.TraceError, "Error occurred trying to write the XML file because there is no permissions in PublicMethods.WriteXMLFile at " & Now.ToString & ": " & uae.Message)

                MessageBox.Show("You do not have enough permissions to the directory '" & Path.GetDirectoryName(gstrXMLFileLocation) & "'." + vbCrLf + "Read, Write and modify privileges are required to run in this directory." + vbCrLf + vbCrLf + "Please ask your administrator to provide you with sufficient privileges for this directory.", "Insufficient privileges", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Registration.strIsRegistered = "Unregistered"
                ' A permissions failure on the plain file stops here, before the registry and
                ' hidden file are touched. Other errors on the plain file are logged and the other
                ' copies are still written.
                Exit Sub

            Catch ex As Exception
                Dim swTRegistration As New TraceSwitch("myTraceSwitch", "Will get value from config file if it exists")
                Trace.WriteLineIf(swTRegistration.TraceError, "Error occurred trying to write the XML file in PublicMethods.WriteXMLFile at " & Now.ToString & ": " & ex.Message)
            End Try
            'Write Value to Registry
            Dim rkUnencrypted As RegistryKey
            Try
                ' The key is opened for writing but not created, so a missing key simply skips
                ' this copy.
                rkUnencrypted = Registry.CurrentUser.OpenSubKey(gstrRegistryLocation, True)
                If rkUnencrypted IsNot Nothing Then
                    rkUnencrypted.SetValue(RowNumber, strValue)
                End If
            Catch ex As Exception
                Dim swTRegistration As New TraceSwitch("myTraceSwitch", "Will get value from config file if it exists")
                Trace.WriteLineIf(swTRegistration.TraceError, "Error occurred trying to write to the registry key in PublicMethods.WriteXMLFile at " & Now.ToString & ": " & ex.Message)
            Finally
                If rkUnencrypted IsNot Nothing Then
                    rkUnencrypted.Close()
                End If
            End Try

            'Write Value to the Hidden
            If Not File.Exists(gstrHiddenFileLocation) Then
                Return
            End If

            Try
                'Write Value to the Hidden
                Dim myDataset As New DataSet()
                ' The hidden file must already hold this product's table with at least one row;
                ' otherwise the lookup throws and the error is only logged.
                myDataset.ReadXml(HiddenXMLRegistrationFileRead, XmlReadMode.IgnoreSchema)
                Dim myDataRow As DataRow
                myDataRow = myDataset.Tables(gobjDataColl.txtProductName).Rows(0)
                myDataRow(RowNumber) = strValue
                Dim xmlStream As New MemoryStream()
                myDataset.WriteXml(xmlStream, XmlWriteMode.IgnoreSchema)
                HiddenXMLRegistrationFileWrite(xmlStream)

            Catch ex As Exception
                Dim swTRegistration As New TraceSwitch("myTraceSwitch", "Will get value from config file if it exists")
                Trace.WriteLineIf(swTRegistration.TraceError, "Error occurred trying to write the hidden XML file in PublicMethods.WriteXMLFile at " & Now.ToString & ": " & ex.Message)
            End Try


        Else
            ' The else branch belongs to the existence check at the top, so nothing is written
            ' anywhere when the plain file is missing.
            Throw New Exception("Cannot find the file: " & gstrXMLFileLocation)
        End If

    End Sub

    ''' <summary>
    ''' Encrypts and stores one of the extra registry-only values. Nothing is written when the key
    ''' does not exist, and errors are logged rather than thrown.
    ''' </summary>
    Public Sub WriteRegistry(ByVal RowNumber As RegistryAdditionalRowNumber, ByVal strValue As String)

        'Encrypt the new string
        strValue = Encrypt(strValue)

        'Write Value to Registry
        Dim rkUnencrypted As RegistryKey
        Try
            rkUnencrypted = Registry.CurrentUser.OpenSubKey(gstrRegistryLocation, True)
            If rkUnencrypted IsNot Nothing Then
                rkUnencrypted.SetValue(RowNumber, strValue)
            End If
        Catch ex As Exception
            Dim swTRegistration As New TraceSwitch("myTraceSwitch", "Will get value from config file if it exists")
            Trace.WriteLineIf(swTRegistration.TraceError, "Error occurred trying to write to the registry key in PublicMethods.WriteRegistry at " & Now.ToString & ": " & ex.Message)
        Finally
            If rkUnencrypted IsNot Nothing Then
                rkUnencrypted.Close()
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Reads the reconciled use count, lowers it by one and writes it to all copies, so "3" becomes
    ''' "2" everywhere. Convert.ToInt32 throws when the stored count is not a number.
    ''' </summary>
    Public Sub DecrementNoOfUses()
        ''Write Value to File
        'Check if the file exists
        If File.Exists(gstrXMLFileLocation) Then
            Dim strNoOfUses As String
            strNoOfUses = ReadXMLFile(XMLRowNumber.UsesLeft)
            strNoOfUses = (Convert.ToInt32(strNoOfUses) - 1).ToString
            WriteXMLFile(XMLRowNumber.UsesLeft, strNoOfUses)
        Else
            Throw New Exception("Cannot find the file: " & gstrXMLFileLocation)
        End If
    End Sub

    ''' <summary>
    ''' Same as DecrementNoOfUses but adds one, so "2" becomes "3" in every copy.
    ''' </summary>
    Public Sub IncrementNoOfUses()
        ''Write Value to File
        'Check if the file exists
        If File.Exists(gstrXMLFileLocation) Then
            Dim strNoOfUses As String
            strNoOfUses = ReadXMLFile(XMLRowNumber.UsesLeft)
            strNoOfUses = (Convert.ToInt32(strNoOfUses) + 1).ToString
            WriteXMLFile(XMLRowNumber.UsesLeft, strNoOfUses)
        Else
            Throw New Exception("Cannot find the file: " & gstrXMLFileLocation)
        End If
    End Sub

    ''' <summary>
    ''' Picks the internal web service URL when a reverse DNS lookup of the configured internal
    ''' address returns the expected internal host name. Otherwise, including on any lookup failure,
    ''' the external URL is used.
    ''' </summary>
    Public Function WebserviceURL() As String
        Try
            ' If on internal network, use internal webservice
            Dim ipEntry As IPHostEntry = Dns.GetHostByAddress(gstrSetting("InternalNetworkIPAddress", "192.168.1.5"))
            If ipEntry.HostName.ToString() = "internalhost.vendor.example" Then
                Return gstrSetting("gstrWebServiceURLInternal", gstrWebServiceURLInternal)
            End If
        Catch
        End Try

        Return gstrSetting("gstrWebServiceURLExternal", gstrWebServiceURLExternal)
    End Function

    ''' <summary>
    ''' Sends a product-update diary entry to the web service once per newer version, but only for
    ''' registered installs. The last reported version is kept in the registry.
    ''' </summary>
    Public Sub UpdateClientDiaryIfNewVersion(ByVal silent As Boolean)
        'Update the diary if the version has been updated and the user has registered before

        If Not RegisteredCheck() Then Exit Sub

        Dim dblVersionInGlobals As Double = gobjDataColl.dblProductVersion
        ' Starting equal to the current version means that, with no stored version, the comparison
        ' below is false and nothing is sent.
        Dim dblLastVersion As Double = dblVersionInGlobals

        Dim strLastVersion As String = ReadRegistry(RegistryAdditionalRowNumber.LastVersionNumber)
        If strLastVersion.Length > 0 Then
            dblLastVersion = Convert.ToDouble(strLastVersion)
        Else
            ' The first run only records the current version, so the first diary entry is sent on
            ' a later, higher version.
            WriteRegistry(RegistryAdditionalRowNumber.LastVersionNumber, dblVersionInGlobals)
        End If

        If dblVersionInGlobals > dblLastVersion Then
            'Get Webservice
            Dim webService As New CYVETOWebService.Registration()
            Dim webServiceCredential As NetworkCredential = gobjWebServiceCredential()
            webService.Url = WebserviceURL() 'Provide the actual web service URL
            webService.Credentials = webServiceCredential

            'get the id from the webservice
            Try
                Dim strID As String = ReadRegistry(RegistryAdditionalRowNumber.ClientContactID)
                Dim strEmail As String = ReadRegistry(RegistryAdditionalRowNumber.Email)
                Dim strPassword As String = ReadRegistry(RegistryAdditionalRowNumber.Password)

                'get the userid from the registry or the webservice
                Dim intClientID As Integer = 0
                ' A stored client ID is used directly. Without one, the ID comes from logging in
                ' with the stored email and password, when both are present.
                If strID.Length > 0 Then
                    intClientID = Convert.ToInt32(strID)
                End If

                If intClientID = 0 And _
                    strEmail.Length > 0 And _
                    strPassword.Length > 0 Then
                    intClientID = webService.ClientContactLoginSelect(strEmail, strPassword, _
                                                                        System.String.Empty, System.String.Empty, _
                                                                        "Registration Check")
                End If

                ' The new version is saved only after a successful insert for a known client. When
                ' no ID is found, the entry is tried again on the next call.
                If intClientID > 0 Then

                    'write this version to the database
                    webService.ClientDiaryInsertWithClientTime(intClientID, "PRDUPD", dblVersionInGlobals.ToString(), _
                                                       gobjDataColl.txtProductName, gobjDataColl.txtRegBox, gobjDataColl.txtPCID, _
                                                       Environment.UserName & "/" & Environment.UserDomainName & "/" & Environment.MachineName, _
                                                       DateTime.Now)

                    'update the registry so the new version won't get added again
                    WriteRegistry(RegistryAdditionalRowNumber.LastVersionNumber, dblVersionInGlobals)
                End If

            Catch ex As Exception
                Dim swTRegistration As New TraceSwitch("myTraceSwitch", "Will get value from config file if it exists")
                Trace.WriteLineIf(swTRegistration.TraceError, "Error occured in frmWizard.UpdateClientDiaryIfNewVersion when attempting to access the webservice for login at " & Now.ToString & ": " & ex.Message)

            End Try
        End If

    End Sub

    ''' <summary>
    ''' Shows a warning when the horizontal DPI of a new, never-shown form's graphics is not 96, the
    ''' default 100% scale setting. The Graphics object and the form are disposed afterwards.
    ''' </summary>
    Public Sub CheckScreenResolution()
        Dim myForm As New Form()
        Dim Graphic As Graphics = myForm.CreateGraphics

        If Graphic.DpiX <> 96 Then
            MessageBox.Show("Incorrect res")
        End If

        Graphic.Dispose()
        myForm.Dispose()
    End Sub


End Class
