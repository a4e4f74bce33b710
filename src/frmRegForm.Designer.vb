<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRegForm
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
        Me.lblJmeno = New System.Windows.Forms.Label()
        Me.txtJmeno = New System.Windows.Forms.TextBox()
        Me.lblPrijmeni = New System.Windows.Forms.Label()
        Me.txtPrijmeni = New System.Windows.Forms.TextBox()
        Me.lblEmail = New System.Windows.Forms.Label()
        Me.txtEmail = New System.Windows.Forms.TextBox()
        Me.lblTelefon = New System.Windows.Forms.Label()
        Me.txtTelefon = New System.Windows.Forms.TextBox()
        Me.lblHeslo = New System.Windows.Forms.Label()
        Me.txtHeslo = New System.Windows.Forms.TextBox()
        Me.lblHeslo2 = New System.Windows.Forms.Label()
        Me.txtHeslo2 = New System.Windows.Forms.TextBox()
        Me.lblUlice = New System.Windows.Forms.Label()
        Me.txtUlice = New System.Windows.Forms.TextBox()
        Me.lblCp = New System.Windows.Forms.Label()
        Me.txtCp = New System.Windows.Forms.TextBox()
        Me.lblMesto = New System.Windows.Forms.Label()
        Me.txtMesto = New System.Windows.Forms.TextBox()
        Me.btRegistrovat = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblJmeno
        '
        Me.lblJmeno.AutoSize = True
        Me.lblJmeno.ForeColor = System.Drawing.Color.White
        Me.lblJmeno.Location = New System.Drawing.Point(12, 45)
        Me.lblJmeno.Name = "lblJmeno"
        Me.lblJmeno.TabIndex = 1
        Me.lblJmeno.Text = "Jméno"
        '
        'txtJmeno
        '
        Me.txtJmeno.BackColor = System.Drawing.Color.Silver
        Me.txtJmeno.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtJmeno.Location = New System.Drawing.Point(12, 61)
        Me.txtJmeno.Name = "txtJmeno"
        Me.txtJmeno.Size = New System.Drawing.Size(200, 20)
        Me.txtJmeno.TabIndex = 2
        '
        'lblPrijmeni
        '
        Me.lblPrijmeni.AutoSize = True
        Me.lblPrijmeni.ForeColor = System.Drawing.Color.White
        Me.lblPrijmeni.Location = New System.Drawing.Point(232, 45)
        Me.lblPrijmeni.Name = "lblPrijmeni"
        Me.lblPrijmeni.TabIndex = 3
        Me.lblPrijmeni.Text = "Příjmení"
        '
        'txtPrijmeni
        '
        Me.txtPrijmeni.BackColor = System.Drawing.Color.Silver
        Me.txtPrijmeni.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtPrijmeni.Location = New System.Drawing.Point(232, 61)
        Me.txtPrijmeni.Name = "txtPrijmeni"
        Me.txtPrijmeni.Size = New System.Drawing.Size(200, 20)
        Me.txtPrijmeni.TabIndex = 4
        '
        'lblEmail
        '
        Me.lblEmail.AutoSize = True
        Me.lblEmail.ForeColor = System.Drawing.Color.White
        Me.lblEmail.Location = New System.Drawing.Point(12, 95)
        Me.lblEmail.Name = "lblEmail"
        Me.lblEmail.TabIndex = 5
        Me.lblEmail.Text = "Email"
        '
        'txtEmail
        '
        Me.txtEmail.BackColor = System.Drawing.Color.Silver
        Me.txtEmail.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtEmail.Location = New System.Drawing.Point(12, 111)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(200, 20)
        Me.txtEmail.TabIndex = 6
        '
        'lblTelefon
        '
        Me.lblTelefon.AutoSize = True
        Me.lblTelefon.ForeColor = System.Drawing.Color.White
        Me.lblTelefon.Location = New System.Drawing.Point(232, 95)
        Me.lblTelefon.Name = "lblTelefon"
        Me.lblTelefon.TabIndex = 7
        Me.lblTelefon.Text = "Telefon"
        '
        'txtTelefon
        '
        Me.txtTelefon.BackColor = System.Drawing.Color.Silver
        Me.txtTelefon.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtTelefon.Location = New System.Drawing.Point(232, 111)
        Me.txtTelefon.Name = "txtTelefon"
        Me.txtTelefon.Size = New System.Drawing.Size(200, 20)
        Me.txtTelefon.TabIndex = 8
        '
        'lblHeslo
        '
        Me.lblHeslo.AutoSize = True
        Me.lblHeslo.ForeColor = System.Drawing.Color.White
        Me.lblHeslo.Location = New System.Drawing.Point(12, 145)
        Me.lblHeslo.Name = "lblHeslo"
        Me.lblHeslo.TabIndex = 9
        Me.lblHeslo.Text = "Heslo"
        '
        'txtHeslo
        '
        Me.txtHeslo.BackColor = System.Drawing.Color.Silver
        Me.txtHeslo.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtHeslo.Location = New System.Drawing.Point(12, 161)
        Me.txtHeslo.Name = "txtHeslo"
        Me.txtHeslo.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtHeslo.Size = New System.Drawing.Size(200, 20)
        Me.txtHeslo.TabIndex = 10
        '
        'lblHeslo2
        '
        Me.lblHeslo2.AutoSize = True
        Me.lblHeslo2.ForeColor = System.Drawing.Color.White
        Me.lblHeslo2.Location = New System.Drawing.Point(232, 145)
        Me.lblHeslo2.Name = "lblHeslo2"
        Me.lblHeslo2.TabIndex = 11
        Me.lblHeslo2.Text = "Heslo znovu"
        '
        'txtHeslo2
        '
        Me.txtHeslo2.BackColor = System.Drawing.Color.Silver
        Me.txtHeslo2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtHeslo2.Location = New System.Drawing.Point(232, 161)
        Me.txtHeslo2.Name = "txtHeslo2"
        Me.txtHeslo2.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtHeslo2.Size = New System.Drawing.Size(200, 20)
        Me.txtHeslo2.TabIndex = 12
        '
        'lblUlice
        '
        Me.lblUlice.AutoSize = True
        Me.lblUlice.ForeColor = System.Drawing.Color.White
        Me.lblUlice.Location = New System.Drawing.Point(12, 195)
        Me.lblUlice.Name = "lblUlice"
        Me.lblUlice.TabIndex = 13
        Me.lblUlice.Text = "Ulice"
        '
        'txtUlice
        '
        Me.txtUlice.BackColor = System.Drawing.Color.Silver
        Me.txtUlice.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtUlice.Location = New System.Drawing.Point(12, 211)
        Me.txtUlice.Name = "txtUlice"
        Me.txtUlice.Size = New System.Drawing.Size(200, 20)
        Me.txtUlice.TabIndex = 14
        '
        'lblCp
        '
        Me.lblCp.AutoSize = True
        Me.lblCp.ForeColor = System.Drawing.Color.White
        Me.lblCp.Location = New System.Drawing.Point(232, 195)
        Me.lblCp.Name = "lblCp"
        Me.lblCp.TabIndex = 15
        Me.lblCp.Text = "Číslo popisné"
        '
        'txtCp
        '
        Me.txtCp.BackColor = System.Drawing.Color.Silver
        Me.txtCp.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtCp.Location = New System.Drawing.Point(232, 211)
        Me.txtCp.Name = "txtCp"
        Me.txtCp.Size = New System.Drawing.Size(200, 20)
        Me.txtCp.TabIndex = 16
        '
        'lblMesto
        '
        Me.lblMesto.AutoSize = True
        Me.lblMesto.ForeColor = System.Drawing.Color.White
        Me.lblMesto.Location = New System.Drawing.Point(12, 245)
        Me.lblMesto.Name = "lblMesto"
        Me.lblMesto.TabIndex = 17
        Me.lblMesto.Text = "Město"
        '
        'txtMesto
        '
        Me.txtMesto.BackColor = System.Drawing.Color.Silver
        Me.txtMesto.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtMesto.Location = New System.Drawing.Point(12, 261)
        Me.txtMesto.Name = "txtMesto"
        Me.txtMesto.Size = New System.Drawing.Size(200, 20)
        Me.txtMesto.TabIndex = 18
        '
        'btRegistrovat
        '
        Me.btRegistrovat.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.btRegistrovat.FlatAppearance.BorderSize = 0
        Me.btRegistrovat.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btRegistrovat.ForeColor = System.Drawing.Color.White
        Me.btRegistrovat.Location = New System.Drawing.Point(332, 305)
        Me.btRegistrovat.Name = "btRegistrovat"
        Me.btRegistrovat.Size = New System.Drawing.Size(100, 33)
        Me.btRegistrovat.TabIndex = 19
        Me.btRegistrovat.Text = "Registrovat"
        Me.btRegistrovat.UseVisualStyleBackColor = False
        '
        'frmRegForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(24, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(156, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(454, 350)
        Me.Controls.Add(Me.lblJmeno)
        Me.Controls.Add(Me.txtJmeno)
        Me.Controls.Add(Me.lblPrijmeni)
        Me.Controls.Add(Me.txtPrijmeni)
        Me.Controls.Add(Me.lblEmail)
        Me.Controls.Add(Me.txtEmail)
        Me.Controls.Add(Me.lblTelefon)
        Me.Controls.Add(Me.txtTelefon)
        Me.Controls.Add(Me.lblHeslo)
        Me.Controls.Add(Me.txtHeslo)
        Me.Controls.Add(Me.lblHeslo2)
        Me.Controls.Add(Me.txtHeslo2)
        Me.Controls.Add(Me.lblUlice)
        Me.Controls.Add(Me.txtUlice)
        Me.Controls.Add(Me.lblCp)
        Me.Controls.Add(Me.txtCp)
        Me.Controls.Add(Me.lblMesto)
        Me.Controls.Add(Me.txtMesto)
        Me.Controls.Add(Me.btRegistrovat)
        Me.Name = "frmRegForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Registrace"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblJmeno As System.Windows.Forms.Label
    Friend WithEvents txtJmeno As System.Windows.Forms.TextBox
    Friend WithEvents lblPrijmeni As System.Windows.Forms.Label
    Friend WithEvents txtPrijmeni As System.Windows.Forms.TextBox
    Friend WithEvents lblEmail As System.Windows.Forms.Label
    Friend WithEvents txtEmail As System.Windows.Forms.TextBox
    Friend WithEvents lblTelefon As System.Windows.Forms.Label
    Friend WithEvents txtTelefon As System.Windows.Forms.TextBox
    Friend WithEvents lblHeslo As System.Windows.Forms.Label
    Friend WithEvents txtHeslo As System.Windows.Forms.TextBox
    Friend WithEvents lblHeslo2 As System.Windows.Forms.Label
    Friend WithEvents txtHeslo2 As System.Windows.Forms.TextBox
    Friend WithEvents lblUlice As System.Windows.Forms.Label
    Friend WithEvents txtUlice As System.Windows.Forms.TextBox
    Friend WithEvents lblCp As System.Windows.Forms.Label
    Friend WithEvents txtCp As System.Windows.Forms.TextBox
    Friend WithEvents lblMesto As System.Windows.Forms.Label
    Friend WithEvents txtMesto As System.Windows.Forms.TextBox
    Friend WithEvents btRegistrovat As System.Windows.Forms.Button
End Class
