Imports System.ComponentModel
Imports System.Net.Mail
Imports System.Net.Mime
Imports System.Text
Imports System.Security.Cryptography
Imports System.IO
Imports System.Xml
Imports System.Data
Imports System.Net
Imports System.Net.NetworkInformation

Public Class Form1

    ''' <summary>
    ''' Built in Form1_Load from the assembly's major and minor version plus "v", so version 1.3
    ''' yields "1.3v", and shown in the title bar and Label28.
    ''' </summary>
    Public pingMonsterVer As String

    ''' <summary>
    ''' Path of the XML file holding the hosts table (Tables(0)) and the single settings row
    ''' (Tables(1)); it is set once in Form1_Load, and a non-Nothing value marks that loading has
    ''' already run.
    ''' </summary>
    Dim mXmlFilePath As String
    ''' <summary>
    ''' Position in ipList of the host check() is pinging; it advances only while ATTEMPTS.Tag is 0,
    ''' so a failing host is pinged again until its failure count reaches the threshold.
    ''' </summary>
    Dim INDEX As Integer
    Dim IP As String
    ''' <summary>
    ''' ipList and descrList are parallel snapshots of the hosts table's host and descr columns,
    ''' rebuilt in Form1_Load and when leaving the config panel; the same index refers to the same
    ''' row.
    ''' </summary>
    Dim ipList As String()
    Dim descrList As String()
    ''' <summary>
    ''' Time of the last alert email per host, used to send at most one email per host every
    ''' botherMinutes; it lives only in memory and starts empty on each run.
    ''' </summary>
    Dim lastSentEmailAt As New Dictionary(Of String, DateTime)
    Dim dt As DateTime
    Dim data As String
    ''' <summary>
    ''' Counts host iterations written since TextBox1 was last cleared; check() clears the box when
    ''' this reaches 500.
    ''' </summary>
    Dim LINES As Integer
    Dim erro As Boolean

    Dim fullPath As String
    Dim LogPath As String

    ''' <summary>
    ''' TimerTarget is the wait in seconds taken from INTERVAL; TimerActual counts one-second ticks,
    ''' and a pass runs once it exceeds the target.
    ''' </summary>
    Dim TimerTarget As Int64
    Dim TimerActual As Int64

    ''' <summary>
    ''' True while stopped or while the config panel is open; it freezes the countdown and also ends
    ''' a running pass, because the DoEvents calls in check() let button clicks run mid-pass.
    ''' </summary>
    Dim stopPing As Boolean
    Dim cellColumnIndex As Integer = -1
    Dim cellRowIndex As Integer = -1



    Private Sub Form1_Activated(sender As Object, e As EventArgs) Handles Me.Activated

    End Sub

    ''' <summary>
    ''' Finds the config file, loads hosts and settings, upgrades older files that lack the LOG or
    ''' BOTHER column, copies the settings row into the controls, and starts the one-second timer.
    ''' </summary>
    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles Me.Load

        If mXmlFilePath IsNot Nothing Then Return ' Mono raises Load again when ShowInTaskbar recreates the window

        nextPing.Text = ""

        pingMonsterVer = My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor & "v"

        Me.Text = "Ping Monster " & pingMonsterVer & " - by Sample Author  - Sample City - www.sampleauthor.example"

        Label28.Text = pingMonsterVer

        cfgPanel.Visible = False
        TextBox1.Text = ""
        INDEX = 0
        LINES = 0
        ATTEMPTS.Tag = 0
        stopPing = False

        Dim currentVer As String

        currentVer = "1.3.0.0"

        Dim myXmlFile = "pingmonster.xml"


        ' The path is relative to the working directory, so a pingmonster.xml beside the started
        ' process takes priority.
        Dim exists = My.Computer.FileSystem.FileExists(".\" & myXmlFile)

        If exists Then

            fullPath = ".\" & myXmlFile


        Else

            Dim rootPath As String = My.Computer.FileSystem.SpecialDirectories.AllUsersApplicationData
            Dim arr() As String = Split(rootPath, "\")

            fullPath = arr(0) & "\" & arr(1) & "\pingmonster\pingmon\" & currentVer & "\"
            ' CreateDirectory also succeeds when the folder exists, and it ensures WriteXml can
            ' later create the file here.
            System.IO.Directory.CreateDirectory(fullPath)
            fullPath = IO.Path.Combine(fullPath, myXmlFile)

        End If

        mXmlFilePath = fullPath

        ' With no file yet, both tables start empty; the settings row is then created with
        ' defaults below and first written by finish().
        If My.Computer.FileSystem.FileExists(mXmlFilePath) Then

            DataGridView1.AllowUserToAddRows = False ' Mono: keeps the grid in step while the bound table fills
            DataSet1.ReadXml(mXmlFilePath)
            DataGridView1.AllowUserToAddRows = True

        End If


        ' Field(Of String) returns Nothing for an empty host cell; check() skips such entries
        ' through its Trim test.
        ipList = (From myRow In DataSet1.Tables(0)
                   Select myRow.Field(Of String)("host")).ToArray

        descrList = (From myRow In DataSet1.Tables(0)
                  Select myRow.Field(Of String)("descr")).ToArray

        ' Settings live in Rows(0) of Tables(1); it is the only row read or written.
        If DataSet1.Tables(1).Rows.Count > 0 Then

            ' Files written before the LOG column existed get it with a default, and are saved and
            ' reread so the file and the bound grid carry the new column before the values are
            ' read below.
            If DataSet1.Tables(1).Columns.Item("LOG") Is Nothing Then
                DataSet1.Tables(1).Columns.Add(New DataColumn("LOG"))
                DataSet1.Tables(1).Rows(0)("LOG") = "False"
                DataSet1.WriteXml(mXmlFilePath)
                DataSet1.Clear()
                DataGridView1.AllowUserToAddRows = False
                DataSet1.ReadXml(mXmlFilePath)
                DataGridView1.AllowUserToAddRows = True
            End If


            ' The column can exist while this row's cell is empty, so the default is filled in
            ' memory only.
            If IsDBNull(DataSet1.Tables(1).Rows(0)("LOG")) Then

                DataSet1.Tables(1).Rows(0)("LOG") = "False"

            End If

            ' ADD
            If DataSet1.Tables(1).Columns.Item("BOTHER") Is Nothing Then
                DataSet1.Tables(1).Columns.Add(New DataColumn("BOTHER"))
                DataSet1.Tables(1).Rows(0)("BOTHER") = "15"
                DataSet1.WriteXml(mXmlFilePath)
                DataSet1.Clear()
                DataGridView1.AllowUserToAddRows = False
                DataSet1.ReadXml(mXmlFilePath)
                DataGridView1.AllowUserToAddRows = True
            End If

            If IsDBNull(DataSet1.Tables(1).Rows(0)("BOTHER")) Then

                DataSet1.Tables(1).Rows(0)("BOTHER") = "15"

            End If

            With DataSet1.Tables(1).Rows(0)

                USER.Text = .Item("USER")

                Dim pswd As String = ""
                Try

                    ' The key combines fixed text with the user name, so USER must be read first;
                    ' a wrong user name or any decryption error leaves the password box empty
                    ' instead of stopping the load.
                    Dim crypt = New Simple3Des("1978@dig" & USER.Text & "@poke@tk")

                    pswd = crypt.DecryptData(.Item("PASSWORD"))

                Catch ex As Exception

                End Try


                ' Stored values are strings converted by Visual Basic on assignment, e.g. "True"
                ' for a check box and "15" for botherMinutes.
                INTERVAL.Value = .Item("INTERVAL")
                ATTEMPTS.Value = .Item("ATTEMPTS")
                LOG.Checked = .Item("LOG")
                BEEP.Checked = .Item("BEEP")
                SEND_EMAIL.Checked = .Item("SEND_EMAIL")
                SMTP.Text = .Item("SMTP")
                PORT.Text = .Item("PORT")
                SSL.Text = .Item("SSL")
                PASSWORD.Text = pswd
                EMAIL_FROM.Text = .Item("EMAIL_FROM")
                EMAIL_TO.Text = .Item("EMAIL_TO")
                SUBJECT.Text = .Item("SUBJECT")
                CALL_URL.Checked = .Item("HTTP_POST")
                URL.Text = .Item("URL")
                botherMinutes.Value = .Item("BOTHER")
            End With


        Else

            ' First run: a settings row with defaults is created; it reaches the file only when
            ' finish() saves it.
            DataSet1.Tables(1).Rows.Add()

            With DataSet1.Tables(1).Rows(0)

                .Item("INTERVAL") = 1
                .Item("ATTEMPTS") = 3
                .Item("LOG") = True
                .Item("BEEP") = True
                .Item("SEND_EMAIL") = True
                .Item("SMTP") = ""
                .Item("PORT") = "587"
                .Item("SSL") = "Yes"
                .Item("USER") = ""
                .Item("PASSWORD") = ""
                .Item("EMAIL_FROM") = ""
                .Item("EMAIL_TO") = ""
                .Item("SUBJECT") = "Ping Monster Alert"
                .Item("HTTP_POST") = False
                .Item("URL") = ""
                .Item("BOTHER") = "15"


            End With

        End If

        ' CHECK IF THERE IS A NEW VERSION 
        Try

            ' Any network failure is swallowed, so startup carries on without a connection.
            Dim myClient = New System.Net.WebClient()
            Dim btVer As String = myClient.DownloadString("http://www.sampleauthor.example/pingMonster")

        Catch
        End Try

        Timer1.Interval = 1000

        ' Starting both counters equal makes the first tick exceed the target, so the first pass
        ' begins about one second after loading.
        TimerTarget = Convert.ToInt64(INTERVAL.Value)
        TimerActual = Convert.ToInt64(INTERVAL.Value)

        Application.DoEvents()
        Timer1.Enabled = True

    End Sub

    ''' <summary>
    ''' Drives the countdown: with INTERVAL 5 a pass ends with TimerActual 0, the ticks show 5, 4,
    ''' 3, 2, 1, 0, and on the sixth tick TimerActual becomes 6 &gt; 5 and check() runs.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick

        Dim timeLeft As String = TimerTarget - TimerActual

        If DataSet1.Tables(0).Rows.Count <= 0 Or stopPing Then
            nextPing.Visible = False
        Else
            nextPing.Visible = True
        End If

        If Not stopPing Then

            ' run
            nextPing.Visible = True
            nextPing.Text = "Next cycle: " & timeLeft & " seconds"

            TimerActual = TimerActual + 1

        End If


        ' Also reached without counting when INTERVAL is lowered below the current count, since
        ' INTERVAL_ValueChanged moves only the target.
        If TimerActual > TimerTarget Then
            TimerActual = 0
            nextPing.Visible = False
            nextPing.Text = ""
            check()
        End If


    End Sub

    ''' <summary>
    ''' Runs one pass over all hosts. The timer is disabled first, because DoEvents inside the loop
    ''' would otherwise let ticks start a nested pass. Consecutive failures of the current host are
    ''' counted in ATTEMPTS.Tag and trigger log, beep, email and URL alerts at the ATTEMPTS
    ''' threshold. The timer is re-armed at the end with the current INTERVAL.
    ''' </summary>
    Sub check()

        Dim pinger As New Ping()

        Timer1.Enabled = False

        If INDEX >= ipList.Count Then
            INDEX = 0
        End If


        ' LINES counts every iteration, retries and blank hosts included, and is checked only at
        ' the start of a pass.
        If LINES >= 500 Then
            TextBox1.Clear()
            LINES = 0
        End If


        If ipList.Count < 1 Then

            Return

        End If

        ' Each pass starts again from the first host, whatever INDEX held before.
        INDEX = 0

        ATTEMPTS.Tag = 0

        ' stopPing is read again after each DoEvents, so Stop or Config ends the pass after the
        ' current host.
        While INDEX < ipList.Count And stopPing = False

            Dim reply As PingReply
            Dim descr As String = ""

            IP = ipList(INDEX)
            descr = descrList(INDEX)

            ' A description "router" becomes " (router) ", so it reads cleanly between the IP and
            ' the following text.
            If Not Trim(descr) = "" Then
                descr = " (" & descr & ") "
            End If

            If Not Trim(IP) = "" Then

                erro = False

                ' From here to the end of the method, errors from Send (e.g. a name that cannot be
                ' resolved) set Err instead of throwing, and are turned into failures by the Err
                ' checks.
                On Error Resume Next

                reply = pinger.Send(IP)


                If Err.Number <> 0 Then
                    erro = True
                End If


                dt = Date.Now


                ' Gives "yyyy-MM-dd  HH:mm:ss", with two spaces between date and time, as the
                ' prefix of each output and log line.
                data = Format(dt, "yyyy") & "-" & Format(dt, "MM") & "-" & Format(dt, "dd") & "  " & Format(dt, "HH") & ":" & Format(dt, "mm") & ":" & Format(dt, "ss")

                ' An error raised while this condition is evaluated is also caught by the Err
                ' check that follows and counted as a failure.
                If reply.Status = IPStatus.Success And erro = False Then

                    TextBox1.AppendText(data & "     ping " & IP & descr & " -  reply " & reply.RoundtripTime & " ms" & vbNewLine)

                Else

                    erro = True

                End If
                If Err.Number <> 0 Then
                    erro = True
                End If
                Err.Clear()

                If erro Then

                    Dim str = data & "     ping " & IP & descr & "  *************** ERROR ***************" & vbNewLine

                    TextBox1.AppendText(str)

                    ' With ATTEMPTS 3 a host fails, is pinged again, fails, is pinged again, and
                    ' on the third failure alerts fire and the count resets; a success in between
                    ' resets the count to 0 without alerting.
                    ATTEMPTS.Tag = CInt(ATTEMPTS.Tag) + 1

                    If CInt(ATTEMPTS.Tag) >= CInt(ATTEMPTS.Value) Then

                        Dim sincewhen As DateTime

                        If lastSentEmailAt.ContainsKey(IP) Then
                            sincewhen = lastSentEmailAt.Item(IP)
                        Else
                            ' A host not yet emailed is treated as last emailed ten days ago
                            ' (14400 minutes), so its first alert passes the throttle unless
                            ' botherMinutes is larger.
                            sincewhen = Now.AddDays(-10)
                        End If

                        Dim tspan = Now.Subtract(sincewhen)

                        If LOG.Checked Then
                            WriteLog(data & " ping " & IP & descr & " error")
                        End If

                        If BEEP.Checked Then
                            System.Media.SystemSounds.Beep.Play()
                        End If

                        ' Only email is throttled; log, beep and URL alerts fire at every
                        ' threshold hit. sendMail catches its own send errors, so the timestamp is
                        ' recorded even when sending failed.
                        If SEND_EMAIL.Checked And tspan.TotalMinutes >= botherMinutes.Value Then
                            sendMail(IP & descr)

                            ' Add throws on an existing key, so the old time is removed first.
                            If lastSentEmailAt.ContainsKey(IP) Then
                                lastSentEmailAt.Remove(IP)
                            End If

                            lastSentEmailAt.Add(IP, Now)

                        End If

                        If CALL_URL.Checked Then
                            ' PostHttp does not catch its own errors; here they set Err and are
                            ' reported as "Error:" lines below.
                            PostHttp(IP & descr)
                        End If

                        ' Resetting the count lets INDEX move on to the next host after alerting.
                        ATTEMPTS.Tag = 0

                    End If

                Else

                    ATTEMPTS.Tag = 0

                End If

                Application.DoEvents()

                If Err.Number <> 0 Then TextBox1.AppendText("Error: " & Err.Description & vbNewLine)
                Err.Clear()

            End If

            LINES += 1

            ' ATTEMPTS.Tag is an Object, so this is a late-bound comparison with 0.
            If ATTEMPTS.Tag = 0 Then
                INDEX = INDEX + 1
            End If



            ' Sleep blocks the UI thread, so the window only reacts at the DoEvents calls; this
            ' second separates every ping, retries included.
            System.Threading.Thread.Sleep(1000)

            Application.DoEvents()

        End While

        Timer1.Interval = 1000
        ' TimerActual was zeroed by Timer1_Tick before the pass, so the countdown restarts from
        ' the full interval once the pass ends.
        TimerTarget = Convert.ToInt64(INTERVAL.Value)
        Timer1.Enabled = True

    End Sub

    ''' <summary>
    ''' Minimizing swaps the taskbar button for the tray icon; NotifyIcon1_DoubleClick reverses both
    ''' steps.
    ''' </summary>
    Private Sub Form1_Resize(sender As Object, e As EventArgs) Handles Me.Resize

        If Me.WindowState = FormWindowState.Minimized Then

            Me.NotifyIcon1.Visible = True
            Me.ShowInTaskbar = False

        End If

    End Sub

    Private Sub NotifyIcon1_DoubleClick(sender As Object, e As EventArgs) Handles NotifyIcon1.DoubleClick

        Me.ShowInTaskbar = True
        Me.WindowState = FormWindowState.Normal
        Me.NotifyIcon1.Visible = False

    End Sub

    Private Sub NotifyIcon1_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles NotifyIcon1.MouseDoubleClick

    End Sub

    Private Sub DataGridView1_CellContentClick(sender As Object, e As DataGridViewCellEventArgs)

    End Sub

    Private Sub Label1_Click(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' Settings are saved on every close, as well as through the tray menu's Exit.
    ''' </summary>
    Private Sub Form1_Closing(sender As Object, e As CancelEventArgs) Handles Me.Closing

        finish()

    End Sub

    Private Sub DataGridView1_CellContentClick_1(sender As Object, e As DataGridViewCellEventArgs)

    End Sub


    ''' <summary>
    ''' Toggles between the log view and the config panel. Entering config pauses pinging. Leaving
    ''' it commits grid edits, drops rows without a host, saves the file, rebuilds ipList and
    ''' descrList, and resumes only when Button2 is in the running state.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click


        If TextBox1.Visible = True Then

            Timer1.Enabled = False

            TextBox1.Visible = False
            cfgPanel.Visible = True
            Button1.Text = "Back"
            Button2.Visible = False
            Button3.Visible = True

            nextPing.Visible = False
            stopPing = True
            nextPing.Text = ""

        Else

            nextPing.Text = ""
            TextBox1.Visible = True
            cfgPanel.Visible = False
            Button1.Text = "&Config"
            Button2.Visible = True
            Button3.Visible = False

            nextPing.Visible = True
            stopPing = False

            'reload
            Validate() ' commit grid
            HostsBindingSource.EndEdit() ' Mono: Validate() commits nothing
            For Each blankRow In DataSet1.Tables(0).Select("host IS NULL") : blankRow.Delete() : Next ' Mono: the grid commits a blank row beside a typed one
            DataSet1.WriteXml(mXmlFilePath)

            INDEX = 0

            ipList = (From myRow In DataSet1.Tables(0)
                       Select myRow.Field(Of String)("host")).ToArray

            descrList = (From myRow In DataSet1.Tables(0)
                       Select myRow.Field(Of String)("descr")).ToArray

            ' Button2.Tag 1 means running; a pass starts at once with the new host list instead of
            ' waiting for the countdown.
            If Button2.Tag = 1 Then
                check()
                Timer1.Enabled = True
            End If

        End If


    End Sub

    Private Sub Label2_Click(sender As Object, e As EventArgs) Handles Label2.Click


    End Sub
    ''' <summary>
    ''' Appends one line to a per-day log in the working directory; month and day are not
    ''' zero-padded, so month 3 day 5 gives a name ending "-3-5.log".
    ''' </summary>
    Sub WriteLog(msg As String)

        Dim dt = Date.Today

        LogPath = ".\pingmonster-" & dt.Year & "-" & dt.Month & "-" & dt.Day & ".log"

        Dim writer As StreamWriter

        If Not File.Exists(LogPath) Then
            writer = File.CreateText(LogPath)
        Else
            writer = File.AppendText(LogPath)
        End If


        writer.WriteLine(msg)
        writer.Close()

    End Sub


    ''' <summary>
    ''' Sends an HTML alert built from the config fields. Only Send is inside the Try and reports
    ''' its outcome in TextBox1; building the addresses or the client with a non-numeric PORT throws
    ''' to the caller.
    ''' </summary>
    Sub sendMail(host As String)

        Dim eMailName As String = EMAIL_FROM.Text
        Dim ePassword As String = PASSWORD.Text
        Dim eMailNameTo As String = EMAIL_TO.Text
        Dim eMailSubj As String = SUBJECT.Text
        Dim eMailMsg As String = "pingMonster Alert:  Ping error on host " & host

        Dim mail As New MailMessage()

        ' The angle brackets enclose a bare address, so the address text is used without a display
        ' name.
        mail.From = New MailAddress("<" & eMailName & ">")  'sets sender
        mail.[To].Add("<" & eMailNameTo & ">")              'adds recipient
        mail.Priority = MailPriority.Normal                                 'sets priority
        mail.IsBodyHtml = True
        mail.Subject = eMailSubj                                         'sets subject
        mail.Body = "<b>" & eMailMsg & "</b>"

        mail.SubjectEncoding = Encoding.GetEncoding("ISO-8859-1") 'Encoding Issue
        mail.BodyEncoding = Encoding.GetEncoding("ISO-8859-1")

        Dim SmtpServer As New SmtpClient(SMTP.Text, PORT.Text) 'adds port to stmp server * REQUIRED

        SmtpServer.Credentials = New Net.NetworkCredential(USER.Text, ePassword)  'adds username and password to smtp client
        SmtpServer.Host = SMTP.Text              'host to smtp
        SmtpServer.Port = PORT.Text                         'port
        ' SSL is enabled only when the text is "yes" in any letter case; the default setting is
        ' "Yes".
        SmtpServer.EnableSsl = IIf(UCase(SSL.Text) = "YES", True, False) 'true = ssl


        Try

            SmtpServer.Send(mail) 'sends email

            TextBox1.AppendText("Email sent ok" & vbNewLine)

        Catch ex As Exception
            TextBox1.AppendText("Error on sending email" & vbNewLine)
        End Try

        mail.Dispose()
        SmtpServer.Dispose()

    End Sub

    ''' <summary>
    ''' Start/Stop toggle with Tag 1 for running. Starting sets TimerActual to the target, so the
    ''' next tick exceeds it and a pass starts about a second later.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click

        If Button2.Tag = 1 Then
            Button2.Tag = 0
            Timer1.Enabled = False
            Button2.Text = "&Start"
            stopPing = True
            nextPing.Visible = False

        Else
            Button2.Tag = 1
            Timer1.Enabled = True
            Button2.Text = "&Stop"
            stopPing = False

            TimerActual = TimerTarget

        End If

    End Sub

    Private Sub Label8_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub INTERVAL_ValueChanged(sender As Object, e As EventArgs) Handles INTERVAL.ValueChanged

        ' Only the target moves; the count keeps running, so a change takes effect in the current
        ' countdown.
        TimerTarget = Convert.ToInt64(INTERVAL.Value)

    End Sub

    Private Sub DataGridView1_CellContentClick_2(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick

    End Sub

    Private Sub DataGridView1_DoubleClick(sender As Object, e As EventArgs) Handles DataGridView1.DoubleClick


        ' Removes the first selected row through the binding source; the file changes only when
        ' the config panel is left or finish() saves.
        If DataGridView1.SelectedRows.Count > 0 Then
            HostsBindingSource.RemoveAt(DataGridView1.SelectedRows(0).Index)
        End If


    End Sub

    Private Sub DataGridView1_CellContentDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellContentDoubleClick

    End Sub

    Sub PostHttp(host As String)

        Dim callUrl As String = URL.Text & "&host=" & Uri.EscapeDataString(host)

        Dim myClient = New System.Net.WebClient()
        myClient.DownloadString(callUrl)

        TextBox1.AppendText("URL call: " & callUrl & vbNewLine)

    End Sub

    Private Sub Label17_Click(sender As Object, e As EventArgs) Handles Label17.Click

    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click

        ' Edits made in Notepad are overwritten when finish() writes the in-memory data on exit.
        System.Diagnostics.Process.Start("Notepad.Exe", mXmlFilePath)

    End Sub

    Private Sub PictureBox1_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub BEEP_CheckedChanged(sender As Object, e As EventArgs) Handles BEEP.CheckedChanged

    End Sub

    Private Sub Label5_Click(sender As Object, e As EventArgs) Handles Label5.Click

    End Sub

    Private Sub cfgPanel_Paint(sender As Object, e As PaintEventArgs) Handles cfgPanel.Paint

    End Sub

    Private Sub Label25_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        System.Media.SystemSounds.Beep.Play()

    End Sub

    Private Sub botherMinutes_ValueChanged(sender As Object, e As EventArgs) Handles botherMinutes.ValueChanged

    End Sub


    Private Sub ContextMenuStrip1_Opening(sender As Object, e As CancelEventArgs) Handles ContextMenuStrip1.Opening


    End Sub

    ''' <summary>
    ''' End stops the process at once without raising Closing, so settings are saved by calling
    ''' finish() explicitly first.
    ''' </summary>
    Private Sub ToolStripMenuExit_Click(sender As Object, e As EventArgs) Handles ToolStripMenuExit.Click

        finish()

        End

    End Sub

    ''--------------------------------

    Private Sub finish()

        'reload
        Validate() ' commit grid

        ' The key is derived as in Form1_Load from the current USER text, so the password saved
        ' here decrypts on the next load only with the same user name; an encryption error stores
        ' an empty password.
        Dim crypt = New Simple3Des("1978@dig" & USER.Text & "@poke@tk")

        Dim pswd As String = ""
        Try
            pswd = crypt.EncryptData(PASSWORD.Text)
        Catch ex As Exception
        End Try

        ' Every setting is copied back from the controls into the single settings row, and
        ' WriteXml then saves hosts and settings together.
        With DataSet1.Tables(1).Rows(0)

            .Item("INTERVAL") = INTERVAL.Value
            .Item("ATTEMPTS") = ATTEMPTS.Value
            .Item("LOG") = LOG.Checked
            .Item("BEEP") = BEEP.Checked
            .Item("SEND_EMAIL") = SEND_EMAIL.Checked
            .Item("SMTP") = SMTP.Text
            .Item("PORT") = PORT.Text
            .Item("SSL") = SSL.Text
            .Item("USER") = USER.Text
            .Item("PASSWORD") = pswd
            .Item("EMAIL_FROM") = EMAIL_FROM.Text
            .Item("EMAIL_TO") = EMAIL_TO.Text
            .Item("SUBJECT") = SUBJECT.Text
            .Item("HTTP_POST") = CALL_URL.Checked
            .Item("URL") = URL.Text
            .Item("BOTHER") = botherMinutes.Value
        End With

        DataSet1.WriteXml(mXmlFilePath)

        NotifyIcon1.Visible = False ' Mono: a tray icon still shown on quitting throws in its finalizer

    End Sub


    Private Sub Label28_Click(sender As Object, e As EventArgs) Handles Label28.Click

    End Sub

    ''' <summary>
    ''' Fires a test URL call with a fixed host text; unlike alerts from check(), errors are caught
    ''' and shown as a line.
    ''' </summary>
    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click

        Try
            PostHttp("127.0.0.1 - PING MONSTER TEST")
        Catch
            TextBox1.AppendText("Error on URL call" & vbNewLine)
        End Try

    End Sub

    ''' <summary>
    ''' Sends a test email; send errors are reported by sendMail itself, and this Try silently drops
    ''' errors from building the message.
    ''' </summary>
    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click

        Try
            sendMail("127.0.0.1 - PING MONSTER TEST")
        Catch
        End Try
    End Sub

    Private Sub ToolTip1_Popup(sender As Object, e As PopupEventArgs)

    End Sub

    Private Sub DataGridView1_Paint(sender As Object, e As PaintEventArgs) Handles DataGridView1.Paint

    End Sub

    ''' <summary>
    ''' On each hover, sets the deletion hint as the tooltip of the first cell of every row, newly
    ''' added rows included.
    ''' </summary>
    Private Sub DataGridView1_MouseHover(sender As Object, e As EventArgs) Handles DataGridView1.MouseHover

        For Each dgvRow As DataGridViewRow In DataGridView1.Rows

            dgvRow.Cells(0).ToolTipText =
              "TIP: Double-Click on the left to delete row " & vbNewLine & "or select the row and hit DEL"

        Next

    End Sub
End Class
