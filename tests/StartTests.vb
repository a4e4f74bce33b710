Public Class StartTests
    ' Program start: My.Application creates SplashScreen1 as the splash screen and frmLoginForm as the main form.
    <Fact>
    Sub StartVytvoriUvodniObrazovkuAPrihlaseni()
        Dim aplikace = Global.Daldelin.My.MyProject.Application
        For Each krok In {"OnCreateSplashScreen", "OnCreateMainForm"}
            aplikace.GetType().GetMethod(krok, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(aplikace, Nothing)
        Next
        Assert.IsType(Of SplashScreen1)(aplikace.SplashScreen)
        Assert.IsType(Of frmLoginForm)(aplikace.GetType().GetProperty("MainForm", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(aplikace))
    End Sub
End Class
