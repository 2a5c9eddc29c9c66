Partial Class ctl04Client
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
    Friend WithEvents optNewClient As System.Windows.Forms.RadioButton
    Friend WithEvents optExistingClient As System.Windows.Forms.RadioButton
    Friend WithEvents lblEmail As System.Windows.Forms.Label
    Friend WithEvents txtEmail As System.Windows.Forms.TextBox
    Friend WithEvents lblPassword As System.Windows.Forms.Label
    Friend WithEvents txtPassword As System.Windows.Forms.TextBox
    Public WithEvents lblEmailError As System.Windows.Forms.Label
    Public WithEvents lblLoginError As System.Windows.Forms.Label
    Friend WithEvents errErrorProvider As System.Windows.Forms.ErrorProvider

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.optNewClient = New System.Windows.Forms.RadioButton()
        Me.optExistingClient = New System.Windows.Forms.RadioButton()
        Me.lblEmail = New System.Windows.Forms.Label()
        Me.txtEmail = New System.Windows.Forms.TextBox()
        Me.lblPassword = New System.Windows.Forms.Label()
        Me.txtPassword = New System.Windows.Forms.TextBox()
        Me.lblEmailError = New System.Windows.Forms.Label()
        Me.lblLoginError = New System.Windows.Forms.Label()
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
        Me.Label1.Text = "Client Details"
        '
        'optNewClient
        '
        Me.optNewClient.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.optNewClient.ForeColor = System.Drawing.Color.Black
        Me.optNewClient.Location = New System.Drawing.Point(24, 40)
        Me.optNewClient.Name = "optNewClient"
        Me.optNewClient.Size = New System.Drawing.Size(400, 20)
        Me.optNewClient.TabIndex = 1
        Me.optNewClient.Text = "I am a new client"
        Me.optNewClient.Checked = True
        '
        'optExistingClient
        '
        Me.optExistingClient.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.optExistingClient.ForeColor = System.Drawing.Color.Black
        Me.optExistingClient.Location = New System.Drawing.Point(24, 64)
        Me.optExistingClient.Name = "optExistingClient"
        Me.optExistingClient.Size = New System.Drawing.Size(400, 20)
        Me.optExistingClient.TabIndex = 2
        Me.optExistingClient.Text = "I am an existing client"
        '
        'lblEmail
        '
        Me.lblEmail.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblEmail.ForeColor = System.Drawing.Color.Black
        Me.lblEmail.Location = New System.Drawing.Point(24, 104)
        Me.lblEmail.Name = "lblEmail"
        Me.lblEmail.Size = New System.Drawing.Size(112, 16)
        Me.lblEmail.TabIndex = 3
        Me.lblEmail.Text = "Email:"
        Me.lblEmail.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtEmail
        '
        Me.txtEmail.Location = New System.Drawing.Point(144, 104)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(200, 20)
        Me.txtEmail.TabIndex = 4
        Me.txtEmail.Text = ""
        '
        'lblPassword
        '
        Me.lblPassword.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblPassword.ForeColor = System.Drawing.Color.Black
        Me.lblPassword.Location = New System.Drawing.Point(24, 128)
        Me.lblPassword.Name = "lblPassword"
        Me.lblPassword.Size = New System.Drawing.Size(112, 16)
        Me.lblPassword.TabIndex = 5
        Me.lblPassword.Text = "Password:"
        Me.lblPassword.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblPassword.Visible = False
        '
        'txtPassword
        '
        Me.txtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPassword.Location = New System.Drawing.Point(144, 128)
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.Size = New System.Drawing.Size(200, 20)
        Me.txtPassword.TabIndex = 6
        Me.txtPassword.Text = ""
        Me.txtPassword.Visible = False
        '
        'lblEmailError
        '
        Me.lblEmailError.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblEmailError.ForeColor = System.Drawing.Color.Black
        Me.lblEmailError.Location = New System.Drawing.Point(24, 168)
        Me.lblEmailError.Name = "lblEmailError"
        Me.lblEmailError.Size = New System.Drawing.Size(424, 32)
        Me.lblEmailError.TabIndex = 7
        Me.lblEmailError.Text = ""
        Me.lblEmailError.ForeColor = System.Drawing.Color.Red
        '
        'lblLoginError
        '
        Me.lblLoginError.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblLoginError.ForeColor = System.Drawing.Color.Black
        Me.lblLoginError.Location = New System.Drawing.Point(24, 208)
        Me.lblLoginError.Name = "lblLoginError"
        Me.lblLoginError.Size = New System.Drawing.Size(424, 32)
        Me.lblLoginError.TabIndex = 8
        Me.lblLoginError.Text = ""
        Me.lblLoginError.ForeColor = System.Drawing.Color.Red
        '
        'errErrorProvider
        '
        Me.errErrorProvider.BlinkStyle = System.Windows.Forms.ErrorBlinkStyle.NeverBlink
        Me.errErrorProvider.ContainerControl = Me
        '
        'ctl04Client
        '
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.optNewClient)
        Me.Controls.Add(Me.optExistingClient)
        Me.Controls.Add(Me.lblEmail)
        Me.Controls.Add(Me.txtEmail)
        Me.Controls.Add(Me.lblPassword)
        Me.Controls.Add(Me.txtPassword)
        Me.Controls.Add(Me.lblEmailError)
        Me.Controls.Add(Me.lblLoginError)
        Me.Name = "ctl04Client"
        Me.Size = New System.Drawing.Size(472, 368)
        Me.ResumeLayout(False)

    End Sub

End Class
