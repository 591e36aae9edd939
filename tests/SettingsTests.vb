''' <summary>
''' Exercises the settings dialog that MainForm opens. OK copies each control into MySettings and
''' updates the main window's Run item, prompt label and refresh timer, while Cancel leaves the
''' settings as they were. Edits to the dialog are made from Run's inDialog action, so they happen
''' while the dialog is up. The tests also check the checkbox rules that keep some rows in the
''' analysis. Window size and splitter positions are stored on exit and come back on the next show,
''' unless usrSaveSplits is off.
''' </summary>
Public Class SettingsTests
    Inherits AppTest

    <Fact>
    Public Sub OkStoresTheDialogAndCancelStoresNothing()
        Dim main = ShowMain()

        ' The prompt box is closed first, because Run holds back the dialog action while a message
        ' box is open.
        Dim messages = Run(Sub() main.ServicesToolStripMenuItem.PerformClick(), Sub()
                                                                                     Dialog.txtLogName.Text = "/var/log/dns.log"
                                                                                     Dialog.chkUseDNS.Checked = True
                                                                                     Dialog.chkUseRefresh.Checked = True
                                                                                     Dialog.chkSND.Checked = True
                                                                                     Dialog.chkSERVFAIL.Checked = True
                                                                                     Dialog.txtExclHostText.Text = "ads"
                                                                                     Dialog.txtInclHostText.Text = "corp"
                                                                                     ' Unchecking this box stores usrSaveSplits as False,
                                                                                     ' the last value checked below.
                                                                                     Dialog.chkSaveSplits.Checked = False
                                                                                     Dialog.cmdOK.PerformClick()
                                                                                 End Sub)

        ' With no log name set, opening the dialog first shows this one prompt.
        Assert.Equal({"Browse to your DNS log, or enter the path manually."}, messages)
        ' Only chkUseDNS, chkUseRefresh, chkSND and chkSERVFAIL were checked, so RCV, NOERROR,
        ' NXDOMAIN and REFUSED keep their reset value of False.
        Assert.Equal({"/var/log/dns.log", "True", "True", "True", "False", "False", "False", "True", "False", "ads", "corp", "False"},
                     {Settings.usrLogFileName, Settings.usrUseDNS, Settings.usrUseRefresh, Settings.usrExclSND, Settings.usrExclRCV, Settings.usrExclNOERROR,
                      Settings.usrExclNXDOMAIN, Settings.usrExclSERVFAIL, Settings.usrExclREFUSED, Settings.usrExclHostText, Settings.usrInclHostText, Settings.usrSaveSplits}.Select(Function(v) CStr(v)))
        Assert.True(main.Enabled)
        Assert.True(main.RunToolStripMenuItem.Enabled)
        Assert.Equal("Press F5 to analyse /var/log/dns.log", main.lblConfigureSettings.Text)
        ' tmrMin is on here, with refresh checked and a log named, and off in the third case,
        ' where the name is emptied and refresh is unchecked.
        Assert.True(main.tmrMin.Enabled)

        ' Cancel must discard both the new path and the unchecked refresh box.
        Run(Sub() main.ServicesToolStripMenuItem.PerformClick(), Sub()
                                                                     Dialog.txtLogName.Text = "/tmp/other.log"
                                                                     Dialog.chkUseRefresh.Checked = False
                                                                     Dialog.cmdCancel.PerformClick()
                                                                 End Sub)
        Assert.Equal("/var/log/dns.log", Settings.usrLogFileName)
        Assert.True(Settings.usrUseRefresh)
        Assert.True(main.Enabled)

        ' Saving an empty log name returns the main window to its unconfigured state.
        Run(Sub() main.ServicesToolStripMenuItem.PerformClick(), Sub()
                                                                     Dialog.txtLogName.Text = ""
                                                                     Dialog.chkUseRefresh.Checked = False
                                                                     Dialog.cmdOK.PerformClick()
                                                                 End Sub)
        Assert.False(main.RunToolStripMenuItem.Enabled)
        Assert.Equal("Configure settings...", main.lblConfigureSettings.Text)
        Assert.False(main.tmrMin.Enabled)
    End Sub

    <Fact>
    Public Sub CheckboxRulesKeepSomeRowsIn()
        ' The rules act on Checked changes, so the dialog does not need to be shown.
        Dim d = Dialog
        ' SND and RCV exclude each other: checking one unchecks the other, so both directions can
        ' never be excluded at once.
        d.chkSND.Checked = True
        d.chkRCV.Checked = True
        Assert.Equal({False, True}, {d.chkSND.Checked, d.chkRCV.Checked})
        d.chkSND.Checked = True
        Assert.Equal({True, False}, {d.chkSND.Checked, d.chkRCV.Checked})

        ' Checking the fourth response unchecks NOERROR or NXDOMAIN, as each box's rule says.
        Dim responses As CheckBox() = {d.chkNOERROR, d.chkNXDOMAIN, d.chkSERVFAIL, d.chkREFUSED}
        ' In each pair, the first box is checked last and the second is the one expected to be
        ' unchecked. For example, checking SERVFAIL while NOERROR, NXDOMAIN and REFUSED are
        ' checked unchecks NXDOMAIN.
        For Each rule In {({d.chkNOERROR, d.chkNOERROR}), ({d.chkNXDOMAIN, d.chkNXDOMAIN}), ({d.chkSERVFAIL, d.chkNXDOMAIN}), ({d.chkREFUSED, d.chkNXDOMAIN})}
            For Each box In responses
                box.Checked = False
            Next
            For Each box In responses.Where(Function(b) b IsNot rule(0))
                box.Checked = True
            Next
            rule(0).Checked = True
            ' The expected pattern is every box checked except rule(1).
            Assert.Equal(responses.Select(Function(b) b IsNot rule(1)), responses.Select(Function(b) b.Checked))
        Next
    End Sub

    <Fact>
    Public Sub LayoutIsStoredOnExitAndRestoredOnTheNextStart()
        Dim main = ShowMain()
        ' These are the sizes a window gets from freshly reset settings.
        Assert.Equal({750, 1000, 250, 250}, {main.Height, main.Width, main.SplitContainer1.SplitterDistance, main.SplitContainer3.SplitterDistance})

        ' The grid and chart splitters keep in step.
        main.SplitContainer3.SplitterDistance = 300
        main.SplitContainer8.SplitterDistance = 120
        ' Setting splitter 3 moves splitter 5, and setting splitter 8 moves splitter 7.
        Assert.Equal({300, 120}, {main.SplitContainer5.SplitterDistance, main.SplitContainer7.SplitterDistance})
        main.Height = 700
        main.SplitContainer1.SplitterDistance = 200

        Run(Sub() main.ExitToolStripMenuItem.PerformClick())
        Assert.True(main.IsDisposed)
        Dim stored As Integer() = {700, 1000, 200, 300, 120}
        ' The width was never changed, so 1000 is stored as it was shown.
        Assert.Equal(stored, {Settings.usrHeight, Settings.usrWidth, Settings.usrSplit1, Settings.usrSplit3, Settings.usrSplit7})

        ' The program saves its settings on exit and reads them on the next start.
        Settings.Save()
        Settings.Reload()
        main = ShowMain()
        Assert.Equal(stored, {main.Height, main.Width, main.SplitContainer1.SplitterDistance, main.SplitContainer3.SplitterDistance, main.SplitContainer7.SplitterDistance})

        ' Disposing the window lets MyProject.Forms create a new one, so the next ShowMain runs
        ' Load again.
        main.Dispose()
        ' With usrSaveSplits off, Load ignores the stored 700, 200 and 300 and uses the defaults.
        Settings.usrSaveSplits = False
        main = ShowMain()
        Assert.Equal({750, 1000, 250, 250}, {main.Height, main.Width, main.SplitContainer1.SplitterDistance, main.SplitContainer3.SplitterDistance})
    End Sub

End Class
