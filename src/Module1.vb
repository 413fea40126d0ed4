Module Module1
    ' The program's folder and file name: AppPath & "\" & AppName is the running exe.
    Public AppPath As String = My.Application.Info.DirectoryPath
    Public AppName As String = System.IO.Path.GetFileName(System.Reflection.Assembly.GetExecutingAssembly().Location)

    ' The sync's state: check_update sets it, TimerRefreshStatus shows it, ButtonSync and
    ' ButtonExit ask it to stop.
    Public UpdateProductVal As Integer = 0
    Public UpdateProductMax As Integer = 0
    Public UpdateProductInfo As String = ""
    Public StopProcess As Boolean = False

    ' Runs sql on that database. A query returns the first column of the first row as text ("" for
    ' no row or NULL); anything else returns "". Any failure returns "F".
    Public Function SQL_quiry(ByVal connectionString As String, ByVal sql As String, ByVal isQuery As Boolean) As String
        Try
            Using conn As New SqlClient.SqlConnection(connectionString)
                conn.Open()
                Dim cmd As New SqlClient.SqlCommand(sql, conn)
                If Not isQuery Then
                    cmd.ExecuteNonQuery()
                    Return ""
                End If
                Using reader As SqlClient.SqlDataReader = cmd.ExecuteReader()
                    Dim result As String = ""
                    If reader.Read() AndAlso Not reader.IsDBNull(0) Then result = reader.GetValue(0).ToString
                    Return result
                End Using
            End Using
        Catch ex As Exception
            Return "F"
        End Try
    End Function

    Public Function SQL_quiry1(ByVal sql As String, ByVal isQuery As Boolean) As String
        Return SQL_quiry(My.Settings.ConnectionString, sql, isQuery)
    End Function

    ' The remote connection string with the configured timeout and, when given, that database.
    ' "F" when the host can't be reached.
    Public Function exp_sql_ConnectionString(ByVal connectionString As String, ByVal database As String) As String
        Try
            Dim builder As New SqlClient.SqlConnectionStringBuilder(connectionString)
            builder.ConnectTimeout = My.Settings.RemoteConnectTimeOut
            If database <> "" Then builder.InitialCatalog = database
            Using conn As New SqlClient.SqlConnection(builder.ConnectionString)
                conn.Open()
            End Using
            Return builder.ConnectionString
        Catch ex As Exception
            Return "F"
        End Try
    End Function

    ' One row into Sys_log_All. A log that fails doesn't stop the sync.
    Public Sub Set_log_sale(ByVal id As String, ByVal text As String, ByVal stepNo As Double)
        Try
            Using conn As New SqlClient.SqlConnection(My.Settings.ConnectionString)
                conn.Open()
                Dim cmd As New SqlClient.SqlCommand("INSERT INTO Sys_log_All (LogTime, LogID, LogText, StepNo) VALUES (@LogTime, @LogID, @LogText, @StepNo)", conn)
                cmd.Parameters.Add("@LogTime", SqlDbType.DateTime).Value = Now
                cmd.Parameters.Add("@LogID", SqlDbType.NVarChar).Value = id
                cmd.Parameters.Add("@LogText", SqlDbType.NVarChar).Value = text
                cmd.Parameters.Add("@StepNo", SqlDbType.Float).Value = stepNo
                cmd.ExecuteNonQuery()
            End Using
        Catch ex As Exception
        End Try
    End Sub

    ' Brings the local database to version 19.
    Public Sub updatedatabase()
        SQL_quiry1("alter table [Products] add timestamp [nvarchar](128) NULL", False)
        If SQL_quiry1("SELECT count(*) FROM String WHERE (TaxType = 5)", True) = "0" Then
            SQL_quiry1("INSERT INTO String (TaxType, LanguageName) VALUES (5, N'19')", False)
        Else
            SQL_quiry1("UPDATE String SET LanguageName = N'19' WHERE (TaxType = 5)", False)
        End If
    End Sub

    ' Sends one plain-text mail as the config file's system.net/mailSettings/smtp section sets it;
    ' Mono's SmtpClient doesn't read that section by itself. False on any failure.
    Public Function SentMail(ByVal subject As String, ByVal body As String, ByVal toAddress As String) As Boolean
        Try
            Dim settings As System.Net.Configuration.SmtpSection = System.Configuration.ConfigurationManager.GetSection("system.net/mailSettings/smtp")
            Dim client As New System.Net.Mail.SmtpClient(settings.Network.Host, settings.Network.Port)
            client.DeliveryMethod = settings.DeliveryMethod
            client.PickupDirectoryLocation = settings.SpecifiedPickupDirectory.PickupDirectoryLocation
            Using message As New System.Net.Mail.MailMessage(settings.From, toAddress, subject, body)
                client.Send(message)
            End Using
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ' Runs a Windows command line hidden.
    Public Sub CMD_line(ByVal command As String)
        Dim info As New ProcessStartInfo("cmd", "/c " & command)
        info.WindowStyle = ProcessWindowStyle.Hidden
        info.CreateNoWindow = True
        info.UseShellExecute = False
        Process.Start(info)
    End Sub
End Module
