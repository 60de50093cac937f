' A stand-in for the framework's chart control, written for this program: a legend, drawn
' inside its chart area on the Docking side, listing each series' LegendText.

Imports System.Drawing

Namespace System.Windows.Forms.DataVisualization.Charting

    Public Class Legend
        Inherits ChartNamedElement

        Public Property Alignment As StringAlignment = StringAlignment.Near
        Public Property BackColor As Color = Color.Empty
        Public Property DockedToChartArea As String = ""
        Public Property Docking As Docking = Docking.Right
        Public Property Font As Font = New Font("Microsoft Sans Serif", 8.0!)
        Public Property ForeColor As Color = Color.Black
        Public Property IsTextAutoFit As Boolean = True
        Public Property TitleBackColor As Color = Color.Empty
        Public Property TitleForeColor As Color = Color.Black

        Public Sub New()
        End Sub

        Public Sub New(name As String)
            Me.Name = name
        End Sub
    End Class

End Namespace
