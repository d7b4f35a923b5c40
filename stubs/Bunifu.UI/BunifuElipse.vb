' Stand-in for the vendor's BunifuElipse, which can't be had here: it rounds the corners of its
' target control by ElipseRadius.
Imports System.ComponentModel
Imports System.Drawing.Drawing2D

Namespace Bunifu.Framework.UI
    Public Class BunifuElipse
        Inherits Component

        Private _target As Control

        Public Sub New(container As IContainer)
            container.Add(Me)
        End Sub

        Public Property ElipseRadius As Integer

        Public Property TargetControl As Control
            Get
                Return _target
            End Get
            Set(value As Control)
                If _target IsNot Nothing Then
                    RemoveHandler _target.Resize, AddressOf Round
                    RemoveHandler _target.VisibleChanged, AddressOf Round
                End If
                _target = value
                If _target IsNot Nothing Then
                    AddHandler _target.Resize, AddressOf Round
                    AddHandler _target.VisibleChanged, AddressOf Round
                    Round(_target, EventArgs.Empty)
                End If
            End Set
        End Property

        Private Sub Round(sender As Object, e As EventArgs)
            Dim d As Integer = ElipseRadius * 2
            If d <= 0 Then
                _target.Region = Nothing
                Return
            End If
            Dim w As Integer = _target.Width, h As Integer = _target.Height
            Dim path As New GraphicsPath()
            path.AddArc(0, 0, d, d, 180, 90)
            path.AddArc(w - d, 0, d, d, 270, 90)
            path.AddArc(w - d, h - d, d, d, 0, 90)
            path.AddArc(0, h - d, d, d, 90, 90)
            path.CloseFigure()
            _target.Region = New Region(path)
            _target.Invalidate(True)
        End Sub
    End Class
End Namespace
