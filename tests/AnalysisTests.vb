''' <summary>
''' Drives MainForm's Run item against small DNS debug logs built with Packet and WriteLog, then
''' checks the grids, charts and status text the run leaves behind. Each test writes a log, shows
''' the main window so its Load runs, and clicks Run through RunAnalysis, which closes any message
''' box and returns its text; an empty list means the run raised none. The base class resets the
''' settings before each test, and a test that filters sets the settings before it runs, because the
''' run takes its filters from them. The cases cover the summaries, which lines are parsed or
''' dropped, exclusion and inclusion filters, naming sources by lookup, the unreadable-line limit, a
''' filter that keeps nothing, and logs that cannot be opened.
''' </summary>
Public Class AnalysisTests
    Inherits AppTest

    Private Function RunAnalysis(ByVal main As Global.App.MainForm) As List(Of String)
        Return Run(Sub() main.RunToolStripMenuItem.PerformClick())
    End Function

    <Fact>
    Public Sub RunFillsEveryGridAndChartFromTheLog()
        WriteLog(Packet("10:44:00 AM", "Rcv", "127.0.0.1", "A", "www.example.com"),
                 Packet("10:44:00 AM", "Snd", "127.0.0.1", "A", "www.example.com"),
                 Packet("10:44:00 AM", "Rcv", "127.0.0.2", "A", "www.example.com"),
                 Packet("10:45:00 AM", "Rcv", "127.0.0.2", "MX", "mail.example.org"),
                 Packet("10:45:00 AM", "Snd", "127.0.0.2", "MX", "mail.example.org"),
                 Packet("10:45:00 AM", "Rcv", "127.0.0.2", "HTTPS", "svc.example.net"))
        Dim main = ShowMain()

        Assert.Empty(RunAnalysis(main))

        Assert.Equal("Ready. (Analysed 6 of 6 rows)", main.ToolStripStatusLabel1.Text)
        Assert.Equal(6, main.DataGridView0.RowCount)
        Assert.Equal({"www.example.com|3", "mail.example.org|2", "svc.example.net|1"}, Rows(main.DataGridView1))
        Assert.Equal({"127.0.0.2||4", "127.0.0.1||2"}, Rows(main.DataGridView2))
        Assert.Equal({"127.0.0.1  >>  www.example.com|2", "127.0.0.2  >>  mail.example.org|2", "127.0.0.2  >>  www.example.com|1", "127.0.0.2  >>  svc.example.net|1"}, Rows(main.DataGridView3))
        ' HTTPS is not in db-qtypes.txt, so the record-type summary leaves it out.
        Assert.Equal({"A|3|IPv4 host address", "MX|2|Mail exchange"}, Rows(main.DataGridView4))
        Assert.Equal({"6/1/2023 10:44:00 AM|3", "6/1/2023 10:45:00 AM|3"}, Rows(main.DataGridView5))

        Assert.Equal({"www.example.com|3", "mail.example.org|2", "svc.example.net|1"}, Points(main.Chart1))
        Assert.Equal({"127.0.0.2|4", "127.0.0.1|2"}, Points(main.Chart2))
        Assert.Equal(Rows(main.DataGridView3), Points(main.Chart3))
        Assert.Equal({"A|3", "MX|2"}, Points(main.Chart4))
        Assert.Equal(Rows(main.DataGridView5), Points(main.Chart5))
        Assert.True(main.pnlMain.Visible)
    End Sub

    <Fact>
    Public Sub LinesAreValidatedAndParsedIntoTheSixteenColumns()
        Dim query As String = Packet("10:44:00 AM", "Rcv", "127.0.0.1", "A", "www.example.com")
        WriteLog(query,
                 Packet("10:44:00 AM", "Snd", "127.0.0.1", "AAAA", "www.example.com", "NXDOMAIN"),
                 Packet("10:44:00", "Rcv", "127.0.0.1", "A", "one.example.com"),
                 query.Replace("A      (3)", "(3)"),
                 " " & query,
                 query.Replace("[", "").Replace("]", ""),
                 query & " ",
                 "6/1/2023 10:44:00 AM 0E2C PACKET [0001 D NOERROR] A (1)a(0)")
        Dim main = ShowMain()

        Assert.Empty(RunAnalysis(main))

        Assert.Equal("Ready. (Analysed 4 of 4 rows)", main.ToolStripStatusLabel1.Text)
        ' Column 12, FlagsChar, is left out: it is cut by position from the collapsed flags.
        Dim fields = Rows(main.DataGridView0).Select(Function(r) r.Split("|"c)).Select(Function(c) String.Join("|", c.Take(12).Concat(c.Skip(13)))).ToArray()
        Assert.Equal({"6/1/2023|10:44:00 AM|0E2C|PACKET|000000B1D8A3B170|UDP|Rcv|127.0.0.1|d1a8|Q|Q|0001|NOERROR|A|www.example.com",
                      "6/1/2023|10:44:00 AM|0E2C|PACKET|000000B1D8A3B170|UDP|Snd|127.0.0.1|d1a8|R|Q|8081|NXDOMAIN|AAAA|www.example.com",
                      "6/1/2023|10:44:00|0E2C|PACKET|000000B1D8A3B170|UDP|Rcv|127.0.0.1|d1a8|Q|Q|0001|NOERROR|A|one.example.com",
                      "6/1/2023|10:44:00 AM|0E2C|PACKET|000000B1D8A3B170|UDP|Rcv|127.0.0.1|d1a8|Q|Q|0001|NOERROR||www.example.com"}, fields)
        ' A line with no record type drops out of the record-type summary only.
        Assert.Equal({"A|2|IPv4 host address", "AAAA|1|IPv6 host address"}, Rows(main.DataGridView4))
    End Sub

    <Fact>
    Public Sub SettingsExcludeAndIncludeRows()
        WriteLog(Packet("10:44:00 AM", "Rcv", "127.0.0.1", "A", "www.example.com"),
                 Packet("10:44:00 AM", "Snd", "127.0.0.1", "A", "www.example.com"),
                 Packet("10:44:00 AM", "Snd", "127.0.0.1", "A", "bad.example.com", "NXDOMAIN"),
                 Packet("10:44:00 AM", "Snd", "127.0.0.2", "A", "down.example.net", "SERVFAIL"),
                 Packet("10:44:00 AM", "Snd", "127.0.0.2", "A", "deny.example.net", "REFUSED"))
        Dim main = ShowMain()
        Dim cases As New List(Of Tuple(Of Action, String, String))
        cases.Add(Tuple.Create(Of Action, String, String)(Sub() Settings.usrExclSND = True, "Ready. Excluding: SND, (Analysed 1 of 5 rows)", "www"))
        cases.Add(Tuple.Create(Of Action, String, String)(Sub() Settings.usrExclRCV = True, "Ready. Excluding: RCV, (Analysed 4 of 5 rows)", "www bad down deny"))
        cases.Add(Tuple.Create(Of Action, String, String)(Sub() Settings.usrExclNOERROR = True, "Ready. Excluding: NOERROR, (Analysed 3 of 5 rows)", "bad down deny"))
        cases.Add(Tuple.Create(Of Action, String, String)(Sub() Settings.usrExclNXDOMAIN = True, "Ready. Excluding: NXDOMAIN, (Analysed 4 of 5 rows)", "www down deny"))
        cases.Add(Tuple.Create(Of Action, String, String)(Sub() Settings.usrExclSERVFAIL = True, "Ready. Excluding: SERVFAIL, (Analysed 4 of 5 rows)", "www bad deny"))
        cases.Add(Tuple.Create(Of Action, String, String)(Sub() Settings.usrExclREFUSED = True, "Ready. Excluding: REFUSED, (Analysed 4 of 5 rows)", "www bad down"))
        cases.Add(Tuple.Create(Of Action, String, String)(Sub() Settings.usrExclHostText = "example.net", "Ready. Excluding: Custom Text, (Analysed 3 of 5 rows)", "www bad"))
        cases.Add(Tuple.Create(Of Action, String, String)(Sub() Settings.usrInclHostText = "example.net", "Ready. (Analysed 2 of 5 rows)", "down deny"))

        For Each c In cases
            Dim logName As String = Settings.usrLogFileName
            Settings.Reset()
            Settings.usrLogFileName = logName
            c.Item1.Invoke()
            Assert.Empty(RunAnalysis(main))
            Assert.Equal(c.Item2, main.ToolStripStatusLabel1.Text)
            Assert.Equal(c.Item3, String.Join(" ", Rows(main.DataGridView1).Select(Function(r) r.Split("."c)(0))))
        Next
    End Sub

    <Fact>
    Public Sub ResolveTopSourceIPsNamesEachSource()
        WriteLog(Packet("10:44:00 AM", "Rcv", "127.0.0.1", "A", "www.example.com"))
        Settings.usrUseDNS = True
        Dim main = ShowMain()

        Assert.Empty(RunAnalysis(main))

        Assert.Equal({"127.0.0.1|" & Net.Dns.GetHostEntry("127.0.0.1").HostName & "|1"}, Rows(main.DataGridView2))
    End Sub

    <Fact>
    Public Sub UnreadableLinesPastFivePercentStopTheRun()
        Dim good = Enumerable.Range(0, 20).Select(Function(i) Packet("10:44:00 AM", "Rcv", "127.0.0.1", "A", "www.example.com")).ToList()
        Dim bad As String = Packet("10:44:00 AM", "Rcv", "127.0.0.1", "A", "www.example.com").Replace("PACKET", "NOTE  ")
        WriteLog(good.Concat({bad}).ToArray())
        Dim main = ShowMain()

        ' One unreadable line in 21 is within 5%: it is skipped.
        Assert.Empty(RunAnalysis(main))
        Assert.Equal("Ready. (Analysed 20 of 20 rows)", main.ToolStripStatusLabel1.Text)

        WriteLog(good.Take(2).Concat({bad}).ToArray())
        Dim messages = RunAnalysis(main)

        Assert.Single(messages)
        Assert.StartsWith("Too many unreadable lines in this log (1). Last failure occurred on this line: " & vbNewLine & vbNewLine & "6/1/2023 10:44:00 AM 0E2C NOTE ", messages(0))
        Assert.Equal("Ready.", main.ToolStripStatusLabel1.Text)
    End Sub

    <Fact>
    Public Sub FiltersThatLeaveNoRowsKeepTheEarlierResults()
        WriteLog(Packet("10:44:00 AM", "Rcv", "127.0.0.1", "A", "www.example.com"))
        Dim main = ShowMain()
        Assert.Empty(RunAnalysis(main))

        Settings.usrInclHostText = "nowhere"
        Dim messages = RunAnalysis(main)

        Assert.Equal(1, messages.Count)
        Assert.Equal(0, main.DataGridView0.RowCount)
        Assert.Equal({"www.example.com|1"}, Rows(main.DataGridView1))
        Assert.Equal({"www.example.com|1"}, Points(main.Chart1))
    End Sub

    <Fact>
    Public Sub ALogThatCannotBeReadIsReported()
        Settings.usrLogFileName = IO.Path.Combine(IO.Path.GetTempPath(), "no-such-dns.log")
        Dim main = ShowMain()

        Dim messages = RunAnalysis(main)

        Assert.Single(messages)
        Assert.StartsWith("Error in log file format: ", messages(0))
        Assert.False(main.pnlMain.Visible)

        ' A folder cannot be opened as a file: the error speaks of access, as a locked log's does.
        Settings.usrLogFileName = IO.Path.GetTempPath()
        messages = RunAnalysis(main)

        Assert.Single(messages)
        Assert.StartsWith("Warning: You do not have permission to access the configured log file.", messages(0))
    End Sub

End Class
