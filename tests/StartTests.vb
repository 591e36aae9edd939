''' <summary>
''' Checks what MainForm does when shown: it loads record types from db-qtypes.txt into the settings
''' dialog's grid and reports their count. It enables Run and the F5 prompt only when a log name is
''' set. Also checks which dialog tab the About item and the status label open, and the facts the
''' About text lists.
''' </summary>
Public Class StartTests
    Inherits AppTest

    <Fact>
    Public Sub MainWindowLoadsTypesAndAsksForSettingsUntilALogIsNamed()
        ' Lines with "|" that are not "#" comments are counted, the same count the status line
        ' should report.
        Dim types As Integer = IO.File.ReadAllLines(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "db-qtypes.txt")).Count(Function(l) l.Contains("|") And Not l.StartsWith("#"))
        Dim main = ShowMain()

        Assert.Equal(types & " QTypes loaded.", main.ToolStripStatusLabel1.Text)
        Assert.Equal(types, Dialog.DataGridViewQTypes.RowCount)
        Assert.False(main.RunToolStripMenuItem.Enabled)
        Assert.Equal("Configure settings...", main.lblConfigureSettings.Text)

        ' The window is shown again so that Load runs with the log name already set.
        main.Dispose()
        Settings.usrLogFileName = "/var/log/dns.log"
        main = ShowMain()
        Assert.True(main.RunToolStripMenuItem.Enabled)
        Assert.Equal("Press F5 to analyse /var/log/dns.log", main.lblConfigureSettings.Text)
    End Sub

    <Fact>
    Public Sub AboutOpensTheHelpTabAndTheStatusLabelTheGeneralTab()
        Settings.usrLogFileName = "/var/log/dns.log"
        Dim main = ShowMain()
        Dim tab As TabPage = Nothing
        Dim info As String = ""

        ' About opens the dialog on TabPage3 and fills txtInfo.
        Run(Sub() main.AboutToolStripMenuItem.PerformClick(), Sub()
                                                                 tab = Dialog.TabControl1.SelectedTab
                                                                 info = Dialog.txtInfo.Text
                                                                 Dialog.cmdCancel.PerformClick()
                                                             End Sub)
        Assert.Same(Dialog.TabPage3, tab)
        ' The first line must hold a four-part version number.
        Assert.Matches("^App Version: \d+\.\d+\.\d+\.\d+\r\n", info)
        Assert.Contains("Windows Version: " & My.Computer.Info.OSVersion, info)
        Assert.Contains("App Path: " & main.LogDirectory & vbCrLf & "Temp Path: " & IO.Path.GetTempPath() & vbCrLf, info)

        ' Clicking the status label opens the dialog on its first tab.
        Run(Sub() main.ToolStripStatusLabel1.PerformClick(), Sub()
                                                                 tab = Dialog.TabControl1.SelectedTab
                                                                 Dialog.cmdCancel.PerformClick()
                                                             End Sub)
        Assert.Same(Dialog.TabPage1, tab)
    End Sub

End Class
