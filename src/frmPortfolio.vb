' Shows one share's portfolio figures and transaction history, read from the active list XML file.
' On load the labels are translated through XML_Language_GetString, and then Load_Data finds the
' Share element whose Symbol attribute equals var_PassSymbol. It fills the summary fields from
' that element's attributes and adds one grid row per child element. Each field is parsed in its
' own Try block, so a missing or malformed attribute affects only that field.
Imports System.Xml
Public Class frmPortfolio

    Private Sub frmPortfolio_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = Application_Name()

        ' Text in deutsch oder englisch wandeln.
        itemName.Text = XML_Language_GetString("Portfolio", "")
        menuPortfolioOK.Text = XML_Language_GetString("OK", "")
        itemQuantity.Label = XML_Language_GetString("Share_Quantity", "")
        itemAvgPrice.Label = XML_Language_GetString("Share_Price_Breakeven", "")
        itemLastTrade.Label = XML_Language_GetString("LastTrade", "")
        itemPricePayed.Label = XML_Language_GetString("Share_PricePortfolio", "")
        itemValuePortfolio.Label = XML_Language_GetString("Share_ValuePortfolio", "")
        itemGain.Label = XML_Language_GetString("Gain", "")
        itemGainPercentage.Label = XML_Language_GetString("Gain", "") & " (%)"
        sgridPortfolio.Columns(1).HeaderText = XML_Language_GetString("Date", "")
        sgridPortfolio.Columns(2).HeaderText = XML_Language_GetString("Share_Quantity", "")
        sgridPortfolio.Columns(3).HeaderText = XML_Language_GetString("Price", "")
        tabPagePortfolio.Text = XML_Language_GetString("Portfolio", "")
        tabPageHistory.Text = XML_Language_GetString("Portfolio_History", "")

        ' Runs after the translations are set, so a share's CustomName replaces the generic
        ' "Portfolio" title set above.
        Load_Data()

        ' Resets the cursor to the default and processes pending window messages so the filled
        ' form gets painted.
        Cursor.Current = Cursors.Default
        Application.DoEvents()
    End Sub

    Private Sub menuPortfolioOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuPortfolioOK.Click
        Me.Dispose()
    End Sub

    Private Sub Load_Data()
        Try
            Dim xmlDoc As New XmlDocument
            xmlDoc.Load(var_Application_Fullpath_ActiveList)
            ' If no share matches, xNode is Nothing. The inner Try blocks then fail silently, and
            ' the child loop throws to the outer Catch.
            Dim xNode As XmlNode = xmlDoc.SelectSingleNode("/Shares/Share[@Symbol='" & var_PassSymbol & "']") 'Alle Quotes (Aktien) durchsuchen

            Try
                ' A missing attribute makes Attributes(...) return Nothing, so .Value throws and
                ' the Catch falls back to the translated "Portfolio" text.
                itemName.Text = xNode.Attributes("CustomName").Value
                itemNameHistory.Text = xNode.Attributes("CustomName").Value
            Catch ex As Exception
                itemName.Text = XML_Language_GetString("Portfolio", "")
                itemNameHistory.Text = XML_Language_GetString("Portfolio", "")
            End Try
            Try
                itemQuantity.Text = xNode.Attributes("OverallQuantity").Value
            Catch ex As Exception

            End Try
            Try
                ' Parsing with provider makes the XML number format independent of the device
                ' culture.
                itemLastTrade.Text = Convert.ToDecimal(xNode.Attributes("LastTrade").Value, provider)
            Catch ex As Exception

            End Try

            Try
                itemAvgPrice.Text = Convert.ToDecimal(xNode.Attributes("AvgPrice").Value, provider)
            Catch ex As Exception
            End Try

            Try
                ' Gain is quantity times last trade minus quantity times average price, rounded to
                ' 2 places. For example, 10 shares at a last trade of 12.50 and an average of
                ' 11.00 give 125.00 - 110.00 = 15.00.
                itemGain.Text = Math.Round(((Convert.ToInt32(xNode.Attributes("OverallQuantity").Value) * Convert.ToDecimal(xNode.Attributes("LastTrade").Value, provider)) - (Convert.ToInt32(xNode.Attributes("OverallQuantity").Value) * Convert.ToDecimal(xNode.Attributes("AvgPrice").Value, provider))), 2)
                ' Re-parses the displayed text to pick the colour: green for a profit, salmon for
                ' a loss, transparent at zero. If the parse fails, the colour is left unchanged.
                Select Case Convert.ToDecimal(itemGain.Text)
                    Case Is > 0
                        itemGain.TextBackColor = Color.PaleGreen
                    Case Is < 0
                        itemGain.TextBackColor = Color.LightSalmon
                    Case Is = 0
                        itemGain.TextBackColor = Color.Transparent
                End Select
            Catch ex As Exception
            End Try

            Try
                ' Percentage is 100 / (quantity × average) × (quantity × last) - 100. Using the
                ' example above, 100 / 110 × 125 - 100 = 13.636..., which shows as 13.64. A zero
                ' quantity or average price makes the Decimal division throw, so the field keeps
                ' its previous text.
                itemGainPercentage.Text = Math.Round(Convert.ToDecimal(((100 / (Convert.ToInt32(xNode.Attributes("OverallQuantity").Value) * Convert.ToDecimal(xNode.Attributes("AvgPrice").Value, provider))) * (Convert.ToInt32(xNode.Attributes("OverallQuantity").Value) * Convert.ToDecimal(xNode.Attributes("LastTrade").Value, provider))) - 100, provider), 2)
                Select Case Convert.ToDecimal(itemGainPercentage.Text)
                    Case Is > 0
                        itemGainPercentage.TextBackColor = Color.PaleGreen
                    Case Is < 0
                        itemGainPercentage.TextBackColor = Color.LightSalmon
                    Case Is = 0
                        itemGainPercentage.TextBackColor = Color.Transparent
                End Select
            Catch ex As Exception

            End Try

            Try
                ' The amount paid is quantity times average price and is not rounded, unlike the
                ' portfolio value below.
                itemPricePayed.Text = Convert.ToDecimal(xNode.Attributes("OverallQuantity").Value, provider) * Convert.ToDecimal(xNode.Attributes("AvgPrice").Value, provider)
            Catch ex As Exception
                itemPricePayed.Text = ""
            End Try

            Try
                itemValuePortfolio.Text = Math.Round(Convert.ToDecimal(xNode.Attributes("OverallQuantity").Value, provider) * Convert.ToDecimal(xNode.Attributes("LastTrade").Value, provider), 2)
            Catch ex As Exception
                itemValuePortfolio.Text = ""
            End Try

            For Each ChildNode As XmlNode In xNode.ChildNodes

                Dim row As New Resco.Controls.SmartGrid.Row(4)
                ' Column 0 gets 0 for Buy and 1 for Sell; any other type leaves it unset. A child
                ' without a Type attribute throws to the outer Catch, so no further rows are
                ' added.
                Select Case ChildNode.Attributes("Type").Value
                    Case "Buy"
                        row(0) = 0
                    Case "Sell"
                        row(0) = 1
                End Select

                Try
                    row(1) = ChildNode.Attributes("Date").Value
                Catch ex As Exception
                    row(1) = ""
                End Try
                Try
                    row(2) = ChildNode.Attributes("Quantity").Value
                Catch ex As Exception
                    row(2) = ""
                End Try
                Try
                    ' The price is reformatted to exactly two decimals; an unparsable price leaves
                    ' the cell empty.
                    row(3) = Format(Convert.ToDecimal(ChildNode.Attributes("Price").Value, provider), "0.00")
                Catch ex As Exception
                    row(3) = ""
                End Try

                sgridPortfolio.Rows.Add(row)
            Next
            ' Writes the loaded document back to the same path; this method makes no edits to it.
            xmlDoc.Save(var_Application_Fullpath_ActiveList)
        Catch ex As Exception
            ' Failures outside the inner Try blocks, such as an unreadable file, an unmatched
            ' symbol or a missing Type, show only the exception message. Rows added before the
            ' failure stay in the grid.
            Resco.Controls.MessageBox.MessageBoxEx.Show(ex.Message)
        End Try
    End Sub

End Class
