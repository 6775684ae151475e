Imports System.Xml
Imports Resco.Controls.MessageBox


Module modXML

    ''' <summary>
    ''' returns value of an option from the optionsfile
    ''' </summary>
    ''' <param name="OptionName">Option to read (as string)</param>
    ''' <returns>string: above option</returns>
    Public Function XML_Options_Get(ByVal OptionName As String)
        Dim doc As New XmlDocument
        Dim value As String
        Dim gefunden As Boolean
        doc.Load(var_Application_Fullpath_Options)
        gefunden = False
        ' Returned as is when no option with this name exists.
        value = "Error"

        ' Only elements exactly two levels below the root are searched, and the first one with a
        ' matching name wins.
        For Each node As XmlNode In doc.DocumentElement.ChildNodes
            For Each subNode As XmlNode In node.ChildNodes
                If subNode.Name = OptionName Then
                    value = subNode.InnerText
                    gefunden = True
                    Exit For
                End If
            Next
            If gefunden = True Then Exit For
        Next
        doc.Save(var_Application_Fullpath_Options)
        Return value
    End Function

    ''' <summary>
    ''' Deletes a Node from an XMLFile
    ''' </summary>
    ''' <param name="Symbol">Symbol what node shall be removed</param>
    Public Sub XML_Node_Delete(ByVal Symbol As String)
        Try
            Dim doc As New XmlDocument
            doc.Load(var_Application_Fullpath_ActiveList)
            Dim node As XmlNode
            Dim root As XmlNode = doc.DocumentElement

            ' If no share has this symbol, node is Nothing and RemoveChild throws. The message box
            ' shows the error and the file stays unchanged.
            node = doc.SelectSingleNode("/Shares/Share[@Symbol='" + Symbol + "']")
            root.RemoveChild(node)

            doc.Save(var_Application_Fullpath_ActiveList)
        Catch ex As Exception
            MessageBoxEx.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Moves a Share in the XML Based on Symbol
    ''' </summary>
    ''' <param name="Symbol">the symbol of the Share that shall be moved</param>
    ''' <param name="UpOrDown">indicates if the node shall be moved up or down</param>
    Friend Sub XML_Node_Move(ByVal Symbol As String, ByVal UpOrDown As String)
        Dim doc As New XmlDocument
        doc.Load(var_Application_Fullpath_ActiveList)
        Dim root As XmlNode = doc.DocumentElement

        'For each node in nodes search for symbol and put it into the right place
        For Each node As XmlNode In root.ChildNodes
            If node.Name = "Share" AndAlso node.Attributes.ItemOf("Symbol").Value = Symbol Then
                'if it shall move up just insert it as before in previous siebling
                If UpOrDown = "Up" Then
                    node.ParentNode.InsertBefore(node, node.PreviousSibling)
                Else 'else insert it as nextsibling insertafter
                    node.ParentNode.InsertAfter(node, node.NextSibling)
                End If
            End If
        Next

        doc.Save(var_Application_Fullpath_ActiveList)
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Sets the value of an option to a given value
    ''' </summary>
    ''' <param name="OptionName">Option to write (as string)</param>
    ''' <param name="OptionValue">Option value to write (as string)</param>
    Friend Sub XML_Options_Set(ByVal OptionName As String, ByVal OptionValue As String)
        Dim doc As New XmlDocument
        Dim gefunden As Boolean
        gefunden = False
        doc.Load(var_Application_Fullpath_Options)

        For Each node As XmlNode In doc.DocumentElement.ChildNodes
            For Each subNode As XmlNode In node.ChildNodes
                If subNode.Name = OptionName Then
                    subNode.InnerText = OptionValue
                    gefunden = True
                    Exit For
                End If
            Next
            If gefunden = False Then
                Dim Element As XmlElement
                ' OptionName becomes an element name, so it must be a valid XML name or
                ' CreateElement throws.
                Element = doc.CreateElement(OptionName)
                Element.InnerText = OptionValue
                node.AppendChild(Element)
            End If
        Next
        doc.Save(var_Application_Fullpath_Options)
    End Sub

    ''' <summary>
    ''' Returns the Symbol of a Share either if its entered as symbol or as customname
    ''' </summary>
    ''' <param name="ShareName">the Name of the Share to be converted (either Symbol or CustomName)</param>
    ''' <returns>string. A string containing the Symbol</returns>
    Public Function XML_Symbol_Get(ByVal ShareName As String)
        ' if Accepts CustomName is true first check if CustomName exists and return the symbol
        ' else check if Symbol exists and return it symbol

        Dim ShowCustomName As String = XML_Options_Get("ShowCustomName")

        Dim gefunden As Boolean
        Dim symbol As String
        gefunden = False
        ' Returns an empty string when no share matches.
        symbol = ""

        Dim doc As New XmlDocument
        doc.Load(var_Application_Fullpath_ActiveList)
        Dim root As XmlNode = doc.DocumentElement

        ' Only the exact text "True" enables CustomName matching. Any other value, including
        ' "Error" when the option is missing, matches by symbol only.
        If ShowCustomName = "True" Then
            For Each node As XmlNode In root.ChildNodes
                If node.Name = "Share" AndAlso (node.Attributes.ItemOf("CustomName").Value = ShareName Or node.Attributes.ItemOf("Symbol").Value = ShareName) Then
                    For Each subnode As XmlNode In node.Attributes
                        Select Case subnode.Name
                            Case "Symbol"
                                symbol = subnode.InnerText
                                gefunden = True
                                Exit For
                        End Select
                    Next
                    If gefunden = True Then Exit For
                End If
            Next
        Else
            For Each node As XmlNode In root.ChildNodes
                If node.Name = "Share" AndAlso node.Attributes.ItemOf("Symbol").Value = ShareName Then
                    For Each subnode As XmlNode In node.Attributes
                        Select Case subnode.Name
                            Case "Symbol"
                                symbol = subnode.InnerText
                                gefunden = True
                                Exit For
                        End Select
                    Next
                    If gefunden = True Then Exit For
                End If
            Next
        End If

        doc.Save(var_Application_Fullpath_ActiveList)
        Application.DoEvents()
        Return symbol
    End Function

    ''' <summary>
    ''' Checks if the symbol already exists in the defined list
    ''' </summary>
    ''' <param name="Symbol">the Symbol to be checked</param>
    ''' <param name="Filename">the file in which the symbol is searched</param>
    ''' <returns>string. A string containing either "true" if the symbol is already in list or "false" if symbol is not in list</returns>
    Public Function XML_Symbol_DuplicateCheck(ByVal Symbol As String, ByVal Filename As String)
        Dim gefunden As Boolean = False

        Dim doc As New XmlDocument
        ' Filename is relative to the application data folder and must include its extension.
        doc.Load(Application_AppDataPath() + "\" + Filename)
        Dim root As XmlNode = doc.DocumentElement

        For Each node As XmlNode In root.ChildNodes
            If node.Name = "Share" Then
                ' The stored attribute is compared with the upper-cased input, so a symbol stored
                ' in lower case is never found. The result is the text "True" or "False", not a
                ' Boolean.
                If node.Attributes.ItemOf("Symbol").Value = UCase(Symbol) Then
                    gefunden = True
                    Exit For
                End If
            End If
        Next
        doc.Save(Application_AppDataPath() + "\" + Filename)
        Application.DoEvents()

        If gefunden = True Then
            Return "True"
        Else
            Return "False"
        End If
    End Function

    ''' <summary>
    ''' returns the value of a language string out of the language file
    ''' </summary>
    ''' <param name="Language_String">the language string to search for</param>
    ''' <param name="Language">if not set the default languagefile will be used (as Set in options)</param>
    Public Function XML_Language_GetString(ByVal Language_String As String, Optional ByVal Language As String = "")
        Dim value As String = ""
        ' Without Language the file set in the options is read; otherwise Language is a file name
        ' inside the installation's languages folder.
        If Language = "" Then 'use from options
            Dim reader As New XmlTextReader(var_Application_Fullpath_LanguageFile)
            Do While (reader.Read())
                If reader.NodeType = XmlNodeType.Element Then 'node found
                    ' The first element anywhere in the file whose name equals the key is used,
                    ' whatever its depth.
                    If reader.Name = Language_String Then 'is the node found the one to search for (could be partial found
                        value = reader.ReadString 'yeah read whats in this node
                        Exit Do
                    End If
                End If
            Loop
            ' A missing key or an empty translation returns the key itself, so the interface shows
            ' the key rather than a blank.
            If value = "" Then 'if not found read out language string
                value = Language_String
            End If
            reader.Close()
            Return value
        Else 'with set language
            Dim reader1 As New XmlTextReader(Application_InstallationPath() + "\languages\" + Language)
            Do While (reader1.Read())
                If reader1.NodeType = XmlNodeType.Element Then 'node found
                    If reader1.Name = Language_String Then 'is the node found the one to search for (could be partial found
                        value = reader1.ReadString 'yeah read whats in this node
                        Exit Do
                    End If
                End If
            Loop
            If value = "" Then 'if not found read out language string
                value = Language_String
            End If
            reader1.Close()
            Return value
        End If
    End Function

    ''' <summary>
    ''' Creates a new XMLFile
    ''' </summary>
    ''' <param name="Name">the Name of the file to be created</param>
    Public Sub XML_List_Create(ByVal Name As String)
        Dim doc As New XmlDocument
        Dim root As XmlElement = doc.CreateElement("Shares")
        doc.AppendChild(root)
        ' The declaration is inserted in front of the root so that Save writes it first. A list
        ' with the same name is overwritten.
        Dim pi As XmlProcessingInstruction = doc.CreateProcessingInstruction("xml", "version='1.0'")
        doc.InsertBefore(pi, doc.ChildNodes(0))

        ' ".xml" is added here, while the other methods expect Filename to include it.
        doc.Save(Application_AppDataPath() + "\" + Name + ".xml")
    End Sub

    ''' <summary>
    ''' Adds a new Share into the ListFile
    ''' </summary>
    ''' <param name="Symbol">Symbol of the share</param>
    ''' <param name="CustomName">Customname of Share it is set when creating a Share manually with current values for hole day and year high low</param>
    ''' <param name="Quantity">Quantity of the Share that was bought (empty string if manually added)</param>
    ''' <param name="Price">Price of the Share that was bought (empty string if manually added)</param>
    ''' <param name="TradeDate">date the Share was bought</param>
    ''' <param name="Filename">Filename identifying the list which contains the Share</param>
    ''' <param name="Currency">the Currency of the Share</param>
    Public Sub XML_Add_Share(ByVal Symbol As String, ByVal CustomName As String, ByVal Quantity As String, ByVal Price As String, ByVal TradeDate As String, ByVal Filename As String, ByVal Currency As String)
        Try
            Dim doc As New XmlDocument
            doc.Load(Application_AppDataPath() + "\" + Filename)
            Dim root As XmlNode = doc.DocumentElement

            Dim share As XmlElement = doc.CreateElement("Share")
            root.AppendChild(share)

            Dim attrsymbol As XmlAttribute = doc.CreateAttribute("Symbol")
            attrsymbol.InnerText = Symbol
            share.SetAttributeNode(attrsymbol)

            Dim attrCustomName As XmlAttribute = doc.CreateAttribute("CustomName")
            attrCustomName.InnerText = CustomName
            share.SetAttributeNode(attrCustomName)

            Dim attrCurrency As XmlAttribute = doc.CreateAttribute("Currency")
            attrCurrency.InnerText = Currency
            share.SetAttributeNode(attrCurrency)

            Dim attrQuantity As XmlAttribute = doc.CreateAttribute("OverallQuantity")
            attrQuantity.InnerText = ""
            share.SetAttributeNode(attrQuantity)

            Dim attrAvgPrice As XmlAttribute = doc.CreateAttribute("AvgPrice")
            attrAvgPrice.InnerText = ""
            share.SetAttributeNode(attrAvgPrice)

            Dim attrLastTrade As XmlAttribute = doc.CreateAttribute("LastTrade")
            attrLastTrade.InnerText = ""
            share.SetAttributeNode(attrLastTrade)

            Dim attrPreviousClose As XmlAttribute = doc.CreateAttribute("PreviousClose")
            attrPreviousClose.InnerText = ""
            share.SetAttributeNode(attrPreviousClose)

            Dim attrChange As XmlAttribute = doc.CreateAttribute("Change")
            attrChange.InnerText = ""
            share.SetAttributeNode(attrChange)

            Dim attrOpen As XmlAttribute = doc.CreateAttribute("Open")
            attrOpen.InnerText = ""
            share.SetAttributeNode(attrOpen)

            ' Symbols containing "^" get no Bid, Ask, Volume or OneYearTarget attributes.
            ' XML_SaveWebData writes only the shared fields for such rows, so the two must stay in
            ' step.
            If Symbol.Contains("^") = False Then
                Dim attrBid As XmlAttribute = doc.CreateAttribute("Bid")
                attrBid.InnerText = ""
                share.SetAttributeNode(attrBid)
            End If

            If Symbol.Contains("^") = False Then
                Dim attrAsk As XmlAttribute = doc.CreateAttribute("Ask")
                attrAsk.InnerText = ""
                share.SetAttributeNode(attrAsk)
            End If

            Dim attrDaysRange As XmlAttribute = doc.CreateAttribute("DaysRange")
            attrDaysRange.InnerText = ""
            share.SetAttributeNode(attrDaysRange)

            Dim attrYearRange As XmlAttribute = doc.CreateAttribute("YearRange")
            attrYearRange.InnerText = ""
            share.SetAttributeNode(attrYearRange)

            If Symbol.Contains("^") = False Then
                Dim attrVolume As XmlAttribute = doc.CreateAttribute("Volume")
                attrVolume.InnerText = ""
                share.SetAttributeNode(attrVolume)
            End If

            If Symbol.Contains("^") = False Then
                Dim attrOneYearTarget As XmlAttribute = doc.CreateAttribute("OneYearTarget")
                attrOneYearTarget.InnerText = ""
                share.SetAttributeNode(attrOneYearTarget)
            End If

            ' The new share has to be on disk before the first buy is added, because
            ' XML_Add_Buying_Selling reloads the file and finds the share by its Symbol attribute.
            doc.Save(Application_AppDataPath() + "\" + Filename)
            Application.DoEvents()

            ' An empty Quantity means the share is only listed, with no trade recorded.
            If Quantity <> "" Then
                XML_Add_Buying_Selling("Buy", Symbol, Quantity, Price, TradeDate, Filename)
            End If

        Catch ex As Exception
            MessageBoxEx.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Adds a new buying or selling index to the share
    ''' </summary>
    ''' <param name="Type">indicates if Index is Buy or Sell</param>
    ''' <param name="Symbol">Symbol of the share</param>
    ''' <param name="Quantity">Quantity bought</param>
    ''' <param name="Price">Price bought</param>
    ''' <param name="TradeDate">the date it was traded</param>
    ''' <param name="Filename">Filename of the list where the share is located in</param>
    Friend Sub XML_Add_Buying_Selling(ByVal Type As String, ByVal Symbol As String, ByVal Quantity As String, ByVal Price As String, ByVal TradeDate As String, ByVal Filename As String)
        Try
            Dim doc As New XmlDocument
            doc.Load(Application_AppDataPath() + "\" + Filename)
            Dim share As XmlNode = doc.SelectSingleNode("/Shares/Share[@Symbol='" + Symbol + "']")

            Dim TradeIndex As XmlElement = doc.CreateElement("Index")
            share.AppendChild(TradeIndex)

            Dim attrType As XmlAttribute = doc.CreateAttribute("Type")
            ' Any Type other than "Buy" or "Sell" leaves the attribute empty, and
            ' XML_Recalculate_Overall then ignores this index.
            Select Case Type
                Case "Buy"
                    attrType.InnerText = "Buy"
                Case "Sell"
                    attrType.InnerText = "Sell"
            End Select
            TradeIndex.SetAttributeNode(attrType)

            Dim attrQuantity As XmlAttribute = doc.CreateAttribute("Quantity")
            attrQuantity.InnerText = Quantity
            TradeIndex.SetAttributeNode(attrQuantity)

            Dim attrPrice As XmlAttribute = doc.CreateAttribute("Price")
            ' Price is parsed later with provider and Quantity as Int32, so both must already be
            ' in those formats.
            attrPrice.InnerText = Price
            TradeIndex.SetAttributeNode(attrPrice)

            Dim attrTradeDate As XmlAttribute = doc.CreateAttribute("Date")
            attrTradeDate.InnerText = TradeDate
            TradeIndex.SetAttributeNode(attrTradeDate)

            ' The index must be saved before recalculating, because XML_Recalculate_Overall loads
            ' the file again from disk.
            doc.Save(Application_AppDataPath() + "\" + Filename)
            Application.DoEvents()

            XML_Recalculate_Overall(Symbol, Filename)

        Catch ex As Exception
            MessageBoxEx.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Recalculates the overall quantity and the average price of all indexes
    ''' </summary>
    ''' <param name="Symbol">Symbol of the Node that shall be changed</param>
    ''' <param name="Filename">Filename of the XML ListFile to be edited</param>
    Friend Sub XML_Recalculate_Overall(ByVal Symbol As String, ByVal Filename As String)
        Try
            Dim doc As New XmlDocument
            doc.Load(Application_AppDataPath() + "\" + Filename)
            Dim share As XmlNode = doc.SelectSingleNode("/Shares/Share[@Symbol='" + Symbol + "']")
            Dim AvgPriceText As String
            Dim AvgPrice As Decimal
            Dim Quantity As Integer
            Dim Sum As Decimal

            Quantity = 0
            Sum = 0.0
            ' Buys add quantity times price and sells subtract quantity times their own sell
            ' price, so Sum is the net amount paid. Example: buy 10 at 5.00 and 10 at 7.00 gives
            ' Quantity 20, Sum 120 and average 6.00. Selling 5 at 8.00 then gives Quantity 15, Sum
            ' 80 and average 5.33.
            For Each subnode As XmlNode In share.ChildNodes
                ' Every child of the share must carry a Type attribute, otherwise .Value throws,
                ' the outer Catch shows the message and the file is not saved.
                Select Case subnode.Attributes.ItemOf("Type").Value
                    Case "Buy"
                        Try
                            Sum = Sum + (Convert.ToInt32(subnode.Attributes.ItemOf("Quantity").Value, provider) * Convert.ToDecimal(subnode.Attributes.ItemOf("Price").Value, provider))
                            Quantity = Quantity + Convert.ToInt32(subnode.Attributes.ItemOf("Quantity").Value)
                        Catch ex As Exception
                            MessageBoxEx.Show(ex.Message)
                        End Try
                    Case "Sell"
                        Try
                            ' A sell whose Quantity or Price cannot be parsed is skipped without
                            ' any message, unlike a buy.
                            Sum = Sum - (Convert.ToInt32(subnode.Attributes.ItemOf("Quantity").Value, provider) * Convert.ToDecimal(subnode.Attributes.ItemOf("Price").Value, provider))
                            Quantity = Quantity - Convert.ToInt32(subnode.Attributes.ItemOf("Quantity").Value)
                        Catch ex As Exception
                        End Try
                End Select
            Next

            AvgPriceText = ""
            Try
                ' Format rounds to two decimals and gives a string, which is converted back to
                ' Decimal using the current culture. Replace then forces a dot, so AvgPrice is
                ' always stored like "5.33", never "5,33". When Quantity is 0, the Decimal division
                ' throws and the Catch leaves AvgPriceText empty.
                AvgPrice = Format(Sum / Quantity, "0.00")
                AvgPriceText = Replace(AvgPrice, ",", ".")
            Catch
                AvgPrice = 0.0
            End Try

            ' Once the net quantity reaches 0, every Index child is removed and both totals are
            ' cleared, so the trade history of a fully sold share is not kept. A negative Quantity
            ' goes through the Else branch.
            If Quantity = 0 Then
                While share.HasChildNodes
                    share.RemoveChild(share.LastChild)
                End While
                share.Attributes.ItemOf("AvgPrice").Value = ""
                share.Attributes.ItemOf("OverallQuantity").Value = ""
            Else
                share.Attributes.ItemOf("AvgPrice").Value = AvgPriceText
                ' The Integer is written as its plain digits, which XML_GetOverallQuantity reads
                ' back.
                share.Attributes.ItemOf("OverallQuantity").Value = Quantity
            End If

            doc.Save(Application_AppDataPath() + "\" + Filename)
            Application.DoEvents()

        Catch ex As Exception
            MessageBoxEx.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Edits a node in the XMLFile
    ''' </summary>
    ''' <param name="Symbol">the symbol of the share to be changed</param>
    ''' <param name="Item">the item that shall be changed</param>
    ''' <param name="Value">the value to be set to the item</param>
    Public Sub XML_Edit_Share(ByVal Symbol As String, ByVal Item As String, ByVal Value As String)
        Try
            Dim doc As New XmlDocument
            doc.Load(var_Application_Fullpath_ActiveList)
            Dim gefunden As Boolean
            gefunden = False
            Dim root As XmlNode = doc.DocumentElement

            For Each node As XmlNode In root.ChildNodes
                ' Every child of the root must carry a Symbol attribute, otherwise .Value throws
                ' and nothing is saved.
                If node.Attributes.ItemOf("Symbol").Value = Symbol Then
                    For Each attr As XmlAttribute In node.Attributes
                        If attr.Name = Item Then
                            attr.InnerText = Value
                            gefunden = True
                            Exit For
                        End If
                    Next
                    If gefunden = False Then
                        ' Item becomes an attribute name, so it must be a valid XML name. This
                        ' edits the active list, whatever list was used to add the share.
                        Dim NewAttribute As XmlAttribute = doc.CreateAttribute(Item)
                        NewAttribute.InnerText = Value
                        node.Attributes.Append(NewAttribute)
                    End If
                End If
            Next

            doc.Save(var_Application_Fullpath_ActiveList)

        Catch ex As Exception
            MessageBoxEx.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Sets the data to the XMLFile
    ''' </summary>
    Friend Sub XML_SaveWebData()
        Try
            Dim doc As New XmlDocument
            doc.Load(var_Application_Fullpath_ActiveList)
            Dim root As XmlNode = doc.DocumentElement
            Dim Counter As Integer
            Dim gefunden As Boolean = False
            Dim intCounter As Integer
            Dim intCounter2 As Integer

            For Each node As XmlNode In root.ChildNodes
                gefunden = False
                If node.Name = "Share" Then
                    'Hack for COMDIRECT to avoid identification problems between INDU and Dow Jones
                    If UCase(node.Attributes.ItemOf("Symbol").Value) = "INDU" Then
                        ' INDU is filled from the "^DJI" row, which uses the "^" layout, so only
                        ' attributes that every share has are written to it.
                        For intCounter = 0 To internetdata.Length - 1
                            If UCase(internetdata(intCounter)(0)) = "^DJI" Then
                                Counter = intCounter
                                gefunden = True
                                Exit For
                            End If
                        Next
                    End If

                    If gefunden = False Then
                        For intCounter2 = 0 To internetdata.Length - 1
                            ' Symbols are matched without regard to case. Field 0 of each
                            ' internetdata row holds the symbol.
                            If UCase(node.Attributes.ItemOf("Symbol").Value).Equals(UCase(internetdata(intCounter2)(0))) Then
                                Counter = intCounter2
                                gefunden = True
                                Exit For
                            End If
                        Next
                    End If
                    If gefunden = True Then
                        ' This check only ensures that field 1 exists. A row shorter than 7 fields
                        ' ("^") or 11 fields (others) throws, and the outer Catch then ends the
                        ' update without saving any share.
                        If internetdata(Counter).Length > 1 Then
                            ' The row's own symbol picks the field layout. For "^" rows the fields
                            ' are 1 LastTrade, 2 Change, 3 PreviousClose, 4 Open, 5 DaysRange and
                            ' 6 YearRange. Other rows carry fields 1 to 10 as mapped below.
                            If internetdata(Counter)(0).Contains("^") Then
                                node.Attributes.ItemOf("LastTrade").Value = internetdata(Counter)(1)
                                node.Attributes.ItemOf("PreviousClose").Value = internetdata(Counter)(3)
                                node.Attributes.ItemOf("Open").Value = internetdata(Counter)(4)
                                node.Attributes.ItemOf("DaysRange").Value = internetdata(Counter)(5)
                                node.Attributes.ItemOf("YearRange").Value = internetdata(Counter)(6)
                                node.Attributes.ItemOf("Change").Value = internetdata(Counter)(2)
                            Else
                                node.Attributes.ItemOf("LastTrade").Value = internetdata(Counter)(1)
                                node.Attributes.ItemOf("PreviousClose").Value = internetdata(Counter)(2)
                                node.Attributes.ItemOf("Open").Value = internetdata(Counter)(3)
                                node.Attributes.ItemOf("Bid").Value = internetdata(Counter)(4)
                                node.Attributes.ItemOf("Ask").Value = internetdata(Counter)(5)
                                node.Attributes.ItemOf("DaysRange").Value = internetdata(Counter)(6)
                                node.Attributes.ItemOf("YearRange").Value = internetdata(Counter)(7)
                                node.Attributes.ItemOf("Volume").Value = internetdata(Counter)(8)
                                node.Attributes.ItemOf("OneYearTarget").Value = internetdata(Counter)(9)
                                node.Attributes.ItemOf("Change").Value = internetdata(Counter)(10)
                            End If
                        End If
                    End If
                End If
            Next

            doc.Save(var_Application_Fullpath_ActiveList)
            Application.DoEvents()

        Catch ex As Exception
            MessageBoxEx.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Returns the Overallquantity of Share with Symbol
    ''' </summary>
    ''' <param name="Symbol">Symbol to search for</param>
    ''' <param name="Filename">File to search in</param>
    Public Function XML_GetOverallQuantity(ByVal Symbol As String, ByVal Filename As String)
        Try
            Dim doc As New XmlDocument
            doc.Load(Application_AppDataPath() + "\" + Filename)
            Dim share As XmlNode = doc.SelectSingleNode("/Shares/Share[@Symbol='" + Symbol + "']")
            Dim Quantity As Integer = 0

            Try
                ' An empty OverallQuantity, as set for a new or fully sold share, cannot convert
                ' to Integer and yields 0. A missing share or file also ends in 0.
                Quantity = share.Attributes.ItemOf("OverallQuantity").Value
            Catch Ex As Exception
                Quantity = 0
            End Try

            doc.Save(Application_AppDataPath() + "\" + Filename)
            Return Quantity
        Catch Ex As Exception
            Return 0
        End Try
    End Function

End Module
