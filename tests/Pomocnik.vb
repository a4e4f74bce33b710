' Pomocník testů: účet na serverech ze stubs/servers.sh a odpovědi na dialogy, které kód otevře.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Module Pomocnik
    Public Const Email As String = "jan@trezor.test"
    Public Const Heslo As String = "tajne-heslo"
    ' FTP server, na kterém nic neposlouchá.
    Public Const NedostupnyServer As String = "ftp://127.0.0.1:1/usb1_1/"
    Public Dialogy As New List(Of String)
    Private Odpovedi As New Queue(Of String)
    Private Casovac As Timer

    ' Výchozí instance hlavního okna, jak ji používá program.
    Function Hlavni() As frmHlavniNew
        Return Global.Daldelin.My.MyProject.Forms.frmHlavniNew
    End Function

    ' Hlavní okno, jak ho ukáže přihlášení: se všemi prvky povolenými.
    Sub UkazHlavni()
        For Each prvek As Control In Hlavni().Controls
            prvek.Enabled = True
        Next
        Hlavni().Show()
        Application.DoEvents()
    End Sub

    ' Odpovídá na další dialogy (MsgBox, InputBox): do InputBoxu vepíše další z odpovědí, každý potvrdí
    ' tlačítkem OK a jejich texty zapíše do Dialogy.
    Sub Odpovidej(ParamArray texty() As String)
        Dialogy.Clear()
        Odpovedi = New Queue(Of String)(texty)
        Casovac = New Timer With {.Interval = 100}
        AddHandler Casovac.Tick, Sub()
                                     For Each okno As Form In Application.OpenForms
                                         If Not okno.Modal Then Continue For
                                         Dim zprava = okno.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                                         If zprava IsNot Nothing Then Dialogy.Add(zprava.GetValue(okno))
                                         Vyplnit(okno)
                                         okno.DialogResult = DialogResult.OK
                                         Return
                                     Next
                                 End Sub
        Casovac.Start()
    End Sub

    Private Sub Vyplnit(rodic As Control)
        For Each prvek As Control In rodic.Controls
            If TypeOf prvek Is Label Then Dialogy.Add(prvek.Text)
            If TypeOf prvek Is TextBox AndAlso Odpovedi.Count > 0 Then prvek.Text = Odpovedi.Dequeue()
            Vyplnit(prvek)
        Next
    End Sub

    ' Účet tak, jak ho čte přihlášení: klíč v databázi a soubor data/<ID>.usk na FTP serveru; jeho ID
    ' uložené jako UserID.
    Function NovyUcet(aktivni As Boolean) As String
        Dim ID As String = "T" & Guid.NewGuid().ToString("N").Substring(0, 12)
        Dim klic As String = Guid.NewGuid().ToString("N")
        Dim vysledek As String = ""
        executeDMLSQL("INSERT INTO uzivatele (ID, pass) VALUES (@p0, @p1)", vysledek, ID, klic)
        Dim soubor As String = IO.Path.GetTempFileName()
        IO.File.WriteAllText(soubor, String.Join(vbCrLf, "Jmeno#Jan", "Prijmeni#Novák", "email#" & Email,
            "pas1#" & Cryptus.Crypto.Encrypt(Heslo, klic), "telefon#" & Cryptus.Crypto.Encrypt("777123456", klic),
            "ulice#Dlouhá", "cp#1", "mesto#Praha", "active#" & If(aktivni, 1, 0), "registrace#16.12.2026", "akt_velikost#0"))
        UploadFile(soubor, ID & ".usk", FTPserver & "data/")
        SaveSetting("Caldario", "Trezor", "UserID", ID)
        Return ID
    End Function
End Module

' Testy proti serverům ze stubs/servers.sh. Mono čte My.Settings z konfigurace spuštěného programu,
' ne z konfigurace testů (stubs/local.config): její hodnoty se předají My.Settings i modulům, které
' je už mohly přečíst.
Public MustInherit Class TestNaServerech
    Sub New()
        Dim sekce = CType(Configuration.ConfigurationManager.GetSection("applicationSettings/Daldelin.My.MySettings"), Configuration.ClientSettingsSection)
        For Each nastaveni As Configuration.SettingElement In sekce.Settings
            Global.Daldelin.My.MySettings.Default(nastaveni.Name) = nastaveni.Value.ValueXml.InnerText
        Next
        FTPserver = Global.Daldelin.My.MySettings.Default.FTPserver
        connString = Global.Daldelin.My.MySettings.Default.connString
    End Sub
End Class
