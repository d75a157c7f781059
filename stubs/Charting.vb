' Stand-in for the framework's System.Windows.Forms.DataVisualization.Charting, compiled into App
' instead of that assembly when the build is not on Windows: Mono's one throws
' NotImplementedException from Chart.BeginInit, ChartAreas.Add, Series.Add and more. It holds only
' the members that the form calls. It draws the plot area scaled by the axes' Minimum and Maximum,
' the Y axis' custom labels, the X axis title, the chart title and each series as a line; the
' other settings are only kept. It repaints whenever a series' points change.
Namespace System.Windows.Forms.DataVisualization.Charting

    Public Enum SeriesChartType
        Column
        Line
    End Enum

    Public Enum LabelMarkStyle
        None
        SideMark
        LineSideMark
        Box
    End Enum

    Public Enum IntervalAutoMode
        FixedCount
        VariableCount
    End Enum

    Public Enum TickMarkStyle
        None
        OutsideArea
        InsideArea
        AcrossAxis
    End Enum

    Public Enum ChartDashStyle
        NotSet
        Solid
    End Enum

    Public Class Chart
        Inherits Control
        Implements System.ComponentModel.ISupportInitialize

        Public ReadOnly Property ChartAreas As New Collections.ObjectModel.Collection(Of ChartArea)
        ''' <summary>
        ''' Legends are only kept here: this stub never draws a legend, whereas the library's Chart
        ''' draws each enabled Legend in this collection.
        ''' </summary>
        Public ReadOnly Property Legends As New Collections.ObjectModel.Collection(Of Legend)
        Public ReadOnly Property Series As New SeriesCollection(Me)
        Public ReadOnly Property Titles As New TitleCollection

        Public Sub New()
            DoubleBuffered = True
            ResizeRedraw = True
        End Sub

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim G As Graphics = e.Graphics
            Dim Top As Single = 4
            For Each T As Title In Titles
                Dim Size As SizeF = G.MeasureString(T.Text, T.Font)
                G.DrawString(T.Text, T.Font, Brushes.Black, (Width - Size.Width) / 2, Top)
                Top += Size.Height
            Next
            If ChartAreas.Count = 0 Then Exit Sub

            Dim Area As ChartArea = ChartAreas(0)
            Dim X As Axis = Area.AxisX, Y As Axis = Area.AxisY
            Dim TitleSize As SizeF = G.MeasureString(X.Title, X.TitleFont)
            Dim Bottom As Single = Height - 4 - G.MeasureString("0", Font).Height - TitleSize.Height
            Dim Left As Single = 8
            For Each L As CustomLabel In Y.CustomLabels
                Left = Math.Max(Left, G.MeasureString(L.Text, Font).Width + 8)
            Next
            Dim Plot As New RectangleF(Left, Top + 4, Width - Left - 16, Bottom - Top - 4)
            If Plot.Width <= 0 OrElse Plot.Height <= 0 Then Exit Sub
            G.DrawRectangle(Pens.Black, Plot.X, Plot.Y, Plot.Width, Plot.Height)

            G.DrawString(X.Title, X.TitleFont, Brushes.Black, Plot.X + (Plot.Width - TitleSize.Width) / 2, Height - 4 - TitleSize.Height)
            ' Minimum and Maximum start as NaN, and while either axis is unset this stub draws no
            ' values, labels or series at all; the library's Chart instead works out the range
            ' from the points when they are NaN.
            If Not (X.Maximum > X.Minimum AndAlso Y.Maximum > Y.Minimum) Then Exit Sub
            G.DrawString(X.Minimum.ToString, Font, Brushes.Black, Plot.Left, Plot.Bottom + 2)
            Dim MaxText As String = X.Maximum.ToString
            G.DrawString(MaxText, Font, Brushes.Black, Plot.Right - G.MeasureString(MaxText, Font).Width, Plot.Bottom + 2)

            Dim ToPoint = Function(Px As Double, Py As Double) New PointF(
                CSng(Plot.Left + (Px - X.Minimum) / (X.Maximum - X.Minimum) * Plot.Width),
                CSng(Plot.Bottom - (Py - Y.Minimum) / (Y.Maximum - Y.Minimum) * Plot.Height))
            For Each L As CustomLabel In Y.CustomLabels
                Dim At As PointF = ToPoint(X.Minimum, (L.FromPosition + L.ToPosition) / 2)
                Dim Size As SizeF = G.MeasureString(L.Text, Font)
                G.DrawString(L.Text, Font, Brushes.Black, Plot.Left - Size.Width - 4, At.Y - Size.Height / 2)
            Next

            G.SetClip(Plot)
            ' Every series is drawn as a line in the first area, whatever its ChartType or
            ' ChartArea says; the library's Chart draws a Column series as columns and puts each
            ' series in its named area.
            For Each S As Series In Series
                If S.Points.Count < 2 Then Continue For
                Dim Line As New List(Of PointF)
                For Each P As DataPoint In S.Points
                    Line.Add(ToPoint(P.XValue, P.YValues(0)))
                Next
                Using Pen As New Pen(S.Color, S.BorderWidth)
                    G.DrawLines(Pen, Line.ToArray)
                End Using
            Next
        End Sub
    End Class

    Public Class SeriesCollection
        Inherits Collections.ObjectModel.Collection(Of Series)
        Private ReadOnly Owner As Chart

        Friend Sub New(Owner As Chart)
            Me.Owner = Owner
        End Sub

        Public Overloads Function Add(Name As String) As Series
            Dim S As New Series With {.Name = Name}
            Add(S)
            Return S
        End Function

        Protected Overrides Sub InsertItem(Index As Integer, Item As Series)
            Item.Points.Owner = Owner
            MyBase.InsertItem(Index, Item)
        End Sub
    End Class

    Public Class TitleCollection
        Inherits Collections.ObjectModel.Collection(Of Title)

        Public Overloads Function Add(Text As String) As Title
            Dim T As New Title With {.Text = Text}
            Add(T)
            Return T
        End Function
    End Class

    Public Class ChartArea
        Public Property Name As String
        Public Property BorderDashStyle As ChartDashStyle
        Public ReadOnly Property AxisX As New Axis
        Public ReadOnly Property AxisY As New Axis
        Public ReadOnly Property AxisX2 As New Axis

        Public ReadOnly Property Axes As Axis()
            Get
                ' Gives three axes; the library's ChartArea.Axes also holds AxisY2.
                Return {AxisX, AxisY, AxisX2}
            End Get
        End Property
    End Class

    Public Class Axis
        Public Property Title As String = ""
        Public Property TitleFont As New Font(FontFamily.GenericSansSerif, 8)
        Public Property Minimum As Double = Double.NaN
        Public Property Maximum As Double = Double.NaN
        Public Property Enabled As Boolean
        Public Property Crossing As Double
        Public Property IntervalAutoMode As IntervalAutoMode
        Public ReadOnly Property MajorGrid As New Grid
        Public ReadOnly Property MajorTickMark As New TickMark
        Public ReadOnly Property LabelStyle As New Grid
        Public ReadOnly Property CustomLabels As New Collections.ObjectModel.Collection(Of CustomLabel)
    End Class

    Public Class Grid
        Public Property Enabled As Boolean = True
        Public Property Interval As Double
        Public Property IntervalOffset As Double
    End Class

    Public Class TickMark
        Inherits Grid
        Public Property TickMarkStyle As TickMarkStyle = TickMarkStyle.OutsideArea
    End Class

    Public Class CustomLabel
        Public ReadOnly Property FromPosition As Double
        Public ReadOnly Property ToPosition As Double
        Public ReadOnly Property Text As String
        Public ReadOnly Property RowIndex As Integer
        Public ReadOnly Property LabelMark As LabelMarkStyle

        Public Sub New(FromPosition As Double, ToPosition As Double, Text As String, RowIndex As Integer, LabelMark As LabelMarkStyle)
            Me.FromPosition = FromPosition
            Me.ToPosition = ToPosition
            Me.Text = Text
            Me.RowIndex = RowIndex
            Me.LabelMark = LabelMark
        End Sub
    End Class

    Public Class Legend
        Public Property Name As String
        Public Property Enabled As Boolean = True
    End Class

    Public Class Title
        Public Property Text As String
        Public Property Font As New Font(FontFamily.GenericSansSerif, 8)
    End Class

    Public Class Series
        Public Property Name As String
        Public Property ChartArea As String
        Public Property Legend As String
        Public Property ChartType As SeriesChartType
        Public Property Color As Color
        Public Property BorderWidth As Integer = 1
        Public ReadOnly Property Points As New DataPointCollection
    End Class

    Public Class DataPoint
        Public Property XValue As Double
        Public Property YValues As Double()
    End Class

    Public Class DataPointCollection
        Inherits Collections.ObjectModel.Collection(Of DataPoint)
        Friend Owner As Chart

        Public Sub AddXY(XValue As Double, YValue As Double)
            Add(New DataPoint With {.XValue = XValue, .YValues = {YValue}})
        End Sub

        Protected Overrides Sub InsertItem(Index As Integer, Item As DataPoint)
            MyBase.InsertItem(Index, Item)
            Owner?.Invalidate()
        End Sub

        Protected Overrides Sub ClearItems()
            MyBase.ClearItems()
            Owner?.Invalidate()
        End Sub
    End Class

End Namespace
