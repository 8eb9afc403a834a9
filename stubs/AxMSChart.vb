' スタブ: ActiveX のグラフコントロール（AxMSChart20Lib.AxMSChart と MSChart20Lib の列挙型）の代わり。
' ActiveX はここ（Mono）では使えないため、Form1 が呼ぶメンバーだけを持つ普通の Control。
' 渡された ChartData（0 列目が行ラベル、1..n 列目が系列の値）を折れ線で描くだけで、
' 集計はしない（それは Form1.myDrawGraph の仕事）。
Imports System.ComponentModel

Namespace MSChart20Lib

    Public Enum VtFillStyle
        VtFillStyleBrush = 1
    End Enum

    Public Enum VtFrameStyle
        VtFrameStyleThickInner = 1
    End Enum

    Public Enum VtShadowStyle
        VtShadowStyleNull = 0
    End Enum

    Public Enum VtBrushStyle
        VtBrushStyleSolid = 1
    End Enum

    Public Enum VtChAxisId
        VtChAxisIdX = 0
        VtChAxisIdY = 1
    End Enum

    Public Enum VtOrientation
        VtOrientationVertical = 1
    End Enum

    Public Enum VtVerticalAlignment
        VtVerticalAlignmentTop = 0
    End Enum

    Public Enum VtChChartType
        VtChChartType2dLine = 3
    End Enum

    Public Class VtColor
        Public Automatic As Boolean = True
        Public Color As Color = Color.Black
        Public Sub [Set](ByVal r As Integer, ByVal g As Integer, ByVal b As Integer)
            Color = Color.FromArgb(r, g, b)
        End Sub
    End Class

    Public Class VtBrush
        Public Style As VtBrushStyle
        Public ReadOnly FillColor As New VtColor
    End Class

    Public Class VtFill
        Public Style As VtFillStyle
        Public ReadOnly Brush As New VtBrush
    End Class

    Public Class VtFrame
        Public Style As VtFrameStyle
    End Class

    Public Class VtShadow
        Public Style As VtShadowStyle
    End Class

    Public Class Backdrop
        Public ReadOnly Fill As New VtFill
        Public ReadOnly Frame As New VtFrame
        Public ReadOnly Shadow As New VtShadow
    End Class

    Public Class Wall
        Public ReadOnly Brush As New VtBrush
    End Class

    Public Class VtFont
        Public Size As Single = 9
    End Class

    Public Class TextLayout
        Public Orientation As VtOrientation
        Public VertAlignment As VtVerticalAlignment
    End Class

    Public Class TextItem
        Public ReadOnly VtFont As New VtFont
        Public ReadOnly TextLayout As New TextLayout
    End Class

    Public Class Labels
        Private ReadOnly first As New TextItem
        Public Function Item(ByVal index As Integer) As TextItem
            Return first
        End Function
    End Class

    Public Class Axis
        Public ReadOnly AxisTitle As New TextItem
        Public ReadOnly Labels As New Labels
    End Class

    Public Class DataPoint
        Public ReadOnly Brush As New VtBrush
    End Class

    Public Class DataPoints
        ' -1 は系列の全点を指す。ここでは全点が同じ書式を持つ。
        Private ReadOnly all As New DataPoint
        ''' <summary>
        ''' Any index, not only -1, returns this one shared DataPoint, so formatting a single point
        ''' recolours the whole series. The real control applies a non-negative index to that point
        ''' only.
        ''' </summary>
        Public Function Item(ByVal index As Integer) As DataPoint
            Return all
        End Function
    End Class

    Public Class Series
        Public ShowLine As Boolean = True
        Public ReadOnly DataPoints As New DataPoints
    End Class

    Public Class Plot
        Public ReadOnly Backdrop As New Backdrop
        Public ReadOnly Wall As New Wall
        Private ReadOnly axes As New Dictionary(Of VtChAxisId, Axis)
        Private ReadOnly seriesList As New Dictionary(Of Integer, Series)

        Public Function Axis(ByVal id As VtChAxisId) As Axis
            If Not axes.ContainsKey(id) Then axes(id) = New Axis
            Return axes(id)
        End Function

        ' 系列は 1 から数える。
        Public Function SeriesCollection(ByVal index As Integer) As Series
            If Not seriesList.ContainsKey(index) Then seriesList(index) = New Series
            Return seriesList(index)
        End Function
    End Class

    Public Class Title
        Public ReadOnly VtFont As New VtFont
    End Class

End Namespace

Namespace AxMSChart20Lib

    Public Class AxMSChart
        Inherits Control
        Implements ISupportInitialize

        Public ContainingControl As ContainerControl
        Public DataSource As Object
        Public OcxState As AxHost.State
        ''' <summary>
        ''' chartType is stored but never read; OnPaint always draws lines, whereas the real control
        ''' draws whichever chart type is set here.
        ''' </summary>
        Public chartType As MSChart20Lib.VtChChartType
        Public ReadOnly Title As New MSChart20Lib.Title
        Public ReadOnly Plot As New MSChart20Lib.Plot

        Private data As Object(,)
        Private rows As Integer
        Private columns As Integer

        Public Property ChartData() As Object
            Get
                Return data
            End Get
            Set(ByVal value As Object)
                data = value
                rows = data.GetLength(0)
                columns = data.GetLength(1) - 1
                Invalidate()
            End Set
        End Property

        Public Property RowCount() As Integer
            Get
                Return rows
            End Get
            Set(ByVal value As Integer)
                rows = value
                Invalidate()
            End Set
        End Property

        Public Property ColumnCount() As Integer
            Get
                Return columns
            End Get
            Set(ByVal value As Integer)
                columns = value
                Invalidate()
            End Set
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            Dim g As Graphics = e.Graphics
            Dim back As Color = Color.White
            If Plot.Backdrop.Fill.Style = MSChart20Lib.VtFillStyle.VtFillStyleBrush Then back = Plot.Backdrop.Fill.Brush.FillColor.Color
            g.Clear(back)
            If data Is Nothing OrElse rows < 1 Then Return

            ' 表示する系列の値の範囲で Y 軸を決める（0 は必ず含める）。
            Dim r, c As Integer
            Dim maxV As Double = 0, minV As Double = 0
            For c = 1 To columns
                If Not Plot.SeriesCollection(c).ShowLine Then Continue For
                For r = 0 To rows - 1
                    maxV = Math.Max(maxV, CDbl(data(r, c)))
                    minV = Math.Min(minV, CDbl(data(r, c)))
                Next
            Next
            If maxV = minV Then maxV = minV + 1

            Dim area As New Rectangle(60, 10, Math.Max(Width - 80, 1), Math.Max(Height - 90, 1))
            Using f As New Font(FontFamily.GenericSansSerif, Plot.Axis(MSChart20Lib.VtChAxisId.VtChAxisIdX).Labels.Item(1).VtFont.Size)
                g.DrawRectangle(Pens.Gray, area)
                g.DrawString(maxV.ToString("#,##0.##"), f, Brushes.Black, 2, area.Top)
                g.DrawString(minV.ToString("#,##0.##"), f, Brushes.Black, 2, area.Bottom - f.Height)

                Dim stepX As Single = CSng(area.Width / Math.Max(rows, 1))
                Dim pts(rows - 1) As PointF
                For r = 0 To rows - 1
                    pts(r).X = area.Left + stepX * (r + 0.5F)
                    ' 行ラベルは縦書き（90 度回して描く）
                    Dim state = g.Save()
                    g.TranslateTransform(pts(r).X + f.Height / 2, area.Bottom + 2)
                    g.RotateTransform(90)
                    g.DrawString(CStr(data(r, 0)), f, Brushes.Black, 0, 0)
                    g.Restore(state)
                Next
                For c = 1 To columns
                    Dim s As MSChart20Lib.Series = Plot.SeriesCollection(c)
                    If Not s.ShowLine Then Continue For
                    For r = 0 To rows - 1
                        pts(r).Y = CSng(area.Bottom - (CDbl(data(r, c)) - minV) / (maxV - minV) * area.Height)
                    Next
                    Using p As New Pen(s.DataPoints.Item(-1).Brush.FillColor.Color, 2)
                        If rows = 1 Then
                            g.DrawEllipse(p, pts(0).X - 2, pts(0).Y - 2, 4, 4)
                        Else
                            g.DrawLines(p, pts)
                        End If
                    End Using
                Next
            End Using
        End Sub

    End Class

End Namespace
