' A stand-in for the framework's chart control, written for this program: the chart area with
' its four axes and the X/Y cursors, holding the settings Form1.Designer.vb gives them.

Imports System.Drawing

Namespace System.Windows.Forms.DataVisualization.Charting

    Public Class ChartArea
        Inherits ChartNamedElement

        Public ReadOnly Property AxisX As New Axis()
        Public ReadOnly Property AxisY As New Axis()
        Public ReadOnly Property AxisX2 As New Axis()
        Public ReadOnly Property AxisY2 As New Axis()
        Public ReadOnly Property CursorX As New Cursor()
        Public ReadOnly Property CursorY As New Cursor()

        Public Property BackColor As Color = Color.White
        Public Property BackImageTransparentColor As Color = Color.Empty
        Public Property BorderColor As Color = Color.Black
        Public Property ShadowColor As Color = Color.FromArgb(128, 0, 0, 0)

        Public Sub New()
        End Sub

        Public Sub New(name As String)
            Me.Name = name
        End Sub
    End Class

    ''' <summary>
    ''' An axis. Minimum and Maximum are NaN until set, and then fix the scale. The view range
    ''' is what a mouse zoom selected (NaN when not zoomed).
    ''' </summary>
    Public Class Axis
        Public Property Minimum As Double = Double.NaN
        Public Property Maximum As Double = Double.NaN
        Public Property IsLabelAutoFit As Boolean = True
        Public Property IsStartedFromZero As Boolean = True
        Public Property LabelAutoFitStyle As LabelAutoFitStyles = LabelAutoFitStyles.None
        Public Property LineColor As Color = Color.Black
        Public Property TitleForeColor As Color = Color.Black
        Public Property TitleFont As Font = New Font("Microsoft Sans Serif", 8.0!)
        Public ReadOnly Property LabelStyle As New LabelStyle()
        Public ReadOnly Property MajorGrid As New Grid()
        Public ReadOnly Property MinorGrid As New Grid() With {.Enabled = False}
        Public ReadOnly Property MajorTickMark As New TickMark()
        Public ReadOnly Property MinorTickMark As New TickMark() With {.Enabled = False}

        Friend ViewMinimum As Double = Double.NaN
        Friend ViewMaximum As Double = Double.NaN

        Friend ReadOnly Property IsZoomed As Boolean
            Get
                Return Not Double.IsNaN(ViewMinimum) AndAlso Not Double.IsNaN(ViewMaximum)
            End Get
        End Property
    End Class

    Public Class LabelStyle
        Public Property Font As Font = New Font("Microsoft Sans Serif", 8.0!)
        Public Property ForeColor As Color = Color.Black
        Public Property IsEndLabelVisible As Boolean = True
    End Class

    Public Class Grid
        Public Property Enabled As Boolean = True
        Public Property LineColor As Color = Color.Black
        Public Property LineDashStyle As ChartDashStyle = ChartDashStyle.Solid
    End Class

    Public Class TickMark
        Inherits Grid
    End Class

    ''' <summary>Whether the user may select (and so zoom to) a range along one axis.</summary>
    Public Class Cursor
        Public Property IsUserSelectionEnabled As Boolean = False
    End Class

End Namespace
