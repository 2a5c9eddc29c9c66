Partial Class ctl10Registered
	Inherits System.Windows.Forms.UserControl

	'UserControl1 overrides dispose to clean up the component list.
	Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing Then
			If Not (components Is Nothing) Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(disposing)
	End Sub

	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer

	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.  
	'Do not modify it using the code editor.
	Friend WithEvents Label6 As System.Windows.Forms.Label
	Friend WithEvents lblCompany As System.Windows.Forms.Label
	Friend WithEvents lblAddress As System.Windows.Forms.Label
	Friend WithEvents lblRegistered As System.Windows.Forms.Label
	Friend WithEvents lblNameTitle As System.Windows.Forms.Label
	Public WithEvents lblName As System.Windows.Forms.Label
	Friend WithEvents lblAddressTitle As System.Windows.Forms.Label
	Friend WithEvents lblCompanyTitle As System.Windows.Forms.Label
	Friend WithEvents txtRegistered As System.Windows.Forms.Label
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.Label6 = New System.Windows.Forms.Label
		Me.lblAddressTitle = New System.Windows.Forms.Label
		Me.lblCompanyTitle = New System.Windows.Forms.Label
		Me.lblNameTitle = New System.Windows.Forms.Label
		Me.lblRegistered = New System.Windows.Forms.Label
		Me.lblName = New System.Windows.Forms.Label
		Me.lblCompany = New System.Windows.Forms.Label
		Me.lblAddress = New System.Windows.Forms.Label
		Me.txtRegistered = New System.Windows.Forms.Label
		Me.SuspendLayout()
		'
		'Label6
		'
		Me.Label6.BackColor = System.Drawing.Color.Yellow
		Me.Label6.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.Label6.ForeColor = System.Drawing.Color.Black
		Me.Label6.Location = New System.Drawing.Point(8, 296)
		Me.Label6.Name = "Label6"
		Me.Label6.Size = New System.Drawing.Size(456, 16)
		Me.Label6.TabIndex = 38
		Me.Label6.Text = "The information displayed here is stored in a encrypted xml file on there local dr" & _
		"ive"
		Me.Label6.Visible = False
		'
		'lblAddressTitle
		'
		Me.lblAddressTitle.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.lblAddressTitle.ForeColor = System.Drawing.Color.Black
		Me.lblAddressTitle.Location = New System.Drawing.Point(112, 224)
		Me.lblAddressTitle.Name = "lblAddressTitle"
		Me.lblAddressTitle.Size = New System.Drawing.Size(72, 16)
		Me.lblAddressTitle.TabIndex = 37
		Me.lblAddressTitle.Text = "Address:"
		Me.lblAddressTitle.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.lblAddressTitle.Visible = False
		'
		'lblCompanyTitle
		'
		Me.lblCompanyTitle.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.lblCompanyTitle.ForeColor = System.Drawing.Color.Black
		Me.lblCompanyTitle.Location = New System.Drawing.Point(104, 200)
		Me.lblCompanyTitle.Name = "lblCompanyTitle"
		Me.lblCompanyTitle.Size = New System.Drawing.Size(80, 16)
		Me.lblCompanyTitle.TabIndex = 36
		Me.lblCompanyTitle.Text = "Company:"
		Me.lblCompanyTitle.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.lblCompanyTitle.Visible = False
		'
		'lblNameTitle
		'
		Me.lblNameTitle.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.lblNameTitle.ForeColor = System.Drawing.Color.Black
		Me.lblNameTitle.Location = New System.Drawing.Point(128, 176)
		Me.lblNameTitle.Name = "lblNameTitle"
		Me.lblNameTitle.Size = New System.Drawing.Size(56, 16)
		Me.lblNameTitle.TabIndex = 35
		Me.lblNameTitle.Text = "Name:"
		Me.lblNameTitle.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'lblRegistered
		'
		Me.lblRegistered.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.lblRegistered.ForeColor = System.Drawing.Color.Black
		Me.lblRegistered.Location = New System.Drawing.Point(24, 120)
		Me.lblRegistered.Name = "lblRegistered"
		Me.lblRegistered.Size = New System.Drawing.Size(312, 23)
		Me.lblRegistered.TabIndex = 34
		'
		'lblName
		'
		Me.lblName.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.lblName.ForeColor = System.Drawing.Color.Black
		Me.lblName.Location = New System.Drawing.Point(192, 176)
		Me.lblName.Name = "lblName"
		Me.lblName.Size = New System.Drawing.Size(264, 16)
		Me.lblName.TabIndex = 35
		Me.lblName.Text = "[content]"
		'
		'lblCompany
		'
		Me.lblCompany.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.lblCompany.ForeColor = System.Drawing.Color.Black
		Me.lblCompany.Location = New System.Drawing.Point(200, 200)
		Me.lblCompany.Name = "lblCompany"
		Me.lblCompany.Size = New System.Drawing.Size(264, 16)
		Me.lblCompany.TabIndex = 35
		Me.lblCompany.Text = "[..]"
		Me.lblCompany.Visible = False
		'
		'lblAddress
		'
		Me.lblAddress.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.lblAddress.ForeColor = System.Drawing.Color.Black
		Me.lblAddress.Location = New System.Drawing.Point(192, 224)
		Me.lblAddress.Name = "lblAddress"
		Me.lblAddress.Size = New System.Drawing.Size(272, 16)
		Me.lblAddress.TabIndex = 35
		Me.lblAddress.Text = "[content]"
		Me.lblAddress.Visible = False
		'
		'txtRegistered
		'
		Me.txtRegistered.ForeColor = System.Drawing.Color.Black
		Me.txtRegistered.Location = New System.Drawing.Point(24, 152)
		Me.txtRegistered.Name = "txtRegistered"
		Me.txtRegistered.Size = New System.Drawing.Size(160, 16)
		Me.txtRegistered.TabIndex = 39
		Me.txtRegistered.Text = "You are registered as "
		'
		'ctl10Registered
		'
		Me.BackColor = System.Drawing.Color.White
		Me.Controls.Add(Me.txtRegistered)
		Me.Controls.Add(Me.Label6)
		Me.Controls.Add(Me.lblAddressTitle)
		Me.Controls.Add(Me.lblCompanyTitle)
		Me.Controls.Add(Me.lblNameTitle)
		Me.Controls.Add(Me.lblRegistered)
		Me.Controls.Add(Me.lblName)
		Me.Controls.Add(Me.lblCompany)
		Me.Controls.Add(Me.lblAddress)
		Me.Name = "ctl10Registered"
		Me.Size = New System.Drawing.Size(472, 368)
		Me.ResumeLayout(False)

	End Sub

End Class
