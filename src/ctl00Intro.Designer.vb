Partial Class ctl00Intro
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(ctl00Intro))
        Me.lblRemaining = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.lblWelcome = New System.Windows.Forms.Label
        Me.ctlRegister1 = New System.Windows.Forms.PictureBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.ctlRegister2 = New System.Windows.Forms.Label
        Me.ctlRegister3 = New System.Windows.Forms.Label
        Me.ctlEval3 = New System.Windows.Forms.Label
        Me.ctlEval2 = New System.Windows.Forms.Label
        Me.ctlEval1 = New System.Windows.Forms.PictureBox
        Me.pnlEval = New System.Windows.Forms.Panel
        Me.pnlRegister = New System.Windows.Forms.Panel
        Me.pnlQuit = New System.Windows.Forms.Panel
        Me.ctlQuit3 = New System.Windows.Forms.Label
        Me.ctlQuit2 = New System.Windows.Forms.Label
        Me.ctlQuit1 = New System.Windows.Forms.PictureBox
        Me.pnlEval.SuspendLayout()
        Me.pnlRegister.SuspendLayout()
        Me.pnlQuit.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblRemaining
        '
        Me.lblRemaining.BackColor = System.Drawing.Color.White
        Me.lblRemaining.Font = New System.Drawing.Font("Franklin Gothic Medium", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRemaining.ForeColor = System.Drawing.Color.Black
        Me.lblRemaining.Location = New System.Drawing.Point(64, 16)
        Me.lblRemaining.Name = "lblRemaining"
        Me.lblRemaining.Size = New System.Drawing.Size(408, 32)
        Me.lblRemaining.TabIndex = 6
        Me.lblRemaining.Text = "xx uses remaining"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(8, 8)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(440, 56)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 7
        Me.PictureBox1.TabStop = False
        '
        'lblWelcome
        '
        Me.lblWelcome.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWelcome.ForeColor = System.Drawing.Color.Black
        Me.lblWelcome.Location = New System.Drawing.Point(16, 72)
        Me.lblWelcome.Name = "lblWelcome"
        Me.lblWelcome.Size = New System.Drawing.Size(392, 40)
        Me.lblWelcome.TabIndex = 8
        Me.lblWelcome.Text = "Thank you for using xxxxx. Unfortunately, this is not a free product."
        '
        'ctlRegister1
        '
        Me.ctlRegister1.Image = CType(resources.GetObject("ctlRegister1.Image"), System.Drawing.Image)
        Me.ctlRegister1.Location = New System.Drawing.Point(56, 8)
        Me.ctlRegister1.Name = "ctlRegister1"
        Me.ctlRegister1.Size = New System.Drawing.Size(16, 16)
        Me.ctlRegister1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.ctlRegister1.TabIndex = 9
        Me.ctlRegister1.TabStop = False
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(24, 120)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(296, 23)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "Please select an option to continue:"
        '
        'ctlRegister2
        '
        Me.ctlRegister2.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ctlRegister2.ForeColor = System.Drawing.Color.Black
        Me.ctlRegister2.Location = New System.Drawing.Point(80, 8)
        Me.ctlRegister2.Name = "ctlRegister2"
        Me.ctlRegister2.Size = New System.Drawing.Size(136, 16)
        Me.ctlRegister2.TabIndex = 11
        Me.ctlRegister2.Text = "Register now"
        '
        'ctlRegister3
        '
        Me.ctlRegister3.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ctlRegister3.ForeColor = System.Drawing.Color.Black
        Me.ctlRegister3.Location = New System.Drawing.Point(80, 32)
        Me.ctlRegister3.Name = "ctlRegister3"
        Me.ctlRegister3.Size = New System.Drawing.Size(288, 24)
        Me.ctlRegister3.TabIndex = 12
        Me.ctlRegister3.Text = "Registration is fast and secure."
        '
        'ctlEval3
        '
        Me.ctlEval3.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ctlEval3.ForeColor = System.Drawing.Color.Black
        Me.ctlEval3.Location = New System.Drawing.Point(80, 32)
        Me.ctlEval3.Name = "ctlEval3"
        Me.ctlEval3.Size = New System.Drawing.Size(320, 48)
        Me.ctlEval3.TabIndex = 12
        Me.ctlEval3.Text = "If you have not yet decided whether to purchase our product, you may continue yo" & _
        "ur review by choosing this option."
        '
        'ctlEval2
        '
        Me.ctlEval2.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ctlEval2.ForeColor = System.Drawing.Color.Black
        Me.ctlEval2.Location = New System.Drawing.Point(80, 8)
        Me.ctlEval2.Name = "ctlEval2"
        Me.ctlEval2.Size = New System.Drawing.Size(176, 16)
        Me.ctlEval2.TabIndex = 11
        Me.ctlEval2.Text = "Continue evaluation"
        '
        'ctlEval1
        '
        Me.ctlEval1.Image = CType(resources.GetObject("ctlEval1.Image"), System.Drawing.Image)
        Me.ctlEval1.Location = New System.Drawing.Point(56, 8)
        Me.ctlEval1.Name = "ctlEval1"
        Me.ctlEval1.Size = New System.Drawing.Size(16, 16)
        Me.ctlEval1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.ctlEval1.TabIndex = 9
        Me.ctlEval1.TabStop = False
        '
        'pnlEval
        '
        Me.pnlEval.BackColor = System.Drawing.Color.WhiteSmoke
        Me.pnlEval.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlEval.Controls.Add(Me.ctlEval3)
        Me.pnlEval.Controls.Add(Me.ctlEval1)
        Me.pnlEval.Controls.Add(Me.ctlEval2)
        Me.pnlEval.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pnlEval.Location = New System.Drawing.Point(8, 216)
        Me.pnlEval.Name = "pnlEval"
        Me.pnlEval.Size = New System.Drawing.Size(440, 88)
        Me.pnlEval.TabIndex = 13
        '
        'pnlRegister
        '
        Me.pnlRegister.BackColor = System.Drawing.Color.WhiteSmoke
        Me.pnlRegister.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlRegister.Controls.Add(Me.ctlRegister3)
        Me.pnlRegister.Controls.Add(Me.ctlRegister2)
        Me.pnlRegister.Controls.Add(Me.ctlRegister1)
        Me.pnlRegister.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pnlRegister.Location = New System.Drawing.Point(8, 144)
        Me.pnlRegister.Name = "pnlRegister"
        Me.pnlRegister.Size = New System.Drawing.Size(440, 64)
        Me.pnlRegister.TabIndex = 14
        '
        'pnlQuit
        '
        Me.pnlQuit.BackColor = System.Drawing.Color.WhiteSmoke
        Me.pnlQuit.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlQuit.Controls.Add(Me.ctlQuit3)
        Me.pnlQuit.Controls.Add(Me.ctlQuit2)
        Me.pnlQuit.Controls.Add(Me.ctlQuit1)
        Me.pnlQuit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pnlQuit.Location = New System.Drawing.Point(8, 312)
        Me.pnlQuit.Name = "pnlQuit"
        Me.pnlQuit.Size = New System.Drawing.Size(440, 56)
        Me.pnlQuit.TabIndex = 15
        '
        'ctlQuit3
        '
        Me.ctlQuit3.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ctlQuit3.ForeColor = System.Drawing.Color.Black
        Me.ctlQuit3.Location = New System.Drawing.Point(80, 32)
        Me.ctlQuit3.Name = "ctlQuit3"
        Me.ctlQuit3.Size = New System.Drawing.Size(280, 16)
        Me.ctlQuit3.TabIndex = 12
        Me.ctlQuit3.Text = "Exit the program"
        '
        'ctlQuit2
        '
        Me.ctlQuit2.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ctlQuit2.ForeColor = System.Drawing.Color.Black
        Me.ctlQuit2.Location = New System.Drawing.Point(80, 8)
        Me.ctlQuit2.Name = "ctlQuit2"
        Me.ctlQuit2.Size = New System.Drawing.Size(120, 16)
        Me.ctlQuit2.TabIndex = 11
        Me.ctlQuit2.Text = "Quit"
        '
        'ctlQuit1
        '
        Me.ctlQuit1.Image = CType(resources.GetObject("ctlQuit1.Image"), System.Drawing.Image)
        Me.ctlQuit1.Location = New System.Drawing.Point(56, 8)
        Me.ctlQuit1.Name = "ctlQuit1"
        Me.ctlQuit1.Size = New System.Drawing.Size(16, 16)
        Me.ctlQuit1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.ctlQuit1.TabIndex = 9
        Me.ctlQuit1.TabStop = False
        '
        'ctl00Intro
        '
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.pnlQuit)
        Me.Controls.Add(Me.pnlRegister)
        Me.Controls.Add(Me.pnlEval)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblWelcome)
        Me.Controls.Add(Me.lblRemaining)
        Me.Controls.Add(Me.PictureBox1)
        Me.Name = "ctl00Intro"
        Me.Size = New System.Drawing.Size(472, 368)
        Me.pnlEval.ResumeLayout(False)
        Me.pnlRegister.ResumeLayout(False)
        Me.pnlQuit.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents lblRemaining As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents lblWelcome As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents pnlEval As System.Windows.Forms.Panel
    Friend WithEvents pnlRegister As System.Windows.Forms.Panel
    Friend WithEvents ctlRegister1 As System.Windows.Forms.PictureBox
    Friend WithEvents ctlRegister2 As System.Windows.Forms.Label
    Friend WithEvents ctlRegister3 As System.Windows.Forms.Label
    Friend WithEvents ctlEval3 As System.Windows.Forms.Label
    Friend WithEvents ctlEval2 As System.Windows.Forms.Label
    Friend WithEvents ctlEval1 As System.Windows.Forms.PictureBox
    Friend WithEvents pnlQuit As System.Windows.Forms.Panel
    Friend WithEvents ctlQuit3 As System.Windows.Forms.Label
    Friend WithEvents ctlQuit2 As System.Windows.Forms.Label
    Friend WithEvents ctlQuit1 As System.Windows.Forms.PictureBox

End Class
