Public Class TrezorTests
    Inherits TestNaServerech

    Private ftp As New Net.WebClient With {.Credentials = New Net.NetworkCredential(FTPuser, FTPpass)}

    ' Účet se dvěma soubory v trezoru (složka Slozka), přihlášený jako při přihlášení.
    Private Function Ucet() As String
        SmlouvaID = NovyUcet(aktivni:=True)
        LocalFile = IO.Path.GetTempFileName()
        DownloadFtpLogin(FTPserver & "data/" & SmlouvaID & ".usk", LocalFile)
        IO.File.WriteAllText(LocalFile, "zasifrovany obsah")
        FtpFolderCreate(FTPserver & SmlouvaID)
        FtpFolderCreate(FTPserver & SmlouvaID & "/Slozka")
        For Each nazev In {"a.txtencrypt", "b.txtencrypt"}
            UploadFile(LocalFile, nazev, FTPserver & SmlouvaID & "/Slozka/")
        Next
        Return SmlouvaID
    End Function

    ' The vault: listed when the main window shows; a chosen folder's files in DGV2; a file deleted from its row.
    <Fact>
    Sub TrezorSeVypiseASmazeSoubor()
        Dim ID = Ucet()
        UkazHlavni()
        Assert.Equal({ID & "/Slozka"}, Hlavni().lstTrezor.Items.Cast(Of String))
        Hlavni().lstTrezor.SelectedIndex = 0
        Assert.Equal({ID & "/Slozka/a.txtencrypt", ID & "/Slozka/b.txtencrypt"}, Hlavni().DGV2.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Tag).OrderBy(Function(t) t))
        Dim radek = Hlavni().DGV2.Rows.Cast(Of DataGridViewRow).First(Function(r) r.Cells(1).Value = "a.txtencrypt")
        Hlavni().DGV2.CurrentCell = radek.Cells(1)
        Odpovidej()
        Hlavni().btSmazatSoubor.PerformClick()
        Assert.Equal({"Opravdu smazat soubor a.txtencrypt?"}, Dialogy)
        Assert.Equal("a.txtdeleted", radek.Cells(1).Value)
        Assert.Throws(Of Net.WebException)(Function() ftp.DownloadData(FTPserver & ID & "/Slozka/a.txtencrypt"))
        Assert.NotEmpty(ftp.DownloadData(FTPserver & ID & "/Slozka/b.txtencrypt"))
        ' Listed again (after sending), the vault still shows the folders nested deeper.
        FtpFolderCreate(FTPserver & ID & "/Slozka/Vnorena")
        Hlavni().NactiTrezor()
        Assert.Equal({ID & "/Slozka", ID & "/Slozka/Vnorena"}, Hlavni().lstTrezor.Items.Cast(Of String))
        Hlavni().Close()
    End Sub

    <Fact>
    Sub SmazeSlozkuISoubory()
        Dim ID = Ucet()
        UkazHlavni()
        Hlavni().lstTrezor.SelectedIndex = 0
        Odpovidej()
        Hlavni().btSmazatSlozku.PerformClick()
        Assert.Empty(Hlavni().lstTrezor.Items)
        Hlavni().Close()
    End Sub

    ' A folder that cannot be created or deleted on a server out of reach is reported as not done.
    <Fact>
    Sub SlozkaNaNedostupnemServeru()
        Dim ID = Ucet()
        Assert.False(FtpFolderCreate(NedostupnyServer & ID & "/Nova"))
        Assert.False(FtpFolderDelete(NedostupnyServer & ID & "/Slozka"))
    End Sub

    ' Password change: refusals as the code shows them; then the account file holds the new password.
    <Fact>
    Sub ZmeniHeslo()
        Dim ID = Ucet()
        UkazHlavni()
        For Each odpovedi In {({"spatne", "nove", "nove"}), ({Heslo, "nove", "jine"}), ({Heslo, "nové", "nové"})}
            Odpovidej(odpovedi)
            Hlavni().btZmenitHeslo.PerformClick()
            Assert.Single(Dialogy.Intersect({"Staré heslo není správně", "Nová hesla se neshodují", "Heslo obsahuje nepovolené znaky"}))
        Next
        Dim server As String = FTPserver
        FTPserver = NedostupnyServer
        Odpovidej(Heslo, "nove-heslo", "nove-heslo")
        Hlavni().btZmenitHeslo.PerformClick()
        FTPserver = server
        Assert.Contains("Uložení hesla se nezdařilo", Dialogy)
        Odpovidej(Heslo, "nove-heslo", "nove-heslo")
        Hlavni().btZmenitHeslo.PerformClick()
        Assert.Contains("Změna byla úspěšně uložena, program bude restartován", Dialogy)
        Dim pas1 = ftp.DownloadString(FTPserver & "data/" & ID & ".usk").Split({vbCrLf}, StringSplitOptions.None).Single(Function(r) r.StartsWith("pas1#")).Substring(5)
        Assert.Equal("nove-heslo", Cryptus.Crypto.Decrypt(pas1, ZjistiPass(ID)))
        Hlavni().Close()
    End Sub

    ' About: the main window shows AboutBox1 with the program's information.
    <Fact>
    Sub UkazeOProgramu()
        UkazHlavni()
        Odpovidej()
        Hlavni().btOProgramu.PerformClick()
        Assert.Contains("Daldelin", Dialogy)
        Assert.Contains("Version 1.0.0.0", Dialogy)
        Hlavni().Close()
    End Sub
End Class
