Imports System.IO
Imports System.Text.RegularExpressions
Imports Resco.Controls.AdvancedList
Imports EasyShares

' The rules, branches and error paths the jobs rest on.
<Collection("App")>
Public Class RuleTests

    ''' <summary>
    ''' Returns the Symbol attributes of a list's shares in document order; passing Nothing leaves
    ''' the choice of list to Shares.
    ''' </summary>
    Private Shared Function Symbols(Optional ByVal list As String = Nothing) As String()
        Return Shares(list).Select(Function(s) s.GetAttribute("Symbol")).ToArray()
    End Function

    ''' <summary>
    ''' Creates T.xml and adds each symbol with every other field empty, giving the rule tests a
    ''' list of their own.
    ''' </summary>
    Private Shared Sub List(ByVal ParamArray symbols() As String)
        XML_List_Create("T")
        For Each s As String In symbols
            XML_Add_Share(s, "", "", "", "", "T.xml", "")
        Next
    End Sub

    <Fact>
    Public Sub XML_Recalculate_Overall_AverageAndFullSale()
        Run(Sub()
                ' 10 at 5.00 plus 10 at 7.00 gives 20 at (50 + 70) / 20 = 6.00.
                List("ABC")
                Dim q As Func(Of String()) = Function() {Share("ABC", "T.xml").GetAttribute("OverallQuantity"), Share("ABC", "T.xml").GetAttribute("AvgPrice")}
                XML_Add_Buying_Selling("Buy", "ABC", "10", "5.00", "01.01.2026", "T.xml")
                XML_Add_Buying_Selling("Buy", "ABC", "10", "7.00", "02.01.2026", "T.xml")
                Assert.Equal({"20", "6.00"}, q())
                ' Selling 5 at 8.00 takes 40 off the cost, so (120 - 40) / 15 = 5.33. The sale is
                ' kept as a third child.
                XML_Add_Buying_Selling("Sell", "ABC", "5", "8.00", "03.01.2026", "T.xml")
                Assert.Equal({"15", "5.33"}, q())
                Assert.Equal(3, Share("ABC", "T.xml").ChildNodes.Count)
                ' Selling the last 15 clears both attributes and all transaction children.
                XML_Add_Buying_Selling("Sell", "ABC", "15", "9.00", "04.01.2026", "T.xml")
                Assert.Equal({"", ""}, q())
                Assert.False(Share("ABC", "T.xml").HasChildNodes)
            End Sub, start:=False)
    End Sub

    <Fact>
    Public Sub XML_Symbol_DuplicateCheck_IgnoresInputCase()
        Run(Sub()
                ' The check returns the string True or False and matches input in any case. A
                ' prefix such as AB of ABC does not count as a duplicate.
                List("ABC", "NESN.VX")
                Assert.Equal("True", XML_Symbol_DuplicateCheck("abc", "T.xml"))
                Assert.Equal("True", XML_Symbol_DuplicateCheck("NESN.VX", "T.xml"))
                Assert.Equal("False", XML_Symbol_DuplicateCheck("AB", "T.xml"))
            End Sub, start:=False)
    End Sub

    <Fact>
    Public Sub XML_Options_Get_MissingOption()
        Run(Sub()
                ' A missing option reads as the string Error until XML_Options_Set creates it.
                ' Existing options are untouched.
                Assert.Equal("Error", XML_Options_Get("NoSuchOption"))
                XML_Options_Set("NoSuchOption", "x")
                Assert.Equal("x", XML_Options_Get("NoSuchOption"))
                Assert.Equal("english.lang", XML_Options_Get("Language"))
            End Sub)
    End Sub

    ' Shares with and without holding, rising, falling and unchanged.
    Private Shared Sub Portfolio()
        ' Each added share gets 10 units at the given price, so AAPL costs 200, NESN.VX 500 and
        ' ABBN 100. The Example list's own shares stay without holdings.
        For Each s As String() In {New String() {"AAPL", "20.00"}, New String() {"NESN.VX", "50.00"}, New String() {"ABBN", "10.00"}}
            XML_Add_Share(s(0), s(0), "10", s(1), "01.01.2026", "Example.xml", "USD")
        Next
        ' The changes make each group rising, falling and unchanged. YHOO's high alarm of 10 is
        ' below its price and active, while MSFT's is inactive. NESN.VX's gain low of -50 is
        ' passed by its loss of -100.
        SetShares("^SSMI:Change=0", "YHOO:Change=0.30", "YHOO:LastTrade=15.20", "YHOO:PreviousClose=14.90", "MSFT:Change=-0.35",
                  "AAPL:Change=1", "AAPL:LastTrade=25.00", "NESN.VX:Change=-1", "NESN.VX:LastTrade=40.00", "ABBN:Change=0", "ABBN:LastTrade=10.00",
                  "YHOO:AlarmActive=True", "YHOO:AlarmHigh=10", "MSFT:LastTrade=27.10", "MSFT:AlarmActive=False", "MSFT:AlarmHigh=10",
                  "NESN.VX:AlarmActive=True", "NESN.VX:AlarmGainLow=-50")
    End Sub

    <Fact>
    Public Sub ValidateData_TemplatesTotalsAndAlarms()
        Run(Sub()
                Portfolio()
                ' t gives the normal and the selected template index of a symbol's row.
                Dim t As Func(Of String, Integer()) = Function(s) {M.advlistMain.DataRows(RowOf(s)).TemplateIndex, M.advlistMain.DataRows(RowOf(s)).SelectedTemplateIndex}
                Dim expect As Action(Of String()) = Sub(order)
                                                        ' Pairs by case: without a holding, unchanged,
                                                        ' rising and falling; with a holding, rising,
                                                        ' falling and unchanged.
                                                        Dim pairs As Integer()() = {({0, 10}), ({1, 9}), ({2, 8}), ({13, 6}), ({12, 5}), ({14, 7})}
                                                        For i As Integer = 0 To 5
                                                            Assert.Equal(pairs(i), t(order(i)))
                                                        Next
                                                    End Sub
                expect({"^SSMI", "YHOO", "MSFT", "AAPL", "NESN.VX", "ABBN"})
                ' Gains of 50 + (-100) + 0 = -50 on a cost of 800 give -6.25%.
                Assert.Equal("-50.00 (-6.25%)", CType(M.advlistMain.Templates(15)("FooterGainValue"), TextCell).FormatString)
                ' Only active alarms that are passed are listed, in row order, with the alarm text
                ' in field 2.
                Assert.Equal({"YHOO", "NESN.VX"}, Notification_Array.Cast(Of Row)().Select(Function(r) CStr(r(1))).ToArray())
                Assert.Equal(Lang("Share_Alarm_High"), CType(Notification_Array(0), Row)(2))
                ' With notifications off and colours inverted, reloading swaps the rising and
                ' falling templates in both groups and collects no alarms.
                Show_Notifications = False
                XML_Options_Set("Invert_Colors", "True")
                M.Application_LoadDB()
                expect({"^SSMI", "MSFT", "YHOO", "NESN.VX", "AAPL", "ABBN"})
                Assert.Equal(0, Notification_Array.Count)
            End Sub)
    End Sub

    <Fact>
    Public Sub CustomizeCell_ChangeAndGainPercent()
        Run(Sub()
                Portfolio()
                Dim shown As New Dictionary(Of String, String)
                ' The handler records the text each cell shows, keyed by symbol and cell name,
                ' while Refresh and Pump redraw the list.
                AddHandler M.advlistMain.CustomizeCell, Sub(s, e) shown(CStr(e.DataRow("Symbol")) & "." & e.Cell.Name) = CStr(e.Data)
                M.advlistMain.Refresh()
                Pump()
                ' pct pulls the percentage out of the parentheses in the shown text.
                Dim pct As Func(Of String, Decimal) = Function(k) Num(Regex.Match(shown(k), "\((-?[\d.]+)%\)").Groups(1).Value)
                ' A change of 0.30 against a previous close of 14.90 is 2.013%, shown as 2.01.
                Assert.Equal(2.01D, pct("YHOO.Change"))
                ' AAPL gains 50 on 200 (25%) and NESN.VX loses 100 on 500 (-20%). The value comes
                ' before the percentage.
                Assert.Equal(25D, pct("AAPL.GainValue"))
                Assert.Equal(-20D, pct("NESN.VX.GainValue"))
                Assert.StartsWith("50", shown("AAPL.GainValue"))
                Assert.StartsWith("-100", shown("NESN.VX.GainValue"))
                ' Last trade cells carry the currency before the price.
                Assert.Equal("USD 15.20", shown("YHOO.LastTrade"))
            End Sub)
    End Sub

    ''' <summary>
    ''' Clicks the item, acknowledges the message with OK, and asserts that it contains the language
    ''' text for key. It returns True in every case.
    ''' </summary>
    Private Shared Function Refused(ByVal click As MenuItem, ByVal key As String) As Boolean
        Dim shown As String = Answering(Sub() click.PerformClick(), "OK")
        Assert.Contains(Lang(key), shown)
        Return True
    End Function

    <Fact>
    Public Sub Forms_Refusals()
        Run(Sub()
                ' Each refusal checks one rule in turn: quantity missing or not a number, a sale
                ' larger than the holding, price missing or not a number, no type, and no date.
                RowButton("YHOO", "BuyButton")
                Dim b As frmAddBuying = Open(Of frmAddBuying)()
                Refused(b.menuAddBuyingAdd, "Quantity_Enter")
                Fill(b.itemQuantity, "x")
                Refused(b.menuAddBuyingAdd, "Info_OnlyNumbers")
                Fill(b.itemQuantity, "5")
                Click(b.itemSell)
                Refused(b.menuAddBuyingAdd, "Share_SellError")
                Click(b.itemBuy)
                Refused(b.menuAddBuyingAdd, "Price_Enter")
                Fill(b.itemPrice, "abc")
                Refused(b.menuAddBuyingAdd, "Info_OnlyNumbers")
                Fill(b.itemPrice, "5")
                ' Clicking Buy while it is already chosen leaves no type chosen; the next click
                ' selects it again.
                Click(b.itemBuy)
                Refused(b.menuAddBuyingAdd, "Type_Choose")
                Click(b.itemBuy)
                Refused(b.menuAddBuyingAdd, "Date_Choose")
                ' None of the refused attempts stored a transaction.
                Assert.False(Share("YHOO").HasChildNodes)
                b.Dispose()
                More("YHOO", 4)
                Dim a As frmAlarm = Open(Of frmAlarm)()
                ' Alarm limits must be numbers. A high limit below the low limit is refused for
                ' both the price pair and the gain pair, and nothing is saved.
                Fill(a.ItemAlarmHigh, "abc")
                Refused(a.menuAlarmSave, "Info_OnlyNumbers")
                Fill(a.ItemAlarmHigh, "10")
                Fill(a.itemAlarmLow, "20")
                Refused(a.menuAlarmSave, "Share_Alarm_HighLow_Error")
                Fill(a.itemAlarmLow, "5")
                Fill(a.itemGainHigh, "1")
                Fill(a.itemGainLow, "2")
                Refused(a.menuAlarmSave, "Share_Alarm_HighLow_Error")
                Assert.Equal("", Share("YHOO").GetAttribute("AlarmHigh"))
                a.Dispose()
                M.ContextBuySell.PerformClick()
                Dim s As frmAddShare = Open(Of frmAddShare)()
                ' Adding a share is refused for an empty symbol, an existing symbol in any case, a
                ' custom name containing a slash, and no list chosen. The count of three shares
                ' stays unchanged.
                Refused(s.menuAddShare_OK, "Share_EnterSymbol")
                Fill(s.itemSymbol, "yhoo")
                Refused(s.menuAddShare_OK, "Symbol_Exists")
                Fill(s.itemSymbol, "AAPL")
                Fill(s.itemCustomName, "A/B")
                Refused(s.menuAddShare_OK, "Info_NonAllowedCharacters")
                CType(Ctl(s.itemList), ComboBox).SelectedIndex = -1
                Refused(s.menuAddShare_OK, "List_Choose")
                Assert.Equal(3, Shares().Count)
            End Sub)
    End Sub

    <Fact>
    Public Sub frmUpdate_StableAndBetaComparison()
        Run(Sub()
                M.ContextUpdate.PerformClick()
                Dim f As frmUpdate = Open(Of frmUpdate)()
                Dim check As Func(Of String, Boolean, String) = Function(v, beta)
                                                                    ' check writes version.txt as stable version, build,
                                                                    ' date, beta version and beta build, then sets the
                                                                    ' beta option. It asserts the warning image is shown
                                                                    ' only for a new version.
                                                                    File.WriteAllText(Path.Combine(ServerFixture.DataDir, "version.txt"), v)
                                                                    f.optBetaVersion.Checked = beta
                                                                    f.menuUpdateCheck.PerformClick()
                                                                    Assert.Equal(f.itemUpdateResult.Text = Lang("Version_New"), f.imgButtonWarning.Visible)
                                                                    Return f.itemVersionAvailable.Text & " " & f.itemUpdateResult.Text
                                                                End Function
                ' A stable entry equal to the running 2.1.0 Build 12 is up to date. The beta
                ' option shows the beta fields: newer at Build 15, and not newer at Build 11 even
                ' when the stable entry is higher.
                Assert.Equal("2.1.0 Build 12 " & Lang("Version_UpToDate"), check("2.1.0,12,15.01.2026,2.3.0,15", False))
                Assert.Equal("2.3.0 Build 15 " & Lang("Version_New"), check("2.1.0,12,15.01.2026,2.3.0,15", True))
                Assert.Equal("2.1.1 Build 11 " & Lang("Version_UpToDate"), check("2.2.0,14,15.01.2026,2.1.1,11", True))
                ' An empty file makes the check fail with a message.
                Assert.Contains(Lang("Version_Failed"), Answering(Sub() check("", False), "OK"))
            End Sub)
    End Sub

    <Fact>
    Public Sub Application_Close_CancelAndYesKeepRunning()
        Run(Sub()
                ' With a 5-minute refresh set, closing asks AutoRefresh_Active. Cancel keeps the
                ' window, and Yes keeps the program running with the timer on.
                M.Context5min.PerformClick()
                Assert.Contains(Lang("AutoRefresh_Active"), Answering(Sub() M.Close(), Lang("Cancel")))
                Assert.True(M.Visible)
                Assert.Contains(Lang("AutoRefresh_Active"), Answering(Sub() Tap(M.advlistMain, -2, "ExitButton"), Lang("Yes")))
                Assert.False(M.IsDisposed)
                Assert.True(timerRefresh.Enabled)
            End Sub)
    End Sub

    <Fact>
    Public Sub Application_Close_NoExits()
        Run(Sub()
                M.Context5min.PerformClick()
                ' Answering No to the same question exits.
                Assert.Contains(Lang("AutoRefresh_Active"), Answering(Sub() M.ContextExit.PerformClick(), Lang("No")))
                Assert.True(M.IsDisposed OrElse Not M.Visible)
            End Sub)
    End Sub

    <Fact>
    Public Sub Application_MigrateUserDB_CopiesHoldings()
        Run(Sub()
                Dim old As String = Path.Combine(Application_MyDocumentsPath(), "easyshare.xml")
                ' The old data holds NESN.VX with a holding, AAPL with Unused values and MSFT with
                ' 0; the last two both end without a holding.
                File.WriteAllText(old, "<EasyShare><Share><Symbol>NESN.VX</Symbol><CustomName>Nestle</CustomName><Quantity>10</Quantity><Price>50</Price></Share>" &
                                  "<Share><Symbol>AAPL</Symbol><Quantity>Unused</Quantity><Price>Unused</Price></Share><Share><Symbol>MSFT</Symbol><Quantity>0</Quantity><Price>0</Price></Share></EasyShare>")
                ' Called directly, with OK to the migration message and No to deleting the old
                ' file, so that file stays.
                Answering(Sub() Application_MigrateUserDB(), "OK", "No")
                Assert.Equal("EasyShares.xml", ActiveList)
                Assert.Equal({"NESN.VX", "AAPL", "MSFT"}, Symbols())
                ' A price of 50 becomes an AvgPrice of 50.00.
                Assert.Equal({"Nestle", "10", "50.00"}, {"CustomName", "OverallQuantity", "AvgPrice"}.Select(Function(a) Share("NESN.VX").GetAttribute(a)).ToArray())
                Assert.Equal({"", ""}, {Share("AAPL").GetAttribute("OverallQuantity"), Share("MSFT").GetAttribute("OverallQuantity")})
                Assert.True(File.Exists(old))
                ' Example.xml keeps its three symbols.
                Assert.Equal({"^SSMI", "YHOO", "MSFT"}, Symbols("Example.xml"))
            End Sub)
    End Sub

End Class
