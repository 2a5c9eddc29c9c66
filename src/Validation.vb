Imports System.Text.RegularExpressions
Imports System.Windows.Forms

Module Validation

    Function ValidEmail(ByVal Email As String) As Boolean
        Return Regex.IsMatch(Email, "^([\w-\.]+)@((\[[0-9]{1,3}\.[0-9]{1,3}\.[0-9]{1,3}\.)|(([\w-]+\.)+))([a-zA-Z]{2,4}|[0-9]{1,3})(\]?)$")
    End Function

    Function ValidMMYYDate(ByVal DateText As String) As Boolean

        ' Only the whole text as two digits, a slash and two digits passes this test, so the
        ' checks below read the month from the first two characters and the year from the last two.
        If Regex.IsMatch(DateText, "^[0-9]{2}/[0-9]{2}$") = True Then

            ' Both years are compared as two-digit strings and the month as a number from 1 to 12,
            ' not before this month in the current year. For example, "07/31" checked during 2025
            ' gives "31" >= "25" and 7 <= 12, so it returns True.
            If Right(DateText, 2) >= Right(Year(Date.Now).ToString, 2) AndAlso Left(DateText, 2) >= 1 AndAlso Left(DateText, 2) <= 12 _
                AndAlso (Right(DateText, 2) > Right(Year(Date.Now).ToString, 2) OrElse Left(DateText, 2) >= Month(Date.Now)) Then
                Return True
            Else
                Return False
            End If
        Else

            Return False

        End If

    End Function

    Function ValidCCCardNumber(ByVal CardNumber As String) As Boolean

        Dim str As String = Replace(CardNumber, "-", "")
        str = Replace(str, " ", "")

        Try
            ' The converted value only proves the text is numeric. Non-digit text or overflow
            ' lands in the Catch and returns False.
            Dim CardNumberAsLongString As Int64 = Convert.ToInt64(str)

            ' 19 digits is the highest number of digits a Credit Card can have
            If str.Length < 13 Or str.Length > 20 Then Return False
            Return True
        Catch
            Return False
        End Try

    End Function

    Function CheckFilled(ByVal TextBoxObject As TextBox, ByVal ErrorProviderObject As ErrorProvider) As Boolean

        If TextBoxObject.Text.Trim = "" Then
            ErrorProviderObject.SetError(TextBoxObject, "Please enter a value in this field.")
            ' Returns True when the box is blank. A filled box clears any earlier error message.
            Return True
        Else
            ErrorProviderObject.SetError(TextBoxObject, "")
            Return False
        End If

    End Function

End Module
