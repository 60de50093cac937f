' A stand-in for the framework's chart control, written for this program: exports the points
' of every series as a DataSet, one table per series named after it, one row (X, Y) per point.

Imports System.Data

Namespace System.Windows.Forms.DataVisualization.Charting

    Public Class DataManipulator
        Private ReadOnly chart As Chart

        Friend Sub New(chart As Chart)
            Me.chart = chart
        End Sub

        ''' <summary>
        ''' One DataTable per series, in series order, named after the series. Each row holds the
        ''' point's X as it was added, then its Y, in the order the points came.
        ''' </summary>
        Public Function ExportSeriesValues() As DataSet
            Dim ds As New DataSet()
            For Each s As Series In chart.Series
                Dim table As New DataTable(s.Name)
                table.Columns.Add("X", GetType(Object))
                table.Columns.Add("Y", GetType(Double))
                For Each p As DataPoint In s.Points.ToArray()
                    table.Rows.Add(p.XValue, p.YValue)
                Next
                ds.Tables.Add(table)
            Next
            Return ds
        End Function
    End Class

End Namespace
