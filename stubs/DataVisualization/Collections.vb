' A stand-in for the framework's chart control, written for this program: the named elements
' and their collections, reached by index (ChartAreas(0)) or by name (Series("Series2")).

Imports System.Collections.ObjectModel

Namespace System.Windows.Forms.DataVisualization.Charting

    ''' <summary>
    ''' Named chart elements sit in collections that find an element by name; inserting or replacing
    ''' one links a Series to the owning chart, and every change asks that chart to repaint.
    ''' </summary>
    Public MustInherit Class ChartNamedElement
        Public Property Name As String = ""

        Public Overrides Function ToString() As String
            Return Name
        End Function
    End Class

    Public Class ChartNamedElementCollection(Of T As ChartNamedElement)
        Inherits Collection(Of T)

        Friend ReadOnly Chart As Chart

        Friend Sub New(chart As Chart)
            Me.Chart = chart
        End Sub

        Default Public Overloads ReadOnly Property Item(name As String) As T
            Get
                Dim found As T = FindByName(name)
                If found Is Nothing Then Throw New ArgumentException("No chart element is named '" & name & "'.")
                Return found
            End Get
        End Property

        Public Function FindByName(name As String) As T
            For Each element As T In Me
                If element.Name = name Then Return element
            Next
            Return Nothing
        End Function

        ''' <summary>
        ''' Unlike the framework's collection, which throws ArgumentException when an added
        ''' element's name is already taken, this stub accepts duplicate names.
        ''' </summary>
        Protected Overrides Sub InsertItem(index As Integer, item As T)
            MyBase.InsertItem(index, item)
            Changed(item)
        End Sub

        Protected Overrides Sub SetItem(index As Integer, item As T)
            MyBase.SetItem(index, item)
            Changed(item)
        End Sub

        Protected Overrides Sub RemoveItem(index As Integer)
            MyBase.RemoveItem(index)
            Chart.RequestRepaint()
        End Sub

        Private Sub Changed(item As T)
            Dim s As Series = TryCast(item, Series)
            If s IsNot Nothing Then s.Chart = Chart
            Chart.RequestRepaint()
        End Sub
    End Class

    Public Class ChartAreaCollection
        Inherits ChartNamedElementCollection(Of ChartArea)

        Friend Sub New(chart As Chart)
            MyBase.New(chart)
        End Sub
    End Class

    Public Class LegendCollection
        Inherits ChartNamedElementCollection(Of Legend)

        Friend Sub New(chart As Chart)
            MyBase.New(chart)
        End Sub
    End Class

    Public Class SeriesCollection
        Inherits ChartNamedElementCollection(Of Series)

        Friend Sub New(chart As Chart)
            MyBase.New(chart)
        End Sub
    End Class

End Namespace
