' Stand-in for the installer of a new version (download/CaldarioTrezorSetup.exe on the FTP server):
' it only shows that it was started.
Module Instalator
    Sub Main()
        MsgBox("Instalátor nové verze byl spuštěn.", MsgBoxStyle.Information)
    End Sub
End Module
