' Stand-in for the vendor's BunifuCircleProgressbar, which can't be had here: it draws Value of
' MaxValue as an arc, with the percentage in the middle when LabelVisible.
Namespace Bunifu.Framework.UI
    Public Class BunifuCircleProgressbar
        Inherits Control

        Private _value As Integer

        Public Sub New()
            SetStyle(ControlStyles.SupportsTransparentBackColor Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)
        End Sub

        ''' <summary>
        ''' animated, animationIterval and animationSpeed are only stored in this stub, so the ring
        ''' never moves on its own; the vendor control spins its arc while animated is set.
        ''' </summary>
        Public Property animated As Boolean
        Public Property animationIterval As Integer
        Public Property animationSpeed As Integer
        Public Property LabelVisible As Boolean
        Public Property LineProgressThickness As Integer
        Public Property LineThickness As Integer
        Public Property MaxValue As Integer = 100
        Public Property ProgressBackColor As Color
        Public Property ProgressColor As Color

        Public Property Value As Integer
            Get
                Return _value
            End Get
            Set(value As Integer)
                _value = value
                Invalidate()
            End Set
        End Property

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim inset As Integer = Math.Max(LineThickness, LineProgressThickness)
            Dim ring As New Rectangle(inset, inset, Width - 2 * inset - 1, Height - 2 * inset - 1)
            If ring.Width <= 0 OrElse ring.Height <= 0 Then Return
            e.Graphics.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
            Using back As New Pen(ProgressBackColor, LineThickness), front As New Pen(ProgressColor, LineProgressThickness)
                e.Graphics.DrawEllipse(back, ring)
                If MaxValue > 0 AndAlso _value > 0 Then
                    e.Graphics.DrawArc(front, ring, -90, 360.0F * Math.Min(_value, MaxValue) / MaxValue)
                End If
            End Using
            If LabelVisible Then
                Dim percent As Integer = If(MaxValue > 0, _value * 100 \ MaxValue, 0)
                TextRenderer.DrawText(e.Graphics, percent & "%", Font, ClientRectangle, ForeColor,
                                      TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter)
            End If
        End Sub
    End Class
End Namespace
