Imports Cryptus
Public Class frmLoginForm
    Sub New()

        ' Toto volání je vyžadováno návrhářem.
        InitializeComponent()

        ' Přidejte libovolný inicializační kód za volání InitializeComponent().

    End Sub

    ''' <summary>
    ''' Drag state for moving the borderless window by the SS1 strip: ms_x and ms_y hold the last
    ''' screen cursor position, ms_a and ms_b the press point inside SS1, and ms_r is True only
    ''' while a drag is in progress.
    ''' </summary>
    Dim ms_x%, ms_y%, ms_a, ms_b
    Dim ms_r As Boolean = False

    Private Sub SS1_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles SS1.MouseDown
        ms_x = Cursor.Position.X : ms_y = Cursor.Position.Y
        ms_r = True : ms_a = e.Location.X : ms_b = e.Location.Y
    End Sub

    Private Sub SS1_MouseLeave(sender As Object, e As System.EventArgs) Handles SS1.MouseLeave
        ms_r = False
    End Sub

    ''' <summary>
    ''' Handles moves over both the form and SS1. The window is placed from the cursor position
    ''' stored by the previous event, then the new position is stored. For example, a press at
    ''' screen (500,300) at offset (20,10) puts the form at (480,290) on the next move.
    ''' </summary>
    Private Sub SS1_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove, SS1.MouseMove
        If ms_r = False Then Return
        Me.Left = ms_x - ms_a : Me.Top = ms_y - ms_b : ms_x = Cursor.Position.X : ms_y = Cursor.Position.Y : ms_r = True
    End Sub

    Private Sub SS1_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles SS1.MouseUp
        ms_r = False
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Checks the typed email and password against the x_FTP fields, which are read after
    ''' load_config runs. Each failed check shows a message and exits.
    ''' </summary>
    Private Sub Prihlasit(sender As Object, e As EventArgs) Handles btLog.Click
        ' Any runtime error in this routine skips the remaining steps and shows the Err101
        ' message.
        On Error GoTo L0
        load_config()
        Dim heslo As Boolean
        heslo = False
        ' If either box is empty, the routine returns without any message.
        If txtEmail.Text = "" Or txtHeslo.Text = "" Then
            Exit Sub
        End If

        If x_FTP.c_email <> txtEmail.Text Then
            MsgBox("Přihlašovací údaje nejsou v pořádku!", vbCritical)
            txtHeslo.Text = ""
            Exit Sub
        End If
        If x_FTP.c_pass1 <> txtHeslo.Text Then
            MsgBox("Přihlašovací údaje nejsou v pořádku!", vbCritical)
            txtHeslo.Text = ""
            Exit Sub
        End If
        ' An account whose c_active is 0 is refused, and the password is left in the box.
        If x_FTP.c_active = 0 Then
            MsgBox("Váš účet není aktivní", vbCritical)
            Exit Sub
        End If

        heslo = True


        ' This is always True at this point, because every failed check has already exited.
        If heslo = True Then
            ' Stores the email so that frmLoginForm_Load can fill it in on the next start.
            SaveSetting("Caldario", "Trezor", "email", txtEmail.Text)

            ' Re-enables every top-level control of the main form before it is shown.
            For Each prvek In frmHlavniNew.Controls
                prvek.enabled = True
            Next
            frmHlavniNew.txtUzivatel.Text = x_FTP.c_jmeno & " " & x_FTP.c_prijmeni
            frmHlavniNew.Show()
            Me.Close()
        End If
        Exit Sub
L0:
        MsgBox("Neočekávaná chyba Err101", vbCritical)
    End Sub
    ''' <summary>
    ''' The login form stays hidden after the registration dialog closes.
    ''' </summary>
    Private Sub btReg_Click(sender As Object, e As EventArgs) Handles btReg.Click
        Me.Hide()
        frmHlavniNew.Hide()
        frmRegForm.ShowDialog()


    End Sub
    Private Sub frmLoginForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim myFonts As New System.Drawing.Text.PrivateFontCollection
        txtVerze.Text = My.Application.Info.Version.ToString
        frmHlavniNew.txtVerze.Text = My.Application.Info.Version.ToString

        ' The default True makes a missing "sname" setting count as enabled, so the saved email is
        ' filled in.
        If GetSetting("Caldario", "Trezor", "sname", True) Then
            txtEmail.Text = GetSetting("Caldario", "Trezor", "email", "")

        End If

        If txtEmail.Text <> "" Then
            ' If the email is already known, focus goes straight to the password box.
            txtHeslo.Select()
        End If

        load_config()
        Dim MainFont As String = "Ubuntu-R.ttf"
        ' The font file must sit next to the executable, and the first family in the collection is
        ' used.
        myFonts.AddFontFile(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, MainFont))
        Dim MainF As New Font(myFonts.Families(0), 8, FontStyle.Regular)

        ' Only the form's direct child controls are assigned the font here.
        For Each Ctrl In Me.Controls
            Ctrl.font = MainF
        Next

    End Sub
    ''' <summary>
    ''' Chooses the form's state from the stored user ID. If the .usk file for that ID downloads,
    ''' login is enabled and recovery and registration are hidden. With no ID or a failed download,
    ''' login is disabled and recovery is shown.
    ''' </summary>
    Private Sub load_config()
        On Error GoTo L0
        x_CryptoFile.SmlouvaID = GetSetting("Caldario", "Trezor", "UserID", "")

        If x_CryptoFile.SmlouvaID <> "" Then
            x_FTP.LocalFile = My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData & "\" & x_CryptoFile.SmlouvaID & ".usk"
            Dim stahnout As Boolean
            stahnout = x_FTP.DownloadFtpLogin(x_FTP.FTPserver & "data/" & x_CryptoFile.SmlouvaID & ".usk", x_FTP.LocalFile)
            If stahnout = True Then
                btLog.Enabled = True
                btObnova.Visible = False
                btReg.Visible = False
                SS1.BackColor = Color.FromArgb(24, 188, 156)
            Else
                btLog.Enabled = False
                btObnova.Visible = True
                SS1.BackColor = Color.FromArgb(255, 192, 192)
            End If
        Else
            btLog.Enabled = False
            btObnova.Visible = True
            SS1.BackColor = Color.FromArgb(255, 192, 192)
        End If
        Exit Sub
L0:
        MsgBox("Neočekávaná chyba Err102", vbCritical)

    End Sub

    ''' <summary>
    ''' Saves a recovery ID and restarts, so that Load and load_config run again with it.
    ''' </summary>
    Private Sub btObnova_Click(sender As Object, e As EventArgs) Handles btObnova.Click
        Dim oznaceniSmlouvy As String
        oznaceniSmlouvy = InputBox("Zadejte ID uživatele pro obnovu, který jste obdrželi od tech. podpory")
        If oznaceniSmlouvy = "" Then
            Exit Sub
        End If
        ' IDs shorter than 10 characters are ignored without a message.
        If Len(oznaceniSmlouvy) < 10 Then
            Exit Sub
        End If
        SaveSetting("Caldario", "Trezor", "UserID", oznaceniSmlouvy)
        Application.Restart()

    End Sub

    Private Sub txtHeslo_KeyDown(sender As Object, e As KeyEventArgs) Handles txtHeslo.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Prihlasit does not read its EventArgs, so passing Nothing is harmless.
            Prihlasit(sender, Nothing)
        End If
    End Sub
    Private Sub PictureBox1_MouseEnter(sender As Object, e As EventArgs) Handles PictureBox1.MouseEnter
        sender.backcolor = Color.FromArgb(255, 255, 128, 128)
    End Sub

    Private Sub PictureBox1_MouseLeave(sender As Object, e As EventArgs) Handles PictureBox1.MouseLeave
        sender.backcolor = Color.Transparent
    End Sub

    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Compares the server's version with the running one and offers the installer if the server's
    ''' is newer.
    ''' </summary>
    Private Sub frmLoginForm_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Dim FTPVersion, localVersion As Version
        Dim odpoved
        Dim vysledek As String = x_FTP.GetVersion
        ' A "False" result is turned into "0" and then treated as an unreachable server.
        If vysledek = "False" Then
            vysledek = 0
        End If

        If vysledek = "0" Then
            MsgBox("Server není dostupný")
            btLog.Enabled = False
            btObnova.Enabled = False
            btReg.Enabled = False
            Exit Sub
        End If
        localVersion = My.Application.Info.Version
        FTPVersion = New Version(vysledek)

        If FTPVersion > localVersion Then
            SplashScreen1.Close()
            odpoved = MsgBox("Používáte neaktuální verzi programu. Chcete stáhnout novou verzi?", vbOKCancel + vbInformation)
        End If

        ' odpoved is set only when a newer version exists, so otherwise no download happens.
        If odpoved = vbOK Then
            ' The installer is saved to the desktop, with progress shown on the main form's PB1,
            ' and is started only if DownloadFile returns True.
            If x_FTP.DownloadFile("download/CaldarioTrezorSetup.exe", My.Computer.FileSystem.SpecialDirectories.Desktop & "\CaldarioTrezorSetup.exe", frmHlavniNew.PB1, "") Then
                Process.Start(My.Computer.FileSystem.SpecialDirectories.Desktop & "\CaldarioTrezorSetup.exe")
            End If
        End If
    End Sub
End Class
