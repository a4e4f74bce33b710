Option Strict On
Option Explicit On


Namespace My

    'POZNÁMKA: Tento soubor je automaticky generován; neupravujte jej přímo.  Chcete-li provést změny,
    ' nebo pokud narazíte v tomto souboru na chyby při sestavování, přejděte do Návrháře projektu
    ' (přejděte do vlastností projektu nebo poklikejte na uzel Můj projekt v Průzkumníku řešení) a proveďte změny na kartě Aplikace.
    '
    Partial Friend Class MyApplication

        <Global.System.Diagnostics.DebuggerStepThroughAttribute()> _
        Public Sub New()
            MyBase.New(Global.Microsoft.VisualBasic.ApplicationServices.AuthenticationMode.Windows)
            Me.IsSingleInstance = False
            Me.EnableVisualStyles = True
            Me.SaveMySettingsOnExit = True
            Me.ShutDownStyle = Global.Microsoft.VisualBasic.ApplicationServices.ShutdownMode.AfterAllFormsClose
        End Sub

        <Global.System.Diagnostics.DebuggerStepThroughAttribute()> _
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.Daldelin.frmLoginForm
        End Sub

        <Global.System.Diagnostics.DebuggerStepThroughAttribute()> _
        Protected Overrides Sub OnCreateSplashScreen()
            Me.SplashScreen = Global.Daldelin.SplashScreen1
        End Sub
    End Class
End Namespace
