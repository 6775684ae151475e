' Stand-in for the ImageButton of the third-party Resco control suite (OutlookControls), written
' from the program's callers: draws ImageDefault (ImagePressed while pressed) or its Text, in a frame.
Imports System.ComponentModel
Imports System.Drawing.Drawing2D

Namespace Resco.Controls.OutlookControls

    Public Enum FillDirection
        FromTopToBottom
        FromLeftToRight
    End Enum

    Public Class GradientColor
        Public Property StartColor As Color
        Public Property EndColor As Color
        Public Property FillDirection As FillDirection

        Public Sub New(ByVal startColor As Color, ByVal endColor As Color, ByVal direction As FillDirection)
            Me.StartColor = startColor
            Me.EndColor = endColor
            FillDirection = direction
        End Sub
    End Class

    Public Class ImageButton
        Inherits Control
        Implements ISupportInitialize

        Public Enum ButtonType
            Basic
            ButtonStyleOverlay
            Image
            LoadOnPen
            NoButton
            PictureOnly
            Standard
            Touch
            TransparentStyle
        End Enum

        Private _pressed As Boolean
        Public Property ButtonStyle As ButtonType
        Public Property BorderColor As Color = Color.Transparent
        Public Property FocusedColor As Color
        Public Property Checked As Boolean
        Public Property GradientColors As GradientColor
        Public Property GradientColorsPressed As GradientColor
        Public Property ImageDefault As Image
        Public Property ImagePressed As Image
        Public Property ImageVgaDefault As Image
        Public Property ImageVgaPressed As Image
        Public Property TextLocation As New Point(-1, -1)

        Public Sub New()
            SetStyle(ControlStyles.SupportsTransparentBackColor Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.UserPaint Or ControlStyles.ResizeRedraw, True)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            Invalidate()
        End Sub

        Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
            _pressed = True
            Invalidate()
            MyBase.OnMouseDown(e)
        End Sub

        Protected Overrides Sub OnMouseUp(ByVal e As MouseEventArgs)
            _pressed = False
            Invalidate()
            MyBase.OnMouseUp(e)
        End Sub

        Protected Overrides Sub OnTextChanged(ByVal e As EventArgs)
            MyBase.OnTextChanged(e)
            Invalidate()
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            Dim g As Graphics = e.Graphics, r As New Rectangle(0, 0, Width - 1, Height - 1)
            Dim grad As GradientColor = If(_pressed AndAlso GradientColorsPressed IsNot Nothing, GradientColorsPressed, GradientColors)
            If ButtonStyle = ButtonType.Standard AndAlso grad IsNot Nothing AndAlso r.Width > 0 AndAlso r.Height > 0 Then
                Using b As New LinearGradientBrush(r, grad.StartColor, grad.EndColor, If(grad.FillDirection = FillDirection.FromLeftToRight, LinearGradientMode.Horizontal, LinearGradientMode.Vertical))
                    g.FillRectangle(b, r)
                End Using
            ElseIf _pressed Then
                g.FillRectangle(SystemBrushes.ControlLight, r)
            End If
            Dim img As Image = If(_pressed AndAlso ImagePressed IsNot Nothing, ImagePressed, ImageDefault)
            If img IsNot Nothing Then
                Dim s As Single = Math.Min(1.0F, Math.Min(CSng(Width) / img.Width, CSng(Height) / img.Height))
                Dim w As Integer = CInt(img.Width * s), h As Integer = CInt(img.Height * s)
                g.DrawImage(img, (Width - w) \ 2, (Height - h) \ 2, w, h)
            End If
            If Text <> "" Then
                If TextLocation.X >= 0 AndAlso TextLocation.Y >= 0 Then
                    TextRenderer.DrawText(g, Text, Font, TextLocation, ForeColor)
                Else
                    TextRenderer.DrawText(g, Text, Font, r, ForeColor, TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter)
                End If
            End If
            Using p As New Pen(If(BorderColor.A = 0, SystemColors.ControlDark, BorderColor))
                g.DrawRectangle(p, r)
            End Using
            MyBase.OnPaint(e)
        End Sub
    End Class

End Namespace
