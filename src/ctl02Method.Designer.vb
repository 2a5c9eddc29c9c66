Partial Class ctl02Method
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
    Friend WithEvents lblIntro As System.Windows.Forms.Label
    Friend WithEvents optRegisterBy As System.Windows.Forms.RadioButton
    Friend WithEvents cboRegisterBy As System.Windows.Forms.ComboBox
    Friend WithEvents optRegisterNow As System.Windows.Forms.RadioButton
    Friend WithEvents txtRegKey As System.Windows.Forms.TextBox
    Friend WithEvents optRegisteredAlready As System.Windows.Forms.RadioButton
    Friend WithEvents lblRegisteredAlready As System.Windows.Forms.Label
    Friend WithEvents errErrorProvider As System.Windows.Forms.ErrorProvider

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblIntro = New System.Windows.Forms.Label()
        Me.optRegisterBy = New System.Windows.Forms.RadioButton()
        Me.cboRegisterBy = New System.Windows.Forms.ComboBox()
        Me.optRegisterNow = New System.Windows.Forms.RadioButton()
        Me.txtRegKey = New System.Windows.Forms.TextBox()
        Me.optRegisteredAlready = New System.Windows.Forms.RadioButton()
        Me.lblRegisteredAlready = New System.Windows.Forms.Label()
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
        Me.Label1.Text = "Registration Method"
        '
        'lblIntro
        '
        Me.lblIntro.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblIntro.ForeColor = System.Drawing.Color.Black
        Me.lblIntro.Location = New System.Drawing.Point(8, 32)
        Me.lblIntro.Name = "lblIntro"
        Me.lblIntro.Size = New System.Drawing.Size(456, 32)
        Me.lblIntro.TabIndex = 1
        Me.lblIntro.Text = "Please choose how you would like to register this product."
        '
        'optRegisterBy
        '
        Me.optRegisterBy.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.optRegisterBy.ForeColor = System.Drawing.Color.Black
        Me.optRegisterBy.Location = New System.Drawing.Point(24, 80)
        Me.optRegisterBy.Name = "optRegisterBy"
        Me.optRegisterBy.Size = New System.Drawing.Size(200, 20)
        Me.optRegisterBy.TabIndex = 2
        Me.optRegisterBy.Text = "Register by:"
        Me.optRegisterBy.Checked = True
        '
        'cboRegisterBy
        '
        Me.cboRegisterBy.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboRegisterBy.Location = New System.Drawing.Point(232, 80)
        Me.cboRegisterBy.Name = "cboRegisterBy"
        Me.cboRegisterBy.Size = New System.Drawing.Size(160, 21)
        Me.cboRegisterBy.TabIndex = 3
        Me.cboRegisterBy.Items.AddRange(New Object() {"Web (Recommended)", "Email", "Fax or Post"})
        '
        'optRegisterNow
        '
        Me.optRegisterNow.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.optRegisterNow.ForeColor = System.Drawing.Color.Black
        Me.optRegisterNow.Location = New System.Drawing.Point(24, 128)
        Me.optRegisterNow.Name = "optRegisterNow"
        Me.optRegisterNow.Size = New System.Drawing.Size(200, 20)
        Me.optRegisterNow.TabIndex = 4
        Me.optRegisterNow.Text = "I have an unlock key:"
        '
        'txtRegKey
        '
        Me.txtRegKey.Location = New System.Drawing.Point(232, 128)
        Me.txtRegKey.Name = "txtRegKey"
        Me.txtRegKey.Size = New System.Drawing.Size(200, 20)
        Me.txtRegKey.TabIndex = 5
        Me.txtRegKey.Text = ""
        '
        'optRegisteredAlready
        '
        Me.optRegisteredAlready.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.optRegisteredAlready.ForeColor = System.Drawing.Color.Black
        Me.optRegisteredAlready.Location = New System.Drawing.Point(24, 176)
        Me.optRegisteredAlready.Name = "optRegisteredAlready"
        Me.optRegisteredAlready.Size = New System.Drawing.Size(400, 20)
        Me.optRegisteredAlready.TabIndex = 6
        Me.optRegisteredAlready.Text = "I have already registered this product"
        '
        'lblRegisteredAlready
        '
        Me.lblRegisteredAlready.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblRegisteredAlready.ForeColor = System.Drawing.Color.Black
        Me.lblRegisteredAlready.Location = New System.Drawing.Point(48, 200)
        Me.lblRegisteredAlready.Name = "lblRegisteredAlready"
        Me.lblRegisteredAlready.Size = New System.Drawing.Size(400, 32)
        Me.lblRegisteredAlready.TabIndex = 7
        Me.lblRegisteredAlready.Text = "Log in with your email and password to register this product again on this computer."
        '
        'errErrorProvider
        '
        Me.errErrorProvider.BlinkStyle = System.Windows.Forms.ErrorBlinkStyle.NeverBlink
        Me.errErrorProvider.ContainerControl = Me
        '
        'ctl02Method
        '
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblIntro)
        Me.Controls.Add(Me.optRegisterBy)
        Me.Controls.Add(Me.cboRegisterBy)
        Me.Controls.Add(Me.optRegisterNow)
        Me.Controls.Add(Me.txtRegKey)
        Me.Controls.Add(Me.optRegisteredAlready)
        Me.Controls.Add(Me.lblRegisteredAlready)
        Me.Name = "ctl02Method"
        Me.Size = New System.Drawing.Size(472, 368)
        Me.ResumeLayout(False)

    End Sub

End Class
