' Lets the user pick one of the .xml files in the application data folder and delete it after a
' confirmation. Load sets the localized captions and fills the list with the bare file names.
' Selecting an entry enables the Delete menu. Confirming deletes that file, calls
' Application_Suspend(False) and disposes the form.
Imports System.IO

Imports Resco.Controls
Imports Resco.Controls.DetailView


Public Class frmListDelete

    Private Sub menuListDelete_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuListDelete_Cancel.Click
        Me.Dispose()
    End Sub

    Private Sub menuListDelete_Delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuListDelete_Delete.Click
        Dim mReturn As Integer?

        mReturn = Resco.Controls.MessageBox.MessageBoxEx.ShowList( _
                                    XML_Language_GetString("List_ReallyDelete", ""), _
                                    True, _
                                    XML_Language_GetString("No", ""), _
                                    XML_Language_GetString("Yes", ""))

        ' Any result other than 0, including Nothing, leaves the form open with nothing deleted.
        Select Case mReturn
            Case 0      'Yes
                ' The list holds only the file names added in Load, so the full path is rebuilt by
                ' joining the name to the data folder.
                File.Delete(String.Concat(Application_AppDataPath(), "\", itemListToDelete.SelectedItem.ToString))
                Application_Suspend(False)
                Me.Dispose()
        End Select

    End Sub


    ''' <summary>
    ''' Delete is enabled only while an entry is selected, so the Delete handler can read
    ''' SelectedItem.
    ''' </summary>
    Private Sub itemListToDelete_Changed(ByVal sender As System.Object, ByVal e As Resco.Controls.DetailView.ItemEventArgs) Handles itemListToDelete.Changed
        If itemListToDelete.SelectedIndex <> -1 Then
            menuListDelete_Delete.Enabled = True
        Else
            menuListDelete_Delete.Enabled = False
        End If
    End Sub


    Private Sub frmListDelete_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Me.Text = Application_Name()

        itemTitle.Text = XML_Language_GetString("List_Delete", "")
        itemListToDelete.Label = XML_Language_GetString("List_Choose", "")

        menuListDelete_Delete.Text = XML_Language_GetString("Delete", "")
        menuListDelete_Cancel.Text = XML_Language_GetString("Cancel", "")

        ' List all files
        Dim mCurrentFolder As DirectoryInfo
        Dim mFiles As FileInfo()
        Dim mFileCurrent As FileInfo

        mCurrentFolder = New DirectoryInfo(Application_AppDataPath)
        ' Only the top folder is searched, and names are added in the order GetFiles returns them,
        ' without sorting.
        mFiles = mCurrentFolder.GetFiles("*.xml")

        ' Loop through 
        For Each mFileCurrent In mFiles
            ' Add each entry to the list
            itemListToDelete.Add(mFileCurrent.Name)
        Next
    End Sub

End Class
