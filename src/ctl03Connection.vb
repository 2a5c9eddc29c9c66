''' <summary>
''' Wizard page 3: shown when no Internet connection was found for a Web registration. Next goes
''' on to the client page, Previous back to the method page.
''' </summary>
Friend Class ctl03Connection

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Public Function SaveData() As Collection
        Return New Collection
    End Function

    Public Function Valid() As Boolean
        Return True
    End Function

End Class
