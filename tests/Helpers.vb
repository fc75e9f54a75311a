Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Reflection
Imports System.Text
Imports System.Threading
Imports System.Windows.Forms
Imports pingmonster
Imports Xunit

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' Each test runs Form1 in a working folder of its own, since the program reads ".\" paths.
Public MustInherit Class FormFixture
    Implements IDisposable

    ''' <summary>
    ''' Kept so that Dispose can restore the process-wide current directory.
    ''' </summary>
    Private ReadOnly home As String = Environment.CurrentDirectory
    ''' <summary>
    ''' A random name gives each test instance its own folder.
    ''' </summary>
    Protected ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), "pingmonster-test-" & Path.GetRandomFileName())
    ''' <summary>
    ''' Only the most recent form from Start is kept; Dispose closes it if the test has not.
    ''' </summary>
    Private form As Form1

    Protected Sub New()
        Directory.CreateDirectory(Folder)
        ' xUnit builds a new instance for each test, and the current directory is process-wide,
        ' which is why parallel runs are turned off above.
        Environment.CurrentDirectory = Folder
    End Sub

    ' A pool ("host|descr" each) and one settings row, as the program keeps them.
    Protected Shared Function Settings(ParamArray hosts As String()) As DataSet1
        Dim ds As New DataSet1()
        For Each h In hosts
            ' Rows.Add fills the columns by position, so a value without "|" leaves descr empty.
            ds.Tables("hosts").Rows.Add(h.Split("|"c))
        Next
        ' The values line up by position with DataSet1's 16 config columns: the second is ATTEMPTS
        ' and the last is BOTHER; tests override single cells by name.
        ds.Tables("config").Rows.Add("1", "2", "True", "False", "False", "127.0.0.1", "25", "No", "user", "",
                                     "from@test.example", "to@test.example", "Alert", "False", "", "15")
        Return ds
    End Function

    Protected Function Start(Optional ds As DataSet1 = Nothing) As Form1
        ' Without a DataSet, the file already in Folder is used, which is how the tests read back
        ' what Close wrote.
        If ds IsNot Nothing Then ds.WriteXml("pingmonster.xml")
        form = New Form1()
        form.Show()
        ' Processes pending messages such as Load, so the form is populated before the test
        ' touches it.
        Application.DoEvents()
        Return form
    End Function

    ''' <summary>
    ''' Returns True as soon as done holds and False at the deadline; without done, it just keeps
    ''' processing messages for the whole time.
    ''' </summary>
    Protected Shared Function Pump(seconds As Double, Optional done As Func(Of Boolean) = Nothing) As Boolean
        Dim deadline = Date.Now.AddSeconds(seconds)
        While Date.Now < deadline
            Application.DoEvents()
            If done IsNot Nothing AndAlso done() Then Return True
            Thread.Sleep(50)
        End While
        Return False
    End Function

    ' Raises a control's event as Windows Forms does, through its On... method.
    Protected Shared Sub Raise(target As Object, method As String)
        ' Looks up a non-public instance method taking one EventArgs, such as OnDoubleClick or
        ' OnMouseHover.
        target.GetType().GetMethod(method, BindingFlags.Instance Or BindingFlags.NonPublic, Nothing, {GetType(EventArgs)}, Nothing).Invoke(target, {EventArgs.Empty})
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The form is closed before the directory is reset, so its settings file is written inside
        ' Folder.
        If form IsNot Nothing AndAlso Not form.IsDisposed Then form.Close()
        Environment.CurrentDirectory = home
        ' Delete errors, such as on files still held open, are ignored.
        Try
            Directory.Delete(Folder, True)
        Catch
        End Try
    End Sub

End Class

' A loopback SMTP server that offers AUTH PLAIN and keeps each user name and message it is given.
Public Class SmtpSink
    ''' <summary>
    ''' Port 0 lets the system pick a free port, which is read back into Port.
    ''' </summary>
    Private ReadOnly listener As New TcpListener(IPAddress.Loopback, 0)
    Public ReadOnly Mails As New List(Of String)
    Public ReadOnly Users As New List(Of String)
    Public ReadOnly Port As Integer

    Public Sub New()
        listener.Start()
        Port = CType(listener.LocalEndpoint, IPEndPoint).Port
        ' A background thread does not keep the test process alive.
        Dim server As New Thread(AddressOf Serve) With {.IsBackground = True}
        server.Start()
    End Sub

    Private Sub Serve()
        Do
            ' One client is served at a time; the loop ends only with the process.
            Using client = listener.AcceptTcpClient()
                Dim reader As New StreamReader(client.GetStream())
                Dim writer As New StreamWriter(client.GetStream()) With {.AutoFlush = True, .NewLine = vbCrLf}
                writer.WriteLine("220 sink")
                Dim line = reader.ReadLine()
                While line IsNot Nothing AndAlso Not line.ToUpperInvariant().StartsWith("QUIT")
                    ' Any other command, such as MAIL FROM or RCPT TO, just gets 250.
                    Dim reply = "250 ok"
                    If line.ToUpperInvariant().StartsWith("EHLO") Then
                        reply = "250-sink" & vbCrLf & "250 AUTH PLAIN"
                    ElseIf line.ToUpperInvariant().StartsWith("AUTH PLAIN") Then
                        ' The credentials either follow on the same line or, when "AUTH PLAIN" is
                        ' alone (10 characters), come after the 334 prompt.
                        If line.Length <= 11 Then writer.WriteLine("334 ") : line = "AUTH PLAIN " & reader.ReadLine()
                        ' Substring(11) skips "AUTH PLAIN "; for example, "\0user\0pw" splits into
                        ' {"", "user", "pw"}, and index 1 is the user name.
                        Users.Add(Encoding.UTF8.GetString(Convert.FromBase64String(line.Substring(11))).Split(ChrW(0))(1))
                        reply = "235 ok"
                    ElseIf line.ToUpperInvariant().StartsWith("DATA") Then
                        writer.WriteLine("354 go on")
                        Dim mail As New StringBuilder()
                        line = reader.ReadLine()
                        ' A lone "." ends the message body.
                        While line <> "."
                            mail.AppendLine(line)
                            line = reader.ReadLine()
                        End While
                        ' The list is written on this server thread.
                        SyncLock Mails
                            Mails.Add(mail.ToString())
                        End SyncLock
                    End If
                    writer.WriteLine(reply)
                    line = reader.ReadLine()
                End While
                writer.WriteLine("221 bye")
            End Using
        Loop
    End Sub
End Class

' A loopback HTTP server that keeps the host= value of each request.
Public Class HttpSink
    Private ReadOnly listener As New HttpListener()
    Public ReadOnly Hosts As New List(Of String)
    ''' <summary>
    ''' Field initializers run before New, so the prefix registered there already has this port.
    ''' </summary>
    Public ReadOnly Url As String = "http://127.0.0.1:" & FreePort() & "/"

    Public Sub New()
        listener.Prefixes.Add(Url)
        listener.Start()
        Dim server As New Thread(AddressOf Serve) With {.IsBackground = True}
        server.Start()
    End Sub

    ''' <summary>
    ''' The port is free only at the moment of probing; the failed-send test uses it as a port where
    ''' nothing listens.
    ''' </summary>
    Public Shared Function FreePort() As Integer
        Dim probe As New TcpListener(IPAddress.Loopback, 0)
        probe.Start()
        FreePort = CType(probe.LocalEndpoint, IPEndPoint).Port
        probe.Stop()
    End Function

    Private Sub Serve()
        Do
            ' GetContext blocks until a request arrives; QueryString returns the decoded value, so
            ' %20 becomes a space.
            Dim context = listener.GetContext()
            SyncLock Hosts
                Hosts.Add(context.Request.QueryString("host"))
            End SyncLock
            Dim body = Encoding.ASCII.GetBytes("ok")
            context.Response.OutputStream.Write(body, 0, body.Length)
            ' Closing the response sends it to the client.
            context.Response.Close()
        Loop
    End Sub
End Class
