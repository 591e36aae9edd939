''' <summary>
''' Settings dialog that copies stored user settings into its controls on load and writes them back
''' only when OK is pressed. On OK it also enables or disables the main form's run menu item, status
''' label and refresh timer, while Cancel hides the dialog without saving. AutoDetect fills the log
''' path by running netsh through cmd into a temp file and parsing that file. Paired checkbox
''' handlers keep some exclusion filters from being on together. Several members of MainForm are
''' read or set, so that form must exist first.
''' </summary>
Public Class SettingsForm


    ''' <summary>
    ''' OS version string read once when the form is created; used both in the info box and, by its
    ''' first three characters, to pick the netsh command.
    ''' </summary>
    Private osVersion As String = My.Computer.Info.OSVersion

    ''' <summary>
    ''' Places the dialog 100 pixels right of and below the main form's top-left corner, then fills
    ''' every control from My.Settings; nothing is written back here.
    ''' </summary>
    Private Sub frmSettings_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Left = My.Forms.MainForm.Left + 100
        Me.Top = My.Forms.MainForm.Top + 100

        txtLogName.Text = My.Settings.usrLogFileName.ToString
        chkUseDNS.Checked = My.Settings.usrUseDNS
        chkUseRefresh.Checked = My.Settings.usrUseRefresh
        chkSND.Checked = My.Settings.usrExclSND
        chkRCV.Checked = My.Settings.usrExclRCV
        chkNOERROR.Checked = My.Settings.usrExclNOERROR
        chkNXDOMAIN.Checked = My.Settings.usrExclNXDOMAIN
        chkSERVFAIL.Checked = My.Settings.usrExclSERVFAIL
        chkREFUSED.Checked = My.Settings.usrExclREFUSED
        txtExclHostText.Text = My.Settings.usrExclHostText.ToString
        txtInclHostText.Text = My.Settings.usrInclHostText.ToString
        chkSaveSplits.Checked = My.Settings.usrSaveSplits


        lblSupport.Text = "http://www.renlanex.com"

        txtInfo.Text = "App Version: " & My.Application.Info.Version.Major.ToString & "." & _
        My.Application.Info.Version.Minor.ToString & "." & _
        My.Application.Info.Version.Build.ToString & "." & _
        My.Application.Info.Version.Revision.ToString & vbCrLf & _
        "Windows Version: " & osVersion & vbCrLf & _
                      "Copyright 2006-2010 ZenbeRia/RenlaNex. All rights reserved." & vbCrLf

        txtInfo.Text = txtInfo.Text & "App Path: " & My.Forms.MainForm.LogDirectory & vbCrLf
        txtInfo.Text = txtInfo.Text & "Temp Path: " & My.Forms.MainForm.TempPath & vbCrLf

    End Sub

    ''' <summary>
    ''' Runs netsh with its output redirected to netsh_output.txt in MainForm's temp path, then
    ''' scans that file for the first line starting "File location" and puts the value into
    ''' txtLogName. Any exception, such as a missing output file, shows a message and clears the
    ''' field.
    ''' </summary>
    Private Sub AutoDetect()
        Dim NetshProcess As Process = New Process
        Dim NetshOutputFile As String = My.Forms.MainForm.TempPath & "netsh_output.txt"
        Dim DetectedName As String = ""
        Dim FSO As Object, tf As Object, DataLine As Object

        FSO = CreateObject("Scripting.FileSystemObject")

        Try
            ' Only the first three characters are compared, so "6.1.7601" matches "6.1".
            Select Case Strings.Left(osVersion, 3)

                Case "5.1", "5.2", "6.0"
                    NetshProcess.StartInfo.FileName = "cmd.exe"

                    NetshProcess.StartInfo.Arguments = "/C netsh firewall show logging > """ & NetshOutputFile & """ && exit"

                Case "6.1"
                    NetshProcess.StartInfo.FileName = "cmd.exe"

                    NetshProcess.StartInfo.Arguments = "/C netsh firewall show logging > """ & NetshOutputFile & """ && exit"

                ' For any other version no file name is set, so Start throws and the Catch branch
                ' reports failure.
                Case Else

            End Select

            NetshProcess.StartInfo.WindowStyle = ProcessWindowStyle.Hidden
            NetshProcess.StartInfo.CreateNoWindow = True
            NetshProcess.Start()
            ' Waits at most 5000 ms, and a cmd process still running after that is killed, so the
            ' dialog does not hang on netsh.
            NetshProcess.WaitForExit(5000)


            If Not NetshProcess.HasExited Then
                NetshProcess.Kill()
            End If

            NetshProcess.Close()


            ' Mode 1 opens for reading and False stops a missing file being created, so an absent
            ' output file raises an error into the Catch.
            tf = FSO.OpenTextFile(NetshOutputFile, 1, False)

            Do Until tf.AtEndOfStream = True
                DataLine = tf.ReadLine()
                If Strings.Left(DataLine, 13) = "File location" Then

                    ' Removes the label, every "=" and surrounding blanks: "File location =
                    ' C:\fw.log" becomes "C:\fw.log".
                    DetectedName = Replace(DataLine, "File location", "")
                    DetectedName = Replace(DetectedName, "=", "")
                    DetectedName = Trim(DetectedName)

                    MessageBox.Show("Detected filename: " & DetectedName)
                    txtLogName.Text = DetectedName
                    ' Stops at the first match; later lines are not read.
                    Exit Do
                End If
            Loop

            tf.Close()
        Catch ex As Exception
            MessageBox.Show("Failed to detect. Please specify a log file manually.", "Settings")
            txtLogName.Text = ""
            txtLogName.Focus()
        End Try

    End Sub

    Private Sub cmdAutoDetect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        AutoDetect()
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        ' The dialog result ends the modal loop; Mono's Hide alone leaves the main window disabled.
        Me.DialogResult = DialogResult.Cancel
        Me.Hide()
    End Sub

    ''' <summary>
    ''' Copies every control back into My.Settings, then updates MainForm to match the new values.
    ''' </summary>
    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click

        My.Settings.usrExclRCV = chkRCV.Checked
        My.Settings.usrExclSND = chkSND.Checked

        My.Settings.usrExclNOERROR = chkNOERROR.Checked
        My.Settings.usrExclNXDOMAIN = chkNXDOMAIN.Checked
        My.Settings.usrExclSERVFAIL = chkSERVFAIL.Checked

        My.Settings.usrExclREFUSED = chkREFUSED.Checked
        My.Settings.usrSaveSplits = chkSaveSplits.Checked

        'These handle the text filtering
        My.Settings.usrExclHostText = txtExclHostText.Text
        My.Settings.usrInclHostText = txtInclHostText.Text


        My.Settings.usrLogFileName = txtLogName.Text

        ' An empty path disables Run and shows a prompt; otherwise Run is enabled and the label
        ' names the file.
        If My.Settings.usrLogFileName.ToString = "" Then
            My.Forms.MainForm.RunToolStripMenuItem.Enabled = False
            My.Forms.MainForm.lblConfigureSettings.Text = "Configure settings..."

        Else
            My.Forms.MainForm.RunToolStripMenuItem.Enabled = True
            My.Forms.MainForm.lblConfigureSettings.Text = "Press F5 to analyse " & My.Settings.usrLogFileName.ToString


        End If

        My.Settings.usrUseDNS = chkUseDNS.Checked
        My.Settings.usrUseRefresh = chkUseRefresh.Checked

        ' The checkbox switches MainForm's tmrMin directly, so the change applies as soon as OK is
        ' pressed.
        If chkUseRefresh.Checked = True Then
            My.Forms.MainForm.tmrMin.Enabled = True
        Else
            My.Forms.MainForm.tmrMin.Enabled = False
        End If


        Me.DialogResult = DialogResult.OK
        Me.Hide()
    End Sub

    Private Sub frmSettings_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize

    End Sub


    Private Sub frmSettings_RightToLeftLayoutChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.RightToLeftLayoutChanged

    End Sub

    Private Sub frmSettings_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown

        ' Shown fires once the dialog is visible, so the hint appears over it; this tests the
        ' saved setting, not the text box.
        If My.Settings.usrLogFileName = "" Then
            MessageBox.Show("Browse to your DNS log, or enter the path manually.")
        End If


    End Sub

    Private Sub lblSupport_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblSupport.LinkClicked
        System.Diagnostics.Process.Start("http://www.renlanex.com")
    End Sub

    Private Sub chkNOERROR_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkNOERROR.CheckedChanged

        ' The four response-code exclusions may not all be checked at once; if this click makes
        ' all four true, NOERROR itself is turned back off.
        If chkNXDOMAIN.Checked = True And chkNOERROR.Checked = True And chkSERVFAIL.Checked = True And chkREFUSED.Checked = True Then
            chkNOERROR.Checked = False
        End If


    End Sub

    Private Sub chkNXDOMAIN_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkNXDOMAIN.CheckedChanged

        ' Clearing NXDOMAIN here raises this handler again, which then finds the condition false
        ' and stops.
        If chkNXDOMAIN.Checked = True And chkNOERROR.Checked = True And chkSERVFAIL.Checked = True And chkREFUSED.Checked = True Then
            chkNXDOMAIN.Checked = False
        End If

    End Sub

    Private Sub chkSERVFAIL_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkSERVFAIL.CheckedChanged

        If chkNXDOMAIN.Checked = True And chkNOERROR.Checked = True And chkSERVFAIL.Checked = True And chkREFUSED.Checked = True Then
            ' When SERVFAIL completes the set of four, NXDOMAIN is the box that gets cleared.
            chkNXDOMAIN.Checked = False
        End If

    End Sub

    Private Sub chkREFUSED_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkREFUSED.CheckedChanged

        If chkNXDOMAIN.Checked = True And chkNOERROR.Checked = True And chkSERVFAIL.Checked = True And chkREFUSED.Checked = True Then
            ' Likewise, REFUSED completing the set clears NXDOMAIN.
            chkNXDOMAIN.Checked = False
        End If

    End Sub

    Private Sub cmdBrowse_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdBrowse.Click
        ' The path is taken only in FileOk, so cancelling the browse leaves txtLogName unchanged.
        OpenFileDialog1.ShowDialog()
    End Sub

    Private Sub OpenFileDialog1_FileOk(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles OpenFileDialog1.FileOk
        txtLogName.Text = OpenFileDialog1.FileName
    End Sub


    Private Sub chkSND_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkSND.CheckedChanged

        ' Checking send while receive is checked unchecks receive; the receive handler that this
        ' triggers sees receive false and does nothing, so there is no loop.
        If chkSND.Checked = True And chkRCV.Checked = True Then
            chkRCV.Checked = False
        End If

    End Sub

    Private Sub chkRCV_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkRCV.CheckedChanged

        ' Mirror of the send handler, so at most one of the two stays checked.
        If chkRCV.Checked = True And chkSND.Checked = True Then
            chkSND.Checked = False
        End If

    End Sub
End Class
