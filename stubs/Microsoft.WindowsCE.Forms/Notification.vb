' Stand-in for Microsoft.WindowsCE.Forms.Notification (the shell's balloon) of the Windows CE
' platform: a small topmost window with caption, text and an OK button. Closing or clicking it
' hides it. BalloonChanged is raised on the thread that shows and hides it (the UI thread).
Namespace Microsoft.WindowsCE.Forms

    Public Class BalloonChangedEventArgs
        Inherits EventArgs

        Private _visible As Boolean

        Public Sub New(ByVal visible As Boolean)
            _visible = visible
        End Sub

        Public ReadOnly Property Visible() As Boolean
            Get
                Return _visible
            End Get
        End Property
    End Class

    Public Class Notification
        Inherits System.ComponentModel.Component

        Private _window As Form

        Public Property Caption As String = ""
        Public Property Text As String = ""
        Public Property Icon As Icon

        Public Event BalloonChanged As EventHandler(Of BalloonChangedEventArgs)

        Public Property Visible() As Boolean
            Get
                Return _window IsNot Nothing
            End Get
            Set(ByVal value As Boolean)
                If value = Visible Then Return
                If value Then
                    ShowWindow()
                Else
                    CloseWindow()
                End If
                RaiseEvent BalloonChanged(Me, New BalloonChangedEventArgs(value))
            End Set
        End Property

        ' A window closed by the user (OK, a click, the close box) hides the balloon; one closed
        ' by Visible or Dispose is no longer _window, so it raises nothing here.
        Private Sub WindowClosed(ByVal sender As Object, ByVal e As EventArgs)
            If sender IsNot _window Then Return
            _window = Nothing
            RaiseEvent BalloonChanged(Me, New BalloonChangedEventArgs(False))
        End Sub

        Private Sub ShowWindow()
            Dim w As New Form With {.Text = Caption, .TopMost = True, .ShowInTaskbar = False, _
                .FormBorderStyle = FormBorderStyle.FixedToolWindow, .StartPosition = FormStartPosition.Manual, _
                .ClientSize = New Size(220, 110), .BackColor = SystemColors.Info}
            Dim owner As Form = If(Form.ActiveForm, If(Application.OpenForms.Count > 0, Application.OpenForms(0), Nothing))
            If owner IsNot Nothing Then w.Location = New Point(owner.Left + 6, owner.Top + 60)
            Dim lab As New Label With {.Text = Caption & vbCrLf & vbCrLf & Text, .Dock = DockStyle.Fill, .Padding = New Padding(4)}
            Dim ok As New Button With {.Text = "OK", .Dock = DockStyle.Bottom}
            w.Controls.Add(lab)
            w.Controls.Add(ok)
            AddHandler lab.Click, Sub() w.Close()
            AddHandler ok.Click, Sub() w.Close()
            AddHandler w.FormClosed, AddressOf WindowClosed
            _window = w
            w.Show()
        End Sub

        Private Sub CloseWindow()
            Dim w As Form = _window
            _window = Nothing
            w.Close()
        End Sub

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing AndAlso Visible Then CloseWindow()
            MyBase.Dispose(disposing)
        End Sub

    End Class

End Namespace
