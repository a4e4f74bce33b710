Option Strict Off
Imports System
Imports System.IO
Imports System.Net
Imports System.Text
Imports System.Security.Cryptography
Imports System.Reflection

Module x_FTP
    ''' <summary>
    ''' Connection settings are read from My.Settings once, when the module is first used; every
    ''' request in this module builds its credentials from these three fields, and FTPserver is used
    ''' as a URL prefix that paths are appended to directly.
    ''' </summary>
    Public FTPuser As String = My.Settings.FTPuser
    Public FTPpass As String = My.Settings.FTPpass
    Public FTPserver As String = My.Settings.FTPserver

    Public LocalFile As String = ""
    Public UploadFolder As String
    ''' <summary>
    ''' The c_ fields are filled by DownloadFtpLogin, and none of them are cleared before a new
    ''' load, so a field whose key is missing keeps any value from an earlier call.
    ''' </summary>
    Public c_jmeno As String = ""
    Public c_prijmeni As String = ""
    Public c_pass1 As String = ""
    Public c_tarif As String = ""
    Public c_email As String = ""
    Public c_active As String = ""
    Public c_passscrypt As String = ""
    Public c_telefon As String = ""
    Public c_zavazek As String = ""
    Public c_kapacita_reg As String = ""
    Public c_registrace As String = ""

    Public c_ulice As String = ""
    Public c_cp As String = ""
    Public c_mesto As String = ""

    Public c_akt_velikost As String = ""


    ''' <summary>
    ''' Queue of folder paths filled by FTPGetAllFolders; Collection is 1-based, so its first entry
    ''' is FTPFOLDERS(1).
    ''' </summary>
    Public FTPFOLDERS As New Collection
    Private IndexSlozky As Integer

    ''' <summary>
    ''' Walks the tree breadth-first by treating FTPFOLDERS as a queue: it lists cesta, appends each
    ''' child as cesta/name, then recurses into the next queued entry. When IndexSlozky passes the
    ''' collection's count, the index access throws and the Catch ends the walk silently; any
    ''' listing failure ends it the same way.
    ''' </summary>
    Function FTPGetAllFolders(ByVal cesta As String)
        ' The cursor resets only when the queue is empty, so calling again without clearing
        ' FTPFOLDERS continues from the old position.
        If FTPFOLDERS.Count = 0 Then IndexSlozky = 0
        Try
            Dim FolderA As String
            Dim FTP_CON As System.Net.FtpWebRequest = DirectCast(System.Net.WebRequest.Create(FTPserver & cesta), System.Net.FtpWebRequest)
            FTP_CON.Method = System.Net.WebRequestMethods.Ftp.ListDirectory
            FTP_CON.Credentials = New System.Net.NetworkCredential(FTPuser, FTPpass)
            Dim Response As System.Net.FtpWebResponse = DirectCast(FTP_CON.GetResponse, System.Net.FtpWebResponse)
            Dim ResponseStream As System.IO.Stream = Response.GetResponseStream()
            Dim sr As New System.IO.StreamReader(ResponseStream, System.Text.Encoding.Default, True)
            Do
                FolderA = sr.ReadLine()
                ' Entries whose names end in "encrypt" are not queued. At end of stream ReadLine
                ' returns Nothing, which VB compares equal to "", so neither check adds it and the
                ' loop ends; a blank line also ends the loop early.
                If Right(FolderA, 7) <> "encrypt" Then
                    If FolderA <> "" Then
                        FTPFOLDERS.Add(cesta & "/" & FolderA)
                    End If

                End If
            Loop Until FolderA = ""
            ResponseStream.Close()
            sr.Close()
            Response.Close()

            ' For example, after listing the root with two children, the cursor moves from 0 to 1
            ' and the recursion lists FTPFOLDERS(1).
            IndexSlozky += 1
            FTPGetAllFolders(FTPFOLDERS(IndexSlozky))
        Catch ex As Exception

        End Try


    End Function

    ''' <summary>
    ''' Downloads data/num.ver and returns its whole text, including any trailing line break.
    ''' </summary>
    Function GetVersion() As String
        Try
            Dim buffer As String = ""
            Dim FTP_CON As System.Net.FtpWebRequest = DirectCast(System.Net.WebRequest.Create(FTPserver & "data/num.ver"), System.Net.FtpWebRequest)
            FTP_CON.Method = System.Net.WebRequestMethods.Ftp.DownloadFile
            FTP_CON.Credentials = New System.Net.NetworkCredential(FTPuser, FTPpass)
            Dim Response As System.Net.FtpWebResponse = DirectCast(FTP_CON.GetResponse, System.Net.FtpWebResponse)
            Dim ResponseStream As System.IO.Stream = Response.GetResponseStream()
            Dim sr As New System.IO.StreamReader(ResponseStream, System.Text.Encoding.Default, True)
            buffer = sr.ReadToEnd()
            ResponseStream.Close()
            sr.Close()
            Response.Close()
            Return buffer
        Catch ex As Exception
            ' With Option Strict Off the Integer 0 is converted to the String "0", so callers
            ' receive "0" on any failure.
            Return 0
        End Try
    End Function

#Region "stažení hesla ložnr"
    ''' <summary>
    ''' Reads a key#value text file from the full URL Odkud into the c_ fields, decrypting pas1 and
    ''' telefon with the key from ZjistiPass(SmlouvaID), which is also kept in c_passscrypt for
    ''' later re-encryption.
    ''' </summary>
    Function DownloadFtpLogin(ByVal Odkud As String, ByVal KAM As String) As Boolean
        Try
            Dim FromA(1) As String
            Dim buffer As String
            Dim FTP_CON As System.Net.FtpWebRequest = DirectCast(System.Net.WebRequest.Create(Odkud), System.Net.FtpWebRequest)
            FTP_CON.Method = System.Net.WebRequestMethods.Ftp.DownloadFile
            FTP_CON.Credentials = New System.Net.NetworkCredential(FTPuser, FTPpass)

            Dim Response As System.Net.FtpWebResponse = DirectCast(FTP_CON.GetResponse, System.Net.FtpWebResponse)
            Dim ResponseStream As System.IO.Stream = Response.GetResponseStream()

            Dim sr As New System.IO.StreamReader(ResponseStream, System.Text.Encoding.Default, True)
            Dim pass As String = ZjistiPass(SmlouvaID)
            c_passscrypt = pass
            ' Reading stops at the first blank line, at end of stream or on a read error, since
            ' all three leave buffer empty.
            Do
                Try
                    buffer = sr.ReadLine()
                Catch ex As Exception
                    buffer = ""
                End Try
                ' A line without "#" gives a one-element array; it is harmless unless its text
                ' matches a Case, where FromA(1) throws and the outer Catch returns False.
                FromA = Split(buffer, "#")
                Select Case FromA(0)
                    Case "Jmeno"
                        c_jmeno = FromA(1)
                    Case "Prijmeni"
                        c_prijmeni = FromA(1)
                    Case "tarif"
                        c_tarif = FromA(1)
                    Case "email"
                        c_email = FromA(1)
                    Case "pas1"
                        c_pass1 = Cryptus.Crypto.Decrypt(FromA(1), pass)
                    Case "active"
                        c_active = FromA(1)
                    Case "zavazek"
                        c_zavazek = FromA(1)
                    Case "kapacita_reg"
                        c_kapacita_reg = FromA(1)
                    Case "telefon"
                        c_telefon = Cryptus.Crypto.Decrypt(FromA(1), pass)
                    Case "registrace"
                        c_registrace = FromA(1)
                    Case "akt_velikost"
                        ' CLng normalises the number, so "007" is stored as "7"; non-numeric text
                        ' throws and the whole load returns False.
                        If FromA(1) = "" Then FromA(1) = 0
                        c_akt_velikost = CStr(CLng(FromA(1)))
                    Case "ulice"
                        c_ulice = FromA(1)
                    Case "cp"
                        c_cp = FromA(1)
                    Case "mesto"
                        c_mesto = FromA(1)
                End Select


            Loop Until buffer = ""
            If c_akt_velikost = "" Then c_akt_velikost = 0
            sr.Close()

            Response.Close()
            ' Success is judged only by a non-empty first name, not by the other fields.
            If c_jmeno = "" Then
                Return False
            Else
                Return True
            End If

        Catch ex As Exception
            Return False
        End Try


    End Function
#End Region

#Region "načtení seznamu souborů"
    ''' <summary>
    ''' Lists a folder relative to FTPserver and returns the names as a Collection. On Error Resume
    ''' Next skips any failing statement, so a failed request typically yields an empty collection
    ''' instead of an exception.
    ''' </summary>
    Function FTPreader(ByVal Slozka As String) As Collection
        ' Metoda vrací kolekci souborů z adresáře na FTP serveru
        On Error Resume Next

        Dim ftp As FtpWebRequest = DirectCast(WebRequest.Create(FTPserver & "\" & Slozka), FtpWebRequest)

        Dim FileList() As String
        Dim i As Integer
        Dim response As FtpWebResponse
        Dim stream As IO.Stream
        Dim reader As IO.StreamReader
        Dim data As String()
        Dim FolderCollection As New Collection

        ' Konfigurace FTP
        ftp.Method = WebRequestMethods.Ftp.ListDirectoryDetails
        ftp.Credentials = New NetworkCredential(FTPuser, FTPpass)

        response = ftp.GetResponse          ' Získání odpovědi ze FTP serveru
        stream = response.GetResponseStream ' Datový stream
        reader = New IO.StreamReader(stream)
        data = reader.ReadToEnd.Split(New Char() {Chr(13), Chr(10)}, StringSplitOptions.RemoveEmptyEntries) ' Pole všech položek v adresáři
        ' Postupné přidávání jednotlivých položek do kolekce pro potřebu návratové datové hodnoty metody
        For i = 0 To UBound(data)
            FileList = Split(data(i), " ")
            ' The name is taken as the last space-separated token of each detail line, so a name
            ' containing spaces is returned as its final word only.
            FolderCollection.Add(FileList(UBound(FileList)))
        Next

        stream.Close()
        response.Close()
        reader.Close()
        Return FolderCollection

    End Function

#End Region

#Region "mazání souboru"
    ''' <summary>
    ''' Deletes FTPserver &amp; file_name; only after the server accepts does it mark row id of
    ''' DGV2, so a failed delete leaves the grid unchanged and returns False.
    ''' </summary>
    Function FtpFileDelete(ByVal file_name As String, ByVal id As Integer) As Boolean
        Dim ftp As FtpWebRequest = DirectCast(WebRequest.Create(FTPserver & file_name), FtpWebRequest)
        ' Konfigurace FTP
        ftp.Credentials = New NetworkCredential(FTPuser, FTPpass)
        ftp.Method = WebRequestMethods.Ftp.DeleteFile

        Try
            Dim response As WebResponse = ftp.GetResponse()
            response.Close()
            frmHlavniNew.DGV2.Rows(id).Cells(0).Value = My.Resources.delete
            ' The text change from "encrypt" to "deleted" is what the grid shows as the file's new
            ' state.
            frmHlavniNew.DGV2.Rows(id).Cells(1).Value = Replace(frmHlavniNew.DGV2.Rows(id).Cells(1).Value, "encrypt", "deleted")
        Catch ex As Exception
            Return False
        End Try
        Return True

    End Function
#End Region

#Region "mazání složky"
    Function FtpFolderDelete(ByVal folder_name As String) As Boolean
        Dim FolderCollection As New Collection
        Dim items As Object
        ' Získání pole id složek, které jsou v mazané složce uloženy
        Dim array() As String = Split(folder_name, "/")
        FolderCollection = FTPreader(array(array.Count - 2) & "/" & array(array.Count - 1)) ' Poslední složka


        Dim ftp As FtpWebRequest
        Dim i As Integer = 0
        frmHlavniNew.Refresh()
        ' Files are deleted in listing order and grid rows are marked from row 0 upward, one per
        ' successful delete, so rows are matched by position rather than by name.
        For Each items In FolderCollection

            ' Konfigurace FTP
            ftp = DirectCast(System.Net.WebRequest.Create(folder_name & "/" & items), FtpWebRequest)
            ftp.Credentials = New NetworkCredential(FTPuser, FTPpass)
            ftp.Method = WebRequestMethods.Ftp.DeleteFile
            Try
                ' Smazání souboru na FTP
                Dim response As System.Net.WebResponse = ftp.GetResponse()
                response.Close()

                frmHlavniNew.DGV2.Rows(i).Cells(0).Value = My.Resources.delete
                frmHlavniNew.DGV2.Rows(i).Cells(1).Value = Replace(frmHlavniNew.DGV2.Rows(i).Cells(1).Value, "encrypt", "deleted")
                i = i + 1

            Catch ex As System.Exception

                ' The first failed delete returns at once, leaving the remaining files and the
                ' folder itself on the server.
                Return False
            End Try
        Next

        ' Konfigurace složky uložené na FTP serveru
        ftp = DirectCast(FtpWebRequest.Create(folder_name), FtpWebRequest)
        ftp.Credentials = New NetworkCredential(FTPuser, FTPpass)
        ftp.Method = WebRequestMethods.Ftp.RemoveDirectory
        Try
            ' Smazání složky na FTP
            Dim response As System.Net.WebResponse = ftp.GetResponse()
            response.Close()
        Catch e2 As WebException
            Return False
        End Try
        Return True
    End Function
#End Region

#Region "vytvoření složky"
    ''' <summary>
    ''' Creates one directory at the full URL folder_name; any failure is reported only as False.
    ''' </summary>
    Function FtpFolderCreate(ByVal folder_name As String) As Boolean
        ' Konfigurace FTP
        Dim ftp As FtpWebRequest = DirectCast(FtpWebRequest.Create(folder_name), FtpWebRequest)
        ftp.Credentials = New NetworkCredential(FTPuser, FTPpass)
        ftp.Method = WebRequestMethods.Ftp.MakeDirectory
        Try

            ' Pokus o vytvoření složky na FTP úložišti
            Using response As FtpWebResponse = DirectCast(ftp.GetResponse(), FtpWebResponse)
                response.Close()
            End Using
        Catch ex As Exception
            Return False
        End Try
        Return True


    End Function
#End Region

#Region "Upload souboru"
    Function UploadFile(ByVal _FileName As String, ByVal _Filestr As String, ByVal UploadPath As String) As Boolean
        Dim _FileInfo As New System.IO.FileInfo(_FileName)
        UploadPath = UploadPath & _Filestr
        UploadPath = RemoveDiacritism(UploadPath)
        ' Create FtpWebRequest object from the Url
        Dim Request As System.Net.FtpWebRequest = DirectCast(Net.WebRequest.Create(New System.Uri(UploadPath)), System.Net.FtpWebRequest)
        Request.Credentials = New System.Net.NetworkCredential(FTPuser, FTPpass)
        ' KeepAlive False closes the control connection after this upload, and the 20000 ms
        ' timeout bounds the wait for the request stream.
        Request.KeepAlive = False
        Request.Timeout = 20000
        Request.Method = System.Net.WebRequestMethods.Ftp.UploadFile
        Request.UseBinary = True
        Request.ContentLength = _FileInfo.Length

        Dim fs As System.IO.FileStream
        Dim buffLength As Integer = 2047
        ' buffLength - 1 is the upper bound, so the array holds exactly buffLength (2047) bytes,
        ' matching each Read call.
        Dim buff(buffLength - 1) As Byte
        ' Opens a file stream (System.IO.FileStream) to read the file to be uploaded
        fs = _FileInfo.OpenRead()
        Try
            ' Stream to which the file to be upload is written
            Dim strm As System.IO.Stream = Request.GetRequestStream()
            Dim contentLen As Integer = fs.Read(buff, 0, buffLength)

            Do While (contentLen <> 0)
                strm.Write(buff, 0, contentLen)
                contentLen = fs.Read(buff, 0, buffLength)
            Loop

            ' Close the file stream and the Request Stream

            strm.Close()
            strm.Dispose()
            fs.Close()
            fs.Dispose()
            Return True
        Catch ex As Exception
            fs.Close()
            fs.Dispose()
            Return False
        End Try

    End Function
#End Region

    ''' <summary>
    ''' Makes two requests: first the file size, to scale the progress bar, then the download
    ''' itself, copied to KAM in 1 KB chunks. Progres must be an EasyProgressBar; under Option
    ''' Strict Off any other control type fails at the assignment.
    ''' </summary>
    Function DownloadFile(ByVal Odkud As String, ByVal KAM As String, ByVal Progres As Control, Popis As String) As Boolean
        Dim buffer(1023) As Byte
        Dim bytesRead As Integer
        Dim ProgresMy As EasyProgressBar.EasyProgressBar
        ProgresMy = Progres

        Dim outstream As Stream
        Dim stazeno As Integer
        Dim Request1 As System.Net.FtpWebRequest = DirectCast(System.Net.WebRequest.Create(FTPserver & Odkud), System.Net.FtpWebRequest)
        Request1.Credentials = New System.Net.NetworkCredential(FTPuser, FTPpass)
        Request1.Method = System.Net.WebRequestMethods.Ftp.GetFileSize
        ' The size request is outside the Try, so its failure propagates to the caller instead of
        ' showing a message.
        Dim Response1 As FtpWebResponse = DirectCast(Request1.GetResponse, FtpWebResponse)
        Dim lengthF As Long = Response1.ContentLength
        Response1.Close()
        ' CInt limits this to sizes within the Integer range; a larger file throws here.
        ProgresMy.Maximum = CInt(lengthF)
        Try

            ' Request download from ftp
            Dim Request2 As FtpWebRequest = DirectCast(WebRequest.Create(FTPserver & Odkud), FtpWebRequest)
            Request2.Credentials = New NetworkCredential(FTPuser, FTPpass)
            Request2.Method = WebRequestMethods.Ftp.DownloadFile
            Dim instream As Stream = Request2.GetResponse.GetResponseStream
            outstream = File.Create(KAM)
            ' Read the file into the buffer and write it into the output stream
            bytesRead = 1
            While bytesRead >= 1
                bytesRead = instream.Read(buffer, 0, buffer.Length)
                If bytesRead > 0 Then
                    outstream.Write(buffer, 0, bytesRead)
                    stazeno += bytesRead
                    ProgresMy.Value = stazeno

                    frmHlavniNew.Label4.Text = Popis
                    ' DoEvents lets the form repaint the bar and label between chunks, since the
                    ' copy runs on the calling thread.
                    Application.DoEvents()
                End If
            End While
            outstream.Close()
            instream.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Return False
        End Try
        Return True


    End Function

    Function GetFolderInfo() As String
        Return ""

    End Function

End Module
