Module x_CryptoFile
    Public SmlouvaID As String = ""

    ' Klíč účtu uložený v databázi pod jeho ID; prázdný, když ho databáze nevydá.
    Function ZjistiPass(ByVal ID As String) As String
        Dim vysledek As String = ""
        Dim tabulka As DataTable = executeSQL("SELECT pass FROM uzivatele WHERE ID = @p0", vysledek, ID)
        If vysledek <> SUCCESS OrElse tabulka.Rows.Count = 0 Then Return ""
        Return tabulka.Rows(0)("pass")
    End Function

    ' Zašifruje soubor AES klíčem odvozeným z hesla; zašifrovaný soubor začíná solí a IV.
    Sub ZasifrujSoubor(ByVal zdroj As String, ByVal cil As String, ByVal heslo As String)
        Dim sul(15) As Byte
        Security.Cryptography.RandomNumberGenerator.Create().GetBytes(sul)
        Using aes = Security.Cryptography.Aes.Create(), vystup As New IO.FileStream(cil, IO.FileMode.Create)
            aes.Key = New Security.Cryptography.Rfc2898DeriveBytes(heslo, sul, 10000).GetBytes(32)
            vystup.Write(sul, 0, sul.Length)
            vystup.Write(aes.IV, 0, aes.IV.Length)
            Using sifrovac As New Security.Cryptography.CryptoStream(vystup, aes.CreateEncryptor(), Security.Cryptography.CryptoStreamMode.Write), vstup = IO.File.OpenRead(zdroj)
                vstup.CopyTo(sifrovac)
            End Using
        End Using
    End Sub
End Module
