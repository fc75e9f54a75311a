Imports System.IO
Imports System.Text.RegularExpressions
Imports System.Windows.Forms
Imports pingmonster
Imports Xunit

Public Class Form1Tests
    Inherits FormFixture

    <Fact>
    Public Sub StartReadsTheSettingsAndClosingWritesThemBack()
        ' The second host has no "|descr" part, so its description stays empty, and the reserved
        ' .invalid name never resolves.
        Dim ds = Settings("127.0.0.1|loopback", "nohost.invalid")
        ' The form shows the plain password only when this exact key string decrypts it; the
        ' other-user test swaps the middle part.
        ds.Tables("config").Rows(0)("PASSWORD") = New Simple3Des("1978@dig" & "user" & "@poke@tk").EncryptData("s3cret")
        Dim f = Start(ds)
        Assert.StartsWith("Ping Monster 1.9v - ", f.Text)
        Assert.Equal("s3cret", f.PASSWORD.Text)
        ' NumericUpDown values are Decimal, so the "2" from Settings compares as 2D.
        Assert.Equal(2D, f.ATTEMPTS.Value)
        Assert.Equal("Alert", f.SUBJECT.Text)
        Assert.False(f.BEEP.Checked)
        ' The grid's new-row placeholder is counted too, so two hosts show as three rows.
        Assert.Equal(2, f.DataGridView1.Rows.Count - 1)

        f.PASSWORD.Text = "n3w-pass"
        f.SUBJECT.Text = "Changed"
        f.INTERVAL.Value = 7
        f.CALL_URL.Checked = True
        ' Closing the form is what writes pingmonster.xml, which the next assertions read.
        f.Close()
        Dim saved = File.ReadAllText("pingmonster.xml")
        Assert.DoesNotContain("n3w-pass", saved)
        ' The password is stored as Base64 ciphertext rather than as the typed text.
        Assert.Matches("<PASSWORD>[A-Za-z0-9+/=]+</PASSWORD>", saved)

        ' With no DataSet passed, Start leaves the file Close just wrote in place, so this form
        ' loads the edited values.
        Dim again = Start()
        Assert.Equal("n3w-pass", again.PASSWORD.Text)
        Assert.Equal("Changed", again.SUBJECT.Text)
        Assert.Equal(7D, again.INTERVAL.Value)
        Assert.True(again.CALL_URL.Checked)
        ' Still two hosts, so saving and reloading did not duplicate the pool.
        Assert.Equal(2, again.DataSet1.Tables(0).Rows.Count)
    End Sub

    <Fact>
    Public Sub AnEmptyFileGetsTheDefaultSettings()
        ' A root element with no rows makes the form fall back to its default config row.
        File.WriteAllText("pingmonster.xml", "<DataSet1 />")
        Dim f = Start()
        Assert.Equal("Ping Monster Alert", f.DataSet1.Tables(1).Rows(0)("SUBJECT"))
        f.Close()
        Assert.Contains("<SUBJECT>Ping Monster Alert</SUBJECT>", File.ReadAllText("pingmonster.xml"))
    End Sub

    <Fact>
    Public Sub APasswordSavedForAnotherUserIsNotDecrypted()
        Dim ds = Settings()
        ds.Tables("config").Rows(0)("PASSWORD") = New Simple3Des("1978@dig" & "someone" & "@poke@tk").EncryptData("s3cret")
        ' A key mismatch leaves the field empty instead of failing the start.
        Assert.Equal("", Start(ds).PASSWORD.Text)
    End Sub

    <Fact>
    Public Sub ACycleLogsRepliesAndErrorsAndWritesTheLogFile()
        Dim f = Start(Settings("127.0.0.1|loopback", "nohost.invalid"))
        ' check runs one ping cycle directly, so no timer wait is needed.
        f.check()
        Assert.Matches("ping 127\.0\.0\.1 \(loopback\)  -  reply \d+ ms", f.TextBox1.Text)
        ' The count of ERROR lines equals the ATTEMPTS value of 2 set by Settings.
        Assert.Equal(2, Regex.Matches(f.TextBox1.Text, "ping nohost\.invalid  \*+ ERROR \*+").Count)
        ' The month and day in the file name are not zero-padded.
        Dim log = File.ReadAllText("pingmonster-" & Today.Year & "-" & Today.Month & "-" & Today.Day & ".log")
        Assert.Matches("^\d{4}-\d\d-\d\d  \d\d:\d\d:\d\d ping nohost\.invalid error\r?\n$", log)
    End Sub

    <Fact>
    Public Sub AFailingHostIsMailedOncePerBotherPeriodAndItsUrlCalledEachTime()
        Dim smtp As New SmtpSink(), http As New HttpSink()
        Dim ds = Settings("nohost.invalid")
        With ds.Tables("config").Rows(0)
            .Item("SEND_EMAIL") = "True"
            .Item("PORT") = smtp.Port
            .Item("HTTP_POST") = "True"
            .Item("URL") = http.Url & "alert?x=1"
        End With
        Dim f = Start(ds)
        f.check()
        ' With BOTHER at 15, the second failing cycle sends no second mail, while the URL is
        ' called on both cycles.
        f.check()
        Dim mail = Assert.Single(smtp.Mails)
        Assert.Contains("Subject: Alert", mail)
        Assert.Contains("Ping error on host nohost.invalid", mail)
        Assert.Equal({"nohost.invalid", "nohost.invalid"}, http.Hosts)
    End Sub

    <Fact>
    Public Sub TheViewIsClearedAfter500Lines()
        Dim f = Start(Settings("127.0.0.1"))
        f.TextBox1.AppendText("old line" & vbNewLine)
        ' Sets the private LINES counter to 500 to reach the clearing threshold without running
        ' 500 cycles.
        GetType(Form1).GetField("LINES", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).SetValue(f, 500)
        f.check()
        Assert.DoesNotContain("old line", f.TextBox1.Text)
        Assert.Contains("ping 127.0.0.1", f.TextBox1.Text)
    End Sub

    <Fact>
    Public Sub StopHaltsTheCycleAndStartResumesIt()
        Dim f = Start(Settings("127.0.0.1|loopback"))
        f.Button2.PerformClick()
        Assert.False(f.Timer1.Enabled)
        Assert.False(f.nextPing.Visible)
        ' Nothing may be written for 2.5 seconds while stopped.
        Assert.False(Pump(2.5, Function() f.TextBox1.Text <> ""))
        f.Button2.PerformClick()
        ' A second click restarts the timer; up to 10 seconds are allowed for its first ping.
        Assert.True(Pump(10, Function() f.TextBox1.Text.Contains("ping 127.0.0.1 (loopback)  -  reply")))
    End Sub

    <Fact>
    Public Sub ConfigBackSavesTheEditedPoolAndPingsItAtOnce()
        Dim f = Start(Settings("127.0.0.9|old", "127.0.0.1|loopback"))
        ' Opening the config panel stops the timer.
        f.Button1.PerformClick()
        Assert.True(f.cfgPanel.Visible)
        Assert.False(f.Timer1.Enabled)
        Assert.Equal("127.0.0.9", f.DataGridView1.Rows(0).Cells(0).Value)
        f.DataGridView1.Rows(0).Selected = True
        ' Double-clicking a selected row deletes it, which removes 127.0.0.9.
        Raise(f.DataGridView1, "OnDoubleClick")
        f.DataGridView1.CurrentCell = f.DataGridView1.Rows(f.DataGridView1.NewRowIndex).Cells(0)
        f.DataGridView1.BeginEdit(True)
        f.DataGridView1.EditingControl.Text = "127.0.0.5"
        ' Moving focus off the grid commits the pending cell edit before the click saves.
        f.Button1.Focus()
        f.Button1.PerformClick()
        Dim saved = File.ReadAllText("pingmonster.xml")
        Assert.DoesNotContain("127.0.0.9", saved)
        Assert.Equal(2, Regex.Matches(saved, "<hosts").Count)
        Assert.Contains("<host>127.0.0.5</host>", saved)
        Assert.Contains("ping 127.0.0.5", f.TextBox1.Text)
        Assert.True(f.Timer1.Enabled)
    End Sub

    <Fact>
    Public Sub TestButtonsSendTheMailAndCallTheUrl()
        Dim smtp As New SmtpSink(), http As New HttpSink()
        Dim ds = Settings()
        ds.Tables("config").Rows(0)("PORT") = smtp.Port
        ds.Tables("config").Rows(0)("URL") = http.Url & "test?x=1"
        Dim f = Start(ds)
        ' The test buttons sit on the config panel, so it is opened first.
        f.Button1.PerformClick()
        f.Button5.PerformClick()
        Assert.Contains("Email sent ok", f.TextBox1.Text)
        Assert.Contains("Ping error on host 127.0.0.1 - PING MONSTER TEST", Assert.Single(smtp.Mails))
        ' The AUTH PLAIN user name is the USER value from Settings.
        Assert.Equal("user", Assert.Single(smtp.Users))
        f.Button6.PerformClick()
        ' The host value is URL-escaped and appended with "&" because the URL already carries
        ' "?x=1".
        Assert.Contains("URL call: " & http.Url & "test?x=1&host=127.0.0.1%20-%20PING%20MONSTER%20TEST", f.TextBox1.Text)
        Assert.Equal("127.0.0.1 - PING MONSTER TEST", Assert.Single(http.Hosts))
    End Sub

    <Fact>
    Public Sub SendEmailTestReportsAFailedSendAndSurvivesAnEmptyAddress()
        Dim ds = Settings()
        ' Nothing listens on a port freed by FreePort, so the send fails.
        ds.Tables("config").Rows(0)("PORT") = HttpSink.FreePort()
        Dim f = Start(ds)
        f.Button1.PerformClick()
        f.Button5.PerformClick()
        Assert.Contains("Error on sending email", f.TextBox1.Text)
        f.TextBox1.Clear()
        ' An empty sender address must not throw and must not report success.
        f.EMAIL_FROM.Text = ""
        f.Button5.PerformClick()
        Assert.DoesNotContain("Email sent ok", f.TextBox1.Text)
    End Sub

    <Fact>
    Public Sub OpenConfigFileOpensTheSettingsFile()
        ' The stubs folder is put first on PATH using ":" as the separator.
        Dim stubs = Path.GetFullPath(Path.Combine(AppContext.BaseDirectory, "..", "..", "..", "..", "stubs"))
        Environment.SetEnvironmentVariable("PATH", stubs & ":" & Environment.GetEnvironmentVariable("PATH"))
        ' The editor script copies the file it is given into Folder as opened.xml.
        File.WriteAllText("editor.sh", "#!/bin/sh" & vbLf & "cp ""$1"" " & Folder & "/opened.xml" & vbLf)
        Environment.SetEnvironmentVariable("EDITOR", "sh " & Path.Combine(Folder, "editor.sh"))
        Dim f = Start(Settings("127.0.0.1|loopback"))
        f.Button1.PerformClick()
        f.Button3.PerformClick()
        Assert.True(Pump(10, Function() File.Exists("opened.xml")))
        ' Gives the copy time to finish before the file is read.
        Pump(0.5)
        Assert.Contains("<host>127.0.0.1</host>", File.ReadAllText("opened.xml"))
    End Sub

    <Fact>
    Public Sub MinimisingGoesToTheTrayAndRestoringKeepsThePool()
        Dim f = Start(Settings("127.0.0.1|loopback"))
        f.WindowState = FormWindowState.Minimized
        Pump(1)
        Assert.True(f.NotifyIcon1.Visible)
        Assert.False(f.ShowInTaskbar)
        ' The double-click on the tray icon restores the window.
        Raise(f.NotifyIcon1, "OnDoubleClick")
        Pump(1)
        Assert.True(f.ShowInTaskbar)
        Assert.Equal(FormWindowState.Normal, f.WindowState)
        ' Restoring must not reload or duplicate the rows.
        Assert.Equal(1, f.DataSet1.Tables(0).Rows.Count)
        Assert.Equal(1, f.DataSet1.Tables(1).Rows.Count)
    End Sub

    <Fact>
    Public Sub HoveringTheGridSetsTheTipOnDeletingRows()
        Dim f = Start(Settings("127.0.0.1|loopback"))
        Raise(f.DataGridView1, "OnMouseHover")
        Assert.StartsWith("TIP: Double-Click on the left to delete row", f.DataGridView1.Rows(0).Cells(0).ToolTipText)
    End Sub

End Class
