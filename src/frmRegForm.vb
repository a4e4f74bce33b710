''' <summary>
''' Registration form. It checks that every field is filled, that both passwords match and that the
''' password has no diacritics. It then creates a 12-character account ID and a random key, stores
''' the key in table uzivatele, and writes an account file of name#value lines with password and
''' phone encrypted by the key and active#0. That file is uploaded to data/&lt;ID&gt;.usk, the ID is
''' saved as UserID and e-mailed, and the program restarts.
''' </summary>
Public Class frmRegForm

    Private Sub btRegistrovat_Click(sender As Object, e As EventArgs) Handles btRegistrovat.Click
        ' Any runtime error in the steps below jumps to L0 and shows the generic message.
        On Error GoTo L0
        For Each pole In {txtJmeno, txtPrijmeni, txtEmail, txtTelefon, txtHeslo, txtHeslo2, txtUlice, txtCp, txtMesto}
            ' The first empty field stops the whole registration.
            If pole.Text = "" Then MsgBox("Vyplňte všechny údaje", vbCritical) : Exit Sub
        Next
        If txtHeslo.Text <> txtHeslo2.Text Then MsgBox("Hesla se neshodují", vbCritical) : Exit Sub
        ' RemoveDiacritism changes text that has accented letters, so e.g. "nové" differs from its
        ' result and is refused.
        If RemoveDiacritism(txtHeslo.Text) <> txtHeslo.Text Then MsgBox("Heslo obsahuje nepovolené znaky", vbCritical) : Exit Sub

        ' Nový účet: klíč v databázi, soubor účtu na FTP serveru (čeká na aktivaci) a ID uložené jako UserID.
        SmlouvaID = Guid.NewGuid().ToString("N").Substring(0, 12).ToUpper()
        Dim klic As String = Guid.NewGuid().ToString("N")
        Dim vysledek As String = ""
        ' The parameterised insert reports its outcome in vysledek, which must equal SUCCESS to
        ' continue.
        executeDMLSQL("INSERT INTO uzivatele (ID, pass) VALUES (@p0, @p1)", vysledek, SmlouvaID, klic)
        If vysledek <> SUCCESS Then MsgBox("Registrace se nezdařila", vbCritical) : Exit Sub
        LocalFile = My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData & "\" & SmlouvaID & ".usk"
        ' File number 3 is opened, written and closed before the upload reads the file.
        FileOpen(3, LocalFile, OpenMode.Output)
        Print(3, String.Join(vbCrLf, "Jmeno#" & txtJmeno.Text, "Prijmeni#" & txtPrijmeni.Text, "email#" & txtEmail.Text,
            "pas1#" & Cryptus.Crypto.Encrypt(txtHeslo.Text, klic), "telefon#" & Cryptus.Crypto.Encrypt(txtTelefon.Text, klic),
            "ulice#" & txtUlice.Text, "cp#" & txtCp.Text, "mesto#" & txtMesto.Text, "active#0",
            "registrace#" & Today.ToShortDateString(), "akt_velikost#0"))
        FileClose(3)
        ' The file goes to data/ under the name ID.usk, where login looks for it.
        If UploadFile(LocalFile, SmlouvaID & ".usk", FTPserver & "data/") = False Then MsgBox("Registrace se nezdařila", vbCritical) : Exit Sub
        SaveSetting("Caldario", "Trezor", "UserID", SmlouvaID)
        SendMail(txtEmail.Text, "Registrace do trezoru", String.Format(My.Resources.mail1, SmlouvaID))
        MsgBox("Registrace proběhla, ID uživatele " & SmlouvaID & " jsme vám poslali e-mailem. Program bude restartován")
        ' The restart lets the login window read the newly saved UserID.
        Application.Restart()
        Exit Sub
L0:
        MsgBox("Neočekávaná chyba Err103", vbCritical)
    End Sub
End Class
