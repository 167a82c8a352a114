' Stands in for Visual Basic Power Packs (Microsoft.VisualBasic.PowerPacks.Vs.dll): ShapeContainer, a transparent
' control that draws its shapes, and LineShape, a line between two points of the container.
Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms

Namespace Microsoft.VisualBasic.PowerPacks

    Public MustInherit Class Shape
        Inherits Component
        Friend Owner As ShapeContainer

        Public Property Name As String

        Protected Sub Changed()
            If Owner IsNot Nothing Then Owner.Invalidate()
        End Sub

        Friend MustOverride Sub Draw(g As Graphics)
    End Class

    Public Class LineShape
        Inherits Shape
        Private _x1, _x2, _y1, _y2 As Integer

        Public Property X1 As Integer
            Get
                Return _x1
            End Get
            Set(value As Integer)
                _x1 = value
                Changed()
            End Set
        End Property

        Public Property X2 As Integer
            Get
                Return _x2
            End Get
            Set(value As Integer)
                _x2 = value
                Changed()
            End Set
        End Property

        Public Property Y1 As Integer
            Get
                Return _y1
            End Get
            Set(value As Integer)
                _y1 = value
                Changed()
            End Set
        End Property

        Public Property Y2 As Integer
            Get
                Return _y2
            End Get
            Set(value As Integer)
                _y2 = value
                Changed()
            End Set
        End Property

        Friend Overrides Sub Draw(g As Graphics)
            ' Always draws in black, one pixel wide, while Power Packs' LineShape takes its color,
            ' width and style from BorderColor, BorderWidth and BorderStyle, which this stub does
            ' not have.
            g.DrawLine(Pens.Black, _x1, _y1, _x2, _y2)
        End Sub
    End Class

    Public Class ShapeCollection
        Friend ReadOnly List As New List(Of Shape)
        Private ReadOnly _owner As ShapeContainer

        Friend Sub New(owner As ShapeContainer)
            _owner = owner
        End Sub

        Public Sub AddRange(shapes As Shape())
            For Each s In shapes
                s.Owner = _owner
                List.Add(s)
            Next
            _owner.Invalidate()
        End Sub
    End Class

    Public Class ShapeContainer
        Inherits UserControl

        Public ReadOnly Property Shapes As ShapeCollection

        Public Sub New()
            SetStyle(ControlStyles.SupportsTransparentBackColor Or ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint, True)
            BackColor = Color.Transparent
            Shapes = New ShapeCollection(Me)
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            For Each s In Shapes.List
                s.Draw(e.Graphics)
            Next
        End Sub
    End Class

End Namespace
