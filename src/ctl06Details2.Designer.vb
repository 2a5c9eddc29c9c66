Partial Class ctl06Details2
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblPhoneWork As System.Windows.Forms.Label
    Friend WithEvents txtPhoneWork As System.Windows.Forms.TextBox
    Friend WithEvents lblPhoneHome As System.Windows.Forms.Label
    Friend WithEvents txtPhoneHome As System.Windows.Forms.TextBox
    Friend WithEvents lblMobile As System.Windows.Forms.Label
    Friend WithEvents txtMobile As System.Windows.Forms.TextBox
    Friend WithEvents lblFaxWork As System.Windows.Forms.Label
    Friend WithEvents txtFaxWork As System.Windows.Forms.TextBox
    Friend WithEvents lblFaxHome As System.Windows.Forms.Label
    Friend WithEvents txtFaxHome As System.Windows.Forms.TextBox
    Friend WithEvents lblwww As System.Windows.Forms.Label
    Friend WithEvents txtwww As System.Windows.Forms.TextBox
    Friend WithEvents lblEmail As System.Windows.Forms.Label
    Friend WithEvents txtEmail As System.Windows.Forms.TextBox
    Friend WithEvents chkNoEmail As System.Windows.Forms.CheckBox
    Friend WithEvents chkNoPost As System.Windows.Forms.CheckBox
    Friend WithEvents chkNoFax As System.Windows.Forms.CheckBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblFindUs As System.Windows.Forms.Label
    Friend WithEvents txtFindUs As System.Windows.Forms.TextBox
    Friend WithEvents lblSearchEngine As System.Windows.Forms.Label
    Friend WithEvents txtSearchEngine As System.Windows.Forms.TextBox
    Friend WithEvents lblCurrency As System.Windows.Forms.Label
    Friend WithEvents cboCurrency As System.Windows.Forms.ComboBox
    Friend WithEvents errErrorProvider As System.Windows.Forms.ErrorProvider

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblPhoneWork = New System.Windows.Forms.Label()
        Me.txtPhoneWork = New System.Windows.Forms.TextBox()
        Me.lblPhoneHome = New System.Windows.Forms.Label()
        Me.txtPhoneHome = New System.Windows.Forms.TextBox()
        Me.lblMobile = New System.Windows.Forms.Label()
        Me.txtMobile = New System.Windows.Forms.TextBox()
        Me.lblFaxWork = New System.Windows.Forms.Label()
        Me.txtFaxWork = New System.Windows.Forms.TextBox()
        Me.lblFaxHome = New System.Windows.Forms.Label()
        Me.txtFaxHome = New System.Windows.Forms.TextBox()
        Me.lblwww = New System.Windows.Forms.Label()
        Me.txtwww = New System.Windows.Forms.TextBox()
        Me.lblEmail = New System.Windows.Forms.Label()
        Me.txtEmail = New System.Windows.Forms.TextBox()
        Me.chkNoEmail = New System.Windows.Forms.CheckBox()
        Me.chkNoPost = New System.Windows.Forms.CheckBox()
        Me.chkNoFax = New System.Windows.Forms.CheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblFindUs = New System.Windows.Forms.Label()
        Me.txtFindUs = New System.Windows.Forms.TextBox()
        Me.lblSearchEngine = New System.Windows.Forms.Label()
        Me.txtSearchEngine = New System.Windows.Forms.TextBox()
        Me.lblCurrency = New System.Windows.Forms.Label()
        Me.cboCurrency = New System.Windows.Forms.ComboBox()
        Me.errErrorProvider = New System.Windows.Forms.ErrorProvider()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(8, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(224, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Contact Details"
        '
        'lblPhoneWork
        '
        Me.lblPhoneWork.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblPhoneWork.ForeColor = System.Drawing.Color.Black
        Me.lblPhoneWork.Location = New System.Drawing.Point(8, 34)
        Me.lblPhoneWork.Name = "lblPhoneWork"
        Me.lblPhoneWork.Size = New System.Drawing.Size(100, 16)
        Me.lblPhoneWork.TabIndex = 1
        Me.lblPhoneWork.Text = "Work phone:"
        Me.lblPhoneWork.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPhoneWork
        '
        Me.txtPhoneWork.Location = New System.Drawing.Point(112, 32)
        Me.txtPhoneWork.Name = "txtPhoneWork"
        Me.txtPhoneWork.Size = New System.Drawing.Size(140, 20)
        Me.txtPhoneWork.TabIndex = 2
        Me.txtPhoneWork.Text = ""
        '
        'lblPhoneHome
        '
        Me.lblPhoneHome.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblPhoneHome.ForeColor = System.Drawing.Color.Black
        Me.lblPhoneHome.Location = New System.Drawing.Point(8, 58)
        Me.lblPhoneHome.Name = "lblPhoneHome"
        Me.lblPhoneHome.Size = New System.Drawing.Size(100, 16)
        Me.lblPhoneHome.TabIndex = 3
        Me.lblPhoneHome.Text = "Home phone:"
        Me.lblPhoneHome.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPhoneHome
        '
        Me.txtPhoneHome.Location = New System.Drawing.Point(112, 56)
        Me.txtPhoneHome.Name = "txtPhoneHome"
        Me.txtPhoneHome.Size = New System.Drawing.Size(140, 20)
        Me.txtPhoneHome.TabIndex = 4
        Me.txtPhoneHome.Text = ""
        '
        'lblMobile
        '
        Me.lblMobile.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblMobile.ForeColor = System.Drawing.Color.Black
        Me.lblMobile.Location = New System.Drawing.Point(8, 82)
        Me.lblMobile.Name = "lblMobile"
        Me.lblMobile.Size = New System.Drawing.Size(100, 16)
        Me.lblMobile.TabIndex = 5
        Me.lblMobile.Text = "Mobile:"
        Me.lblMobile.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtMobile
        '
        Me.txtMobile.Location = New System.Drawing.Point(112, 80)
        Me.txtMobile.Name = "txtMobile"
        Me.txtMobile.Size = New System.Drawing.Size(140, 20)
        Me.txtMobile.TabIndex = 6
        Me.txtMobile.Text = ""
        '
        'lblFaxWork
        '
        Me.lblFaxWork.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblFaxWork.ForeColor = System.Drawing.Color.Black
        Me.lblFaxWork.Location = New System.Drawing.Point(8, 106)
        Me.lblFaxWork.Name = "lblFaxWork"
        Me.lblFaxWork.Size = New System.Drawing.Size(100, 16)
        Me.lblFaxWork.TabIndex = 7
        Me.lblFaxWork.Text = "Work fax:"
        Me.lblFaxWork.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtFaxWork
        '
        Me.txtFaxWork.Location = New System.Drawing.Point(112, 104)
        Me.txtFaxWork.Name = "txtFaxWork"
        Me.txtFaxWork.Size = New System.Drawing.Size(140, 20)
        Me.txtFaxWork.TabIndex = 8
        Me.txtFaxWork.Text = ""
        '
        'lblFaxHome
        '
        Me.lblFaxHome.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblFaxHome.ForeColor = System.Drawing.Color.Black
        Me.lblFaxHome.Location = New System.Drawing.Point(8, 130)
        Me.lblFaxHome.Name = "lblFaxHome"
        Me.lblFaxHome.Size = New System.Drawing.Size(100, 16)
        Me.lblFaxHome.TabIndex = 9
        Me.lblFaxHome.Text = "Home fax:"
        Me.lblFaxHome.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtFaxHome
        '
        Me.txtFaxHome.Location = New System.Drawing.Point(112, 128)
        Me.txtFaxHome.Name = "txtFaxHome"
        Me.txtFaxHome.Size = New System.Drawing.Size(140, 20)
        Me.txtFaxHome.TabIndex = 10
        Me.txtFaxHome.Text = ""
        '
        'lblwww
        '
        Me.lblwww.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblwww.ForeColor = System.Drawing.Color.Black
        Me.lblwww.Location = New System.Drawing.Point(8, 154)
        Me.lblwww.Name = "lblwww"
        Me.lblwww.Size = New System.Drawing.Size(100, 16)
        Me.lblwww.TabIndex = 11
        Me.lblwww.Text = "Web site:"
        Me.lblwww.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtwww
        '
        Me.txtwww.Location = New System.Drawing.Point(112, 152)
        Me.txtwww.Name = "txtwww"
        Me.txtwww.Size = New System.Drawing.Size(140, 20)
        Me.txtwww.TabIndex = 12
        Me.txtwww.Text = ""
        '
        'lblEmail
        '
        Me.lblEmail.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblEmail.ForeColor = System.Drawing.Color.Black
        Me.lblEmail.Location = New System.Drawing.Point(8, 178)
        Me.lblEmail.Name = "lblEmail"
        Me.lblEmail.Size = New System.Drawing.Size(100, 16)
        Me.lblEmail.TabIndex = 13
        Me.lblEmail.Text = "Email:"
        Me.lblEmail.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtEmail
        '
        Me.txtEmail.Location = New System.Drawing.Point(112, 176)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(140, 20)
        Me.txtEmail.TabIndex = 14
        Me.txtEmail.Text = ""
        '
        'chkNoEmail
        '
        Me.chkNoEmail.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkNoEmail.ForeColor = System.Drawing.Color.Black
        Me.chkNoEmail.Location = New System.Drawing.Point(272, 32)
        Me.chkNoEmail.Name = "chkNoEmail"
        Me.chkNoEmail.Size = New System.Drawing.Size(192, 20)
        Me.chkNoEmail.TabIndex = 15
        Me.chkNoEmail.Text = "Never email me information"
        '
        'chkNoPost
        '
        Me.chkNoPost.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkNoPost.ForeColor = System.Drawing.Color.Black
        Me.chkNoPost.Location = New System.Drawing.Point(272, 56)
        Me.chkNoPost.Name = "chkNoPost"
        Me.chkNoPost.Size = New System.Drawing.Size(192, 20)
        Me.chkNoPost.TabIndex = 16
        Me.chkNoPost.Text = "Never post me information"
        '
        'chkNoFax
        '
        Me.chkNoFax.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkNoFax.ForeColor = System.Drawing.Color.Black
        Me.chkNoFax.Location = New System.Drawing.Point(272, 80)
        Me.chkNoFax.Name = "chkNoFax"
        Me.chkNoFax.Size = New System.Drawing.Size(192, 20)
        Me.chkNoFax.TabIndex = 17
        Me.chkNoFax.Text = "Never fax me information"
        '
        'Label2
        '
        Me.Label2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(8, 208)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(224, 16)
        Me.Label2.TabIndex = 18
        Me.Label2.Text = "About You"
        '
        'lblFindUs
        '
        Me.lblFindUs.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblFindUs.ForeColor = System.Drawing.Color.Black
        Me.lblFindUs.Location = New System.Drawing.Point(8, 234)
        Me.lblFindUs.Name = "lblFindUs"
        Me.lblFindUs.Size = New System.Drawing.Size(100, 16)
        Me.lblFindUs.TabIndex = 19
        Me.lblFindUs.Text = "How did you find us:"
        Me.lblFindUs.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtFindUs
        '
        Me.txtFindUs.Location = New System.Drawing.Point(112, 232)
        Me.txtFindUs.Name = "txtFindUs"
        Me.txtFindUs.Size = New System.Drawing.Size(140, 20)
        Me.txtFindUs.TabIndex = 20
        Me.txtFindUs.Text = ""
        '
        'lblSearchEngine
        '
        Me.lblSearchEngine.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblSearchEngine.ForeColor = System.Drawing.Color.Black
        Me.lblSearchEngine.Location = New System.Drawing.Point(8, 258)
        Me.lblSearchEngine.Name = "lblSearchEngine"
        Me.lblSearchEngine.Size = New System.Drawing.Size(100, 16)
        Me.lblSearchEngine.TabIndex = 21
        Me.lblSearchEngine.Text = "Search engine:"
        Me.lblSearchEngine.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtSearchEngine
        '
        Me.txtSearchEngine.Location = New System.Drawing.Point(112, 256)
        Me.txtSearchEngine.Name = "txtSearchEngine"
        Me.txtSearchEngine.Size = New System.Drawing.Size(140, 20)
        Me.txtSearchEngine.TabIndex = 22
        Me.txtSearchEngine.Text = ""
        '
        'lblCurrency
        '
        Me.lblCurrency.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblCurrency.ForeColor = System.Drawing.Color.Black
        Me.lblCurrency.Location = New System.Drawing.Point(8, 282)
        Me.lblCurrency.Name = "lblCurrency"
        Me.lblCurrency.Size = New System.Drawing.Size(100, 16)
        Me.lblCurrency.TabIndex = 23
        Me.lblCurrency.Text = "Currency:"
        Me.lblCurrency.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboCurrency
        '
        Me.cboCurrency.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCurrency.Location = New System.Drawing.Point(112, 280)
        Me.cboCurrency.Name = "cboCurrency"
        Me.cboCurrency.Size = New System.Drawing.Size(80, 21)
        Me.cboCurrency.TabIndex = 24
        Me.cboCurrency.Items.AddRange(New Object() {"USD", "AUD"})
        '
        'errErrorProvider
        '
        Me.errErrorProvider.BlinkStyle = System.Windows.Forms.ErrorBlinkStyle.NeverBlink
        Me.errErrorProvider.ContainerControl = Me
        '
        'ctl06Details2
        '
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblPhoneWork)
        Me.Controls.Add(Me.txtPhoneWork)
        Me.Controls.Add(Me.lblPhoneHome)
        Me.Controls.Add(Me.txtPhoneHome)
        Me.Controls.Add(Me.lblMobile)
        Me.Controls.Add(Me.txtMobile)
        Me.Controls.Add(Me.lblFaxWork)
        Me.Controls.Add(Me.txtFaxWork)
        Me.Controls.Add(Me.lblFaxHome)
        Me.Controls.Add(Me.txtFaxHome)
        Me.Controls.Add(Me.lblwww)
        Me.Controls.Add(Me.txtwww)
        Me.Controls.Add(Me.lblEmail)
        Me.Controls.Add(Me.txtEmail)
        Me.Controls.Add(Me.chkNoEmail)
        Me.Controls.Add(Me.chkNoPost)
        Me.Controls.Add(Me.chkNoFax)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lblFindUs)
        Me.Controls.Add(Me.txtFindUs)
        Me.Controls.Add(Me.lblSearchEngine)
        Me.Controls.Add(Me.txtSearchEngine)
        Me.Controls.Add(Me.lblCurrency)
        Me.Controls.Add(Me.cboCurrency)
        Me.Name = "ctl06Details2"
        Me.Size = New System.Drawing.Size(472, 368)
        Me.ResumeLayout(False)

    End Sub

End Class
