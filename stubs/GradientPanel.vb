' Stand-in for the GradientPanel control, an outside control that no package registry serves.
' It is a Panel that paints its background as a linear gradient, and nothing more.
Imports System.ComponentModel
Imports System.Drawing.Drawing2D

Namespace Global.GradientPanel
    Public Class GradientPanel
        Inherits Panel

        Public Property GradientStartColor As Color
        Public Property GradientEndColor As Color
        Public Property GradientStyle As LinearGradientMode

        Public Sub New(ByVal container As IContainer)
            container.Add(Me)
            SetStyle(ControlStyles.ResizeRedraw, True)
        End Sub

        Protected Overrides Sub OnPaintBackground(ByVal e As PaintEventArgs)
            If ClientRectangle.Width = 0 OrElse ClientRectangle.Height = 0 Then Exit Sub
            Using brush As New LinearGradientBrush(ClientRectangle, GradientStartColor, GradientEndColor, GradientStyle)
                e.Graphics.FillRectangle(brush, ClientRectangle)
            End Using
        End Sub
    End Class
End Namespace
