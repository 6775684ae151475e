' Edits the application options stored in an XML options file, reading and writing them through
' XML_Options_Get and XML_Options_Set and labelling every control through XML_Language_GetString.
' On load, each check item is set from a stored "True" or "False" string, and the language combo
' is filled with the .lang files found in the installation's languages folder. Saving writes each
' setting back, or creates the options file when it is absent, then reloads the application under
' a wait cursor and disposes the form. Changing the language refreshes the translator credit line.
Imports System.IO
Imports System.Xml
Imports Resco.Controls.DetailView
Imports Resco.Controls.OutlookControls
Public Class frmOptions

    Private Sub menuOptionsCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuOptionsCancel.Click
        ' Cancel only disposes the form, so nothing changed on it reaches the options file.
        Me.Dispose()
    End Sub

    Private Sub menuOptionsSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuOptionsSave.Click
        'Writes the Main-Options XML

        If Not File.Exists(var_Application_Fullpath_Options) Then
            Application_CreateOptionFile()
        Else
            If itemAutoUpdate.CheckState = CheckState.Checked Then
                XML_Options_Set("AutoUpdate", "True")
            Else
                XML_Options_Set("AutoUpdate", "False")
            End If

            ' The stored value is the bare .lang file name that Load added to the combo, so Load
            ' can match it against the folder listing next time.
            XML_Options_Set("Language", itemLanguage.SelectedItem.ToString)


            If itemFullscreen.CheckState = CheckState.Checked Then
                XML_Options_Set("Fullscreen", "True")
            Else
                XML_Options_Set("Fullscreen", "False")
            End If

            If itemInvertColors.CheckState = CheckState.Checked Then
                XML_Options_Set("Invert_Colors", "True")
            Else
                XML_Options_Set("Invert_Colors", "False")
            End If

            If itemGainStatusbar.CheckState = CheckState.Checked Then
                XML_Options_Set("ShowGain", "True")
            Else
                XML_Options_Set("ShowGain", "False")
            End If

        End If

        ' DoEvents lets the wait cursor be drawn before Application_Reload blocks, and the second
        ' call redraws the default cursor before the form goes away.
        Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()
        Application_Reload()
        Cursor.Current = Cursors.Default
        Application.DoEvents()

        Me.Dispose()
    End Sub

    Private Sub frmOptions_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        itemTitle.Text = XML_Language_GetString("Options", "")
        menuOptionsSave.Text = XML_Language_GetString("Save", "")
        menuOptionsCancel.Text = XML_Language_GetString("Cancel", "")

        itemAutoUpdate.Text = XML_Language_GetString("Refresh_OnStartUp", "")
        itemLanguage.Label = XML_Language_GetString("Language", "")
        itemFullscreen.Text = XML_Language_GetString("Fullscreen", "")
        itemInvertColors.Text = XML_Language_GetString("Option_Invert_Colors", "")
        itemGainStatusbar.Text = XML_Language_GetString("Gain_Statusbar", "")

        ' Equals is an exact, case-sensitive match, so any stored value other than "True", such as
        ' "true" or an empty string, leaves the item unchecked.
        If XML_Options_Get("AutoUpdate").Equals("True") Then
            itemAutoUpdate.CheckState = CheckState.Checked
        Else
            itemAutoUpdate.CheckState = CheckState.Unchecked
        End If

        If XML_Options_Get("Fullscreen").Equals("True") Then
            itemFullscreen.CheckState = CheckState.Checked
        Else
            itemFullscreen.CheckState = CheckState.Unchecked
        End If

        If XML_Options_Get("Invert_Colors").Equals("True") Then
            itemInvertColors.CheckState = CheckState.Checked
        Else
            itemInvertColors.CheckState = CheckState.Unchecked
        End If

        If XML_Options_Get("ShowGain").Equals("True") Then
            itemGainStatusbar.CheckState = CheckState.Checked
        Else
            itemGainStatusbar.CheckState = CheckState.Unchecked
        End If

        ' Add languages to combo
        Dim langFiles() As FileInfo
        Dim langDir As New DirectoryInfo(Application_InstallationPath() & "\languages")
        ' Only files ending in .lang directly inside the languages folder are listed, in the order
        ' GetFiles returns them.
        langFiles = langDir.GetFiles("*.lang")

        Dim langFile As FileInfo
        Dim langIndex As Integer

        langIndex = 0
        For Each langFile In langFiles
            itemLanguage.Add(langFile.Name)

            ' A match on the stored name overrides the default first-item selection. For example,
            ' if the stored name matches the second of three files, index 0 is selected first and
            ' then index 1.
            If XML_Options_Get("Language") = langFile.Name OrElse langIndex = 0 Then
                ' langIndex is the index of the item just added, e.g. the third file gets index 2, so
                ' this must follow Add. The first file stays selected when no file matches.
                itemLanguage.SelectedIndex = langIndex
            End If

            langIndex = langIndex + 1
        Next

        ' A language file is selected above whenever the folder holds one.
        itemCredit.Text = XML_Language_GetString("TranslatedBy", itemLanguage.SelectedItem.ToString)
    End Sub

    Private Sub itemGainStatusbar_Clicked(ByVal sender As Object, ByVal e As Resco.Controls.DetailView.ItemEventArgs) Handles itemGainStatusbar.Clicked
        ' The help text appears only when the click leaves the item checked, so it shows on
        ' enabling and not on disabling.
        If itemGainStatusbar.CheckState = CheckState.Checked Then
            Resco.Controls.MessageBox.MessageBoxEx.Show(XML_Language_GetString("Gain_Statusbar_Help", ""))
        End If
    End Sub

    Private Sub itemInvertColors_Clicked(ByVal sender As Object, ByVal e As Resco.Controls.DetailView.ItemEventArgs) Handles itemInvertColors.Clicked
        If itemInvertColors.CheckState = CheckState.Checked Then
            Resco.Controls.MessageBox.MessageBoxEx.Show(XML_Language_GetString("Option_Invert_Colors_Help", ""))
        End If
    End Sub

    Private Sub itemLanguage_Changed(ByVal sender As Object, ByVal e As Resco.Controls.DetailView.ItemEventArgs) Handles itemLanguage.Changed
        ' This is the same lookup Load makes at its end, so the credit follows the combo on every
        ' change.
        itemCredit.Text = XML_Language_GetString("TranslatedBy", itemLanguage.SelectedItem.ToString)
    End Sub
End Class
