Imports System.IO
Imports System.Text.RegularExpressions
Imports System.Windows.Forms
Imports pingmonster
Imports Xunit

Public Class Form1Tests
    Inherits FormFixture

    <Fact>
    Public Sub StartReadsTheSettingsAndClosingWritesThemBack()
        Dim ds = Settings("127.0.0.1|loopback", "nohost.invalid")
        ds.Tables("config").Rows(0)("PASSWORD") = New Simple3Des("1978@dig" & "user" & "@poke@tk").EncryptData("s3cret")
        Dim f = Start(ds)
        Assert.StartsWith("Ping Monster 1.9v - ", f.Text)
        Assert.Equal("s3cret", f.PASSWORD.Text)
        Assert.Equal(2D, f.ATTEMPTS.Value)
        Assert.Equal("Alert", f.SUBJECT.Text)
        Assert.False(f.BEEP.Checked)
        Assert.Equal(2, f.DataGridView1.Rows.Count - 1)

        f.PASSWORD.Text = "n3w-pass"
        f.SUBJECT.Text = "Changed"
        f.INTERVAL.Value = 7
        f.CALL_URL.Checked = True
        f.Close()
        Dim saved = File.ReadAllText("pingmonster.xml")
        Assert.DoesNotContain("n3w-pass", saved)
        Assert.Matches("<PASSWORD>[A-Za-z0-9+/=]+</PASSWORD>", saved)

        Dim again = Start()
        Assert.Equal("n3w-pass", again.PASSWORD.Text)
        Assert.Equal("Changed", again.SUBJECT.Text)
        Assert.Equal(7D, again.INTERVAL.Value)
        Assert.True(again.CALL_URL.Checked)
        Assert.Equal(2, again.DataSet1.Tables(0).Rows.Count)
    End Sub

    <Fact>
    Public Sub AnEmptyFileGetsTheDefaultSettings()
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
        Assert.Equal("", Start(ds).PASSWORD.Text)
    End Sub

    <Fact>
    Public Sub ACycleLogsRepliesAndErrorsAndWritesTheLogFile()
        Dim f = Start(Settings("127.0.0.1|loopback", "nohost.invalid"))
        f.check()
        Assert.Matches("ping 127\.0\.0\.1 \(loopback\)  -  reply \d+ ms", f.TextBox1.Text)
        Assert.Equal(2, Regex.Matches(f.TextBox1.Text, "ping nohost\.invalid  \*+ ERROR \*+").Count)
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
        f.check()
        Dim mail = Assert.Single(smtp.Mails)
        Assert.Contains("Subject: Alert", mail)
        Assert.Contains("Ping error on host nohost.invalid", mail)
        Assert.Equal({"nohost.invalid", "nohost.invalid"}, http.Hosts)
    End Sub

End Class
