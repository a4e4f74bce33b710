Public Class AktualizaceTests
    Inherits TestNaServerech
    ' Kam kontrola verze stáhne instalátor.
    Private ReadOnly cil As String = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Desktop), "CaldarioTrezorSetup.exe")

    Private Sub NastavVerzi(verze As String)
        ' A temp file carries the version text, uploaded under the name num.ver.
        Dim soubor As String = IO.Path.GetTempFileName()
        IO.File.WriteAllText(soubor, verze)
        UploadFile(soubor, "num.ver", FTPserver & "data/")
    End Sub

    ' Update check: a newer num.ver asks, and OK downloads the installer into the Desktop folder with progress.
    <Fact>
    Sub NovejsiVerzeStahneInstalator()
        ' The Desktop folder may be missing on the test machine, and an old installer is removed
        ' so that the length checks see only this download.
        IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(cil))
        IO.File.Delete(cil)
        NovyUcet(aktivni:=True)
        NastavVerzi("1.0.0.1")
        Odpovidej()
        Dim okno = PrihlaseniTests.Prihlaseni()
        NastavVerzi("1.0.0.0")
        Assert.Equal({"Používáte neaktuální verzi programu. Chcete stáhnout novou verzi?"}, Dialogy)
        Assert.True(New IO.FileInfo(cil).Length > 0)
        ' The progress bar ends at the number of bytes downloaded.
        Assert.Equal(New IO.FileInfo(cil).Length, Hlavni().PB1.Value)
        okno.Close()
    End Sub

    ' An older num.ver (0.99 against 1.0) asks nothing; a download that fails starts nothing.
    <Fact>
    Sub StarsiVerzeANezdareneStazeni()
        NovyUcet(aktivni:=True)
        NastavVerzi("0.99.0.0")
        Odpovidej()
        PrihlaseniTests.Prihlaseni().Close()
        Assert.Empty(Dialogy)
        IO.File.Delete(cil)
        ' A directory at the target path makes the download fail, because no file can be written
        ' there.
        IO.Directory.CreateDirectory(cil)
        NastavVerzi("1.0.0.1")
        Odpovidej()
        Dim okno = PrihlaseniTests.Prihlaseni()
        NastavVerzi("1.0.0.0")
        IO.Directory.Delete(cil)
        ' Two dialogs appear: the update question, then a failure message naming the target path.
        Assert.Equal(2, Dialogy.Count)
        Assert.Contains(cil, Dialogy(1))
        okno.Close()
    End Sub

    <Fact>
    Sub NedostupnyServerVypneTlacitka()
        Dim server As String = FTPserver
        ' FTPserver is a shared variable, restored before the asserts so that a failure cannot
        ' leave it pointing to the dead server.
        FTPserver = NedostupnyServer
        Odpovidej()
        Dim okno = PrihlaseniTests.Prihlaseni()
        FTPserver = server
        Assert.Equal({"Server není dostupný"}, Dialogy)
        Assert.False(okno.btLog.Enabled Or okno.btObnova.Enabled Or okno.btReg.Enabled)
        okno.Close()
    End Sub
End Class
