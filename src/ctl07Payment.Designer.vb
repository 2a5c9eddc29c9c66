Option Strict Off
Option Explicit On

Partial Class ctl07Payment
#Region "Windows Form Designer generated code "
    'UserControl overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Friend WithEvents pnlCreditCard As System.Windows.Forms.Panel
    Friend WithEvents TxtCardName As System.Windows.Forms.TextBox
    Friend WithEvents txtCardNo As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtExpiryDate As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cboPaymentType As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtAusChequeDetails As System.Windows.Forms.TextBox
    Friend WithEvents txtAusdirectDetails As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents errErrorProvider As System.Windows.Forms.ErrorProvider
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtComments As System.Windows.Forms.TextBox
    Friend WithEvents lblProductPrice As System.Windows.Forms.Label


    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.pnlCreditCard = New System.Windows.Forms.Panel()
        Me.TxtCardName = New System.Windows.Forms.TextBox()
        Me.txtCardNo = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtExpiryDate = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.cboPaymentType = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtAusChequeDetails = New System.Windows.Forms.TextBox()
        Me.txtAusdirectDetails = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.errErrorProvider = New System.Windows.Forms.ErrorProvider()
        Me.lblProductPrice = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtComments = New System.Windows.Forms.TextBox()
        Me.pnlCreditCard.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlCreditCard
        '
        Me.pnlCreditCard.Controls.Add(Me.TxtCardName)
        Me.pnlCreditCard.Controls.Add(Me.txtCardNo)
        Me.pnlCreditCard.Controls.Add(Me.Label8)
        Me.pnlCreditCard.Controls.Add(Me.txtExpiryDate)
        Me.pnlCreditCard.Controls.Add(Me.Label6)
        Me.pnlCreditCard.Controls.Add(Me.Label7)
        Me.pnlCreditCard.Location = New System.Drawing.Point(32, 120)
        Me.pnlCreditCard.Name = "pnlCreditCard"
        Me.pnlCreditCard.Size = New System.Drawing.Size(344, 88)
        Me.pnlCreditCard.TabIndex = 50
        '
        'TxtCardName
        '
        Me.TxtCardName.Location = New System.Drawing.Point(136, 8)
        Me.TxtCardName.Name = "TxtCardName"
        Me.TxtCardName.Size = New System.Drawing.Size(160, 20)
        Me.TxtCardName.TabIndex = 4
        Me.TxtCardName.Text = ""
        '
        'txtCardNo
        '
        Me.txtCardNo.Location = New System.Drawing.Point(136, 32)
        Me.txtCardNo.Name = "txtCardNo"
        Me.txtCardNo.Size = New System.Drawing.Size(160, 20)
        Me.txtCardNo.TabIndex = 5
        Me.txtCardNo.Text = ""
        '
        'Label8
        '
        Me.Label8.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(8, 58)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(120, 16)
        Me.Label8.TabIndex = 3
        Me.Label8.Text = "Expiry Date (MM/YY):  "
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtExpiryDate
        '
        Me.txtExpiryDate.Location = New System.Drawing.Point(136, 56)
        Me.txtExpiryDate.MaxLength = 5
        Me.txtExpiryDate.Name = "txtExpiryDate"
        Me.txtExpiryDate.Size = New System.Drawing.Size(80, 20)
        Me.txtExpiryDate.TabIndex = 6
        Me.txtExpiryDate.Text = ""
        '
        'Label6
        '
        Me.Label6.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(32, 10)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(96, 16)
        Me.Label6.TabIndex = 1
        Me.Label6.Text = "Card Name: "
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(32, 34)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(96, 16)
        Me.Label7.TabIndex = 2
        Me.Label7.Text = "Card Number: "
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboPaymentType
        '
        Me.cboPaymentType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPaymentType.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboPaymentType.Location = New System.Drawing.Point(168, 80)
        Me.cboPaymentType.Name = "cboPaymentType"
        Me.cboPaymentType.Size = New System.Drawing.Size(200, 23)
        Me.cboPaymentType.TabIndex = 49
        '
        'Label3
        '
        Me.Label3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(24, 80)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(128, 16)
        Me.Label3.TabIndex = 48
        Me.Label3.Text = "I would like to pay by:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtAusChequeDetails
        '
        Me.txtAusChequeDetails.AcceptsReturn = True
        Me.txtAusChequeDetails.AcceptsTab = True
        Me.txtAusChequeDetails.BackColor = System.Drawing.Color.White
        Me.txtAusChequeDetails.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtAusChequeDetails.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAusChequeDetails.ForeColor = System.Drawing.Color.Black
        Me.txtAusChequeDetails.Location = New System.Drawing.Point(32, 120)
        Me.txtAusChequeDetails.Multiline = True
        Me.txtAusChequeDetails.Name = "txtAusChequeDetails"
        Me.txtAusChequeDetails.ReadOnly = True
        Me.txtAusChequeDetails.Size = New System.Drawing.Size(344, 88)
        Me.txtAusChequeDetails.TabIndex = 52
        Me.txtAusChequeDetails.Text = "Example Vendor Pty Limited " & Chr(13) & Chr(10) & "Example Court Suite 1 " & Chr(13) & Chr(10) & "1 - 3 Example Street " & Chr(13) & Chr(10) & "Exampletown NSW 2000 " & Chr(13) & Chr(10) & "AUSTRALIA"
        '
        'txtAusdirectDetails
        '
        Me.txtAusdirectDetails.AcceptsReturn = True
        Me.txtAusdirectDetails.AcceptsTab = True
        Me.txtAusdirectDetails.BackColor = System.Drawing.Color.White
        Me.txtAusdirectDetails.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtAusdirectDetails.ForeColor = System.Drawing.Color.Black
        Me.txtAusdirectDetails.Location = New System.Drawing.Point(32, 136)
        Me.txtAusdirectDetails.Multiline = True
        Me.txtAusdirectDetails.Name = "txtAusdirectDetails"
        Me.txtAusdirectDetails.ReadOnly = True
        Me.txtAusdirectDetails.Size = New System.Drawing.Size(384, 112)
        Me.txtAusdirectDetails.TabIndex = 51
        Me.txtAusdirectDetails.Text = "Account Name: Example Vendor Pty Limited" & Chr(13) & Chr(10) & "Bank Name: Example Bank " & Chr(13) & Chr(10) & "Branch: 1 Example Street, Exampletown, NSW, Australia" & Chr(13) & Chr(10) & "BSB Number: 000 000" & Chr(13) & Chr(10) & "Account Number:" & _
            " 0000 00000" & Chr(13) & Chr(10) & Chr(13) & Chr(10) & "Please email info@vendor.example to notify any EFT"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.White
        Me.Label1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(8, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(224, 16)
        Me.Label1.TabIndex = 71
        Me.Label1.Text = "Payment Details"
        '
        'errErrorProvider
        '
        Me.errErrorProvider.BlinkStyle = System.Windows.Forms.ErrorBlinkStyle.NeverBlink
        Me.errErrorProvider.ContainerControl = Me
        '
        'lblProductPrice
        '
        Me.lblProductPrice.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblProductPrice.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProductPrice.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.lblProductPrice.Location = New System.Drawing.Point(8, 40)
        Me.lblProductPrice.Name = "lblProductPrice"
        Me.lblProductPrice.Size = New System.Drawing.Size(440, 32)
        Me.lblProductPrice.TabIndex = 72
        Me.lblProductPrice.Text = "You are about to purchase ""CYVETO Upsizing Pro 2002"" for $45.00 AUD inc GST"
        Me.lblProductPrice.Visible = False
        '
        'Label11
        '
        Me.Label11.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Location = New System.Drawing.Point(32, 256)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(200, 16)
        Me.Label11.TabIndex = 73
        Me.Label11.Text = "Question and Comments please:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtComments
        '
        Me.txtComments.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtComments.Location = New System.Drawing.Point(32, 272)
        Me.txtComments.Multiline = True
        Me.txtComments.Name = "txtComments"
        Me.txtComments.Size = New System.Drawing.Size(344, 64)
        Me.txtComments.TabIndex = 74
        Me.txtComments.Text = ""
        '
        'ctl07Payment
        '
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.txtComments)
        Me.Controls.Add(Me.lblProductPrice)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cboPaymentType)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.pnlCreditCard)
        Me.Controls.Add(Me.txtAusChequeDetails)
        Me.Controls.Add(Me.txtAusdirectDetails)
        Me.Name = "ctl07Payment"
        Me.Size = New System.Drawing.Size(456, 360)
        Me.pnlCreditCard.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region
End Class
