' Stand-in for the framework's charting assembly (System.Windows.Forms.DataVisualization), whose
' Mono copy throws NotImplementedException as soon as a chart area or series is added. It holds
' only what ScitPro's trend windows use, takes its points from the data it is given and draws
' them plainly: a line with markers and labels per series, a column from y to y2 for a range
' series, and the x labels along the axis.
Imports System.Collections
Imports System.Collections.ObjectModel
Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms

Namespace Global.System.Windows.Forms.DataVisualization.Charting

    Public Enum SeriesChartType
        Line
        RangeColumn
    End Enum

    Public Enum MarkerStyle
        None
        Square
        Circle
        Diamond
    End Enum

    Public Class LabelStyle
        Public Property Angle As Integer
    End Class

    Public Class Axis
        Public Property LabelStyle As New LabelStyle
        ''' <summary>
        ''' The stub keeps this property but never reads it. OnPaint always stretches the range down
        ''' to zero (low = Math.Min(0, smallest value)), whereas the real chart stops forcing zero
        ''' when this is False.
        ''' </summary>
        Public Property IsStartedFromZero As Boolean = True
    End Class

    Public Class ChartArea
        Public Property Name As String
        Public Property AxisX As New Axis

        Public Sub New(name As String)
            Me.Name = name
        End Sub
    End Class

    Public Class ChartAreaCollection
        Inherits Collection(Of ChartArea)

        Public Overloads Function Add(name As String) As ChartArea
            Dim area As New ChartArea(name)
            Add(area)
            Return area
        End Function

        Default Public Overloads ReadOnly Property Item(name As String) As ChartArea
            Get
                Return Items.First(Function(area) area.Name = name)
            End Get
        End Property
    End Class

    Public Class DataPoint
        Public Property AxisLabel As String
        Public Property YValues As Double()
    End Class

    Public Class DataPointCollection
        Inherits Collection(Of DataPoint)

        ''' <summary>
        ''' One point for each item of the source: the y values from the comma-separated yFields,
        ''' the axis label from xField or from an "AxisLabel=field" entry of otherFields.
        ''' </summary>
        Public Sub DataBind(dataSource As IEnumerable, xField As String, yFields As String, otherFields As String)
            Clear()
            Dim labelField As String = xField
            ' Only a single otherFields entry, and only AxisLabel=, is understood here. The real
            ' DataBind accepts a comma-separated list of property=field entries.
            If otherFields IsNot Nothing AndAlso otherFields.StartsWith("AxisLabel=") Then labelField = otherFields.Substring(10)
            For Each item As Object In dataSource
                Dim fields As PropertyDescriptorCollection = TypeDescriptor.GetProperties(item)
                Add(New DataPoint With {
                    .AxisLabel = Convert.ToString(fields(labelField).GetValue(item)),
                    .YValues = yFields.Split(","c).Select(Function(f) Convert.ToDouble(fields(f.Trim()).GetValue(item))).ToArray()})
            Next
        End Sub
    End Class

    Public Class Series
        Public Property Name As String
        Public Property XValueMember As String
        Public Property YValueMembers As String
        Public Property IsValueShownAsLabel As Boolean
        ''' <summary>
        ''' The stub defaults to Line, while the real Series defaults to Column.
        ''' </summary>
        Public Property ChartType As SeriesChartType = SeriesChartType.Line
        Public Property MarkerStyle As MarkerStyle
        Public ReadOnly Property Points As New DataPointCollection

        Public Sub New()
        End Sub

        Public Sub New(name As String)
            Me.Name = name
        End Sub
    End Class

    Public Class SeriesCollection
        Inherits Collection(Of Series)

        Public Overloads Function Add(name As String) As Series
            Dim series As New Series(name)
            Add(series)
            Return series
        End Function
    End Class

    Public Class Chart
        Inherits Control

        ''' <summary>
        ''' Series colours cycle through these four, not through the real chart's default palette.
        ''' </summary>
        Private Shared ReadOnly Palette() As Color = {Color.RoyalBlue, Color.OrangeRed, Color.ForestGreen, Color.DarkViolet}
        Private _dataSource As Object

        Public ReadOnly Property ChartAreas As New ChartAreaCollection
        Public ReadOnly Property Series As New SeriesCollection

        Public Sub New()
            SetStyle(ControlStyles.OptimizedDoubleBuffer Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.ResizeRedraw, True)
            BackColor = Color.White
        End Sub

        Public Property DataSource As Object
            Get
                Return _dataSource
            End Get
            Set(value As Object)
                _dataSource = value
                Invalidate()
            End Set
        End Property

        ''' <summary>
        ''' Fills the points of each series that names its members from the chart's DataSource.
        ''' </summary>
        Public Sub DataBind()
            If _dataSource Is Nothing Then Return
            Dim rows As IEnumerable = If(TypeOf _dataSource Is IListSource, CType(_dataSource, IListSource).GetList(), CType(_dataSource, IEnumerable))
            For Each s As Series In Series
                If Not String.IsNullOrEmpty(s.YValueMembers) Then s.Points.DataBind(rows, s.XValueMember, s.YValueMembers, Nothing)
            Next
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            DataBind()
            Dim g As Graphics = e.Graphics
            Dim count As Integer = Series.Select(Function(s) s.Points.Count).DefaultIfEmpty(0).Max()
            If count = 0 Then Return
            Dim values = Series.SelectMany(Function(s) s.Points).SelectMany(Function(p) p.YValues)
            Dim low As Double = Math.Min(0, values.Min())
            Dim high As Double = Math.Max(low + 1, values.Max())
            Dim plot As New Rectangle(50, 30, Math.Max(10, Width - 70), Math.Max(10, Height - 100))
            Dim slot As Single = CSng(plot.Width / count)
            Dim toY = Function(v As Double) CSng(plot.Bottom - (v - low) / (high - low) * plot.Height)
            Dim toX = Function(i As Integer) plot.Left + (i + 0.5F) * slot

            g.DrawLine(Pens.Black, plot.Left, plot.Top, plot.Left, plot.Bottom)
            g.DrawLine(Pens.Black, plot.Left, plot.Bottom, plot.Right, plot.Bottom)
            g.DrawString(high.ToString("0.##"), Font, Brushes.Black, 2, plot.Top - 6)
            g.DrawString(low.ToString("0.##"), Font, Brushes.Black, 2, plot.Bottom - 6)

            For k As Integer = 0 To Series.Count - 1
                Dim s As Series = Series(k)
                Dim color As Color = Palette(k Mod Palette.Length)
                Using pen As New Pen(color, 2), brush As New SolidBrush(color)
                    g.DrawString(s.Name, Font, brush, plot.Left + k * 100, 5)
                    For i As Integer = 0 To s.Points.Count - 1
                        Dim p As DataPoint = s.Points(i)
                        Dim x As Single = toX(i)
                        Dim y As Single = toY(p.YValues(0))
                        If s.ChartType = SeriesChartType.RangeColumn Then
                            Dim top As Single = toY(p.YValues(p.YValues.Length - 1))
                            g.FillRectangle(brush, x - slot * 0.3F, Math.Min(y, top), slot * 0.6F, Math.Abs(y - top) + 1)
                            Continue For
                        End If
                        If i > 0 Then g.DrawLine(pen, toX(i - 1), toY(s.Points(i - 1).YValues(0)), x, y)
                        Select Case s.MarkerStyle
                            Case MarkerStyle.Circle : g.FillEllipse(brush, x - 4, y - 4, 8, 8)
                            Case MarkerStyle.Square : g.FillRectangle(brush, x - 4, y - 4, 8, 8)
                            Case MarkerStyle.Diamond : g.FillPolygon(brush, {New PointF(x, y - 5), New PointF(x + 5, y), New PointF(x, y + 5), New PointF(x - 5, y)})
                        End Select
                        If s.IsValueShownAsLabel Then g.DrawString(p.YValues(0).ToString(), Font, Brushes.Black, x + 4, y - 16)
                    Next
                End Using
            Next

            Dim labelled As Series = Series.First(Function(s) s.Points.Count = count)
            Dim angle As Integer = If(ChartAreas.Count > 0, ChartAreas(0).AxisX.LabelStyle.Angle, 0)
            For i As Integer = 0 To count - 1
                Dim state = g.Save()
                g.TranslateTransform(toX(i), plot.Bottom + 4)
                g.RotateTransform(angle)
                g.DrawString(labelled.Points(i).AxisLabel, Font, Brushes.Black, 0, -Font.Height \ 2)
                g.Restore(state)
            Next
        End Sub
    End Class

End Namespace
