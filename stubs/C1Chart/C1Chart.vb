' Stand-in for the chart control C1.Win.C1Chart.C1Chart, a commercial control that no package
' registry here serves. It holds what Plotmo gives it (series, axes, header, legend) and draws it
' plainly, with only the members that Plotmo calls. There is no printer here: PrintChart draws the
' page to PlotmoPrint.png in the temp folder instead.

Public Enum Chart2DTypeEnum
    XYPlot = 0
    Radar = 1
End Enum

Public Enum CompassEnum
    East = 0
    West = 1
End Enum

Public Enum FormatEnum
    NumericAuto = 0
    NumericManual = 1
End Enum

Public Enum SymbolShapeEnum
    Tri = 0
    Box = 1
    Dot = 2
    Diamond = 3
    VerticalLine = 4
End Enum

Public Enum LinePatternEnum
    Solid = 0
End Enum

''' <summary>
''' Plotmo prints with the value 3, the whole page.
''' </summary>
Public Enum PrintScaleEnum
    WholePage = 3
End Enum

''' <summary>
''' The chart: a header, a legend, one area with the X and Y axes, and one chart group that
''' holds the series that are drawn.
''' </summary>
Public Class C1Chart
    Inherits Control
    Implements System.ComponentModel.ISupportInitialize

    ''' <summary>
    ''' Where PrintChart writes the page.
    ''' </summary>
    Public Shared ReadOnly PrintFile As String = IO.Path.Combine(IO.Path.GetTempPath(), "PlotmoPrint.png")

    ' Plotmo changes series and axes without telling the chart, so it is redrawn four times a second.
    Private ReadOnly mTimer As New System.Windows.Forms.Timer With {.Interval = 250}
    ' Set while the chart is drawn for the printer or the clipboard, which always show the header.
    Private mbOutput As Boolean

    Public Property PropBag As String
    Public ReadOnly Property Header As New Title
    Public ReadOnly Property Legend As New Legend
    Public ReadOnly Property ChartGroups As New ChartGroups
    Public ReadOnly Property ChartArea As Area

    Public Sub New()
        ChartArea = New Area(Me)
        BackColor = Color.White
        DoubleBuffered = True
        AddHandler mTimer.Tick, Sub() Invalidate()
        mTimer.Start()
    End Sub

    Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
    End Sub

    Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
    End Sub

    Public Sub PrintChart(ByVal Scale As PrintScaleEnum)
        Using bmpPage As Bitmap = OutputImage()
            bmpPage.Save(PrintFile, Imaging.ImageFormat.Png)
        End Using
    End Sub

    ''' <summary>
    ''' With no file name the image goes to the clipboard, in whatever format the clipboard keeps.
    ''' </summary>
    Public Sub SaveImage(ByVal Format As Imaging.ImageFormat)
        Clipboard.SetImage(OutputImage())
    End Sub

    Public Sub ShowProperties()
        Using dlg As New Form
            dlg.Text = "Chart Properties"
            dlg.Size = New Size(400, 500)
            dlg.Controls.Add(New PropertyGrid With {.Dock = DockStyle.Fill, .SelectedObject = Me})
            dlg.ShowDialog(Me)
        End Using
    End Sub

    Private Function OutputImage() As Bitmap
        Dim bmpOut As New Bitmap(Math.Max(Width, 400), Math.Max(Height, 300))
        mbOutput = True
        DrawToBitmap(bmpOut, New Rectangle(0, 0, bmpOut.Width, bmpOut.Height))
        mbOutput = False
        Return bmpOut
    End Function

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then mTimer.Dispose()
        MyBase.Dispose(disposing)
    End Sub

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        MyBase.OnPaint(e)
        Dim g As Graphics = e.Graphics
        Dim rAll As New Rectangle(0, 0, Math.Max(Width, 400), Math.Max(Height, 300))
        g.FillRectangle(Brushes.White, rAll)
        Dim iTop As Integer = 8
        If (Header.Visible Or mbOutput) AndAlso Header.Text <> "" Then
            Dim sfCentre As New StringFormat With {.Alignment = StringAlignment.Center}
            g.DrawString(Header.Text, Font, Brushes.Black, New RectangleF(0, iTop, rAll.Width, 80), sfCentre)
            iTop += CInt(g.MeasureString(Header.Text, Font, rAll.Width).Height) + 4
        End If

        Dim cSeries As ChartDataSeriesCollection = ChartGroups(0).ChartData.SeriesList
        Dim iLegend As Integer = If(Legend.Visible, 170, 0)
        Dim rPlot As New Rectangle(70, iTop + 20, rAll.Width - 100 - iLegend, rAll.Height - iTop - 70)
        If rPlot.Width < 20 Or rPlot.Height < 20 Then Exit Sub

        If ChartGroups(0).ChartType = Chart2DTypeEnum.Radar Then
            DrawRadar(g, rPlot, cSeries)
        Else
            DrawXY(g, rPlot, cSeries)
        End If

        If Legend.Visible Then
            For i As Integer = 0 To cSeries.Count - 1
                Dim iY As Integer = rPlot.Top + 18 * i
                g.FillRectangle(New SolidBrush(cSeries(i).LineStyle.Color), rPlot.Right + 20, iY + 4, 16, 6)
                g.DrawString(cSeries(i).Label, Font, Brushes.Black, rPlot.Right + 40, iY)
            Next i
        End If
    End Sub

    ''' <summary>
    ''' X runs from the X axis' Min to its Max, right to left when Reversed; Y from bottom to top.
    ''' </summary>
    Private Sub DrawXY(ByVal g As Graphics, ByVal rPlot As Rectangle, ByVal cSeries As ChartDataSeriesCollection)
        Dim axX As Axis = ChartArea.Axes("X")
        Dim axY As Axis = ChartArea.Axes("Y")
        Dim fXmin As Double = axX.Min, fXmax As Double = axX.Max
        Dim fYmin As Double = axY.Min, fYmax As Double = axY.Max
        If fXmax <= fXmin Then fXmax = fXmin + 1
        If fYmax <= fYmin Then fYmax = fYmin + 1

        g.DrawRectangle(Pens.Black, rPlot)
        g.DrawString(Format(If(axX.Reversed, fXmax, fXmin), "0.###"), Font, Brushes.Black, rPlot.Left - 10, rPlot.Bottom + 4)
        g.DrawString(Format(If(axX.Reversed, fXmin, fXmax), "0.###"), Font, Brushes.Black, rPlot.Right - 30, rPlot.Bottom + 4)
        g.DrawString(axX.Text, Font, Brushes.Black, rPlot.Left + rPlot.Width \ 2 - 60, rPlot.Bottom + 22)
        g.DrawString(Format(fYmax, "0.###"), Font, Brushes.Black, 2, rPlot.Top)
        g.DrawString(Format(fYmin, "0.###"), Font, Brushes.Black, 2, rPlot.Bottom - 14)
        g.DrawString(axY.Text, Font, Brushes.Black, rPlot.Left, rPlot.Top - 18)

        g.SetClip(rPlot)
        For Each oSeries As ChartDataSeries In cSeries
            Dim pts(oSeries.PointData.Length - 1) As PointF
            For i As Integer = 0 To pts.Length - 1
                Dim fX As Double = (oSeries.X(i) - fXmin) / (fXmax - fXmin)
                If axX.Reversed Then fX = 1 - fX
                pts(i) = New PointF(CSng(rPlot.Left + fX * rPlot.Width), CSng(rPlot.Bottom - (oSeries.Y(i) - fYmin) / (fYmax - fYmin) * rPlot.Height))
            Next i
            If pts.Length > 1 Then g.DrawLines(New Pen(oSeries.LineStyle.Color, 2), pts)
        Next oSeries
        g.ResetClip()
    End Sub

    ''' <summary>
    ''' X is the angle in degrees, clockwise from the top; Y the radius from 0 to the Y axis' Max.
    ''' </summary>
    Private Sub DrawRadar(ByVal g As Graphics, ByVal rPlot As Rectangle, ByVal cSeries As ChartDataSeriesCollection)
        Dim fRmax As Double = ChartArea.Axes("Y").Max
        If fRmax <= 0 Then fRmax = 1
        Dim fR As Single = Math.Min(rPlot.Width, rPlot.Height) / 2.0F
        Dim fCx As Single = rPlot.Left + rPlot.Width / 2.0F, fCy As Single = rPlot.Top + rPlot.Height / 2.0F

        g.DrawEllipse(Pens.Gray, fCx - fR, fCy - fR, 2 * fR, 2 * fR)
        g.DrawLine(Pens.Gray, fCx, fCy - fR, fCx, fCy + fR)
        g.DrawLine(Pens.Gray, fCx - fR, fCy, fCx + fR, fCy)
        g.DrawString(Format(fRmax, "0.###"), Font, Brushes.Black, fCx + 2, fCy - fR)
        g.DrawString("0", Font, Brushes.Black, fCx + 2, fCy - fR - 14)

        For Each oSeries As ChartDataSeries In cSeries
            Dim pts(oSeries.PointData.Length - 1) As PointF
            For i As Integer = 0 To pts.Length - 1
                Dim fA As Double = oSeries.X(i) * Math.PI / 180
                Dim fD As Double = oSeries.Y(i) / fRmax * fR
                pts(i) = New PointF(CSng(fCx + fD * Math.Sin(fA)), CSng(fCy - fD * Math.Cos(fA)))
            Next i
            If pts.Length > 1 Then g.DrawLines(New Pen(oSeries.LineStyle.Color, 2), pts)
        Next oSeries
    End Sub

End Class

Public Class Title
    Public Property Text As String = ""
    Public Property Visible As Boolean = True
End Class

Public Class Legend
    Public Property Visible As Boolean
End Class

Public Class Area
    Public ReadOnly Property Axes As Axes

    Friend Sub New(ByVal oChart As C1Chart)
        Axes = New Axes(oChart)
    End Sub
End Class

''' <summary>
''' The axes by name, "X" and "Y".
''' </summary>
Public Class Axes
    Private ReadOnly mAxisX As Axis
    Private ReadOnly mAxisY As Axis

    Friend Sub New(ByVal oChart As C1Chart)
        mAxisX = New Axis(oChart, True)
        mAxisY = New Axis(oChart, False)
    End Sub

    Default Public ReadOnly Property Item(ByVal sName As String) As Axis
        Get
            If sName = "X" Then Return mAxisX
            Return mAxisY
        End Get
    End Property
End Class

''' <summary>
''' Setting Min or Max turns AutoMin or AutoMax off; while either is on, Min or Max reads the least
''' or greatest value of this axis' data over the series of group 0.
''' </summary>
Public Class Axis
    Private ReadOnly mChart As C1Chart
    Private ReadOnly mbX As Boolean
    Private mfMin As Double
    Private mfMax As Double

    Public Property Text As String = ""
    Public Property AutoMin As Boolean = True
    Public Property AutoMax As Boolean = True
    Public Property AutoMajor As Boolean = True
    Public Property AutoMinor As Boolean = True
    Public Property AutoOrigin As Boolean = True
    Public Property Origin As Double
    Public Property Reversed As Boolean
    Public Property Compass As CompassEnum
    Public ReadOnly Property GridMajor As New GridLines
    Public Property UnitMajor As Double
    Public Property UnitMinor As Double
    Public Property AnnoFormat As FormatEnum
    Public Property AnnoFormatString As String = ""

    Friend Sub New(ByVal oChart As C1Chart, ByVal bX As Boolean)
        mChart = oChart
        mbX = bX
    End Sub

    Public Property Min As Double
        Get
            If AutoMin Then Return DataLimit(False)
            Return mfMin
        End Get
        Set(ByVal value As Double)
            mfMin = value
            AutoMin = False
        End Set
    End Property

    Public Property Max As Double
        Get
            If AutoMax Then Return DataLimit(True)
            Return mfMax
        End Get
        Set(ByVal value As Double)
            mfMax = value
            AutoMax = False
        End Set
    End Property

    ''' <summary>
    ''' The greatest (bMax) or least value of this axis' data; 0 when there is none.
    ''' </summary>
    Private Function DataLimit(ByVal bMax As Boolean) As Double
        Dim fLimit As Double = If(bMax, Double.MinValue, Double.MaxValue)
        For Each oSeries As ChartDataSeries In mChart.ChartGroups(0).ChartData.SeriesList
            For i As Integer = 0 To oSeries.PointData.Length - 1
                Dim fVal As Double = If(mbX, oSeries.X(i), oSeries.Y(i))
                If bMax Then fLimit = Math.Max(fLimit, fVal) Else fLimit = Math.Min(fLimit, fVal)
            Next i
        Next oSeries
        If fLimit = Double.MinValue Or fLimit = Double.MaxValue Then Return 0
        Return fLimit
    End Function
End Class

Public Class GridLines
    Public Property Spacing As Double
    Public Property AutoSpace As Boolean = True
End Class

Public Class ChartGroups
    Private ReadOnly mGroups() As ChartGroup = {New ChartGroup}

    Default Public ReadOnly Property Item(ByVal i As Integer) As ChartGroup
        Get
            Return mGroups(i)
        End Get
    End Property
End Class

Public Class ChartGroup
    Public Property ChartType As Chart2DTypeEnum
    Public ReadOnly Property ChartData As New ChartData
End Class

''' <summary>
''' ChartData(i) is series i of SeriesList.
''' </summary>
Public Class ChartData
    Public ReadOnly Property SeriesList As New ChartDataSeriesCollection

    Default Public ReadOnly Property Item(ByVal i As Integer) As ChartDataSeries
        Get
            Return SeriesList(i)
        End Get
    End Property
End Class

Public Class ChartDataSeriesCollection
    Inherits ObjectModel.Collection(Of ChartDataSeries)

    Public Sub RemoveAll()
        Clear()
    End Sub

    Public Function AddNewSeries() As ChartDataSeries
        Dim oSeries As New ChartDataSeries
        Add(oSeries)
        Return oSeries
    End Function
End Class

''' <summary>
''' X and Y hold PointData.Length values each; setting the length keeps the values below it.
''' </summary>
Public Class ChartDataSeries
    Public Property Label As String = ""
    Public ReadOnly Property PointData As New PointData
    Public ReadOnly Property SymbolStyle As New SymbolStyle
    Public ReadOnly Property LineStyle As New LineStyle

    Public Property X(ByVal i As Integer) As Double
        Get
            Return PointData.mfX(i)
        End Get
        Set(ByVal value As Double)
            PointData.mfX(i) = value
        End Set
    End Property

    Public Property Y(ByVal i As Integer) As Double
        Get
            Return PointData.mfY(i)
        End Get
        Set(ByVal value As Double)
            PointData.mfY(i) = value
        End Set
    End Property
End Class

Public Class PointData
    Friend mfX() As Double = {}
    Friend mfY() As Double = {}

    Public Property Length As Integer
        Get
            Return mfX.Length
        End Get
        Set(ByVal value As Integer)
            ReDim Preserve mfX(value - 1)
            ReDim Preserve mfY(value - 1)
        End Set
    End Property
End Class

Public Class SymbolStyle
    Public Property Shape As SymbolShapeEnum
    Public Property Color As Color = Color.Black
End Class

Public Class LineStyle
    Public Property Color As Color = Color.Black
    Public Property Pattern As LinePatternEnum
End Class
