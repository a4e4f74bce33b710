<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmHlavniNew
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
        Me.txtUzivatel = New System.Windows.Forms.Label()
        Me.txtVerze = New System.Windows.Forms.Label()
        Me.FBD1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.btnNajitN = New System.Windows.Forms.Button()
        Me.txtCesta = New System.Windows.Forms.TextBox()
        Me.txtStav = New System.Windows.Forms.Label()
        Me.DGV = New System.Windows.Forms.DataGridView()
        Me.Hloubka = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Slozka = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Velikost = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Souboru = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Vybrat = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.btSelectAll = New System.Windows.Forms.Button()
        Me.btZrusitAll = New System.Windows.Forms.Button()
        Me.BtZasifrovatAodeslat = New System.Windows.Forms.Button()
        Me.DGV2 = New System.Windows.Forms.DataGridView()
        Me.Obrazek = New System.Windows.Forms.DataGridViewImageColumn()
        Me.Soubor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btSmazatSoubor = New System.Windows.Forms.Button()
        Me.btSmazatSlozku = New System.Windows.Forms.Button()
        Me.btZmenitHeslo = New System.Windows.Forms.Button()
        Me.btOProgramu = New System.Windows.Forms.Button()
        Me.lstTrezor = New System.Windows.Forms.ListBox()
        Me.PB1 = New EasyProgressBar.EasyProgressBar()
        Me.Label4 = New System.Windows.Forms.Label()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGV2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtUzivatel
        '
        Me.txtUzivatel.ForeColor = System.Drawing.Color.White
        Me.txtUzivatel.Location = New System.Drawing.Point(12, 9)
        Me.txtUzivatel.Name = "txtUzivatel"
        Me.txtUzivatel.Size = New System.Drawing.Size(300, 20)
        Me.txtUzivatel.TabIndex = 0
        '
        'txtVerze
        '
        Me.txtVerze.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtVerze.Location = New System.Drawing.Point(806, 541)
        Me.txtVerze.Name = "txtVerze"
        Me.txtVerze.Size = New System.Drawing.Size(66, 16)
        Me.txtVerze.TabIndex = 1
        Me.txtVerze.Text = "0.0.0.0"
        Me.txtVerze.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnNajitN
        '
        Me.btnNajitN.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.btnNajitN.Enabled = False
        Me.btnNajitN.FlatAppearance.BorderSize = 0
        Me.btnNajitN.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNajitN.ForeColor = System.Drawing.Color.White
        Me.btnNajitN.Location = New System.Drawing.Point(12, 38)
        Me.btnNajitN.Name = "btnNajitN"
        Me.btnNajitN.Size = New System.Drawing.Size(100, 25)
        Me.btnNajitN.TabIndex = 2
        Me.btnNajitN.Text = "Najít složky"
        Me.btnNajitN.UseVisualStyleBackColor = False
        '
        'txtCesta
        '
        Me.txtCesta.BackColor = System.Drawing.Color.Silver
        Me.txtCesta.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtCesta.Location = New System.Drawing.Point(122, 43)
        Me.txtCesta.Name = "txtCesta"
        Me.txtCesta.ReadOnly = True
        Me.txtCesta.Size = New System.Drawing.Size(400, 20)
        Me.txtCesta.TabIndex = 3
        '
        'DGV
        '
        Me.DGV.AllowUserToAddRows = False
        Me.DGV.AllowUserToDeleteRows = False
        Me.DGV.BackgroundColor = System.Drawing.Color.Silver
        Me.DGV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Hloubka, Me.Slozka, Me.Velikost, Me.Souboru, Me.Vybrat})
        Me.DGV.Location = New System.Drawing.Point(12, 72)
        Me.DGV.Name = "DGV"
        Me.DGV.RowHeadersVisible = False
        Me.DGV.Size = New System.Drawing.Size(510, 400)
        Me.DGV.TabIndex = 4
        '
        'Hloubka
        '
        Me.Hloubka.HeaderText = "Hloubka"
        Me.Hloubka.Name = "Hloubka"
        Me.Hloubka.ReadOnly = True
        Me.Hloubka.Width = 60
        '
        'Slozka
        '
        Me.Slozka.HeaderText = "Složka"
        Me.Slozka.Name = "Slozka"
        Me.Slozka.ReadOnly = True
        Me.Slozka.Width = 220
        '
        'Velikost
        '
        Me.Velikost.HeaderText = "Velikost"
        Me.Velikost.Name = "Velikost"
        Me.Velikost.ReadOnly = True
        Me.Velikost.Width = 80
        '
        'Souboru
        '
        Me.Souboru.HeaderText = "Souborů"
        Me.Souboru.Name = "Souboru"
        Me.Souboru.ReadOnly = True
        Me.Souboru.Width = 70
        '
        'Vybrat
        '
        Me.Vybrat.FalseValue = 0
        Me.Vybrat.HeaderText = "Vybrat"
        Me.Vybrat.Name = "Vybrat"
        Me.Vybrat.ReadOnly = True
        Me.Vybrat.TrueValue = 1
        Me.Vybrat.Width = 60
        '
        'txtStav
        '
        Me.txtStav.ForeColor = System.Drawing.Color.White
        Me.txtStav.Location = New System.Drawing.Point(12, 478)
        Me.txtStav.Name = "txtStav"
        Me.txtStav.Size = New System.Drawing.Size(510, 20)
        Me.txtStav.TabIndex = 5
        '
        'btSelectAll
        '
        Me.btSelectAll.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.btSelectAll.Enabled = False
        Me.btSelectAll.FlatAppearance.BorderSize = 0
        Me.btSelectAll.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btSelectAll.ForeColor = System.Drawing.Color.White
        Me.btSelectAll.Location = New System.Drawing.Point(12, 505)
        Me.btSelectAll.Name = "btSelectAll"
        Me.btSelectAll.Size = New System.Drawing.Size(100, 25)
        Me.btSelectAll.TabIndex = 6
        Me.btSelectAll.Text = "Vybrat vše"
        Me.btSelectAll.UseVisualStyleBackColor = False
        '
        'btZrusitAll
        '
        Me.btZrusitAll.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.btZrusitAll.Enabled = False
        Me.btZrusitAll.FlatAppearance.BorderSize = 0
        Me.btZrusitAll.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btZrusitAll.ForeColor = System.Drawing.Color.White
        Me.btZrusitAll.Location = New System.Drawing.Point(122, 505)
        Me.btZrusitAll.Name = "btZrusitAll"
        Me.btZrusitAll.Size = New System.Drawing.Size(100, 25)
        Me.btZrusitAll.TabIndex = 7
        Me.btZrusitAll.Text = "Zrušit výběr"
        Me.btZrusitAll.UseVisualStyleBackColor = False
        '
        'BtZasifrovatAodeslat
        '
        Me.BtZasifrovatAodeslat.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.BtZasifrovatAodeslat.Enabled = False
        Me.BtZasifrovatAodeslat.FlatAppearance.BorderSize = 0
        Me.BtZasifrovatAodeslat.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtZasifrovatAodeslat.ForeColor = System.Drawing.Color.White
        Me.BtZasifrovatAodeslat.Location = New System.Drawing.Point(372, 505)
        Me.BtZasifrovatAodeslat.Name = "BtZasifrovatAodeslat"
        Me.BtZasifrovatAodeslat.Size = New System.Drawing.Size(150, 25)
        Me.BtZasifrovatAodeslat.TabIndex = 8
        Me.BtZasifrovatAodeslat.Text = "Zašifrovat a odeslat"
        Me.BtZasifrovatAodeslat.UseVisualStyleBackColor = False
        '
        'DGV2
        '
        Me.DGV2.AllowUserToAddRows = False
        Me.DGV2.AllowUserToDeleteRows = False
        Me.DGV2.BackgroundColor = System.Drawing.Color.Silver
        Me.DGV2.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Obrazek, Me.Soubor})
        Me.DGV2.Location = New System.Drawing.Point(540, 172)
        Me.DGV2.Name = "DGV2"
        Me.DGV2.ReadOnly = True
        Me.DGV2.RowHeadersVisible = False
        Me.DGV2.Size = New System.Drawing.Size(332, 300)
        Me.DGV2.TabIndex = 9
        '
        'Obrazek
        '
        Me.Obrazek.HeaderText = ""
        Me.Obrazek.Name = "Obrazek"
        Me.Obrazek.Width = 30
        '
        'Soubor
        '
        Me.Soubor.HeaderText = "Soubor"
        Me.Soubor.Name = "Soubor"
        Me.Soubor.Width = 280
        '
        'btSmazatSoubor
        '
        Me.btSmazatSoubor.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.btSmazatSoubor.Enabled = False
        Me.btSmazatSoubor.FlatAppearance.BorderSize = 0
        Me.btSmazatSoubor.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btSmazatSoubor.ForeColor = System.Drawing.Color.White
        Me.btSmazatSoubor.Location = New System.Drawing.Point(540, 478)
        Me.btSmazatSoubor.Name = "btSmazatSoubor"
        Me.btSmazatSoubor.Size = New System.Drawing.Size(130, 25)
        Me.btSmazatSoubor.TabIndex = 13
        Me.btSmazatSoubor.Text = "Smazat soubor"
        Me.btSmazatSoubor.UseVisualStyleBackColor = False
        '
        'btSmazatSlozku
        '
        Me.btSmazatSlozku.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.btSmazatSlozku.Enabled = False
        Me.btSmazatSlozku.FlatAppearance.BorderSize = 0
        Me.btSmazatSlozku.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btSmazatSlozku.ForeColor = System.Drawing.Color.White
        Me.btSmazatSlozku.Location = New System.Drawing.Point(680, 478)
        Me.btSmazatSlozku.Name = "btSmazatSlozku"
        Me.btSmazatSlozku.Size = New System.Drawing.Size(130, 25)
        Me.btSmazatSlozku.TabIndex = 14
        Me.btSmazatSlozku.Text = "Smazat složku"
        Me.btSmazatSlozku.UseVisualStyleBackColor = False
        '
        'btZmenitHeslo
        '
        Me.btZmenitHeslo.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.btZmenitHeslo.Enabled = False
        Me.btZmenitHeslo.FlatAppearance.BorderSize = 0
        Me.btZmenitHeslo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btZmenitHeslo.ForeColor = System.Drawing.Color.White
        Me.btZmenitHeslo.Location = New System.Drawing.Point(622, 9)
        Me.btZmenitHeslo.Name = "btZmenitHeslo"
        Me.btZmenitHeslo.Size = New System.Drawing.Size(130, 25)
        Me.btZmenitHeslo.TabIndex = 15
        Me.btZmenitHeslo.Text = "Změnit heslo"
        Me.btZmenitHeslo.UseVisualStyleBackColor = False
        '
        'btOProgramu
        '
        Me.btOProgramu.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.btOProgramu.Enabled = False
        Me.btOProgramu.FlatAppearance.BorderSize = 0
        Me.btOProgramu.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btOProgramu.ForeColor = System.Drawing.Color.White
        Me.btOProgramu.Location = New System.Drawing.Point(762, 9)
        Me.btOProgramu.Name = "btOProgramu"
        Me.btOProgramu.Size = New System.Drawing.Size(110, 25)
        Me.btOProgramu.TabIndex = 16
        Me.btOProgramu.Text = "O programu"
        Me.btOProgramu.UseVisualStyleBackColor = False
        '
        'lstTrezor
        '
        Me.lstTrezor.BackColor = System.Drawing.Color.Silver
        Me.lstTrezor.Location = New System.Drawing.Point(540, 72)
        Me.lstTrezor.Name = "lstTrezor"
        Me.lstTrezor.Size = New System.Drawing.Size(332, 95)
        Me.lstTrezor.TabIndex = 12
        '
        'PB1
        '
        Me.PB1.Location = New System.Drawing.Point(12, 541)
        Me.PB1.Name = "PB1"
        Me.PB1.Size = New System.Drawing.Size(510, 16)
        Me.PB1.TabIndex = 10
        '
        'Label4
        '
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(540, 541)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(260, 16)
        Me.Label4.TabIndex = 11
        '
        'frmHlavniNew
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(24, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(156, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(884, 566)
        Me.Controls.Add(Me.lstTrezor)
        Me.Controls.Add(Me.btSmazatSoubor)
        Me.Controls.Add(Me.btSmazatSlozku)
        Me.Controls.Add(Me.btZmenitHeslo)
        Me.Controls.Add(Me.btOProgramu)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.PB1)
        Me.Controls.Add(Me.DGV2)
        Me.Controls.Add(Me.BtZasifrovatAodeslat)
        Me.Controls.Add(Me.btZrusitAll)
        Me.Controls.Add(Me.btSelectAll)
        Me.Controls.Add(Me.txtStav)
        Me.Controls.Add(Me.DGV)
        Me.Controls.Add(Me.txtCesta)
        Me.Controls.Add(Me.btnNajitN)
        Me.Controls.Add(Me.txtVerze)
        Me.Controls.Add(Me.txtUzivatel)
        Me.Name = "frmHlavniNew"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Trezor"
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGV2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtUzivatel As System.Windows.Forms.Label
    Friend WithEvents txtVerze As System.Windows.Forms.Label
    Friend WithEvents FBD1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents btnNajitN As System.Windows.Forms.Button
    Friend WithEvents txtCesta As System.Windows.Forms.TextBox
    Friend WithEvents txtStav As System.Windows.Forms.Label
    Friend WithEvents DGV As System.Windows.Forms.DataGridView
    Friend WithEvents Hloubka As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Slozka As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Velikost As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Souboru As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Vybrat As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents btSelectAll As System.Windows.Forms.Button
    Friend WithEvents btZrusitAll As System.Windows.Forms.Button
    Friend WithEvents BtZasifrovatAodeslat As System.Windows.Forms.Button
    Friend WithEvents DGV2 As System.Windows.Forms.DataGridView
    Friend WithEvents Obrazek As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents Soubor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PB1 As EasyProgressBar.EasyProgressBar
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lstTrezor As System.Windows.Forms.ListBox
    Friend WithEvents btSmazatSoubor As System.Windows.Forms.Button
    Friend WithEvents btSmazatSlozku As System.Windows.Forms.Button
    Friend WithEvents btZmenitHeslo As System.Windows.Forms.Button
    Friend WithEvents btOProgramu As System.Windows.Forms.Button
End Class
