' A small stand-in for the third-party Mooseworks.Trend chart control, written from its callers (the dialogs' graphs).
Namespace Global.Mooseworks.Trend

    Public Enum Gradient
        None
    End Enum

    Public Enum PlotType
        Line
        TimeSeries
        Bar
        All
    End Enum

    Public Enum Symbol
        None
        Circle
        FilledCircle
        Ellipse
        Triangle
    End Enum

    Public Enum LegendPlacement
        None
        Top
        Bottom
        Below
        LowerLeft
    End Enum

    Public Enum LegendSymbol
        Line
        LineAndMarker
        ObjectWithText
        Plot
        Triangle
    End Enum

    ' Time, TimeOfDay and DateTime label an X axis whose values are DateTime.Ticks; the rest are numbers.
    Public Enum LabelFormat
        [Default]
        Automatic
        Categorical
        [Decimal]
        Time
        TimeOfDay
        DateTime
    End Enum

    Public Enum AxisType
        Normal
        Linear
        Automatic
    End Enum

    Public Enum AxisPlacement
        None
        Auto
        Data
        Left
        Positive
    End Enum

    Public Class Border
        Public Style As BorderStyle
        Public Sub New(ByVal aStyle As BorderStyle, ByVal aColor As Color, ByVal aShadowColor As Color, ByVal aWidth As Short)
            Style = aStyle
        End Sub
    End Class

    Public Class Legend
        Public Visible As Boolean
        Public Font As Font
        Public Placement As LegendPlacement
        Public Sub New(ByVal aVisible As Boolean, ByVal aFont As Font, ByVal aTextColor As Color, ByVal aBackColor As Color, ByVal aPlacement As LegendPlacement, ByVal aSymbol As LegendSymbol, ByVal aFillColor As Color, ByVal aGradient As Gradient)
            Visible = aVisible
            Font = aFont
            Placement = aPlacement
        End Sub
    End Class

    Public Class Grid
        Public Horizontal As Boolean
        Public Vertical As Boolean
        Public Color As Color
        Public Sub New(ByVal aHorizontal As Boolean, ByVal aVertical As Boolean, ByVal aColor As Color, ByVal aWidth As Integer)
            Horizontal = aHorizontal
            Vertical = aVertical
            Color = aColor
        End Sub
    End Class

    Public Class Marker
        Public Sub New(ByVal aColor As Color, ByVal aVisible As Boolean)
        End Sub
    End Class

    Public Class Title
        Public Visible As Boolean
        Public Text As String
        Public Font As Font
        Public Color As Color
        Public Sub New(ByVal aVisible As Boolean, ByVal aText As String, ByVal aFont As Font, ByVal aColor As Color)
            Visible = aVisible
            Text = aText
            Font = aFont
            Color = aColor
        End Sub
    End Class

    ' One data series; AddPoint's element i goes to Plots(i). Axis 0 is the left Y axis, 1 the right.
    Public Class Plot
        Public Color As Color
        Public Visible As Boolean
        Public Name As String
        Public Axis As Integer
        Public LineWidth As Integer
        Friend X As New List(Of Double)
        Friend Y As New List(Of Double)
        Public Sub New(ByVal aColor As Color, ByVal aVisible As Boolean, ByVal aType As PlotType, ByVal aName As String, ByVal aAxis As Integer, ByVal aSymbol As Symbol, ByVal aSymbolImage As Image, ByVal aLineWidth As Integer, ByVal aMin As Double, ByVal aMax As Double, ByVal aSymbolColor As Color, ByVal aFillColor As Color, ByVal aStep As Boolean, ByVal aFill As Boolean)
            Color = aColor
            Visible = aVisible
            Name = aName
            Axis = aAxis
            LineWidth = aLineWidth
        End Sub
    End Class

    Public Class XAxis
        Public MinValue As Double
        Public MaxValue As Double
        Public MajorDivisions As Integer
        Public LabelColor As Color
        Public LabelFont As Font
        Public Decimals As Integer
        Public DateFormat As String
        Public LabelFormat As LabelFormat
        Public Visible As Boolean
        Public Sub New(ByVal aMin As Double, ByVal aMax As Double, ByVal aMinDate As Date, ByVal aMaxDate As Date, ByVal aMajorDivisions As Integer, ByVal aMinorDivisions As Integer, ByVal aLineColor As Color, ByVal aLabelColor As Color, ByVal aTitleColor As Color, ByVal aTickColor As Color, ByVal aLabelFont As Font, ByVal aTitleFont As Font, ByVal aDecimals As Integer, ByVal aTitle As String, ByVal aDateFormat As String, ByVal aLabelFormat As LabelFormat, ByVal aType As AxisType, ByVal aVisible As Boolean, ByVal aOrigin As Double)
            MinValue = aMin
            MaxValue = aMax
            MajorDivisions = Math.Max(1, aMajorDivisions)
            LabelColor = aLabelColor
            LabelFont = aLabelFont
            Decimals = aDecimals
            DateFormat = aDateFormat
            LabelFormat = aLabelFormat
            Visible = aVisible
        End Sub

        Friend Function Label(ByVal aValue As Double) As String
            Select Case LabelFormat
                Case LabelFormat.Time, LabelFormat.TimeOfDay, LabelFormat.DateTime
                    Return New DateTime(CLng(Math.Max(0, Math.Min(aValue, DateTime.MaxValue.Ticks)))).ToString(DateFormat)
                Case Else
                    Return aValue.ToString("F" & Decimals)
            End Select
        End Function
    End Class

    ' A Y axis takes the X axis's arguments plus its placement; its labels are always numbers.
    Public Class YAxis
        Inherits XAxis
        Public Sub New(ByVal aMin As Double, ByVal aMax As Double, ByVal aMinDate As Date, ByVal aMaxDate As Date, ByVal aMajorDivisions As Integer, ByVal aMinorDivisions As Integer, ByVal aLineColor As Color, ByVal aLabelColor As Color, ByVal aTitleColor As Color, ByVal aTickColor As Color, ByVal aLabelFont As Font, ByVal aTitleFont As Font, ByVal aDecimals As Integer, ByVal aTitle As String, ByVal aDateFormat As String, ByVal aLabelFormat As LabelFormat, ByVal aType As AxisType, ByVal aVisible As Boolean, ByVal aOrigin As Double, ByVal aPlacement As AxisPlacement)
            MyBase.New(aMin, aMax, aMinDate, aMaxDate, aMajorDivisions, aMinorDivisions, aLineColor, aLabelColor, aTitleColor, aTickColor, aLabelFont, aTitleFont, aDecimals, aTitle, aDateFormat, LabelFormat.Decimal, aType, aVisible, aOrigin)
        End Sub
    End Class

    Public Class TrendGraph
        Inherits UserControl

        Public BackgroundGradient As Gradient
        Public BackgroundGradientColor As Color
        Public PlotBackgroundColor As Color = Color.White
        Public PlotBackgroundGradient As Gradient
        Public PlotBackgroundGradientColor As Color
        Public PlotBackgroundImage As Image
        Public Border As Border
        Public Legend As Legend
        Public MajorGrid As Grid
        Public MinorGrid As Grid
        Public Markers As Marker()
        Public Plots As Plot() = New Plot() {}
        Public Title As New Title(False, "", New Font("Arial", 10.0!), Color.Black)
        Public XAxis As New XAxis(0, 100, Date.MinValue, Date.MinValue, 4, 0, Color.Black, Color.Black, Color.Black, Color.Black, New Font("Arial", 8.0!), New Font("Arial", 8.0!), 0, "", "h:mm:ss", LabelFormat.Decimal, AxisType.Linear, True, 0)
        Public YLeftAxis As New YAxis(0, 100, Date.MinValue, Date.MinValue, 4, 0, Color.Black, Color.Black, Color.Black, Color.Black, New Font("Arial", 8.0!), New Font("Arial", 8.0!), 0, "", "h:mm:ss", LabelFormat.Decimal, AxisType.Linear, True, 0, AxisPlacement.Left)
        Public YRightAxis As New YAxis(0, 100, Date.MinValue, Date.MinValue, 4, 0, Color.Black, Color.Black, Color.Black, Color.Black, New Font("Arial", 8.0!), New Font("Arial", 8.0!), 0, "", "h:mm:ss", LabelFormat.Decimal, AxisType.Linear, False, 1, AxisPlacement.Left)
        ' When on, the axis spans the data held instead of its MinValue..MaxValue.
        Public XAxisAutoScale As Boolean
        Public YLeftAxisAutoScale As Boolean
        ' Points kept per plot; the oldest are dropped beyond it.
        Public BufferSize As Integer = 1000

        Public Sub New()
            DoubleBuffered = True
            ResizeRedraw = True
        End Sub

        Public Sub AddPoint(ByVal aX As Double(), ByVal aY As Double())
            For i As Integer = 0 To Math.Min(Math.Min(aX.Length, aY.Length), Plots.Length) - 1
                Plots(i).X.Add(aX(i))
                Plots(i).Y.Add(aY(i))
                While Plots(i).X.Count > BufferSize
                    Plots(i).X.RemoveAt(0)
                    Plots(i).Y.RemoveAt(0)
                End While
            Next
            Invalidate()
        End Sub

        ' Dates are kept as DateTime.Ticks, the unit of the callers' XAxis.MinValue/MaxValue for time axes.
        Public Sub AddPoint(ByVal aX As DateTime(), ByVal aY As Double())
            AddPoint(Array.ConvertAll(aX, Function(d) CDbl(d.Ticks)), aY)
        End Sub

        Public Sub Clear()
            For Each p As Plot In Plots
                p.X.Clear()
                p.Y.Clear()
            Next
            Invalidate()
        End Sub

        ' The axis range: MinValue..MaxValue, or the range of the data of the plots on it when auto-scaled.
        Private Sub Range(ByVal aAxis As XAxis, ByVal aAuto As Boolean, ByVal aIsX As Boolean, ByVal aYAxis As Integer, ByRef aMin As Double, ByRef aMax As Double)
            aMin = aAxis.MinValue
            aMax = aAxis.MaxValue
            If aAuto Then
                aMin = Double.MaxValue
                aMax = Double.MinValue
                For Each p As Plot In Plots
                    If p.Visible AndAlso (aIsX OrElse p.Axis = aYAxis) Then
                        For Each v As Double In If(aIsX, p.X, p.Y)
                            aMin = Math.Min(aMin, v)
                            aMax = Math.Max(aMax, v)
                        Next
                    End If
                Next
                If aMax < aMin Then
                    aMin = aAxis.MinValue
                    aMax = aAxis.MaxValue
                End If
            End If
            If aMax <= aMin Then aMax = aMin + 1
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim g As Graphics = e.Graphics
            Dim top As Integer = 4
            If Title.Visible AndAlso Title.Text <> "" Then
                Using b As New SolidBrush(Title.Color)
                    g.DrawString(Title.Text, Title.Font, b, 4, top)
                End Using
                top += CInt(g.MeasureString(Title.Text, Title.Font).Height) + 2
            End If
            If Legend IsNot Nothing AndAlso Legend.Visible AndAlso Legend.Placement <> LegendPlacement.None Then
                Dim lx As Single = 4
                For Each p As Plot In Plots
                    If p.Visible Then
                        Using b As New SolidBrush(p.Color)
                            g.DrawString(p.Name, Legend.Font, b, lx, top)
                        End Using
                        lx += g.MeasureString(p.Name, Legend.Font).Width + 12
                    End If
                Next
                top += CInt(Legend.Font.GetHeight(g)) + 2
            End If
            Dim area As New Rectangle(If(YLeftAxis.Visible, 60, 8), top + 6, 0, 0)
            area.Width = ClientSize.Width - area.Left - If(YRightAxis.Visible, 60, 30)
            area.Height = ClientSize.Height - area.Top - If(XAxis.Visible, 22, 8)
            If area.Width < 10 OrElse area.Height < 10 Then Exit Sub
            Using b As New SolidBrush(PlotBackgroundColor)
                g.FillRectangle(b, area)
            End Using

            Dim x0, x1, yl0, yl1, yr0, yr1 As Double
            Range(XAxis, XAxisAutoScale, True, 0, x0, x1)
            Range(YLeftAxis, YLeftAxisAutoScale, False, 0, yl0, yl1)
            Range(YRightAxis, False, False, 1, yr0, yr1)

            ' Ticks and labels at the major divisions, with grid lines when the major grid asks for them.
            Using gridPen As New Pen(If(MajorGrid Is Nothing, Color.Gray, MajorGrid.Color))
                For i As Integer = 0 To XAxis.MajorDivisions
                    Dim px As Single = CSng(area.Left + area.Width * i / XAxis.MajorDivisions)
                    If MajorGrid IsNot Nothing AndAlso MajorGrid.Vertical Then g.DrawLine(gridPen, px, area.Top, px, area.Bottom)
                    If XAxis.Visible Then DrawLabel(g, XAxis, XAxis.Label(x0 + (x1 - x0) * i / XAxis.MajorDivisions), px, area.Bottom + 10, StringAlignment.Center)
                Next
                For i As Integer = 0 To YLeftAxis.MajorDivisions
                    Dim py As Single = CSng(area.Bottom - area.Height * i / YLeftAxis.MajorDivisions)
                    If MajorGrid IsNot Nothing AndAlso MajorGrid.Horizontal Then g.DrawLine(gridPen, area.Left, py, area.Right, py)
                    If YLeftAxis.Visible Then DrawLabel(g, YLeftAxis, YLeftAxis.Label(yl0 + (yl1 - yl0) * i / YLeftAxis.MajorDivisions), area.Left - 3, py, StringAlignment.Far)
                Next
                If YRightAxis.Visible Then
                    For i As Integer = 0 To YRightAxis.MajorDivisions
                        Dim py As Single = CSng(area.Bottom - area.Height * i / YRightAxis.MajorDivisions)
                        DrawLabel(g, YRightAxis, YRightAxis.Label(yr0 + (yr1 - yr0) * i / YRightAxis.MajorDivisions), area.Right + 3, py, StringAlignment.Near)
                    Next
                End If
            End Using
            g.DrawRectangle(Pens.Black, area)

            g.SetClip(area)
            For Each p As Plot In Plots
                If p.Visible AndAlso p.X.Count > 1 Then
                    Dim y0 As Double = If(p.Axis = 1, yr0, yl0)
                    Dim y1 As Double = If(p.Axis = 1, yr1, yl1)
                    Dim pts(p.X.Count - 1) As PointF
                    For i As Integer = 0 To pts.Length - 1
                        pts(i) = New PointF(CSng(area.Left + (p.X(i) - x0) / (x1 - x0) * area.Width), CSng(area.Bottom - (p.Y(i) - y0) / (y1 - y0) * area.Height))
                    Next
                    Using pen As New Pen(p.Color, Math.Max(1, p.LineWidth))
                        g.DrawLines(pen, pts)
                    End Using
                End If
            Next
            g.ResetClip()
        End Sub

        Private Sub DrawLabel(ByVal g As Graphics, ByVal aAxis As XAxis, ByVal aText As String, ByVal aX As Single, ByVal aY As Single, ByVal aAlign As StringAlignment)
            Using b As New SolidBrush(aAxis.LabelColor), f As New StringFormat()
                f.Alignment = aAlign
                f.LineAlignment = StringAlignment.Center
                g.DrawString(aText, aAxis.LabelFont, b, aX, aY, f)
            End Using
        End Sub
    End Class

End Namespace
