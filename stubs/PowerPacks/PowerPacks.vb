' Stand-in for Microsoft.VisualBasic.PowerPacks (the Visual Basic Power Packs shapes), which cannot be
' had here: the members that the designers and code set, and the drawing. A ShapeContainer is a
' transparent control that fills its parent and paints its shapes in the parent's coordinates (and
' those of the other containers on the same parent, which it would otherwise hide); a
' RectangleShape draws its fill (BackStyle Opaque, BackColor) and its border (BorderColor,
' BorderWidth, BorderStyle as a DashStyle; DashStyle.Custom draws no border).
Imports System.ComponentModel
Imports System.Drawing.Drawing2D

Namespace Global.Microsoft.VisualBasic.PowerPacks

    Public Enum BackStyle
        Transparent = 0
        Opaque = 1
    End Enum

    Public MustInherit Class Shape
        Inherits Component

        Private mParent As ShapeContainer
        Private mBounds As New Rectangle(0, 0, 75, 23)

        Public Property Name As String = ""

        Public Property Parent As ShapeContainer
            Get
                Return mParent
            End Get
            Set(ByVal value As ShapeContainer)
                If value Is mParent Then Exit Property
                If mParent IsNot Nothing Then mParent.Shapes.Remove(Me)
                If value IsNot Nothing Then value.Shapes.Add(Me)
            End Set
        End Property

        Friend Sub SetParent(ByVal value As ShapeContainer)
            mParent = value
        End Sub

        Public Property Location As Point
            Get
                Return mBounds.Location
            End Get
            Set(ByVal value As Point)
                mBounds.Location = value
                Redraw()
            End Set
        End Property

        Public Property Size As Size
            Get
                Return mBounds.Size
            End Get
            Set(ByVal value As Size)
                mBounds.Size = value
                Redraw()
            End Set
        End Property

        Public Property Left As Integer
            Get
                Return mBounds.X
            End Get
            Set(ByVal value As Integer)
                mBounds.X = value
                Redraw()
            End Set
        End Property

        Public Property Top As Integer
            Get
                Return mBounds.Y
            End Get
            Set(ByVal value As Integer)
                mBounds.Y = value
                Redraw()
            End Set
        End Property

        Public Property Width As Integer
            Get
                Return mBounds.Width
            End Get
            Set(ByVal value As Integer)
                mBounds.Width = value
                Redraw()
            End Set
        End Property

        Public Property Height As Integer
            Get
                Return mBounds.Height
            End Get
            Set(ByVal value As Integer)
                mBounds.Height = value
                Redraw()
            End Set
        End Property

        Protected Sub Redraw()
            If mParent IsNot Nothing Then mParent.Redraw()
        End Sub

        Friend MustOverride Sub Draw(ByVal g As Graphics)
    End Class

    Public Class RectangleShape
        Inherits Shape

        Private mBackColor As Color = SystemColors.Control
        Private mBackStyle As BackStyle = BackStyle.Transparent
        Private mBorderColor As Color = SystemColors.WindowText
        Private mBorderStyle As DashStyle = DashStyle.Solid
        Private mBorderWidth As Integer = 1

        Public Property BackColor As Color
            Get
                Return mBackColor
            End Get
            Set(ByVal value As Color)
                mBackColor = value
                Redraw()
            End Set
        End Property

        Public Property BackStyle As BackStyle
            Get
                Return mBackStyle
            End Get
            Set(ByVal value As BackStyle)
                mBackStyle = value
                Redraw()
            End Set
        End Property

        Public Property BorderColor As Color
            Get
                Return mBorderColor
            End Get
            Set(ByVal value As Color)
                mBorderColor = value
                Redraw()
            End Set
        End Property

        Public Property BorderStyle As DashStyle
            Get
                Return mBorderStyle
            End Get
            Set(ByVal value As DashStyle)
                mBorderStyle = value
                Redraw()
            End Set
        End Property

        Public Property BorderWidth As Integer
            Get
                Return mBorderWidth
            End Get
            Set(ByVal value As Integer)
                mBorderWidth = value
                Redraw()
            End Set
        End Property

        ''' <summary>
        ''' The stub draws only BackColor (when Opaque) and the border. The library's RectangleShape
        ''' also has FillColor, FillStyle and gradient fills, a BackgroundImage and rounded corners
        ''' through CornerRadius. None of those exist or are painted here.
        ''' </summary>
        Friend Overrides Sub Draw(ByVal g As Graphics)
            Dim r As New Rectangle(Left, Top, Width, Height)
            If mBackStyle = BackStyle.Opaque Then
                Using b As New SolidBrush(mBackColor)
                    g.FillRectangle(b, r)
                End Using
            End If
            If mBorderStyle <> DashStyle.Custom AndAlso mBorderWidth > 0 Then
                Using p As New Pen(mBorderColor, mBorderWidth)
                    p.DashStyle = mBorderStyle
                    g.DrawRectangle(p, r)
                End Using
            End If
        End Sub
    End Class

    Public Class ShapeCollection
        Inherits System.Collections.ObjectModel.Collection(Of Shape)

        Private ReadOnly Owner As ShapeContainer

        Friend Sub New(ByVal container As ShapeContainer)
            Owner = container
        End Sub

        Public Sub AddRange(ByVal shapes() As Shape)
            For Each s As Shape In shapes
                Add(s)
            Next
        End Sub

        Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As Shape)
            If item.Parent IsNot Nothing AndAlso item.Parent IsNot Owner Then item.Parent.Shapes.Remove(item)
            MyBase.InsertItem(index, item)
            item.SetParent(Owner)
            Owner.Redraw()
        End Sub

        Protected Overrides Sub RemoveItem(ByVal index As Integer)
            Me(index).SetParent(Nothing)
            MyBase.RemoveItem(index)
            Owner.Redraw()
        End Sub

        Protected Overrides Sub ClearItems()
            For Each s As Shape In Me
                s.SetParent(Nothing)
            Next
            MyBase.ClearItems()
            Owner.Redraw()
        End Sub

        Protected Overrides Sub SetItem(ByVal index As Integer, ByVal item As Shape)
            Me(index).SetParent(Nothing)
            MyBase.SetItem(index, item)
            item.SetParent(Owner)
            Owner.Redraw()
        End Sub
    End Class

    Public Class ShapeContainer
        Inherits Control

        Private ReadOnly mShapes As ShapeCollection

        Public Sub New()
            mShapes = New ShapeCollection(Me)
            SetStyle(ControlStyles.SupportsTransparentBackColor Or ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)
            BackColor = Color.Transparent
            Dock = DockStyle.Fill
        End Sub

        Public ReadOnly Property Shapes As ShapeCollection
            Get
                Return mShapes
            End Get
        End Property

        ' A transparent control shows its parent's background, not the controls behind it, so each
        ' container draws the shapes of every container on the same parent, back to front.
        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            For Each Canvas As ShapeContainer In Canvases()
                Dim State As Drawing2D.GraphicsState = e.Graphics.Save()
                e.Graphics.TranslateTransform(Canvas.Left - Left, Canvas.Top - Top)
                For Each s As Shape In Canvas.mShapes
                    s.Draw(e.Graphics)
                Next
                e.Graphics.Restore(State)
            Next
        End Sub

        Private Function Canvases() As List(Of ShapeContainer)
            Dim List As New List(Of ShapeContainer)
            If Parent Is Nothing Then
                List.Add(Me)
            Else
                For i As Integer = Parent.Controls.Count - 1 To 0 Step -1
                    If TypeOf Parent.Controls(i) Is ShapeContainer Then List.Add(CType(Parent.Controls(i), ShapeContainer))
                Next
            End If
            Return List
        End Function

        Friend Sub Redraw()
            For Each Canvas As ShapeContainer In Canvases()
                Canvas.Invalidate()
            Next
        End Sub
    End Class

End Namespace
