' Stand-in for the DetailView control of the third-party Resco control suite, written from the
' program's callers: items laid out top down as ordinary Windows Forms controls in a scrolling view.
Imports System.Collections.ObjectModel

Namespace Resco.Controls.DetailView

    Public Enum ItemBorder
        None
        Bottom
        DockBottom
        Full
        [Single]
        Transparent
        Underline
    End Enum

    Public Enum RescoItemStyle
        DefaultStyle
        Dotnet
        EditBox
        Flat
        Header
        HeaderLine
        ItemTextBox
        Label
        LabelTop
    End Enum

    Public Enum VerticalAlignment
        Middle
        Center
        Bottom
    End Enum

    Public Enum RescoComboBoxStyle
        DropDownList
    End Enum

    Public Enum RescoPageStyle
        DotsControl
    End Enum

    Public Enum RescoDateTimePickerStyle
        [Date]
    End Enum

    Public Class ItemEventArgs
        Inherits EventArgs
        Public ReadOnly item As Item
        Public Sub New(ByVal item As Item)
            Me.item = item
        End Sub
    End Class

    ' Raised before a bound value is shown; the handler may change NewText and the item's colours.
    Public Class ValidatingEventArgs
        Inherits ItemEventArgs
        Public NewText As String
        Public Sub New(ByVal item As Item, ByVal text As String)
            MyBase.New(item)
            NewText = text
        End Sub
    End Class

    Public Class ItemCollection
        Inherits Collection(Of Item)
        Private ReadOnly _view As DetailView

        Friend Sub New(ByVal view As DetailView)
            _view = view
        End Sub

        Default Public Overloads ReadOnly Property Item(ByVal name As String) As Item
            Get
                For Each it As Item In Me
                    If String.Equals(it.Name, name, StringComparison.OrdinalIgnoreCase) Then Return it
                Next
                Return Nothing
            End Get
        End Property

        Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal it As Item)
            MyBase.InsertItem(index, it)
            it.Attach(_view)
        End Sub
    End Class

    Public Class DetailView
        Inherits UserControl

        Private _source As Object
        Private _cm As CurrencyManager
        Public ReadOnly Property Items As ItemCollection
        Public Property SelectedItem As Item
        Public Property DisabledForeColor As Color = Color.Gray
        Public Property PagingStyle As RescoPageStyle
        ''' <summary>
        ''' TouchScrolling and TouchSensitivity are only stored in this stub, so dragging across the
        ''' view never scrolls it, unlike Resco, which scrolls the view by dragging when
        ''' TouchScrolling is set.
        ''' </summary>
        Public Property TouchScrolling As Boolean
        Public Property TouchSensitivity As Integer
        Public Property UseClickVisualize As Boolean

        Public Event ItemClick As EventHandler(Of ItemEventArgs)
        Public Event ItemValidating As EventHandler(Of ValidatingEventArgs)

        Public Sub New()
            Items = New ItemCollection(Me)
            AutoScroll = True
            BackColor = SystemColors.Window
        End Sub

        ' Items with a DataMember show that column of the current row of the form's BindingContext
        ' for this source, the position the list control moves.
        Public Property DataSource As Object
            Get
                Return _source
            End Get
            Set(ByVal value As Object)
                _source = value
                Bind()
            End Set
        End Property

        Private Sub Bind()
            If _cm IsNot Nothing Then RemoveHandler _cm.CurrentChanged, AddressOf ShowCurrent
            _cm = Nothing
            If _source IsNot Nothing AndAlso BindingContext IsNot Nothing Then
                _cm = TryCast(BindingContext(_source), CurrencyManager)
                If _cm IsNot Nothing Then AddHandler _cm.CurrentChanged, AddressOf ShowCurrent
            End If
            ShowCurrent(Me, EventArgs.Empty)
        End Sub

        Private Sub ShowCurrent(ByVal sender As Object, ByVal e As EventArgs)
            If _cm Is Nothing OrElse _cm.Position < 0 OrElse _cm.Position >= _cm.Count Then Return
            Dim row As DataRowView = TryCast(_cm.Current, DataRowView)
            If row Is Nothing Then Return
            For Each it As Item In Items
                If String.IsNullOrEmpty(it.DataMember) Then Continue For
                Dim v As String = ""
                If row.DataView.Table.Columns.Contains(it.DataMember) Then v = row(it.DataMember).ToString()
                Dim a As New ValidatingEventArgs(it, v)
                RaiseEvent ItemValidating(Me, a)
                it.Text = a.NewText
            Next
        End Sub

        Protected Overrides Sub OnBindingContextChanged(ByVal e As EventArgs)
            MyBase.OnBindingContextChanged(e)
            Bind()
        End Sub

        Protected Overrides Sub OnBackColorChanged(ByVal e As EventArgs)
            MyBase.OnBackColorChanged(e)
            For Each it As Item In Items
                it.ApplyLook()
            Next
        End Sub

        Friend Sub Clicked(ByVal it As Item)
            SelectedItem = it
            RaiseEvent ItemClick(Me, New ItemEventArgs(it))
        End Sub

        Friend Sub ChildDoubleClick(ByVal sender As Object, ByVal e As EventArgs)
            OnDoubleClick(e)
        End Sub

        ' Lines of items (NewLine = False continues the line before) share the width; ItemWidth
        ' fixes an item's width. Each item: its label row (LabelHeight, or the label font's height
        ' when a Label is set) over its value (Height), or the label at the left in LabelWidth.
        Protected Overrides Sub OnLayout(ByVal e As LayoutEventArgs)
            SuspendLayout()
            Dim y As Integer = AutoScrollPosition.Y, i As Integer = 0
            Dim avail As Integer = Math.Min(ClientSize.Width, Width - SystemInformation.VerticalScrollBarWidth - 2)
            While i < Items.Count
                Dim j As Integer = i + 1
                While j < Items.Count AndAlso Not Items(j).NewLine
                    j += 1
                End While
                Dim fixedW As Integer = 0, flex As Integer = 0, lineH As Integer = 0
                For k As Integer = i To j - 1
                    If Items(k).ItemWidth > 0 Then fixedW += Items(k).ItemWidth Else flex += 1
                    lineH = Math.Max(lineH, Items(k).LabelRow + Items(k).Height)
                Next
                Dim flexW As Integer = If(flex > 0, Math.Max(20, (avail - fixedW) \ flex), 0)
                Dim fit As Double = If(flex = 0 AndAlso fixedW > avail, avail / fixedW, 1)
                Dim x As Integer = AutoScrollPosition.X
                For k As Integer = i To j - 1
                    Dim w As Integer = If(Items(k).ItemWidth > 0, CInt(Items(k).ItemWidth * fit), flexW)
                    Items(k).Place(x, y, w)
                    x += w
                Next
                y += lineH
                i = j
            End While
            ResumeLayout(False)
            MyBase.OnLayout(e)
        End Sub
    End Class

End Namespace
