' Stand-in for the SmartGrid control of the third-party Resco control suite, written from the
' program's callers: a header and rows of cells; a column with an ImageList shows the image at the
' cell's value.
Imports System.Collections.ObjectModel

Namespace Resco.Controls.SmartGrid

    Public Enum Alignment
        Near
        Center
        Far
    End Enum

    Public Enum ImagePosition
        CenterImage
    End Enum

    Public Class Style
        Public Property Name As String
        Public Property AutoResize As Boolean
        Public Property AutoTransparent As Boolean
        Public Property ImageAlignment As Alignment
        Public Property ImagePosition As ImagePosition
        Public Property TransparentColor As Color
    End Class

    Public Class Column
        Public Property Name As String
        Public Property HeaderText As String = ""
        Public Property Width As Integer = 50
        Public Property Alignment As Alignment
        Public Property ImageList As ImageList
        Public Property Style As String
        Public Property AlternatingStyle As String
        Public Property SelectionStyle As String
    End Class

    Public Class Row
        Private ReadOnly _cells() As Object

        Public Sub New(ByVal count As Integer)
            ReDim _cells(count - 1)
        End Sub

        Friend ReadOnly Property Count As Integer
            Get
                Return _cells.Length
            End Get
        End Property

        Default Public Property Item(ByVal index As Integer) As Object
            Get
                Return _cells(index)
            End Get
            Set(ByVal value As Object)
                _cells(index) = value
            End Set
        End Property
    End Class

    Public Class RowCollection
        Inherits Collection(Of Row)
        Private ReadOnly _grid As SmartGrid

        Friend Sub New(ByVal grid As SmartGrid)
            _grid = grid
        End Sub

        Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal r As Row)
            MyBase.InsertItem(index, r)
            _grid.RowsChanged()
        End Sub
    End Class

    Public Class SmartGrid
        Inherits Control

        Private ReadOnly _scroll As New VScrollBar()
        Private _selected As Integer = -1
        Public ReadOnly Property Columns As New List(Of Column)
        Public ReadOnly Property Styles As New List(Of Style)
        Public ReadOnly Property Rows As RowCollection
        Public Property RowHeight As Integer = 20
        Public Property HeaderBackColor As Color = SystemColors.Control
        Public Property HeaderForeColor As Color = SystemColors.ControlText
        Public Property HeaderFont As Font
        Public Property GridLineColor As Color = Color.LightGray
        Public Property FullRowSelect As Boolean
        Public Property TouchScrolling As Boolean

        Public Sub New()
            Rows = New RowCollection(Me)
            BackColor = SystemColors.Window
            SetStyle(ControlStyles.OptimizedDoubleBuffer Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.UserPaint Or ControlStyles.ResizeRedraw, True)
            _scroll.Dock = DockStyle.Right
            _scroll.Visible = False
            AddHandler _scroll.ValueChanged, Sub() Invalidate()
            Controls.Add(_scroll)
        End Sub

        Friend Sub RowsChanged()
            Dim visibleRows As Integer = Math.Max(1, (Height - RowHeight) \ RowHeight)
            _scroll.Visible = Rows.Count > visibleRows
            _scroll.Maximum = Math.Max(0, Rows.Count - 1)
            _scroll.LargeChange = visibleRows
            Invalidate()
        End Sub

        Protected Overrides Sub OnResize(ByVal e As EventArgs)
            MyBase.OnResize(e)
            RowsChanged()
        End Sub

        Protected Overrides Sub OnMouseWheel(ByVal e As MouseEventArgs)
            MyBase.OnMouseWheel(e)
            If _scroll.Visible Then _scroll.Value = Math.Max(0, Math.Min(_scroll.Maximum - _scroll.LargeChange + 1, _scroll.Value - Math.Sign(e.Delta)))
        End Sub

        Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
            MyBase.OnMouseDown(e)
            If e.Y >= RowHeight Then
                Dim i As Integer = (e.Y - RowHeight) \ RowHeight + If(_scroll.Visible, _scroll.Value, 0)
                _selected = If(i < Rows.Count, i, -1)
                Invalidate()
            End If
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            Dim g As Graphics = e.Graphics
            g.Clear(BackColor)
            Dim first As Integer = If(_scroll.Visible, _scroll.Value, 0)
            Using linePen As New Pen(GridLineColor), headBrush As New SolidBrush(HeaderBackColor), selBrush As New SolidBrush(SystemColors.Highlight)
                g.FillRectangle(headBrush, 0, 0, Width, RowHeight)
                Dim y As Integer = 0
                For r As Integer = first - 1 To Rows.Count - 1
                    If y > Height Then Exit For
                    If r >= first AndAlso r = _selected Then g.FillRectangle(selBrush, 0, y, Width, RowHeight)
                    Dim x As Integer = 0
                    For c As Integer = 0 To Columns.Count - 1
                        Dim col As Column = Columns(c), cell As New Rectangle(x, y, col.Width, RowHeight)
                        Dim value As Object = If(r < first OrElse c >= Rows(r).Count, col.HeaderText, Rows(r)(c))
                        If r >= first AndAlso col.ImageList IsNot Nothing Then
                            Dim index As Integer
                            If value IsNot Nothing AndAlso Integer.TryParse(value.ToString(), index) AndAlso index >= 0 AndAlso index < col.ImageList.Images.Count Then
                                Dim s As Integer = Math.Min(col.Width, RowHeight) - 2
                                Dim ix As Integer = If(col.Alignment = Alignment.Near, x + 1, If(col.Alignment = Alignment.Far, x + col.Width - s - 1, x + (col.Width - s) \ 2))
                                g.DrawImage(col.ImageList.Images(index), ix, y + (RowHeight - s) \ 2, s, s)
                            End If
                        ElseIf value IsNot Nothing Then
                            Dim flags As TextFormatFlags = TextFormatFlags.VerticalCenter Or TextFormatFlags.EndEllipsis Or If(col.Alignment = Alignment.Far, TextFormatFlags.Right, If(col.Alignment = Alignment.Center, TextFormatFlags.HorizontalCenter, TextFormatFlags.Left))
                            TextRenderer.DrawText(g, value.ToString(), If(r < first, If(HeaderFont, Font), Font), Rectangle.Inflate(cell, -2, 0), If(r < first, HeaderForeColor, If(r = _selected, SystemColors.HighlightText, ForeColor)), flags)
                        End If
                        g.DrawLine(linePen, x + col.Width - 1, y, x + col.Width - 1, y + RowHeight - 1)
                        x += col.Width
                    Next
                    g.DrawLine(linePen, 0, y + RowHeight - 1, x, y + RowHeight - 1)
                    y += RowHeight
                Next
            End Using
            MyBase.OnPaint(e)
        End Sub
    End Class

End Namespace
