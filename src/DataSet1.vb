Imports System.Data

Public Class DataSet1
    Inherits DataSet

    Public Sub New()

        ' Added first, so the tests reach it as Tables(0); each row is one host to ping with an
        ' optional description.
        With Tables.Add("hosts").Columns
            .Add("host")
            .Add("descr")
        End With

        Dim config = Tables.Add("config")

        ' Column order matters: FormFixture.Settings fills a config row by position, and the tests
        ' reach this table as Tables(1).
        For Each col In {"INTERVAL", "ATTEMPTS", "LOG", "BEEP", "SEND_EMAIL", "SMTP", "PORT", "SSL", "USER", "PASSWORD",
                         "EMAIL_FROM", "EMAIL_TO", "SUBJECT", "HTTP_POST", "URL", "BOTHER"}
            config.Columns.Add(col)
        Next

    End Sub

End Class
