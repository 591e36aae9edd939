<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SettingsForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SettingsForm))
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.txtInclHostText = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.fmeExcludes = New System.Windows.Forms.GroupBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.chkREFUSED = New System.Windows.Forms.CheckBox
        Me.txtExclHostText = New System.Windows.Forms.TextBox
        Me.chkSERVFAIL = New System.Windows.Forms.CheckBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.chkNXDOMAIN = New System.Windows.Forms.CheckBox
        Me.chkNOERROR = New System.Windows.Forms.CheckBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.chkRCV = New System.Windows.Forms.CheckBox
        Me.chkSND = New System.Windows.Forms.CheckBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.cmdBrowse = New System.Windows.Forms.Button
        Me.chkSaveSplits = New System.Windows.Forms.CheckBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.chkUseRefresh = New System.Windows.Forms.CheckBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.chkUseDNS = New System.Windows.Forms.CheckBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtLogName = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.DataGridViewQTypes = New System.Windows.Forms.DataGridView
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.txtInfo = New System.Windows.Forms.TextBox
        Me.lblSupport = New System.Windows.Forms.LinkLabel
        Me.lblAppName = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.cmdOK = New System.Windows.Forms.Button
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.fmeExcludes.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        CType(Me.DataGridViewQTypes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdCancel
        '
        Me.cmdCancel.Location = New System.Drawing.Point(80, 404)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(73, 23)
        Me.cmdCancel.TabIndex = 12
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Location = New System.Drawing.Point(4, 6)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(633, 395)
        Me.TabControl1.TabIndex = 14
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Controls.Add(Me.fmeExcludes)
        Me.TabPage1.Controls.Add(Me.cmdBrowse)
        Me.TabPage1.Controls.Add(Me.chkSaveSplits)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.chkUseRefresh)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Controls.Add(Me.chkUseDNS)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.txtLogName)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(625, 369)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "General"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.txtInclHostText)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Location = New System.Drawing.Point(10, 296)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(604, 56)
        Me.GroupBox1.TabIndex = 48
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Inclusions"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(310, 22)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(260, 13)
        Me.Label10.TabIndex = 58
        Me.Label10.Text = "(Only host queries containing this text will be included)"
        '
        'txtInclHostText
        '
        Me.txtInclHostText.Location = New System.Drawing.Point(136, 19)
        Me.txtInclHostText.Name = "txtInclHostText"
        Me.txtInclHostText.Size = New System.Drawing.Size(171, 20)
        Me.txtInclHostText.TabIndex = 57
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(6, 23)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(82, 13)
        Me.Label7.TabIndex = 56
        Me.Label7.Text = "Query Contains:"
        '
        'fmeExcludes
        '
        Me.fmeExcludes.Controls.Add(Me.Label9)
        Me.fmeExcludes.Controls.Add(Me.chkREFUSED)
        Me.fmeExcludes.Controls.Add(Me.txtExclHostText)
        Me.fmeExcludes.Controls.Add(Me.chkSERVFAIL)
        Me.fmeExcludes.Controls.Add(Me.Label8)
        Me.fmeExcludes.Controls.Add(Me.chkNXDOMAIN)
        Me.fmeExcludes.Controls.Add(Me.chkNOERROR)
        Me.fmeExcludes.Controls.Add(Me.Label6)
        Me.fmeExcludes.Controls.Add(Me.chkRCV)
        Me.fmeExcludes.Controls.Add(Me.chkSND)
        Me.fmeExcludes.Controls.Add(Me.Label5)
        Me.fmeExcludes.Location = New System.Drawing.Point(10, 157)
        Me.fmeExcludes.Name = "fmeExcludes"
        Me.fmeExcludes.Size = New System.Drawing.Size(604, 124)
        Me.fmeExcludes.TabIndex = 47
        Me.fmeExcludes.TabStop = False
        Me.fmeExcludes.Text = "Exclusions"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(309, 92)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(253, 13)
        Me.Label9.TabIndex = 57
        Me.Label9.Text = "(All host queries containing this text will be excluded)"
        '
        'chkREFUSED
        '
        Me.chkREFUSED.AutoSize = True
        Me.chkREFUSED.Location = New System.Drawing.Point(402, 57)
        Me.chkREFUSED.Name = "chkREFUSED"
        Me.chkREFUSED.Size = New System.Drawing.Size(77, 17)
        Me.chkREFUSED.TabIndex = 56
        Me.chkREFUSED.Text = "REFUSED"
        Me.chkREFUSED.UseVisualStyleBackColor = True
        '
        'txtExclHostText
        '
        Me.txtExclHostText.Location = New System.Drawing.Point(136, 88)
        Me.txtExclHostText.Name = "txtExclHostText"
        Me.txtExclHostText.Size = New System.Drawing.Size(171, 20)
        Me.txtExclHostText.TabIndex = 55
        '
        'chkSERVFAIL
        '
        Me.chkSERVFAIL.AutoSize = True
        Me.chkSERVFAIL.Location = New System.Drawing.Point(313, 57)
        Me.chkSERVFAIL.Name = "chkSERVFAIL"
        Me.chkSERVFAIL.Size = New System.Drawing.Size(77, 17)
        Me.chkSERVFAIL.TabIndex = 54
        Me.chkSERVFAIL.Text = "SERVFAIL"
        Me.chkSERVFAIL.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(6, 92)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(125, 13)
        Me.Label8.TabIndex = 53
        Me.Label8.Text = "Query Does Not Contain:"
        '
        'chkNXDOMAIN
        '
        Me.chkNXDOMAIN.AutoSize = True
        Me.chkNXDOMAIN.Location = New System.Drawing.Point(223, 57)
        Me.chkNXDOMAIN.Name = "chkNXDOMAIN"
        Me.chkNXDOMAIN.Size = New System.Drawing.Size(84, 17)
        Me.chkNXDOMAIN.TabIndex = 52
        Me.chkNXDOMAIN.Text = "NXDOMAIN"
        Me.chkNXDOMAIN.UseVisualStyleBackColor = True
        '
        'chkNOERROR
        '
        Me.chkNOERROR.AutoSize = True
        Me.chkNOERROR.Location = New System.Drawing.Point(136, 58)
        Me.chkNOERROR.Name = "chkNOERROR"
        Me.chkNOERROR.Size = New System.Drawing.Size(81, 17)
        Me.chkNOERROR.TabIndex = 51
        Me.chkNOERROR.Text = "NOERROR"
        Me.chkNOERROR.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(6, 58)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(96, 13)
        Me.Label6.TabIndex = 50
        Me.Label6.Text = "Exclude Response"
        '
        'chkRCV
        '
        Me.chkRCV.AutoSize = True
        Me.chkRCV.Location = New System.Drawing.Point(223, 25)
        Me.chkRCV.Name = "chkRCV"
        Me.chkRCV.Size = New System.Drawing.Size(48, 17)
        Me.chkRCV.TabIndex = 49
        Me.chkRCV.Text = "RCV"
        Me.chkRCV.UseVisualStyleBackColor = True
        '
        'chkSND
        '
        Me.chkSND.AutoSize = True
        Me.chkSND.Location = New System.Drawing.Point(136, 25)
        Me.chkSND.Name = "chkSND"
        Me.chkSND.Size = New System.Drawing.Size(49, 17)
        Me.chkSND.TabIndex = 48
        Me.chkSND.Text = "SND"
        Me.chkSND.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(6, 26)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(98, 13)
        Me.Label5.TabIndex = 47
        Me.Label5.Text = "Exclude SND/RCV"
        '
        'cmdBrowse
        '
        Me.cmdBrowse.Location = New System.Drawing.Point(539, 18)
        Me.cmdBrowse.Name = "cmdBrowse"
        Me.cmdBrowse.Size = New System.Drawing.Size(75, 23)
        Me.cmdBrowse.TabIndex = 34
        Me.cmdBrowse.Text = "Browse"
        Me.cmdBrowse.UseVisualStyleBackColor = True
        '
        'chkSaveSplits
        '
        Me.chkSaveSplits.AutoSize = True
        Me.chkSaveSplits.Checked = True
        Me.chkSaveSplits.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkSaveSplits.Location = New System.Drawing.Point(146, 121)
        Me.chkSaveSplits.Name = "chkSaveSplits"
        Me.chkSaveSplits.Size = New System.Drawing.Size(15, 14)
        Me.chkSaveSplits.TabIndex = 33
        Me.chkSaveSplits.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(16, 122)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(107, 13)
        Me.Label2.TabIndex = 32
        Me.Label2.Text = "Save Panel Positions"
        '
        'chkUseRefresh
        '
        Me.chkUseRefresh.AutoSize = True
        Me.chkUseRefresh.Location = New System.Drawing.Point(146, 88)
        Me.chkUseRefresh.Name = "chkUseRefresh"
        Me.chkUseRefresh.Size = New System.Drawing.Size(186, 17)
        Me.chkUseRefresh.TabIndex = 20
        Me.chkUseRefresh.Text = "(Rescans the log every 5 minutes)"
        Me.chkUseRefresh.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(16, 89)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(100, 13)
        Me.Label4.TabIndex = 19
        Me.Label4.Text = "Continuous Refresh"
        '
        'chkUseDNS
        '
        Me.chkUseDNS.AutoSize = True
        Me.chkUseDNS.Location = New System.Drawing.Point(146, 56)
        Me.chkUseDNS.Name = "chkUseDNS"
        Me.chkUseDNS.Size = New System.Drawing.Size(187, 17)
        Me.chkUseDNS.TabIndex = 18
        Me.chkUseDNS.Text = "(This will impact speed of analysis)"
        Me.chkUseDNS.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(16, 57)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(123, 13)
        Me.Label3.TabIndex = 17
        Me.Label3.Text = "Resolve Top Source IPs"
        '
        'txtLogName
        '
        Me.txtLogName.Location = New System.Drawing.Point(146, 20)
        Me.txtLogName.Name = "txtLogName"
        Me.txtLogName.Size = New System.Drawing.Size(387, 20)
        Me.txtLogName.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(16, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(87, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Log file location: "
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.DataGridViewQTypes)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(625, 369)
        Me.TabPage2.TabIndex = 3
        Me.TabPage2.Text = "Types"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'DataGridViewQTypes
        '
        Me.DataGridViewQTypes.AllowUserToAddRows = False
        Me.DataGridViewQTypes.AllowUserToDeleteRows = False
        Me.DataGridViewQTypes.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DataGridViewQTypes.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridViewQTypes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridViewQTypes.Location = New System.Drawing.Point(0, 0)
        Me.DataGridViewQTypes.Name = "DataGridViewQTypes"
        Me.DataGridViewQTypes.ReadOnly = True
        Me.DataGridViewQTypes.RowHeadersVisible = False
        Me.DataGridViewQTypes.Size = New System.Drawing.Size(625, 369)
        Me.DataGridViewQTypes.TabIndex = 0
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.Panel1)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(625, 369)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Help"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.txtInfo)
        Me.Panel1.Controls.Add(Me.lblSupport)
        Me.Panel1.Controls.Add(Me.lblAppName)
        Me.Panel1.Controls.Add(Me.PictureBox1)
        Me.Panel1.Location = New System.Drawing.Point(4, 4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(650, 341)
        Me.Panel1.TabIndex = 0
        '
        'txtInfo
        '
        Me.txtInfo.BackColor = System.Drawing.Color.White
        Me.txtInfo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtInfo.Location = New System.Drawing.Point(21, 172)
        Me.txtInfo.Multiline = True
        Me.txtInfo.Name = "txtInfo"
        Me.txtInfo.ReadOnly = True
        Me.txtInfo.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtInfo.Size = New System.Drawing.Size(612, 145)
        Me.txtInfo.TabIndex = 4
        '
        'lblSupport
        '
        Me.lblSupport.AutoSize = True
        Me.lblSupport.Location = New System.Drawing.Point(18, 142)
        Me.lblSupport.Name = "lblSupport"
        Me.lblSupport.Size = New System.Drawing.Size(54, 13)
        Me.lblSupport.TabIndex = 3
        Me.lblSupport.TabStop = True
        Me.lblSupport.Text = "lblSupport"
        '
        'lblAppName
        '
        Me.lblAppName.AutoSize = True
        Me.lblAppName.Font = New System.Drawing.Font("Arial Black", 24.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAppName.Location = New System.Drawing.Point(10, 92)
        Me.lblAppName.Name = "lblAppName"
        Me.lblAppName.Size = New System.Drawing.Size(408, 45)
        Me.lblAppName.TabIndex = 1
        Me.lblAppName.Text = "Win DNS Log Analyser"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = Global.App.My.Resources.Resources.z_diddy_64
        Me.PictureBox1.Location = New System.Drawing.Point(21, 20)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(64, 64)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'cmdOK
        '
        Me.cmdOK.Location = New System.Drawing.Point(3, 404)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(71, 23)
        Me.cmdOK.TabIndex = 15
        Me.cmdOK.Text = "OK"
        Me.cmdOK.UseVisualStyleBackColor = True
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        Me.OpenFileDialog1.Filter = "Log files (.txt, .log)|*.txt;*.log"
        '
        'SettingsForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(640, 433)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.cmdCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmSettings"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Settings"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.fmeExcludes.ResumeLayout(False)
        Me.fmeExcludes.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        CType(Me.DataGridViewQTypes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtLogName As System.Windows.Forms.TextBox
    Friend WithEvents cmdOK As System.Windows.Forms.Button
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblAppName As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents lblSupport As System.Windows.Forms.LinkLabel
    Friend WithEvents txtInfo As System.Windows.Forms.TextBox
    Friend WithEvents chkUseDNS As System.Windows.Forms.CheckBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents chkUseRefresh As System.Windows.Forms.CheckBox
    Friend WithEvents chkSaveSplits As System.Windows.Forms.CheckBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmdBrowse As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents DataGridViewQTypes As System.Windows.Forms.DataGridView
    Friend WithEvents fmeExcludes As System.Windows.Forms.GroupBox
    Friend WithEvents chkREFUSED As System.Windows.Forms.CheckBox
    Friend WithEvents txtExclHostText As System.Windows.Forms.TextBox
    Friend WithEvents chkSERVFAIL As System.Windows.Forms.CheckBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents chkNXDOMAIN As System.Windows.Forms.CheckBox
    Friend WithEvents chkNOERROR As System.Windows.Forms.CheckBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents chkRCV As System.Windows.Forms.CheckBox
    Friend WithEvents chkSND As System.Windows.Forms.CheckBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtInclHostText As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
End Class
