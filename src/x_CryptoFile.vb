Module x_CryptoFile
    Public SmlouvaID As String = ""

    ' Klíč účtu uložený v databázi pod jeho ID; prázdný, když ho databáze nevydá.
    Function ZjistiPass(ByVal ID As String) As String
        Dim vysledek As String = ""
        Dim tabulka As DataTable = executeSQL("SELECT pass FROM uzivatele WHERE ID = @p0", vysledek, ID)
        If vysledek <> SUCCESS OrElse tabulka.Rows.Count = 0 Then Return ""
        Return tabulka.Rows(0)("pass")
    End Function
End Module
