<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLoginForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLoginForm))
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtEmail = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtHeslo = New System.Windows.Forms.TextBox()
        Me.btLog = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.btReg = New System.Windows.Forms.Button()
        Me.btObnova = New System.Windows.Forms.Button()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.txtVerze = New System.Windows.Forms.Label()
        Me.SS1 = New System.Windows.Forms.Panel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SS1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(10, 67)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(32, 13)
        Me.Label6.TabIndex = 13
        Me.Label6.Text = "Email"
        '
        'txtEmail
        '
        Me.txtEmail.BackColor = System.Drawing.Color.Silver
        Me.txtEmail.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtEmail.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtEmail.Location = New System.Drawing.Point(12, 83)
        Me.txtEmail.Multiline = True
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(183, 20)
        Me.txtEmail.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(11, 121)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(34, 13)
        Me.Label1.TabIndex = 15
        Me.Label1.Text = "Heslo"
        '
        'txtHeslo
        '
        Me.txtHeslo.BackColor = System.Drawing.Color.Silver
        Me.txtHeslo.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtHeslo.Location = New System.Drawing.Point(13, 137)
        Me.txtHeslo.Multiline = False
        Me.txtHeslo.Name = "txtHeslo"
        Me.txtHeslo.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtHeslo.Size = New System.Drawing.Size(182, 20)
        Me.txtHeslo.TabIndex = 2
        '
        'btLog
        '
        Me.btLog.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.btLog.FlatAppearance.BorderSize = 0
        Me.btLog.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btLog.ForeColor = System.Drawing.Color.White
        Me.btLog.Location = New System.Drawing.Point(111, 187)
        Me.btLog.Name = "btLog"
        Me.btLog.Size = New System.Drawing.Size(84, 33)
        Me.btLog.TabIndex = 3
        Me.btLog.Text = "Přihlásit"
        Me.btLog.UseVisualStyleBackColor = False
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(256, 340)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(75, 23)
        Me.Button2.TabIndex = 17
        Me.Button2.Text = "Storno"
        Me.Button2.UseVisualStyleBackColor = True
        Me.Button2.Visible = False
        '
        'btReg
        '
        Me.btReg.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.btReg.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btReg.FlatAppearance.BorderSize = 0
        Me.btReg.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btReg.ForeColor = System.Drawing.Color.White
        Me.btReg.Location = New System.Drawing.Point(14, 187)
        Me.btReg.Name = "btReg"
        Me.btReg.Size = New System.Drawing.Size(84, 33)
        Me.btReg.TabIndex = 18
        Me.btReg.Text = "Registrace"
        Me.btReg.UseVisualStyleBackColor = False
        '
        'btObnova
        '
        Me.btObnova.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.btObnova.FlatAppearance.BorderSize = 0
        Me.btObnova.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btObnova.ForeColor = System.Drawing.Color.White
        Me.btObnova.Location = New System.Drawing.Point(270, 187)
        Me.btObnova.Name = "btObnova"
        Me.btObnova.Size = New System.Drawing.Size(103, 33)
        Me.btObnova.TabIndex = 20
        Me.btObnova.Text = "Obnovit účet"
        Me.btObnova.UseVisualStyleBackColor = False
        '
        'PictureBox5
        '
        Me.PictureBox5.BackgroundImage = CType(resources.GetObject("PictureBox5.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PictureBox5.Location = New System.Drawing.Point(212, 48)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(240, 108)
        Me.PictureBox5.TabIndex = 23
        Me.PictureBox5.TabStop = False
        '
        'txtVerze
        '
        Me.txtVerze.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtVerze.Location = New System.Drawing.Point(392, 217)
        Me.txtVerze.Name = "txtVerze"
        Me.txtVerze.Size = New System.Drawing.Size(66, 16)
        Me.txtVerze.TabIndex = 22
        Me.txtVerze.Text = "0.0.0.0"
        Me.txtVerze.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'SS1
        '
        Me.SS1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.SS1.BackgroundImage = CType(resources.GetObject("SS1.BackgroundImage"), System.Drawing.Image)
        Me.SS1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.SS1.Controls.Add(Me.PictureBox1)
        Me.SS1.Dock = System.Windows.Forms.DockStyle.Top
        Me.SS1.Location = New System.Drawing.Point(0, 0)
        Me.SS1.Name = "SS1"
        Me.SS1.Size = New System.Drawing.Size(464, 33)
        Me.SS1.TabIndex = 24
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Image = My.Resources.Resources.zavrit
        Me.PictureBox1.Location = New System.Drawing.Point(437, 7)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(20, 20)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'frmLoginForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(24, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(156, Byte), Integer))
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(464, 237)
        Me.Controls.Add(Me.SS1)
        Me.Controls.Add(Me.txtVerze)
        Me.Controls.Add(Me.PictureBox5)
        Me.Controls.Add(Me.btObnova)
        Me.Controls.Add(Me.btReg)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.btLog)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtHeslo)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtEmail)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmLoginForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Caldario trezor - přihlášení"
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SS1.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtEmail As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtHeslo As System.Windows.Forms.TextBox
    Friend WithEvents btLog As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents btReg As System.Windows.Forms.Button
    Friend WithEvents btObnova As System.Windows.Forms.Button
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents txtVerze As System.Windows.Forms.Label
    Friend WithEvents SS1 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
End Class
