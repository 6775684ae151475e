' Stand-in for the rows and row templates of the list control (AdvancedList) of the third-party
' Resco control suite, written from the program's callers.
Imports System.Collections.ObjectModel

Namespace Resco.Controls.AdvancedList

    Public Class RowTemplate
        Public ReadOnly Property CellTemplates As New List(Of Cell)
        Public Property Height As Integer = 20
        Public Property BackColor As Color = Color.Empty
        Public Property ForeColor As Color = Color.Empty
        Public Property GradientBackColor As GradientColor
        Public Property Name As String

        ' The first cell of that Name.
        Default Public ReadOnly Property Item(ByVal name As String) As Cell
            Get
                Return CellTemplates.Find(Function(c) c.Name = name)
            End Get
        End Property
    End Class

    Public Class Row
        Private ReadOnly _values As Object()
        Private ReadOnly _table As DataTable
        Private _template As Integer = -1, _selected As Integer = -1
        Friend Owner As RowCollection

        Public Sub New(ByVal count As Integer)
            _values = New Object(count - 1) {}
        End Sub

        Public Sub New(ByVal templateIndex As Integer, ByVal selectedTemplateIndex As Integer, ByVal index3 As Integer, ByVal index4 As Integer, ByVal values As String())
            Me.New(values.Length)
            Array.Copy(values, _values, values.Length)
            _template = templateIndex
            _selected = selectedTemplateIndex
        End Sub

        ' A row of a bound table: its values in the table's column order.
        Friend Sub New(ByVal table As DataTable, ByVal values As Object())
            _table = table
            _values = values
        End Sub

        Default Public Property Item(ByVal index As Integer) As Object
            Get
                Return _values(index)
            End Get
            Set(ByVal value As Object)
                _values(index) = value
            End Set
        End Property

        Default Public Property Item(ByVal column As String) As Object
            Get
                Return _values(_table.Columns(column).Ordinal)
            End Get
            Set(ByVal value As Object)
                _values(_table.Columns(column).Ordinal) = value
            End Set
        End Property

        Public ReadOnly Property StringData(ByVal index As Integer) As String
            Get
                Return Convert.ToString(_values(index))
            End Get
        End Property

        Public ReadOnly Property Index As Integer
            Get
                Return If(Owner Is Nothing, -1, Owner.IndexOf(Me))
            End Get
        End Property

        Public Property TemplateIndex As Integer
            Get
                Return _template
            End Get
            Set(ByVal value As Integer)
                Cell.Touch(_template, value)
            End Set
        End Property

        Public Property SelectedTemplateIndex As Integer
            Get
                Return _selected
            End Get
            Set(ByVal value As Integer)
                Cell.Touch(_selected, value)
            End Set
        End Property

        Public Sub Delete()
            If Owner IsNot Nothing Then Owner.Remove(Me)
        End Sub

        ' A bound row shows the column the cell names, any other row the value at the cell's position.
        Friend Function Value(ByVal c As Cell, ByVal position As Integer) As Object
            If _table IsNot Nothing Then Return If(Not String.IsNullOrEmpty(c.DataMember) AndAlso _table.Columns.Contains(c.DataMember), Me(c.DataMember), Nothing)
            Return If(position < _values.Length, _values(position), Nothing)
        End Function
    End Class

    Public Class HeaderRow
        Inherits Row

        Public Sub New(ByVal templateIndex As Integer, ByVal values As String())
            MyBase.New(templateIndex, templateIndex, -1, -1, values)
        End Sub
    End Class

    Public Class RowCollection
        Inherits Collection(Of Row)
        Private ReadOnly _list As AdvancedList

        Friend Sub New(ByVal list As AdvancedList)
            _list = list
        End Sub

        ' A new row takes the list's templates unless it has its own.
        Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As Row)
            item.Owner = Me
            If item.TemplateIndex < 0 Then item.TemplateIndex = _list.TemplateIndex
            If item.SelectedTemplateIndex < 0 Then item.SelectedTemplateIndex = _list.SelectedTemplateIndex
            MyBase.InsertItem(index, item)
            _list.RowsChanged(-1)
        End Sub

        Protected Overrides Sub RemoveItem(ByVal index As Integer)
            MyBase.RemoveItem(index)
            _list.RowsChanged(index)
        End Sub

        Protected Overrides Sub ClearItems()
            MyBase.ClearItems()
            _list.RowsChanged(-1)
        End Sub
    End Class

End Namespace
