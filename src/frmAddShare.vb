' A form for adding a share symbol to one of the XML list files in the app data folder. On load,
' it sets its labels from language strings, and Reset_Data fills the list picker. OK checks the
' list, the symbol, duplicates and the custom name, then calls XML_Add_Share. After saving, it
' either opens a buying-transaction form or starts a background reload. Focus on the text items
' turns the input panel on and off, and its EnabledChanged handler resizes the detail view.
' GetShareName fills the custom name from a web reply.
Imports Resco.Controls.DetailView
Imports Resco.Controls.MessageBox
Imports System.IO
Imports System.Threading

Public Class frmAddShare

#Region "INIT"

    Private Sub menuAddShare_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuAddShare_Cancel.Click
        ' The input panel is turned off before disposing, and Application_Suspend(False) is called
        ' just as on OK's reload path.
        InputPanelAdd.Enabled = False
        Application_Suspend(False)
        Me.Dispose()
    End Sub

    Private Sub menuAddShare_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuAddShare_OK.Click

        ' "^DJI" in any letter case is rewritten to "indu" before any check, so the duplicate
        ' check and the saved record both use "indu".
        If UCase(itemSymbol.Text) = "^DJI" Then itemSymbol.Text = "indu"

        ' The checks run in order: list chosen, symbol present, no duplicate, no slash in the
        ' custom name. The first failure shows a localized message and exits with nothing saved.
        If itemList.SelectedIndex = -1 Then
            MessageBoxEx.Show(XML_Language_GetString("List_Choose", ""))
            itemList.SetFocus()
            Exit Sub
        End If

        If itemSymbol.Text = "" Then
            MessageBoxEx.Show(XML_Language_GetString("Share_EnterSymbol", ""))
            itemSymbol.SetFocus()
            Exit Sub
        End If

        ' The duplicate check returns a string, so it is compared with the text "True" rather than
        ' a Boolean.
        If XML_Symbol_DuplicateCheck(itemSymbol.Text, itemList.Text) = "True" Then
            MessageBoxEx.Show(XML_Language_GetString("Symbol_Exists", ""))
            Exit Sub
        End If

        If InStr(itemCustomName.Text, "/") > 0 Then
            MessageBoxEx.Show(XML_Language_GetString("Info_NonAllowedCharacters", ""))
            itemCustomName.SetFocus()
            Exit Sub
        End If

        ' A blank custom name falls back to the upper-cased symbol. For example, "msft" becomes
        ' "MSFT".
        If itemCustomName.Text = "" Then itemCustomName.Text = UCase(itemSymbol.Text)

        XML_Add_Share(UCase(itemSymbol.Text), itemCustomName.Text, "", "", "", itemList.SelectedItem.ToString, itemCurrency.Text)

        ' When Buy is checked, frmAddBuying gets the list name and upper-cased symbol. This branch
        ' starts no reload and does not call Application_Suspend.
        If itemBuy.CheckState = CheckState.Checked Then

            Dim AddBuyingtransaction As New frmAddBuying
            AddBuyingtransaction.PassedList = itemList.Text
            AddBuyingtransaction.PassedSymbol = UCase(itemSymbol.Text)
            AddBuyingtransaction.Show()

        Else

            ' DB_Reload runs on a background thread built around frmMain, so this form can close
            ' at once. Because IsBackground is set, the thread will not keep the process alive.
            Dim WebUpdateThreadObject As New WebUpdateClass(My.Forms.frmMain)
            Dim WebUpdateThread As New Thread(AddressOf WebUpdateThreadObject.DB_Reload)
            WebUpdateThread.IsBackground = True
            WebUpdateThread.Start()

            Application_Suspend(False)

        End If

        InputPanelAdd.Enabled = False
        Me.Dispose()

    End Sub

    Private Sub frmAddShare_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' The view starts at full form height. InputPanelAdd_EnabledChanged shrinks it later.
        Me.dviewAddShare.Height = Me.Height
        Me.Text = Application_Name()

        Reset_Data()

        menuAddShare_OK.Text = XML_Language_GetString("OK", "")
        menuAddShare_Cancel.Text = XML_Language_GetString("Cancel", "")

        itemList.Label = XML_Language_GetString("List", "")
        itemTitle_Name.Text = XML_Language_GetString("Add", "")
        itemSymbol.Label = XML_Language_GetString("Symbol", "")
        itemCustomName.Label = "*" & XML_Language_GetString("Share_CustomName", "")
        itemCurrency.Label = "*" & XML_Language_GetString("Share_Currency", "")
        itemBuy.Text = XML_Language_GetString("Share_Buy", "") & "/" & XML_Language_GetString("Share_Sell", "")

        ' If Reset_Data matched the active list, the list is already set, so focus skips ahead to
        ' the symbol.
        If itemList.SelectedIndex <> -1 Then
            itemSymbol.SetFocus()
        Else
            itemList.SetFocus()
        End If

    End Sub

    Private Sub Reset_Data()

        itemSymbol.Text = ""
        itemCustomName.Text = ""
        itemList.Text = ""

        'fill listbox
        Dim ListFiles() As FileInfo
        Dim ListFolder As New DirectoryInfo(Application_AppDataPath())
        ListFiles = ListFolder.GetFiles("*.xml")

        Dim ListFile As FileInfo
        Dim ListCount As Integer

        ListCount = 0
        ' ListCount tracks the index of each added file name. The file whose name equals
        ' ActiveList becomes selected; if none matches, no selection is made here.
        For Each ListFile In ListFiles

            itemList.Add(ListFile.Name)

            If ListFile.Name = ActiveList Then
                itemList.SelectedIndex = ListCount
            End If
            ListCount = ListCount + 1

        Next

    End Sub


    Private Sub InputPanelAdd_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles InputPanelAdd.EnabledChanged
        Me.SuspendLayout()

        If InputPanelAdd.Enabled Then
            ' The view is shortened by the panel's height so the fields stay above the on-screen
            ' keyboard.
            Me.dviewAddShare.Height = Me.Height - InputPanelAdd.Bounds.Height
        Else
            Me.dviewAddShare.Height = Me.Height
        End If


        Me.ResumeLayout()
    End Sub


    Private Sub itemCurrency_GotFocus(ByVal sender As System.Object, ByVal e As Resco.Controls.DetailView.ItemEventArgs) Handles itemCurrency.GotFocus
        Me.InputPanelAdd.Enabled = True
    End Sub

    Private Sub itemCurrency_LostFocus(ByVal sender As System.Object, ByVal e As Resco.Controls.DetailView.ItemEventArgs) Handles itemCurrency.LostFocus
        Me.InputPanelAdd.Enabled = False
    End Sub

    Private Sub itemCustomName_GotFocus(ByVal sender As System.Object, ByVal e As Resco.Controls.DetailView.ItemEventArgs) Handles itemCustomName.GotFocus
        Me.InputPanelAdd.Enabled = True
    End Sub

    Private Sub itemCustomName_LostFocus(ByVal sender As System.Object, ByVal e As Resco.Controls.DetailView.ItemEventArgs) Handles itemCustomName.LostFocus
        Me.InputPanelAdd.Enabled = False
    End Sub

    Private Sub itemGetName_Clicked(ByVal sender As System.Object, ByVal e As Resco.Controls.DetailView.ItemEventArgs)
        GetShareName()
    End Sub

    Private Sub itemGetName_LabelClicked(ByVal sender As System.Object, ByVal e As Resco.Controls.DetailView.ItemEventArgs)
        GetShareName()
    End Sub

    Private Sub GetShareName()

        If itemSymbol.Text = "" Then
            MessageBoxEx.Show(XML_Language_GetString("Share_EnterSymbol", ""))
            itemSymbol.SetFocus()
            Exit Sub
        End If

        ' The wait cursor is set and DoEvents lets the screen repaint before the blocking web
        ' request.
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        System.Windows.Forms.Application.DoEvents()

        Dim Reply As String
        Reply = GetWebRequest(itemSymbol.Text)

        'clean up string
        Reply = Replace(Reply, """", "")

        'parse the string
        Dim Fields() As String
        ' After quotes are removed, the reply is split on commas and the tenth field (index 9)
        ' becomes the custom name. The reply needs at least ten fields.
        Fields = Reply.Split(New Char() {","c})

        itemCustomName.Text = Fields(9)

        ' The default cursor is restored only when the request and parse finish without throwing.
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        System.Windows.Forms.Application.DoEvents()

    End Sub

    Private Sub itemSymbol_GotFocus(ByVal sender As System.Object, ByVal e As Resco.Controls.DetailView.ItemEventArgs) Handles itemSymbol.GotFocus
        ' Any exception from turning on the panel is swallowed, so focus changes never fail.
        Try
            Me.InputPanelAdd.Enabled = True
        Catch ex As Exception

        End Try
    End Sub

    Private Sub itemSymbol_LostFocus(ByVal sender As System.Object, ByVal e As Resco.Controls.DetailView.ItemEventArgs) Handles itemSymbol.LostFocus
        Try
            Me.InputPanelAdd.Enabled = False
        Catch ex As Exception

        End Try
    End Sub

#End Region


End Class
