' Stand-in for the Visual Basic PowerPacks shapes (namespace Microsoft.VisualBasic.PowerPacks),
' written for this program. It holds only what the query designer (FormQueryCreator,
' TableJoinGraph) uses: lines drawn by a container control over its parent panel, which can be
' clicked to select them and then receive the key the user releases.

Imports System.Drawing.Drawing2D

Namespace Global.Microsoft.VisualBasic.PowerPacks

    ''' <summary>
    ''' A shape drawn by a ShapeContainer.
    ''' </summary>
    Public MustInherit Class Shape
        Private mBorderColor As Color = Color.Black
        Friend mParent As ShapeContainer

        Public Property BorderColor As Color
            Get
                Return mBorderColor
            End Get
            Set(value As Color)
                mBorderColor = value
                Invalidate()
            End Set
        End Property

        ''' <summary>
        ''' Raised when a key is released while this shape is selected in its container.
        ''' </summary>
        Public Event KeyUp As KeyEventHandler

        Friend Sub RaiseKeyUp(e As KeyEventArgs)
            RaiseEvent KeyUp(Me, e)
        End Sub

        Friend Sub Invalidate()
            If mParent IsNot Nothing Then mParent.Invalidate()
        End Sub

        Friend MustOverride Sub Draw(g As Graphics, selected As Boolean)

        Friend MustOverride Function HitTest(p As Point) As Boolean
    End Class

    ''' <summary>
    ''' A straight line from (X1, Y1) to (X2, Y2) in its container's coordinates.
    ''' </summary>
    Public Class LineShape
        Inherits Shape

        Private mX1, mY1, mX2, mY2 As Integer
        Private mBorderWidth As Integer = 1
        Private mBorderStyle As DashStyle = DashStyle.Solid

        Public Property Tag As Object

        Public Property X1 As Integer
            Get
                Return mX1
            End Get
            Set(value As Integer)
                mX1 = value
                Invalidate()
            End Set
        End Property

        Public Property Y1 As Integer
            Get
                Return mY1
            End Get
            Set(value As Integer)
                mY1 = value
                Invalidate()
            End Set
        End Property

        Public Property X2 As Integer
            Get
                Return mX2
            End Get
            Set(value As Integer)
                mX2 = value
                Invalidate()
            End Set
        End Property

        Public Property Y2 As Integer
            Get
                Return mY2
            End Get
            Set(value As Integer)
                mY2 = value
                Invalidate()
            End Set
        End Property

        Public Property BorderWidth As Integer
            Get
                Return mBorderWidth
            End Get
            Set(value As Integer)
                mBorderWidth = value
                Invalidate()
            End Set
        End Property

        Public Property BorderStyle As DashStyle
            Get
                Return mBorderStyle
            End Get
            Set(value As DashStyle)
                mBorderStyle = value
                Invalidate()
            End Set
        End Property

        ''' <summary>
        ''' The container that draws this line. Setting it moves the line into that container's
        ''' Shapes.
        ''' </summary>
        Public Property Parent As ShapeContainer
            Get
                Return mParent
            End Get
            Set(value As ShapeContainer)
                If value Is mParent Then Return
                If mParent IsNot Nothing Then mParent.Shapes.Remove(Me)
                If value IsNot Nothing Then value.Shapes.Add(Me)
            End Set
        End Property

        ''' <summary>
        ''' Draws this line over the other shapes of its container. Without a container it does
        ''' nothing.
        ''' </summary>
        Public Sub BringToFront()
            If mParent Is Nothing Then Return
            Dim container = mParent
            container.Shapes.Remove(Me)
            container.Shapes.Add(Me)
        End Sub

        Friend Overrides Sub Draw(g As Graphics, selected As Boolean)
            Using pen As New Pen(BorderColor, BorderWidth) With {.DashStyle = BorderStyle}
                g.DrawLine(pen, X1, Y1, X2, Y2)
            End Using
            If selected Then
                ' Grips on both ends show the selected line.
                For Each p In {New Point(X1, Y1), New Point(X2, Y2)}
                    g.FillRectangle(Brushes.White, p.X - 3, p.Y - 3, 6, 6)
                    g.DrawRectangle(Pens.Black, p.X - 3, p.Y - 3, 6, 6)
                Next
            End If
        End Sub

        ' True when p lies within the line's width plus 3 pixels of the segment.
        Friend Overrides Function HitTest(p As Point) As Boolean
            Dim dx As Double = X2 - X1
            Dim dy As Double = Y2 - Y1
            Dim lenSq = dx * dx + dy * dy
            Dim t = If(lenSq = 0, 0.0, ((p.X - X1) * dx + (p.Y - Y1) * dy) / lenSq)
            t = Math.Max(0.0, Math.Min(1.0, t))
            Dim ex = X1 + t * dx - p.X
            Dim ey = Y1 + t * dy - p.Y
            Return Math.Sqrt(ex * ex + ey * ey) <= BorderWidth / 2.0 + 3
        End Function
    End Class

    ''' <summary>
    ''' The shapes of a ShapeContainer, drawn in order (the last on top). Adding a shape takes
    ''' it into the container; removing it lets it go.
    ''' </summary>
    Public Class ShapeCollection
        Inherits System.Collections.ObjectModel.Collection(Of Shape)

        Private ReadOnly Owner As ShapeContainer

        Friend Sub New(owner As ShapeContainer)
            Me.Owner = owner
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As Shape)
            MyBase.InsertItem(index, item)
            item.mParent = Owner
            Owner.Invalidate()
        End Sub

        Protected Overrides Sub RemoveItem(index As Integer)
            Release(Me(index))
            MyBase.RemoveItem(index)
            Owner.Invalidate()
        End Sub

        Protected Overrides Sub ClearItems()
            For Each s In Me
                Release(s)
            Next
            MyBase.ClearItems()
            Owner.Invalidate()
        End Sub

        Private Sub Release(s As Shape)
            s.mParent = Nothing
            If Owner.SelectedShape Is s Then Owner.SelectedShape = Nothing
        End Sub
    End Class

    ''' <summary>
    ''' A control that fills its parent and draws its Shapes there. A click on a shape selects
    ''' it and gives the container the focus; a key released then is passed to the selected
    ''' shape's KeyUp.
    ''' </summary>
    Public Class ShapeContainer
        Inherits Control

        Public ReadOnly Property Shapes As ShapeCollection

        Friend SelectedShape As Shape

        Public Sub New()
            Shapes = New ShapeCollection(Me)
            Dock = DockStyle.Fill
            SetStyle(ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw Or ControlStyles.Selectable, True)
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            e.Graphics.SmoothingMode = SmoothingMode.AntiAlias
            For Each s In Shapes
                s.Draw(e.Graphics, s Is SelectedShape)
            Next
        End Sub

        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            MyBase.OnMouseDown(e)
            ' The shape drawn on top wins.
            SelectedShape = Nothing
            For i = Shapes.Count - 1 To 0 Step -1
                If Shapes(i).HitTest(e.Location) Then
                    SelectedShape = Shapes(i)
                    Exit For
                End If
            Next
            Focus()
            Invalidate()
        End Sub

        Protected Overrides Sub OnKeyUp(e As KeyEventArgs)
            MyBase.OnKeyUp(e)
            If SelectedShape IsNot Nothing Then SelectedShape.RaiseKeyUp(e)
        End Sub
    End Class

End Namespace
