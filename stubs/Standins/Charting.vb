' Stands in for the Chart control of System.Windows.Forms.DataVisualization (Mono's throws
' NotImplementedException on ChartAreas.Add). It keeps what the form sets, binds the series to
' a DataSet and draws the series as lines, the strip lines and the titles; nothing more.
Imports System.Collections.ObjectModel
Imports System.ComponentModel
Imports System.Data
Imports System.Drawing
Imports System.Globalization
Imports System.Windows.Forms

Namespace System.Windows.Forms.DataVisualization.Charting

    Public Enum AreaAlignmentStyles
        None
    End Enum

    Public Enum AxisEnabled
        Auto
        [True]
        [False]
    End Enum

    Public Enum DateTimeIntervalType
        Number
    End Enum

    Public Enum ChartDashStyle
        Dot
    End Enum

    Public Enum TextOrientation
        Horizontal
        Rotated270
    End Enum

    Public Enum SeriesChartType
        Line
    End Enum

    Public Enum AxisType
        Primary
        Secondary
    End Enum

    Public Enum LabelOutsidePlotAreaStyle
        Yes
    End Enum

    Public Class ChartNamedElement
        Public Property Name As String = ""
    End Class

    ' Reached by integer index (from Collection) and by name.
    Public Class NamedCollection(Of T As ChartNamedElement)
        Inherits Collection(Of T)

        Default Public Overloads ReadOnly Property Item(name As String) As T
            Get
                For Each e As T In Me
                    If e.Name = name Then Return e
                Next
                Throw New ArgumentException("No element named '" & name & "'.")
            End Get
        End Property
    End Class

    Public Class LabelStyle
        Public Property Format As String = ""
        Public Property Interval As Double
    End Class

    Public Class Grid
        Public Property Enabled As Boolean = True
        Public Property Interval As Double
        Public Property LineColor As Color = Color.Black
        Public Property LineDashStyle As ChartDashStyle
    End Class

    Public Class AxisScaleView
        Public Property MinSize As Double = Double.NaN
        Public Property MinSizeType As DateTimeIntervalType
    End Class

    Public Class StripLine
        Public Property BorderColor As Color = Color.Black
        Public Property IntervalOffset As Double
        Public Property Interval As Double
        Public Property ToolTip As String = ""
    End Class

    Public Class CustomLabel
        Public Property FromPosition As Double
        Public Property ToPosition As Double
        Public Property Text As String
    End Class

    Public Class CustomLabelsCollection
        Inherits Collection(Of CustomLabel)

        Public Overloads Function Add(fromPosition As Double, toPosition As Double, text As String) As CustomLabel
            Dim l As New CustomLabel With {.FromPosition = fromPosition, .ToPosition = toPosition, .Text = text}
            Add(l)
            Return l
        End Function
    End Class

    Public Class Axis
        ' NaN means the range follows the data.
        Public Property Maximum As Double = Double.NaN
        Public Property Minimum As Double = Double.NaN
        Public Property Title As String = ""
        Public Property Interval As Double
        Public Property IntervalOffset As Double
        Public Property IntervalType As DateTimeIntervalType
        Public Property IntervalOffsetType As DateTimeIntervalType
        Public Property Enabled As AxisEnabled
        Public Property TextOrientation As TextOrientation
        Public ReadOnly Property LabelStyle As New LabelStyle
        Public ReadOnly Property MajorGrid As New Grid
        Public ReadOnly Property ScaleView As New AxisScaleView
        Public ReadOnly Property StripLines As New Collection(Of StripLine)
        Public ReadOnly Property CustomLabels As New CustomLabelsCollection
    End Class

    ' In percent of the chart control.
    Public Class ElementPosition
        Public Property Auto As Boolean = True
        Public Property X As Single
        Public Property Y As Single
        Public Property Width As Single
        Public Property Height As Single
    End Class

    Public Class ChartArea
        Inherits ChartNamedElement
        Public Property AlignmentStyle As AreaAlignmentStyles
        Public Property AlignWithChartArea As String = ""
        Public ReadOnly Property Position As New ElementPosition
        Public ReadOnly Property AxisX As New Axis
        Public ReadOnly Property AxisY As New Axis
        Public ReadOnly Property AxisX2 As New Axis
        Public ReadOnly Property AxisY2 As New Axis
    End Class

    Public Class Legend
        Inherits ChartNamedElement
        Public Property Alignment As StringAlignment
        Public Property DockedToChartArea As String = ""
        Public Property IsDockedInsideChartArea As Boolean = True
    End Class

    Public Class Title
        Inherits ChartNamedElement
        Public Property Alignment As ContentAlignment = ContentAlignment.TopCenter
        Public Property DockedToChartArea As String = ""
        Public Property DockingOffset As Integer
        Public Property Font As Font
        Public Property IsDockedInsideChartArea As Boolean = True
        Public Property Text As String = ""
        Public Property TextOrientation As TextOrientation
    End Class

    Public Class SmartLabelStyle
        Public Property AllowOutsidePlotArea As LabelOutsidePlotAreaStyle
    End Class

    Public Class DataPoint
        Public Property AxisLabel As String = ""
        Public Property YValues As Double()

        Public Sub New(label As String, y As Double)
            AxisLabel = label
            YValues = {y}
        End Sub
    End Class

    Public Class DataPointCollection
        Inherits Collection(Of DataPoint)

        Public Function FindMaxByValue() As DataPoint
            Dim best As DataPoint = Nothing
            For Each p As DataPoint In Me
                If best Is Nothing OrElse p.YValues(0) > best.YValues(0) Then best = p
            Next
            Return best
        End Function
    End Class

    Public Class Series
        Inherits ChartNamedElement
        Public Property ChartArea As String = ""
        Public Property ChartType As SeriesChartType
        Public Property Color As Color = Color.Empty
        Public Property BorderWidth As Integer = 1
        Public Property LegendText As String = ""
        Public Property ToolTip As String = ""
        Public Property Legend As String = ""
        Public Property YAxisType As AxisType
        Public Property XValueMember As String = ""
        Public Property YValueMembers As String = ""
        Public Property CustomProperties As String = ""
        Public Property IsXValueIndexed As Boolean
        Public Property MarkerStep As Integer = 1
        Public ReadOnly Property SmartLabelStyle As New SmartLabelStyle
        Public ReadOnly Property Points As New DataPointCollection
    End Class

    Public Class Chart
        Inherits Control
        Implements ISupportInitialize

        Public ReadOnly Property ChartAreas As New NamedCollection(Of ChartArea)
        Public ReadOnly Property Series As New NamedCollection(Of Series)
        Public ReadOnly Property Legends As New NamedCollection(Of Legend)
        Public ReadOnly Property Titles As New NamedCollection(Of Title)
        Public Property DataSource As Object

        Public Sub New()
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw Or ControlStyles.UserPaint, True)
            BackColor = Color.White
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            Invalidate()
        End Sub

        ' Fills each series' points from the first table of the bound DataSet.
        Public Sub DataBind()
            ' Only a DataSet is accepted here, cast directly, so any other DataSource throws
            ' InvalidCastException; only its first table and a single Y member per series are
            ' read. The library's DataBind also takes other sources such as lists and data views.
            Dim table As DataTable = DirectCast(DataSource, DataSet).Tables(0)
            For Each s As Series In Series
                s.Points.Clear()
                If s.YValueMembers = "" Then Continue For
                For Each row As DataRow In table.Rows
                    Dim label As String = If(s.XValueMember = "", "", Convert.ToString(row(s.XValueMember)))
                    Dim y As Double = Double.Parse(Convert.ToString(row(s.YValueMembers)), CultureInfo.InvariantCulture)
                    s.Points.Add(New DataPoint(label, y))
                Next
            Next
            Invalidate()
        End Sub

        Private Function InArea(s As Series, area As ChartArea) As Boolean
            Return s.ChartArea = area.Name OrElse (s.ChartArea = "" AndAlso ChartAreas.IndexOf(area) = 0)
        End Function

        Private Function AreaRect(area As ChartArea) As RectangleF
            ' Every area with Position.Auto gets the whole client rectangle here, so several auto
            ' areas are drawn over each other; the library lays auto areas out so they do not
            ' overlap.
            If area.Position.Auto Then Return New RectangleF(0, 0, ClientSize.Width, ClientSize.Height)
            Return New RectangleF(area.Position.X * ClientSize.Width / 100, area.Position.Y * ClientSize.Height / 100,
                                  area.Position.Width * ClientSize.Width / 100, area.Position.Height * ClientSize.Height / 100)
        End Function

        ' The axis Minimum/Maximum when set, otherwise the data's.
        Private Sub YRange(area As ChartArea, type As AxisType, ByRef lo As Double, ByRef hi As Double)
            Dim ax As Axis = If(type = AxisType.Secondary, area.AxisY2, area.AxisY)
            lo = Double.PositiveInfinity
            hi = Double.NegativeInfinity
            For Each s As Series In Series
                If Not InArea(s, area) OrElse s.YAxisType <> type Then Continue For
                For Each p As DataPoint In s.Points
                    lo = Math.Min(lo, p.YValues(0))
                    hi = Math.Max(hi, p.YValues(0))
                Next
            Next
            If Double.IsInfinity(lo) Then lo = 0 : hi = 1
            If Not Double.IsNaN(ax.Minimum) Then lo = ax.Minimum
            If Not Double.IsNaN(ax.Maximum) Then hi = ax.Maximum
            If hi <= lo Then hi = lo + 1
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim g As Graphics = e.Graphics
            For Each area As ChartArea In ChartAreas
                Dim r As RectangleF = AreaRect(area)
                If r.Width <= 0 OrElse r.Height <= 0 Then Continue For
                g.SetClip(r)
                Dim lo, hi As Double
                YRange(area, AxisType.Primary, lo, hi)
                For Each sl As StripLine In area.AxisY.StripLines
                    ' A strip line with a nonzero Interval is skipped here, and one with Interval
                    ' 0 becomes a single line of BorderColor at IntervalOffset; the library
                    ' repeats strip lines every Interval.
                    If sl.Interval <> 0 Then Continue For
                    Dim y As Single = CSng(r.Bottom - (sl.IntervalOffset - lo) / (hi - lo) * r.Height)
                    Using pen As New Pen(sl.BorderColor)
                        g.DrawLine(pen, r.Left, y, r.Right, y)
                    End Using
                Next
                ' Each series is drawn as a line with its points evenly spaced by index, whatever
                ' its ChartType, X values or axis settings. Axes, grids, labels, legends and
                ' markers are kept but never drawn, unlike the library.
                For Each s As Series In Series
                    If Not InArea(s, area) OrElse s.Points.Count < 2 Then Continue For
                    YRange(area, s.YAxisType, lo, hi)
                    Dim pts(s.Points.Count - 1) As PointF
                    For i As Integer = 0 To pts.Length - 1
                        pts(i) = New PointF(r.Left + i * r.Width / (pts.Length - 1),
                                            CSng(r.Bottom - (s.Points(i).YValues(0) - lo) / (hi - lo) * r.Height))
                    Next
                    Using pen As New Pen(If(s.Color.IsEmpty, Color.Black, s.Color), s.BorderWidth)
                        g.DrawLines(pen, pts)
                    End Using
                Next
                g.ResetClip()
            Next
            ' Titles: centred over the chart area they are docked to (else the control), above it.
            For Each t As Title In Titles
                Dim r As New RectangleF(0, 0, ClientSize.Width, ClientSize.Height)
                For Each area As ChartArea In ChartAreas
                    If area.Name = t.DockedToChartArea Then r = AreaRect(area)
                Next
                Dim f As Font = If(t.Font, Font)
                Dim sz As SizeF = g.MeasureString(t.Text, f)
                Using b As New SolidBrush(ForeColor)
                    ' Alignment, DockingOffset, IsDockedInsideChartArea and TextOrientation are
                    ' ignored, so each title is centred above its area (or the control), unlike
                    ' the library, which places and rotates titles by them.
                    g.DrawString(t.Text, f, b, r.Left + (r.Width - sz.Width) / 2, Math.Max(0, r.Top - sz.Height))
                End Using
            Next
        End Sub
    End Class

End Namespace
