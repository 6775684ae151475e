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
                                      .MinimizeBox = False, .MaximizeBox = False, .ShowInTaskbar = False}
                Dim lbl As New Label With {.Text = text, .Location = New Point(8, 8), .Width = 220}
                lbl.Height = TextRenderer.MeasureText(text, lbl.Font, New Size(220, 0), TextFormatFlags.WordBreak).Height + 4
                f.Controls.Add(lbl)
                Dim entries As New List(Of String)(items)
                If showCancel Then entries.Add(cancelText)
                Dim y As Integer = lbl.Bottom + 8
                For i As Integer = 0 To entries.Count - 1
                    Dim b As New Button With {.Text = entries(i), .Bounds = New Rectangle(8, y, 220, 30), .Tag = If(i < items.Length, i, -1)}
                    AddHandler b.Click, Sub(s, e)
                                            chosen = CInt(CType(s, Button).Tag)
                                            f.Close()
                                        End Sub
                    f.Controls.Add(b)
                    If i = items.Length Then f.CancelButton = b
                    y += 36
                Next
                f.ClientSize = New Size(236, y + 4)
                f.ShowDialog()
            End Using
            Return If(chosen >= 0, chosen, New Integer?)
        End Function

    End Class

End Namespace
