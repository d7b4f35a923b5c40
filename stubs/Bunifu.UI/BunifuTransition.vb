' Stand-in for the vendor's BunifuTransition, which can't be had here: ShowSync shows the control
' at once, without an animation; the animation settings are kept but not played.
Imports System.ComponentModel
Imports Bunifu.UI.WinForms.BunifuAnimatorNS

Namespace Bunifu.UI.WinForms
    Public Class BunifuTransition
        Inherits Component

        Public Enum DecorationType
            None
        End Enum

        Public Sub New(container As IContainer)
            container.Add(Me)
        End Sub

        Public Property AnimationType As AnimationType
        Public Property Cursor As Cursor
        Public Property DefaultAnimation As Animation
        Public Property Interval As Integer
        Public Property MaxAnimationTime As Integer
        Public Property TimeStep As Single

        ''' <summary>None is the only decoration, and it draws nothing.</summary>
        Public Sub SetDecoration(control As Control, decoration As DecorationType)
        End Sub

        Public Sub ShowSync(control As Control)
            control.Visible = True
        End Sub
    End Class
End Namespace
