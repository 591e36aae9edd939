Imports System.Reflection
Imports App.My

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Base of the tests: each one starts from the default settings, with the program's own default
''' instances of its forms, and disposes of them at the end.
''' </summary>
Public MustInherit Class AppTest
    Implements IDisposable

    Friend ReadOnly Settings As MySettings = MySettings.Default

    Protected Sub New()
        Settings.Reset()
    End Sub

    Protected ReadOnly Property Main As Global.App.MainForm
        Get
            Return MyProject.Forms.MainForm
        End Get
    End Property

    Protected ReadOnly Property Dialog As Global.App.SettingsForm
        Get
            Return MyProject.Forms.SettingsForm
        End Get
    End Property

    ''' <summary>
    ''' Shows the main window, as the program's start does, which runs its Load. The test host is
    ''' not App.exe, so the window is pointed at the folder that App.exe is built into first.
    ''' </summary>
    Protected Function ShowMain() As Global.App.MainForm
        Main.LogDirectory = AppDomain.CurrentDomain.BaseDirectory.TrimEnd(IO.Path.DirectorySeparatorChar) & "\"
        Assert.Empty(Run(Sub() Main.Show()))
        Application.DoEvents()
        Return Main
    End Function

    ''' <summary>
    ''' Runs action. While it runs, each message box is closed and its text kept, and inDialog runs
    ''' once on the settings dialog when it is up (and no message box is over it).
    ''' </summary>
    Protected Function Run(ByVal action As Action, Optional ByVal inDialog As Action = Nothing) As List(Of String)
        Dim messages As New List(Of String)
        Dim dialogDone As Boolean = inDialog Is Nothing
        Using timer As New Timer With {.Interval = 50}
            AddHandler timer.Tick, Sub()
                                       Dim boxes = Application.OpenForms.Cast(Of Form).Where(Function(f) f.GetType.Name = "MessageBoxForm").ToList()
                                       For Each box In boxes
                                           messages.Add(CStr(box.GetType.GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box)))
                                           box.Close()
                                       Next
                                       If boxes.Count = 0 AndAlso Not dialogDone AndAlso Dialog.Visible Then
                                           dialogDone = True
                                           inDialog()
                                       End If
                                   End Sub
            timer.Start()
            action()
        End Using
        Return messages
    End Function

    ''' <summary>Writes a debug log with a header and these lines, and stores it as the log name.</summary>
    Protected Function WriteLog(ByVal ParamArray lines As String()) As String
        Dim path As String = IO.Path.GetTempFileName()
        IO.File.WriteAllLines(path, {"DNS Server log file creation at 6/1/2023 10:43:59 AM", "Log file wrap at 6/1/2023 10:43:59 AM", "", _
                                     "Message logging key (for packets - other items use a subset of these fields):", ""}.Concat(lines))
        Settings.usrLogFileName = path
        Return path
    End Function

    ''' <summary>A PACKET line as a Windows DNS server writes it: a query (Rcv) or a response (Snd).</summary>
    Protected Shared Function Packet(ByVal time As String, ByVal sndRcv As String, ByVal ip As String, ByVal qType As String, ByVal name As String, Optional ByVal response As String = "NOERROR") As String
        Dim labels As String = String.Concat(name.Split("."c).Select(Function(part) "(" & part.Length & ")" & part)) & "(0)"
        Dim flags As String = If(sndRcv = "Snd", "R Q [8081   DR ", "  Q [0001   D  ") & response.PadLeft(8) & "] "
        Return "6/1/2023 " & time & " 0E2C PACKET  000000B1D8A3B170 UDP " & sndRcv & " " & ip.PadRight(15) & " d1a8 " & flags & qType.PadRight(6) & " " & labels
    End Function

    ''' <summary>The rows of a grid, each as its cells joined by "|".</summary>
    Protected Shared Function Rows(ByVal grid As DataGridView) As String()
        Return grid.Rows.Cast(Of DataGridViewRow).Select(Function(r) String.Join("|", r.Cells.Cast(Of DataGridViewCell).Select(Function(c) Convert.ToString(c.Value)))).ToArray()
    End Function

    ''' <summary>The points of a chart's only series, each as "label|value".</summary>
    Protected Shared Function Points(ByVal chart As System.Windows.Forms.DataVisualization.Charting.Chart) As String()
        Return chart.Series(0).Points.Select(Function(p) p.AxisLabel & "|" & p.YValues(0)).ToArray()
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each f In Application.OpenForms.Cast(Of Form).ToList()
            f.Dispose()
        Next
        MyProject.Forms.MainForm = Nothing
        MyProject.Forms.SettingsForm = Nothing
    End Sub

End Class
