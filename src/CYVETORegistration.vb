Option Strict On
imports system.configuration

#Region "obselete component"
''' <summary>
''' These functions are obselete and will be removed in a following release
''' </summary>
Partial Public Class CYVETORegistration

#Region "NewYearCheck"
    <Obsolete("Use NumberOfDaysRemaining function to Register 'Days'.")> _
    Function NewYearCheck(ByVal strProductName As String, ByVal intUses As Integer, ByVal intVersion As Integer) As Boolean
        '1 to dispense with warnings
        dim i as integer = intUses

        Return False
    End Function
#End Region

#Region "Check in every year if greater than 365days"
    ''' <summary>
    ''' Should be used when checking to see if they need to register each year.
    ''' </summary>
    ''' <param name="strProduct"></param>
    ''' <param name="intUses"></param>
    ''' <param name="intVersion"></param>
    ''' <remarks></remarks>
    <Obsolete("Use NumberOfDaysRemaining function to Register 'Days'.")> _
    Function YearlyCheck(ByVal strProduct As String, ByVal intUses As Integer, ByVal intVersion As Integer) As Boolean
        Dim i As Integer = intUses
        Dim j As Integer = intVersion
        Dim k As String = strProduct
        Return False
    End Function

#End Region
End Class

#End Region
