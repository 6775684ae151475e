Imports Resco.Controls.MessageBox

Public Class frmListCreate


    ''' <summary>
    ''' Builds the path from the app data folder plus the typed name plus ".xml". An existing file
    ''' blocks creation and keeps the form open; otherwise the list is created and the form is
    ''' disposed.
    ''' </summary>
    Private Sub menuListCreate_Create_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuListCreate_Create.Click

        'Überprüfung ob Liste schon vorhanden
        If System.IO.File.Exists(Application_AppDataPath() & "\" & itemListName.Text & ".xml") Then
            MessageBoxEx.Show(XML_Language_GetString("List_AlreadyExists", ""))
            ' Returns focus to the name field so the user can type a different name right away.
            itemListName.SetFocus()

            'Neue Liste anlegen
        Else

            XML_List_Create(itemListName.Text)

            ' Called with False only after the list has been created, just before the form is
            ' disposed.
            Application_Suspend(False)

            Me.Dispose()

        End If

    End Sub

    Private Sub itemListName_Changed(ByVal sender As Object, ByVal e As Resco.Controls.DetailView.ItemEventArgs) Handles itemListName.Changed

        ' Create is enabled only while the name text is non-empty, so an empty name cannot be
        ' submitted through this menu item.
        If itemListName.Text <> "" Then
            menuListCreate_Create.Enabled = True
        Else
            menuListCreate_Create.Enabled = False
        End If


    End Sub

    Private Sub menuListCreate_Cancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuListCreate_Cancel.Click
        ' Closes the form without creating a list.
        Me.Dispose()
    End Sub

    Private Sub frmListCreate_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' All captions come from language strings looked up by key.
        Me.Text = Application_Name()
        itemTitle.Text = XML_Language_GetString("List_Create", "")

        itemListName.Label = XML_Language_GetString("List", "")


        menuListCreate_Create.Text = XML_Language_GetString("Create", "")
        menuListCreate_Cancel.Text = XML_Language_GetString("Cancel", "")

    End Sub

    Private Sub itemListName_GotFocus(ByVal sender As Object, ByVal e As Resco.Controls.DetailView.ItemEventArgs) Handles itemListName.GotFocus
        ' The input panel is enabled only while the name field has focus and is disabled again in
        ' the LostFocus handler.
        InputPanelListCreate.Enabled = True
    End Sub

    Private Sub itemListName_LostFocus(ByVal sender As Object, ByVal e As Resco.Controls.DetailView.ItemEventArgs) Handles itemListName.LostFocus
        InputPanelListCreate.Enabled = False
    End Sub


End Class
