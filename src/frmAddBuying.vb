''' <summary>
''' Records a buy or sell transaction for one share in a portfolio list file. The caller sets
''' PassedList (a file name under the app data path) and PassedSymbol before the form loads, because
''' Load uses them to build the labels and to read the share's current quantity and currency. OK
''' validates the fields in a fixed order, blocks a sale larger than the holdings, and writes the
''' entry through XML_Add_Buying_Selling. It then starts a background DB_Reload on frmMain and
''' disposes the form. Cancel reloads and disposes without writing anything.
''' </summary>
Public Class frmAddBuying
    Private _passedList As String
    Private _passedSymbol As String
    ''' <summary>
    ''' Filled by Load_Stock from the share's Currency attribute, or empty when that attribute is
    ''' absent; it is used only to append a suffix to the price label.
    ''' </summary>
    Private varCurrency As String
    Public Property PassedList() As String
        Get
            Return _passedList
        End Get
        Set(ByVal Value As String)
            _passedList = Value
        End Set
    End Property

    Public Property PassedSymbol() As String
        Get
            Return _passedSymbol
        End Get
        Set(ByVal Value As String)
            _passedSymbol = Value
        End Set
    End Property
    Private Sub menuAddBuyingAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuAddBuyingAdd.Click
        ' Checks run in this order: quantity present, quantity an Int32, sale within holdings,
        ' price present, price a Decimal, type chosen, date chosen. Each failure shows a localized
        ' message, usually focuses the field, and exits without writing.
        If itemQuantity.Text <> "" Then

            Try
                ' The result is thrown away; the call only tests parsing, so "2.5" or "abc" is
                ' rejected while "-3" passes.
                Dim x As Integer = Convert.ToInt32(itemQuantity.Text)
            Catch Ex As Exception
                Resco.Controls.MessageBox.MessageBoxEx.Show(XML_Language_GetString("Info_OnlyNumbers", ""))
                itemQuantity.SetFocus()
                Exit Sub
            End Try


            ' For example, holdings of 10 with a quantity of 12 gives -2 < 0, so with Sell checked
            ' the error shows 10. And does not short-circuit, so holdings are looked up even for a
            ' buy.
            If XML_GetOverallQuantity(UCase(_passedSymbol), _passedList) - Convert.ToInt32(itemQuantity.Text) < 0 And itemSell.CheckState = CheckState.Checked Then
                Resco.Controls.MessageBox.MessageBoxEx.Show(XML_Language_GetString("Share_SellError", "") & " " & XML_GetOverallQuantity(UCase(_passedSymbol), _passedList))
                Exit Sub
            End If

            If itemPrice.Text <> "" Then
                Try
                    ' The value is parsed with the current culture, but the text is stored with
                    ' commas replaced by dots, so "12,50" is written as "12.50".
                    Dim price As Decimal = Convert.ToDecimal(itemPrice.Text)
                Catch Ex As Exception
                    Resco.Controls.MessageBox.MessageBoxEx.Show(XML_Language_GetString("Info_OnlyNumbers", ""))
                    itemPrice.SetFocus()
                    Exit Sub
                End Try
                If itemBuy.CheckState = CheckState.Unchecked And itemSell.CheckState = CheckState.Unchecked Then
                    Resco.Controls.MessageBox.MessageBoxEx.Show(XML_Language_GetString("Type_Choose", ""))
                    Exit Sub
                End If

                If ItemDate.Text <> "None" Then

                    If itemBuy.CheckState = CheckState.Checked Then
                        XML_Add_Buying_Selling("Buy", UCase(_passedSymbol), itemQuantity.Text, Replace(itemPrice.Text, ",", "."), ItemDate.Text, _passedList)
                    Else
                        XML_Add_Buying_Selling("Sell", UCase(_passedSymbol), itemQuantity.Text, Replace(itemPrice.Text, ",", "."), ItemDate.Text, _passedList)
                    End If


                    ' The reload runs on its own thread so the form can close at once;
                    ' IsBackground keeps that thread from holding the process open.
                    Dim reload As New WebUpdateClass(frmMain)
                    Dim _th As New Threading.Thread(AddressOf reload.DB_Reload)
                    _th.IsBackground = True
                    _th.Start()
                    ' This is called only on the save path; Cancel does not call it.
                    Application_Suspend(False)
                    ' Setting Enabled to False fires EnabledChanged, which restores the detail
                    ' view to full height before the form is disposed.
                    inputPanelAddBuying.Enabled = False
                    Me.Dispose()
                Else
                    Resco.Controls.MessageBox.MessageBoxEx.Show(XML_Language_GetString("Date_Choose", ""))
                    ItemDate.SetFocus()
                    Exit Sub
                End If
            Else
                Resco.Controls.MessageBox.MessageBoxEx.Show(XML_Language_GetString("Price_Enter", ""))
                itemPrice.SetFocus()
                Exit Sub
            End If
        Else
            Resco.Controls.MessageBox.MessageBoxEx.Show(XML_Language_GetString("Quantity_Enter", ""))
            itemQuantity.SetFocus()
            Exit Sub
        End If
    End Sub

    Private Sub frmAddBuying_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = Application_Name()

        Reset_Data()

        menuAddBuyingAdd.Text = XML_Language_GetString("OK", "")
        menuAddBuyingCancel.Text = XML_Language_GetString("Cancel", "")
        itemTitle_Name.Text = XML_Language_GetString("Share_Buy", "") & "/" & XML_Language_GetString("Share_Sell", "")
        itemQuantity.Label = "*" & XML_Language_GetString("Share_Quantity", "")
        itemPrice.Label = "*" & XML_Language_GetString("Share_Price", "")
        itemBuy.Text = "*" & XML_Language_GetString("Share_Buy", "")
        itemSell.Text = "*" & XML_Language_GetString("Share_Sell", "")
        ItemDate.Label = "*" & XML_Language_GetString("Date", "")
        itemStock.Label = XML_Language_GetString("Portfolio_Stock", "") & " (" & UCase(_passedSymbol) & ")"

        Load_Stock()

        itemBuy.SetFocus()
    End Sub

    Private Sub Reset_Data()
        ' Only the quantity is cleared; the price, date and type keep their designer values.
        itemQuantity.Text = ""
    End Sub

    Private Sub menuAddBuyingCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuAddBuyingCancel.Click
        Dim reload As New WebUpdateClass(frmMain)
        Dim _th As New Threading.Thread(AddressOf reload.DB_Reload)
        _th.IsBackground = True
        _th.Start()
        inputPanelAddBuying.Enabled = False
        Me.Dispose()
    End Sub

    Private Sub inputPanelAddBuying_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles inputPanelAddBuying.EnabledChanged
        Me.SuspendLayout()
        If inputPanelAddBuying.Enabled Then
            ' While the panel is enabled, the view shrinks by the panel's height; otherwise it
            ' uses the form's full height. The layout is suspended so both steps apply at once.
            dviewAddBuying.Height = Me.Height - inputPanelAddBuying.Bounds.Height
        Else
            dviewAddBuying.Height = Me.Height
        End If
        Me.ResumeLayout()
    End Sub

    Private Sub Load_Stock()

        Try
            Dim _doc As New Xml.XmlDocument
            _doc.Load(Application_AppDataPath() & "\" & _passedList)

            ' The symbol is matched exactly as passed, without the UCase used elsewhere in this
            ' form.
            Dim node As Xml.XmlNode = _doc.SelectSingleNode("/Shares/Share[@Symbol='" & _passedSymbol & "']")

            ' If no share matches, node is Nothing and the attribute access throws; the empty
            ' Catch then leaves itemStock and the price label unchanged.
            Try
                Dim OverallQuantity As String = node.Attributes("OverallQuantity").Value

                Try
                    ' A missing attribute makes Attributes return Nothing, so reading .Value
                    ' throws, and the Catch sets the currency to empty.
                    varCurrency = node.Attributes("Currency").Value
                Catch Ex As Exception
                    varCurrency = ""
                End Try

                ' A share with an empty OverallQuantity is shown as holding 0.
                If OverallQuantity = "" Then
                    itemStock.Text = "0"
                Else
                    itemStock.Text = OverallQuantity
                End If

                If varCurrency <> "" Then
                    itemPrice.Label = itemPrice.Label & " (" & varCurrency & ")"
                End If

            Catch ex As Exception
            End Try
            ' The document is saved back on every successful load, even though nothing in it was
            ' changed; load or save errors display the exception message.
            _doc.Save(Application_AppDataPath() & "\" & _passedList)
        Catch Ex As Exception
            Resco.Controls.MessageBox.MessageBoxEx.Show(Ex.Message)
        End Try
    End Sub


    Private Sub dviewAddBuying_ItemClick(ByVal sender As Object, ByVal e As Resco.Controls.DetailView.ItemEventArgs) Handles dviewAddBuying.ItemClick
        ' Selecting the date row opens its calendar drop-down directly.
        If dviewAddBuying.SelectedItem.ToString() = "ItemDate" Then
            ItemDate.DroppedDown = True 'Datumsfeld aufklappen
        End If
    End Sub


    Private Sub itemPrice_GotFocus(ByVal sender As Object, ByVal e As Resco.Controls.DetailView.ItemEventArgs) Handles itemPrice.GotFocus
        ' When either numeric field gains focus, the panel is enabled, which shrinks the view
        ' through EnabledChanged; losing focus reverses this.
        inputPanelAddBuying.Enabled = True
    End Sub

    Private Sub itemPrice_LostFocus(ByVal sender As Object, ByVal e As Resco.Controls.DetailView.ItemEventArgs) Handles itemPrice.LostFocus
        inputPanelAddBuying.Enabled = False
    End Sub

    Private Sub itemQuantity_GotFocus(ByVal sender As Object, ByVal e As Resco.Controls.DetailView.ItemEventArgs) Handles itemQuantity.GotFocus
        inputPanelAddBuying.Enabled = True
    End Sub
    Private Sub itemQuantity_LostFocus(ByVal sender As Object, ByVal e As Resco.Controls.DetailView.ItemEventArgs) Handles itemQuantity.LostFocus
        inputPanelAddBuying.Enabled = False
    End Sub

    Private Sub itemBuy_Changed(ByVal sender As Object, ByVal e As Resco.Controls.DetailView.ItemEventArgs) Handles itemBuy.Changed
        ' Checking Buy clears Sell, and itemSell_Changed does the reverse, so at most one stays
        ' checked. Unchecking one never checks the other.
        If itemBuy.CheckState = CheckState.Checked Then
            itemSell.CheckState = CheckState.Unchecked
        End If
    End Sub

    Private Sub itemSell_Changed(ByVal sender As Object, ByVal e As Resco.Controls.DetailView.ItemEventArgs) Handles itemSell.Changed
        If itemSell.CheckState = CheckState.Checked Then
            itemBuy.CheckState = CheckState.Unchecked
        End If
    End Sub
End Class
