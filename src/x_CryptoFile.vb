Module x_CryptoFile
    Public SmlouvaID As String = ""

    Function ZjistiPass(ByVal ID As String) As String
        Return ""
    End Function
End Module
