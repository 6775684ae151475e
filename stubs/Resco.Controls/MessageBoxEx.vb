' Stand-in for the message box of the third-party Resco control suite, written from the program's
' callers: messages go to Windows Forms' MessageBox, ShowList is a small modal choice dialog.
Namespace Resco.Controls.MessageBox

    Public Class MessageBoxEx

        Public Shared Function Show(ByVal text As String) As DialogResult
            Return Global.System.Windows.Forms.MessageBox.Show(text)
        End Function

        Public Shared Function Show(ByVal text As String, ByVal buttons As MessageBoxButtons) As DialogResult
            Return Global.System.Windows.Forms.MessageBox.Show(text, "", buttons)
        End Function

        ' One button per item (its text) and the cancel entry last; the chosen item's index, or
        ' Nothing on cancel or close.
        Public Shared Function ShowList(ByVal text As String, ByVal showCancel As Boolean, ByVal cancelText As String, ByVal ParamArray items() As String) As Integer?
            Dim chosen As Integer = -1
            Using f As New Form With {.FormBorderStyle = FormBorderStyle.FixedDialog, .StartPosition = FormStartPosition.CenterScreen,
                                      .AutoSize = True, .AutoSizeMode = AutoSizeMode.GrowAndShrink, .MinimizeBox = False, .MaximizeBox = False, .ShowInTaskbar = False}
                Dim panel As New FlowLayoutPanel With {.FlowDirection = FlowDirection.TopDown, .AutoSize = True, .Padding = New Padding(8)}
                panel.Controls.Add(New Label With {.Text = text, .AutoSize = True, .MaximumSize = New Size(220, 0)})
                Dim entries As New List(Of String)(items)
                If showCancel Then entries.Add(cancelText)
                For i As Integer = 0 To entries.Count - 1
                    Dim b As New Button With {.Text = entries(i), .Width = 220, .Height = 30, .Tag = If(i < items.Length, i, -1)}
                    AddHandler b.Click, Sub(s, e)
                                            chosen = CInt(CType(s, Button).Tag)
                                            f.Close()
                                        End Sub
                    panel.Controls.Add(b)
                    If i = items.Length Then f.CancelButton = b
                Next
                f.Controls.Add(panel)
                f.ShowDialog()
            End Using
            Return If(chosen >= 0, chosen, New Integer?)
        End Function

    End Class

End Namespace
