''' <summary>
''' Lists the rows held in Notification_Array in an advanced list, with an option to switch off each
''' alarm. On load it sets the localized caption, menu text and format string, then copies every row
''' into the list. Pressing a row's disable button sets that entry's AlarmActive to "False" through
''' XML_Edit_Share and removes the row. Both the menu and the Closed event go through FormClose.
''' </summary>
Public Class frmNotification

    Private Sub frmNotification_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Closed
        FormClose()
    End Sub

    Private Sub frmNotification_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.Text = Application_Name()
        menuClose.Text = XML_Language_GetString("Close", "")
        CType(advListNotification.Templates(0)("Alarms"), Resco.Controls.AdvancedList.TextCell).FormatString = XML_Language_GetString("Notification", "")
        ' Processes pending window messages, such as painting, before the list is filled.
        Application.DoEvents()
        Load_Notifications()
    End Sub

#Region "AdvancedList"

    Private Sub advListNotification_ButtonClick(ByVal sender As Object, ByVal e As Resco.Controls.AdvancedList.CellEventArgs) Handles advListNotification.ButtonClick
        Select Case e.Cell.Name
            Case "buttonDisable"
                ' The row's second string field is the key passed to XML_Edit_Share; the row is
                ' deleted only after the edit call returns.
                XML_Edit_Share(e.DataRow.StringData(1).ToString, "AlarmActive", "False")
                e.DataRow.Delete()
        End Select
    End Sub

    Private Sub Load_Notifications()
        advListNotification.DataRows.Clear()
        For i = 0 To Notification_Array.Count - 1
            ' A row that fails to add or style is skipped, and the rest still load.
            Try
                Dim itemNotification As Resco.Controls.AdvancedList.Row = Notification_Array.Item(i)
                advListNotification.DataRows.Add(itemNotification)
                ' Rows are shown with template 1 both normally and when selected; the localized
                ' format string was set on template 0.
                advListNotification.DataRows(i).TemplateIndex = 1
                advListNotification.DataRows(i).SelectedTemplateIndex = 1
                Application.DoEvents()
            Catch ex As Exception
            End Try
        Next
    End Sub

    Private Sub menuClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuClose.Click
        FormClose()
    End Sub

    Private Sub FormClose()
        ' Both the menu and Closed end here, so leaving the screen always re-enables
        ' notifications.
        Show_Notifications = True
        advListNotification.DataRows.Clear()
        Me.Dispose()
    End Sub

    Private Sub advListNotification_CustomizeCell(ByVal sender As Object, ByVal e As Resco.Controls.AdvancedList.CustomizeCellEventArgs) Handles advListNotification.CustomizeCell
        Select Case e.Cell.Name
            Case "itemLastTrade"
                ' A numeric value such as 12.3456 shows as 12.35; if formatting throws, the raw
                ' value stays.
                Try : e.Data = Format(e.Data, "0.00")
                Catch ex As Exception
                End Try
            Case "itemThreshold"
                Try : e.Data = Format(e.Data, "0.00")
                Catch ex As Exception
                End Try
        End Select
    End Sub

#End Region

End Class
