' Stand-in for the chart control of System.Windows.Forms.DataVisualization, which Mono does not
' implement (a renderer). It keeps the chart areas, axes, series, points and titles that the
' program sets and reads, and draws them: the visible titles, the axis titles and each series as a
' line within the axis limits, on screen, in SaveImage and in Printing.PrintPaint.
Imports System.ComponentModel
Imports System.Drawing.Imaging

Namespace Global.System.Windows.Forms.DataVisualization.Charting

    Public Enum AxisEnabled
        Auto
        [True]
        [False]
    End Enum

    <Flags()> Public Enum LabelAutoFitStyles
        None = 0
        IncreaseFont = 1
        WordWrap = 2
    End Enum

    Public Enum ChartDashStyle
        NotSet
        Dash
    End Enum

    Public Enum Docking
        Top
        Bottom
    End Enum

    Public Enum ChartColorPalette
        None
    End Enum

    Public Enum SeriesChartType
        Line
    End Enum

    Public Enum MarkerStyle
        None
        Circle
    End Enum

    Public Enum ChartValueType
        Auto
        [Double]
    End Enum

    Public Enum ChartImageFormat
        Jpeg
        Bmp
    End Enum

    ''' <summary>A position in percent of the element that holds it.</summary>
    Public Class ElementPosition
        Public Property Auto As Boolean = True
        Public Property X As Single
        Public Property Y As Single
        Public Property Width As Single = 100
        Public Property Height As Single = 100

        ''' <summary>
        ''' Auto is never consulted here: an element always takes X, Y, Width and Height in percent
        ''' of the outer rectangle, by default all of it. In the library, an element whose Auto is
        ''' True is laid out by the chart itself.
        ''' </summary>
        Friend Function Within(ByVal outer As RectangleF) As RectangleF
            Return New RectangleF(outer.X + outer.Width * X / 100, outer.Y + outer.Height * Y / 100, outer.Width * Width / 100, outer.Height * Height / 100)
        End Function
    End Class

    Public Class Grid
        Public Property LineDashStyle As ChartDashStyle
    End Class

    Public Class Cursor
        Public Property Interval As Double
    End Class

    ''' <summary>An axis: a NaN Minimum, Maximum or Interval follows the points.</summary>
    Public Class Axis
        ''' <summary>
        ''' Enabled, InterlacedColor, MinorGrid and the LabelAutoFit settings are kept but never
        ''' drawn, and labels use a fixed font. So an axis set to Enabled False still shows its
        ''' labels here, unlike in the library.
        ''' </summary>
        Public Property Enabled As AxisEnabled
        Public Property InterlacedColor As Color
        Public Property LabelAutoFitMaxFontSize As Integer
        Public Property LabelAutoFitMinFontSize As Integer
        Public Property LabelAutoFitStyle As LabelAutoFitStyles
        Public Property Minimum As Double = Double.NaN
        Public Property Maximum As Double = Double.NaN
        Public Property Interval As Double = Double.NaN
        Public Property MinorGrid As New Grid
        Public Property Title As String = ""
        Public Property TitleFont As Font = Control.DefaultFont

        ''' <summary>The limits in use: the set ones, or those of the values where a limit is NaN.</summary>
        Friend Function Limits(ByVal values As List(Of Double)) As Double()
            Dim low As Double = Minimum
            Dim high As Double = Maximum
            ' The library rounds automatic limits out to whole label steps. Here the exact
            ' smallest and largest values are used. With no points the range is 0 to 1, and equal
            ' limits such as 5 and 5 become 5 to 6.
            If Double.IsNaN(low) Then low = If(values.Count = 0, 0, values.Min())
            If Double.IsNaN(high) Then high = If(values.Count = 0, low + 1, values.Max())
            If high <= low Then high = low + 1
            Return {low, high}
        End Function

        Friend Function LabelStep(ByVal low As Double, ByVal high As Double) As Double
            If Interval > 0 AndAlso (high - low) / Interval <= 50 Then Return Interval
            Dim raw As Double = (high - low) / 5
            Dim unit As Double = Math.Pow(10, Math.Floor(Math.Log10(raw)))
            For Each factor As Double In {1, 2, 5}
                If raw <= factor * unit Then Return factor * unit
            Next
            Return 10 * unit
        End Function
    End Class

    Public MustInherit Class ChartNamedElement
        Public Property Name As String = ""
    End Class

    Public Class ChartArea
        Inherits ChartNamedElement
        Public Property AxisX As New Axis
        Public Property AxisY As New Axis
        Public Property AxisX2 As New Axis
        Public Property AxisY2 As New Axis
        Public Property BackColor As Color = Color.White
        Public Property CursorX As New Cursor
        Public Property InnerPlotPosition As New ElementPosition
        Public Property Position As New ElementPosition
    End Class

    Public Class DataPoint
        Public Property XValue As Double
        Public Property YValues As Double()
    End Class

    Public Class DataPointCollection
        Inherits List(Of DataPoint)

        Public Sub AddXY(ByVal xValue As Object, ByVal yValue As Object)
            ' Both values go through CDbl, so a Date given as x throws InvalidCastException here,
            ' where the library stores it as an OLE Automation date.
            Add(New DataPoint With {.XValue = CDbl(xValue), .YValues = {CDbl(yValue)}})
        End Sub
    End Class

    Public Class Series
        Inherits ChartNamedElement
        Public Property ChartArea As String = ""
        Public Property ChartType As SeriesChartType
        Public Property Color As Color = Color.Empty
        Public Property BorderColor As Color = Color.Empty
        Public Property BorderWidth As Integer = 1
        Public Property Font As Font = Control.DefaultFont
        Public Property MarkerBorderColor As Color = Color.Empty
        Public Property MarkerColor As Color = Color.Empty
        Public Property MarkerImageTransparentColor As Color
        Public Property MarkerSize As Integer = 5
        Public Property MarkerStyle As MarkerStyle
        Public Property XValueType As ChartValueType
        Public Property IsVisibleInLegend As Boolean = True
        Public ReadOnly Property Points As New DataPointCollection
    End Class

    Public Class Title
        Inherits ChartNamedElement
        Public Property Text As String = ""
        Public Property Font As Font = Control.DefaultFont
        Public Property ForeColor As Color = Color.Black
        Public Property BackColor As Color = Color.Empty
        Public Property Position As New ElementPosition With {.Height = 5}
        Public Property Visible As Boolean = True
        Public Property DockedToChartArea As String = ""
        Public Property Docking As Docking
    End Class

    ''' <summary>A list whose elements are also found by name; an unknown name throws.</summary>
    Public Class NamedCollection(Of T As ChartNamedElement)
        Inherits List(Of T)

        Default Public Overloads ReadOnly Property Item(ByVal name As String) As T
            Get
                Dim found As T = Find(Function(element) element.Name = name)
                If found Is Nothing Then Throw New ArgumentException("No chart element named " & name)
                Return found
            End Get
        End Property
    End Class

    Public Class SeriesCollection
        Inherits NamedCollection(Of Series)

        Public Overloads Function Add(ByVal name As String) As Series
            If Exists(Function(element) element.Name = name) Then Throw New ArgumentException("A series named " & name & " exists")
            Dim s As New Series With {.Name = name}
            Add(s)
            Return s
        End Function
    End Class

    Public Class PrintingManager
        Private ReadOnly Owner As Chart

        Friend Sub New(ByVal owner As Chart)
            Me.Owner = owner
        End Sub

        ' Mono's printer Graphics (libgdiplus) puts text at about 100/72 of its place, so the chart is drawn as an image.
        Public Sub PrintPaint(ByVal graphics As Graphics, ByVal position As Rectangle)
            Using image As Bitmap = Owner.DrawnImage(position.Width, position.Height)
                graphics.DrawImage(image, position)
            End Using
        End Sub
    End Class

    Public Class Chart
        Inherits Control
        Implements ISupportInitialize

        Public ReadOnly Property ChartAreas As New NamedCollection(Of ChartArea)
        Public ReadOnly Property Series As New SeriesCollection
        Public ReadOnly Property Titles As New NamedCollection(Of Title)
        Public ReadOnly Property Printing As PrintingManager
        Public Property DataSource As Object
        ''' <summary>
        ''' Palette is only stored. Each series is drawn in its own Color, so a series left at
        ''' Color.Empty draws an invisible line, whereas the library fills an unset colour from the
        ''' palette.
        ''' </summary>
        Public Property Palette As ChartColorPalette

        ' The elements do not tell the chart when they change, so the window is redrawn steadily.
        Private WithEvents RedrawTimer As New Timer With {.Interval = 250, .Enabled = True}

        Public Sub New()
            Printing = New PrintingManager(Me)
            BackColor = Color.White
            SetStyle(ControlStyles.OptimizedDoubleBuffer Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.UserPaint Or ControlStyles.ResizeRedraw, True)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        Public Sub SaveImage(ByVal imageFileName As String, ByVal format As ChartImageFormat)
            Using image As Bitmap = DrawnImage(Width, Height)
                image.Save(imageFileName, If(format = ChartImageFormat.Jpeg, ImageFormat.Jpeg, ImageFormat.Bmp))
            End Using
        End Sub

        ' The chart drawn on a new bitmap of the given size.
        Friend Function DrawnImage(ByVal imageWidth As Integer, ByVal imageHeight As Integer) As Bitmap
            Dim image As New Bitmap(imageWidth, imageHeight)
            Using g As Graphics = Graphics.FromImage(image)
                Draw(g, New Rectangle(0, 0, imageWidth, imageHeight))
            End Using
            Return image
        End Function

        Private Sub RedrawTimer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles RedrawTimer.Tick
            If Visible Then Invalidate()
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            Draw(e.Graphics, ClientRectangle)
            MyBase.OnPaint(e)
        End Sub

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then RedrawTimer.Dispose()
            MyBase.Dispose(disposing)
        End Sub

        Friend Sub Draw(ByVal g As Graphics, ByVal bounds As Rectangle)
            g.FillRectangle(Brushes.White, bounds)
            For Each area As ChartArea In ChartAreas
                DrawArea(g, area, area.InnerPlotPosition.Within(area.Position.Within(bounds)))
            Next
            Dim centred As New StringFormat With {.Alignment = StringAlignment.Center, .LineAlignment = StringAlignment.Center}
            For Each t As Title In Titles
                If Not t.Visible OrElse t.Text = "" Then Continue For
                ' Docking, DockedToChartArea and Position.Auto are ignored, so each title goes
                ' where its Position puts it, by default the top 5 percent of the chart. The
                ' library lays out an Auto title by its Docking.
                Dim place As RectangleF = t.Position.Within(bounds)
                If Not t.BackColor.IsEmpty Then g.FillRectangle(New SolidBrush(t.BackColor), place)
                g.DrawString(t.Text, t.Font, New SolidBrush(t.ForeColor), place, centred)
            Next
        End Sub

        Private Sub DrawArea(ByVal g As Graphics, ByVal area As ChartArea, ByVal plot As RectangleF)
            Dim shown As List(Of Series) = Series.FindAll(Function(s) s.ChartArea = area.Name OrElse (s.ChartArea = "" AndAlso area Is ChartAreas(0)))
            Dim xs As New List(Of Double)
            Dim ys As New List(Of Double)
            For Each s As Series In shown
                xs.AddRange(s.Points.Select(Function(p) p.XValue))
                ys.AddRange(s.Points.Select(Function(p) p.YValues(0)))
            Next
            Dim x As Double() = area.AxisX.Limits(xs)
            Dim y As Double() = area.AxisY.Limits(ys)
            Dim toX As Func(Of Double, Single) = Function(v) CSng(plot.Left + (v - x(0)) / (x(1) - x(0)) * plot.Width)
            Dim toY As Func(Of Double, Single) = Function(v) CSng(plot.Bottom - (v - y(0)) / (y(1) - y(0)) * plot.Height)

            g.FillRectangle(New SolidBrush(area.BackColor), plot)
            g.DrawRectangle(Pens.Black, plot.X, plot.Y, plot.Width, plot.Height)
            Dim labelFont As Font = Control.DefaultFont
            Dim stepX As Double = area.AxisX.LabelStep(x(0), x(1))
            For v As Double = x(0) To x(1) + stepX / 1000 Step stepX
                g.DrawString(Math.Round(v, 6).ToString(), labelFont, Brushes.Black, toX(v) - 8, plot.Bottom + 2)
            Next
            Dim stepY As Double = area.AxisY.LabelStep(y(0), y(1))
            For v As Double = y(0) To y(1) + stepY / 1000 Step stepY
                Dim text As String = Math.Round(v, 6).ToString()
                g.DrawString(text, labelFont, Brushes.Black, plot.Left - g.MeasureString(text, labelFont).Width - 2, toY(v) - 6)
            Next
            Dim centred As New StringFormat With {.Alignment = StringAlignment.Center}
            g.DrawString(area.AxisX.Title, area.AxisX.TitleFont, Brushes.Black, New RectangleF(plot.Left, plot.Bottom + 16, plot.Width, 24), centred)
            Dim saved As Drawing2D.GraphicsState = g.Save()
            g.TranslateTransform(plot.Left - 40, plot.Top + plot.Height / 2)
            g.RotateTransform(-90)
            g.DrawString(area.AxisY.Title, area.AxisY.TitleFont, Brushes.Black, 0, 0, centred)
            g.Restore(saved)

            g.SetClip(plot)
            For Each s As Series In shown
                Dim pts As PointF() = s.Points.Select(Function(p) New PointF(toX(p.XValue), toY(p.YValues(0)))).ToArray()
                If pts.Length > 1 Then g.DrawLines(New Pen(s.Color, s.BorderWidth), pts)
                If s.MarkerStyle <> MarkerStyle.Circle Then Continue For
                Dim rim As Color = If(s.MarkerBorderColor.IsEmpty, s.Color, s.MarkerBorderColor)
                Dim r As Single = s.MarkerSize / 2.0F
                For Each p As PointF In pts
                    If Not s.MarkerColor.IsEmpty Then g.FillEllipse(New SolidBrush(s.MarkerColor), p.X - r, p.Y - r, 2 * r, 2 * r)
                    g.DrawEllipse(New Pen(rim), p.X - r, p.Y - r, 2 * r, 2 * r)
                Next
            Next
            g.ResetClip()
        End Sub
    End Class

End Namespace
