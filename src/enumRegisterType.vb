''' <summary>
''' Integer-backed choice of Uses (0) or Days (1); stored numbers must keep these values.
''' </summary>
Public Enum enumRegisterType As Integer
    Uses = 0
    Days = 1
End Enum
