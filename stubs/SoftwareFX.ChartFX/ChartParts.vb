' Stands in for Chart FX for .NET 6.2 (SoftwareFX.ChartFX.dll): the settings objects, collections and enums that the
' forms set on a Chart. Each one tells its chart to repaint when it changes.
Imports System.Drawing

Namespace SoftwareFX.ChartFX

    Public Enum Gallery
        Lines
        Pie
    End Enum

    ''' <summary>Bit 1: horizontal lines at the value ticks; bit 2: vertical lines at the points.</summary>
    <Flags>
    Public Enum ChartGrid
        None = 0
        Both = 3
        HorizVert = 3
    End Enum

    Public Enum AxisFormat
        General
        Currency
    End Enum

    Public Enum BorderEffect
        None
        Raised
    End Enum

    ''' <summary>Base of the parts: a change repaints the owning chart.</summary>
    Public MustInherit Class ChartPart
        Friend Owner As Chart

        Protected Sub Changed()
            If Owner IsNot Nothing Then Owner.Invalidate()
        End Sub
    End Class

    Public Class Title
        Inherits ChartPart
        Private _text As String = ""

        Public Property Text As String
            Get
                Return _text
            End Get
            Set(value As String)
                _text = If(value, "")
                Changed()
            End Set
        End Property
    End Class

    Public Class TitleDockable
        Inherits Title
    End Class

    ''' <summary>The chart's titles, drawn top down; reading an index past the end adds empty titles up to it.</summary>
    Public Class TitleCollection
        Inherits ChartPart
        Friend ReadOnly List As New List(Of TitleDockable)

        Default Public ReadOnly Property Item(index As Integer) As TitleDockable
            Get
                While List.Count <= index
                    List.Add(New TitleDockable With {.Owner = Owner})
                End While
                Return List(index)
            End Get
        End Property

        Public Sub AddRange(titles As TitleDockable())
            For Each t In titles
                t.Owner = Owner
                List.Add(t)
            Next
            Changed()
        End Sub
    End Class

    Public Class ValueFormat
        Inherits ChartPart
        Private _format As AxisFormat

        Public Property Format As AxisFormat
            Get
                Return _format
            End Get
            Set(value As AxisFormat)
                _format = value
                Changed()
            End Set
        End Property

        Friend Function Text(v As Double) As String
            Return If(_format = AxisFormat.Currency, v.ToString("C"), v.ToString("#,##0.##"))
        End Function
    End Class

    Public Class Axis
        Inherits ChartPart
        Private _font As Font
        Private _labelAngle As Integer
        Public ReadOnly Property Title As New Title
        Public ReadOnly Property LabelsFormat As New ValueFormat

        Friend Sub Attach(c As Chart)
            Owner = c
            Title.Owner = c
            LabelsFormat.Owner = c
        End Sub

        ''' <summary>Kept only: the scale always fits the values and takes in zero.</summary>
        Public Property AutoScale As Boolean = True

        ''' <summary>Font of the axis labels; Nothing means the chart's font.</summary>
        Public Property Font As Font
            Get
                Return _font
            End Get
            Set(value As Font)
                _font = value
                Changed()
            End Set
        End Property

        ''' <summary>Rotation of the labels in degrees, counterclockwise.</summary>
        Public Property LabelAngle As Integer
            Get
                Return _labelAngle
            End Get
            Set(value As Integer)
                _labelAngle = value
                Changed()
            End Set
        End Property
    End Class

    ''' <summary>Axis(0) is the value axis (AxisY), Axis(1) a second value axis, Axis(2) the category axis (AxisX).</summary>
    Public Class AxisCollection
        Private ReadOnly _axes As Axis()

        Friend Sub New(ParamArray axes As Axis())
            _axes = axes
        End Sub

        Default Public ReadOnly Property Item(index As Integer) As Axis
            Get
                Return _axes(index)
            End Get
        End Property
    End Class

    Public Class SeriesAttributes
        Inherits ChartPart
        Private _color As Color = Color.Empty

        Public Property Color As Color
            Get
                Return _color
            End Get
            Set(value As Color)
                _color = value
                Changed()
            End Set
        End Property
    End Class

    ''' <summary>Per-series attributes, by series index.</summary>
    Public Class SeriesAttributesCollection
        Inherits ChartPart
        Friend ReadOnly List As New List(Of SeriesAttributes)

        Public Sub AddRange(series As SeriesAttributes())
            For Each s In series
                s.Owner = Owner
                List.Add(s)
            Next
            Changed()
        End Sub
    End Class

    Public Class LegendBox
        Inherits ChartPart
        Private _autoSize As Boolean = True
        Private _height, _width As Integer

        ''' <summary>True: the legend is as wide as its entries. False: it is Width pixels wide (0 hides it).</summary>
        Public Property AutoSize As Boolean
            Get
                Return _autoSize
            End Get
            Set(value As Boolean)
                _autoSize = value
                Changed()
            End Set
        End Property

        Public Property Height As Integer
            Get
                Return _height
            End Get
            Set(value As Integer)
                _height = value
                Changed()
            End Set
        End Property

        Public Property Width As Integer
            Get
                Return _width
            End Get
            Set(value As Integer)
                _width = value
                Changed()
            End Set
        End Property
    End Class

    ''' <summary>Settings of the data editor window, which this stand-in does not show.</summary>
    Public Class DataEditorObj
        Public Property ShowHiddenSeries As Boolean
    End Class

    Public Class DataSourceSettings
        Private ReadOnly _chart As Chart
        Private _dataSource As Object

        Friend Sub New(c As Chart)
            _chart = c
        End Sub

        ''' <summary>An IDataReader (read to its end and closed) or an array of numbers; the chart draws its values.</summary>
        Public Property DataSource As Object
            Get
                Return _dataSource
            End Get
            Set(value As Object)
                _dataSource = value
                _chart.LoadData(value)
            End Set
        End Property
    End Class

End Namespace

Namespace SoftwareFX.ChartFX.GalleryObj

    ''' <summary>Settings of the pie gallery. DoughnutThickness applies to doughnuts, which this stand-in does not draw.</summary>
    Public Class Pie
        Public Property DoughnutThickness As Short
        Public Property LineBreak As Short
    End Class

End Namespace
