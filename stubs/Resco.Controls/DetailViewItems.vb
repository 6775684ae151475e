' Stand-in for the DetailView items of the third-party Resco control suite, written from the
' program's callers: each item is a Label over (or beside) an ordinary Windows Forms control.
Namespace Resco.Controls.DetailView

    Public MustInherit Class Item
        Friend View As DetailView
        Friend ReadOnly Lbl As New System.Windows.Forms.Label()
        Friend ReadOnly Ctl As Control
        Private _enabled As Boolean = True, _readOnly As Boolean
        Private _fore As Color = Color.Empty, _back As Color = Color.Empty
        Private _labelAlign As HorizontalAlignment
        Private _border As ItemBorder = ItemBorder.Single
        Private _height As Integer = 20, _labelHeight As Integer = -1, _labelWidth As Integer, _itemWidth As Integer

        Public Property Name As String = ""
        Public Property DataMember As String
        Public Property NewLine As Boolean = True
        Public Property Style As RescoItemStyle
        Public Property LineAlign As VerticalAlignment
        Public Property LabelAutoHeight As Boolean

        Public Event GotFocus As EventHandler(Of ItemEventArgs)
        Public Event LostFocus As EventHandler(Of ItemEventArgs)
        Public Event Changed As EventHandler(Of ItemEventArgs)
        Public Event Clicked As EventHandler(Of ItemEventArgs)
        Public Event LabelClicked As EventHandler(Of ItemEventArgs)

        Protected Sub New(ByVal c As Control)
            Ctl = c
            Lbl.AutoEllipsis = True
            Lbl.BackColor = Color.Transparent
            Lbl.TextAlign = ContentAlignment.MiddleLeft
            AddHandler Lbl.MouseDown, Sub() Clicking()
            AddHandler Ctl.MouseDown, Sub() Clicking()
            AddHandler Lbl.Click, Sub() RaiseEvent LabelClicked(Me, New ItemEventArgs(Me))
            AddHandler Ctl.GotFocus, Sub()
                                         If View IsNot Nothing Then View.SelectedItem = Me
                                         RaiseEvent GotFocus(Me, New ItemEventArgs(Me))
                                         If View IsNot Nothing Then View.ScrollControlIntoView(Ctl)
                                     End Sub
            AddHandler Ctl.LostFocus, Sub() RaiseEvent LostFocus(Me, New ItemEventArgs(Me))
        End Sub

        Private Sub Clicking()
            If View IsNot Nothing Then View.Clicked(Me)
        End Sub

        Protected Sub OnChanged()
            RaiseEvent Changed(Me, New ItemEventArgs(Me))
        End Sub

        Protected Sub OnClicked()
            RaiseEvent Clicked(Me, New ItemEventArgs(Me))
        End Sub

        Friend Sub Attach(ByVal v As DetailView)
            View = v
            v.Controls.Add(Lbl)
            v.Controls.Add(Ctl)
            AddHandler Lbl.DoubleClick, AddressOf v.ChildDoubleClick
            AddHandler Ctl.DoubleClick, AddressOf v.ChildDoubleClick
            ApplyLook()
        End Sub

        Public Overrides Function ToString() As String
            Return Name
        End Function

        Public Overridable Property Text As String
            Get
                Return Ctl.Text
            End Get
            Set(ByVal value As String)
                Ctl.Text = value
            End Set
        End Property

        Public Property Label As String
            Get
                Return Lbl.Text
            End Get
            Set(ByVal value As String)
                Lbl.Text = value
                Relayout()
            End Set
        End Property

        Public Property TextFont As Font
            Get
                Return Ctl.Font
            End Get
            Set(ByVal value As Font)
                Ctl.Font = value
            End Set
        End Property

        Public Property LabelFont As Font
            Get
                Return Lbl.Font
            End Get
            Set(ByVal value As Font)
                Lbl.Font = value
                Relayout()
            End Set
        End Property

        Public Property LabelForeColor As Color
            Get
                Return Lbl.ForeColor
            End Get
            Set(ByVal value As Color)
                Lbl.ForeColor = value
            End Set
        End Property

        Public Property LabelAlignment As HorizontalAlignment
            Get
                Return _labelAlign
            End Get
            Set(ByVal value As HorizontalAlignment)
                _labelAlign = value
                Lbl.TextAlign = If(value = HorizontalAlignment.Center, ContentAlignment.MiddleCenter, If(value = HorizontalAlignment.Right, ContentAlignment.MiddleRight, ContentAlignment.MiddleLeft))
            End Set
        End Property

        Public Property TextForeColor As Color
            Get
                Return _fore
            End Get
            Set(ByVal value As Color)
                _fore = value
                ApplyLook()
            End Set
        End Property

        ' Transparent (or Empty) shows the view's own background.
        Public Property TextBackColor As Color
            Get
                Return _back
            End Get
            Set(ByVal value As Color)
                _back = value
                ApplyLook()
            End Set
        End Property

        Public Property Enabled As Boolean
            Get
                Return _enabled
            End Get
            Set(ByVal value As Boolean)
                _enabled = value
                ApplyLook()
            End Set
        End Property

        Public Property [ReadOnly] As Boolean
            Get
                Return _readOnly
            End Get
            Set(ByVal value As Boolean)
                _readOnly = value
                ApplyLook()
            End Set
        End Property

        Public Property ItemBorder As ItemBorder
            Get
                Return _border
            End Get
            Set(ByVal value As ItemBorder)
                _border = value
                ApplyLook()
            End Set
        End Property

        Public Property Height As Integer
            Get
                Return _height
            End Get
            Set(ByVal value As Integer)
                _height = value
                Relayout()
            End Set
        End Property

        Public Property LabelHeight As Integer
            Get
                Return _labelHeight
            End Get
            Set(ByVal value As Integer)
                _labelHeight = value
                Relayout()
            End Set
        End Property

        Public Property LabelWidth As Integer
            Get
                Return _labelWidth
            End Get
            Set(ByVal value As Integer)
                _labelWidth = value
                Relayout()
            End Set
        End Property

        Public Property ItemWidth As Integer
            Get
                Return _itemWidth
            End Get
            Set(ByVal value As Integer)
                _itemWidth = value
                Relayout()
            End Set
        End Property

        Public Sub SetFocus()
            If View IsNot Nothing Then View.SelectedItem = Me
            If Ctl.CanFocus Then
                Ctl.Focus()
            ElseIf Ctl.FindForm() IsNot Nothing Then
                Ctl.FindForm().ActiveControl = Ctl
            End If
        End Sub

        Private Sub Relayout()
            If View IsNot Nothing Then View.PerformLayout()
        End Sub

        ' Height of the label row above the value: none when the label sits at the left.
        Friend ReadOnly Property LabelRow As Integer
            Get
                If _labelWidth > 0 Then Return 0
                If _labelHeight >= 0 Then Return _labelHeight
                Return If(Lbl.Text <> "", Lbl.Font.Height + 2, 0)
            End Get
        End Property

        Friend Sub Place(ByVal x As Integer, ByVal y As Integer, ByVal w As Integer)
            Dim lw As Integer = If(_labelWidth > 0, Math.Min(_labelWidth, w), 0)
            Lbl.Visible = Lbl.Text <> "" AndAlso (LabelRow > 0 OrElse lw > 0)
            Lbl.SetBounds(x + 2, y, If(lw > 0, lw, w) - 4, If(lw > 0, _height, LabelRow))
            Ctl.Visible = _height > 0
            Ctl.SetBounds(x + lw + 2, y + LabelRow, w - lw - 4, _height)
        End Sub

        Friend Overridable Sub ApplyLook()
            Dim viewBack As Color = If(View Is Nothing, SystemColors.Window, View.BackColor)
            Ctl.ForeColor = If(Not _enabled, If(View Is Nothing, Color.Gray, View.DisabledForeColor), If(_fore.IsEmpty, SystemColors.WindowText, _fore))
            Ctl.BackColor = If(_back.IsEmpty OrElse _back.A < 255, viewBack, _back)
            Ctl.Enabled = _enabled
        End Sub
    End Class

    Public Class ItemTextBox
        Inherits Item
        Private ReadOnly _box As TextBox

        Public Sub New()
            MyBase.New(New TextBox())
            _box = CType(Ctl, TextBox)
            _box.AutoSize = False
            AddHandler _box.TextChanged, Sub() OnChanged()
        End Sub

        Public Property TextAlign As HorizontalAlignment
            Get
                Return _box.TextAlign
            End Get
            Set(ByVal value As HorizontalAlignment)
                _box.TextAlign = value
            End Set
        End Property

        ' Read-only or disabled items show their text without a frame and take no tab stop.
        Friend Overrides Sub ApplyLook()
            MyBase.ApplyLook()
            _box.Enabled = True
            _box.ReadOnly = [ReadOnly] OrElse Not Enabled
            _box.TabStop = Not _box.ReadOnly
            _box.BorderStyle = If(_box.ReadOnly OrElse ItemBorder = ItemBorder.None OrElse ItemBorder = ItemBorder.Transparent, BorderStyle.None, BorderStyle.FixedSingle)
        End Sub
    End Class

    Public Class ItemCheckBox
        Inherits Item
        Private ReadOnly _check As CheckBox

        Public Property QuickChange As Boolean

        Public Sub New()
            MyBase.New(New CheckBox())
            _check = CType(Ctl, CheckBox)
            AddHandler _check.CheckStateChanged, Sub() OnChanged()
            AddHandler _check.Click, Sub() OnClicked()
        End Sub

        Public Property CheckState As CheckState
            Get
                Return _check.CheckState
            End Get
            Set(ByVal value As CheckState)
                _check.CheckState = value
            End Set
        End Property

        Public Property ThreeState As Boolean
            Get
                Return _check.ThreeState
            End Get
            Set(ByVal value As Boolean)
                _check.ThreeState = value
            End Set
        End Property
    End Class

    Public Class ItemComboBox
        Inherits Item
        Private ReadOnly _combo As ComboBox

        ''' <summary>
        ''' This stub only stores DropDownStyle and never applies it, so the combo box stays a
        ''' drop-down list whatever value is set. In the Resco control, this property chooses the
        ''' combo's style.
        ''' </summary>
        Public Property DropDownStyle As RescoComboBoxStyle

        Public Sub New()
            MyBase.New(New ComboBox())
            _combo = CType(Ctl, ComboBox)
            _combo.DropDownStyle = ComboBoxStyle.DropDownList
            AddHandler _combo.SelectedIndexChanged, Sub() OnChanged()
        End Sub

        Public Sub Add(ByVal entry As Object)
            _combo.Items.Add(entry)
        End Sub

        Public Property SelectedIndex As Integer
            Get
                Return _combo.SelectedIndex
            End Get
            Set(ByVal value As Integer)
                _combo.SelectedIndex = value
            End Set
        End Property

        Public ReadOnly Property SelectedItem As Object
            Get
                Return _combo.SelectedItem
            End Get
        End Property

        ' The selected entry; setting it selects the entry of that text, or none.
        Public Overrides Property Text As String
            Get
                Return If(_combo.SelectedItem Is Nothing, "", _combo.SelectedItem.ToString())
            End Get
            Set(ByVal value As String)
                _combo.SelectedIndex = If(String.IsNullOrEmpty(value), -1, _combo.FindStringExact(value))
            End Set
        End Property
    End Class

    ' A button showing the chosen date ("None" until one is picked) that drops down a calendar.
    Public Class ItemDateTime
        Inherits Item
        Private _picked As Date?
        Private _calendar As MonthCalendar

        ''' <summary>
        ''' This stub only stores DateTimeStyle. The button always shows the short date, or "None",
        ''' and the calendar picks only a day. In the Resco control, this style chooses the format
        ''' the item shows.
        ''' </summary>
        Public Property DateTimeStyle As RescoDateTimePickerStyle

        Public Sub New()
            MyBase.New(New Button())
            Ctl.Text = "None"
            CType(Ctl, Button).TextAlign = ContentAlignment.MiddleLeft
            AddHandler Ctl.Click, Sub() DroppedDown = True
        End Sub

        Public Overrides Property Text As String
            Get
                Return If(_picked.HasValue, _picked.Value.ToShortDateString(), "None")
            End Get
            Set(ByVal value As String)
                Dim d As Date
                If Date.TryParse(value, d) Then _picked = d Else _picked = Nothing
                Ctl.Text = Text
            End Set
        End Property

        Public Property DroppedDown As Boolean
            Get
                Return _calendar IsNot Nothing AndAlso _calendar.Visible
            End Get
            Set(ByVal value As Boolean)
                If Not value Then
                    If _calendar IsNot Nothing Then _calendar.Visible = False
                    Return
                End If
                If View Is Nothing OrElse DroppedDown Then Return
                If _calendar Is Nothing Then
                    _calendar = New MonthCalendar() With {.MaxSelectionCount = 1, .Font = New Font(FontFamily.GenericSansSerif, 8)}
                    AddHandler _calendar.DateSelected, Sub(s As Object, e As DateRangeEventArgs)
                                                           _picked = e.Start.Date
                                                           Ctl.Text = Text
                                                           _calendar.Visible = False
                                                           OnChanged()
                                                           Ctl.Focus()
                                                       End Sub
                    AddHandler _calendar.Leave, Sub() _calendar.Visible = False
                    View.Controls.Add(_calendar)
                End If
                If _picked.HasValue Then _calendar.SetDate(_picked.Value)
                Dim y As Integer = Ctl.Bottom
                If y + _calendar.Height > View.ClientSize.Height Then y = Math.Max(0, Ctl.Top - _calendar.Height)
                _calendar.Location = New Point(Math.Max(0, Math.Min(Ctl.Left, View.ClientSize.Width - _calendar.Width)), y)
                _calendar.Visible = True
                _calendar.BringToFront()
                _calendar.Focus()
            End Set
        End Property
    End Class

    Public Class ItemLink
        Inherits Item

        Public Sub New()
            MyBase.New(New LinkLabel())
            AddHandler Ctl.MouseUp, Sub(s As Object, e As MouseEventArgs)
                                        If e.Button = MouseButtons.Left Then OnClicked()
                                    End Sub
        End Sub
    End Class

End Namespace
