Partial Class ctl01About
    Inherits System.Windows.Forms.UserControl

    'ctl01About overrides dispose to clean up the component list.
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
    Friend WithEvents lblFunctionality As System.Windows.Forms.Label
    Friend WithEvents lblRegistration As System.Windows.Forms.Label
    Friend WithEvents lblNote As System.Windows.Forms.Label
    Friend WithEvents lblNote2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents linkCYVETO As System.Windows.Forms.LinkLabel
    Friend WithEvents lblRegisteredTo As System.Windows.Forms.Label
    Friend WithEvents lblFax As System.Windows.Forms.Label
    Friend WithEvents lblPhone As System.Windows.Forms.Label
    Friend WithEvents lblFaxTitle As System.Windows.Forms.Label
    Friend WithEvents lblPhoneTitle As System.Windows.Forms.Label
    Friend WithEvents lnkDocumentation As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkCYVETOProducts As System.Windows.Forms.LinkLabel
    Friend WithEvents lblRegisteredToTitle As System.Windows.Forms.Label
    Friend WithEvents pnlAbout As System.Windows.Forms.Panel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(ctl01About))
        Me.lblFunctionality = New System.Windows.Forms.Label
        Me.lblRegistration = New System.Windows.Forms.Label
        Me.lblNote = New System.Windows.Forms.Label
        Me.lblNote2 = New System.Windows.Forms.Label
        Me.pnlAbout = New System.Windows.Forms.Panel
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.lnkCYVETOProducts = New System.Windows.Forms.LinkLabel
        Me.lnkDocumentation = New System.Windows.Forms.LinkLabel
        Me.lblRegisteredTo = New System.Windows.Forms.Label
        Me.lblRegisteredToTitle = New System.Windows.Forms.Label
        Me.lblFax = New System.Windows.Forms.Label
        Me.lblPhone = New System.Windows.Forms.Label
        Me.linkCYVETO = New System.Windows.Forms.LinkLabel
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.lblFaxTitle = New System.Windows.Forms.Label
        Me.lblPhoneTitle = New System.Windows.Forms.Label
        Me.pnlAbout.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblFunctionality
        '
        Me.lblFunctionality.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblFunctionality.ForeColor = System.Drawing.Color.Black
        Me.lblFunctionality.Location = New System.Drawing.Point(24, 40)
        Me.lblFunctionality.Name = "lblFunctionality"
        Me.lblFunctionality.Size = New System.Drawing.Size(424, 168)
        Me.lblFunctionality.TabIndex = 1
        '
        'lblRegistration
        '
        Me.lblRegistration.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblRegistration.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRegistration.ForeColor = System.Drawing.Color.Black
        Me.lblRegistration.Location = New System.Drawing.Point(24, 8)
        Me.lblRegistration.Name = "lblRegistration"
        Me.lblRegistration.Size = New System.Drawing.Size(424, 23)
        Me.lblRegistration.TabIndex = 0
        '
        'lblNote
        '
        Me.lblNote.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblNote.ForeColor = System.Drawing.Color.Black
        Me.lblNote.Location = New System.Drawing.Point(24, 120)
        Me.lblNote.Name = "lblNote"
        Me.lblNote.Size = New System.Drawing.Size(424, 48)
        Me.lblNote.TabIndex = 2
        '
        'lblNote2
        '
        Me.lblNote2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblNote2.ForeColor = System.Drawing.Color.Black
        Me.lblNote2.Location = New System.Drawing.Point(24, 176)
        Me.lblNote2.Name = "lblNote2"
        Me.lblNote2.Size = New System.Drawing.Size(424, 32)
        Me.lblNote2.TabIndex = 3
        '
        'pnlAbout
        '
        Me.pnlAbout.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlAbout.Controls.Add(Me.PictureBox1)
        Me.pnlAbout.Controls.Add(Me.lnkCYVETOProducts)
        Me.pnlAbout.Controls.Add(Me.lnkDocumentation)
        Me.pnlAbout.Controls.Add(Me.lblRegisteredTo)
        Me.pnlAbout.Controls.Add(Me.lblRegisteredToTitle)
        Me.pnlAbout.Controls.Add(Me.lblFax)
        Me.pnlAbout.Controls.Add(Me.lblPhone)
        Me.pnlAbout.Controls.Add(Me.linkCYVETO)
        Me.pnlAbout.Controls.Add(Me.Label4)
        Me.pnlAbout.Controls.Add(Me.Label3)
        Me.pnlAbout.Controls.Add(Me.lblFaxTitle)
        Me.pnlAbout.Controls.Add(Me.lblPhoneTitle)
        Me.pnlAbout.Location = New System.Drawing.Point(16, 216)
        Me.pnlAbout.Name = "pnlAbout"
        Me.pnlAbout.Size = New System.Drawing.Size(432, 136)
        Me.pnlAbout.TabIndex = 4
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(8, 40)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(72, 64)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 11
        Me.PictureBox1.TabStop = False
        '
        'lnkCYVETOProducts
        '
        Me.lnkCYVETOProducts.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lnkCYVETOProducts.ForeColor = System.Drawing.Color.Black
        Me.lnkCYVETOProducts.Location = New System.Drawing.Point(96, 64)
        Me.lnkCYVETOProducts.Name = "lnkCYVETOProducts"
        Me.lnkCYVETOProducts.Size = New System.Drawing.Size(168, 16)
        Me.lnkCYVETOProducts.TabIndex = 4
        '
        'lnkDocumentation
        '
        Me.lnkDocumentation.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lnkDocumentation.ForeColor = System.Drawing.Color.Black
        Me.lnkDocumentation.Location = New System.Drawing.Point(96, 40)
        Me.lnkDocumentation.Name = "lnkDocumentation"
        Me.lnkDocumentation.Size = New System.Drawing.Size(168, 16)
        Me.lnkDocumentation.TabIndex = 2
        '
        'lblRegisteredTo
        '
        Me.lblRegisteredTo.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblRegisteredTo.ForeColor = System.Drawing.Color.Black
        Me.lblRegisteredTo.Location = New System.Drawing.Point(128, 8)
        Me.lblRegisteredTo.Name = "lblRegisteredTo"
        Me.lblRegisteredTo.Size = New System.Drawing.Size(296, 16)
        Me.lblRegisteredTo.TabIndex = 1
        Me.lblRegisteredTo.Text = "[Unregistered]"
        Me.lblRegisteredTo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblRegisteredToTitle
        '
        Me.lblRegisteredToTitle.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblRegisteredToTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRegisteredToTitle.ForeColor = System.Drawing.Color.Black
        Me.lblRegisteredToTitle.Location = New System.Drawing.Point(16, 8)
        Me.lblRegisteredToTitle.Name = "lblRegisteredToTitle"
        Me.lblRegisteredToTitle.Size = New System.Drawing.Size(104, 16)
        Me.lblRegisteredToTitle.TabIndex = 0
        Me.lblRegisteredToTitle.Text = "Registered To:"
        '
        'lblFax
        '
        Me.lblFax.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblFax.ForeColor = System.Drawing.Color.Black
        Me.lblFax.Location = New System.Drawing.Point(152, 104)
        Me.lblFax.Name = "lblFax"
        Me.lblFax.Size = New System.Drawing.Size(120, 16)
        Me.lblFax.TabIndex = 9
        Me.lblFax.Text = "+61 2 5550 0101"
        Me.lblFax.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblPhone
        '
        Me.lblPhone.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblPhone.ForeColor = System.Drawing.Color.Black
        Me.lblPhone.Location = New System.Drawing.Point(152, 88)
        Me.lblPhone.Name = "lblPhone"
        Me.lblPhone.Size = New System.Drawing.Size(120, 16)
        Me.lblPhone.TabIndex = 7
        Me.lblPhone.Text = "+61 2 5550 0100"
        Me.lblPhone.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'linkCYVETO
        '
        Me.linkCYVETO.Location = New System.Drawing.Point(296, 72)
        Me.linkCYVETO.Name = "linkCYVETO"
        Me.linkCYVETO.Size = New System.Drawing.Size(120, 16)
        Me.linkCYVETO.TabIndex = 5
        Me.linkCYVETO.TabStop = True
        Me.linkCYVETO.Text = "www.vendor.example"
        Me.linkCYVETO.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label4
        '
        Me.Label4.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(280, 96)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(144, 32)
        Me.Label4.TabIndex = 10
        Me.Label4.Text = "Copyright © 2002" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "All Rights Reserved"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(280, 40)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(152, 32)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Database Development" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Internet Solutions"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblFaxTitle
        '
        Me.lblFaxTitle.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblFaxTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFaxTitle.ForeColor = System.Drawing.Color.Black
        Me.lblFaxTitle.Location = New System.Drawing.Point(96, 104)
        Me.lblFaxTitle.Name = "lblFaxTitle"
        Me.lblFaxTitle.Size = New System.Drawing.Size(32, 16)
        Me.lblFaxTitle.TabIndex = 8
        Me.lblFaxTitle.Text = "Fax:"
        '
        'lblPhoneTitle
        '
        Me.lblPhoneTitle.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblPhoneTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPhoneTitle.ForeColor = System.Drawing.Color.Black
        Me.lblPhoneTitle.Location = New System.Drawing.Point(96, 88)
        Me.lblPhoneTitle.Name = "lblPhoneTitle"
        Me.lblPhoneTitle.Size = New System.Drawing.Size(48, 16)
        Me.lblPhoneTitle.TabIndex = 6
        Me.lblPhoneTitle.Text = "Phone:"
        '
        'ctl01About
        '
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.pnlAbout)
        Me.Controls.Add(Me.lblRegistration)
        Me.Controls.Add(Me.lblNote)
        Me.Controls.Add(Me.lblNote2)
        Me.Controls.Add(Me.lblFunctionality)
        Me.Name = "ctl01About"
        Me.Size = New System.Drawing.Size(472, 368)
        Me.pnlAbout.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
