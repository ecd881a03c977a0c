' Stands in for Microsoft.VisualBasic.PowerPacks (Visual Basic Power Packs): the line and shape
' controls. A ShapeContainer sits behind the other controls of its parent and draws the border
' of each visible RectangleShape; a selected shape receives the container's key presses.
Imports System.Drawing.Drawing2D

Namespace Microsoft.VisualBasic.PowerPacks

    ''' <summary>
    ''' Only rectangle borders are drawn: a shape repaints through the container it is attached to,
    ''' and the container passes its key presses to the selected enabled shape; unlike Power Packs,
    ''' shapes here have no fill, Parent property or mouse events.
    ''' </summary>
    Public MustInherit Class Shape
        Private _visible As Boolean = True
        Friend Container As ShapeContainer
        Public Property Name As String
        Public Property Enabled As Boolean = True
        Public Event KeyDown As KeyEventHandler

        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(value As Boolean)
                _visible = value
                Invalidate()
            End Set
        End Property

        Protected Sub Invalidate()
            If Container IsNot Nothing Then Container.Invalidate()
        End Sub

        ''' <summary>Gives the keyboard focus to the shape (through its container).</summary>
        Public Sub [Select]()
            If Container Is Nothing Then Return
            Container.Selected = Me
            Container.Focus()
        End Sub

        Friend Sub RaiseKeyDown(e As KeyEventArgs)
            RaiseEvent KeyDown(Me, e)
        End Sub

        Friend MustOverride Sub Draw(g As Graphics)
    End Class

    Public Class RectangleShape
        Inherits Shape
        Private _borderColor As Color = SystemColors.WindowText
        Private _location As Point
        Private _size As New Size(75, 23)
        Public Property SelectionColor As Color = SystemColors.Highlight
        Public Property BorderStyle As DashStyle = DashStyle.Solid

        Public Property BorderColor As Color
            Get
                Return _borderColor
            End Get
            Set(value As Color)
                _borderColor = value
                Invalidate()
            End Set
        End Property

        Public Property Location As Point
            Get
                Return _location
            End Get
            Set(value As Point)
                _location = value
                Invalidate()
            End Set
        End Property

        Public Property Size As Size
            Get
                Return _size
            End Get
            Set(value As Size)
                _size = value
                Invalidate()
            End Set
        End Property

        Friend Overrides Sub Draw(g As Graphics)
            If Not Visible OrElse BorderColor.A = 0 Then Return
            Using p As New Pen(BorderColor)
                If BorderStyle <> DashStyle.Custom Then p.DashStyle = BorderStyle
                g.DrawRectangle(p, New Rectangle(Location, Size))
            End Using
        End Sub
    End Class

    Public Class ShapeCollection
        Inherits List(Of Shape)
        Private ReadOnly _owner As ShapeContainer

        Friend Sub New(owner As ShapeContainer)
            _owner = owner
        End Sub

        ''' <summary>
        ''' Only this method attaches shapes; one put in through the inherited Add is drawn but
        ''' never repaints on change and ignores Select, unlike Power Packs.
        ''' </summary>
        Public Overloads Sub AddRange(shapes As Shape())
            For Each s In shapes
                s.Container = _owner
                Add(s)
            Next
            _owner.Invalidate()
        End Sub
    End Class

    Public Class ShapeContainer
        Inherits UserControl
        Friend Selected As Shape
        Public ReadOnly Property Shapes As ShapeCollection

        Public Sub New()
            Shapes = New ShapeCollection(Me)
            SetStyle(ControlStyles.SupportsTransparentBackColor Or ControlStyles.ResizeRedraw, True)
            BackColor = Color.Transparent
        End Sub

        ' The container covers its parent, so it stays at the back of the parent's controls.
        Protected Overrides Sub OnParentChanged(e As EventArgs)
            MyBase.OnParentChanged(e)
            If Parent Is Nothing Then Return
            RemoveHandler Parent.ControlAdded, AddressOf SiblingAdded
            AddHandler Parent.ControlAdded, AddressOf SiblingAdded
            SendToBack()
        End Sub

        Private Sub SiblingAdded(sender As Object, e As ControlEventArgs)
            If e.Control IsNot Me AndAlso Parent Is sender Then SendToBack()
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            For Each s In Shapes
                s.Draw(e.Graphics)
            Next
        End Sub

        Protected Overrides Sub OnKeyDown(e As KeyEventArgs)
            MyBase.OnKeyDown(e)
            If Selected IsNot Nothing AndAlso Selected.Enabled Then Selected.RaiseKeyDown(e)
        End Sub
    End Class

End Namespace
