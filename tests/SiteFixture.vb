Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports Mono.Data.Sqlite

' Starts the site with the project's start command, on a free port and in a new run folder of its own, so with a new
' database, and stops it at the end.
Public Class SiteFixture
    Implements IDisposable

    ''' <summary>
    ''' This has no trailing slash, and Browser appends addresses that start with "/".
    ''' </summary>
    Public ReadOnly Url As String
    ''' <summary>
    ''' Each fixture gets its own folder, holding the site's database and mail under site/App_Data.
    ''' </summary>
    Public ReadOnly RunFolder As String = Path.Combine(Path.GetTempPath(), "scramble-tests-" & Guid.NewGuid().ToString("N"))
    Private ReadOnly StartScript As String
    Private ReadOnly Server As Process

    Public Sub New()

        Dim Folder As String = AppDomain.CurrentDomain.BaseDirectory
        ' Walks up from the test output folder to the first folder that holds start.sh. The
        ' TrimEnd is needed because BaseDirectory ends in a slash, and GetDirectoryName of such a
        ' path returns the same folder.
        Do Until File.Exists(Path.Combine(Folder, "start.sh"))
            Folder = Path.GetDirectoryName(Folder.TrimEnd("/"c))
        Loop
        StartScript = Path.Combine(Folder, "start.sh")

        ' Port 0 makes the system pick a free port. The listener is stopped at once so the site
        ' can bind that port.
        Dim Listener As New TcpListener(IPAddress.Loopback, 0)
        Listener.Start()
        Dim Port As Integer = CType(Listener.LocalEndpoint, IPEndPoint).Port
        Listener.Stop()
        Url = "http://127.0.0.1:" & Port

        ' Standard output is redirected so this loop can wait for the script's "Serving " line.
        ' Nothing means the output closed first.
        Server = Process.Start(StartInfo(""))
        Do
            Dim Line As String = Server.StandardOutput.ReadLine()
            If Line Is Nothing Then Throw New InvalidOperationException("The start command ended before it served the site.")
            If Line.StartsWith("Serving ") Then Exit Do
        Loop

        ' nginx and the Mono server take a moment to answer.
        Dim Visitor As New Browser(Me)
        ' 120 tries 500 ms apart allow about a minute for the site to answer. A refused connection
        ' raises a WebException with no response, which Browser.Open lets through and this loop
        ' retries.
        For Attempt As Integer = 1 To 120
            Try
                Visitor.Open("/")
                If Visitor.Status = 200 Then Return
            Catch Refused As WebException
            End Try
            Threading.Thread.Sleep(500)
        Next
        Throw New InvalidOperationException("The site did not answer.")

    End Sub

    Private Function StartInfo(ByVal Argument As String) As ProcessStartInfo

        ' The script path is quoted so spaces in it survive. UseShellExecute must be off for the
        ' output to be redirected.
        Dim Info As New ProcessStartInfo("bash", """" & StartScript & """ " & Argument) With {.UseShellExecute = False, .RedirectStandardOutput = True}
        ' The port after the last colon of Url and the run folder go to the script through the
        ' environment, so the "stop" call reaches this same instance.
        Info.EnvironmentVariables("SCRAMBLE_PORT") = Url.Substring(Url.LastIndexOf(":") + 1)
        Info.EnvironmentVariables("SCRAMBLE_RUN") = RunFolder
        Return Info

    End Function

    ' A new user of the site's database.
    Public Function AddUser(ByVal Pin As String, ByVal EmailAddress As String) As String

        ' "user" plus eight hex characters, new for each call.
        Dim UserID As String = "user" & Guid.NewGuid().ToString("N").Substring(0, 8)
        Query("INSERT INTO Users (UserID, EmailAddress, ScramblePadPin) VALUES (@p0, @p1, @p2)", UserID, EmailAddress, Pin)
        Return UserID

    End Function

    Public Function Query(ByVal Sql As String, ByVal ParamArray Values() As Object) As Object

        ' Reads and writes the database file in the run folder directly, alongside the running
        ' site.
        Using Connection As New SqliteConnection("Data Source=" & Path.Combine(RunFolder, "site", "App_Data", "scramble.db")),
              Command As New SqliteCommand(Sql, Connection)
            For I As Integer = 0 To Values.Length - 1
                Command.Parameters.AddWithValue("@p" & I, Values(I))
            Next
            Connection.Open()
            ' Returns the first column of the first row, like Database.Execute.
            Return Command.ExecuteScalar()
        End Using

    End Function

    Public Function MailsTo(ByVal EmailAddress As String) As Integer

        ' Counts the files in the run's mail folder whose text holds a To header for the address.
        Return Directory.GetFiles(Path.Combine(RunFolder, "site", "App_Data", "mail")).Count(Function(Mail) File.ReadAllText(Mail).Contains("To: " & EmailAddress))

    End Function

    Public Sub Dispose() Implements IDisposable.Dispose

        ' Runs the script with "stop" under the same environment, waits for the server process to
        ' end, then removes the run folder with its database and mail.
        Process.Start(StartInfo("stop")).WaitForExit()
        Server.WaitForExit()
        Directory.Delete(RunFolder, True)

    End Sub

End Class
