' Stand-in for the vendor's BunifuFlatButton, which can't be had here: it shows its Text in
' Textcolor on Normalcolor, and in OnHoverTextColor on OnHovercolor while the mouse is over it.
' The icon, tab and selection members are kept but draw nothing.
Namespace Bunifu.Framework.UI
    Public Class BunifuFlatButton
        Inherits Control

        Private _hover As Boolean

        Public Sub New()
            SetStyle(ControlStyles.SupportsTransparentBackColor Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)
        End Sub

        Public Property Active As Boolean
        Public Property Activecolor As Color
        ''' <summary>
        ''' BorderRadius and DisabledColor are only stored here: the button stays square and paints
        ''' Normalcolor even when disabled, unlike the vendor's, which rounds its corners by
        ''' BorderRadius and paints DisabledColor when disabled.
        ''' </summary>
        Public Property BorderRadius As Integer
        Public Property DisabledColor As Color
        Public Property Iconcolor As Color
        Public Property Iconimage As Image
        Public Property Iconimage_right As Image
        Public Property Iconimage_right_Selected As Image
        Public Property Iconimage_Selected As Image
        Public Property IconMarginLeft As Integer
        Public Property IconMarginRight As Integer
        Public Property IconRightVisible As Boolean
        Public Property IconRightZoom As Double
        Public Property IconVisible As Boolean
        Public Property IconZoom As Double
        Public Property IsTab As Boolean
        Public Property selected As Boolean
        Public Property Normalcolor As Color
        Public Property OnHovercolor As Color
        Public Property OnHoverTextColor As Color
        Public Property Textcolor As Color
        Public Property TextFont As Font
        Public Property TextAlign As ContentAlignment = ContentAlignment.MiddleLeft

        Public Property ButtonText As String
            Get
                Return Text
            End Get
            Set(value As String)
                Text = value
            End Set
        End Property

        Protected Overrides Sub OnTextChanged(e As EventArgs)
            MyBase.OnTextChanged(e)
            Invalidate()
        End Sub

        Protected Overrides Sub OnMouseEnter(e As EventArgs)
            MyBase.OnMouseEnter(e)
            _hover = True
            Invalidate()
        End Sub

        Protected Overrides Sub OnMouseLeave(e As EventArgs)
            MyBase.OnMouseLeave(e)
            _hover = False
            Invalidate()
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Using fill As New SolidBrush(If(_hover, OnHovercolor, Normalcolor))
                e.Graphics.FillRectangle(fill, ClientRectangle)
            End Using
            TextRenderer.DrawText(e.Graphics, Text, If(TextFont, Font), ClientRectangle,
                                  If(_hover, OnHoverTextColor, Textcolor), Placement(TextAlign))
        End Sub

        Private Shared Function Placement(align As ContentAlignment) As TextFormatFlags
            Dim flags As TextFormatFlags = TextFormatFlags.VerticalCenter
            Select Case align
                Case ContentAlignment.TopLeft, ContentAlignment.TopCenter, ContentAlignment.TopRight
                    flags = TextFormatFlags.Top
                Case ContentAlignment.BottomLeft, ContentAlignment.BottomCenter, ContentAlignment.BottomRight
                    flags = TextFormatFlags.Bottom
            End Select
            Select Case align
                Case ContentAlignment.TopCenter, ContentAlignment.MiddleCenter, ContentAlignment.BottomCenter
                    flags = flags Or TextFormatFlags.HorizontalCenter
                Case ContentAlignment.TopRight, ContentAlignment.MiddleRight, ContentAlignment.BottomRight
                    flags = flags Or TextFormatFlags.Right
            End Select
            Return flags
        End Function
    End Class
End Namespace
