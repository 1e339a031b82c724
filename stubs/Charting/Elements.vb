' Stand-in for the element and collection classes of the framework's Charting namespace (Mono
' ships only a shell of them): series and their points, chart areas and their axes, legends and
' titles, with only the members that fStats, db.3 and db.4 use. They keep what is set; Chart.vb
' paints from them.
Namespace System.Windows.Forms.DataVisualization.Charting

    Public Enum SeriesChartType
        Bar
        Column
        Doughnut
    End Enum

    Public Enum ChartDashStyle
        NotSet
        Solid
    End Enum

    ''' <summary>
    ''' Base of everything a chart collection holds: the name it is found by, and the chart it
    ''' belongs to, which is set when it is added.
    ''' </summary>
    Public Class ChartNamedElement
        Public Property Name As String = ""
        Friend oChart As Chart
    End Class

    ''' <summary>
    ''' Elements in the order added, found by position or by name, e.g. Series("Saves"). Adding or
    ''' clearing repaints the chart.
    ''' </summary>
    Public Class ChartNamedElementCollection(Of T As ChartNamedElement)
        Inherits Collection(Of T)

        Friend oChart As Chart

        Friend Sub New(oOwner As Chart)
            oChart = oOwner
        End Sub

        ''' <summary>
        ''' Throws ArgumentException when no element has that name, as the callers expect a hit.
        ''' </summary>
        Default Public Overloads ReadOnly Property Item(sName As String) As T
            Get
                For Each oElement As T In Me
                    If oElement.Name = sName Then Return oElement
                Next
                Throw New ArgumentException("No chart element is named '" & sName & "'.")
            End Get
        End Property

        Protected Overrides Sub InsertItem(iIndex As Integer, oItem As T)
            oItem.oChart = oChart
            MyBase.InsertItem(iIndex, oItem)
            oChart.Repaint()
        End Sub

        Protected Overrides Sub ClearItems()
            MyBase.ClearItems()
            oChart.Repaint()
        End Sub
    End Class

    Public Class SeriesCollection
        Inherits ChartNamedElementCollection(Of Series)

        Friend Sub New(oOwner As Chart)
            MyBase.New(oOwner)
        End Sub

        ''' <summary>
        ''' Adds an empty series with only its name set; with no ChartArea or Legend named it is
        ''' drawn in the first chart area and listed in the first legend.
        ''' </summary>
        Public Overloads Function Add(sName As String) As Series
            Dim oSeries As New Series
            oSeries.Name = sName
            Add(oSeries)
            Return oSeries
        End Function
    End Class

    Public Class Series
        Inherits ChartNamedElement

        Private dicCustomProperties As New Dictionary(Of String, String)

        Public Property ChartArea As String = ""
        Public Property ChartType As SeriesChartType = SeriesChartType.Column
        Public Property Legend As String = ""
        ''' <summary>Colour of the bars; Empty leaves the chart's own colour.</summary>
        Public Property Color As Color = Color.Empty
        Public Property IsValueShownAsLabel As Boolean
        ''' <summary>Kept only: the stand-in always writes the value beside each bar.</summary>
        Public Property Label As String = ""
        ''' <summary>Font of the values written beside the bars; Nothing uses the chart's font.</summary>
        Public Property Font As Font
        Public ReadOnly Property Points As DataPointCollection

        Public Sub New()
            Points = New DataPointCollection(Me)
        End Sub

        ''' <summary>
        ''' Custom properties such as PieLabelStyle; they are kept, but no painting reads them.
        ''' </summary>
        Default Public Property Item(sName As String) As String
            Get
                If dicCustomProperties.ContainsKey(sName) Then Return dicCustomProperties(sName)
                Return ""
            End Get
            Set(sValue As String)
                dicCustomProperties(sName) = sValue
            End Set
        End Property
    End Class

    ''' <summary>
    ''' One point: the text shown for its X value and the Y value that sets the bar's length. Its
    ''' fields and the collection's list are public so that tests can read what a chart holds.
    ''' </summary>
    Public Class DataPoint
        Public sLabel As String
        Public dValue As Double
    End Class

    Public Class DataPointCollection
        Friend oSeries As Series
        Public ReadOnly lstPoints As New List(Of DataPoint)

        Friend Sub New(oOwner As Series)
            oSeries = oOwner
        End Sub

        ''' <summary>
        ''' Adds a point and returns its index, e.g. AddXY("Rovers", 32) draws a bar labelled
        ''' Rovers that is 32 long. A Y that is not a number throws, as the callers expect.
        ''' </summary>
        Public Function AddXY(oXValue As Object, oYValue As Object) As Integer
            Dim oPoint As New DataPoint
            oPoint.sLabel = CStr(oXValue)
            oPoint.dValue = CDbl(oYValue)
            lstPoints.Add(oPoint)
            If oSeries.oChart IsNot Nothing Then oSeries.oChart.Repaint()
            Return lstPoints.Count - 1
        End Function
    End Class

    Public Class ChartArea
        Inherits ChartNamedElement

        Public ReadOnly Property AxisX As New Axis
        Public ReadOnly Property AxisY As New Axis
        ''' <summary>Fills the area behind the bars; Empty and Transparent fill nothing.</summary>
        Public Property BackColor As Color = Color.Empty
        Public ReadOnly Property Area3DStyle As New ChartArea3DStyle
    End Class

    ''' <summary>Kept only: the stand-in paints flat.</summary>
    Public Class ChartArea3DStyle
        Public Property Enable3D As Boolean
    End Class

    ''' <summary>
    ''' AxisX runs along the point labels and AxisY along the values. Interval and MajorGrid are
    ''' kept only: every point is labelled and no grid is drawn.
    ''' </summary>
    Public Class Axis
        Public Property Title As String = ""
        Public Property TitleFont As Font
        Public Property Interval As Double
        Public ReadOnly Property LabelStyle As New LabelStyle
        Public ReadOnly Property MajorGrid As New Grid
    End Class

    ''' <summary>
    ''' Font and turn in degrees of the point labels, e.g. Angle -90 writes them upwards under
    ''' columns.
    ''' </summary>
    Public Class LabelStyle
        Public Property Font As Font
        Public Property Angle As Integer
    End Class

    Public Class Grid
        Public Property LineWidth As Integer = 1
    End Class

    ''' <summary>An enabled legend lists the names of its series in a line under the titles.</summary>
    Public Class Legend
        Inherits ChartNamedElement

        Public Property Enabled As Boolean = True
    End Class

    Public Class Title
        Inherits ChartNamedElement

        Public Property Text As String = ""
        Public Property Font As Font
    End Class

End Namespace
