' Stand-in for the charting library (System.Windows.Forms.DataVisualization), which Mono does
' not implement. It holds only the members that MainForm uses. A chart keeps the points bound to
' its series and paints them plainly: a line chart as columns, any other as one bar a point with
' its label and value.
Imports System.Collections.ObjectModel
Imports System.ComponentModel

Namespace System.Windows.Forms.DataVisualization.Charting

    ''' <summary>
    ''' NotSet and Solid are 0 and 1 here, but in the library Solid follows the four dash styles, so
    ''' a number cast to this enum does not match the library's meaning.
    ''' </summary>
    Public Enum ChartDashStyle
        NotSet
        Solid
    End Enum

    <Flags()> Public Enum LabelAutoFitStyles
        None = 0
        DecreaseFont = 2
        LabelsAngleStep30 = 8
        WordWrap = 64
        StaggeredLabels = 128
    End Enum

    Public Enum SeriesChartType
        FastLine
        Pie
    End Enum

    Public MustInherit Class ChartNamedElement
        Public Property Name As String
    End Class

    Public Class NamedElementCollection(Of T As ChartNamedElement)
        Inherits Collection(Of T)

        Default Public Overloads ReadOnly Property Item(ByVal name As String) As T
            Get
                Return Me.First(Function(element) element.Name = name)
            End Get
        End Property
    End Class

    Public Class Grid
        Public Property LineColor As Color
    End Class

    Public Class TickMark
        Inherits Grid
    End Class

    Public Class Axis
        Public Property LabelAutoFitStyle As LabelAutoFitStyles
        Public Property LineColor As Color
        Public Property MajorGrid As New Grid
        Public Property MinorGrid As New Grid
        Public Property MajorTickMark As New TickMark
        Public Property MinorTickMark As New TickMark
        Public Property Title As String
    End Class

    Public Class ChartArea
        Inherits ChartNamedElement
        Public Property AxisX As New Axis
        Public Property AxisY As New Axis
        Public Property AxisX2 As New Axis
        Public Property AxisY2 As New Axis
    End Class

    Public Class Legend
        Inherits ChartNamedElement
        Public Property Font As Font
        Public Property HeaderSeparatorColor As Color
        Public Property IsTextAutoFit As Boolean
        Public Property ItemColumnSeparatorColor As Color
    End Class

    Public Class DataPoint
        Public Property AxisLabel As String
        Public Property YValues As Double()
    End Class

    Public Class DataPointCollection
        Inherits Collection(Of DataPoint)

        ''' <summary>Replaces the points with one for each x value, paired with the y value at the same place.</summary>
        Public Sub DataBindXY(ByVal xValues As IEnumerable, ByVal yValues As IEnumerable)
            Clear()
            Dim ys = yValues.Cast(Of Object)().ToArray()
            Dim i As Integer = 0
            For Each x In xValues
                Add(New DataPoint With {.AxisLabel = Convert.ToString(x), .YValues = {Convert.ToDouble(ys(i))}})
                i += 1
            Next
        End Sub
    End Class

    Public Class Series
        Inherits ChartNamedElement
        Public Property ChartArea As String
        Public Property ChartType As SeriesChartType
        Public Property CustomProperties As String
        Public Property Font As Font
        Public Property IsVisibleInLegend As Boolean = True
        Public Property Legend As String
        Public Property ToolTip As String
        Public ReadOnly Property Points As New DataPointCollection
    End Class

    Public Class Chart
        Inherits Control
        Implements ISupportInitialize

        Public Property BackSecondaryColor As Color
        Public Property BorderlineColor As Color
        Public Property BorderlineDashStyle As ChartDashStyle
        Public ReadOnly Property ChartAreas As New NamedElementCollection(Of ChartArea)
        Public ReadOnly Property Legends As New NamedElementCollection(Of Legend)
        Public ReadOnly Property Series As New NamedElementCollection(Of Series)

        Public Sub New()
            SetStyle(ControlStyles.ResizeRedraw Or ControlStyles.OptimizedDoubleBuffer, True)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        ''' <summary>
        ''' This stub draws only the border and the bars. Titles, legends, axes, grids, tooltips and
        ''' the other colours are stored but never painted, while the library draws them.
        ''' </summary>
        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            If BorderlineDashStyle = ChartDashStyle.Solid Then
                Using borderPen As New Pen(BorderlineColor)
                    e.Graphics.DrawRectangle(borderPen, 0, 0, Width - 1, Height - 1)
                End Using
            End If
            For Each s In Series
                If s.Points.Count = 0 Then Continue For
                Dim max As Double = Math.Max(1, s.Points.Max(Function(p) p.YValues(0)))
                For i As Integer = 0 To s.Points.Count - 1
                    Dim value As Double = s.Points(i).YValues(0)
                    If s.ChartType = SeriesChartType.FastLine Then
                        Dim columnWidth As Single = (Width - 4) / s.Points.Count
                        Dim columnHeight As Single = CSng((Height - 4) * value / max)
                        e.Graphics.FillRectangle(Brushes.SteelBlue, 2 + i * columnWidth, Height - 2 - columnHeight, Math.Max(1, columnWidth - 1), columnHeight)
                    Else
                        Dim rowHeight As Single = (Height - 4) / s.Points.Count
                        e.Graphics.FillRectangle(Brushes.LightSteelBlue, 2, 2 + i * rowHeight, CSng((Width - 4) * value / max), Math.Max(1, rowHeight - 1))
                        e.Graphics.DrawString(s.Points(i).AxisLabel & ": " & value, If(s.Font, Font), Brushes.Black, 2, 2 + i * rowHeight)
                    End If
                Next
            Next
        End Sub
    End Class

End Namespace
