' Provides a form for editing one share entry in the active list's XML file, where the entry is
' picked by the PassedSymbol property. On load, the form localises its captions and then fills its
' fields from the matching Share element. Save checks the input and writes each attribute back
' through XML_Edit_Share, with every call keyed by the original symbol. It then asks the main form
' to reload and disposes itself, while Cancel disposes without writing anything.
Imports System
Imports Resco.Controls
Imports System.Xml
Imports Microsoft.WindowsCE.Forms


Public Class frmShareEdit

	''' <summary>
	''' Holds the symbol the form was opened for and is the key for both reading and writing, so it
	''' must be set before the form loads.
	''' </summary>
	Private _passedSymbol As String
	Public Property PassedSymbol() As String
		Get
			Return _passedSymbol
		End Get
		Set(ByVal value As String)
			_passedSymbol = value
		End Set
	End Property

	Private Sub frmShareEdit_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
		Me.Text = Application_Name()
		menuEditShare_Cancel.Text = CStr(XML_Language_GetString("Cancel", ""))
		menuEditShare_Save.Text = CStr(XML_Language_GetString("Save", ""))

		itemTitle.Text = CStr(XML_Language_GetString("Share_Edit", ""))
		itemSymbol.Label = CStr(XML_Language_GetString("Symbol", ""))
		itemCurrency.Label = CStr(XML_Language_GetString("Share_Currency", ""))
		itemCustomName.Label = CStr(XML_Language_GetString("Share_CustomName", ""))

		LoadData()
	End Sub

	Private Sub LoadData()
		Try
			Dim _ShareObject As XmlNode
			Dim _Document As New XmlDocument()
			_Document.Load(Application_AppDataPath() & "\" & ActiveList)
			' If no Share element matches, _ShareObject is Nothing and the inner handlers below
			' leave every field empty.
			_ShareObject = _Document.SelectSingleNode("/Shares/Share[@Symbol='" & PassedSymbol & "']")
			Try
				Try
					' Each attribute has its own Try, so a missing attribute clears only its own
					' field.
					itemSymbol.Text = _ShareObject.Attributes("Symbol").Value
				Catch ex As Exception
					itemSymbol.Text = ""
				End Try
				Try
					itemCurrency.Text = _ShareObject.Attributes("Currency").Value
				Catch ex As Exception
					itemCurrency.Text = ""
				End Try
				Try
					itemCustomName.Text = _ShareObject.Attributes("CustomName").Value
				Catch ex As Exception
					itemCustomName.Text = ""
				End Try
			Catch ex As Exception
			End Try
			' The document is written back to the same file after reading, even though nothing was
			' changed.
			_Document.Save(Application_AppDataPath() & "\" & ActiveList)
		Catch ex As Exception
			Resco.Controls.MessageBox.MessageBoxEx.Show(ex.Message)
		End Try
	End Sub

	Private Sub menuEditShare_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuEditShare_Cancel.Click
		Me.Dispose()
	End Sub

	Private Sub menuEditShare_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuEditShare_Save.Click

		If itemSymbol.Text = "" Then
			Resco.Controls.MessageBox.MessageBoxEx.Show(CStr(XML_Language_GetString("Share_EnterSymbol", "")))
			itemSymbol.SetFocus()
			Exit Sub
		End If
		' A blank custom name falls back to the symbol, so a symbol of "abc" stores both the
		' Symbol and CustomName as "ABC".
		If itemCustomName.Text = "" Then
			itemCustomName.Text = UCase(itemSymbol.Text)
		End If
		XML_Edit_Share(_passedSymbol, "CustomName", itemCustomName.Text)
		XML_Edit_Share(_passedSymbol, "Currency", itemCurrency.Text)
		' The Symbol attribute is written last, because the earlier calls still find the share by
		' the old symbol.
		XML_Edit_Share(_passedSymbol, "Symbol", UCase(itemSymbol.Text))

		frmMain.Application_LoadDB(999999999)
		Me.Dispose()
	End Sub

	Private Sub itemSymbol_GotFocus(ByVal sender As Object, ByVal e As Resco.Controls.DetailView.ItemEventArgs) Handles itemSymbol.GotFocus
		' The input panel stays enabled only while one of the three fields has focus.
		InputPanelEditShare.Enabled = True
	End Sub
	Private Sub itemSymbol_LostFocus(ByVal sender As Object, ByVal e As Resco.Controls.DetailView.ItemEventArgs) Handles itemSymbol.LostFocus
		InputPanelEditShare.Enabled = False
	End Sub

	Private Sub itemCurrency_GotFocus(ByVal sender As Object, ByVal e As Resco.Controls.DetailView.ItemEventArgs) Handles itemCurrency.GotFocus
		InputPanelEditShare.Enabled = True
	End Sub
	Private Sub itemCurrency_LostFocus(ByVal sender As Object, ByVal e As Resco.Controls.DetailView.ItemEventArgs) Handles itemCurrency.LostFocus
		InputPanelEditShare.Enabled = False
	End Sub

	Private Sub itemCustomName_GotFocus(ByVal sender As Object, ByVal e As Resco.Controls.DetailView.ItemEventArgs) Handles itemCustomName.GotFocus
		InputPanelEditShare.Enabled = True
	End Sub
	Private Sub itemCustomName_LostFocus(ByVal sender As Object, ByVal e As Resco.Controls.DetailView.ItemEventArgs) Handles itemCustomName.LostFocus
		InputPanelEditShare.Enabled = False
	End Sub

End Class
