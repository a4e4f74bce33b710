Imports Cryptus
Imports System
Imports System.Globalization
Imports System.IO
Imports System.Text
Imports System.Linq
Imports System.Threading.ThreadPool
Module x_funkce
    ''' <summary>
    ''' Decomposes to FormD, so "č" becomes "c" plus a combining caron, drops the non-spacing marks,
    ''' recomposes and replaces spaces, e.g. "Nový soubor" becomes "Novy_soubor".
    ''' </summary>
    Public Function RemoveDiacritism(ByVal Text As String) As String
        Dim formD As String = Text.Normalize(System.Text.NormalizationForm.FormD)
        Dim stringbuilder As New StringBuilder
        For index As Integer = 0 To formD.Length - 1
            Dim uC As UnicodeCategory = CharUnicodeInfo.GetUnicodeCategory(formD(index))
            If uC <> UnicodeCategory.NonSpacingMark Then
                stringbuilder.Append(formD(index))
            End If
        Next
        Return Replace(stringbuilder.ToString.Normalize(System.Text.NormalizationForm.FormC), " ", "_")
    End Function

    ''' <summary>
    ''' Thresholds are strict, so exactly 1024 returns "1024 bytes" while 1536 returns "1.5 kB"; the
    ''' decimal separator follows the current culture.
    ''' </summary>
    Public Function SizeReduktion(ByVal velikost As Long) As String
        Dim GB As Long = 1073741824
        If velikost > GB Then
            Return Math.Round(velikost / GB, 2) & " GB"
        ElseIf velikost > 1048576 Then
            Return Math.Round(velikost / 1048576, 2) & " MB"
        ElseIf velikost > 1024 Then
            Return Math.Round(velikost / 1024, 2) & " kB"
        Else
            Return Math.Round(velikost, 2) & " bytes"
        End If
    End Function


    Sub ZmenitHesloAplikace(ByVal OldPas As String, ByVal NewPas As String, ByVal NewPas2 As String)
        If c_pass1 <> OldPas Then MsgBox("Staré heslo není správně", vbCritical) : Exit Sub
        If NewPas <> NewPas2 Then MsgBox("Nová hesla se neshodují", vbCritical) : Exit Sub
        ' Any diacritic or space changes the text, so such passwords are rejected.
        If RemoveDiacritism(NewPas) <> NewPas Then MsgBox("Heslo obsahuje nepovolené znaky", vbCritical) : Exit Sub
        ' Both passwords are encrypted with the key kept at login; the Replace below changes the
        ' file only where OldP occurs verbatim, and otherwise the old text is uploaded again.
        Dim OldP As String = Cryptus.Crypto.Encrypt(c_pass1, c_passscrypt)
        Dim NewP As String = Cryptus.Crypto.Encrypt(NewPas, c_passscrypt)
        Try
            '1) Creates a FtpWebRequest object to download
            Dim FTP_CON As System.Net.FtpWebRequest = DirectCast(System.Net.WebRequest.Create(FTPserver & "data/" & SmlouvaID & ".usk"), System.Net.FtpWebRequest)
            FTP_CON.Method = System.Net.WebRequestMethods.Ftp.DownloadFile
            FTP_CON.Credentials = New System.Net.NetworkCredential(FTPuser, FTPpass)

            '2)response 
            Dim Response As System.Net.FtpWebResponse = DirectCast(FTP_CON.GetResponse, System.Net.FtpWebResponse)
            Dim ResponseStream As System.IO.Stream = Response.GetResponseStream()

            '3) reads the data and closes the connection
            Dim sr As New System.IO.StreamReader(ResponseStream, System.Text.Encoding.Default, True)

            Dim Data As String = sr.ReadToEnd
            Data = Replace(Data, OldP, NewP)
            sr.Close()
            Response.Close()
            ' Print writes the text without an added line break, so the uploaded file matches the
            ' downloaded one apart from the replacement.
            FileOpen(3, LocalFile, OpenMode.Output)
            Print(3, Data)
            FileClose(3)
            If UploadFile(LocalFile, SmlouvaID & ".usk", FTPserver & "data/") = False Then
                MsgBox("Uložení hesla se nezdařilo", MsgBoxStyle.Critical)
            Else
                MsgBox("Změna byla úspěšně uložena, program bude restartován")
                ' The restart makes the application load the new password again.
                System.Windows.Forms.Application.Restart()
            End If


        Catch ex As Exception
            MsgBox("Uložení hesla se nezdařilo", MsgBoxStyle.Critical)
        End Try
    End Sub

End Module
