' Stands in for Syncfusion's ChartSeries and its points, styles and pie settings
' (Syncfusion.Chart.Windows): what the certificate's pie chart fills and ChartControl draws.
Namespace Windows.Forms.Chart

    Public Class ChartSeries

        Public Sub New()
        End Sub

        Public Sub New(ByVal name As String, ByVal type As ChartSeriesType)
            Me.Name = name
            Me.Text = name
            Me.Type = type
        End Sub

        Public Property Name As String
        Public Property Text As String
        Public Property StackingGroup As String
        Public Property Type As ChartSeriesType
        Public ReadOnly Property Points As New ChartPointIndexer
        ''' <summary>The style of the whole series.</summary>
        Public ReadOnly Property Style As New ChartStyleInfo
        ''' <summary>The style of each point, by the point's index.</summary>
        Public ReadOnly Property Styles As New ChartStyleInfoIndexer
        Public ReadOnly Property ConfigItems As New ChartConfigItemCollection
        ''' <summary>Every slice drawn ExplosionOffset pixels out from the centre.</summary>
        Public Property ExplodedAll As Boolean
        Public Property ExplosionOffset As Single
        Public Property OptimizePiePointPositions As Boolean

    End Class

    Public Enum ChartSeriesType
        Pie = 0
    End Enum

    Public Class ChartPoint

        Friend Sub New(ByVal y As Double)
            YValues = {y}
        End Sub

        Public ReadOnly Property YValues As Double()

    End Class

    Public Class ChartPointIndexer

        Private ReadOnly tocke As New List(Of ChartPoint)

        ''' <summary>A pie takes its points in order; their X values play no part.</summary>
        Public Sub Add(ByVal x As Double, ByVal y As Double)
            tocke.Add(New ChartPoint(y))
        End Sub

        Default Public ReadOnly Property Item(ByVal index As Integer) As ChartPoint
            Get
                Return tocke(index)
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Return tocke.Count
            End Get
        End Property

    End Class

    Public Class ChartStyleInfo
        ''' <summary>The label of a point.</summary>
        Public Property Text As String = ""
        ''' <summary>Whether the points' labels are drawn (read from the series' style).</summary>
        Public Property DisplayText As Boolean
        Public ReadOnly Property Font As New ChartFontInfo
    End Class

    Public Class ChartStyleInfoIndexer

        Private ReadOnly stili As New Dictionary(Of Integer, ChartStyleInfo)

        ''' <summary>The style of the point with this index, made on first use.</summary>
        Default Public ReadOnly Property Item(ByVal index As Integer) As ChartStyleInfo
            Get
                If Not stili.ContainsKey(index) Then stili(index) = New ChartStyleInfo
                Return stili(index)
            End Get
        End Property

    End Class

    Public Class ChartFontInfo
        Public Property Facename As String = "Arial"
        Public Property Size As Single = 8
        Public Property FontStyle As FontStyle

        Friend Function Ustvari() As Font
            Return New Font(Facename, Size, FontStyle)
        End Function
    End Class

    Public Class ChartConfigItemCollection
        Public ReadOnly Property PieItem As New ChartPieConfigItem
    End Class

    Public Class ChartPieConfigItem
        ''' <summary>Degrees clockwise from three o'clock where the first slice starts.</summary>
        Public Property AngleOffset As Single
        Public Property LabelStyle As ChartAccumulationLabelStyle
        Public Property PieWithSameRadius As Boolean
    End Class

    ''' <summary>The only label position the program uses: inside the slice.</summary>
    Public Enum ChartAccumulationLabelStyle
        Inside = 0
    End Enum

End Namespace
