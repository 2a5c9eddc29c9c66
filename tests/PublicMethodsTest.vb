#Region " PublicMethods Test Fixture "

''' <summary>
''' NUnit fixture for PublicMethods.Encrypt. It covers a fixed expected output, a Nothing input and
''' a changed key.
''' </summary>
<NUnit.Framework.TestFixture()> _
Public Class PublicMethodsTest
	
	<NUnit.Framework.Test()> _
	Public Sub EncryptWithCorrect()
		Dim otherInstance As PublicMethods = new PublicMethods()
        ' A 32-byte key holding the values 1 through 32. The test compares against one stored
        ' string, so Encrypt must return identical output for identical text and key.
        Dim b As Byte() = New Byte(31) {1, 2, 3, 4, 5, 6, 7, 8, _
                                        9, 10, 11, 12, 13, 14, 15, 16, _
                                        17, 18, 19, 20, 21, 22, 23, 24, _
                                        25, 26, 27, 28, 29, 30, 31, 32}
		Dim convertedPassword As Byte() = b
		Dim encrypted As String = "djoijtvMs9wp5JPawXRBGdRP6smik13BW5GUjZ5lkzUA"
		
		NUnit.Framework.Assert.AreEqual(otherInstance.Encrypt("Testing", convertedPassword), encrypted, "Encrypted text differs")
	End Sub
	
	<NUnit.Framework.Test()> _
	Public Sub EncryptWithNull()
		Dim otherInstance As PublicMethods = new PublicMethods()
        Dim b As Byte() = New Byte(31) {1, 2, 3, 4, 5, 6, 7, 8, _
                                        9, 10, 11, 12, 13, 14, 15, 16, _
                                        17, 18, 19, 20, 21, 22, 23, 24, 25, _
                                        26, 27, 28, 29, 30, 31, 32}
		Dim convertedPassword As Byte() = b
		
		' Expects Nothing back when the text is Nothing, even with a valid key.
		NUnit.Framework.Assert.AreEqual(otherInstance.Encrypt(Nothing, convertedPassword), Nothing, "Encrypted text differs")
	End Sub
	
	<NUnit.Framework.Test()> _
	Public Sub EncryptWithDifferentPasswords()
		Dim otherInstance As PublicMethods = new PublicMethods()
        Dim b As Byte() = New Byte(31) {1, 2, 3, 4, 5, 6, 7, 8, _
                                        9, 10, 11, 12, 13, 14, 15, 16, 17, _
                                        18, 19, 20, 21, 22, 23, 24, 25, 26, _
                                        27, 28, 29, 30, 31, 32}
        Dim convertedPassword As Byte() = b
		Dim encrypted As String = "djoijtvMs9wp5JPawXRBGdRP6smik13BW5GUjZ5lkzUA"
		
		NUnit.Framework.Assert.AreEqual(otherInstance.Encrypt("Testing", convertedPassword), encrypted, "Encrypted text differs")
        ' Differs from the first key only in its first two bytes, so the test checks that those
        ' bytes affect the output.
        Dim b2 As Byte() = New Byte(31) {100, 100, 3, 4, 5, 6, 7, 8, _
                                         9, 10, 11, 12, 13, 14, 15, 16, 17, _
                                         18, 19, 20, 21, 22, 23, 24, 25, 26, _
                                         27, 28, 29, 30, 31, 32}
        Dim convertedPassword2 As Byte() = b2
		
		' Compares two live Encrypt results instead of a stored string, so this check holds
		' whatever the exact output is.
		NUnit.Framework.Assert.IsTrue(otherInstance.Encrypt("Testing", convertedPassword2) <> otherInstance.Encrypt("Testing", convertedPassword), "Changing the password should change the result.")
	End Sub
	
End Class

#End Region
