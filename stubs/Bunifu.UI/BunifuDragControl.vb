' Stand-in for the vendor's BunifuDragControl, which can't be had here: while the left button
' drags its target control, it moves the target's form along, horizontally and/or vertically as
' Horizontal and Vertical say.
Imports System.ComponentModel

Namespace Bunifu.Framework.UI
    Public Class BunifuDragControl
        Inherits Component

        Private _target As Control
        Private _dragging As Boolean
        Private _grab As Point
        Private _start As Point

        Public Sub New(container As IContainer)
            container.Add(Me)
        End Sub

        Public Property Fixed As Boolean
        Public Property Horizontal As Boolean
        Public Property Vertical As Boolean

        Public Property TargetControl As Control
            Get
                Return _target
            End Get
            Set(value As Control)
                If _target IsNot Nothing Then
                    RemoveHandler _target.MouseDown, AddressOf Target_MouseDown
                    RemoveHandler _target.MouseMove, AddressOf Target_MouseMove
                    RemoveHandler _target.MouseUp, AddressOf Target_MouseUp
                End If
                _target = value
                If _target IsNot Nothing Then
                    AddHandler _target.MouseDown, AddressOf Target_MouseDown
                    AddHandler _target.MouseMove, AddressOf Target_MouseMove
                    AddHandler _target.MouseUp, AddressOf Target_MouseUp
                End If
            End Set
        End Property

        Private Sub Target_MouseDown(sender As Object, e As MouseEventArgs)
            Dim form As Form = _target.FindForm()
            If e.Button <> MouseButtons.Left OrElse form Is Nothing Then Return
            _dragging = True
            _grab = Control.MousePosition
            _start = form.Location
        End Sub

        Private Sub Target_MouseMove(sender As Object, e As MouseEventArgs)
            If Not _dragging Then Return
            Dim now As Point = Control.MousePosition
            Dim x As Integer = If(Horizontal, _start.X + now.X - _grab.X, _start.X)
            Dim y As Integer = If(Vertical, _start.Y + now.Y - _grab.Y, _start.Y)
            _target.FindForm().Location = New Point(x, y)
        End Sub

        Private Sub Target_MouseUp(sender As Object, e As MouseEventArgs)
            _dragging = False
        End Sub
    End Class
End Namespace
