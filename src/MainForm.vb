''' <summary>
''' Analyses a packet log file named in the settings. RunAnalysis copies the log, keeps only lines
''' that pass a shape check and counts them into intMaxProgress. LoadDataTable then parses each kept
''' line into sixteen string columns in tblBase1 and filters them by the exclusion settings into
''' tblBase2. Five Build functions turn tblBase2 into counts by name, remote address, address-name
''' pair, query type and time, which are bound to grids and then copied from the grids into charts.
''' Form1_Load must run first because it creates the column layouts and loads tblQTypes, which the
''' query-type summary joins against. The splitter handlers keep paired panes aligned, and
''' SaveSettings stores the layout that Form1_Load restores.
''' </summary>
Public Class MainForm

    ''' <summary>
    ''' Startup folder with a trailing backslash, so a file name can be appended directly, as
    ''' GetQTypes does for db-qtypes.txt.
    ''' </summary>
    Public LogDirectory As String = Application.StartupPath & "\"
    ''' <summary>
    ''' ResizeToolBar subtracts this from each grid's width, so the proportional column widths leave
    ''' room for a vertical scroll bar.
    ''' </summary>
    Public ScrollBarWidth As Integer = SystemInformation.VerticalScrollBarWidth
    Public Const BitOne As Integer = 1
    Public Const BitTwo As Integer = 2
    Public Const BitEight As Integer = 8
    ''' <summary>
    ''' Readable list of active exclusions, such as " SND, NXDOMAIN,", appended by LoadDataTable and
    ''' shown in the status bar; RunAnalysis empties it first so repeated runs do not repeat the
    ''' names.
    ''' </summary>
    Dim strRowFilter As String = ""
    ''' <summary>
    ''' Receives the " (Analysed x of y rows)" suffix from LoadDataTable; it is cleared at the start
    ''' of each run.
    ''' </summary>
    Dim strLogFile As String = ""
    Public TempPath As String = IO.Path.GetTempPath()
    ''' <summary>
    ''' RunAnalysis re-reads the setting on every run, so a log chosen later in the settings dialog
    ''' takes effect without restarting.
    ''' </summary>
    Dim strSourceFile As String = My.Settings.usrLogFileName
    ''' <summary>
    ''' Number of lines that passed validation in RunAnalysis. LoadDataTable uses it as the progress
    ''' maximum, the progress step size and the failure limit, so it must be set before
    ''' LoadDataTable is called.
    ''' </summary>
    Dim intMaxProgress As Integer = 0

    'set up various data tables that will be used to store the data as it is produced
    Dim ds As New DataSet
    ''' <summary>
    ''' tblBase1 receives every parsed line; tblBase2 holds the filtered rows that feed every
    ''' summary. LoadDataTable replaces tblBase2 with the new table that CopyToDataTable returns, so
    ''' after a run the field no longer points at the table held in ds.
    ''' </summary>
    Dim tblBase1 As DataTable = ds.Tables.Add("tblBase1")
    Dim tblBase2 As DataTable = ds.Tables.Add("tblBase2")
    ''' <summary>
    ''' Filled once by GetQTypes and joined by BuildProtocolSummary to add a description to each
    ''' QType.
    ''' </summary>
    Dim tblQTypes As DataTable = ds.Tables.Add("tblQTypes")
    Dim tblProtocols As DataTable = ds.Tables.Add("tblProtocols")
    Dim tblSuggestions As DataTable = ds.Tables.Add("tblSuggestions")

    ''' <summary>
    ''' Back the five summary grids. Each Build function clears and refills its own table, so a grid
    ''' shows only the latest run.
    ''' </summary>
    Dim tblLookups As New DataTable
    Dim tblLookups2 As New DataTable
    Dim tblLookups3 As New DataTable
    Dim tblLookups4 As New DataTable
    Dim tblLookups5 As New DataTable

    ''' <summary>
    ''' Builds every table layout before any run. LoadDataTable writes its fields in the order of
    ''' the sixteen columns added here, and the main panel stays hidden until a run finishes.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim col As Object
        Try
            pnlMain.Visible = False
            ' GetQTypes is called only here; this matters because it adds its two columns each
            ' time it runs.
            SettingsForm.DataGridViewQTypes.DataSource = Me.GetQTypes
            'add the column names to the data table
            Dim structColumns() As Object = {"Date", "Time", "ThreadID", "Context", "InternalID", "Protocol", "SndRcv", "RemoteIP", "Xid", "QueryResp", "Opcode", "FlagsHex", "FlagsChar", "Response", "QType", "Name"}
            ' Each name becomes a String column, matching the strings that
            ' TextFieldParser.ReadFields returns on read-back.
            For Each col In structColumns
                tblBase1.Columns.Add(col, Type.GetType("System.String"))
            Next

            tblLookups.Columns.Add("Hostname", Type.GetType("System.String"))
            tblLookups.Columns.Add("Count", Type.GetType("System.Int32"))

            tblLookups2.Columns.Add("Source IP", Type.GetType("System.String"))
            tblLookups2.Columns.Add("Source Name", Type.GetType("System.String"))
            tblLookups2.Columns.Add("Count", Type.GetType("System.Int32"))

            tblLookups3.Columns.Add("Conversation", Type.GetType("System.String"))
            tblLookups3.Columns.Add("Count", Type.GetType("System.Int32"))

            tblLookups4.Columns.Add("Protocol", Type.GetType("System.String"))
            tblLookups4.Columns.Add("Packets", Type.GetType("System.Int32"))
            tblLookups4.Columns.Add("Description", Type.GetType("System.String"))

            tblLookups5.Columns.Add("Time", Type.GetType("System.String"))
            tblLookups5.Columns.Add("Packets", Type.GetType("System.Int32"))

            tblSuggestions.Columns.Add("Port", Type.GetType("System.Int32"))
            tblSuggestions.Columns.Add("Notes", Type.GetType("System.String"))

            ' With no log configured, the Run item is disabled and the label points to the
            ' settings; otherwise the label names the configured file.
            If My.Settings.usrLogFileName.ToString = "" Then
                RunToolStripMenuItem.Enabled = False
                lblConfigureSettings.Text = "Configure settings..."
            Else
                RunToolStripMenuItem.Enabled = True
                lblConfigureSettings.Text = "Press F5 to analyse " & My.Settings.usrLogFileName.ToString
            End If

            ' Each tick of tmrMin calls RunAnalysis again; this handler only sets the interval.
            tmrMin.Interval = 300000 'five minutes

            ' The saved layout is used only when a first splitter position above zero was saved
            ' and the save option is on. Otherwise the form is 1000 by 750, splitter 1 sits at 750
            ' / 3 = 250, and splitters 3, 5 and 7 sit at 1000 / 4 = 250.
            If My.Settings.usrSplit1 > 0 And My.Settings.usrSaveSplits = True Then

                Me.Height = My.Settings.usrHeight
                Me.Width = My.Settings.usrWidth

                Me.SplitContainer1.SplitterDistance = My.Settings.usrSplit1
                Me.SplitContainer2.SplitterDistance = My.Settings.usrSplit2
                Me.SplitContainer3.SplitterDistance = My.Settings.usrSplit3
                Me.SplitContainer4.SplitterDistance = My.Settings.usrSplit4
                Me.SplitContainer5.SplitterDistance = My.Settings.usrSplit5
                Me.SplitContainer6.SplitterDistance = My.Settings.usrSplit6
                Me.SplitContainer7.SplitterDistance = My.Settings.usrSplit7
            Else
                Me.Height = 750
                Me.Width = 1000
                Me.SplitContainer1.SplitterDistance = Me.Height / 3
                Me.SplitContainer3.SplitterDistance = Me.Width / 4
                Me.SplitContainer5.SplitterDistance = Me.Width / 4
                Me.SplitContainer7.SplitterDistance = Me.Width / 4
            End If


        Catch ex As Exception
            ' A failure here shows a message, but the form still opens with whatever had been set
            ' up before the failure.
            MessageBox.Show("Load error: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Reads pipe-delimited QType and Description pairs from db-qtypes.txt in the startup folder
    ''' and skips lines starting with "#". If the file cannot be opened, the message shows and the
    ''' function returns Nothing.
    ''' </summary>
    Private Function GetQTypes() As DataTable
        Dim intCount As Integer
        Dim currentLine As String() ' current line after it has been split by the fields parser

        Try
            intCount = 0

            ToolStripStatusLabel1.Text = "Reading QTypes... "
            Me.Refresh()

            ' The constructor throws on a missing file before the columns below are added, so in
            ' that case tblQTypes is left with no columns.
            Using qtypeFile As New FileIO.TextFieldParser(LogDirectory & "db-qtypes.txt")
                qtypeFile.SetDelimiters("|")
                qtypeFile.CommentTokens = {"#"}

                tblQTypes.Columns.Add("QType", Type.GetType("System.String"))
                tblQTypes.Columns.Add("Description", Type.GetType("System.String"))

                While Not qtypeFile.EndOfData
                    Try

                        ' The count goes up before ReadFields, so the status total includes lines
                        ' that were then skipped; a line with more than two fields fails Rows.Add
                        ' and is dropped.
                        intCount += 1
                        currentLine = qtypeFile.ReadFields

                        tblQTypes.Rows.Add(currentLine) 'add to the datatable
                    Catch ex As Exception
                        Console.WriteLine("Line is not valid and will be skipped.")
                    End Try
                End While
            End Using

            ToolStripStatusLabel1.Text = intCount & " QTypes loaded."
            Me.Refresh()
            ' Assigning to the function name sets the return value; on the error path it stays
            ' Nothing.
            GetQTypes = tblQTypes

        Catch ex As Exception
            MessageBox.Show("Error in reading query types: " & ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Works in two passes. It rewrites each validated line as a sixteen-field pipe-delimited line
    ''' in a temp file, then reads that file back into tblBase1. It then filters tblBase1 by the
    ''' exclusion settings into tblBase2 and returns that table, or Nothing on an error.
    ''' </summary>
    Private Function LoadDataTable(ByVal strPath As String) As DataTable
        Dim l As String = ""
        Dim otherCount As Integer
        Dim neatCount As Integer
        Dim FlagsChar As String
        Dim FlagsHex As String
        Dim intDataCount As Integer
        Dim intAnalysedCount As Integer
        Dim intMultiplier As Integer
        Dim intRemainder As Integer
        Dim strTempFileName As String
        Dim rows As IEnumerable(Of DataRow)
        Dim writer As System.IO.StreamWriter
        Dim reader As System.IO.StreamReader
        Dim packetArray As String()
        Dim strOutLine As String
        Dim testLogArray As String()
        Dim line1 As String()
        Dim logArray As String()
        Dim f_datetime As String
        Dim logArray4 As String()
        Dim Response As String
        Dim InternalID As String
        Dim QueryName As String
        Dim Opcode As String
        Dim ProtocolCode As String
        Dim QueryResp As String
        Dim RemoteIP As String
        Dim SndRcv As String
        Dim f_threadid As String
        Dim f_time As String
        Dim QType As String
        Dim Xid As String
        Dim line2 As String()
        Dim arr As String()

        Try
            Dim ExcludedResponses As List(Of String)
            Dim ExcludedSndRcv As List(Of String)
            Dim ExcludedHostText As String
            Dim IncludedHostText As String

            ' The maximum is the validated line count, so each successfully parsed line moves the
            ' bar by one unit.
            ToolStripProgressBar1.Maximum = intMaxProgress

            otherCount = 0 'these are count of lines where processing has failed

            'variables for progress bar
            intMultiplier = Int(intMaxProgress / 10)
            intRemainder = 1

            '1.  Firstly create a temp file with all the lines qualified, replacing spaces with pipes
            strTempFileName = IO.Path.GetTempFileName
            neatCount = 0
            ' GetTempFileName has already created an empty file, so opening it for append still
            ' starts at zero length.
            writer = New System.IO.StreamWriter(strTempFileName, True)

            Using writer
                reader = New System.IO.StreamReader(strPath)

                Using reader
                    While Not reader.EndOfStream
                        Try
                            l = reader.ReadLine()
                            ' Three spaces followed by a lone Q, U, N or ? gain an extra "Q"
                            ' token. The query/response slot before the opcode then always holds a
                            ' value, so logArray positions 5 and 6 line up whether or not that
                            ' slot was blank.
                            l = l.Replace("   Q ", " Q Q ")
                            l = l.Replace("   U ", " Q U ")
                            l = l.Replace("   N ", " Q N ")
                            l = l.Replace("   ? ", " Q ? ")
                            ' Runs of whitespace shrink to one space, so the single-space splits
                            ' below produce no empty tokens.
                            l = System.Text.RegularExpressions.Regex.Replace(l, "\s\s+", " ")
                            l = System.Text.RegularExpressions.Regex.Replace(l, "\s\s+", " ")

                            ' The left part holds date, time and thread; the right part holds the
                            ' packet fields. A line without "PACKET" leaves one element, so index
                            ' 1 throws and the line counts as unreadable.
                            logArray4 = System.Text.RegularExpressions.Regex.Split(l, "PACKET")
                            logArray4(0) = Trim(logArray4(0))
                            logArray4(1) = Trim(logArray4(1))
                            packetArray = System.Text.RegularExpressions.Regex.Split(logArray4(0), " ")
                            f_datetime = packetArray(0)
                            ' Four or more tokens before PACKET mean the time spans tokens 2 and 3
                            ' and the thread is token 4; otherwise the time is token 2 and the
                            ' thread is token 3.
                            If packetArray.Length > 3 Then
                                f_time = packetArray(1) & " " & packetArray(2)
                                f_threadid = packetArray(3)
                            Else
                                f_time = packetArray(1)
                                f_threadid = packetArray(2)
                            End If

                            ' The fields are positional. Fewer than seven tokens after PACKET
                            ' throws, and the line counts as a failure.
                            logArray = System.Text.RegularExpressions.Regex.Split(logArray4(1), " ")
                            InternalID = logArray(0)
                            ProtocolCode = logArray(1)
                            SndRcv = logArray(2)
                            RemoteIP = logArray(3)
                            Xid = logArray(4)
                            QueryResp = logArray(5)
                            Opcode = logArray(6)

                            ' testLogArray(1) starts just after the first " [", and line1(0) is
                            ' the text up to "] ". For 20 characters of bracket text, the hex
                            ' flags are characters 1 to 4, the flag letters 6 to 9 and the
                            ' response 13 to 20. A shorter response keeps a leading space, which
                            ' TextFieldParser's default whitespace trimming removes on read-back.
                            testLogArray = System.Text.RegularExpressions.Regex.Split(l, "\s\[")
                            line1 = System.Text.RegularExpressions.Regex.Split(testLogArray(1), "\]\s")
                            FlagsHex = Microsoft.VisualBasic.Left(line1(0), 4)
                            FlagsChar = Mid(line1(0), 6, 4)
                            Response = Microsoft.VisualBasic.Right(line1(0), 8)
                            ' line2(1) is the text after the closing bracket: a QType followed by
                            ' the encoded name, or the name alone.
                            line2 = System.Text.RegularExpressions.Regex.Split(logArray4(1), "\]\s")

                            QType = ""
                            QueryName = ""
                            arr = System.Text.RegularExpressions.Regex.Split(line2(1), "\s")
                            If arr.Length > 1 Then
                                QType = arr(0)
                                QueryName = System.Text.RegularExpressions.Regex.Replace(arr(1), "\((.*?)\)", ".")
                            Else
                                QType = ""
                                QueryName = System.Text.RegularExpressions.Regex.Replace(arr(0), "\((.*?)\)", ".")
                            End If
                            QueryName = QueryName.TrimStart("."c)
                            QueryName = QueryName.TrimEnd("."c)

                            ' Field order must match the 16 columns added in Form1_Load.
                            ' f_datetime fills Date and QueryName fills Name. A
                            ' "|" inside any value adds a field, and the read-back below then
                            ' skips that line.
                            strOutLine = f_datetime & "|" & f_time & "|" & f_threadid & "|PACKET|" & InternalID & "|" & ProtocolCode & "|" & SndRcv & "|" & RemoteIP & "|" & Xid & "|" & QueryResp & "|" & Opcode & "|" & FlagsHex & "|" & FlagsChar & "|" & Response & "|" & QType & "|" & QueryName

                            ' Counts lines that parsed in the first pass; it drives only the
                            ' progress updates.
                            neatCount += 1

                            'update progress
                            If neatCount = intRemainder * intMultiplier Then
                                ToolStripProgressBar1.Value = neatCount
                                ToolStripProgressBar1.ProgressBar.Refresh()
                                intRemainder += 1
                            End If

                            'write to file
                            writer.WriteLine(strOutLine)

                        Catch ex As Exception
                            Console.WriteLine("Inavlid line: " & l)
                            otherCount = otherCount + 1
                            ' With 1000 validated lines, the 51st failure aborts. The function
                            ' then returns tblBase2 as the previous run left it, and Finally still
                            ' deletes the temp file because Exit Function passes through it.
                            If otherCount > intMaxProgress / 20 Then
                                'might have a bad log file...
                                MessageBox.Show("Too many unreadable lines in this log (" & otherCount & "). Last failure occurred on this line: " & vbNewLine & vbNewLine & l)
                                LoadDataTable = tblBase2
                                Exit Function
                            End If
                        End Try
                    End While
                    ' Fills the bar after the pass, whether or not the last step was reached.
                    ToolStripProgressBar1.Value = ToolStripProgressBar1.Maximum
                    ToolStripProgressBar1.ProgressBar.Refresh()
                End Using
            End Using


            '2. Once file has been created, read it back into a DataTable, skipping errors
            tblBase1.Clear()
            ' tblBase1 is cleared first so rows from an earlier run do not mix in. Lines starting
            ' with "#" are skipped.
            Using dataFile As New FileIO.TextFieldParser(strTempFileName)

                dataFile.SetDelimiters("|")
                dataFile.CommentTokens = {"#"}


                While Not dataFile.EndOfData
                    Try

                        Dim currentLineF() As String = dataFile.ReadFields

                        tblBase1.Rows.Add(currentLineF)

                    Catch ex As Exception
                        Console.WriteLine("Line is not valid and will be skipped.")
                    End Try

                End While

            End Using
            ' Rows read back before filtering; this is the "of y" figure in the status text.
            intDataCount = tblBase1.Rows.Count

            'set up the exclusion and inclusion conditions from the settings
            ExcludedSndRcv = New List(Of String)
            ExcludedResponses = New List(Of String)
            ExcludedHostText = ""
            IncludedHostText = ""

            ' Each enabled exclusion adds a label to strRowFilter and a value to the matching
            ' list. List.Contains compares strings exactly, so "Snd" and "Rcv" must match the
            ' logged case.
            If My.Settings.usrExclSND Then
                strRowFilter = strRowFilter & " SND,"
                ExcludedSndRcv.Add("Snd")
            End If

            If My.Settings.usrExclRCV Then
                strRowFilter = strRowFilter & " RCV,"
                ExcludedSndRcv.Add("Rcv")
            End If

            If My.Settings.usrExclNOERROR Then
                strRowFilter = strRowFilter & " NOERROR,"
                ExcludedResponses.Add("NOERROR")
            End If

            If My.Settings.usrExclNXDOMAIN Then
                strRowFilter = strRowFilter & " NXDOMAIN,"
                ExcludedResponses.Add("NXDOMAIN")
            End If

            If My.Settings.usrExclSERVFAIL Then
                strRowFilter = strRowFilter & " SERVFAIL,"
                ExcludedResponses.Add("SERVFAIL")
            End If

            If My.Settings.usrExclREFUSED Then
                strRowFilter = strRowFilter & " REFUSED,"
                ExcludedResponses.Add("REFUSED")
            End If

            ' Excluded host text is a substring test on the Name column.
            If My.Settings.usrExclHostText.Length > 0 Then
                strRowFilter = strRowFilter & " Custom Text,"
                ExcludedHostText = My.Settings.usrExclHostText
            End If

            ' When no inclusion text is set, IncludedHostText stays "" and Contains("") is true,
            ' so every row passes the inclusion test.
            If My.Settings.usrInclHostText.Length > 0 Then
                IncludedHostText = My.Settings.usrInclHostText
            End If

            ' The branches differ only in the exclusion test. With an empty ExcludedHostText,
            ' Contains("") would be true for every row and the Not would remove them all, so the
            ' empty case needs its own query.
            If ExcludedHostText.Length > 0 Then
                rows = (From dr In tblBase1 _
                        Where Not ExcludedSndRcv.Contains(dr("SndRcv")) And Not ExcludedResponses.Contains(dr("Response")) And Not dr("Name").ToString.Contains(ExcludedHostText) And dr("Name").ToString.Contains(IncludedHostText) _
                        Select dr).Distinct
            Else
                rows = (From dr In tblBase1 _
                        Where Not ExcludedSndRcv.Contains(dr("SndRcv")) And Not ExcludedResponses.Contains(dr("Response")) And dr("Name").ToString.Contains(IncludedHostText) _
                        Select dr).Distinct
            End If

            'put it in a new table. CopyToDataTable requires a non-empty results set
            tblBase2 = rows.CopyToDataTable

            intAnalysedCount = tblBase2.Rows.Count
            ' For example, 850 kept rows out of 1000 add " (Analysed 850 of 1000 rows)".
            strLogFile = strLogFile & " (Analysed " & intAnalysedCount & " of " & intDataCount & " rows)"

            LoadDataTable = tblBase2

        Catch ex As Exception
            ' A failure in either pass or in the filter, including CopyToDataTable on an empty
            ' result, shows the message and returns Nothing. tblBase2 then keeps its previous
            ' contents for the summaries that follow.
            MessageBox.Show(ex.Message)
        Finally
            'the parsed copy is removed however the load ends
            If strTempFileName IsNot Nothing Then System.IO.File.Delete(strTempFileName)
        End Try
    End Function

    ''' <summary>
    ''' Groups tblBase2 by Name and keeps the ten largest counts. Enumerable ordering is stable, so
    ''' equal counts stay in order of first appearance. The untyped result is bound as a DataSource
    ''' by RunAnalysis.
    ''' </summary>
    Public Function BuildHostSummary()

        tblLookups.Clear()

        Dim tblNames = From dr In tblBase2 _
                       Group dr By key = dr("Name") _
                       Into total = Count() _
                       Select hostname = key, packetcount = total _
                       Order By packetcount Descending _
                       Take 10

        For Each row In tblNames
            tblLookups.Rows.Add(row.hostname, row.packetcount)
        Next

        Return tblLookups
    End Function

    ''' <summary>
    ''' The same top-ten count, but keyed on RemoteIP.
    ''' </summary>
    Public Function BuildSourceSummary()
        Dim strHost As String = ""

        tblLookups2.Clear()

        Dim tblNames = From dr In tblBase2 _
                       Group dr By key = dr("RemoteIP") _
                       Into total = Count() _
                       Select SrcIP = key, packetcount = total _
                       Order By packetcount Descending _
                       Take 10

        For Each row In tblNames
            ' With the DNS option on, each of up to ten addresses is resolved one after another by
            ' UseDns, so a run can wait on ten lookups.
            If My.Settings.usrUseDNS Then
                strHost = Me.UseDns(row.SrcIP)
                tblLookups2.Rows.Add(row.SrcIP, strHost, row.packetcount)
            Else
                tblLookups2.Rows.Add(row.SrcIP, "", row.packetcount)
            End If

        Next

        Return tblLookups2
    End Function

    ''' <summary>
    ''' The key joins address and name with "  &gt;&gt;  ", so the same name asked for from two
    ''' addresses counts as two conversations.
    ''' </summary>
    Public Function BuildConversationSummary()

        tblLookups3.Clear()

        Dim tblNames = From dr In tblBase2 _
                       Group dr By Key = dr("RemoteIP").ToString & "  >>  " & dr("Name").ToString _
                       Into Count() _
                       Select Conversation = Key, PacketCount = Count _
                       Order By PacketCount Descending _
                       Take 10

        For Each row In tblNames
            tblLookups3.Rows.Add(row.Conversation, row.PacketCount)
        Next

        Return tblLookups3
    End Function

    ''' <summary>
    ''' This is an inner join, so rows whose QType has no entry in tblQTypes drop out of this
    ''' summary. A QType listed twice in the file pairs with each row once per listing.
    ''' </summary>
    Public Function BuildProtocolSummary()

        tblLookups4.Clear()

        Dim tblNames = From First In tblBase2 Join Second In tblQTypes _
                       On First("QType") Equals Second("QType") _
                       Group By key = First("QType"), descrip = Second("Description") _
                       Into total = Count() _
                       Select PacketType = key, packetcount = total, description = descrip _
                       Order By packetcount Descending _
                       Take 10

        For Each row In tblNames
            tblLookups4.Rows.Add(row.PacketType, row.packetcount, row.description)
        Next

        Return tblLookups4
    End Function

    ''' <summary>
    ''' There is no ordering and no Take, so every period appears, in order of its first occurrence
    ''' in tblBase2.
    ''' </summary>
    Public Function BuildPeriodSummary()

        'reports the packet count for each logged date and time rather than a top ten
        tblLookups5.Clear()

        Dim tblNames = From dr In tblBase2 _
                       Group dr By key = dr("Date").ToString & " " & dr("Time").ToString _
                       Into total = Count() _
                       Select period = key, packetcount = total

        For Each row In tblNames
            tblLookups5.Rows.Add(row.period, row.packetcount)
        Next

        Return tblLookups5

    End Function

    ''' <summary>
    ''' Reads the values back from the grids rather than the tables, so each chart shows exactly
    ''' what its grid shows. Each array starts empty with an upper bound of -1 and grows by one per
    ''' row. Returns 0 on success and 1 after showing an error.
    ''' </summary>
    Public Function BindCharts()
        Try
            Dim xHosts(-1) As String
            Dim yHosts(-1) As Integer
            Dim xSources(-1) As String
            Dim ySources(-1) As Integer
            Dim xConversations(-1) As String
            Dim yConversations(-1) As Integer
            Dim xProtocols(-1) As String
            Dim yProtocols(-1) As Integer
            Dim xPeriods(-1) As String
            Dim yPeriods(-1) As Integer

            For i As Integer = 0 To DataGridView1.RowCount - 1
                ReDim Preserve xHosts(i)
                ReDim Preserve yHosts(i)
                xHosts(i) = CStr(DataGridView1.Rows(i).Cells(0).Value)
                yHosts(i) = CInt(DataGridView1.Rows(i).Cells(1).Value)
            Next

            For j As Integer = 0 To DataGridView2.RowCount - 1
                ReDim Preserve xSources(j)
                ReDim Preserve ySources(j)
                xSources(j) = CStr(DataGridView2.Rows(j).Cells(0).Value)
                ' The source grid's second column is the resolved name, so the count is read by
                ' column name.
                ySources(j) = CInt(DataGridView2.Rows(j).Cells("Count").Value)
            Next

            For k As Integer = 0 To DataGridView3.RowCount - 1
                ReDim Preserve xConversations(k)
                ReDim Preserve yConversations(k)
                xConversations(k) = CStr(DataGridView3.Rows(k).Cells(0).Value)
                yConversations(k) = CInt(DataGridView3.Rows(k).Cells(1).Value)
            Next

            For m As Integer = 0 To DataGridView4.RowCount - 1
                ReDim Preserve xProtocols(m)
                ReDim Preserve yProtocols(m)
                xProtocols(m) = CStr(DataGridView4.Rows(m).Cells(0).Value)
                yProtocols(m) = CInt(DataGridView4.Rows(m).Cells(1).Value)
            Next

            For n As Integer = 0 To DataGridView5.RowCount - 1
                ReDim Preserve xPeriods(n)
                ReDim Preserve yPeriods(n)
                xPeriods(n) = CStr(DataGridView5.Rows(n).Cells(0).Value)
                yPeriods(n) = CInt(DataGridView5.Rows(n).Cells(1).Value)
            Next

            Chart1.Series("Default").Points.DataBindXY(xHosts, yHosts)
            Chart2.Series("Default").Points.DataBindXY(xSources, ySources)
            Chart3.Series("Default").Points.DataBindXY(xConversations, yConversations)
            Chart4.Series("Default").Points.DataBindXY(xProtocols, yProtocols)
            ' The period chart uses a series named "Packets" and gets no tooltip.
            Chart5.Series("Packets").Points.DataBindXY(xPeriods, yPeriods)

            Chart1.Series("Default").ToolTip = Label1.Text
            Chart2.Series("Default").ToolTip = Label2.Text
            Chart3.Series("Default").ToolTip = Label3.Text
            Chart4.Series("Default").ToolTip = Label4.Text
        Catch ex As Exception
            MessageBox.Show("Error creating charts")
            Return 1
        End Try
        Return 0
    End Function

    ''' <summary>
    ''' Runs only when the form is wider than its minimum size. Column widths are fractions of the
    ''' usable width, meaning grid width minus scroll bar minus 6; for example, 606 - 17 - 6 = 583
    ''' gives 0.7 × 583 = 408 and 0.3 × 583 = 175.
    ''' </summary>
    Private Sub ResizeToolBar()
        If Me.Size.Width > Me.MinimumSize.Width Then
            'Adjust height of the main panel
            pnlMain.Width = Me.Width - 26
            pnlMain.Height = Me.Height - pnlMain.Location.Y - Me.StatusStrip1.Height - Me.MenuStrip1.Size.Height - 15

            'make the column name the longest column
            If Me.DataGridView0.ColumnCount > 5 Then
                ' Index 15 is the Name column, the last of the sixteen in tblBase1.
                Me.DataGridView0.Columns(15).Width = 0.2 * (Me.DataGridView0.Width - ScrollBarWidth - 6)
            End If
            'sets the various widths of the fields at runtime
            If Me.DataGridView1.ColumnCount > 1 Then
                Me.DataGridView1.Columns(0).Width = 0.7 * (Me.DataGridView1.Width - ScrollBarWidth - 6)
                Me.DataGridView1.Columns(1).Width = 0.3 * (Me.DataGridView1.Width - ScrollBarWidth - 6)
            End If

            If Me.DataGridView2.ColumnCount > 2 Then
                Me.DataGridView2.Columns(0).Width = 0.4 * (Me.DataGridView2.Width - ScrollBarWidth - 6)
                Me.DataGridView2.Columns(1).Width = 0.4 * (Me.DataGridView2.Width - ScrollBarWidth - 6)
                Me.DataGridView2.Columns(2).Width = 0.2 * (Me.DataGridView2.Width - ScrollBarWidth - 6)
            End If

            If Me.DataGridView3.ColumnCount > 1 Then
                Me.DataGridView3.Columns(0).Width = 0.7 * (Me.DataGridView3.Width - ScrollBarWidth - 6)
                Me.DataGridView3.Columns(1).Width = 0.3 * (Me.DataGridView3.Width - ScrollBarWidth - 6)
            End If

            If Me.DataGridView4.ColumnCount > 2 Then
                Me.DataGridView4.Columns(0).Width = 0.2 * (Me.DataGridView4.Width - ScrollBarWidth - 6)
                Me.DataGridView4.Columns(1).Width = 0.2 * (Me.DataGridView4.Width - ScrollBarWidth - 6)
                Me.DataGridView4.Columns(2).Width = 0.6 * (Me.DataGridView4.Width - ScrollBarWidth - 6)
            End If

            'Reposition the lblConfigureSettings
            lblConfigureSettings.Left = (pnlMain.Width / 2) - (lblConfigureSettings.Width / 2)
            ' Centres the label horizontally on the panel and places its top at half the panel
            ' height.
            lblConfigureSettings.Top = pnlMain.Height / 2

        End If

    End Sub

    Private Sub RunToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RunToolStripMenuItem.Click
        RunAnalysis()
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        ToolStripStatusLabel1.Text = "Closing ..."
        Me.Refresh()
        'closing this form does not close the settings form, so close it manually
        SettingsForm.Close()
        Me.Close()
    End Sub

    Private Sub ServicesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ServicesToolStripMenuItem.Click
        'Open the second tabbed control form
        SettingsForm.TabControl1.SelectedTab = SettingsForm.TabPage1
        ' Opens modally on the first tab.
        SettingsForm.ShowDialog()
    End Sub

    Private Sub Form1_Move(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Move
        ' Keeps the settings form offset 100 pixels right of and below the main form.
        SettingsForm.Left = Me.Left + 100
        SettingsForm.Top = Me.Top + 100
    End Sub

    Private Sub Form1_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        ' Every resize reflows the panel, the grid columns and the label.
        ResizeToolBar()
    End Sub

    ''' <summary>
    ''' Copies the configured log, writes only valid-looking lines to a second temp file and counts
    ''' them, parses and filters them, then binds the grids, charts and status text. Both temp files
    ''' are deleted on success and on failure.
    ''' </summary>
    Private Sub RunAnalysis()
        Dim tempFile As String = Nothing
        Dim tempFile2 As String = Nothing
        Try
            lblConfigureSettings.Text = "Analysing. Please wait..."
            pnlMain.Visible = False
            tempFile = IO.Path.GetTempFileName
            tempFile2 = IO.Path.GetTempFileName

            'reset the exclusion list, the status text and the line count
            strRowFilter = ""
            ' LoadDataTable appends to these fields and the validation loop counts into
            ' intMaxProgress, so all three start empty for each run.
            strLogFile = ""
            intMaxProgress = 0

            'update status with the source of the logs
            strSourceFile = My.Settings.usrLogFileName

            ToolStripStatusLabel1.Text = "Opening DNS log " & strSourceFile & "..."
            Me.Refresh()

            ToolStripStatusLabel1.Text = "Extracting data ..."
            Me.Refresh()

            ' Works from a copy of the log; overwrite is needed because GetTempFileName has
            ' already created the target file.
            System.IO.File.Copy(strSourceFile, tempFile, True)


            ToolStripStatusLabel1.Text = "Validating log file ..."
            Me.Refresh()

            Dim writer As System.IO.StreamWriter
            Dim reader As System.IO.StreamReader
            Dim outLine As String
            Dim thisDate As String
            Dim thisLastChar As String

            writer = New System.IO.StreamWriter(tempFile2, False)

            Using writer
                reader = New System.IO.StreamReader(tempFile)

                Using reader
                    While Not reader.EndOfStream
                        outLine = reader.ReadLine()
                        ' A line is kept only if it starts with a digit, contains a bracketed
                        ' section, ends with ")" and is longer than 80 characters. Only kept lines
                        ' count, so the progress base and failure limit reflect kept lines alone.
                        thisDate = Microsoft.VisualBasic.Left(outLine, 1)
                        thisLastChar = Microsoft.VisualBasic.Right(outLine, 1)
                        'A little bit of validation on each line...
                        If System.Text.RegularExpressions.Regex.IsMatch(thisDate, "^[0-9]+$") _
                        And System.Text.RegularExpressions.Regex.IsMatch(outLine, "\[(.*?)\]") _
                        And System.Text.RegularExpressions.Regex.IsMatch(thisLastChar, "\)") _
                        And outLine.Length > 80 Then
                            writer.WriteLine(outLine)
                            intMaxProgress = intMaxProgress + 1
                        End If
                    End While
                End Using


            End Using

            'Clear the datagridviews first
            Me.DataGridView0.Columns.Clear()
            Me.DataGridView0.DataSource = Nothing

            Me.DataGridView1.Columns.Clear()
            Me.DataGridView1.DataSource = Nothing

            Me.DataGridView2.Columns.Clear()
            Me.DataGridView2.DataSource = Nothing

            Me.DataGridView3.Columns.Clear()
            Me.DataGridView3.DataSource = Nothing

            Me.DataGridView4.Columns.Clear()
            Me.DataGridView4.DataSource = Nothing

            Me.DataGridView5.Columns.Clear()
            Me.DataGridView5.DataSource = Nothing

            ' intMaxProgress is final at this point, which LoadDataTable depends on.
            ToolStripStatusLabel1.Text = "Compacting " & intMaxProgress & " records..."
            Me.Refresh()
            'read the validated log into a data table for processing
            DataGridView0.DataSource = LoadDataTable(tempFile2)

            ' The order matters: the summaries read tblBase2, which LoadDataTable sets; BindCharts
            ' reads the bound grids; and ResizeToolBar sizes columns that exist only after
            ' binding.
            ToolStripStatusLabel1.Text = "Analysing " & intMaxProgress & " records..."
            Me.Refresh()

            'Bind the summaries
            DataGridView1.DataSource = BuildHostSummary()
            DataGridView2.DataSource = BuildSourceSummary()
            DataGridView3.DataSource = BuildConversationSummary()
            DataGridView4.DataSource = BuildProtocolSummary()
            DataGridView5.DataSource = BuildPeriodSummary()

            ToolStripStatusLabel1.Text = "Building charts..."
            Me.Refresh()

            BindCharts()

            ResizeToolBar()

            ' The status shows the exclusion labels when any are active, followed by the
            ' analysed-row suffix.
            If strRowFilter.Length > 0 Then
                ToolStripStatusLabel1.Text = "Ready. Excluding:" & strRowFilter & strLogFile
            Else
                ToolStripStatusLabel1.Text = "Ready." & strLogFile
            End If
            ToolStripProgressBar1.Value = 0
            Me.Refresh()
            pnlMain.Visible = True
            ' The File.Delete calls below run only on success; the Catch block removes the files
            ' after a failure.
            System.IO.File.Delete(tempFile)
            System.IO.File.Delete(tempFile2)


        Catch ex As Exception

            ' The permission advice is chosen by the message text containing "denied" or "Access";
            ' any other failure shows Err.Number and the message.
            If ex.Message.Contains("denied") Or ex.Message.Contains("Access") Then
                MessageBox.Show("Warning: You do not have permission to access the configured log file. To resolve this:" & vbNewLine & vbNewLine & "a) Grant yourself permssion to the configured log file location" & vbNewLine & vbNewLine & "  OR" & vbNewLine & vbNewLine & "b) Copy the log file to a readable location, and change it in Settings" & vbNewLine & vbNewLine & "  OR" & vbNewLine & vbNewLine & "c) Run this application as an Administrator")
            Else
                MessageBox.Show("Error in log file format: " & Err.Number & vbNewLine & ex.Message)
            End If
            'a failed run removes its temp files too
            If tempFile IsNot Nothing Then System.IO.File.Delete(tempFile)
            If tempFile2 IsNot Nothing Then System.IO.File.Delete(tempFile2)

        End Try


    End Sub

    Private Sub lblConfigureSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblConfigureSettings.Click
        'Open the second tabbed control form
        SettingsForm.TabControl1.SelectedTab = SettingsForm.TabPage1
        ' Opens modally on the first tab, the same as the Services menu.
        SettingsForm.ShowDialog()
    End Sub

    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        ' Opens the settings form on its third tab.
        SettingsForm.TabControl1.SelectedTab = SettingsForm.TabPage3
        SettingsForm.ShowDialog()
    End Sub

    Private Sub SuggestionsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SuggestionsToolStripMenuItem.Click
        SettingsForm.ShowDialog()
    End Sub

    Private Sub picSuggestions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picSuggestions.Click
        SettingsForm.ShowDialog()
    End Sub

    ''' <summary>
    ''' Returns the host name resolved for the address, or "Cannot resolve" if any exception occurs.
    ''' </summary>
    Private Function UseDns(ByVal ipaddress As String)
        Dim hostToReturn As String
        Dim hostInfo As System.Net.IPHostEntry
        Try
            hostToReturn = ""
            hostInfo = System.Net.Dns.GetHostEntry(ipaddress)
            hostToReturn = hostInfo.HostName
            UseDns = hostToReturn
        Catch ex As Exception
            UseDns = "Cannot resolve"
        End Try

    End Function

    ''' <summary>
    ''' Runs nbtstat for the address through cmd.exe, sends its output to a temp file named after
    ''' the address and shows that text in a message box. The function returns strDescription, which
    ''' stays "".
    ''' </summary>
    Private Function GetIPDescription(ByVal strIP As String)
        Dim strDescription As String = ""
        ' The address must contain a dot after its first character and consist only of digits and
        ' dots before it goes into the command line.
        If strIP.IndexOf(".", 0) > 0 And System.Text.RegularExpressions.Regex.IsMatch(strIP, "^[0-9.]+$") Then
            Dim nbtstatProcess As Process
            Dim outputfile As String
            Dim outputfilereader As System.IO.StreamReader
            Dim processResult As String
            Dim processResultLine As String
            'get the IP address information using an nbtstat command
            Me.Cursor = Cursors.WaitCursor
            outputfile = TempPath & "more_" & strIP & ".txt"
            processResultLine = ""
            processResult = ""
            nbtstatProcess = New Process
            nbtstatProcess.StartInfo.FileName = "cmd.exe"
            nbtstatProcess.StartInfo.Arguments = "/C nbtstat -A " & strIP & " > """ & outputfile & """ && exit"
            nbtstatProcess.StartInfo.WindowStyle = ProcessWindowStyle.Hidden
            nbtstatProcess.StartInfo.CreateNoWindow = True
            nbtstatProcess.Start()
            ' Waits up to 5000 ms and then kills the process, so the file may hold partial or no
            ' output.
            nbtstatProcess.WaitForExit(5000)
            If Not nbtstatProcess.HasExited Then
                nbtstatProcess.Kill()
            End If
            nbtstatProcess.Close()
            outputfilereader = New System.IO.StreamReader(outputfile)
            While outputfilereader.Peek >= 0
                processResultLine = outputfilereader.ReadLine()
                processResult = processResult & processResultLine & vbNewLine
            End While
            Me.Cursor = Cursors.Default
            MessageBox.Show(processResult, "Information for " & strIP)
            outputfilereader.Close()
        End If
        Return strDescription
    End Function


    Private Sub tmrMin_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrMin.Tick
        ' Each tick repeats the whole analysis, re-reading the configured log.
        RunAnalysis()
    End Sub

    Private Sub DataGridView1_CellContentDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)

    End Sub

    Private Sub ToolStripStatusLabel1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripStatusLabel1.Click
        ' Clicking the status text opens the settings on the first tab.
        SettingsForm.TabControl1.SelectedTab = SettingsForm.TabPage1 'open setting tab showing current setup
        SettingsForm.ShowDialog()
    End Sub

    Private Sub SplitContainer3_SplitterMoved(ByVal sender As Object, ByVal e As System.Windows.Forms.SplitterEventArgs) Handles SplitContainer3.SplitterMoved
        ' Acts only while the splitter lies strictly inside both panels' minimum sizes. It mirrors
        ' SplitContainer3 onto SplitContainer5 and moves Label2 to start just past the splitter.
        If Me.SplitContainer3.SplitterDistance > SplitContainer3.Panel1MinSize And Me.SplitContainer3.SplitterDistance < (SplitContainer3.Width - SplitContainer3.Panel2MinSize) Then
            SplitContainer5.SplitterDistance = SplitContainer3.SplitterDistance
            Label2.Left = SplitContainer3.SplitterDistance + SplitContainer3.SplitterWidth
        End If
    End Sub

    Private Sub SplitContainer5_SplitterMoved(ByVal sender As Object, ByVal e As System.Windows.Forms.SplitterEventArgs) Handles SplitContainer5.SplitterMoved
        ' The mirror of the SplitContainer3 handler, keeping both containers at the same distance.
        If Me.SplitContainer5.SplitterDistance > SplitContainer5.Panel1MinSize And Me.SplitContainer5.SplitterDistance < (SplitContainer5.Width - SplitContainer5.Panel2MinSize) Then
            SplitContainer3.SplitterDistance = SplitContainer5.SplitterDistance
            Label2.Left = SplitContainer3.SplitterDistance + SplitContainer3.SplitterWidth
        End If
    End Sub

    Private Sub SplitContainer4_SplitterMoved(ByVal sender As Object, ByVal e As System.Windows.Forms.SplitterEventArgs) Handles SplitContainer4.SplitterMoved
        If Me.SplitContainer4.SplitterDistance > SplitContainer4.Panel1MinSize And Me.SplitContainer4.SplitterDistance < (SplitContainer4.Width - SplitContainer4.Panel2MinSize) Then
            SplitContainer6.SplitterDistance = SplitContainer4.SplitterDistance
            ' Label3 sits after both left panes and two splitters; with distances 250 and 250 and
            ' a splitter width of 4, it lands at 508.
            Label3.Left = SplitContainer3.SplitterDistance + SplitContainer4.SplitterDistance + 2 * SplitContainer3.SplitterWidth
        End If
    End Sub

    Private Sub SplitContainer6_SplitterMoved(ByVal sender As Object, ByVal e As System.Windows.Forms.SplitterEventArgs) Handles SplitContainer6.SplitterMoved
        If Me.SplitContainer6.SplitterDistance > SplitContainer6.Panel1MinSize And Me.SplitContainer6.SplitterDistance < (SplitContainer6.Width - SplitContainer6.Panel2MinSize) Then
            SplitContainer4.SplitterDistance = SplitContainer6.SplitterDistance
            ' The same pairing in reverse, keeping SplitContainer4 and SplitContainer6 equal.
            Label3.Left = SplitContainer3.SplitterDistance + SplitContainer4.SplitterDistance + 2 * SplitContainer3.SplitterWidth
        End If
    End Sub

    Private Sub SplitContainer7_SplitterMoved(ByVal sender As Object, ByVal e As System.Windows.Forms.SplitterEventArgs) Handles SplitContainer7.SplitterMoved
        If Me.SplitContainer7.SplitterDistance > SplitContainer7.Panel1MinSize And Me.SplitContainer7.SplitterDistance < (SplitContainer7.Width - SplitContainer7.Panel2MinSize) Then
            SplitContainer8.SplitterDistance = SplitContainer7.SplitterDistance
            ' Label4 adds the third pane and a third splitter width; with distances of 250 each
            ' and a width of 4, it lands at 762.
            Label4.Left = SplitContainer3.SplitterDistance + SplitContainer4.SplitterDistance + SplitContainer7.SplitterDistance + 3 * SplitContainer3.SplitterWidth
        End If
    End Sub

    Private Sub SplitContainer8_SplitterMoved(ByVal sender As Object, ByVal e As System.Windows.Forms.SplitterEventArgs) Handles SplitContainer8.SplitterMoved
        If Me.SplitContainer8.SplitterDistance > SplitContainer8.Panel1MinSize And Me.SplitContainer8.SplitterDistance < (SplitContainer8.Width - SplitContainer8.Panel2MinSize) Then
            SplitContainer7.SplitterDistance = SplitContainer8.SplitterDistance
            ' The reverse of the SplitContainer7 handler, with Label4 placed the same way.
            Label4.Left = SplitContainer3.SplitterDistance + SplitContainer4.SplitterDistance + SplitContainer7.SplitterDistance + 3 * SplitContainer3.SplitterWidth
        End If
    End Sub

    Private Sub Form1_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The layout is stored on every close, including closes started from the Exit menu.
        SaveSettings()
    End Sub

    ''' <summary>
    ''' Stores the seven splitter distances and the form size that Form1_Load reads back when the
    ''' save option is on.
    ''' </summary>
    Private Sub SaveSettings()
        'Save most of the settings 
        My.Settings.usrSplit1 = SplitContainer1.SplitterDistance
        My.Settings.usrSplit2 = SplitContainer2.SplitterDistance
        My.Settings.usrSplit3 = SplitContainer3.SplitterDistance
        My.Settings.usrSplit4 = SplitContainer4.SplitterDistance
        My.Settings.usrSplit5 = SplitContainer5.SplitterDistance
        My.Settings.usrSplit6 = SplitContainer6.SplitterDistance
        My.Settings.usrSplit7 = SplitContainer7.SplitterDistance

        My.Settings.usrHeight = Me.Height
        My.Settings.usrWidth = Me.Width
    End Sub

End Class
