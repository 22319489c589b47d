' Draws an XY chart into a bitmap that serves as the control's background image, with axes, grid,
' tick values, captions, any number of keyed point series and fitted polynomial trend lines.
' ChangeGraphics sizes the bitmap and its Graphics G from the client area and margins, and
' DrawBound paints the empty frame into it. Each later drawing step writes into G and then
' invalidates, so the background repaints. Points live in the nested clSeries table, and adding
' one raises AddedPoint, which is marshalled to the UI thread with Invoke to draw its marker.
' Trends feed the points to clPolyTrends, which solves the least-squares normal equations by
' recursive row elimination; the sampled curve becomes its own series keyed "Trend" plus the
' source key.
Imports System.Collections

Public Class cGraph

    ''' <summary>
    ''' The series table is created here and every AddSeries, AddChart and resize redraw reads it.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        Me.DoubleBuffered = True
        ' UserPaint with AllPaintingInWmPaint and double buffering paint the background and the
        ' control in one buffered pass, so invalidating the chart bitmap does not flicker.
        Me.SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.DoubleBuffer Or ControlStyles.OptimizedDoubleBuffer, True)
        Me.UpdateStyles()
        mSeries = New clSeries
    End Sub

#Region "Серилизуемые параметры"
    ''' <summary>
    ''' These setters only store values and redraw nothing; margins take effect at the next
    ''' ChangeGraphics, the rest at the next DrawBound or series drawing, so resize the control or
    ''' call ChangeGraphics and DrawBound to see a change.
    ''' </summary>
    <System.ComponentModel.Category("My Property")> Public Property PointSize() As Single
        Get
            Return mPointSize
        End Get
        Set(ByVal value As Single)
            mPointSize = value
        End Set
    End Property
    ''' <summary>
    ''' Full length in pixels of a tick mark: half is drawn on each side of the axis, and tick
    ''' values start at that half-length from the axis.
    ''' </summary>
    <System.ComponentModel.Category("My Property")> Public Property PointHight() As Single
        Get
            Return mPointHight
        End Get
        Set(ByVal Value As Single)
            mPointHight = Value
        End Set
    End Property
    ''' <summary>
    ''' The four margins, in pixels between the client edge and the plot area, from which
    ''' ChangeGraphics derives gW, gH, X0 and Y0.
    ''' </summary>
    <System.ComponentModel.Category("My Property")> Public Property AxisLeft() As Single
        Get
            Return mLeft
        End Get
        Set(ByVal Value As Single)
            mLeft = Value
        End Set
    End Property
    <System.ComponentModel.Category("My Property")> Public Property AxisRight() As Single
        Get
            Return mRight
        End Get
        Set(ByVal Value As Single)
            mRight = Value
        End Set
    End Property
    <System.ComponentModel.Category("My Property")> Public Property AxisTop() As Single
        Get
            Return mTop
        End Get
        Set(ByVal Value As Single)
            mTop = Value
        End Set
    End Property

    <System.ComponentModel.Category("My Property")> Public Property AxisBot() As Single
        Get
            Return mBottom
        End Get
        Set(ByVal Value As Single)
            mBottom = Value
        End Set
    End Property

    ''' <summary>
    ''' Data range of the X axis; Xmax equal to Xmin makes GetXscreen divide by zero, which gives
    ''' infinite or NaN pixel positions rather than an exception.
    ''' </summary>
    <System.ComponentModel.Category("My Property")> Public Property Xmin() As Single
        Get
            Return mXmin
        End Get
        Set(ByVal Value As Single)
            mXmin = Value
        End Set
    End Property

    <System.ComponentModel.Category("My Property")> Public Property Xmax() As Single
        Get
            Return mXmax
        End Get
        Set(ByVal Value As Single)
            mXmax = Value
        End Set
    End Property

    ''' <summary>
    ''' Data range of the Y axis, under the same rule as Xmin and Xmax through GetYscreen.
    ''' </summary>
    <System.ComponentModel.Category("My Property")> Public Property Ymin() As Single
        Get
            Return mYmin
        End Get
        Set(ByVal Value As Single)
            mYmin = Value
        End Set
    End Property

    <System.ComponentModel.Category("My Property")> Public Property Ymax() As Single
        Get
            Return mYmax
        End Get
        Set(ByVal Value As Single)
            mYmax = Value
        End Set
    End Property

    ''' <summary>
    ''' Spacing between Y ticks, grid lines and values in data units; it must be positive for any
    ''' tick to be drawn, and zero never ends the drawing loops.
    ''' </summary>
    <System.ComponentModel.Category("My Property")> Public Property StepY() As Single
        Get
            Return mStepY
        End Get
        Set(ByVal Value As Single)
            mStepY = Value
        End Set
    End Property

    <System.ComponentModel.Category("My Property")> Public Property StepX() As Single
        Get
            Return mStepX
        End Get
        Set(ByVal Value As Single)
            mStepX = Value
        End Set
    End Property

    ''' <summary>
    ''' Font for the two axis captions; its Height also sizes the X caption box and the horizontal
    ''' offset of the Y caption.
    ''' </summary>
    <System.ComponentModel.Category("My Property")> Public Property FontAxis() As Drawing.Font
        Get
            Return mFontAxis
        End Get
        Set(ByVal Value As Drawing.Font)
            mFontAxis = Value
        End Set
    End Property

    ''' <summary>
    ''' Font for tick values; DrawTextX places the X caption one line of this font below the ticks.
    ''' </summary>
    <System.ComponentModel.Category("My Property")> Public Property FontPoint() As Drawing.Font
        Get
            Return mFontPoint
        End Get
        Set(ByVal Value As Drawing.Font)
            mFontPoint = Value
        End Set
    End Property

    <System.ComponentModel.Category("My Property")> Public Property FontTitle() As Drawing.Font
        Get
            Return mFontTitle
        End Get
        Set(ByVal Value As Drawing.Font)
            mFontTitle = Value
        End Set
    End Property

    <System.ComponentModel.Category("My Property")> Public Property TextAxisX() As String
        Get
            Return mTextAxisX
        End Get
        Set(ByVal Value As String)
            mTextAxisX = Value
        End Set
    End Property

    <System.ComponentModel.Category("My Property")> Public Property TextAxisY() As String
        Get
            Return mTextAxisY
        End Get
        Set(ByVal Value As String)
            mTextAxisY = Value
        End Set
    End Property

    <System.ComponentModel.Category("My Property")> Public Property TitleText() As String
        Get
            Return mTitleText
        End Get
        Set(ByVal Value As String)
            mTitleText = Value
        End Set
    End Property
    ''' <summary>
    ''' Pixels by which the title box is moved down from the top edge of the control.
    ''' </summary>
    <System.ComponentModel.Category("My Property")> Public Property TextTitleOffset() As Single
        Get
            Return mTextTitleOffset
        End Get
        Set(ByVal Value As Single)
            mTextTitleOffset = Value
        End Set
    End Property
    ''' <summary>
    ''' Extra gap in pixels between the X tick values and the X caption.
    ''' </summary>
    <System.ComponentModel.Category("My Property")> Public Property TextAxisXoffset() As Single
        Get
            Return mTextAxisXoffset
        End Get
        Set(ByVal Value As Single)
            mTextAxisXoffset = Value
        End Set
    End Property

    ''' <summary>
    ''' Extra gap in pixels pushing the Y caption further left of the widest Y tick value.
    ''' </summary>
    <System.ComponentModel.Category("My Property")> Public Property TextAxisYoffset() As Single
        Get
            Return mTextAxisYoffset
        End Get
        Set(ByVal Value As Single)
            mTextAxisYoffset = Value
        End Set
    End Property

#End Region

#Region " Переменные "
    ''' <summary>
    ''' Graphics over bmp, recreated by ChangeGraphics; every drawing method resets its transform
    ''' first, because DrawTextY leaves it translated and rotated.
    ''' </summary>
    Private G As Graphics
    'размер графического окна
    Private W, H As Single
    'начало осей координат
    Private X0, Y0 As Single
    'размер зоны графика
    Private gW, gH As Single

    Private mPointSize As Single = 4 'размер точки
    Private mPointHight As Single = 4 'высота точек на осях
    Private mLeft As Single = 20
    Private mRight As Single = 20
    Private mTop As Single = 20
    Private mBottom As Single = 20
    Private mXmin As Single = 0
    Private mXmax As Single = 100
    Private mYmin As Single = 0
    Private mYmax As Single = 100
    Private mStepY As Single = 10
    Private mStepX As Single = 10
    ''' <summary>
    ''' Taken from the control's Font once when the field is initialised, so later changes to Font
    ''' do not reach the three chart fonts.
    ''' </summary>
    Private mFontAxis As Font = Me.Font
    Private mFontPoint As Font = Me.Font
    Private mFontTitle As Font = Me.Font
    Private mTextAxisX As String = ("Ось X")
    Private mTextAxisY As String = ("Ось Y")
    Private mTitleText As String = ("График")
    Private mTextTitleOffset As Single = 0 'смещение заголовока над осью
    Private mTextAxisXoffset As Single = 0 'смещение подписи оси
    Private mTextAxisYoffset As Single = 0 'смещение подписи оси
    ''' <summary>
    ''' Backing picture shown as BackgroundImage; replaced, with the old one disposed, each time
    ''' ChangeGraphics builds a new one.
    ''' </summary>
    Private bmp As Bitmap
    ''' <summary>
    ''' Width of the widest Y tick value from the last DrawBound; DrawTextY uses it to keep the
    ''' caption clear of the values, and it stays 0 until the first DrawBound.
    ''' </summary>
    Private mMaxWightTextY As Single = 0

    ''' <summary>
    ''' Declared WithEvents so that mSeries_AddedPoint receives AddedPoint whenever a point is added
    ''' with its event flag set.
    ''' </summary>
    Private WithEvents mSeries As clSeries
#End Region

#Region " Расчитываешь координаты "
    ''' <summary>
    ''' Must succeed before any drawing, since G is Nothing until then. Worked: a 441 by 341 client
    ''' with the default 20 px margins gives W 440, H 340, gW 400, gH 300, X0 20 and Y0 320.
    ''' </summary>
    Public Sub ChangeGraphics() 'первоначально надо вызывать при создании контрола

        ' Any exception, such as a zero-width Bitmap when the client is one pixel wide, is only
        ' printed to the debug output; if the Bitmap cannot be built, G and bmp keep their
        ' previous objects.
        Try
            'размер графического окна
            W = Me.ClientRectangle.Width() - 1
            H = Me.ClientRectangle.Height() - 1

            'размер зоны графика 
            gW = W - mLeft - mRight
            gH = H - mTop - mBottom

            'начало осей координат
            X0 = mLeft
            Y0 = H - mBottom

            'отрисовка графического объекта
            If W <> -1 And H <> -1 Then 'Особо после OnSize обнаружил
                ' The new bitmap and Graphics are attached before the old ones are disposed, so
                ' BackgroundImage never refers to a disposed bitmap.
                Dim oldG As Graphics = G, oldBmp As Bitmap = bmp
                bmp = New Drawing.Bitmap(CInt(W), CInt(H))
                G = Graphics.FromImage(bmp)
                ' Everything drawn into G reaches the screen when base background painting draws
                ' BackgroundImage after an Invalidate.
                Me.BackgroundImage = bmp
                If oldG IsNot Nothing Then oldG.Dispose()
                If oldBmp IsNot Nothing Then oldBmp.Dispose()
            End If
        Catch ex As Exception
            Debug.Print(ex.Message)
        End Try

    End Sub
#End Region

#Region " Отрисовка объектов "
    ''' <summary>
    ''' Paints the whole empty frame into g. Order matters: grid lines come before ticks so ticks
    ''' lie on top, and DrawPointAxisY must run before DrawTextY, which reads the width it returns.
    ''' OnCreateControl, OnResize and ClearSeries call it with G.
    ''' </summary>
    Public Sub DrawBound(ByVal g As Graphics) 'рисуем рамку
        Using p As New Pen(Color.Black, 2)
            ' Left axis from the top margin down to Y0, then the bottom axis from X0 across to the
            ' right margin, both 2 px wide.
            g.DrawLine(p, mLeft, mTop, mLeft, H - mBottom)
            g.DrawLine(p, mLeft, H - mBottom, W - mRight, H - mBottom)
        End Using

        'линии на осях
        DrawGridX(g)
        DrawGridY(g)

        'метки на оси
        DrawPointX(g)
        DrawPointY(g)

        DrawPointAxisX(g)
        mMaxWightTextY = DrawPointAxisY(g)
        'подписи
        DrawTextX(g)
        DrawTextY(g)
        DrawTitle(g)

    End Sub
    Private Sub DrawPointX(ByVal g As Graphics)
        g.ResetTransform()
        ' Ticks start one step past mXmin, so none is drawn at the origin. mStepX must be
        ' positive, since a zero step never ends the loop. Worked: with gW of 400 over 0 to 100,
        ' the tick for 10 lands 40 px right of X0.
        For i As Single = mXmin + mStepX To mXmax Step mStepX
            g.DrawLine(Pens.Black, X0 + GetXscreen(i), Y0 + mPointHight / 2, X0 + GetXscreen(i), Y0 - mPointHight / 2)
        Next
    End Sub
    ''' <summary>
    ''' Same stepping as DrawPointX but on Y, as horizontal strokes centred on the Y axis. Worked:
    ''' with gH 300 over 0 to 100 and Y0 320, the tick for 50 is 150 px above Y0, at row 170.
    ''' </summary>
    Private Sub DrawPointY(ByVal g As Graphics)
        g.ResetTransform()
        For i As Single = mYmin + mStepY To mYmax Step mStepY
            g.DrawLine(Pens.Black, X0 + mPointHight / 2, Y0 - GetYscreen(i), X0 - mPointHight / 2, Y0 - GetYscreen(i))
        Next
    End Sub
    ''' <summary>
    ''' Vertical grid lines run the full plot height, from Y0 up to Y0 - gH, which is the top
    ''' margin.
    ''' </summary>
    Private Sub DrawGridX(ByVal g As Graphics)
        g.ResetTransform()
        For i As Single = mXmin + mStepX To mXmax Step mStepX
            g.DrawLine(Pens.LightGray, X0 + GetXscreen(i), Y0, X0 + GetXscreen(i), Y0 - gH)
        Next
    End Sub
    ''' <summary>
    ''' Horizontal grid lines run from the Y axis across the whole plot width.
    ''' </summary>
    Private Sub DrawGridY(ByVal g As Graphics)
        g.ResetTransform()
        For i As Single = mYmin + mStepY To mYmax Step mStepY
            g.DrawLine(Pens.LightGray, X0, Y0 - GetYscreen(i), X0 + gW, Y0 - GetYscreen(i))
        Next
    End Sub
    ''' <summary>
    ''' Values are centred under their ticks, with their top edge at the lower end of the tick mark.
    ''' </summary>
    Private Sub DrawPointAxisX(ByVal g As Graphics)
        g.ResetTransform()

        Dim drs As New Drawing.StringFormat
        drs.LineAlignment = Drawing.StringAlignment.Near
        drs.Alignment = Drawing.StringAlignment.Center
        For i As Single = mXmin + mStepX To mXmax Step mStepX
            g.DrawString(i.ToString(), mFontPoint, Drawing.Brushes.Black, X0 + GetXscreen(i), Y0 + mPointHight / 2, drs)

        Next

    End Sub
    ''' <summary>
    ''' Writes the Y tick values right-aligned just left of the tick marks and vertically centred on
    ''' them, measuring each in the same font; returns the widest in pixels, or 0 when no tick falls
    ''' in the range.
    ''' </summary>
    Private Function DrawPointAxisY(ByVal g As Graphics) As Single 'Возвращает максимальную ширину подписи по оси
        Dim tw As Single
        Dim maxTW As Single = 0
        g.ResetTransform()

        Dim drs As New Drawing.StringFormat
        drs.LineAlignment = Drawing.StringAlignment.Center
        drs.Alignment = Drawing.StringAlignment.Far
        For i As Single = mYmin + mStepY To mYmax Step mStepY
            g.DrawString(i.ToString(), mFontPoint, Drawing.Brushes.Black, X0 - mPointHight / 2, Y0 - GetYscreen(i), drs)
            tw = g.MeasureString(i.ToString(), mFontPoint).Width
            If tw > maxTW Then maxTW = tw
        Next
        Return maxTW
    End Function
    ''' <summary>
    ''' The caption box spans the plot width and starts below the tick marks, one FontPoint line
    ''' lower to clear the values, plus mTextAxisXoffset; the text is centred in it.
    ''' </summary>
    Private Sub DrawTextX(ByVal g As Graphics)
        g.ResetTransform()
        Dim r As New Rectangle(CInt(X0), CInt(Y0 + mPointHight / 2 + mFontPoint.Height + mTextAxisXoffset), CInt(gW), mFontAxis.Height)

        Dim drs As New Drawing.StringFormat
        drs.LineAlignment = Drawing.StringAlignment.Center
        drs.Alignment = Drawing.StringAlignment.Center
        g.DrawString(TextAxisX, mFontAxis, Drawing.Brushes.Black, r, drs)

    End Sub
    ''' <summary>
    ''' The caption is drawn at a translated and rotated origin, centred on half the plot height
    ''' just left of the widest tick value; DirectionVertical alone runs the text top to bottom, and
    ''' the 180 degree turn makes it read bottom to top.
    ''' </summary>
    Private Sub DrawTextY(ByVal g As Graphics)
        g.ResetTransform()
        Dim r As New Rectangle(CInt(X0 - mFontAxis.Height), CInt(mTop), mFontAxis.Height, CInt(gH))

        Dim drs As New Drawing.StringFormat
        drs.LineAlignment = Drawing.StringAlignment.Center
        drs.Alignment = Drawing.StringAlignment.Center
        drs.FormatFlags = Drawing.StringFormatFlags.DirectionVertical

        ' Worked: with mLeft 60, a widest value of 18 px, no offset and a 12 px caption font, the
        ' caption centre lands at x 60 - 18 - 0 - 6 = 36 and y mTop + gH / 2.
        g.TranslateTransform(X0 - mMaxWightTextY - mTextAxisYoffset - mFontAxis.Height / 2, mTop + gH / 2)
        g.RotateTransform(180)
        g.DrawString(TextAxisY, mFontAxis, Drawing.Brushes.Black, 0, 0, drs)

    End Sub
    ''' <summary>
    ''' The title box is the top margin above the plot, from 1 + mTextTitleOffset down mTop - 2 px
    ''' and as wide as the plot; the title is centred in it and clipped to it.
    ''' </summary>
    Private Sub DrawTitle(ByVal g As Graphics)
        g.ResetTransform()
        Dim r As New Rectangle(CInt(X0), CInt(1 + mTextTitleOffset), CInt(gW), CInt(mTop - 2))

        Dim drs As New Drawing.StringFormat
        drs.LineAlignment = Drawing.StringAlignment.Center
        drs.Alignment = Drawing.StringAlignment.Center
        ' Unicode format control characters in the title are shown with visible glyphs instead of
        ' acting invisibly.
        drs.FormatFlags = Drawing.StringFormatFlags.DisplayFormatControl
        g.DrawString(mTitleText, mFontTitle, Drawing.Brushes.Black, r, drs)

    End Sub
#End Region

#Region " Работа с таблицей Hashtable "
    ''' <summary>
    ''' Adds an empty series under Key; a key already present keeps its points and settings, and
    ''' nothing is drawn until points or AddChart arrive.
    ''' </summary>
    Public Sub AddSeries(ByVal Key As String, ByVal color As Color, ByVal Visible As Boolean, ByVal PsectsVisible As Boolean)
        mSeries.AddChart(Key, color, Visible, PsectsVisible)
    End Sub

    ''' <summary>
    ''' Coefficient overload: replaces any series with the same key, dropping its points; DrawTrend
    ''' uses it for trend series.
    ''' </summary>
    Public Sub AddSeries(ByVal Key As String, ByVal color As Color, ByVal Koef() As Double, ByVal Visible As Boolean, ByVal PsectsVisible As Boolean)
        mSeries.AddChart(Key, color, Koef, Visible, PsectsVisible)
    End Sub
    ''' <summary>
    ''' Appends one point and raises AddedPoint, so its marker is drawn at once whatever
    ''' PsectsVisible holds; the joining line is drawn only by AddChart or a resize.
    ''' </summary>
    Public Sub AddSeriesPoint(ByVal Key As String, ByVal X As Single, ByVal Y As Single)
        mSeries.AddPoint(Key, X, Y, True)
    End Sub

#End Region

#Region " Рисование на графике "
    ''' <summary>
    ''' Marks a point with a filled square of side 2 * (PointSize + 1) centred on its screen
    ''' position: with PointSize 4, a point at screen (60, 170) covers 55 to 65 both across and
    ''' down.
    ''' </summary>
    Private Sub DrawPsect(ByVal g As Graphics, ByVal X As Single, ByVal Y As Single, ByVal color As Color)
        g.ResetTransform()
        Dim r, ri As Rectangle
        Dim x_screen, y_screen As Single

        ConvertCoords(X, Y, x_screen, y_screen)

        ' Shifting left by one doubles PointSize + 1; CLng rounds a fractional size before the
        ' shift.
        r = New Rectangle(CInt(x_screen - PointSize - 1), CInt(y_screen - PointSize - 1), CInt(CLng(PointSize + 1) << 1), CInt(CLng(PointSize + 1) << 1))
        Using b As New SolidBrush(color), p As New Pen(color, 1)
            g.FillRectangle(b, r)

            g.DrawRectangle(p, r)
        End Using

        'Invalidate
        ri = New Rectangle(CInt(x_screen - PointSize - 1), CInt(y_screen - PointSize - 1), CInt(CLng(1 + (PointSize + 1)) << 1), CInt(CLng(1 + (PointSize + 1)) << 1))
        ' DrawRectangle with a 1 px pen reaches one pixel past the fill on the right and bottom,
        ' so the repainted area is sized from PointSize + 2, 12 px for PointSize 4.
        Invalidate(ri)
    End Sub
    ''' <summary>
    ''' Needs at least two points. Fits a polynomial of the given degree to all stored points,
    ''' samples it over their X span into a new series and has AddChart draw that series; only
    ''' degrees 1 to 6 have a formula below.
    ''' </summary>
    Private Sub DrawTrend(ByVal series As clSeries.ChartProperty, ByVal exponent As Integer)
        G.ResetTransform()
        If series.idx > 1 Then
            Dim i As Integer
            Dim PolyTrends As clPolyTrends = New clPolyTrends
            ' Columns 0 to the upper bound are exactly the idx stored points, because AddPoint
            ' keeps the upper bound at idx - 1.
            For i = 0 To series.Series.GetUpperBound(1)
                PolyTrends.Add(series.Series(0, i), series.Series(1, i))
            Next

            ' The samples are bounded by the smallest and largest X, so the curve covers only the
            ' span of the data.
            Dim minX, maxX As Double
            Dim Koefs() As Double = PolyTrends.Execute(exponent)
            minX = series.Series(0, 0)
            maxX = series.Series(0, 0)
            For j As Integer = 1 To series.Series.GetUpperBound(1)
                If series.Series(0, j) < minX Then
                    minX = series.Series(0, j)
                End If
                If series.Series(0, j) > maxX Then
                    maxX = series.Series(0, j)
                End If
            Next
            ' The trend is a series of its own, keyed "Trend" plus the source key. AddChart with
            ' coefficients replaces a trend already present, so a repeated trend starts afresh.
            AddSeries("Trend" & series.Key, Color.Black, Koefs, True, False)
            ' When all points share one X there is no span; the trend series is still created but
            ' stays empty and is not drawn.
            If maxX > minX Then
                Dim Yi As Double
                ' The step is a fiftieth of the span, about 51 samples: X from 0 to 100 steps by
                ' 2. Double accumulation decides whether maxX itself is reached.
                For Xi As Double = minX To maxX Step (maxX - minX) / 50
                    ' Koefs(k) multiplies X to the power k, the order in which both clTrends, as
                    ' intercept then slope, and clPolyTrends return them.
                    Select Case exponent
                        Case Is = 1 'y=a*x+b
                            Yi = Koefs(1) * Xi + Koefs(0)
                        Case Is = 2
                            Yi = Koefs(2) * Math.Pow(Xi, 2) + Koefs(1) * Xi + Koefs(0)
                        Case Is = 3 'специальная
                            Yi = Koefs(3) * Math.Pow(Xi, 3) + Koefs(2) * Math.Pow(Xi, 2) + Koefs(1) * Xi + Koefs(0)
                        Case Is = 4 'специальная
                            Yi = Koefs(4) * Math.Pow(Xi, 4) + Koefs(3) * Math.Pow(Xi, 3) + Koefs(2) * Math.Pow(Xi, 2) + Koefs(1) * Xi + Koefs(0)
                        Case Is = 5 'специальная
                            Yi = Koefs(5) * Math.Pow(Xi, 5) + Koefs(4) * Math.Pow(Xi, 4) + Koefs(3) * Math.Pow(Xi, 3) + Koefs(2) * Math.Pow(Xi, 2) + Koefs(1) * Xi + Koefs(0)
                        Case Is = 6 'специальная
                            Yi = Koefs(6) * Math.Pow(Xi, 6) + Koefs(5) * Math.Pow(Xi, 5) + Koefs(4) * Math.Pow(Xi, 4) + Koefs(3) * Math.Pow(Xi, 3) + Koefs(2) * Math.Pow(Xi, 2) + Koefs(1) * Xi + Koefs(0)

                    End Select
                    ' WithEvent False, so the samples get no markers.
                    mSeries.AddPoint("Trend" & series.Key, CSng(Xi), CSng(Yi), False)
                Next
                ' UIAddTrend already runs on the UI thread, where Invoke calls UIAddChart directly
                ' and returns when it is done.
                AddChart("Trend" & series.Key)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Draws the polyline in the series colour into G and invalidates the whole control so the
    ''' changed bitmap repaints.
    ''' </summary>
    Private Sub DrawCurve(ByVal series As clSeries.ChartProperty)
        G.ResetTransform()
        ' Joins the first idx columns only: while idx is 0 the single column is a placeholder, and
        ' one point makes no line.
        If series.idx > 1 Then
            Dim Points(series.idx - 1) As PointF
            For i As Integer = 0 To series.idx - 1
                ConvertCoords(series.Series(0, i), series.Series(1, i), Points(i).X, Points(i).Y)
            Next
            Using p As New Pen(series.Color, 1)
                G.DrawLines(p, Points)
            End Using
        End If
        Invalidate()
    End Sub
    ''' <summary>
    ''' OnResize uses this to redraw a series with its markers; trend series are created with
    ''' PsectsVisible False, so they return as a bare line.
    ''' </summary>
    Private Sub DrawCurveWithPsects(ByVal series As clSeries.ChartProperty)
        DrawCurve(series)
        If series.PsectsVisible Then
            For i As Integer = 0 To series.idx - 1
                DrawPsect(G, series.Series(0, i), series.Series(1, i), series.Color)
            Next
        End If
    End Sub
    ''' <summary>
    ''' Fits without drawing and returns coefficients lowest power first; with Swap, X and Y trade
    ''' roles, giving X as a polynomial in Y. A series with no points still has its placeholder
    ''' column, so its upper bound 0 also yields Nothing.
    ''' </summary>
    Function GetTrendKoef(ByVal series As clSeries.ChartProperty, ByVal exponent As Integer, ByVal Swap As Boolean) As Double()
        ' Built only for its Length, one entry per stored column.
        Dim Points(series.Series.GetUpperBound(1)) As System.Drawing.Point
        Dim i As Integer
        Dim PolyTrends As clPolyTrends

        If Points.Length > 1 Then

            PolyTrends = New clPolyTrends
            For i = 0 To series.Series.GetUpperBound(1)
                If Swap = False Then
                    PolyTrends.Add(series.Series(0, i), series.Series(1, i))
                Else
                    PolyTrends.Add(series.Series(1, i), series.Series(0, i))
                End If
            Next
            Return PolyTrends.Execute(exponent)
        Else
            Return Nothing
        End If

    End Function

    ''' <summary>
    ''' Turns data coordinates into bitmap pixels; Y is subtracted from Y0 because screen rows grow
    ''' downward. Worked: (50, 50) on 0 to 100 with gW 400, gH 300 and origin (20, 320) gives (220,
    ''' 170).
    ''' </summary>
    Private Sub ConvertCoords(ByVal X As Single, ByVal Y As Single, ByRef X_screen As Single, ByRef Y_screen As Single)
        X_screen = X0 + GetXscreen(X)
        Y_screen = Y0 - GetYscreen(Y)
    End Sub
    Private Function GetXscreen(ByVal X As Single) As Single
        ' Scales X from mXmin. Ticks, grid lines and labels are placed with it too, so they line up.
        Return (X - mXmin) * gW / (mXmax - mXmin)
    End Function
    ''' <summary>
    ''' Pixels above Y0 for a data Y; values outside mYmin to mYmax land outside the plot and are
    ''' not clipped to it.
    ''' </summary>
    Private Function GetYscreen(ByVal Y As Single) As Single
        Return (Y - mYmin) * gH / (mYmax - mYmin)
    End Function
#End Region

#Region " Публичные методы "
    ''' <summary>
    ''' Returns a copy of the stored structure that shares its current Series array; the next
    ''' AddPoint replaces that array, so the copy does not see later points.
    ''' </summary>
    Public Function GetChart(ByVal Key As String) As clSeries.ChartProperty
        Return mSeries.GetChart(Key)
    End Function
    ''' <summary>
    ''' Erases the picture to the back colour and redraws the empty frame before emptying the table;
    ''' G must already exist, so ChangeGraphics has to have run.
    ''' </summary>
    Public Sub ClearSeries()
        G.Clear(Me.BackColor)
        DrawBound(G)
        mSeries.ClearChart()

        Invalidate()
    End Sub
#End Region

#Region " Обработчики событий "
    ''' <summary>
    ''' AddedPoint may be raised on a worker thread; Invoke runs UIAddPsect on the control's thread
    ''' and waits for it, and it needs the window handle, so points cannot be added before the
    ''' control is created.
    ''' </summary>
    Private Sub mSeries_AddedPoint(ByVal KeyChart As Object) Handles mSeries.AddedPoint

        Invoke(New delegatUIAddPsect(AddressOf UIAddPsect), KeyChart)

    End Sub
    ''' <summary>
    ''' The point just added is the last column, because AddPoint writes at the new upper bound.
    ''' </summary>
    Private Sub UIAddPsect(ByVal KeyChart As String)
        Dim idx As Integer
        Dim val As clSeries.ChartProperty = mSeries.GetChart(KeyChart)
        idx = val.Series.GetUpperBound(1)
        DrawPsect(G, val.Series(0, idx), val.Series(1, idx), val.Color)

    End Sub
#End Region

#Region " Публичные методы "
    ''' <summary>
    ''' Draws a series' whole line on the UI thread from the points stored at that moment, so call
    ''' it once the points are in.
    ''' </summary>
    Public Sub AddChart(ByVal KeyChart As Object)
        Invoke(New delegatUIAddChart(AddressOf UIAddChart), KeyChart)
    End Sub

    Private Sub UIAddChart(ByVal KeyChart As String)
        If mSeries.IsExistChart(KeyChart) Then

        End If
        DrawCurve(mSeries.GetChart(KeyChart))
    End Sub
    ''' <summary>
    ''' Fits and draws a trend of the given degree for KeyChart on the UI thread; a series with
    ''' fewer than two points draws nothing.
    ''' </summary>
    Public Sub AddTrend(ByVal KeyChart As String, ByVal exponent As Integer)
        Invoke(New delegatUIAddTrend(AddressOf UIAddTrend), KeyChart, exponent)
    End Sub

    Private Sub UIAddTrend(ByVal key As String, ByVal expon As Integer)
        If mSeries.IsExistChart(key) Then

        End If
        DrawTrend(mSeries.GetChart(key), expon)
    End Sub
#End Region

#Region " Переопределенные методы "
    ''' <summary>
    ''' The bitmap is rebuilt at the new size, so the frame and each visible series are drawn again
    ''' from stored points; series come out in Hashtable order, which decides which line lies on top
    ''' where they cross.
    ''' </summary>
    Protected Overrides Sub OnResize(ByVal e As EventArgs)
        MyBase.OnResize(e)
        ChangeGraphics()
        DrawBound(G)
        ' GetCharts returns Nothing for an empty table, hence the Count check first.
        If mSeries.Count > 0 Then
            Dim values As clSeries.ChartProperty() = mSeries.GetCharts()
            For Each val As clSeries.ChartProperty In values
                If val.Visible Then DrawCurveWithPsects(val)
            Next
        End If
    End Sub
    ''' <summary>
    ''' The client size is known here, so the bitmap is built and the empty frame painted.
    ''' </summary>
    Protected Overrides Sub OnCreateControl()
        MyBase.OnCreateControl()
        ChangeGraphics()
        DrawBound(G)
    End Sub
    ''' <summary>
    ''' The chart lives in BackgroundImage, which base background painting draws, so nothing more is
    ''' painted here.
    ''' </summary>
    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        MyBase.OnPaint(e)

    End Sub
#End Region

#Region " Для избавления от солидного мерцания "
    Protected Overrides Sub OnPaintBackground(ByVal e As PaintEventArgs)
        MyBase.OnPaintBackground(e)
    End Sub
#End Region

#Region " Внутренние классы "
    ''' <summary>
    ''' Table of chart series keyed by string, each a ChartProperty structure held by value in a
    ''' Hashtable; since structures are copied in and out, every change has to be written back under
    ''' its key.
    ''' </summary>
    Public Class clSeries
#Region "Обьявление переменных"
        Structure ChartProperty
            ''' <summary>
            ''' Row 0 holds X and row 1 holds Y, one column per point; points grow along the last
            ''' dimension because ReDim Preserve can resize only that one.
            ''' </summary>
            Public Series(,) As Single        'массив точек графика
            Public Color As System.Drawing.Color
            Public Key As String
            ''' <summary>
            ''' While this is 0 the array holds one unused placeholder column; after n points it
            ''' holds exactly n columns.
            ''' </summary>
            Public idx As Integer 'количество элементов в массиве Chart
            ''' <summary>
            ''' Coefficients lowest power first, set only by the coefficient overload of AddChart.
            ''' </summary>
            Public Koef() As Double
            Public Visible As Boolean
            Public PsectsVisible As Boolean
        End Structure


        Private mSeries As Hashtable
#End Region

#Region "Таблица Hashtable"
        ''' <summary>
        ''' Carries the series key; AddPoint raises it only when its WithEvent argument is True.
        ''' </summary>
        Public Event AddedPoint(ByVal KeyCahrt As Object)
        Public Sub ClearChart()
            mSeries.Clear()
        End Sub

        ''' <summary>
        ''' Starts a series with a single placeholder column and idx 0, so the first AddPoint writes
        ''' column 0 without growing the array.
        ''' </summary>
        Public Sub AddChart(ByVal KeyChart As String, ByVal ColorChart As System.Drawing.Color, ByVal Visible As Boolean, ByVal PsectsVisible As Boolean)
            Dim Chart(1, 0) As Single
            Dim vl As ChartProperty = Nothing
            vl.Color = ColorChart
            vl.Series = Chart
            vl.idx = 0
            vl.Key = KeyChart
            vl.Visible = Visible
            vl.PsectsVisible = PsectsVisible
            ' An existing key keeps its points and settings, and the values built above are
            ' dropped.
            If Not mSeries.Contains(KeyChart) Then
                mSeries.Add(KeyChart, vl)
            End If
        End Sub
        Public Sub AddChart(ByVal KeyChart As String, ByVal ColorChart As System.Drawing.Color, ByVal Koef() As Double, ByVal Visible As Boolean, ByVal PsectsVisible As Boolean)
            Dim Chart(1, 0) As Single
            Dim vl As ChartProperty = Nothing
            vl.Color = ColorChart
            vl.Series = Chart
            vl.idx = 0
            vl.Key = KeyChart
            vl.Koef = Koef
            vl.Visible = Visible
            vl.PsectsVisible = PsectsVisible
            ' A series with coefficients (a trend) replaces one of the same key, points and all.
            mSeries(KeyChart) = vl
        End Sub

        ''' <summary>
        ''' The array is resized to upper bound idx before column idx is written: the first call
        ''' keeps one column, the second grows it to two, so after n points the upper bound is n -
        ''' 1.
        ''' </summary>
        Public Sub AddPoint(ByVal KeyChart As String, ByVal X As Single, ByVal Y As Single, ByVal WithEvent As Boolean)
            Dim vl As ChartProperty = DirectCast(mSeries(KeyChart), ChartProperty)

            ' ReDim Preserve copies into a new array, so structures copied out earlier keep the
            ' old, shorter one.
            ReDim Preserve vl.Series(1, vl.idx)

            vl.Series(0, vl.idx) = X
            vl.Series(1, vl.idx) = Y
            vl.idx += 1

            mSeries(KeyChart) = vl 'что бы переопределить значение, по ключу.

            ' Raised after the write-back, so a handler reading the table already sees the new
            ' point.
            If WithEvent Then RaiseEvent AddedPoint(KeyChart)
        End Sub
        Public Function GetChart(ByVal KeyChart As String) As ChartProperty
            Return CType(mSeries(KeyChart), ChartProperty)
        End Function
        ''' <summary>
        ''' Copies every structure into an array in Hashtable order, not the order of adding;
        ''' Nothing when the table is empty.
        ''' </summary>
        Public Function GetCharts() As ChartProperty()
            If mSeries.Count > 0 Then
                Dim vals(mSeries.Count - 1) As ChartProperty
                mSeries.Values.CopyTo(vals, 0)
                Return vals
            Else
                Return Nothing
            End If
        End Function
        Public Function Count() As Integer
            Return mSeries.Count
        End Function
        Public Function IsExistChart(ByVal KeyChart As String) As Boolean
            Return mSeries.Contains(KeyChart)
        End Function
#End Region

#Region "Доп функции"

        Public Sub New()
            mSeries = New Hashtable
        End Sub
#End Region
    End Class
#End Region

#Region " Перечисление и структуры "
    ''' <summary>
    ''' Signatures for Control.Invoke; each must match the UI method it wraps so that Invoke can
    ''' pass its arguments through.
    ''' </summary>
    Private Delegate Sub delegatUIAddPsect(ByVal KeyChart As String)
    Private Delegate Sub delegatUIAddChart(ByVal KeyChart As String)
    Private Delegate Sub delegatUIAddTrend(ByVal key As String, ByVal expon As Integer)
#End Region
    Enum eTrendType
        Line
        Power
        Polynomial
        Logarithmic
        Exponential
        LinearFiltering
    End Enum
    ''' <summary>
    ''' Least-squares straight-line fit, direct or on logarithms, over points added one at a time;
    ''' clPolyTrends uses it for degree 1.
    ''' </summary>
    Public Class clTrends
        ''' <summary>
        ''' Points keyed by an insertion counter; only sums are formed from them, so the Hashtable's
        ''' enumeration order does not change the result beyond rounding.
        ''' </summary>
        Private Vals As Hashtable = New Hashtable
        Structure val
            Public x, y As Double
        End Structure
        Private cnt As Integer
        Private exponent As Integer
        ''' <summary>
        ''' cnt gives each point a fresh key and Clear resets it together with the table, so keys
        ''' never collide.
        ''' </summary>
        Sub Add(ByVal x As Double, ByVal y As Double)
            Dim val As val = Nothing : val.x = x : val.y = y
            Vals.Add(cnt, val)
            cnt += 1
        End Sub
        Sub Clear()
            Vals.Clear() : cnt = 0
        End Sub
        ''' <summary>
        ''' Fits y = a + b x by the normal equations and returns the mean squared residual rounded
        ''' to 4 places. Worked: (0,1), (1,3), (2,5) give n 3 and sums x 3, x² 5, y 9, xy 13, so the
        ''' divisor is 15 - 9 = 6, a = (45 - 39) / 6 = 1, b = (39 - 27) / 6 = 2 and the residual is
        ''' 0.
        ''' </summary>
        Function Execute(ByRef a As Double, ByRef b As Double, ByVal Type As eTrendType) As Double
            Dim std As Double = 0
            'all
            Dim SumX, SumX2, SumX3, SumY, SumXY As Double
            For Each vl As val In Vals.Values
                Select Case Type
                    Case eTrendType.Line 'Linear
                        SumX += vl.x
                        SumX2 += Math.Pow(vl.x, 2)
                        SumY += vl.y
                        SumXY += vl.x * vl.y
                    Case eTrendType.Power 'Power
                        ' The Power fit works on logarithms, so every x and y must be positive;
                        ' zero gives -Infinity and a negative value gives NaN.
                        SumX += Math.Log(vl.x)
                        SumX2 += Math.Pow(Math.Log(vl.x), 2)
                        SumY += Math.Log(vl.y)
                        SumXY += Math.Log(vl.x) * Math.Log(vl.y)
                    Case eTrendType.Logarithmic 'Logarithmic

                    Case eTrendType.LinearFiltering 'LinearFiltering

                    Case eTrendType.Exponential 'Exponential

                    Case eTrendType.Polynomial 'Polynomial
                        SumX += vl.x
                        SumY += vl.y
                        SumXY += vl.x * vl.y
                        SumX2 += Math.Pow(vl.x, 2)
                        SumX3 += Math.Pow(vl.x, 3)
                End Select
            Next
            Dim _a, _b, c As Double
            ' This divisor is n times the sum of squares less the square of the sum; it is 0 with
            ' no points or when all x are equal, and the divisions below then give NaN or
            ' Infinity.
            _a = Vals.Count * SumX2 - Math.Pow(SumX, 2)
            _b = SumY * SumX2 - SumX * SumXY
            c = Vals.Count * SumXY - SumX * SumY
            a = _b / _a
            b = c / _a
            ' The residual uses a and b as fitted, before the Power rescaling below.
            For Each vl As val In Vals.Values
                std += Math.Pow(a + b * vl.x - vl.y, 2)
            Next
            std /= Vals.Count : std = Math.Round(std, 4)
            Select Case Type
                Case eTrendType.Line 'Linear
                    a = a : b = b
                Case eTrendType.Power 'Power
                    ' Turns ln y = a + b ln x into y = a x^b by raising e to a; both results are
                    ' rounded to 4 places.
                    a = Math.Round(Math.Exp(a), 4) : b = Math.Round(b, 4)
                Case eTrendType.Polynomial 'Polynomial

                Case eTrendType.LinearFiltering 'LinearFiltering

                Case eTrendType.Exponential 'Exponential

                Case eTrendType.Logarithmic 'Logarithmic

            End Select
            Return std
        End Function
        Sub New()
        End Sub
    End Class
    ''' <summary>
    ''' Polynomial least squares up to degree 6: Execute sums powers of x, builds the normal
    ''' equations and solves them by repeated elimination, returning coefficients lowest power
    ''' first.
    ''' </summary>
    Public Class clPolyTrends
        Private Vals As Hashtable
        Structure val
            Public x, y As Double
        End Structure
        Private cnt As Integer
        Private exponent As Integer
        ''' <summary>
        ''' Receives every point as well and supplies the degree 1 fit.
        ''' </summary>
        Private Trend1 As clTrends = New clTrends
        Sub Add(ByVal x As Double, ByVal y As Double)
            Dim val As val = Nothing : val.x = x : val.y = y
            Vals.Add(cnt, val)
            cnt += 1
            Trend1.Add(x, y)
        End Sub
        Sub Clear()
            Vals.Clear()
            Trend1.Clear()
            cnt = 0
        End Sub
        ''' <summary>
        ''' For degree e the normal equations have entries sum x^(i+j) and right sides sum x^i y,
        ''' with i and j from 0 to e, so degree 6 needs powers up to 12. Arguments go to
        ''' CalculateExpN column by column: the first e+1 are the Koef(0) coefficients of each
        ''' equation, n, sum x, sum x² and so on, and the last e+1 are the right sides.
        ''' </summary>
        Public Function Execute(ByVal exponent As Integer) As Double()
            Dim Koef(exponent) As Double
            Dim x, x2, x3, x4, x5, x6, x7, x8, x9, x10, x11, x12, y, xy, x2y, x3y, x4y, x5y, x6y As Double
            For Each vl As val In Vals.Values
                x += vl.x
                x2 += Math.Pow(vl.x, 2)
                x3 += Math.Pow(vl.x, 3)
                x4 += Math.Pow(vl.x, 4)
                x5 += Math.Pow(vl.x, 5)
                x6 += Math.Pow(vl.x, 6)
                x7 += Math.Pow(vl.x, 7)
                x8 += Math.Pow(vl.x, 8)
                x9 += Math.Pow(vl.x, 9)
                x10 += Math.Pow(vl.x, 10)
                x11 += Math.Pow(vl.x, 11)
                x12 += Math.Pow(vl.x, 12)

                y += vl.y
                xy += vl.x * vl.y
                x2y += vl.y * Math.Pow(vl.x, 2)
                x3y += vl.y * Math.Pow(vl.x, 3)
                x4y += vl.y * Math.Pow(vl.x, 4)
                x5y += vl.y * Math.Pow(vl.x, 5)
                x6y += vl.y * Math.Pow(vl.x, 6)
            Next
            Select Case exponent
                Case Is = 1
                    Dim _Koef(1) As Double
                    ' clTrends returns the intercept in its first argument and the slope in its
                    ' second, matching Koef(0) and Koef(1).
                    Trend1.Execute(_Koef(0), _Koef(1), eTrendType.Line)
                    Koef = _Koef
                Case Is = 2
                    Koef = CalculateExp2(Vals.Count, x, x2, x, x2, x3, x2, x3, x4, y, xy, x2y)
                Case Is = 3
                    Koef = CalculateExp3(Vals.Count, x, x2, x3, x, x2, x3, x4, x2, x3, x4, x5, x3, x4, x5, x6, y, xy, x2y, x3y)
                Case Is = 4
                    Koef = CalculateExp4(Vals.Count, x, x2, x3, x4, x, x2, x3, x4, x5, x2, x3, x4, x5, x6, x3, x4, x5, x6, x7, x4, x5, x6, x7, x8, y, xy, x2y, x3y, x4y)
                Case Is = 5
                    Koef = CalculateExp5(Vals.Count, x, x2, x3, x4, x5, x, x2, x3, x4, x5, x6, x2, x3, x4, x5, x6, x7, x3, x4, x5, x6, x7, x8, x4, x5, x6, x7, x8, x9, x5, x6, x7, x8, x9, x10, y, xy, x2y, x3y, x4y, x5y)
                Case Is = 6
                    Koef = CalculateExp6(Vals.Count, x, x2, x3, x4, x5, x6, x, x2, x3, x4, x5, x6, x7, x2, x3, x4, x5, x6, x7, x8, x3, x4, x5, x6, x7, x8, x9, x4, x5, x6, x7, x8, x9, x10, x5, x6, x7, x8, x9, x10, x11, x6, x7, x8, x9, x10, x11, x12, y, xy, x2y, x3y, x4y, x5y, x6y)
                ' Any other degree returns the zero-filled array of length exponent + 1 declared
                ' above.
                Case Else
                    Trend1.Clear()

            End Select
            Return Koef
        End Function
        Private Function CalculateExp2(ByVal n As Double, ByVal x As Double, ByVal x2 As Double, ByVal x3 As Double, ByVal x4 As Double, ByVal y As Double, ByVal xy As Double, ByVal x2y As Double) As Double()
            Dim _1, _2, _3, _4, _5, _6, _7, _8, _9 As Double 'a1 b1 c1 - a2 b2 c2 | r1 r2 r3
            Dim r1, r2, r3 As Double
            Dim Fark1, Fark2 As Double
            Dim Koef(2) As Double
            Fark1 = x / n
            _1 = n : _2 = x : _3 = x2 : r1 = y
            _4 = x : _5 = x2 : _6 = x3 : r2 = xy
            _7 = x2 : _8 = x3 : _9 = x4 : r3 = x2y
            Fark2 = x / Vals.Count
            _2 = x * Fark2 : _3 = x2 * Fark2 : r1 = y * Fark2
            _2 = _5 - _2 : _3 = _6 - _3 : r1 = r2 - r1
            Fark2 = _7 / _4
            _4 = x * Fark2
            _5 = x2 * Fark2
            _6 = x3 * Fark2
            r2 = xy * Fark2
            _5 = _8 - _5
            _6 = _9 - _6
            r2 = r3 - r2
            Fark2 = _5 / _2
            _3 = _3 * Fark2
            r1 = r1 * Fark2
            _6 = _6 - _3
            r2 = r2 - r1

            Koef(2) = r2 / _6
            Koef(1) = (r1 - (_3 * Koef(2))) / _5
            Koef(0) = (y - (Koef(2) * x2) - (Koef(1) * x)) / n

            Return Koef
        End Function
        ''' <summary>
        ''' Solves a 3 by 3 system held by columns: a, b and c are the coefficients of Koef(0),
        ''' Koef(1) and Koef(2) in equations 1 to 3, r the right sides. Neighbouring rows are
        ''' combined to remove a, the two results are combined to remove b, and back substitution
        ''' climbs through the kept rows; a zero leading entry yields Infinity or NaN.
        ''' </summary>
        Private Function CalculateExp2(ByVal a1 As Double, ByVal a2 As Double, ByVal a3 As Double, _
                                       ByVal b1 As Double, ByVal b2 As Double, ByVal b3 As Double, _
                                       ByVal c1 As Double, ByVal c2 As Double, ByVal c3 As Double, _
                                       ByVal r1 As Double, ByVal r2 As Double, ByVal r3 As Double) As Double()
            ' Row 1 is kept as given for the final back substitution. Worked on y = x² at x 0, 1,
            ' 2: columns a (3, 3, 5), b (3, 5, 9), c (5, 9, 17) and r (5, 9, 17) reduce to (2/3)
            ' Koef(2) = 2/3, so Koef(2) = 1, Koef(1) = 0 and Koef(0) = (5 - 5) / 3 = 0.
            Dim a0 As Double = a1
            Dim b0 As Double = b1
            Dim c0 As Double = c1
            Dim r0 As Double = r1
            Dim Fark1 As Double
            Dim Koef(2) As Double
            'Вторая строка
            Fark1 = a2 / a1
            b1 *= Fark1
            c1 *= Fark1
            r1 *= Fark1
            b1 = b2 - b1
            c1 = c2 - c1
            r1 = r2 - r1
            'Третья строка
            Fark1 = a3 / a2
            a2 *= Fark1
            b2 *= Fark1
            c2 *= Fark1
            r2 *= Fark1
            b2 = b3 - b2
            c2 = c3 - c2
            r2 = r3 - r2
            'Вторая строка
            Fark1 = b2 / b1
            c1 *= Fark1
            r1 *= Fark1
            c2 = c2 - c1
            r2 = r2 - r1

            Koef(2) = r2 / c2
            Koef(1) = (r1 - (c1 * Koef(2))) / b2
            Koef(0) = (r0 - (Koef(2) * c0) - (Koef(1) * b0)) / a0
            Return Koef
        End Function
        ''' <summary>
        ''' The same elimination for a 4 by 4 system: each step combines row k with row k + 1 before
        ''' row k + 1 is overwritten, the three resulting rows in b, c and d go to CalculateExp2 for
        ''' Koef(1) to Koef(3), and Koef(0) comes from row 4, which is only read.
        ''' </summary>
        Private Function CalculateExp3(ByVal a1 As Double, ByVal a2 As Double, ByVal a3 As Double, ByVal a4 As Double,
                                   ByVal b1 As Double, ByVal b2 As Double, ByVal b3 As Double, ByVal b4 As Double,
                                   ByVal c1 As Double, ByVal c2 As Double, ByVal c3 As Double, ByVal c4 As Double,
                                   ByVal d1 As Double, ByVal d2 As Double, ByVal d3 As Double, ByVal d4 As Double,
                                   ByVal r1 As Double, ByVal r2 As Double, ByVal r3 As Double, ByVal r4 As Double) As Double()
            Dim Fark1 As Double
            Dim Koef(3) As Double
            'Вторая строка
            Fark1 = a2 / a1
            a1 *= Fark1
            b1 *= Fark1
            c1 *= Fark1
            d1 *= Fark1
            r1 *= Fark1
            b1 = b2 - b1
            c1 = c2 - c1
            d1 = d2 - d1
            r1 = r2 - r1
            'Третья строка
            Fark1 = a3 / a2
            a2 *= Fark1
            b2 *= Fark1
            c2 *= Fark1
            d2 *= Fark1
            r2 *= Fark1
            b2 = b3 - b2
            c2 = c3 - c2
            d2 = d3 - d2
            r2 = r3 - r2
            'Четвертая строка
            Fark1 = a4 / a3
            a3 *= Fark1
            b3 *= Fark1
            c3 *= Fark1
            d3 *= Fark1
            r3 *= Fark1

            b3 = b4 - b3
            c3 = c4 - c3
            d3 = d4 - d3
            r3 = r4 - r3
            Dim a2x1() As Double
            a2x1 = CalculateExp2(b1, b2, b3, c1, c2, c3, d1, d2, d3, r1, r2, r3)
            Koef(3) = a2x1(2)
            Koef(2) = a2x1(1)
            Koef(1) = a2x1(0)
            Koef(0) = (r4 - (a2x1(2) * d4) - (a2x1(1) * c4) - (a2x1(0) * b4)) / a4

            Return Koef
        End Function
        ''' <summary>
        ''' One level up the same recursion: four combined rows free of column a go to CalculateExp3
        ''' for Koef(1) to Koef(4), and Koef(0) is back-substituted from the untouched row 5.
        ''' </summary>
        Private Function CalculateExp4(ByVal a1 As Double, ByVal a2 As Double, ByVal a3 As Double, ByVal a4 As Double, ByVal a5 As Double,
                                       ByVal b1 As Double, ByVal b2 As Double, ByVal b3 As Double, ByVal b4 As Double, ByVal b5 As Double,
                                       ByVal c1 As Double, ByVal c2 As Double, ByVal c3 As Double, ByVal c4 As Double, ByVal c5 As Double,
                                       ByVal d1 As Double, ByVal d2 As Double, ByVal d3 As Double, ByVal d4 As Double, ByVal d5 As Double,
                                       ByVal e1 As Double, ByVal e2 As Double, ByVal e3 As Double, ByVal e4 As Double, ByVal e5 As Double,
                                       ByVal r1 As Double, ByVal r2 As Double, ByVal r3 As Double, ByVal r4 As Double, ByVal r5 As Double) As Double()
            Dim Fark As Double
            Dim Koef(4) As Double
            Fark = a2 / a1
            a1 *= Fark : b1 *= Fark : c1 *= Fark : d1 *= Fark : e1 *= Fark : r1 *= Fark
            b1 = b2 - b1 : c1 = c2 - c1 : d1 = d2 - d1 : e1 = e2 - e1 : r1 = r2 - r1
            Fark = a3 / a2
            a2 *= Fark : b2 *= Fark : c2 *= Fark : d2 *= Fark : e2 *= Fark : r2 *= Fark
            b2 = b3 - b2 : c2 = c3 - c2 : d2 = d3 - d2 : e2 = e3 - e2 : r2 = r3 - r2
            Fark = a4 / a3
            a3 *= Fark : b3 *= Fark : c3 *= Fark : d3 *= Fark : e3 *= Fark : r3 *= Fark

            b3 = b4 - b3 : c3 = c4 - c3 : d3 = d4 - d3 : e3 = e4 - e3 : r3 = r4 - r3
            Fark = a5 / a4
            a4 *= Fark : b4 *= Fark : c4 *= Fark : d4 *= Fark : e4 *= Fark : r4 *= Fark
            b4 = b5 - b4 : c4 = c5 - c4 : d4 = d5 - d4 : e4 = e5 - e4 : r4 = r5 - r4

            Dim a3x1() As Double
            a3x1 = CalculateExp3(b1, b2, b3, b4, c1, c2, c3, c4, d1, d2, d3, d4, e1, e2, e3, e4, r1, r2, r3, r4)
            Koef(4) = a3x1(3)
            Koef(3) = a3x1(2)
            Koef(2) = a3x1(1)
            Koef(1) = a3x1(0)
            Koef(0) = (r5 - (a3x1(3) * e5) - (a3x1(2) * d5) - (a3x1(1) * c5) - (a3x1(0) * b5)) / a5
            Return Koef
        End Function
        ''' <summary>
        ''' Five combined rows free of column a go to CalculateExp4 for Koef(1) to Koef(5), and
        ''' Koef(0) is back-substituted from the untouched row 6.
        ''' </summary>
        Private Function CalculateExp5(ByVal a1 As Double, ByVal a2 As Double, ByVal a3 As Double, ByVal a4 As Double, ByVal a5 As Double, ByVal a6 As Double,
                                       ByVal b1 As Double, ByVal b2 As Double, ByVal b3 As Double, ByVal b4 As Double, ByVal b5 As Double, ByVal b6 As Double,
                                       ByVal c1 As Double, ByVal c2 As Double, ByVal c3 As Double, ByVal c4 As Double, ByVal c5 As Double, ByVal c6 As Double,
                                       ByVal d1 As Double, ByVal d2 As Double, ByVal d3 As Double, ByVal d4 As Double, ByVal d5 As Double, ByVal d6 As Double,
                                       ByVal e1 As Double, ByVal e2 As Double, ByVal e3 As Double, ByVal e4 As Double, ByVal e5 As Double, ByVal e6 As Double,
                                       ByVal f1 As Double, ByVal f2 As Double, ByVal f3 As Double, ByVal f4 As Double, ByVal f5 As Double, ByVal f6 As Double,
                                       ByVal r1 As Double, ByVal r2 As Double, ByVal r3 As Double, ByVal r4 As Double, ByVal r5 As Double, ByVal r6 As Double) As Double()
            Dim Fark As Double
            Dim Koef(5) As Double
            Fark = a2 / a1
            a1 *= Fark : b1 *= Fark : c1 *= Fark : d1 *= Fark : e1 *= Fark : f1 *= Fark : r1 *= Fark
            b1 = b2 - b1 : c1 = c2 - c1 : d1 = d2 - d1 : e1 = e2 - e1 : f1 = f2 - f1 : r1 = r2 - r1
            Fark = a3 / a2
            a2 *= Fark : b2 *= Fark : c2 *= Fark : d2 *= Fark : e2 *= Fark : f2 *= Fark : r2 *= Fark
            b2 = b3 - b2 : c2 = c3 - c2 : d2 = d3 - d2 : e2 = e3 - e2 : f2 = f3 - f2 : r2 = r3 - r2
            Fark = a4 / a3
            a3 *= Fark : b3 *= Fark : c3 *= Fark : d3 *= Fark : e3 *= Fark : f3 *= Fark : r3 *= Fark
            b3 = b4 - b3 : c3 = c4 - c3 : d3 = d4 - d3 : e3 = e4 - e3 : f3 = f4 - f3 : r3 = r4 - r3
            Fark = a5 / a4
            a4 *= Fark : b4 *= Fark : c4 *= Fark : d4 *= Fark : e4 *= Fark : f4 *= Fark : r4 *= Fark
            b4 = b5 - b4 : c4 = c5 - c4 : d4 = d5 - d4 : e4 = e5 - e4 : f4 = f5 - f4 : r4 = r5 - r4
            Fark = a6 / a5
            a5 *= Fark : b5 *= Fark : c5 *= Fark : d5 *= Fark : e5 *= Fark : f5 *= Fark : r5 *= Fark
            b5 = b6 - b5 : c5 = c6 - c5 : d5 = d6 - d5 : e5 = e6 - e5 : f5 = f6 - f5 : r5 = r6 - r5

            Dim vals() As Double
            vals = CalculateExp4(b1, b2, b3, b4, b5, c1, c2, c3, c4, c5, d1, d2, d3, d4, d5, e1, e2, e3, e4, e5, f1, f2, f3, f4, f5, r1, r2, r3, r4, r5)
            Koef(5) = vals(4)
            Koef(4) = vals(3)
            Koef(3) = vals(2)
            Koef(2) = vals(1)
            Koef(1) = vals(0)
            Koef(0) = (r6 - (vals(4) * f6) - (vals(3) * e6) - (vals(2) * d6) - (vals(1) * c6) - (vals(0) * b6)) / a6
            Return Koef
        End Function
        ''' <summary>
        ''' Six combined rows free of column a go to CalculateExp5 for Koef(1) to Koef(6), and
        ''' Koef(0) is back-substituted from the untouched row 7.
        ''' </summary>
        Private Function CalculateExp6(ByVal a1 As Double, ByVal a2 As Double, ByVal a3 As Double, ByVal a4 As Double, ByVal a5 As Double, ByVal a6 As Double, ByVal a7 As Double,
                               ByVal b1 As Double, ByVal b2 As Double, ByVal b3 As Double, ByVal b4 As Double, ByVal b5 As Double, ByVal b6 As Double, ByVal b7 As Double,
                               ByVal c1 As Double, ByVal c2 As Double, ByVal c3 As Double, ByVal c4 As Double, ByVal c5 As Double, ByVal c6 As Double, ByVal c7 As Double,
                               ByVal d1 As Double, ByVal d2 As Double, ByVal d3 As Double, ByVal d4 As Double, ByVal d5 As Double, ByVal d6 As Double, ByVal d7 As Double,
                               ByVal e1 As Double, ByVal e2 As Double, ByVal e3 As Double, ByVal e4 As Double, ByVal e5 As Double, ByVal e6 As Double, ByVal e7 As Double,
                               ByVal f1 As Double, ByVal f2 As Double, ByVal f3 As Double, ByVal f4 As Double, ByVal f5 As Double, ByVal f6 As Double, ByVal f7 As Double,
                               ByVal g1 As Double, ByVal g2 As Double, ByVal g3 As Double, ByVal g4 As Double, ByVal g5 As Double, ByVal g6 As Double, ByVal g7 As Double,
                               ByVal r1 As Double, ByVal r2 As Double, ByVal r3 As Double, ByVal r4 As Double, ByVal r5 As Double, ByVal r6 As Double, ByVal r7 As Double) As Double()
            Dim Fark As Double
            Dim Koef(6) As Double
            Fark = a2 / a1
            a1 *= Fark : b1 *= Fark : c1 *= Fark : d1 *= Fark : e1 *= Fark : f1 *= Fark : g1 *= Fark : r1 *= Fark
            b1 = b2 - b1 : c1 = c2 - c1 : d1 = d2 - d1 : e1 = e2 - e1 : f1 = f2 - f1 : g1 = g2 - g1 : r1 = r2 - r1
            Fark = a3 / a2
            a2 *= Fark : b2 *= Fark : c2 *= Fark : d2 *= Fark : e2 *= Fark : f2 *= Fark : g2 *= Fark : r2 *= Fark
            b2 = b3 - b2 : c2 = c3 - c2 : d2 = d3 - d2 : e2 = e3 - e2 : f2 = f3 - f2 : g2 = g3 - g2 : r2 = r3 - r2
            Fark = a4 / a3
            a3 *= Fark : b3 *= Fark : c3 *= Fark : d3 *= Fark : e3 *= Fark : f3 *= Fark : g3 *= Fark : r3 *= Fark
            b3 = b4 - b3 : c3 = c4 - c3 : d3 = d4 - d3 : e3 = e4 - e3 : f3 = f4 - f3 : g3 = g4 - g3 : r3 = r4 - r3
            Fark = a5 / a4
            a4 *= Fark : b4 *= Fark : c4 *= Fark : d4 *= Fark : e4 *= Fark : f4 *= Fark : g4 *= Fark : r4 *= Fark
            b4 = b5 - b4 : c4 = c5 - c4 : d4 = d5 - d4 : e4 = e5 - e4 : f4 = f5 - f4 : g4 = g5 - g4 : r4 = r5 - r4
            Fark = a6 / a5
            a5 *= Fark : b5 *= Fark : c5 *= Fark : d5 *= Fark : e5 *= Fark : f5 *= Fark : g5 *= Fark : r5 *= Fark
            b5 = b6 - b5 : c5 = c6 - c5 : d5 = d6 - d5 : e5 = e6 - e5 : f5 = f6 - f5 : g5 = g6 - g5 : r5 = r6 - r5
            Fark = a7 / a6
            a6 *= Fark : b6 *= Fark : c6 *= Fark : d6 *= Fark : e6 *= Fark : f6 *= Fark : g6 *= Fark : r6 *= Fark
            b6 = b7 - b6 : c6 = c7 - c6 : d6 = d7 - d6 : e6 = e7 - e6 : f6 = f7 - f6 : g6 = g7 - g6 : r6 = r7 - r6

            Dim vals() As Double
            vals = CalculateExp5(b1, b2, b3, b4, b5, b6, c1, c2, c3, c4, c5, c6, d1, d2, d3, d4, d5, d6, e1, e2, e3, e4, e5, e6, f1, f2, f3, f4, f5, f6, g1, g2, g3, g4, g5, g6, r1, r2, r3, r4, r5, r6)
            Koef(6) = vals(5)
            Koef(5) = vals(4)
            Koef(4) = vals(3)
            Koef(3) = vals(2)
            Koef(2) = vals(1)
            Koef(1) = vals(0)
            Koef(0) = (r7 - (vals(5) * g7) - (vals(4) * f7) - (vals(3) * e7) - (vals(2) * d7) - (vals(1) * c7) - (vals(0) * b7)) / a7
            Return Koef
        End Function
        ''' <summary>
        ''' Vals must exist before the first Add; Trend1 is already created by its field
        ''' initialiser.
        ''' </summary>
        Sub New()
            Vals = New Hashtable
        End Sub
    End Class

End Class
