' Stand-in for the vendor's BunifuImageButton, which can't be had here: it shows its Image at
' ImageSize, grows it to ImageZoomSize while the mouse is over it (raising ZoomedIn, and
' ZoomedOut when the mouse leaves), and Rotate turns the image to an angle, stepping there over
' the given milliseconds when animated. The other image and cursor settings are kept but unused.
Namespace Bunifu.UI.WinForms
    Public Class BunifuImageButton
        Inherits Control

        Public Enum FlipOrientation
            Normal
        End Enum

        Private _zoomed As Boolean
        Private _angle As Single
        Private _step As Single
        Private WithEvents _turn As New Timer With {.Interval = 15}

        Public Event ZoomedIn As EventHandler
        Public Event ZoomedOut As EventHandler

        Public Sub New()
            SetStyle(ControlStyles.SupportsTransparentBackColor Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)
        End Sub

        Public Property ActiveImage As Image
        Public Property AllowAnimations As Boolean
        Public Property AllowZooming As Boolean
        Public Property ErrorImage As Image
        Public Property FadeWhenInactive As Boolean
        Public Property Flip As FlipOrientation
        Public Property Image As Image
        Public Property ImageLocation As String
        Public Property ImageMargin As Integer
        Public Property ImageSize As Size
        Public Property ImageZoomSize As Size
        Public Property InitialImage As Image
        Public Property Rotation As Integer
        Public Property ShowActiveImage As Boolean
        Public Property ShowCursorChanges As Boolean
        Public Property ShowImageBorders As Boolean
        Public Property ShowSizeMarkers As Boolean
        Public Property ToolTipText As String
        Public Property WaitOnLoad As Boolean
        Public Property ZoomSpeed As Integer

        ''' <summary>Turns the image to angle degrees; Rotation takes the angle at once.</summary>
        Public Sub Rotate(angle As Integer, animate As Boolean, milliseconds As Integer)
            Rotation = angle
            _turn.Stop()
            If animate AndAlso milliseconds > _turn.Interval Then
                _step = (angle - _angle) * _turn.Interval / milliseconds
                _turn.Start()
            Else
                _angle = angle
            End If
            Invalidate()
        End Sub

        Private Sub Turn_Tick(sender As Object, e As EventArgs) Handles _turn.Tick
            _angle += _step
            If (_step >= 0 AndAlso _angle >= Rotation) OrElse (_step < 0 AndAlso _angle <= Rotation) Then
                _angle = Rotation
                _turn.Stop()
            End If
            Invalidate()
        End Sub

        Protected Overrides Sub OnMouseEnter(e As EventArgs)
            MyBase.OnMouseEnter(e)
            If Not AllowZooming Then Return
            _zoomed = True
            Invalidate()
            RaiseEvent ZoomedIn(Me, EventArgs.Empty)
        End Sub

        Protected Overrides Sub OnMouseLeave(e As EventArgs)
            MyBase.OnMouseLeave(e)
            If Not _zoomed Then Return
            _zoomed = False
            Invalidate()
            RaiseEvent ZoomedOut(Me, EventArgs.Empty)
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            If Image Is Nothing Then Return
            Dim size As Size = If(_zoomed, ImageZoomSize, ImageSize)
            e.Graphics.TranslateTransform(Width / 2.0F, Height / 2.0F)
            e.Graphics.RotateTransform(_angle)
            e.Graphics.DrawImage(Image, -size.Width / 2.0F, -size.Height / 2.0F, size.Width, size.Height)
        End Sub

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing Then _turn.Dispose()
            MyBase.Dispose(disposing)
        End Sub
    End Class
End Namespace
