''' <summary>
''' Tests of the login window opened by Prihlaseni. NovyUcet prepares the account and saves its
''' UserID, Odpovidej records and confirms dialogs, and the window's state is read from its status
''' strip colour and buttons. A successful login closes the window and shows the main window, while
''' refusals keep the window open.
''' </summary>
Public Class PrihlaseniTests
    Inherits TestNaServerech
    ''' <summary>
    ''' The status strip shows this colour when the saved UserID names an existing account.
    ''' </summary>
    Private Shared ReadOnly Zelena As Color = Color.FromArgb(24, 188, 156)

    Friend Shared Function Prihlaseni() As frmLoginForm
        Dim okno As New frmLoginForm
        okno.Show()
        ' DoEvents lets the window's load and show handlers run before the test reads its state.
        Application.DoEvents()
        Return okno
    End Function

    ' Jak pole s textem vypadá na obrazovce (heslo je skryté, když dvě různá vypadají stejně).
    Private Shared Function Obraz(pole As TextBox, text As String) As String
        pole.Text = text
        Dim bitmapa As New Bitmap(pole.Width, pole.Height)
        pole.DrawToBitmap(bitmapa, New Rectangle(0, 0, pole.Width, pole.Height))
        Dim data As New IO.MemoryStream
        bitmapa.Save(data, Imaging.ImageFormat.Png)
        ' The rendered picture becomes a Base64 string, so two pictures compare as plain strings.
        Return Convert.ToBase64String(data.ToArray())
    End Function

    ' Sign in: an active account opens the main window with the user's name and remembers the email.
    <Fact>
    Sub AktivniUcetSePrihlasi()
        NovyUcet(aktivni:=True)
        Odpovidej()
        Dim okno = Prihlaseni()
        Assert.Equal(Zelena, okno.SS1.BackColor)
        ' Different texts looking the same proves that the characters are masked.
        Assert.Equal(Obraz(okno.txtHeslo, "aaaa"), Obraz(okno.txtHeslo, "bbbb"))
        okno.txtEmail.Text = Email
        okno.txtHeslo.Text = Heslo
        okno.btLog.PerformClick()
        Assert.Empty(Dialogy)
        Assert.True(okno.IsDisposed)
        Assert.True(Hlavni().Visible)
        Assert.Equal("Jan Novák", Hlavni().txtUzivatel.Text)
        ' The e-mail used to sign in is kept in the Caldario/Trezor settings.
        Assert.Equal(Email, GetSetting("Caldario", "Trezor", "email", ""))
        Hlavni().Close()
    End Sub

    <Fact>
    Sub SpatneUdajeANeaktivniUcetNeprihlasi()
        NovyUcet(aktivni:=False)
        Dim okno = Prihlaseni()
        ' A wrong e-mail and a wrong password each give the same refusal and clear the password
        ' box.
        For Each udaje In {({"jiny@trezor.test", Heslo}), ({Email, "jine-heslo"})}
            Odpovidej()
            okno.txtEmail.Text = udaje(0)
            okno.txtHeslo.Text = udaje(1)
            okno.btLog.PerformClick()
            Assert.Equal({"Přihlašovací údaje nejsou v pořádku!"}, Dialogy)
            Assert.Equal("", okno.txtHeslo.Text)
        Next
        Odpovidej()
        okno.txtEmail.Text = Email
        okno.txtHeslo.Text = Heslo
        okno.btLog.PerformClick()
        ' The right credentials are refused while the account file holds active#0.
        Assert.Equal({"Váš účet není aktivní"}, Dialogy)
        Assert.False(okno.IsDisposed)
        okno.Close()
    End Sub

    <Fact>
    Sub NeznamyUcetZustaneCerveny()
        ' An empty ID and an ID with no account file both leave login disabled and offer restore.
        For Each ID In {"", "T-neni-na-serveru"}
            SaveSetting("Caldario", "Trezor", "UserID", ID)
            Dim okno = Prihlaseni()
            Assert.NotEqual(Zelena, okno.SS1.BackColor)
            Assert.False(okno.btLog.Enabled)
            Assert.True(okno.btObnova.Visible)
            okno.Close()
        Next
    End Sub

    ' Account restore: the ID typed in is saved as UserID; one under 10 characters changes nothing.
    <Fact>
    Sub ObnovaUlozeID()
        SaveSetting("Caldario", "Trezor", "UserID", "")
        Dim okno = Prihlaseni()
        ' Nine characters are too short, so UserID stays empty.
        Odpovidej("123456789")
        okno.btObnova.PerformClick()
        Assert.Contains("Zadejte ID uživatele pro obnovu, který jste obdrželi od tech. podpory", Dialogy)
        Assert.Equal("", GetSetting("Caldario", "Trezor", "UserID", ""))
        Odpovidej("T-obnova-12")
        ' Application.Restart, which follows, is refused in the test host.
        Assert.Throws(Of NotSupportedException)(Sub() okno.btObnova.PerformClick())
        ' UserID was saved before the refused restart.
        Assert.Equal("T-obnova-12", GetSetting("Caldario", "Trezor", "UserID", ""))
        okno.Close()
    End Sub
End Class
