' A plain renderer stand-in for the .NET Framework chart control, written because Mono's throws
' NotImplementedException at ChartAreas.Add. It has only the members this program calls: the
' settings below are kept as they are set, and the ones the painter does not read (3D style,
' smart labels, value type, axis format) change nothing in the drawing.
Imports System.Collections
Imports System.Collections.Generic
Imports System.Drawing

Namespace System.Windows.Forms.DataVisualization.Charting

    <Flags()>
    Public Enum AntiAliasingStyles
        None = 0
        Text = 1
        Graphics = 2
        All = 3
    End Enum

    Public Enum LightStyle
        None = 0
        Simplistic = 1
        Realistic = 2
    End Enum

    Public Enum SeriesChartType
        Column = 10
        Pie = 17
    End Enum

    ''' <summary>Every palette is painted with the pastel colours.</summary>
    Public Enum ChartColorPalette
        None = 0
        Pastel = 5
    End Enum

    Public Enum LabelOutsidePlotAreaStyle
        Yes = 0
        No = 1
    End Enum

    Public Enum ChartValueType
        Auto = 0
        [Double] = 1
    End Enum

    Public Enum ChartImageFormat
        Png = 1
    End Enum

    ''' <summary>The chart's areas, legends or series, in the order they were added.</summary>
    Public Class ChartNamedElementCollection(Of T)
        Private ReadOnly _owner As Chart
        Friend ReadOnly Items As New List(Of T)

        Friend Sub New(ByVal owner As Chart)
            _owner = owner
        End Sub

        Public Sub Add(ByVal item As T)
            Dim added As Series = TryCast(item, Series)
            If added IsNot Nothing Then added.Owner = _owner
            Items.Add(item)
            _owner.Invalidate()
        End Sub

        Default Public ReadOnly Property Item(ByVal index As Integer) As T
            Get
                Return Items(index)
            End Get
        End Property
    End Class

    Public Class ChartArea3DStyle
        Public Property Enable3D As Boolean
        Public Property IsRightAngleAxes As Boolean = True
        Public Property LightStyle As LightStyle = LightStyle.Simplistic
    End Class

    Public Class LabelStyle
        Public Property Format As String = ""
    End Class

    Public Class Axis
        Public ReadOnly Property LabelStyle As New LabelStyle()
    End Class

    Public Class ChartArea
        Public Property Name As String = ""
        Public Property BackColor As Color = Color.Empty
        Public ReadOnly Property Area3DStyle As New ChartArea3DStyle()
        Public ReadOnly Property AxisY As New Axis()
    End Class

    Public Class Legend
        Public Property Name As String = ""
        Public Property BackColor As Color = Color.Empty
        Public Property Font As Font = Control.DefaultFont
        Public Property IsTextAutoFit As Boolean = True
        Public Property TitleFont As Font = Control.DefaultFont
    End Class

    Public Class SmartLabelStyle
        Public Property AllowOutsidePlotArea As LabelOutsidePlotAreaStyle = LabelOutsidePlotAreaStyle.Yes
    End Class

    Public Class Series
        Friend Owner As Chart

        Public Sub New()
            Points = New DataPointCollection(Me)
        End Sub

        Public Property Name As String = ""
        Public Property ChartArea As String = ""
        Public Property ChartType As SeriesChartType = SeriesChartType.Column
        Public Property Font As Font = Control.DefaultFont
        Public Property LabelFormat As String = ""
        Public Property LabelForeColor As Color = Color.Black
        Public Property Legend As String = ""
        Public Property Palette As ChartColorPalette = ChartColorPalette.None
        Public ReadOnly Property SmartLabelStyle As New SmartLabelStyle()
        Public Property YValueType As ChartValueType = ChartValueType.Auto
        Public Property IsVisibleInLegend As Boolean = True
        Public Property IsValueShownAsLabel As Boolean
        Public ReadOnly Property Points As DataPointCollection

        ''' <summary>The value as its label shows it: through LabelFormat when one is set.</summary>
        Friend Function FormatValue(ByVal value As Double) As String
            If String.IsNullOrEmpty(LabelFormat) Then Return value.ToString()
            If LabelFormat.Contains("{") Then Return String.Format(LabelFormat, value)
            Return value.ToString(LabelFormat)
        End Function
    End Class

    ''' <summary>One point: the X value as text and the first Y value.</summary>
    Friend NotInheritable Class DataPoint
        Friend ReadOnly Label As String
        Friend ReadOnly Value As Double

        Friend Sub New(ByVal label As String, ByVal value As Double)
            Me.Label = label
            Me.Value = value
        End Sub
    End Class

    Public Class DataPointCollection
        Private ReadOnly _series As Series
        Friend ReadOnly Items As New List(Of DataPoint)

        Friend Sub New(ByVal series As Series)
            _series = series
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return Items.Count
            End Get
        End Property

        ''' <summary>
        ''' Replaces the points with one per X value; only the first Y list is used. A Nothing X
        ''' gives empty text, a missing or Nothing Y gives 0.
        ''' </summary>
        Public Sub DataBindXY(ByVal xValue As IEnumerable, ByVal ParamArray yValues() As IEnumerable)
            Items.Clear()
            Dim ys As New List(Of Object)
            If yValues IsNot Nothing AndAlso yValues.Length > 0 AndAlso yValues(0) IsNot Nothing Then
                For Each y As Object In yValues(0)
                    ys.Add(y)
                Next
            End If
            Dim i As Integer = 0
            For Each x As Object In xValue
                Dim y As Object = If(i < ys.Count, ys(i), Nothing)
                Dim label As String = If(x Is Nothing, "", x.ToString())
                Items.Add(New DataPoint(label, If(y Is Nothing, 0.0, Convert.ToDouble(y))))
                i += 1
            Next
            Changed()
        End Sub

        Private Sub Changed()
            If _series.Owner IsNot Nothing Then _series.Owner.Invalidate()
        End Sub
    End Class

End Namespace
