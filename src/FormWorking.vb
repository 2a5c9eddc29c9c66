Partial Friend Class FormWorking

	''' <summary>
	''' Controls exist only after InitializeComponent, so put any setup below it.
	''' </summary>
	Public Sub New()
		MyBase.New()

		'This call is required by the Windows Form Designer.
		InitializeComponent()

		'Add any initialization after the InitializeComponent() call

	End Sub

End Class
