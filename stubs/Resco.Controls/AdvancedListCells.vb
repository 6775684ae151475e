' Stand-in for the cells of the list control (AdvancedList) of the third-party Resco control suite,
' written from the program's callers: each cell draws itself at its Bounds inside a row.
Namespace Resco.Controls.AdvancedList

    Public Enum Alignment
        TopLeft
        TopCenter
        TopRight
        MiddleLeft
        MiddleCenter
        MiddleRight
        BottomLeft
        BottomCenter
        BottomRight
        VCenter = MiddleLeft
    End Enum

    Public Class Cell
        ' Raised when a template, cell or row changes what the lists show; every list redraws.
        Friend Shared Event Changed As EventHandler
        Private _visible As Boolean = True

        Public Property Name As String
        Public Property Bounds As Rectangle
        Public Property Alignment As Alignment = Alignment.MiddleLeft
        Public Property TextFont As Font
        Public Property ForeColor As Color = Color.Empty
        Public Property BackColor As Color = Color.Empty
        Public Property CustomizeCell As Boolean
        ' The column of the bound table this cell shows.
        Public Property DataMember As String

        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(ByVal value As Boolean)
                Touch(_visible, value)
            End Set
        End Property

        Friend Shared Sub Touch(Of T)(ByRef field As T, ByVal value As T)
            If Not Object.Equals(field, value) Then field = value : RaiseEvent Changed(Nothing, EventArgs.Empty)
        End Sub

        ' Bounds within a row; a width or height of -1 reaches the row's edge.
        Friend Function Area(ByVal row As Rectangle) As Rectangle
            Dim b As Rectangle = Bounds
            Return New Rectangle(row.X + b.X, row.Y + b.Y, If(b.Width < 0, row.Width - b.X, b.Width), If(b.Height < 0, row.Height - b.Y, b.Height))
        End Function

        Protected Overridable Function Shown(ByVal data As Object) As String
            Return Convert.ToString(data)
        End Function

        Friend Overridable Sub Draw(ByVal g As Graphics, ByVal r As Rectangle, ByVal data As Object, ByVal fore As Color, ByVal font As Font, ByVal pressed As Boolean)
            Fill(g, r, BackColor)
            DrawText(g, Shown(data), font, fore, r, Alignment)
        End Sub

        Friend Shared Sub Fill(ByVal g As Graphics, ByVal r As Rectangle, ByVal c As Color)
            If c.A = 0 Then Return
            Using b As New SolidBrush(c)
                g.FillRectangle(b, r)
            End Using
        End Sub

        Friend Shared Sub DrawText(ByVal g As Graphics, ByVal s As String, ByVal font As Font, ByVal c As Color, ByVal r As Rectangle, ByVal a As Alignment)
            If String.IsNullOrEmpty(s) Then Return
            Using sf As New StringFormat(StringFormatFlags.LineLimit), b As New SolidBrush(c)
                sf.Alignment = CType(a Mod 3, StringAlignment)
                sf.LineAlignment = CType(a \ 3, StringAlignment)
                sf.Trimming = StringTrimming.EllipsisCharacter
                g.DrawString(s, font, b, r, sf)
            End Using
        End Sub

        ' The largest rectangle of the image's proportions centred in r.
        Friend Shared Function Fit(ByVal s As Size, ByVal r As Rectangle) As Rectangle
            Dim k As Double = Math.Min(r.Width / Math.Max(1, s.Width), r.Height / Math.Max(1, s.Height))
            Dim w As Integer = CInt(s.Width * k), h As Integer = CInt(s.Height * k)
            Return New Rectangle(r.X + (r.Width - w) \ 2, r.Y + (r.Height - h) \ 2, w, h)
        End Function
    End Class

    Public Class TextCell
        Inherits Cell
        Private _format As String

        ' Shown as String.Format(FormatString, value); plain text shows as it is.
        Public Property FormatString As String
            Get
                Return _format
            End Get
            Set(ByVal value As String)
                Touch(_format, value)
            End Set
        End Property

        Protected Overrides Function Shown(ByVal data As Object) As String
            If String.IsNullOrEmpty(_format) Then Return MyBase.Shown(data)
            Try
                Return String.Format(_format, data)
            Catch ex As FormatException
                Return _format
            End Try
        End Function
    End Class

    Public Class ButtonCell
        Inherits Cell
        Private _text As String

        Public Property ImageDefault As Image
        Public Property ImagePressed As Image
        ''' <summary>
        ''' ImageDefaultVGA and ImagePressedVGA are only stored in this stub, which always draws
        ''' ImageDefault or ImagePressed, unlike Resco, which uses the VGA images on high-resolution
        ''' screens.
        ''' </summary>
        Public Property ImageDefaultVGA As Image
        Public Property ImagePressedVGA As Image
        Public Property AutoResizeImage As Boolean
        Public Property BorderColor As Color = SystemColors.ControlDark
        Public Property PressedBackColor As Color = SystemColors.Highlight
        Public Property PressedBorderColor As Color = SystemColors.ControlDark
        Public Property Selectable As Boolean

        Public Property Text As String
            Get
                Return _text
            End Get
            Set(ByVal value As String)
                Touch(_text, value)
            End Set
        End Property

        Friend Overrides Sub Draw(ByVal g As Graphics, ByVal r As Rectangle, ByVal data As Object, ByVal fore As Color, ByVal font As Font, ByVal pressed As Boolean)
            Fill(g, r, If(pressed, PressedBackColor, BackColor))
            Dim img As Image = If(pressed AndAlso ImagePressed IsNot Nothing, ImagePressed, ImageDefault)
            If img IsNot Nothing Then g.DrawImage(img, If(AutoResizeImage, Fit(img.Size, r), New Rectangle(r.X + (r.Width - img.Width) \ 2, r.Y + (r.Height - img.Height) \ 2, img.Width, img.Height)))
            DrawText(g, _text, font, fore, r, Alignment.MiddleCenter)
            Dim border As Color = If(pressed, PressedBorderColor, BorderColor)
            If border.A = 0 Then Return
            Using p As New Pen(border)
                g.DrawRectangle(p, r.X, r.Y, r.Width - 1, r.Height - 1)
            End Using
        End Sub
    End Class

    Public Class ImageCell
        Inherits Cell
        Private _index As Integer = -1

        Public Property ImageList As ImageList
        Public Property AutoResize As Boolean
        Public Property ImageListIndex As Integer = -1

        ' When set (not -1) it wins over ImageListIndex; with neither the row's value is the index.
        Public Property ImageIndex As Integer
            Get
                Return _index
            End Get
            Set(ByVal value As Integer)
                Touch(_index, value)
            End Set
        End Property

        Friend Overrides Sub Draw(ByVal g As Graphics, ByVal r As Rectangle, ByVal data As Object, ByVal fore As Color, ByVal font As Font, ByVal pressed As Boolean)
            Fill(g, r, BackColor)
            Dim i As Integer = If(_index >= 0, _index, ImageListIndex)
            If i < 0 AndAlso Not Integer.TryParse(Convert.ToString(data), i) Then Return
            If ImageList Is Nothing OrElse i < 0 OrElse i >= ImageList.Images.Count Then Return
            Dim a As Rectangle = If(AutoResize, Fit(ImageList.ImageSize, r), New Rectangle(r.Location, ImageList.ImageSize))
            ImageList.Draw(g, a.X, a.Y, a.Width, a.Height, i)
        End Sub
    End Class

    Public Class SeparatorCell
        Inherits Cell

        Friend Overrides Sub Draw(ByVal g As Graphics, ByVal r As Rectangle, ByVal data As Object, ByVal fore As Color, ByVal font As Font, ByVal pressed As Boolean)
            Using p As New Pen(fore)
                If r.Width >= r.Height Then
                    g.DrawLine(p, r.Left, r.Top + r.Height \ 2, r.Right, r.Top + r.Height \ 2)
                Else
                    g.DrawLine(p, r.Left + r.Width \ 2, r.Top, r.Left + r.Width \ 2, r.Bottom)
                End If
            End Using
        End Sub
    End Class

End Namespace
