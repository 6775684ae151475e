' Stand-in for the list control (AdvancedList) of the third-party Resco control suite, written from
' the program's callers: draws a header, the data rows and a footer from row templates, selects a
' clicked row (drawn with its selected template), scrolls, and raises the list's events.
Imports System.Drawing.Drawing2D

Namespace Resco.Controls.AdvancedList

    Public Enum FillDirection
        Horizontal
        Vertical
        UpDown
    End Enum

    Public Enum SelectionMode
        One
        FullRowSingleSelect
        MultiExtended
        CellSelection
    End Enum

    Public Enum ToolTipType
        None
        VisibleCells
    End Enum

    Public Enum HTCScreenOrientation
        ChargingSideUp
        ChargingSideDown
        Landscape
        LandscapeFlipped
    End Enum

    ' Two gradients, first colour to second in the first half, third to fourth in the second.
    Public Class GradientColor
        Private ReadOnly _colors As Color(), _direction As FillDirection

        Public Sub New(ByVal c1 As Color, ByVal c2 As Color, ByVal c3 As Color, ByVal c4 As Color, ByVal direction As FillDirection)
            _colors = {c1, c2, c3, c4}
            _direction = direction
        End Sub

        Friend Sub Fill(ByVal g As Graphics, ByVal r As Rectangle)
            Dim across As Boolean = _direction = FillDirection.Horizontal
            Dim a As Rectangle = r, b As Rectangle = r
            If across Then a.Width \= 2 : b.X += a.Width : b.Width -= a.Width Else a.Height \= 2 : b.Y += a.Height : b.Height -= a.Height
            Half(g, a, _colors(0), _colors(1), across)
            Half(g, b, _colors(2), _colors(3), across)
        End Sub

        Private Shared Sub Half(ByVal g As Graphics, ByVal r As Rectangle, ByVal c1 As Color, ByVal c2 As Color, ByVal across As Boolean)
            If (c1.A = 0 AndAlso c2.A = 0) OrElse r.Width <= 0 OrElse r.Height <= 0 Then Return
            Using br As New LinearGradientBrush(r, c1, c2, If(across, LinearGradientMode.Horizontal, LinearGradientMode.Vertical))
                g.FillRectangle(br, r)
            End Using
        End Sub
    End Class

    Public Class CellEventArgs
        Inherits EventArgs
        Public ReadOnly Property Cell As Cell
        Public ReadOnly Property RowIndex As Integer
        Public ReadOnly Property DataRow As Row

        Public Sub New(ByVal cell As Cell, ByVal rowIndex As Integer, ByVal dataRow As Row)
            Me.Cell = cell
            Me.RowIndex = rowIndex
            Me.DataRow = dataRow
        End Sub
    End Class

    Public Class CustomizeCellEventArgs
        Inherits EventArgs
        Public ReadOnly Property Cell As Cell
        Public ReadOnly Property DataRow As Row
        Public Property Data As Object

        Public Sub New(ByVal cell As Cell, ByVal dataRow As Row, ByVal data As Object)
            Me.Cell = cell
            Me.DataRow = dataRow
            Me.Data = data
        End Sub
    End Class

    Public Class ValidateDataArgs
        Inherits EventArgs
        Public ReadOnly Property DataRow As Row

        Public Sub New(ByVal dataRow As Row)
            Me.DataRow = dataRow
        End Sub
    End Class

    Public Class AdvancedList
        Inherits UserControl

        Public Event CellClick(ByVal sender As Object, ByVal e As CellEventArgs)
        Public Event ButtonClick(ByVal sender As Object, ByVal e As CellEventArgs)
        Public Event HeaderClick(ByVal sender As Object, ByVal e As CellEventArgs)
        Public Event FooterClick(ByVal sender As Object, ByVal e As CellEventArgs)
        Public Event CustomizeCell(ByVal sender As Object, ByVal e As CustomizeCellEventArgs)
        Public Event ValidateData(ByVal sender As Object, ByVal e As ValidateDataArgs)
        ' A phone's gyro sensor: never raised here.
        Public Event HTCOrientationChanged As EventHandler

        Private Structure Place
            Dim Row As Row, Index As Integer, Rect As Rectangle
        End Structure

        Private ReadOnly _sb As New VScrollBar With {.Visible = False, .TabStop = False, .SmallChange = 20}
        Private _source As Object
        Private _active As Integer = -1, _scroll As Integer, _suspend As Integer
        Private _down As Point, _downScroll As Integer, _dragging As Boolean
        Private _pressed As Cell, _pressedRow As Row

        Public ReadOnly Property DataRows As RowCollection
        Public ReadOnly Property Templates As New List(Of RowTemplate)
        Public Property HeaderRow As HeaderRow = New HeaderRow(0, New String() {})
        Public Property FooterRow As HeaderRow = New HeaderRow(0, New String() {})
        Public Property ShowHeader As Boolean
        Public Property ShowFooter As Boolean
        Public Property TemplateIndex As Integer
        Public Property SelectedTemplateIndex As Integer
        Public Property ActiveTemplateIndex As Integer
        Public Property GradientBackColor As GradientColor
        Public Property GridColor As Color = Color.Empty
        Public Property ShowScrollbar As Boolean = True
        Public Property TouchScrolling As Boolean
        Public Property TouchSensitivity As Integer = 8
        ''' <summary>
        ''' KeyNavigation is only stored in this stub, which handles no key presses, unlike Resco's
        ''' list, which moves the selection with the arrow keys when it is set.
        ''' </summary>
        Public Property KeyNavigation As Boolean
        Public Property SelectionMode As SelectionMode
        Public Property ToolTipType As ToolTipType
        Public Property EnableHTCGyroSensor As Boolean
        Public Property HTCScreenOrientation As HTCScreenOrientation

        Public Sub New()
            DataRows = New RowCollection(Me)
            SetStyle(ControlStyles.OptimizedDoubleBuffer Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.UserPaint Or ControlStyles.ResizeRedraw Or ControlStyles.SupportsTransparentBackColor, True)
            Controls.Add(_sb)
            AddHandler _sb.ValueChanged, AddressOf ScrollBarMoved
            AddHandler Cell.Changed, AddressOf TemplatesChanged
        End Sub

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            RemoveHandler Cell.Changed, AddressOf TemplatesChanged
            MyBase.Dispose(disposing)
        End Sub

        ' A DataTable makes one row per table row, each validated at once; Nothing empties the list.
        Public Property DataSource As Object
            Get
                Return _source
            End Get
            Set(ByVal value As Object)
                _source = value
                DataRows.Clear()
                Dim table As DataTable = TryCast(value, DataTable)
                If table Is Nothing Then Return
                For Each dr As DataRow In table.Rows
                    Dim r As New Row(table, dr.ItemArray)
                    DataRows.Add(r)
                    RaiseEvent ValidateData(Me, New ValidateDataArgs(r))
                Next
                Redraw()
            End Set
        End Property

        Public ReadOnly Property SelectedRow As Row
            Get
                Return If(_active >= 0, DataRows(_active), Nothing)
            End Get
        End Property

        ' -1: nothing selected. The selected row is scrolled into view and becomes the current row
        ' of the form's BindingContext for this source, which a DetailView bound to it shows.
        Public Property ActiveRowIndex As Integer
            Get
                Return _active
            End Get
            Set(ByVal value As Integer)
                _active = If(value >= 0 AndAlso value < DataRows.Count, value, -1)
                If _active < 0 Then Redraw() : Return
                Dim cm As CurrencyManager = If(TypeOf _source Is DataTable AndAlso BindingContext IsNot Nothing, TryCast(BindingContext(_source), CurrencyManager), Nothing)
                If cm IsNot Nothing AndAlso _active < cm.Count Then cm.Position = _active
                Dim area As Rectangle = RowsArea()
                Dim y As Integer = area.Top - _scroll + DataRows.Take(_active).Sum(Function(r) RowHeight(r, True))
                ScrollPos = _scroll + Math.Min(Math.Max(0, y + RowHeight(SelectedRow, True) - area.Bottom), y - area.Top)
            End Set
        End Property

        Public Property ScrollPos As Integer
            Get
                Return _scroll
            End Get
            Set(ByVal value As Integer)
                _scroll = value
                Redraw()
            End Set
        End Property

        Public Sub SuspendRedraw()
            _suspend += 1
        End Sub

        Public Sub ResumeRedraw()
            _suspend = Math.Max(0, _suspend - 1)
            Redraw()
        End Sub

        Friend Sub RowsChanged(ByVal removed As Integer)
            If removed >= 0 AndAlso removed < _active Then _active -= 1 Else If removed = _active Then _active = -1
            If _active >= DataRows.Count Then _active = -1
            Redraw()
        End Sub

        Private Sub TemplatesChanged(ByVal sender As Object, ByVal e As EventArgs)
            Redraw()
        End Sub

        Private Sub ScrollBarMoved(ByVal sender As Object, ByVal e As EventArgs)
            If _sb.Value <> _scroll Then ScrollPos = _sb.Value
        End Sub

        ' Keeps the scroll position in range, places the scroll bar and repaints.
        Private Sub Redraw()
            If _suspend > 0 OrElse IsDisposed Then Return
            Dim area As Rectangle = RowsArea()
            Dim content As Integer = DataRows.Sum(Function(r) RowHeight(r, True))
            _scroll = Math.Max(0, Math.Min(_scroll, content - area.Height))
            _sb.Visible = ShowScrollbar AndAlso content > area.Height AndAlso area.Height > 0
            If _sb.Visible Then
                _sb.SetBounds(area.Right - _sb.Width, area.Top, _sb.Width, area.Height)
                _sb.LargeChange = area.Height
                _sb.Maximum = content - 1
                _sb.Value = _scroll
            End If
            Invalidate()
        End Sub

        Private Function Template(ByVal r As Row) As RowTemplate
            Dim i As Integer = If(r Is SelectedRow AndAlso r.SelectedTemplateIndex >= 0, r.SelectedTemplateIndex, r.TemplateIndex)
            Return If(i >= 0 AndAlso i < Templates.Count, Templates(i), Nothing)
        End Function

        Private Function RowHeight(ByVal r As Row, ByVal shown As Boolean) As Integer
            Dim t As RowTemplate = If(shown, Template(r), Nothing)
            Return If(t Is Nothing, 0, t.Height)
        End Function

        ' The data rows' part of the list, between header and footer.
        Private Function RowsArea() As Rectangle
            Dim top As Integer = RowHeight(HeaderRow, ShowHeader)
            Return New Rectangle(0, top, ClientSize.Width, ClientSize.Height - top - RowHeight(FooterRow, ShowFooter))
        End Function

        ' Header (index -1) and footer (-1) first, then the data rows in view.
        Private Iterator Function Places() As IEnumerable(Of Place)
            Dim area As Rectangle = RowsArea(), w As Integer = area.Width - If(_sb.Visible, _sb.Width, 0)
            If area.Top > 0 Then Yield New Place With {.Row = HeaderRow, .Index = -1, .Rect = New Rectangle(0, 0, area.Width, area.Top)}
            If area.Bottom < ClientSize.Height Then Yield New Place With {.Row = FooterRow, .Index = -1, .Rect = New Rectangle(0, area.Bottom, area.Width, ClientSize.Height - area.Bottom)}
            Dim y As Integer = area.Top - _scroll
            For i As Integer = 0 To DataRows.Count - 1
                Dim h As Integer = RowHeight(DataRows(i), True)
                If h > 0 AndAlso y + h > area.Top AndAlso y < area.Bottom Then Yield New Place With {.Row = DataRows(i), .Index = i, .Rect = New Rectangle(0, y, w, h)}
                y += h
            Next
        End Function

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim g As Graphics = e.Graphics
            If GradientBackColor IsNot Nothing Then GradientBackColor.Fill(g, ClientRectangle)
            Dim area As Rectangle = RowsArea()
            For Each p As Place In Places()
                If p.Index >= 0 Then g.SetClip(area) Else g.ResetClip()
                PaintRow(g, p)
            Next
        End Sub

        Private Sub PaintRow(ByVal g As Graphics, ByVal p As Place)
            Dim t As RowTemplate = Template(p.Row)
            Cell.Fill(g, p.Rect, t.BackColor)
            If t.GradientBackColor IsNot Nothing Then t.GradientBackColor.Fill(g, p.Rect)
            For i As Integer = 0 To t.CellTemplates.Count - 1
                Dim c As Cell = t.CellTemplates(i)
                If Not c.Visible Then Continue For
                Dim data As Object = p.Row.Value(c, i)
                If c.CustomizeCell Then
                    Dim a As New CustomizeCellEventArgs(c, p.Row, data)
                    RaiseEvent CustomizeCell(Me, a)
                    data = a.Data
                End If
                Dim fore As Color = If(c.ForeColor.IsEmpty, If(t.ForeColor.IsEmpty, ForeColor, t.ForeColor), c.ForeColor)
                c.Draw(g, c.Area(p.Rect), data, fore, If(c.TextFont, Font), c Is _pressed AndAlso p.Row Is _pressedRow)
            Next
            If GridColor.A = 0 OrElse p.Index < 0 Then Return
            Using pen As New Pen(GridColor)
                g.DrawLine(pen, 0, p.Rect.Bottom - 1, p.Rect.Right, p.Rect.Bottom - 1)
            End Using
        End Sub

        ' The row under pt (Row Nothing if none) and its visible cell there, a button first.
        Private Function Hit(ByVal pt As Point, ByRef cell As Cell) As Place
            For Each p As Place In Places()
                If Not p.Rect.Contains(pt) Then Continue For
                Dim cells As IEnumerable(Of Cell) = Template(p.Row).CellTemplates.Where(Function(c) c.Visible AndAlso c.Area(p.Rect).Contains(pt))
                cell = If(cells.OfType(Of ButtonCell).FirstOrDefault(), cells.FirstOrDefault())
                Return p
            Next
            Return Nothing
        End Function

        Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
            MyBase.OnMouseDown(e)
            Focus()
            _down = e.Location
            _downScroll = _scroll
            _dragging = False
            Dim c As Cell = Nothing
            Dim p As Place = Hit(e.Location, c)
            If TypeOf c Is ButtonCell Then _pressed = c : _pressedRow = p.Row : Invalidate()
        End Sub

        Protected Overrides Sub OnMouseMove(ByVal e As MouseEventArgs)
            MyBase.OnMouseMove(e)
            If e.Button <> MouseButtons.Left OrElse Not TouchScrolling Then Return
            If Not _dragging AndAlso Math.Abs(e.Y - _down.Y) > TouchSensitivity Then _dragging = True : _pressed = Nothing
            If _dragging Then ScrollPos = _downScroll - (e.Y - _down.Y)
        End Sub

        ' A button cell raises ButtonClick, the header HeaderClick, the footer FooterClick; a data
        ' row is selected and raises CellClick, but a tap that unfolds a row into a taller selected
        ' template only selects it.
        Protected Overrides Sub OnMouseUp(ByVal e As MouseEventArgs)
            MyBase.OnMouseUp(e)
            _pressed = Nothing
            Invalidate()
            If _dragging OrElse e.Button <> MouseButtons.Left Then Return
            Dim c As Cell = Nothing
            Dim p As Place = Hit(e.Location, c)
            If p.Row Is Nothing Then Return
            Dim a As New CellEventArgs(c, p.Index, p.Row)
            If TypeOf c Is ButtonCell Then
                RaiseEvent ButtonClick(Me, a)
            ElseIf p.Row Is HeaderRow Then
                RaiseEvent HeaderClick(Me, a)
            ElseIf p.Row Is FooterRow Then
                RaiseEvent FooterClick(Me, a)
            Else
                Dim s As Integer = p.Row.SelectedTemplateIndex
                Dim unfolds As Boolean = p.Row IsNot SelectedRow AndAlso s >= 0 AndAlso s < Templates.Count AndAlso Templates(s).Height > p.Rect.Height
                ActiveRowIndex = p.Index
                If Not unfolds Then RaiseEvent CellClick(Me, a)
            End If
        End Sub

        Protected Overrides Sub OnMouseWheel(ByVal e As MouseEventArgs)
            MyBase.OnMouseWheel(e)
            ScrollPos -= e.Delta \ 4
        End Sub

        Protected Overrides Sub OnResize(ByVal e As EventArgs)
            MyBase.OnResize(e)
            Redraw()
        End Sub
    End Class

End Namespace
