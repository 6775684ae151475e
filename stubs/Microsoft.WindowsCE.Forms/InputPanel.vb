' Stand-in for Microsoft.WindowsCE.Forms.InputPanel (the phone's on-screen keyboard) of the
' Windows CE platform. No keyboard is drawn; Bounds is the keyboard's place at the screen's bottom.
Namespace Microsoft.WindowsCE.Forms

    Public Class InputPanel
        Inherits System.ComponentModel.Component

        Private _enabled As Boolean

        Public Event EnabledChanged As EventHandler

        Public Sub New(ByVal container As System.ComponentModel.IContainer)
            container.Add(Me)
        End Sub

        Public Property Enabled() As Boolean
            Get
                Return _enabled
            End Get
            Set(ByVal value As Boolean)
                If value = _enabled Then Return
                _enabled = value
                RaiseEvent EnabledChanged(Me, EventArgs.Empty)
            End Set
        End Property

        ' 240 wide, 80 high, at the bottom of the 268 high client area (268 - 80 = 188).
        Public ReadOnly Property Bounds() As Rectangle
            Get
                Return New Rectangle(0, 188, 240, 80)
            End Get
        End Property

    End Class

End Namespace
