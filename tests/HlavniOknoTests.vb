''' <summary>
''' Tests of folder search and sending on the main window's default instance. Strom builds a fresh
''' temp tree of known sizes, NajitSouboryNEW fills DGV from FBD1.SelectedPath, and Radek finds a
''' row by its folder name in column 1. Show is called before PerformClick because a button on a
''' hidden form does not click.
''' </summary>
Public Class HlavniOknoTests
    Inherits TestNaServerech

    ' Složky pro zkoušku: A (2 soubory, 35 B), A/B (1 soubor, 5 B), C (1 soubor, 7 B).
    Private Function Strom() As String
        ' A new GUID root keeps every test's tree apart.
        Dim koren As String = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(IO.Path.Combine(koren, "A", "B"))
        IO.Directory.CreateDirectory(IO.Path.Combine(koren, "C"))
        ' Sizes are 15 + 20 = 35 bytes in A, 5 in B and 7 in C, 47 bytes in all.
        IO.File.WriteAllText(IO.Path.Combine(koren, "A", "a1.txt"), New String("a"c, 15))
        IO.File.WriteAllText(IO.Path.Combine(koren, "A", "a2.txt"), New String("a"c, 20))
        IO.File.WriteAllText(IO.Path.Combine(koren, "A", "B", "b.txt"), "bbbbb")
        IO.File.WriteAllText(IO.Path.Combine(koren, "C", "c.txt"), "ccccccc")
        Return koren
    End Function

    Private Function Radek(nazev As String) As DataGridViewRow
        ' Single fails if the name is missing or listed twice.
        Return Hlavni().DGV.Rows.Cast(Of DataGridViewRow).Single(Function(r) r.Cells(1).Value = nazev)
    End Function

    ' Find folders: a row per subfolder with depth, size, file count, checked; totals in txtStav.
    <Fact>
    Sub NajdeSlozkySHloubkouVelikostiAPoctem()
        Hlavni().FBD1.SelectedPath = Strom()
        NajitSouboryNEW("zkouska", Hlavni().DGV)
        Assert.Equal(3, Hlavni().DGV.Rows.Count)
        ' A shows 40 bytes (its own 35 plus B's 5) but 2 files, so size includes subfolders while
        ' the count covers only the folder's own files; B has depth 2.
        For Each ocekavany In {({"A", 1, "40 bytes", 2}), ({"B", 2, "5 bytes", 1}), ({"C", 1, "7 bytes", 1})}
            Dim r = Radek(ocekavany(0))
            Assert.Equal({ocekavany(1), ocekavany(2), ocekavany(3), 1}, {r.Cells(0).Value, r.Cells(2).Value, r.Cells(3).Value, r.Cells(4).Value})
        Next
        ' 4 files totalling 47 bytes in the whole tree.
        Assert.Equal("Načteno 4 záznamů - 47 bytes", Hlavni().txtStav.Text)
        Hlavni().Show()
        Hlavni().btZrusitAll.PerformClick()
        Assert.All(Hlavni().DGV.Rows.Cast(Of DataGridViewRow), Sub(r) Assert.Equal(0, r.Cells(4).Value))
        Hlavni().btSelectAll.PerformClick()
        Assert.All(Hlavni().DGV.Rows.Cast(Of DataGridViewRow), Sub(r) Assert.Equal(1, r.Cells(4).Value))
        Hlavni().Close()
    End Sub

    ' A folder with no subfolders is listed from one level up; an empty path (Cancel) lists nothing.
    <Fact>
    Sub SlozkaBezPodslozekSeVypiseOUrovenVys()
        Dim koren = Strom()
        Hlavni().FBD1.SelectedPath = IO.Path.Combine(koren, "C")
        NajitSouboryNEW("zkouska", Hlavni().DGV)
        ' For C, which has no subfolders, the path moves up to the root, and the same three rows
        ' are listed.
        Assert.Equal(koren, Hlavni().txtCesta.Text)
        Assert.Equal(3, Hlavni().DGV.Rows.Count)
        Assert.Equal("Načteno 4 záznamů - 47 bytes", Hlavni().txtStav.Text)
        ' An empty path, as after Cancel, leaves the grid empty.
        Hlavni().FBD1.SelectedPath = ""
        NajitSouboryNEW("zkouska", Hlavni().DGV)
        Assert.Equal(0, Hlavni().DGV.Rows.Count)
    End Sub

    ' Encrypt and send: the files of the checked folders, encrypted, in the user's vault; nothing of the others.
    <Fact>
    Sub ZasifrujeAOdesleVybraneSlozky()
        SmlouvaID = NovyUcet(aktivni:=True)
        ' The account's database key becomes the password for file encryption.
        c_passscrypt = ZjistiPass(SmlouvaID)
        Dim koren = Strom()
        Hlavni().FBD1.SelectedPath = koren
        NajitSouboryNEW("zkouska", Hlavni().DGV)
        Hlavni().Show()
        ' Unchecking C leaves the 3 files of A and B to send.
        Radek("C").Cells(4).Value = 0
        Hlavni().BtZasifrovatAodeslat.PerformClick()
        Assert.Equal("Zašifrováno a odesláno 3 z 3 souborů", Hlavni().txtStav.Text)
        Dim ftp As New Net.WebClient With {.Credentials = New Net.NetworkCredential(FTPuser, FTPpass)}
        For Each soubor In {"A/a1.txt", "A/a2.txt", "B/b.txt"}
            ' b.txt lies locally in A/B, but in the vault it sits under B, because folders go
            ' there by name only.
            Dim mistni As String = IO.Path.Combine(koren, If(soubor.StartsWith("B"), "A/" & soubor, soubor))
            Dim sifra = ftp.DownloadData(FTPserver & SmlouvaID & "/" & soubor & "encrypt")
            ' Each encrypted file carries 16 bytes of salt and 16 of IV before the ciphertext,
            ' which is at least as long as the plaintext.
            Assert.True(sifra.Length >= New IO.FileInfo(mistni).Length + 32)
            Assert.DoesNotContain(IO.File.ReadAllText(mistni), Text.Encoding.Default.GetString(sifra))
        Next
        ' The unchecked folder was not uploaded, so downloading it fails.
        Assert.Throws(Of Net.WebException)(Function() ftp.DownloadData(FTPserver & SmlouvaID & "/C/c.txtencrypt"))
        Hlavni().Close()
    End Sub
End Class
