' Runs MySQL queries and sends mail for the rest of the program. Each query function opens a new
' connection from connString, keeps it in the shared conn field only for the length of the call,
' closes it and sets conn back to Nothing. Success or failure is reported through the ByRef
' sResult, which becomes SUCCESS, or ERROR followed by the exception message, while the return
' value stays empty or zero on failure. executeSQL and executeDMLSQL bind extra arguments to @p0,
' @p1 and so on, and getAllMonth builds select-list text for a per-day pivot of one month.
Imports MySql.Data.MySqlClient

Module x_MySQLn
    ''' <summary>
    ''' Shared by the three query functions, each of which overwrites it at the start, so it holds a
    ''' connection only while one of them runs.
    ''' </summary>
    Public conn As MySqlConnection
    ''' <summary>
    ''' Read from application settings when the module is first used; every query reads this field,
    ''' so assigning it redirects later queries.
    ''' </summary>
    Public connString As String = My.Settings.connString


    Public SUCCESS As String = "SUCCESS"
    ''' <summary>
    ''' Failure text is this value, a colon, a space and the exception message, so callers should
    ''' compare sResult with SUCCESS rather than with this value alone.
    ''' </summary>
    Public SERROR As String = "ERROR"

    Public Function executeSQL(ByVal sSql As String, ByRef sResult As String, ParamArray parametry() As Object) As DataTable
        '*************************************************************************************/
        'Metoda pro provedeni vybiraciho SQL dotazu.
        '--------------------------------------------
        '10.2.2011 - Functional version
        '*************************************************************************************/
        Dim dTable As DataTable = New DataTable
        Dim adapter = New MySqlDataAdapter()
        conn = New MySqlConnection

        Try
            conn.ConnectionString = connString
            conn.Open()
            Dim cmd As MySqlCommand = New MySqlCommand()
            cmd.CommandText = sSql
            cmd.Connection = conn
            ' Extra arguments are bound by position: passing 5 and "x" binds @p0 to 5 and @p1 to
            ' "x"; with no extra arguments UBound gives -1 and the loop is skipped.
            For i = 0 To UBound(parametry) : cmd.Parameters.AddWithValue("@p" & i, parametry(i)) : Next
            adapter.SelectCommand = cmd
            adapter.Fill(dTable)
            conn.Close()

            sResult = SUCCESS

        Catch ex As Exception
            'Connection could not be made
            sResult = SERROR & ": " & ex.Message
            ' If Open itself failed the connection is not open, so Close runs only when the
            ' failure came after opening.
            If conn.State = ConnectionState.Open Then
                conn.Close()
            End If

        End Try

        conn = Nothing
        ' On failure the table is empty, which looks the same as a query with no rows, so callers
        ' must check sResult.
        Return dTable
    End Function

    Public Function executeDMLSQL(ByVal sSql As String, ByRef sResult As String, ParamArray parametry() As Object) As Integer
        '*************************************************************************************/
        'Metoda pro provedeni DML (INSERT, UPDATE, DELETE) SQL dotazu.
        'Funkce vraci pocet updatovanych radek
        '--------------------------------------------
        '10.2.2011 - Functional version
        '*************************************************************************************/
        Dim iAffected As Integer = 0
        conn = New MySqlConnection


        Try
            conn.ConnectionString = connString
            conn.Open()
            Dim cmd As MySqlCommand = New MySqlCommand()
            cmd.CommandText = sSql
            cmd.Connection = conn
            For i = 0 To UBound(parametry) : cmd.Parameters.AddWithValue("@p" & i, parametry(i)) : Next
            ' Holds the number of rows changed; it stays 0 on failure, so a 0 alone does not show
            ' whether the statement ran.
            iAffected = cmd.ExecuteNonQuery()
            conn.Close()

            sResult = SUCCESS

        Catch ex As Exception
            'Connection could not be made
            sResult = SERROR & ": " & ex.Message
            If conn.State = ConnectionState.Open Then
                conn.Close()
            End If

        End Try

        conn = Nothing
        Return iAffected
    End Function

    ''' <summary>
    ''' Takes no parameters, so any values must be written into sSql; each result set of a
    ''' multi-statement query becomes its own table in the DataSet.
    ''' </summary>
    Public Function executeSQL_dset(ByVal sSql As String, ByRef sResult As String) As DataSet
        '*************************************************************************************/
        'Metoda pro provedeni vybiraciho SQL dotazu.
        'Funkce vraci DataSet naplneny  vysledky dotazu
        '--------------------------------------------
        '29.4.2011 - Functional version
        '*************************************************************************************/

        Dim dset As DataSet = New DataSet
        Dim adapter = New MySqlDataAdapter()
        conn = New MySqlConnection

        Try
            conn.ConnectionString = connString
            conn.Open()

            Dim cmd As MySqlCommand = New MySqlCommand()
            cmd.CommandText = sSql
            cmd.Connection = conn
            adapter.SelectCommand = cmd
            adapter.Fill(dset)
            conn.Close()

            sResult = SUCCESS

        Catch ex As Exception
            'Connection could not be made
            sResult = SERROR & ": " & ex.Message
            If conn.State = ConnectionState.Open Then
                conn.Close()
            End If

        End Try

        conn = Nothing
        Return dset
    End Function

    Public Function getAllMonth(ByVal sdate As String) As String
        Dim sSQld As String = ""
        ' Reads the month from characters 4 to 5 and the year from characters 7 to 10, so sdate
        ' must follow a dd.mm.yyyy layout; month 02 in a leap year gives 29 days.
        Dim iMonthDays As Integer = DateTime.DaysInMonth(sdate.Substring(6, 4), sdate.Substring(3, 2))
        For i = 1 To iMonthDays
            ' For day 3 this appends , max(case when day(att_date)=3 then att_flag else '' end) as
            ' '3'; the leading comma means the text follows existing select columns, and max folds
            ' each group's rows into one value per day column.
            sSQld = sSQld & ", max(case when day(att_date)=" & i & " then att_flag else '' end) as '" & i & "' "
        Next

        Return sSQld
    End Function
    ''' <summary>
    ''' No return type is declared, so the result is an Object holding True when the mail is sent,
    ''' or False on any failure after the error message is shown in a message box.
    ''' </summary>
    Public Function SendMail(KOMU As String, Predmet As String, BODY As String, Optional ODKOHO As String = "trezor@mail.example")
        Try
            Dim mail As New Net.Mail.MailMessage
            mail.From = New Net.Mail.MailAddress(ODKOHO)
            mail.To.Add(KOMU)
            mail.Subject = Predmet
            mail.Body = BODY
            ' The body is sent as HTML, so callers pass markup rather than plain text.
            mail.IsBodyHtml = True

            Dim smtp As New Net.Mail.SmtpClient
            Dim NetCr As New Net.NetworkCredential(My.Settings.SMTPuser, My.Settings.SMTPpass)
            smtp.Credentials = NetCr
            ' Port 587 is used with EnableSsl set, while the server name and login come from
            ' application settings.
            smtp.Port = 587
            smtp.EnableSsl = True
            smtp.Host = My.Settings.SMTPserver

            smtp.Send(mail)
            Return True
        Catch ex As Exception
            MsgBox(ErrorToString)
            Return False
        End Try
    End Function
End Module
