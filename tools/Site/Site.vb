Imports System.Diagnostics
Imports System.IO
Imports System.Net
Imports System.Threading
Imports System.Xml
Imports Npgsql

' Starts the site as it runs here: PostgreSQL with the schema loaded, fastcgi-mono-server4 serving
' src/, and nginx passing every request to it on a loopback port. Prints the page's address.
Public Class Site

    ''' <summary>
    ''' nginx listens on this loopback port, and Start builds the page address from it.
    ''' </summary>
    Private Const Port As Integer = 8080

    ''' <summary>
    ''' nginx and fastcgi-mono-server4 meet on this port, used both in fastcgi_pass and in the
    ''' server's /socket option.
    ''' </summary>
    Private Const FastCgiPort As Integer = 9000

    ''' <summary>
    ''' Shared fields initialise in declaration order, and ConnectionString reads Web.config through
    ''' WebRoot, so WebRoot must stay above it.
    ''' </summary>
    Public Shared ReadOnly WebRoot As String = FindWebRoot()

    Public Shared ReadOnly ConnectionString As String = WebConfigValue("/configuration/connectionStrings/add[@name='Casualty']/@connectionString")

    Public Shared Sub Main()
        Console.WriteLine(Start())
    End Sub

    ' Starts what is not running yet and returns the address of ~/Casualty/BedStatus.aspx.
    Public Shared Function Start() As String
        Dim address As String = "http://127.0.0.1:" & Port & "/Casualty/BedStatus.aspx"
        ' The database step runs on every call, even when the site already answers.
        StartDatabase()
        ' When the page already returns 200, the servers are left alone and no configuration is
        ' written.
        If Not Answers(address) Then
            ' The configuration, pid file and logs all go to one fixed temp folder, so later
            ' starts overwrite the configuration in place.
            Dim work As String = Path.Combine(Path.GetTempPath(), "casualty-site")
            Directory.CreateDirectory(work)
            ' Paths under /bin/ and /App_Data/, where the log lives, get 404. Everything else goes
            ' to the FastCGI server, with an empty PATH_INFO and a script file built from root and
            ' script name.
            File.WriteAllText(Path.Combine(work, "nginx.conf"),
                "pid " & work & "/nginx.pid;" & vbLf &
                "error_log " & work & "/nginx-error.log;" & vbLf &
                "events {}" & vbLf &
                "http {" & vbLf &
                "    access_log off;" & vbLf &
                "    server {" & vbLf &
                "        listen 127.0.0.1:" & Port & ";" & vbLf &
                "        root " & WebRoot & ";" & vbLf &
                "        location ~ ^/(bin|App_Data)/ { return 404; }" & vbLf &
                "        location / {" & vbLf &
                "            include /etc/nginx/fastcgi_params;" & vbLf &
                "            fastcgi_param PATH_INFO """";" & vbLf &
                "            fastcgi_param SCRIPT_FILENAME $document_root$fastcgi_script_name;" & vbLf &
                "            fastcgi_pass 127.0.0.1:" & FastCgiPort & ";" & vbLf &
                "        }" & vbLf &
                "    }" & vbLf &
                "}" & vbLf)
            Background("fastcgi-mono-server4 /applications=/:" & WebRoot & "/ /socket=tcp:127.0.0.1:" & FastCgiPort, Path.Combine(work, "fastcgi.log"))
            Background("nginx -c " & Path.Combine(work, "nginx.conf"), Path.Combine(work, "nginx.log"))
            ' The page is polled about once a second for two minutes. Each poll may itself wait up
            ' to 60 s, so the deadline can be passed by up to a minute.
            Dim deadline As DateTime = DateTime.Now.AddMinutes(2)
            Do Until Answers(address)
                If DateTime.Now > deadline Then Throw New TimeoutException("The site did not answer at " & address & "; see " & work)
                Thread.Sleep(1000)
            Loop
        End If
        Return address
    End Function

    ' Reads a value from the site's Web.config.
    Public Shared Function WebConfigValue(ByVal xpath As String) As String
        Dim config As New XmlDocument
        config.Load(Path.Combine(WebRoot, "Web.config"))
        ' A path that matches nothing leaves SelectSingleNode returning Nothing, and reading Value
        ' then throws.
        Return config.SelectSingleNode(xpath).Value
    End Function

    ' Starts PostgreSQL, makes the role and database of the site's connection string, and loads the schema.
    Private Shared Sub StartDatabase()
        ' The first folder under /etc/postgresql is taken as the cluster version, and the cluster
        ' named main is started.
        Dim version As String = Path.GetFileName(Directory.GetDirectories("/etc/postgresql")(0))
        Run("pg_ctlcluster", version & " main start")
        Dim builder As New NpgsqlConnectionStringBuilder(ConnectionString)
        ' With psql's \gexec, each result row runs as a statement. Each SELECT yields its CREATE
        ' only when the role or database is missing, so a rerun creates nothing.
        Run("runuser", "-u postgres -- psql -q", String.Format(
            "SELECT 'CREATE ROLE {0} LOGIN PASSWORD ''{1}''' WHERE NOT EXISTS (SELECT FROM pg_roles WHERE rolname = '{0}')\gexec" & vbLf &
            "SELECT 'CREATE DATABASE {2} OWNER {0}' WHERE NOT EXISTS (SELECT FROM pg_database WHERE datname = '{2}')\gexec" & vbLf,
            builder.Username, builder.Password, builder.Database))
        ' The whole schema file is sent as one command text, which Npgsql runs statement by
        ' statement.
        Using con As New NpgsqlConnection(ConnectionString), cmd As New NpgsqlCommand(File.ReadAllText(Path.Combine(WebRoot, "App_Data", "Casualty.sql")), con)
            con.Open()
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>
    ''' Output is not redirected and the exit code is never read, so a failing tool does not stop
    ''' Start.
    ''' </summary>
    Private Shared Sub Run(ByVal fileName As String, ByVal arguments As String, Optional ByVal input As String = Nothing)
        Dim info As New ProcessStartInfo(fileName, arguments)
        info.UseShellExecute = False
        info.RedirectStandardInput = input IsNot Nothing
        Using process As Process = Process.Start(info)
            If input IsNot Nothing Then
                process.StandardInput.Write(input)
                ' Closing standard input ends the script fed to psql, so psql can exit and
                ' WaitForExit returns.
                process.StandardInput.Close()
            End If
            process.WaitForExit()
        End Using
    End Sub

    ' Starts a server that outlives this program, its output going to a log file.
    Private Shared Sub Background(ByVal command As String, ByVal log As String)
        ' The trailing ampersand, with input from /dev/null and output sent to the log, lets sh
        ' exit at once while the server keeps running.
        Run("sh", "-c """ & command & " > " & log & " 2>&1 < /dev/null &""")
    End Sub

    Private Shared Function Answers(ByVal address As String) As Boolean
        Try
            Dim request As HttpWebRequest = CType(WebRequest.Create(address), HttpWebRequest)
            request.Timeout = 60000
            Using response As HttpWebResponse = CType(request.GetResponse(), HttpWebResponse)
                ' GetResponse throws a WebException on error statuses and refused connections, and
                ' the Catch turns both into False.
                Return response.StatusCode = HttpStatusCode.OK
            End Using
        Catch ex As WebException
            Return False
        End Try
    End Function

    ' The web root: src/ of the checkout that holds this program.
    Private Shared Function FindWebRoot() As String
        Dim folder As DirectoryInfo = New DirectoryInfo(AppDomain.CurrentDomain.BaseDirectory)
        ' If no parent folder holds src/Web.config, Parent becomes Nothing above the root and the
        ' loop throws.
        Do Until File.Exists(Path.Combine(folder.FullName, "src", "Web.config"))
            folder = folder.Parent
        Loop
        Return Path.Combine(folder.FullName, "src")
    End Function
End Class
