' Stand-in for the Visual Basic Power Packs shapes (Microsoft.VisualBasic.PowerPacks): a
' ShapeContainer control that paints the line shapes placed on it.
Namespace Microsoft.VisualBasic.PowerPacks

    ''' <summary>A shape drawn by its ShapeContainer.</summary>
    Public MustInherit Class Shape
        Inherits System.ComponentModel.Component

        Private m_BorderColor As Color = SystemColors.WindowText
        Private m_BorderWidth As Integer = 1

        Public Property Name As String

        ''' <summary>The container that draws this shape.</summary>
        Public Property Parent As ShapeContainer

        Public Property BorderColor() As Color
            Get
                Return m_BorderColor
            End Get
            Set(ByVal value As Color)
                m_BorderColor = value
                Invalidate()
            End Set
        End Property

        Public Property BorderWidth() As Integer
            Get
                Return m_BorderWidth
            End Get
            Set(ByVal value As Integer)
                m_BorderWidth = value
                Invalidate()
            End Set
        End Property

        Protected Sub Invalidate()
            If Parent IsNot Nothing Then Parent.Invalidate()
        End Sub

        Protected Friend MustOverride Sub Draw(ByVal g As Graphics)
    End Class

    ''' <summary>A straight line from (X1, Y1) to (X2, Y2) in its container's coordinates.</summary>
    Public Class LineShape
        Inherits Shape

        Private m_X1, m_Y1, m_X2, m_Y2 As Integer

        Public Property X1() As Integer
            Get
                Return m_X1
            End Get
            Set(ByVal value As Integer)
                m_X1 = value
                Invalidate()
            End Set
        End Property

        Public Property Y1() As Integer
            Get
                Return m_Y1
            End Get
            Set(ByVal value As Integer)
                m_Y1 = value
                Invalidate()
            End Set
        End Property

        Public Property X2() As Integer
            Get
                Return m_X2
            End Get
            Set(ByVal value As Integer)
                m_X2 = value
                Invalidate()
            End Set
        End Property

        Public Property Y2() As Integer
            Get
                Return m_Y2
            End Get
            Set(ByVal value As Integer)
                m_Y2 = value
                Invalidate()
            End Set
        End Property

        Protected Friend Overrides Sub Draw(ByVal g As Graphics)
            Using pen As New Pen(BorderColor, BorderWidth)
                g.DrawLine(pen, X1, Y1, X2, Y2)
            End Using
        End Sub
    End Class

    ''' <summary>The shapes of a ShapeContainer.</summary>
    Public Class ShapeCollection
        Private ReadOnly m_Owner As ShapeContainer
        Private ReadOnly m_List As New List(Of Shape)

        Friend Sub New(ByVal Owner As ShapeContainer)
            m_Owner = Owner
        End Sub

        ''' <summary>
        ''' Only AddRange fills this collection, and nothing takes a shape out of it, while the
        ''' Power Packs ShapeCollection also offers Add, Remove and Clear.
        ''' </summary>
        Public Sub AddRange(ByVal Shapes() As Shape)
            For Each s As Shape In Shapes
                s.Parent = m_Owner
                m_List.Add(s)
            Next
            m_Owner.Invalidate()
        End Sub

        Friend ReadOnly Property Items() As IEnumerable(Of Shape)
            Get
                Return m_List
            End Get
        End Property
    End Class

    ''' <summary>A control that hosts shapes and paints them.</summary>
    Public Class ShapeContainer
        Inherits Control

        Private ReadOnly m_Shapes As ShapeCollection

        Public Sub New()
            m_Shapes = New ShapeCollection(Me)
            SetStyle(ControlStyles.ResizeRedraw, True)
        End Sub

        Public ReadOnly Property Shapes() As ShapeCollection
            Get
                Return m_Shapes
            End Get
        End Property

        ''' <summary>
        ''' The shapes are only painted here: unlike the Power Packs shapes, which raise Click and
        ''' mouse events of their own, these shapes get no input and are never hit-tested.
        ''' </summary>
        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            For Each s As Shape In m_Shapes.Items
                s.Draw(e.Graphics)
            Next
        End Sub
    End Class

End Namespace
