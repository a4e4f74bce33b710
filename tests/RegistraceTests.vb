''' <summary>
''' Drives the registration form as a user would. It fills its fields, then reads the uploaded
''' account file back through DownloadFtpLogin into the c_ fields, and finds the sent mail among the
''' mail server's delivered files.
''' </summary>
Public Class RegistraceTests
    Inherits TestNaServerech

    ' Registration: an empty field is refused; otherwise the inactive account file on the FTP server,
    ' the key in the database, the ID saved as UserID and emailed to the user.
    <Fact>
    Sub RegistraceZalozNeaktivniUcet()
        Dim okno As New frmRegForm
        okno.Show()
        Odpovidej()
        okno.btRegistrovat.PerformClick()
        Assert.Equal({"Vyplňte všechny údaje"}, Dialogy)
        Dim email As String = Guid.NewGuid().ToString("N") & "@trezor.test"
        For Each pole In {({okno.txtJmeno, "Petra"}), ({okno.txtPrijmeni, "Dvořáková"}), ({okno.txtEmail, email}),
                          ({okno.txtTelefon, "601234567"}), ({okno.txtHeslo, "heslo-petry"}), ({okno.txtHeslo2, "heslo-petry"}),
                          ({okno.txtUlice, "Krátká"}), ({okno.txtCp, "12"}), ({okno.txtMesto, "Brno"})}
            CType(pole(0), TextBox).Text = pole(1)
        Next
        Odpovidej()
        okno.btRegistrovat.PerformClick()
        Dim ID As String = GetSetting("Caldario", "Trezor", "UserID", "")
        ' The generated ID is 12 characters long.
        Assert.True(ID.Length >= 10)
        Assert.Contains("Registrace proběhla, ID uživatele " & ID & " jsme vám poslali e-mailem. Program bude restartován", Dialogy)

        LocalFile = IO.Path.GetTempFileName()
        ' DownloadFtpLogin is called as at login, with LocalFile and SmlouvaID set first.
        SmlouvaID = ID
        Assert.True(DownloadFtpLogin(FTPserver & "data/" & ID & ".usk", LocalFile))
        ' Password and phone come back as plain text, so the download decrypts them with the
        ' database key.
        Assert.Equal({"Petra", "Dvořáková", email, "heslo-petry", "601234567", "Krátká", "12", "Brno", "0"},
                     {c_jmeno, c_prijmeni, c_email, c_pass1, c_telefon, c_ulice, c_cp, c_mesto, c_active})

        ' Delivered mail lies in mail/new under SERVERY, or under /tmp/daldelin-servery when that
        ' variable is unset.
        Dim posta As String = IO.Path.Combine(If(Environment.GetEnvironmentVariable("SERVERY"), "/tmp/daldelin-servery"), "mail", "new")
        ' The address is unique per run, so exactly one message must match it.
        Dim zprava As String = IO.Directory.GetFiles(posta).Select(Function(f) IO.File.ReadAllText(f)).Single(Function(t) t.Contains("To: " & email))
        ' The body starts after the first blank line that ends the headers, and is Base64 encoded.
        Dim telo As String = zprava.Substring(zprava.IndexOf(vbLf & vbLf) + 2)
        Assert.Contains(ID, Text.Encoding.UTF8.GetString(Convert.FromBase64String(telo)))
        okno.Close()
    End Sub
End Class
