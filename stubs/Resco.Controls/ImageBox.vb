' Stand-in for the ImageBox control and CompactImage of the third-party Resco control suite,
' written from the program's callers: shows a picture zoomed, turned and panned by dragging.
Imports System.IO

Namespace Resco.Controls.ImageBox

    Public Enum Rotation
        __0deg
        _90deg
        _180deg
        _270deg
    End Enum

    Public Enum PenMode
        None
        Drag
    End Enum

    ' Zoom values that are not a scale: FitAlways fits the picture into the box.
    Public Enum Zoom
        FitAlways = -1
    End Enum

    Public Class CompactImage
        Friend Bitmap As Bitmap

        ' Read through a FileStream: only file streams follow MONO_IOMAP for the backslash path.
        Public Sub Load(ByVal path As String)
            Using fs As New FileStream(path, FileMode.Open, FileAccess.Read), img As Image = Image.FromStream(fs)
                Bitmap = New Bitmap(img)
            End Using
        End Sub

        ' Scales the picture by factor.
        Public Sub Resize(ByVal factor As Single)
            If Bitmap Is Nothing Then Return
            Dim old As Bitmap = Bitmap
            Bitmap = New Bitmap(old, Math.Max(1, CInt(old.Width * factor)), Math.Max(1, CInt(old.Height * factor)))
            old.Dispose()
        End Sub
    End Class

    Public Class ImageBox
        Inherits Control

        Private _image As CompactImage
        Private _turned As Bitmap
        Private _rotation As Rotation
        Private _zoom As Single = -1
        Private _pan As Point, _dragFrom As Point

        Public Property PenMode As PenMode

        Public Sub New()
            SetStyle(ControlStyles.OptimizedDoubleBuffer Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.UserPaint Or ControlStyles.ResizeRedraw, True)
        End Sub

        Public Property CompactImage As CompactImage
            Get
                Return _image
            End Get
            Set(ByVal value As CompactImage)
                _image = value
                Turn()
            End Set
        End Property

        Public Property Rotation As Rotation
            Get
                Return _rotation
            End Get
            Set(ByVal value As Rotation)
                _rotation = value
                Turn()
            End Set
        End Property

        ' The scale of the picture; after Zoom.FitAlways it reads as the fitting scale.
        Public Property Zoom As Single
            Get
                If _zoom >= 0 Then Return _zoom
                If _turned Is Nothing OrElse Width <= 0 OrElse Height <= 0 Then Return 1
                Return Math.Min(CSng(Width) / _turned.Width, CSng(Height) / _turned.Height)
            End Get
            Set(ByVal value As Single)
                _zoom = If(value < 0, -1, value)
                _pan = Point.Empty
                Invalidate()
            End Set
        End Property

        Private Sub Turn()
            If _turned IsNot Nothing Then _turned.Dispose()
            _turned = Nothing
            If _image IsNot Nothing AndAlso _image.Bitmap IsNot Nothing Then
                _turned = CType(_image.Bitmap.Clone(), Bitmap)
                Dim turns() As RotateFlipType = {RotateFlipType.RotateNoneFlipNone, RotateFlipType.Rotate90FlipNone, RotateFlipType.Rotate180FlipNone, RotateFlipType.Rotate270FlipNone}
                _turned.RotateFlip(turns(_rotation))
            End If
            _pan = Point.Empty
            Invalidate()
        End Sub

        Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
            _dragFrom = e.Location
            MyBase.OnMouseDown(e)
        End Sub

        Protected Overrides Sub OnMouseMove(ByVal e As MouseEventArgs)
            If PenMode = PenMode.Drag AndAlso e.Button = MouseButtons.Left Then
                _pan.Offset(e.X - _dragFrom.X, e.Y - _dragFrom.Y)
                _dragFrom = e.Location
                Invalidate()
            End If
            MyBase.OnMouseMove(e)
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            e.Graphics.Clear(BackColor)
            If _turned IsNot Nothing Then
                Dim z As Single = Zoom
                Dim w As Integer = CInt(_turned.Width * z), h As Integer = CInt(_turned.Height * z)
                e.Graphics.DrawImage(_turned, (Width - w) \ 2 + _pan.X, (Height - h) \ 2 + _pan.Y, w, h)
            End If
            MyBase.OnPaint(e)
        End Sub
    End Class

End Namespace
