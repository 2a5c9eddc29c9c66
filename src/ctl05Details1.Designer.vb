Partial Class ctl05Details1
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
    Friend WithEvents lblFirstName As System.Windows.Forms.Label
    Friend WithEvents txtFirstName As System.Windows.Forms.TextBox
    Friend WithEvents lblLastName As System.Windows.Forms.Label
    Friend WithEvents txtLastName As System.Windows.Forms.TextBox
    Friend WithEvents lblCompanyName As System.Windows.Forms.Label
    Friend WithEvents txtCompanyName As System.Windows.Forms.TextBox
    Friend WithEvents lblPosition As System.Windows.Forms.Label
    Friend WithEvents txtPosition As System.Windows.Forms.TextBox
    Friend WithEvents lblIndustry As System.Windows.Forms.Label
    Friend WithEvents txtIndustry As System.Windows.Forms.TextBox
    Friend WithEvents lblPassword As System.Windows.Forms.Label
    Friend WithEvents txtPassword As System.Windows.Forms.TextBox
    Friend WithEvents lblReEnter As System.Windows.Forms.Label
    Friend WithEvents txtReEnter As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblStreet As System.Windows.Forms.Label
    Friend WithEvents txtStreet As System.Windows.Forms.TextBox
    Friend WithEvents lblSuburb As System.Windows.Forms.Label
    Friend WithEvents txtSuburb As System.Windows.Forms.TextBox
    Friend WithEvents lblState As System.Windows.Forms.Label
    Friend WithEvents txtState As System.Windows.Forms.TextBox
    Friend WithEvents lblPostCode As System.Windows.Forms.Label
    Friend WithEvents txtPostCode As System.Windows.Forms.TextBox
    Friend WithEvents lblCountry As System.Windows.Forms.Label
    Friend WithEvents txtCountry As System.Windows.Forms.TextBox
    Friend WithEvents lblStreet2 As System.Windows.Forms.Label
    Friend WithEvents txtStreet2 As System.Windows.Forms.TextBox
    Friend WithEvents lblSuburb2 As System.Windows.Forms.Label
    Friend WithEvents txtSuburb2 As System.Windows.Forms.TextBox
    Friend WithEvents lblState2 As System.Windows.Forms.Label
    Friend WithEvents txtState2 As System.Windows.Forms.TextBox
    Friend WithEvents lblPostCode2 As System.Windows.Forms.Label
    Friend WithEvents txtPostCode2 As System.Windows.Forms.TextBox
    Friend WithEvents lblCountry2 As System.Windows.Forms.Label
    Friend WithEvents txtCountry2 As System.Windows.Forms.TextBox
    Friend WithEvents errErrorProvider As System.Windows.Forms.ErrorProvider

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblFirstName = New System.Windows.Forms.Label()
        Me.txtFirstName = New System.Windows.Forms.TextBox()
        Me.lblLastName = New System.Windows.Forms.Label()
        Me.txtLastName = New System.Windows.Forms.TextBox()
        Me.lblCompanyName = New System.Windows.Forms.Label()
        Me.txtCompanyName = New System.Windows.Forms.TextBox()
        Me.lblPosition = New System.Windows.Forms.Label()
        Me.txtPosition = New System.Windows.Forms.TextBox()
        Me.lblIndustry = New System.Windows.Forms.Label()
        Me.txtIndustry = New System.Windows.Forms.TextBox()
        Me.lblPassword = New System.Windows.Forms.Label()
        Me.txtPassword = New System.Windows.Forms.TextBox()
        Me.lblReEnter = New System.Windows.Forms.Label()
        Me.txtReEnter = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblStreet = New System.Windows.Forms.Label()
        Me.txtStreet = New System.Windows.Forms.TextBox()
        Me.lblSuburb = New System.Windows.Forms.Label()
        Me.txtSuburb = New System.Windows.Forms.TextBox()
        Me.lblState = New System.Windows.Forms.Label()
        Me.txtState = New System.Windows.Forms.TextBox()
        Me.lblPostCode = New System.Windows.Forms.Label()
        Me.txtPostCode = New System.Windows.Forms.TextBox()
        Me.lblCountry = New System.Windows.Forms.Label()
        Me.txtCountry = New System.Windows.Forms.TextBox()
        Me.lblStreet2 = New System.Windows.Forms.Label()
        Me.txtStreet2 = New System.Windows.Forms.TextBox()
        Me.lblSuburb2 = New System.Windows.Forms.Label()
        Me.txtSuburb2 = New System.Windows.Forms.TextBox()
        Me.lblState2 = New System.Windows.Forms.Label()
        Me.txtState2 = New System.Windows.Forms.TextBox()
        Me.lblPostCode2 = New System.Windows.Forms.Label()
        Me.txtPostCode2 = New System.Windows.Forms.TextBox()
        Me.lblCountry2 = New System.Windows.Forms.Label()
        Me.txtCountry2 = New System.Windows.Forms.TextBox()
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
        Me.Label1.Text = "Your Details"
        '
        'lblFirstName
        '
        Me.lblFirstName.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblFirstName.ForeColor = System.Drawing.Color.Black
        Me.lblFirstName.Location = New System.Drawing.Point(8, 34)
        Me.lblFirstName.Name = "lblFirstName"
        Me.lblFirstName.Size = New System.Drawing.Size(88, 16)
        Me.lblFirstName.TabIndex = 1
        Me.lblFirstName.Text = "First name:"
        Me.lblFirstName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtFirstName
        '
        Me.txtFirstName.Location = New System.Drawing.Point(100, 32)
        Me.txtFirstName.Name = "txtFirstName"
        Me.txtFirstName.Size = New System.Drawing.Size(124, 20)
        Me.txtFirstName.TabIndex = 2
        Me.txtFirstName.Text = ""
        '
        'lblLastName
        '
        Me.lblLastName.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblLastName.ForeColor = System.Drawing.Color.Black
        Me.lblLastName.Location = New System.Drawing.Point(8, 58)
        Me.lblLastName.Name = "lblLastName"
        Me.lblLastName.Size = New System.Drawing.Size(88, 16)
        Me.lblLastName.TabIndex = 3
        Me.lblLastName.Text = "Last name:"
        Me.lblLastName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtLastName
        '
        Me.txtLastName.Location = New System.Drawing.Point(100, 56)
        Me.txtLastName.Name = "txtLastName"
        Me.txtLastName.Size = New System.Drawing.Size(124, 20)
        Me.txtLastName.TabIndex = 4
        Me.txtLastName.Text = ""
        '
        'lblCompanyName
        '
        Me.lblCompanyName.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblCompanyName.ForeColor = System.Drawing.Color.Black
        Me.lblCompanyName.Location = New System.Drawing.Point(8, 82)
        Me.lblCompanyName.Name = "lblCompanyName"
        Me.lblCompanyName.Size = New System.Drawing.Size(88, 16)
        Me.lblCompanyName.TabIndex = 5
        Me.lblCompanyName.Text = "Company:"
        Me.lblCompanyName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCompanyName
        '
        Me.txtCompanyName.Location = New System.Drawing.Point(100, 80)
        Me.txtCompanyName.Name = "txtCompanyName"
        Me.txtCompanyName.Size = New System.Drawing.Size(124, 20)
        Me.txtCompanyName.TabIndex = 6
        Me.txtCompanyName.Text = ""
        '
        'lblPosition
        '
        Me.lblPosition.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblPosition.ForeColor = System.Drawing.Color.Black
        Me.lblPosition.Location = New System.Drawing.Point(8, 106)
        Me.lblPosition.Name = "lblPosition"
        Me.lblPosition.Size = New System.Drawing.Size(88, 16)
        Me.lblPosition.TabIndex = 7
        Me.lblPosition.Text = "Position:"
        Me.lblPosition.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPosition
        '
        Me.txtPosition.Location = New System.Drawing.Point(100, 104)
        Me.txtPosition.Name = "txtPosition"
        Me.txtPosition.Size = New System.Drawing.Size(124, 20)
        Me.txtPosition.TabIndex = 8
        Me.txtPosition.Text = ""
        '
        'lblIndustry
        '
        Me.lblIndustry.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblIndustry.ForeColor = System.Drawing.Color.Black
        Me.lblIndustry.Location = New System.Drawing.Point(8, 130)
        Me.lblIndustry.Name = "lblIndustry"
        Me.lblIndustry.Size = New System.Drawing.Size(88, 16)
        Me.lblIndustry.TabIndex = 9
        Me.lblIndustry.Text = "Industry:"
        Me.lblIndustry.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtIndustry
        '
        Me.txtIndustry.Location = New System.Drawing.Point(100, 128)
        Me.txtIndustry.Name = "txtIndustry"
        Me.txtIndustry.Size = New System.Drawing.Size(124, 20)
        Me.txtIndustry.TabIndex = 10
        Me.txtIndustry.Text = ""
        '
        'lblPassword
        '
        Me.lblPassword.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblPassword.ForeColor = System.Drawing.Color.Black
        Me.lblPassword.Location = New System.Drawing.Point(8, 154)
        Me.lblPassword.Name = "lblPassword"
        Me.lblPassword.Size = New System.Drawing.Size(88, 16)
        Me.lblPassword.TabIndex = 11
        Me.lblPassword.Text = "Password:"
        Me.lblPassword.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPassword
        '
        Me.txtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPassword.Location = New System.Drawing.Point(100, 152)
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.Size = New System.Drawing.Size(124, 20)
        Me.txtPassword.TabIndex = 12
        Me.txtPassword.Text = ""
        '
        'lblReEnter
        '
        Me.lblReEnter.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblReEnter.ForeColor = System.Drawing.Color.Black
        Me.lblReEnter.Location = New System.Drawing.Point(8, 178)
        Me.lblReEnter.Name = "lblReEnter"
        Me.lblReEnter.Size = New System.Drawing.Size(88, 16)
        Me.lblReEnter.TabIndex = 13
        Me.lblReEnter.Text = "Re-enter:"
        Me.lblReEnter.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtReEnter
        '
        Me.txtReEnter.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtReEnter.Location = New System.Drawing.Point(100, 176)
        Me.txtReEnter.Name = "txtReEnter"
        Me.txtReEnter.Size = New System.Drawing.Size(124, 20)
        Me.txtReEnter.TabIndex = 14
        Me.txtReEnter.Text = ""
        '
        'Label2
        '
        Me.Label2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(8, 208)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(224, 16)
        Me.Label2.TabIndex = 15
        Me.Label2.Text = "Business Address"
        '
        'Label3
        '
        Me.Label3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(236, 208)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(228, 16)
        Me.Label3.TabIndex = 16
        Me.Label3.Text = "Postal Address"
        '
        'lblStreet
        '
        Me.lblStreet.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblStreet.ForeColor = System.Drawing.Color.Black
        Me.lblStreet.Location = New System.Drawing.Point(8, 234)
        Me.lblStreet.Name = "lblStreet"
        Me.lblStreet.Size = New System.Drawing.Size(88, 16)
        Me.lblStreet.TabIndex = 17
        Me.lblStreet.Text = "Street:"
        Me.lblStreet.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtStreet
        '
        Me.txtStreet.Location = New System.Drawing.Point(100, 232)
        Me.txtStreet.Name = "txtStreet"
        Me.txtStreet.Size = New System.Drawing.Size(124, 20)
        Me.txtStreet.TabIndex = 18
        Me.txtStreet.Text = ""
        '
        'lblSuburb
        '
        Me.lblSuburb.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblSuburb.ForeColor = System.Drawing.Color.Black
        Me.lblSuburb.Location = New System.Drawing.Point(8, 258)
        Me.lblSuburb.Name = "lblSuburb"
        Me.lblSuburb.Size = New System.Drawing.Size(88, 16)
        Me.lblSuburb.TabIndex = 19
        Me.lblSuburb.Text = "Suburb:"
        Me.lblSuburb.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtSuburb
        '
        Me.txtSuburb.Location = New System.Drawing.Point(100, 256)
        Me.txtSuburb.Name = "txtSuburb"
        Me.txtSuburb.Size = New System.Drawing.Size(124, 20)
        Me.txtSuburb.TabIndex = 20
        Me.txtSuburb.Text = ""
        '
        'lblState
        '
        Me.lblState.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblState.ForeColor = System.Drawing.Color.Black
        Me.lblState.Location = New System.Drawing.Point(8, 282)
        Me.lblState.Name = "lblState"
        Me.lblState.Size = New System.Drawing.Size(88, 16)
        Me.lblState.TabIndex = 21
        Me.lblState.Text = "State:"
        Me.lblState.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtState
        '
        Me.txtState.Location = New System.Drawing.Point(100, 280)
        Me.txtState.Name = "txtState"
        Me.txtState.Size = New System.Drawing.Size(124, 20)
        Me.txtState.TabIndex = 22
        Me.txtState.Text = ""
        '
        'lblPostCode
        '
        Me.lblPostCode.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblPostCode.ForeColor = System.Drawing.Color.Black
        Me.lblPostCode.Location = New System.Drawing.Point(8, 306)
        Me.lblPostCode.Name = "lblPostCode"
        Me.lblPostCode.Size = New System.Drawing.Size(88, 16)
        Me.lblPostCode.TabIndex = 23
        Me.lblPostCode.Text = "Post code:"
        Me.lblPostCode.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPostCode
        '
        Me.txtPostCode.Location = New System.Drawing.Point(100, 304)
        Me.txtPostCode.Name = "txtPostCode"
        Me.txtPostCode.Size = New System.Drawing.Size(124, 20)
        Me.txtPostCode.TabIndex = 24
        Me.txtPostCode.Text = ""
        '
        'lblCountry
        '
        Me.lblCountry.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblCountry.ForeColor = System.Drawing.Color.Black
        Me.lblCountry.Location = New System.Drawing.Point(8, 330)
        Me.lblCountry.Name = "lblCountry"
        Me.lblCountry.Size = New System.Drawing.Size(88, 16)
        Me.lblCountry.TabIndex = 25
        Me.lblCountry.Text = "Country:"
        Me.lblCountry.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCountry
        '
        Me.txtCountry.Location = New System.Drawing.Point(100, 328)
        Me.txtCountry.Name = "txtCountry"
        Me.txtCountry.Size = New System.Drawing.Size(124, 20)
        Me.txtCountry.TabIndex = 26
        Me.txtCountry.Text = ""
        '
        'lblStreet2
        '
        Me.lblStreet2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblStreet2.ForeColor = System.Drawing.Color.Black
        Me.lblStreet2.Location = New System.Drawing.Point(236, 234)
        Me.lblStreet2.Name = "lblStreet2"
        Me.lblStreet2.Size = New System.Drawing.Size(80, 16)
        Me.lblStreet2.TabIndex = 27
        Me.lblStreet2.Text = "Street:"
        Me.lblStreet2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtStreet2
        '
        Me.txtStreet2.Location = New System.Drawing.Point(320, 232)
        Me.txtStreet2.Name = "txtStreet2"
        Me.txtStreet2.Size = New System.Drawing.Size(140, 20)
        Me.txtStreet2.TabIndex = 28
        Me.txtStreet2.Text = ""
        '
        'lblSuburb2
        '
        Me.lblSuburb2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblSuburb2.ForeColor = System.Drawing.Color.Black
        Me.lblSuburb2.Location = New System.Drawing.Point(236, 258)
        Me.lblSuburb2.Name = "lblSuburb2"
        Me.lblSuburb2.Size = New System.Drawing.Size(80, 16)
        Me.lblSuburb2.TabIndex = 29
        Me.lblSuburb2.Text = "Suburb:"
        Me.lblSuburb2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtSuburb2
        '
        Me.txtSuburb2.Location = New System.Drawing.Point(320, 256)
        Me.txtSuburb2.Name = "txtSuburb2"
        Me.txtSuburb2.Size = New System.Drawing.Size(140, 20)
        Me.txtSuburb2.TabIndex = 30
        Me.txtSuburb2.Text = ""
        '
        'lblState2
        '
        Me.lblState2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblState2.ForeColor = System.Drawing.Color.Black
        Me.lblState2.Location = New System.Drawing.Point(236, 282)
        Me.lblState2.Name = "lblState2"
        Me.lblState2.Size = New System.Drawing.Size(80, 16)
        Me.lblState2.TabIndex = 31
        Me.lblState2.Text = "State:"
        Me.lblState2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtState2
        '
        Me.txtState2.Location = New System.Drawing.Point(320, 280)
        Me.txtState2.Name = "txtState2"
        Me.txtState2.Size = New System.Drawing.Size(140, 20)
        Me.txtState2.TabIndex = 32
        Me.txtState2.Text = ""
        '
        'lblPostCode2
        '
        Me.lblPostCode2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblPostCode2.ForeColor = System.Drawing.Color.Black
        Me.lblPostCode2.Location = New System.Drawing.Point(236, 306)
        Me.lblPostCode2.Name = "lblPostCode2"
        Me.lblPostCode2.Size = New System.Drawing.Size(80, 16)
        Me.lblPostCode2.TabIndex = 33
        Me.lblPostCode2.Text = "Post code:"
        Me.lblPostCode2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPostCode2
        '
        Me.txtPostCode2.Location = New System.Drawing.Point(320, 304)
        Me.txtPostCode2.Name = "txtPostCode2"
        Me.txtPostCode2.Size = New System.Drawing.Size(140, 20)
        Me.txtPostCode2.TabIndex = 34
        Me.txtPostCode2.Text = ""
        '
        'lblCountry2
        '
        Me.lblCountry2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblCountry2.ForeColor = System.Drawing.Color.Black
        Me.lblCountry2.Location = New System.Drawing.Point(236, 330)
        Me.lblCountry2.Name = "lblCountry2"
        Me.lblCountry2.Size = New System.Drawing.Size(80, 16)
        Me.lblCountry2.TabIndex = 35
        Me.lblCountry2.Text = "Country:"
        Me.lblCountry2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCountry2
        '
        Me.txtCountry2.Location = New System.Drawing.Point(320, 328)
        Me.txtCountry2.Name = "txtCountry2"
        Me.txtCountry2.Size = New System.Drawing.Size(140, 20)
        Me.txtCountry2.TabIndex = 36
        Me.txtCountry2.Text = ""
        '
        'errErrorProvider
        '
        Me.errErrorProvider.BlinkStyle = System.Windows.Forms.ErrorBlinkStyle.NeverBlink
        Me.errErrorProvider.ContainerControl = Me
        '
        'ctl05Details1
        '
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblFirstName)
        Me.Controls.Add(Me.txtFirstName)
        Me.Controls.Add(Me.lblLastName)
        Me.Controls.Add(Me.txtLastName)
        Me.Controls.Add(Me.lblCompanyName)
        Me.Controls.Add(Me.txtCompanyName)
        Me.Controls.Add(Me.lblPosition)
        Me.Controls.Add(Me.txtPosition)
        Me.Controls.Add(Me.lblIndustry)
        Me.Controls.Add(Me.txtIndustry)
        Me.Controls.Add(Me.lblPassword)
        Me.Controls.Add(Me.txtPassword)
        Me.Controls.Add(Me.lblReEnter)
        Me.Controls.Add(Me.txtReEnter)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lblStreet)
        Me.Controls.Add(Me.txtStreet)
        Me.Controls.Add(Me.lblSuburb)
        Me.Controls.Add(Me.txtSuburb)
        Me.Controls.Add(Me.lblState)
        Me.Controls.Add(Me.txtState)
        Me.Controls.Add(Me.lblPostCode)
        Me.Controls.Add(Me.txtPostCode)
        Me.Controls.Add(Me.lblCountry)
        Me.Controls.Add(Me.txtCountry)
        Me.Controls.Add(Me.lblStreet2)
        Me.Controls.Add(Me.txtStreet2)
        Me.Controls.Add(Me.lblSuburb2)
        Me.Controls.Add(Me.txtSuburb2)
        Me.Controls.Add(Me.lblState2)
        Me.Controls.Add(Me.txtState2)
        Me.Controls.Add(Me.lblPostCode2)
        Me.Controls.Add(Me.txtPostCode2)
        Me.Controls.Add(Me.lblCountry2)
        Me.Controls.Add(Me.txtCountry2)
        Me.Name = "ctl05Details1"
        Me.Size = New System.Drawing.Size(472, 368)
        Me.ResumeLayout(False)

    End Sub

End Class
