' A stand-in for the framework's chart control, written for this program: the enums that
' Form1.Designer.vb sets, with only the values it uses (and a default where one is needed).

Namespace System.Windows.Forms.DataVisualization.Charting

    Public Enum ChartColorPalette
        None
        SemiTransparent
    End Enum

    Public Enum ChartDashStyle
        NotSet
        Dot
        Solid
    End Enum

    Public Enum ChartImageAlignmentStyle
        TopLeft
        BottomLeft
    End Enum

    Public Enum Docking
        Top
        Right
        Bottom
        Left
    End Enum

    Public Enum LabelAutoFitStyles
        None = 0
    End Enum

    Public Enum SeriesChartType
        FastLine
    End Enum

End Namespace
