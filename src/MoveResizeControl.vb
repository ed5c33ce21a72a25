' MoveResizeControl: the program's own code for moving and resizing a screen's controls with the
' mouse at run time, used by the "re-design window" menu items (ReDesWindow..TSM) of the voucher and
' invoice screens and by the print-layout designer (Form67). The layout is then saved by Form85 /
' the SaveDsMenu handlers from each control's own Left, Top, Width and Height, so moving and
' resizing here changes those properties of the real control.
'   controlHandler   keeps the list of bound controls (boundControls); bindControls hooks the mouse
'                    to each control added since the last call; deselectAll clears the selection.
'   boundControl     one control on its container: a left-button drag moves it, a drag from its
'                    right or bottom edge (the grip) resizes it; a click selects it and the
'                    container draws a frame with grips round the selected control.
'   ResizeableControl the same moving and resizing for one control on its own (labels, check boxes).
'   clsResizeControl  named only by an Imports line in Form11.
Namespace Global.MoveResizeControl

    Public Class controlHandler

        Public boundControls As New List(Of boundControl)

        Public Sub bindControls()
            For Each bc As boundControl In boundControls
                If Not bc.IsBound Then bc.Bind(Me)
            Next
        End Sub

        Public Sub deselectAll()
            For Each bc As boundControl In boundControls
                bc.Selected = False
            Next
        End Sub

        Public Class boundControl
            Public ReadOnly ContainerCtrl As Control
            Public ReadOnly BoundCtrl As Control
            Private Handler As controlHandler
            Private Mover As ResizeableControl
            Private mSelected As Boolean

            Public Sub New(ByVal container As Control, ByVal ctrl As Control)
                ContainerCtrl = container
                BoundCtrl = ctrl
            End Sub

            Public ReadOnly Property IsBound As Boolean
                Get
                    Return Handler IsNot Nothing
                End Get
            End Property

            Public Property Selected As Boolean
                Get
                    Return mSelected
                End Get
                Set(ByVal value As Boolean)
                    If mSelected = value Then Exit Property
                    mSelected = value
                    RedrawFrame()
                End Set
            End Property

            Friend Sub Bind(ByVal owner As controlHandler)
                Handler = owner
                Mover = New ResizeableControl(BoundCtrl)
                AddHandler BoundCtrl.MouseDown, AddressOf Ctrl_MouseDown
                AddHandler BoundCtrl.LocationChanged, AddressOf Ctrl_BoundsChanged
                AddHandler BoundCtrl.SizeChanged, AddressOf Ctrl_BoundsChanged
                If ContainerCtrl IsNot Nothing Then AddHandler ContainerCtrl.Paint, AddressOf Container_Paint
            End Sub

            Private Sub Ctrl_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs)
                If e.Button <> MouseButtons.Left Then Exit Sub
                For Each bc As boundControl In Handler.boundControls
                    If bc IsNot Me Then bc.Selected = False
                Next
                Selected = True
            End Sub

            Private Sub Ctrl_BoundsChanged(ByVal sender As Object, ByVal e As EventArgs)
                If mSelected Then RedrawFrame()
            End Sub

            Private Sub RedrawFrame()
                If ContainerCtrl IsNot Nothing AndAlso Not ContainerCtrl.IsDisposed Then ContainerCtrl.Invalidate()
            End Sub

            ' The frame is drawn on the container, just outside the control, with a grip square at
            ' each corner and at the middle of each side.
            Private Sub Container_Paint(ByVal sender As Object, ByVal e As PaintEventArgs)
                If Not mSelected OrElse BoundCtrl.Parent IsNot ContainerCtrl Then Exit Sub
                Dim r As Rectangle = BoundCtrl.Bounds
                r.Inflate(2, 2)
                Using p As New Pen(Color.Black)
                    p.DashStyle = Drawing2D.DashStyle.Dot
                    e.Graphics.DrawRectangle(p, r)
                End Using
                Dim gs As Integer = ResizeableControl.GripSize
                For Each pt As Point In New Point() {New Point(r.Left, r.Top), New Point(r.Left + r.Width \ 2, r.Top), New Point(r.Right, r.Top),
                                                     New Point(r.Left, r.Top + r.Height \ 2), New Point(r.Right, r.Top + r.Height \ 2),
                                                     New Point(r.Left, r.Bottom), New Point(r.Left + r.Width \ 2, r.Bottom), New Point(r.Right, r.Bottom)}
                    Dim g As New Rectangle(pt.X - gs \ 2, pt.Y - gs \ 2, gs, gs)
                    e.Graphics.FillRectangle(Brushes.White, g)
                    e.Graphics.DrawRectangle(Pens.Black, g)
                Next
            End Sub
        End Class
    End Class

    Public Class ResizeableControl
        ' Width in pixels of the grip along the right and bottom edges.
        Public Const GripSize As Integer = 6
        Private Const MinSize As Integer = 1

        Private Enum DragMode
            None
            Move
            SizeWidth
            SizeHeight
            SizeBoth
        End Enum

        Private ReadOnly mControl As Control
        Private Mode As DragMode = DragMode.None
        Private StartPoint As Point
        Private StartSize As Size
        Private ReadOnly OwnCursor As Cursor

        Public Sub New(ByVal ctrl As Control)
            mControl = ctrl
            OwnCursor = ctrl.Cursor
            AddHandler mControl.MouseDown, AddressOf Ctrl_MouseDown
            AddHandler mControl.MouseMove, AddressOf Ctrl_MouseMove
            AddHandler mControl.MouseUp, AddressOf Ctrl_MouseUp
            AddHandler mControl.MouseLeave, AddressOf Ctrl_MouseLeave
        End Sub

        ' A control no wider (or higher) than two grips has no grip on that side, so a thin line can
        ' still be moved.
        Private Function HitTest(ByVal p As Point) As DragMode
            Dim onRight As Boolean = mControl.Width > 2 * GripSize AndAlso p.X >= mControl.Width - GripSize
            Dim onBottom As Boolean = mControl.Height > 2 * GripSize AndAlso p.Y >= mControl.Height - GripSize
            If onRight And onBottom Then Return DragMode.SizeBoth
            If onRight Then Return DragMode.SizeWidth
            If onBottom Then Return DragMode.SizeHeight
            Return DragMode.Move
        End Function

        Private Shared Function CursorFor(ByVal m As DragMode) As Cursor
            Select Case m
                Case DragMode.SizeBoth : Return Cursors.SizeNWSE
                Case DragMode.SizeWidth : Return Cursors.SizeWE
                Case DragMode.SizeHeight : Return Cursors.SizeNS
                Case Else : Return Cursors.SizeAll
            End Select
        End Function

        Private Sub Ctrl_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs)
            If e.Button <> MouseButtons.Left Then Exit Sub
            Mode = HitTest(e.Location)
            StartPoint = e.Location
            StartSize = mControl.Size
            ' An auto-sized label or check box keeps its text's size unless this is switched off.
            If Mode <> DragMode.Move Then mControl.AutoSize = False
        End Sub

        ' While moving, the grab point stays under the mouse, so the offset from it is the move.
        ' While resizing, the control's corner stays where it is and the size follows the mouse.
        Private Sub Ctrl_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs)
            Select Case Mode
                Case DragMode.None
                    mControl.Cursor = CursorFor(HitTest(e.Location))
                Case DragMode.Move
                    mControl.Location = New Point(mControl.Left + e.X - StartPoint.X, mControl.Top + e.Y - StartPoint.Y)
                Case Else
                    Dim w As Integer = mControl.Width, h As Integer = mControl.Height
                    If Mode <> DragMode.SizeHeight Then w = Math.Max(MinSize, StartSize.Width + e.X - StartPoint.X)
                    If Mode <> DragMode.SizeWidth Then h = Math.Max(MinSize, StartSize.Height + e.Y - StartPoint.Y)
                    mControl.Size = New Size(w, h)
            End Select
        End Sub

        Private Sub Ctrl_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs)
            Mode = DragMode.None
        End Sub

        Private Sub Ctrl_MouseLeave(ByVal sender As Object, ByVal e As EventArgs)
            If Mode = DragMode.None Then mControl.Cursor = OwnCursor
        End Sub
    End Class

    Public Class clsResizeControl
    End Class

End Namespace
