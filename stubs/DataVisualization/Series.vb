' A stand-in for the framework's chart control, written for this program: a series of points
' drawn as a line, and its point collection. Points may be added from a worker thread.

Imports System.Drawing

Namespace System.Windows.Forms.DataVisualization.Charting

    Public Class Series
        Inherits ChartNamedElement

        Public Property BorderColor As Color = Color.Empty
        Public Property BorderDashStyle As ChartDashStyle = ChartDashStyle.Solid
        Public Property BorderWidth As Integer = 1
        Public Property ChartArea As String = ""
        Public Property ChartType As SeriesChartType = SeriesChartType.FastLine
        Public Property Color As Color = Color.Empty
        Public Property Font As Font = New Font("Microsoft Sans Serif", 8.0!)
        Public Property LabelBackColor As Color = Color.Empty
        Public Property LabelBorderColor As Color = Color.Empty
        Public Property LabelForeColor As Color = Color.Black
        Public Property Legend As String = ""
        Public Property LegendText As String = ""
        Public Property MarkerBorderColor As Color = Color.Empty
        Public Property MarkerColor As Color = Color.Empty
        Public Property MarkerImageTransparentColor As Color = Color.Empty
        Public Property Palette As ChartColorPalette = ChartColorPalette.None
        Public Property YValuesPerPoint As Integer = 1
        Public ReadOnly Property Points As DataPointCollection

        Friend Chart As Chart

        Public Sub New()
            Points = New DataPointCollection(Me)
        End Sub

        Public Sub New(name As String)
            Me.New()
            Me.Name = name
        End Sub
    End Class

    ''' <summary>One point: its X exactly as it was added (the program passes text) and its Y.</summary>
    Public Class DataPoint
        Public ReadOnly Property XValue As Object
        Public ReadOnly Property YValue As Double

        Public Sub New(xValue As Object, yValue As Double)
            Me.XValue = xValue
            Me.YValue = yValue
        End Sub
    End Class

    Public Class DataPointCollection
        Private ReadOnly owner As Series
        Private ReadOnly list As New List(Of DataPoint)

        Friend Sub New(owner As Series)
            Me.owner = owner
        End Sub

        ''' <summary>Adds a point and returns its index. The chart repaints.</summary>
        Public Function AddXY(xValue As Object, yValue As Object) As Integer
            Dim y As Double = Convert.ToDouble(yValue, Globalization.CultureInfo.CurrentCulture)
            Dim index As Integer
            SyncLock list
                list.Add(New DataPoint(xValue, y))
                index = list.Count - 1
            End SyncLock
            If owner.Chart IsNot Nothing Then owner.Chart.RequestRepaint()
            Return index
        End Function

        Public ReadOnly Property Count As Integer
            Get
                SyncLock list
                    Return list.Count
                End SyncLock
            End Get
        End Property

        Default Public ReadOnly Property Item(index As Integer) As DataPoint
            Get
                SyncLock list
                    Return list(index)
                End SyncLock
            End Get
        End Property

        ''' <summary>A copy of the points, safe to walk while points are being added.</summary>
        Friend Function ToArray() As DataPoint()
            SyncLock list
                Return list.ToArray()
            End SyncLock
        End Function
    End Class

End Namespace
