' A stand-in for the framework's chart control, written for this program: the Chart control.
' It paints each series as a line over its chart area, scaled to the points (or to the axis
' Minimum/Maximum where set), with time labels along the bottom and a legend. Where a cursor
' allows user selection, dragging across the plot zooms to the dragged range and a
' double-click shows all points again. SaveImage draws the same picture into a file.

Imports System.ComponentModel
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging

Namespace System.Windows.Forms.DataVisualization.Charting

    Public Class Chart
        Inherits Control
        Implements ISupportInitialize

        Public ReadOnly Property ChartAreas As ChartAreaCollection
        Public ReadOnly Property Legends As LegendCollection
        Public ReadOnly Property Series As SeriesCollection
        Public ReadOnly Property DataManipulator As DataManipulator

        Public Property BackImageAlignment As ChartImageAlignmentStyle = ChartImageAlignmentStyle.TopLeft
        Public Property BackSecondaryColor As Color = Color.Empty
        Public Property BorderlineColor As Color = Color.White
        Public Property Palette As ChartColorPalette = ChartColorPalette.None
        Public Property SuppressExceptions As Boolean = False

        Private initializing As Boolean

        ' What the last paint on screen used, so that mouse positions map to values.
        Private lastPlot As Rectangle
        Private lastXMin, lastXMax, lastYMin, lastYMax As Double

        ' A drag in progress (selecting) from dragStart to dragEnd.
        Private selecting As Boolean
        Private dragStart, dragEnd As Point

        Private Shared ReadOnly paletteColors As Color() = {Color.SteelBlue, Color.Orange, Color.SeaGreen, Color.IndianRed, Color.MediumPurple}

        Public Sub New()
            ChartAreas = New ChartAreaCollection(Me)
            Legends = New LegendCollection(Me)
            Series = New SeriesCollection(Me)
            DataManipulator = New DataManipulator(Me)
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.UserPaint Or ControlStyles.ResizeRedraw, True)
            BackColor = Color.White
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            initializing = True
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            initializing = False
            RequestRepaint()
        End Sub

        ''' <summary>Draws the chart into a bitmap of the chart's size and saves it in that format.</summary>
        Public Sub SaveImage(imageFileName As String, format As ImageFormat)
            Dim w As Integer = Math.Max(1, Width)
            Dim h As Integer = Math.Max(1, Height)
            Using bmp As New Bitmap(w, h)
                Using g As Graphics = Graphics.FromImage(bmp)
                    PaintChart(g, New Rectangle(0, 0, w, h), False)
                End Using
                ' Through a FileStream, so the path is opened as the framework opens any other file.
                Using file As New IO.FileStream(imageFileName, IO.FileMode.Create)
                    bmp.Save(file, format)
                End Using
            End Using
        End Sub

        ''' <summary>Repaints from any thread; points are added from a worker thread.</summary>
        Friend Sub RequestRepaint()
            If initializing OrElse IsDisposed OrElse Not IsHandleCreated Then Return
            Try
                If InvokeRequired Then
                    BeginInvoke(New MethodInvoker(AddressOf Invalidate))
                Else
                    Invalidate()
                End If
            Catch ex As Exception
                ' The window went away between the check and the call.
            End Try
        End Sub

        Protected Overrides Sub OnPaintBackground(e As PaintEventArgs)
            ' PaintChart fills the whole control.
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            PaintChart(e.Graphics, ClientRectangle, True)
            MyBase.OnPaint(e)
        End Sub

        Private Sub PaintChart(g As Graphics, bounds As Rectangle, onScreen As Boolean)
            Try
                g.SmoothingMode = SmoothingMode.AntiAlias
                g.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAliasGridFit
                Using b As New SolidBrush(BackColor)
                    g.FillRectangle(b, bounds)
                End Using
                ' Only the first chart area is drawn in this stub, while the library lays out and
                ' paints every area in ChartAreas, so any other area and the series placed only in
                ' it are not shown here.
                If ChartAreas.Count > 0 Then PaintArea(g, bounds, ChartAreas(0), onScreen)
            Catch ex As Exception
                If Not SuppressExceptions Then
                    Using f As New Font(FontFamily.GenericSansSerif, 8.0!)
                        g.DrawString(ex.Message, f, Brushes.Red, bounds)
                    End Using
                End If
            End Try
        End Sub

        Private Function SeriesOf(area As ChartArea) As List(Of Series)
            Dim result As New List(Of Series)
            For Each s As Series In Series
                If s.ChartArea = "" OrElse s.ChartArea = area.Name OrElse ChartAreas.Count = 1 Then result.Add(s)
            Next
            Return result
        End Function

        Private Sub PaintArea(g As Graphics, bounds As Rectangle, area As ChartArea, onScreen As Boolean)
            Dim list As List(Of Series) = SeriesOf(area)
            Dim points As New List(Of DataPoint())
            Dim n As Integer = 0
            For Each s As Series In list
                Dim p As DataPoint() = s.Points.ToArray()
                points.Add(p)
                n = Math.Max(n, p.Length)
            Next

            ' X runs over point indexes: the program's X values are text.
            Dim xMin As Double = 0
            Dim xMax As Double = n - 1
            If n <= 1 Then
                ' A lone point stands in the middle.
                xMin = -1
                xMax = 1
            End If
            If area.AxisX.IsZoomed Then
                xMin = area.AxisX.ViewMinimum
                xMax = area.AxisX.ViewMaximum
            End If

            ' Y: the zoom, else the axis limits set, else the range of the points in view rounded
            ' out to the label step.
            Dim yFont As Font = area.AxisY.LabelStyle.Font
            Dim xFont As Font = area.AxisX.LabelStyle.Font
            Dim maxLabels As Integer = Math.Max(2, (bounds.Height - 30) \ CInt(Math.Max(12, yFont.GetHeight(g) * 2)))
            Dim yMin As Double = area.AxisY.Minimum
            Dim yMax As Double = area.AxisY.Maximum
            Dim stepLabel As Double = Double.NaN
            If area.AxisY.IsZoomed Then
                yMin = area.AxisY.ViewMinimum
                yMax = area.AxisY.ViewMaximum
            ElseIf Double.IsNaN(yMin) OrElse Double.IsNaN(yMax) Then
                Dim lo As Double = Double.MaxValue
                Dim hi As Double = Double.MinValue
                For Each p As DataPoint() In points
                    For i As Integer = Math.Max(0, CInt(Math.Floor(xMin))) To Math.Min(p.Length - 1, CInt(Math.Ceiling(xMax)))
                        Dim y As Double = p(i).YValue
                        If Not Double.IsNaN(y) AndAlso Not Double.IsInfinity(y) Then
                            lo = Math.Min(lo, y)
                            hi = Math.Max(hi, y)
                        End If
                    Next
                Next
                If lo > hi Then
                    lo = 0
                    hi = 100
                ElseIf hi - lo < 0.000001 Then
                    lo -= 1
                    hi += 1
                End If
                If Not Double.IsNaN(yMin) Then lo = yMin
                If Not Double.IsNaN(yMax) Then hi = yMax
                Dim stepY As Double = NiceStep(hi - lo, maxLabels)
                If Double.IsNaN(yMin) Then yMin = Math.Floor(lo / stepY) * stepY
                If Double.IsNaN(yMax) Then yMax = Math.Ceiling(hi / stepY) * stepY
                If yMax <= yMin Then yMax = yMin + stepY
                stepLabel = stepY
            End If

            ' Y labels and their width fix the left margin; the X labels the bottom one.
            If Double.IsNaN(stepLabel) Then stepLabel = NiceStep(yMax - yMin, maxLabels)
            Dim decimals As Integer = Math.Max(0, CInt(Math.Ceiling(-Math.Log10(stepLabel))))
            Dim yTicks As New List(Of Double)
            Dim t As Double = Math.Ceiling(yMin / stepLabel - 0.000001) * stepLabel
            While t <= yMax + stepLabel * 0.000001 AndAlso yTicks.Count < 100
                yTicks.Add(t)
                t += stepLabel
            End While
            Dim labelWidth As Single = 0
            For Each v As Double In yTicks
                labelWidth = Math.Max(labelWidth, g.MeasureString(v.ToString("F" & decimals), yFont).Width)
            Next
            Dim xLabelHeight As Integer = CInt(Math.Ceiling(xFont.GetHeight(g))) + 4
            Dim plot As New Rectangle(bounds.Left + CInt(labelWidth) + 6, bounds.Top + 8, 0, 0)
            plot.Width = Math.Max(10, bounds.Right - 10 - plot.Left)
            plot.Height = Math.Max(10, bounds.Bottom - xLabelHeight - 4 - plot.Top)

            If onScreen Then
                lastPlot = plot
                lastXMin = xMin
                lastXMax = xMax
                lastYMin = yMin
                lastYMax = yMax
            End If

            Using b As New SolidBrush(area.BackColor)
                g.FillRectangle(b, plot)
            End Using

            ' Horizontal grid and Y labels.
            Using gridPen As Pen = MakePen(area.AxisY.MajorGrid.LineColor, 1, area.AxisY.MajorGrid.LineDashStyle)
                Using labelBrush As New SolidBrush(area.AxisY.LabelStyle.ForeColor)
                    For Each v As Double In yTicks
                        Dim py As Single = CSng(plot.Bottom - (v - yMin) / (yMax - yMin) * plot.Height)
                        If area.AxisY.MajorGrid.Enabled Then g.DrawLine(gridPen, plot.Left, py, plot.Right, py)
                        Dim text As String = v.ToString("F" & decimals)
                        Dim size As SizeF = g.MeasureString(text, yFont)
                        g.DrawString(text, yFont, labelBrush, plot.Left - 3 - size.Width, py - size.Height / 2)
                    Next
                End Using
            End Using

            ' Vertical grid and X labels, spaced so that they do not overlap.
            Dim names As DataPoint() = Nothing
            For Each p As DataPoint() In points
                If names Is Nothing OrElse p.Length > names.Length Then names = p
            Next
            If names IsNot Nothing AndAlso names.Length > 0 Then
                ' The labels share one format, so a few of them give the width.
                Dim widest As Single = 0
                Dim sampleStep As Integer = Math.Max(1, names.Length \ 10)
                For i As Integer = 0 To names.Length - 1 Step sampleStep
                    widest = Math.Max(widest, g.MeasureString(Convert.ToString(names(i).XValue), xFont).Width)
                Next
                Dim perPoint As Double = plot.Width / Math.Max(0.000001, xMax - xMin)
                Dim stepX As Integer = Math.Max(1, CInt(Math.Ceiling((widest + 10) / perPoint)))
                Using gridPen As Pen = MakePen(area.AxisX.MajorGrid.LineColor, 1, area.AxisX.MajorGrid.LineDashStyle)
                    Using labelBrush As New SolidBrush(area.AxisX.LabelStyle.ForeColor)
                        Dim first As Integer = Math.Max(0, CInt(Math.Ceiling(xMin / stepX)) * stepX)
                        Dim i As Integer = first
                        While i <= Math.Min(names.Length - 1, CInt(Math.Floor(xMax)))
                            Dim px As Single = CSng(plot.Left + (i - xMin) * perPoint)
                            If area.AxisX.MajorGrid.Enabled Then g.DrawLine(gridPen, px, plot.Top, px, plot.Bottom)
                            Dim text As String = Convert.ToString(names(i).XValue)
                            Dim size As SizeF = g.MeasureString(text, xFont)
                            Dim lx As Single = px - size.Width / 2
                            ' Labels that would run past the chart's edges are left out.
                            If lx >= bounds.Left AndAlso lx + size.Width <= bounds.Right Then
                                g.DrawString(text, xFont, labelBrush, lx, plot.Bottom + 3)
                            End If
                            i += stepX
                        End While
                    End Using
                End Using
            End If

            ' Axis lines.
            Using axisPen As New Pen(area.AxisX.LineColor)
                g.DrawLine(axisPen, plot.Left, plot.Bottom, plot.Right, plot.Bottom)
            End Using
            Using axisPen As New Pen(area.AxisY.LineColor)
                g.DrawLine(axisPen, plot.Left, plot.Top, plot.Left, plot.Bottom)
            End Using

            ' The lines, clipped to the plot.
            Dim oldClip As Region = g.Clip
            g.SetClip(plot)
            ' Each series is drawn as a line, with no chart type consulted and no markers, while
            ' the library draws a series by its ChartType, such as columns, points or areas.
            For k As Integer = 0 To list.Count - 1
                Dim p As DataPoint() = points(k)
                Using linePen As Pen = MakePen(LineColor(list(k), k), Math.Max(1, list(k).BorderWidth), list(k).BorderDashStyle)
                    Dim run As New List(Of PointF)
                    For i As Integer = 0 To p.Length - 1
                        Dim y As Double = p(i).YValue
                        If Double.IsNaN(y) OrElse Double.IsInfinity(y) Then
                            DrawRun(g, linePen, run)
                            run.Clear()
                        Else
                            Dim px As Double = plot.Left + (i - xMin) / (xMax - xMin) * plot.Width
                            Dim py As Double = plot.Bottom - (y - yMin) / (yMax - yMin) * plot.Height
                            run.Add(New PointF(CSng(Clamp(px)), CSng(Clamp(py))))
                        End If
                    Next
                    DrawRun(g, linePen, run)
                End Using
            Next
            g.Clip = oldClip

            ' Legends are painted inside the plot rectangle on their Docking side, on top of the
            ' lines, while the library by default places a legend outside the chart area and
            ' shrinks the area to make room for it.
            For Each lg As Legend In Legends
                PaintLegend(g, plot, lg, list)
            Next

            ' The selection being dragged.
            If onScreen AndAlso selecting Then
                Dim r As Rectangle = SelectionRectangle(area)
                Using b As New SolidBrush(Color.FromArgb(70, Color.White))
                    g.FillRectangle(b, r)
                End Using
                Using pen As New Pen(Color.FromArgb(160, Color.White))
                    g.DrawRectangle(pen, r)
                End Using
            End If
        End Sub

        Private Shared Sub DrawRun(g As Graphics, pen As Pen, run As List(Of PointF))
            If run.Count >= 2 Then
                g.DrawLines(pen, run.ToArray())
            ElseIf run.Count = 1 Then
                g.FillEllipse(New SolidBrush(pen.Color), run(0).X - pen.Width, run(0).Y - pen.Width, pen.Width * 2, pen.Width * 2)
            End If
        End Sub

        Private Shared Function Clamp(v As Double) As Double
            Return Math.Max(-100000, Math.Min(100000, v))
        End Function

        ''' <summary>The series' Color, else its BorderColor, else one from the palette.</summary>
        Private Function LineColor(s As Series, index As Integer) As Color
            If Not s.Color.IsEmpty Then Return s.Color
            If Not s.BorderColor.IsEmpty Then Return s.BorderColor
            Dim c As Color = paletteColors(index Mod paletteColors.Length)
            If s.Palette = ChartColorPalette.SemiTransparent OrElse Palette = ChartColorPalette.SemiTransparent Then c = Color.FromArgb(180, c)
            Return c
        End Function

        Private Shared Function MakePen(c As Color, width As Single, style As ChartDashStyle) As Pen
            Dim pen As New Pen(c, width)
            ' Only Dot gives a patterned pen, so Dash, DashDot and DashDotDot come out as solid
            ' lines in this stub, while the library draws each of them with its own dash pattern.
            If style = ChartDashStyle.Dot Then pen.DashStyle = DashStyle.Dot
            Return pen
        End Function

        ''' <summary>A step of 1, 2 or 5 times a power of ten giving about maxTicks steps over range.</summary>
        Private Shared Function NiceStep(range As Double, maxTicks As Integer) As Double
            If range <= 0 OrElse Double.IsNaN(range) OrElse Double.IsInfinity(range) Then Return 1
            Dim raw As Double = range / Math.Max(1, maxTicks)
            Dim power As Double = Math.Pow(10, Math.Floor(Math.Log10(raw)))
            For Each m As Double In {1.0, 2.0, 5.0, 10.0}
                If m * power >= raw Then Return m * power
            Next
            Return 10 * power
        End Function

        ''' <summary>A box of each series' LegendText, inside the plot on the Docking side.</summary>
        Private Sub PaintLegend(g As Graphics, plot As Rectangle, lg As Legend, list As List(Of Series))
            Dim entries As New List(Of Series)
            For Each s As Series In list
                If s.Legend = "" OrElse s.Legend = lg.Name Then entries.Add(s)
            Next
            If entries.Count = 0 Then Return

            Dim lineHeight As Single = lg.Font.GetHeight(g) + 2
            Dim sample As Single = 14
            Dim widest As Single = 0
            For Each s As Series In entries
                widest = Math.Max(widest, g.MeasureString(LegendTextOf(s), lg.Font).Width)
            Next
            Dim w As Single = sample + 6 + widest + 4
            Dim h As Single = lineHeight * entries.Count + 4
            Dim x, y As Single
            Select Case lg.Docking
                Case Docking.Left, Docking.Right
                    x = If(lg.Docking = Docking.Left, plot.Left + 2, plot.Right - 2 - w)
                    y = Align(lg.Alignment, plot.Top + 2, plot.Bottom - 2, h)
                Case Else
                    y = If(lg.Docking = Docking.Top, plot.Top + 2, plot.Bottom - 2 - h)
                    x = Align(lg.Alignment, plot.Left + 2, plot.Right - 2, w)
            End Select

            If Not lg.BackColor.IsEmpty Then
                Using b As New SolidBrush(lg.BackColor)
                    g.FillRectangle(b, x, y, w, h)
                End Using
            End If
            Using textBrush As New SolidBrush(lg.ForeColor)
                For k As Integer = 0 To entries.Count - 1
                    Dim ly As Single = y + 2 + k * lineHeight
                    Using pen As Pen = MakePen(LineColor(entries(k), list.IndexOf(entries(k))), Math.Max(1, entries(k).BorderWidth), entries(k).BorderDashStyle)
                        g.DrawLine(pen, x + 3, ly + lineHeight / 2, x + 3 + sample, ly + lineHeight / 2)
                    End Using
                    g.DrawString(LegendTextOf(entries(k)), lg.Font, textBrush, x + sample + 6, ly)
                Next
            End Using
        End Sub

        Private Shared Function Align(a As StringAlignment, low As Single, high As Single, size As Single) As Single
            Select Case a
                Case StringAlignment.Far
                    Return high - size
                Case StringAlignment.Center
                    Return (low + high - size) / 2
                Case Else
                    Return low
            End Select
        End Function

        Private Shared Function LegendTextOf(s As Series) As String
            If s.LegendText <> "" Then Return s.LegendText
            Return s.Name
        End Function

        ' ---- Zoom by mouse: drag to select, double-click to show everything again. ----

        Private Function SelectionRectangle(area As ChartArea) As Rectangle
            Dim r As Rectangle = Rectangle.FromLTRB(Math.Min(dragStart.X, dragEnd.X), Math.Min(dragStart.Y, dragEnd.Y), Math.Max(dragStart.X, dragEnd.X), Math.Max(dragStart.Y, dragEnd.Y))
            r.Intersect(lastPlot)
            If Not area.CursorX.IsUserSelectionEnabled Then r = New Rectangle(lastPlot.Left, r.Top, lastPlot.Width, r.Height)
            If Not area.CursorY.IsUserSelectionEnabled Then r = New Rectangle(r.Left, lastPlot.Top, r.Width, lastPlot.Height)
            Return r
        End Function

        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            MyBase.OnMouseDown(e)
            If e.Button <> MouseButtons.Left OrElse ChartAreas.Count = 0 Then Return
            Dim area As ChartArea = ChartAreas(0)
            If Not (area.CursorX.IsUserSelectionEnabled OrElse area.CursorY.IsUserSelectionEnabled) Then Return
            If Not lastPlot.Contains(e.Location) Then Return
            selecting = True
            dragStart = e.Location
            dragEnd = e.Location
        End Sub

        Protected Overrides Sub OnMouseMove(e As MouseEventArgs)
            MyBase.OnMouseMove(e)
            If selecting Then
                dragEnd = e.Location
                Invalidate()
            End If
        End Sub

        Protected Overrides Sub OnMouseUp(e As MouseEventArgs)
            MyBase.OnMouseUp(e)
            If Not selecting Then Return
            selecting = False
            dragEnd = e.Location
            Dim area As ChartArea = ChartAreas(0)
            Dim r As Rectangle = SelectionRectangle(area)
            If area.CursorX.IsUserSelectionEnabled AndAlso r.Width >= 4 AndAlso lastPlot.Width > 0 Then
                Dim span As Double = lastXMax - lastXMin
                area.AxisX.ViewMinimum = lastXMin + (r.Left - lastPlot.Left) / lastPlot.Width * span
                area.AxisX.ViewMaximum = lastXMin + (r.Right - lastPlot.Left) / lastPlot.Width * span
            End If
            If area.CursorY.IsUserSelectionEnabled AndAlso r.Height >= 4 AndAlso lastPlot.Height > 0 Then
                Dim span As Double = lastYMax - lastYMin
                area.AxisY.ViewMaximum = lastYMax - (r.Top - lastPlot.Top) / lastPlot.Height * span
                area.AxisY.ViewMinimum = lastYMax - (r.Bottom - lastPlot.Top) / lastPlot.Height * span
            End If
            Invalidate()
        End Sub

        ''' <summary>
        ''' A double-click clears the view range on every axis and shows all points again, while in
        ''' the library a double-click leaves the zoom as it is, and the zoom is reset through the
        ''' scrollbar's reset button or ScaleView.ZoomReset in code.
        ''' </summary>
        Protected Overrides Sub OnMouseDoubleClick(e As MouseEventArgs)
            MyBase.OnMouseDoubleClick(e)
            selecting = False
            For Each area As ChartArea In ChartAreas
                For Each axis As Axis In {area.AxisX, area.AxisY}
                    axis.ViewMinimum = Double.NaN
                    axis.ViewMaximum = Double.NaN
                Next
            Next
            Invalidate()
        End Sub

    End Class

End Namespace
