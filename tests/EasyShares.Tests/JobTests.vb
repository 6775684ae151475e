Imports System.IO
Imports Resco.Controls.AdvancedList
Imports EasyShares

' One test per job of shared/jobs.md, each through the program as a user drives it.
<Collection("App")>
Public Class JobTests

    ''' <summary>
    ''' Returns the FormatString of the named cell in template number tpl of advlistMain. The tests
    ''' read header, footer and status text this way. The cast fails if that cell is not a TextCell.
    ''' </summary>
    Private Shared Function Cell(ByVal tpl As Integer, ByVal name As String) As String
        Return CType(M.advlistMain.Templates(tpl)(name), TextCell).FormatString
    End Function

    <Fact>
    Public Sub Job01_Start()
        Run(Sub()
                ' The first start must leave options.xml in the installation folder and make
                ' Example.xml the active list, with its three symbols in this order.
                Assert.True(File.Exists(Path.Combine(Application_InstallationPath(), "options.xml")))
                Assert.Equal("Example.xml", XML_Options_Get("ActiveList"))
                Assert.Equal({"^SSMI", "YHOO", "MSFT"}, M.advlistMain.DataRows.Select(Function(r) CStr(r("Symbol"))).ToArray())
                ' The header row's template carries the list name and template 4 holds the
                ' last-refresh label. The footer uses template 3 here and shows template 15 once
                ' the gain status bar is switched on in Job18_Options.
                Assert.Equal("Example.xml", Cell(M.advlistMain.HeaderRow.TemplateIndex, "Listname"))
                Assert.Equal(Lang("LastRefresh"), Cell(4, "LastRefreshLabel"))
                Assert.Equal(3, M.advlistMain.FooterRow.TemplateIndex)
                Assert.Equal("EasyShares 2.1", M.Text)
                Assert.True(M.Visible)
            End Sub)
    End Sub

    <Fact>
    Public Sub Job02_RefreshQuotes()
        Run(Sub()
                ' The served quote line for YHOO is rewritten from 15.20 to 16.40, so the
                ' refreshed value proves new data was fetched rather than the old value kept.
                EditData("quotes.csv", "YHOO,Yahoo! Inc.,15.20", "YHOO,Yahoo! Inc.,16.40")
                ' ZZZZ has no quote in the served data. The MSFT purchase of 10 at 20.00 gives the
                ' list a holding whose gain the footer must total.
                XML_Add_Share("ZZZZ", "Nobody", "", "", "", "Example.xml", "")
                XML_Add_Buying_Selling("Buy", "MSFT", "10", "20.00", "01.01.2026", "Example.xml")
                ' Reload so advlistMain shows the added share and the purchase before the refresh
                ' starts.
                M.Application_LoadDB()
                Tap(M.advlistMain, -2, "RefreshButton")
                ' The refresh runs on a background thread. The wait ends only when threadisRunning
                ' is false and YHOO has a LastTrade, and Pump(200) then lets the UI apply the
                ' result.
                Wait(Function() Not threadisRunning AndAlso Share("YHOO").GetAttribute("LastTrade") <> "", "refresh")
                Pump(200)
                Assert.Equal("16.40", Share("YHOO").GetAttribute("LastTrade"))
                Assert.Equal("1.50", Share("YHOO").GetAttribute("Change"))
                Assert.Equal("27.10", Share("MSFT").GetAttribute("LastTrade"))
                ' A symbol without a quote ends with a LastTrade that does not parse as a decimal,
                ' whatever text is stored for it.
                Assert.False(Decimal.TryParse(Share("ZZZZ").GetAttribute("LastTrade"), Nothing))
                ' tpl maps a symbol to the template index its data row was given after the
                ' refresh. A share without a quote gets template 0, the same index an unchanged
                ' share gets in RuleTests.
                Dim tpl As Func(Of String, Integer) = Function(s) M.advlistMain.DataRows(RowOf(s)).TemplateIndex
                Assert.Equal(1, tpl("YHOO"))
                ' MSFT now has a holding, which puts it in the 12 to 14 range of templates instead
                ' of 0 to 2.
                Assert.Equal(12, tpl("MSFT"))
                Assert.Equal(0, tpl("ZZZZ"))
                ' The refresh time is stored under an option key built from the list name without
                ' its dot. The status cell of template 4 shows exactly that stored text.
                Dim stamp As String = XML_Options_Get("LastUpdate_Examplexml")
                Assert.NotEqual("Error", stamp)
                Assert.Equal(stamp, Cell(4, "LastRefreshValue"))
                ' 10 shares bought at 20.00 cost 200.00 and are worth 271.00 at 27.10, so the gain
                ' is 71.00, and 71 / 200 = 35.50%. The other shares hold nothing and add nothing.
                Assert.Equal("71.00 (35.50%)", Cell(15, "FooterGainValue"))
                ' The refresh button in footer template 3 is visible again once the refresh is
                ' over.
                Assert.True(CType(M.advlistMain.Templates(3)("RefreshButton"), ButtonCell).Visible)
            End Sub)
    End Sub

    <Fact>
    Public Sub Job03_AutoRefreshInterval()
        Run(Sub()
                ' The three arrays are parallel: menu item, stored option value and timer interval
                ' in milliseconds. The 0 for manual means the timer must be off.
                Dim items As MenuItem() = {M.Context10sec, M.Context30sec, M.Context1min, M.Context5min, M.Context10min, M.Context30min, M.Context1hour, M.Context2hours, M.ContextManual}
                Dim values As String() = {"10sec", "30sec", "1min", "5min", "10min", "30min", "1hour", "2hours", "manual"}
                Dim ms As Integer() = {10000, 30000, 60000, 300000, 600000, 1800000, 3600000, 7200000, 0}
                For i As Integer = 0 To items.Length - 1
                    ' After each click, the option, the timer state and interval, and the checked
                    ' item must all match that entry.
                    items(i).PerformClick()
                    Assert.Equal(values(i), XML_Options_Get("UpdateInterval"))
                    Assert.Equal(ms(i) > 0, timerRefresh.Enabled)
                    If ms(i) > 0 Then Assert.Equal(ms(i), timerRefresh.Interval)
                    ' Only the clicked item is checked, so the menu acts as a single-choice group.
                    Assert.Equal(i, Array.FindIndex(items, Function(x) x.Checked))
                    Assert.Equal(1, items.Count(Function(x) x.Checked))
                Next
                ' The loop ended on manual, so a manual refresh must not switch the timer back on.
                Tap(M.advlistMain, -2, "RefreshButton")
                Wait(Function() Not threadisRunning, "refresh")
                Pump(200)
                Assert.False(timerRefresh.Enabled)
                ' Choosing the same interval twice must not wire the handler twice, or every tick
                ' would run it twice.
                M.Context10sec.PerformClick()
                M.Context10sec.PerformClick()
                ' Reads the first non-public EventHandler-typed instance field of Timer through
                ' reflection, then counts its delegates whose target is M. The count must stay 1.
                Dim tick As Reflection.FieldInfo = GetType(Timer).GetFields(Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).First(Function(x) x.FieldType Is GetType(EventHandler))
                Assert.Equal(1, CType(tick.GetValue(timerRefresh), EventHandler).GetInvocationList().Count(Function(d) d.Target Is M))
            End Sub)
    End Sub

    <Fact>
    Public Sub Job04_AddShare()
        Run(Sub()
                ' The add button opens frmAddShare with the active list already selected.
                Tap(M.advlistMain, -2, "AddButton")
                Dim f As frmAddShare = Open(Of frmAddShare)()
                Assert.Equal("Example.xml", f.itemList.Text)
                ' Lowercase input is stored as AAPL. With no custom name given, the symbol itself
                ' becomes the CustomName, and the form closes after saving.
                Fill(f.itemSymbol, "aapl")
                f.menuAddShare_OK.PerformClick()
                Wait(Function() RowOf("AAPL") >= 0, "AAPL row")
                Assert.Equal("AAPL", Share("AAPL").GetAttribute("CustomName"))
                Assert.False(IsOpen(Of frmAddShare)())
                M.ContextBuySell.PerformClick()
                f = Open(Of frmAddShare)()
                Fill(f.itemSymbol, "nesn.vx")
                Fill(f.itemCustomName, "Nestle")
                Fill(f.itemCurrency, "CHF")
                ' With Buy checked, OK opens frmAddBuying straight away for the new share.
                Click(f.itemBuy)
                f.menuAddShare_OK.PerformClick()
                Dim b As frmAddBuying = Open(Of frmAddBuying)()
                ' The new share has no holding yet, so the stock field shows 0. The price label
                ' carries the currency typed in the add form.
                Assert.Equal({"0", "*" & Lang("Share_Price") & " (CHF)"}, {b.itemStock.Text, b.itemPrice.Label})
                Assert.Equal("Nestle", Share("NESN.VX").GetAttribute("CustomName"))
            End Sub)
    End Sub

    <Fact>
    Public Sub Job05_BuyOrSell()
        Run(Sub()
                ' Buys 10 at 5 through the row's BuyButton; the date is written as text directly
                ' into the control.
                RowButton("YHOO", "BuyButton")
                Dim f As frmAddBuying = Open(Of frmAddBuying)()
                Fill(f.itemQuantity, "10")
                Fill(f.itemPrice, "5")
                Click(f.itemBuy)
                f.ItemDate.Text = "2026-01-12"
                f.menuAddBuyingAdd.PerformClick()
                ' The wait ends when the reloaded row shows the new overall quantity.
                Wait(Function() RowOf("YHOO") >= 0 AndAlso CStr(M.advlistMain.DataRows(RowOf("YHOO"))("OverallQuantity")) = "10", "reload")
                Dim y As Xml.XmlElement = Share("YHOO")
                ' The average price is written with two decimals, and the transaction is stored as
                ' a child element whose Type is Buy.
                Assert.Equal("5.00", y.GetAttribute("AvgPrice"))
                Assert.Equal("Buy", CType(y.FirstChild, Xml.XmlElement).GetAttribute("Type"))
                ' Menu entry 3 of the row opens the same buy and sell form.
                More("YHOO", 3)
                f = Open(Of frmAddBuying)()
                Fill(f.itemQuantity, "10")
                Fill(f.itemPrice, "6")
                Click(f.itemSell)
                f.ItemDate.Text = "2026-01-13"
                f.menuAddBuyingAdd.PerformClick()
                ' Selling the whole holding of 10 clears OverallQuantity and AvgPrice and removes
                ' every transaction child, so a full sale leaves no history.
                Wait(Function() Share("YHOO").GetAttribute("OverallQuantity") = "", "sold")
                Assert.Equal("", Share("YHOO").GetAttribute("AvgPrice"))
                Assert.False(Share("YHOO").HasChildNodes)
            End Sub)
    End Sub

    <Fact>
    Public Sub Job06_Details()
        Run(Sub()
                ' The arguments are symbol:attribute=value pairs. A negative change is set so the
                ' colour of the change field can be checked.
                SetShares("MSFT:LastTrade=27.10", "MSFT:PreviousClose=27.45", "MSFT:Change=-0.35", "MSFT:DaysRange=26.95 - 27.50")
                RowButton("MSFT", "DetailsButton")
                Assert.True(M.dviewMain.Visible)
                Assert.Equal("Microsoft Corp", M.itemName.Text)
                ' Compared as a decimal, so number formatting does not matter.
                Assert.Equal(27.1D, CDec(M.itemLastTrade.Text))
                Assert.Equal("26.95 - 27.50", M.itemDaysRange.Text)
                ' A negative change of -0.35 is drawn on LightSalmon.
                Assert.Equal(Color.LightSalmon, M.itemChange.TextBackColor)
                ' The details view closes from its close item and reopens from menu entry 0. It
                ' also closes on a double click, raised through OnDoubleClick.
                Click(M.itemClosedView)
                Assert.False(M.dviewMain.Visible)
                More("MSFT", 0)
                Assert.True(M.dviewMain.Visible)
                Raise(M.dviewMain, "OnDoubleClick", EventArgs.Empty)
                Assert.False(M.dviewMain.Visible)
            End Sub)
    End Sub

    <Fact>
    Public Sub Job07_Portfolio()
        Run(Sub()
                ' One purchase of 10 at 20.00 against a last trade of 25.00 gives: paid 200.00,
                ' worth 250.00, gain 50.00, and 50 / 200 = 25%.
                XML_Add_Buying_Selling("Buy", "MSFT", "10", "20.00", "01.01.2026", "Example.xml")
                SetShares("MSFT:LastTrade=25.00")
                More("MSFT", 1)
                Dim f As frmPortfolio = Open(Of frmPortfolio)()
                Assert.Equal("Microsoft Corp", f.itemName.Text)
                Assert.Equal("10", f.itemQuantity.Text)
                Assert.Equal(20D, CDec(f.itemAvgPrice.Text))
                Assert.Equal(25D, CDec(f.itemLastTrade.Text))
                Assert.Equal(200D, CDec(f.itemPricePayed.Text))
                Assert.Equal(250D, CDec(f.itemValuePortfolio.Text))
                Assert.Equal(50D, CDec(f.itemGain.Text))
                Assert.Equal(25D, CDec(f.itemGainPercentage.Text))
                ' A positive gain and gain percentage are both drawn on PaleGreen.
                Assert.Equal(Color.PaleGreen, f.itemGain.TextBackColor)
                Assert.Equal(Color.PaleGreen, f.itemGainPercentage.TextBackColor)
                ' The grid lists one row per transaction. For this single buy, the first column
                ' holds 0, followed by the date, quantity and price as stored.
                Assert.Equal(1, f.sgridPortfolio.Rows.Count)
                Assert.Equal({0, "01.01.2026", "10", "20.00"}, {f.sgridPortfolio.Rows(0)(0), f.sgridPortfolio.Rows(0)(1), f.sgridPortfolio.Rows(0)(2), f.sgridPortfolio.Rows(0)(3)})
            End Sub)
    End Sub

    <Fact>
    Public Sub Job08_News()
        Run(Sub()
                ' The log file named by EASYSHARES_BROWSER_LOG is deleted first, so only this
                ' run's URLs count. The stubs folder is put in front of PATH with the ':'
                ' separator, so the URL the program opens can be read back from the log.
                Dim log As String = Path.Combine(Path.GetTempPath(), "easyshares-test-urls.txt")
                File.Delete(log)
                Environment.SetEnvironmentVariable("EASYSHARES_BROWSER_LOG", log)
                Environment.SetEnvironmentVariable("PATH", Repo("stubs") & ":" & Environment.GetEnvironmentVariable("PATH"))
                More("YHOO", 2)
                Dim f As frmFinanceNews = Open(Of frmFinanceNews)()
                ' Headlines load asynchronously, hence the wait for two rows.
                Wait(Function() f.advListNews.DataRows.Count = 2, "headlines")
                Assert.Equal("Yahoo shares rise on search deal", f.advListNews.DataRows(0)(0))
                ' Tapping a headline must open its link, which the wait then finds in the log.
                Tap(f.advListNews, 0)
                Wait(Function() File.Exists(log) AndAlso File.ReadAllText(log).Contains("http://finance.yahoo.com/news/yahoo-search-deal"), "browser log")
                ' Renaming one YHOO line of the news data to another symbol leaves one headline
                ' after Update.
                EditData("news.txt", "YHOO|Yahoo reports", "XXXX|Yahoo reports")
                f.mnuUpdate.PerformClick()
                Wait(Function() f.advListNews.DataRows.Count = 1, "refreshed headlines")
                ' With no YHOO lines left, Update empties the list at once, with no wait. The
                ' download label then switches to the not-available text.
                EditData("news.txt", "YHOO|", "XXXX|")
                f.mnuUpdate.PerformClick()
                Assert.Equal(0, f.advListNews.DataRows.Count)
                Assert.True(f.labDownloading.Visible)
                Assert.Equal(Lang("News_NotAvailable"), f.labDownloading.Text)
                ' The news menu item closes the form.
                f.mnuNews.PerformClick()
                Assert.False(IsOpen(Of frmFinanceNews)())
                ' MSFT and the index symbol ^SSMI each get their own headlines, caret included.
                More("MSFT", 2)
                f = Open(Of frmFinanceNews)()
                Wait(Function() f.advListNews.DataRows.Count = 1, "MSFT headlines")
                f.Close()
                More("^SSMI", 2)
                f = Open(Of frmFinanceNews)()
                Wait(Function() f.advListNews.DataRows.Count = 1, "^SSMI headlines")
                Assert.Equal("Swiss stocks close higher", f.advListNews.DataRows(0)(0))
            End Sub)
    End Sub

    <Fact>
    Public Sub Job09_AlarmLimits()
        Run(Sub()
                ' Menu entry 4 opens the alarm form, which shows the currency before the last
                ' trade.
                SetShares("YHOO:LastTrade=15.20")
                More("YHOO", 4)
                Dim f As frmAlarm = Open(Of frmAlarm)()
                Assert.Equal("USD 15.20", f.itemLastTrade.Text)
                Fill(f.ItemAlarmHigh, "20")
                Fill(f.itemAlarmLow, "10.5")
                Fill(f.itemGainHigh, "100")
                Fill(f.itemGainLow, "-50")
                ' One click sets AlarmActive. The limits are stored exactly as typed, including
                ' 10.5 and -50, and saving closes the form.
                Click(f.itemAlarmActive)
                f.menuAlarmSave.PerformClick()
                Dim y As Xml.XmlElement = Share("YHOO")
                Assert.Equal({"20", "10.5", "100", "-50", "True"}, {"AlarmHigh", "AlarmLow", "AlarmGainHigh", "AlarmGainLow", "AlarmActive"}.Select(Function(a) y.GetAttribute(a)).ToArray())
                Assert.False(IsOpen(Of frmAlarm)())
            End Sub)
    End Sub

    <Fact>
    Public Sub Job10_AlarmNotification()
        Run(Sub()
                ' A last trade of 15.20 is above the active high alarm of 10, so a notification
                ' appears with no user step. The balloon is found among the open forms by its
                ' title prefix.
                SetShares("YHOO:LastTrade=15.20", "YHOO:AlarmHigh=10", "YHOO:AlarmActive=True")
                Dim balloon As Form = Nothing
                Wait(Function()
                         balloon = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(x) x.Text.StartsWith(Lang("Notification") & " | "))
                         Return balloon IsNot Nothing
                     End Function, "balloon")
                ' While the balloon is up, Show_Notifications is False. Closing the alarm list
                ' sets it back to True.
                Assert.False(Show_Notifications)
                ' Pressing the balloon's first button opens the alarm list in advListNotification.
                All(balloon).OfType(Of Button)().First().PerformClick()
                Wait(Function() M.advListNotification.Visible, "alarm list")
                ' On failure, the message lists the first six fields of each row.
                Assert.True(1 = M.advListNotification.DataRows.Count, String.Join(";", M.advListNotification.DataRows.Select(Function(x) String.Join(",", Enumerable.Range(0, 6).Select(Function(i) x.StringData(i))))))
                Assert.Equal("YHOO", M.advListNotification.DataRows(0)(1))
                ' Disabling the alarm writes AlarmActive False and removes its row from the list.
                Tap(M.advListNotification, 0, "buttonDisable")
                Assert.Equal("False", Share("YHOO").GetAttribute("AlarmActive"))
                Assert.Equal(0, M.advListNotification.DataRows.Count)
                Tap(M.advListNotification, -2, "buttonExit")
                Assert.False(M.advListNotification.Visible)
                Assert.True(Show_Notifications)
                ' A hand-made six-field row with only the symbol set must be shown as is by the
                ' Notifications menu item.
                Dim r As New Row(6)
                r(1) = "MSFT"
                Notification_Array.Clear()
                Notification_Array.Add(r)
                M.ContextNotifications.PerformClick()
                Assert.True(M.advListNotification.Visible)
                Assert.Equal(1, M.advListNotification.DataRows.Count)
                ' The limits are given with dots while the thread culture is de-DE, where the
                ' comma is the decimal separator. The culture is restored in Finally even if
                ' SetShares throws.
                Dim culture As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
                Try
                    Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("de-DE")
                    ' A last trade of 15.20 is below the low limit of 15.5. Ten shares at an
                    ' average of 9.85 gain (15.20 - 9.85) × 10 = 53.50, above the gain limit of
                    ' 50.5, so both alarms fire.
                    SetShares("YHOO:AlarmHigh=100", "YHOO:AlarmLow=15.5", "YHOO:OverallQuantity=10", "YHOO:AvgPrice=9.85", "YHOO:AlarmGainHigh=50.5", "YHOO:AlarmActive=True")
                Finally
                    Threading.Thread.CurrentThread.CurrentCulture = culture
                End Try
                ' Each row holds the limit in field 3 and the actual value in field 5. Printing
                ' them invariantly shows that 15.5 and 50.5 were not misread under de-DE.
                Assert.Equal({"15.5/15.20", "50.5/53.50"}, Notification_Array.Cast(Of Row)().Select(Function(x) CDec(x(3)).ToString(Globalization.CultureInfo.InvariantCulture) & "/" & CDec(x(5)).ToString(Globalization.CultureInfo.InvariantCulture)).ToArray())
            End Sub)
    End Sub

    <Fact>
    Public Sub Job11_Charts()
        Run(Sub()
                RowButton("MSFT", "ChartsButton")
                Dim s As frmChartsSelector = Open(Of frmChartsSelector)()
                ' The chart selector offers seven entries. Entry 0 downloads a picture to temp.png
                ' in the installation folder, and the file must exceed 1000 bytes.
                Assert.Equal(7, s.advListCharts.DataRows.Count)
                Tap(s.advListCharts, 0)
                Dim f As frmFullScreenPicture = Open(Of frmFullScreenPicture)()
                Dim png As String = Path.Combine(Application_InstallationPath(), "temp.png")
                Assert.True(New FileInfo(png).Length > 1000)
                Assert.NotNull(f.picboxFullScreen.CompactImage)
                ' Rotating right once gives 90 degrees; turning left twice then goes back past 0
                ' to 270.
                Raise(f.imgbuttonRotateRight, "OnClick", EventArgs.Empty)
                Assert.Equal(Resco.Controls.ImageBox.Rotation._90deg, f.picboxFullScreen.Rotation)
                Raise(f.imgbuttonRotateLeft, "OnClick", EventArgs.Empty)
                Raise(f.imgbuttonRotateLeft, "OnClick", EventArgs.Empty)
                Assert.Equal(Resco.Controls.ImageBox.Rotation._270deg, f.picboxFullScreen.Rotation)
                ' Trackbar position 5 corresponds to a zoom of 1.0, compared to three decimals.
                f.trackBar.Value = 5
                Assert.Equal(1.0F, f.picboxFullScreen.Zoom, 3)
                ' Closing the picture form deletes temp.png.
                Raise(f.imgbuttonClose, "OnClick", EventArgs.Empty)
                Assert.False(IsOpen(Of frmFullScreenPicture)())
                Assert.False(File.Exists(png))
                ' ZZZZ has no chart, so entry 4 shows the not-available message and no picture
                ' form opens. The second attempt checks that the same path works again after a
                ' failure.
                XML_Add_Share("ZZZZ", "Nobody", "", "", "", "Example.xml", "")
                M.Application_LoadDB()
                RowButton("ZZZZ", "ChartsButton")
                s = Open(Of frmChartsSelector)()
                Dim shown As String = Answering(Sub() Tap(s.advListCharts, 4), "OK")
                Assert.Contains(Lang("Charts_NotAvailable"), shown)
                Assert.False(IsOpen(Of frmFullScreenPicture)())
                RowButton("ZZZZ", "ChartsButton")
                Answering(Sub() Tap(Open(Of frmChartsSelector)().advListCharts, 4), "OK")
                ' A successful MSFT chart after the failures shows the picture form still opens
                ' normally.
                RowButton("MSFT", "ChartsButton")
                Tap(Open(Of frmChartsSelector)().advListCharts, 4)
                Raise(Open(Of frmFullScreenPicture)().imgbuttonClose, "OnClick", EventArgs.Empty)
                ' A 40 by 30 image saved as temp.png makes a freshly shown picture form start with
                ' the trackbar at its maximum.
                Using small As New Bitmap(40, 30)
                    small.Save(png, Imaging.ImageFormat.Png)
                End Using
                Dim zoomed As New frmFullScreenPicture
                zoomed.Show()
                Assert.Equal(zoomed.trackBar.Maximum, zoomed.trackBar.Value)
            End Sub)
    End Sub

    <Fact>
    Public Sub Job12_EditShare()
        Run(Sub()
                ' Menu entry 6 opens the edit form. Saving with an empty symbol is refused with a
                ' message, and the form stays open.
                More("MSFT", 6)
                Dim f As frmShareEdit = Open(Of frmShareEdit)()
                Assert.Equal("Microsoft Corp", f.itemCustomName.Text)
                Fill(f.itemSymbol, "")
                Assert.Contains(Lang("Share_EnterSymbol"), Answering(Sub() f.menuEditShare_Save.PerformClick(), "OK"))
                Assert.True(IsOpen(Of frmShareEdit)())
                ' Lowercase msft still saves to the MSFT share. The new custom name and currency
                ' reach both the XML and the row, and the form closes.
                Fill(f.itemSymbol, "msft")
                Fill(f.itemCustomName, "Micro")
                Fill(f.itemCurrency, "CHF")
                f.menuEditShare_Save.PerformClick()
                Assert.Equal({"Micro", "CHF"}, {Share("MSFT").GetAttribute("CustomName"), Share("MSFT").GetAttribute("Currency")})
                Assert.Equal("Micro", M.advlistMain.DataRows(RowOf("MSFT"))("CustomName"))
                Assert.False(IsOpen(Of frmShareEdit)())
            End Sub)
    End Sub

    <Fact>
    Public Sub Job13_DeleteShare()
        Run(Sub()
                ' Menu entry 7 asks for confirmation. No keeps the share; Yes removes it from the
                ' XML and the list, leaving two rows.
                Assert.Contains(Lang("Symbol_Delete"), Answering(Sub() More("YHOO", 7), Lang("No")))
                Assert.NotNull(Share("YHOO"))
                Answering(Sub() More("YHOO", 7), Lang("Yes"))
                Assert.Null(Share("YHOO"))
                Assert.Equal(-1, RowOf("YHOO"))
                Assert.Equal(2, M.advlistMain.DataRows.Count)
            End Sub)
    End Sub

    <Fact>
    Public Sub Job14_MoveShare()
        Run(Sub()
                ' Menu entry 8 moves a share up one place and entry 9 moves it down one place,
                ' both in the XML and in advlistMain. The active row follows the moved share.
                More("YHOO", 8)
                Assert.Equal({"YHOO", "^SSMI", "MSFT"}, Shares().Select(Function(s) s.GetAttribute("Symbol")).ToArray())
                Assert.Equal({"YHOO", "^SSMI", "MSFT"}, M.advlistMain.DataRows.Select(Function(r) CStr(r("Symbol"))).ToArray())
                Assert.Equal(0, M.advlistMain.ActiveRowIndex)
                ' Moving the first share up, or the last share down, changes nothing.
                More("YHOO", 8)
                Assert.Equal({"YHOO", "^SSMI", "MSFT"}, Shares().Select(Function(s) s.GetAttribute("Symbol")).ToArray())
                More("YHOO", 9)
                Assert.Equal({"^SSMI", "YHOO", "MSFT"}, M.advlistMain.DataRows.Select(Function(r) CStr(r("Symbol"))).ToArray())
                Assert.Equal(1, M.advlistMain.ActiveRowIndex)
                More("MSFT", 9)
                Assert.Equal({"^SSMI", "YHOO", "MSFT"}, Shares().Select(Function(s) s.GetAttribute("Symbol")).ToArray())
                ' MS is added at the end, after MSFT. Moving it up puts it just before MSFT, so
                ' symbols sharing a prefix are kept apart.
                XML_Add_Share("MS", "Morgan Stanley", "", "", "", "Example.xml", "")
                M.Application_LoadDB()
                More("MS", 8)
                Assert.Equal({"^SSMI", "YHOO", "MS", "MSFT"}, Shares().Select(Function(s) s.GetAttribute("Symbol")).ToArray())
                Assert.Equal({"^SSMI", "YHOO", "MS", "MSFT"}, M.advlistMain.DataRows.Select(Function(r) CStr(r("Symbol"))).ToArray())
            End Sub)
    End Sub

    <Fact>
    Public Sub Job15_SwitchList()
        Run(Sub()
                ' Second.xml holds only AAPL, so switching lists must replace all rows.
                XML_List_Create("Second")
                XML_Add_Share("AAPL", "Apple", "", "", "", "Second.xml", "USD")
                ' Tapping Listname in the header opens the list selector. The row for Second.xml
                ' is found by its first column.
                Tap(M.advlistMain, -1, "Listname")
                Dim s As frmShareListSelector = Open(Of frmShareListSelector)()
                Dim i As Integer = s.advListShareListSelector.DataRows.ToList().FindIndex(Function(r) CStr(r(0)) = "Second.xml")
                Assert.True(i >= 0)
                Tap(s.advListShareListSelector, i)
                ' The choice sets ActiveList, saves it as an option, reloads the rows and shows
                ' the new name in template 4.
                Assert.Equal("Second.xml", ActiveList)
                Assert.Equal("Second.xml", XML_Options_Get("ActiveList"))
                Assert.Equal({"AAPL"}, M.advlistMain.DataRows.Select(Function(r) CStr(r("Symbol"))).ToArray())
                Assert.Equal("Second.xml", Cell(4, "Listname"))
                ' The footer's ListsButton opens the same selector.
                Tap(M.advlistMain, -2, "ListsButton")
                Assert.True(IsOpen(Of frmShareListSelector)())
            End Sub)
    End Sub

    <Fact>
    Public Sub Job16_CreateList()
        Run(Sub()
                M.ContextListCreate.PerformClick()
                Dim f As frmListCreate = Open(Of frmListCreate)()
                ' Create stays disabled while the name is empty.
                Assert.False(f.menuListCreate_Create.Enabled)
                ' The name is typed without .xml. Example already exists as Example.xml, so Create
                ' shows List_AlreadyExists and keeps the form open.
                Fill(f.itemListName, "Example")
                Assert.True(f.menuListCreate_Create.Enabled)
                Assert.Contains(Lang("List_AlreadyExists"), Answering(Sub() f.menuListCreate_Create.PerformClick(), "OK"))
                Assert.True(IsOpen(Of frmListCreate)())
                Fill(f.itemListName, "")
                Assert.False(f.menuListCreate_Create.Enabled)
                ' A new name creates Depot.xml with no shares and closes the form.
                Fill(f.itemListName, "Depot")
                f.menuListCreate_Create.PerformClick()
                Assert.Empty(Shares("Depot.xml"))
                Assert.False(IsOpen(Of frmListCreate)())
            End Sub)
    End Sub

    <Fact>
    Public Sub Job17_DeleteList()
        Run(Sub()
                XML_List_Create("Old")
                M.ContextListDelete.PerformClick()
                Dim f As frmListDelete = Open(Of frmListDelete)()
                ' The list is chosen by file name and deleted from the AppData folder only after
                ' Yes. No leaves the file, and other lists such as Example.xml stay.
                Choose(f.itemListToDelete, "Old.xml")
                Dim p As String = Path.Combine(Application_AppDataPath(), "Old.xml")
                Answering(Sub() f.menuListDelete_Delete.PerformClick(), Lang("No"))
                Assert.True(File.Exists(p))
                Assert.Contains(Lang("List_ReallyDelete"), Answering(Sub() f.menuListDelete_Delete.PerformClick(), Lang("Yes")))
                Assert.False(File.Exists(p))
                Assert.True(File.Exists(Path.Combine(Application_AppDataPath(), "Example.xml")))
            End Sub)
    End Sub

    <Fact>
    Public Sub Job18_Options()
        Run(Sub()
                M.ContextOptions.PerformClick()
                Dim f As frmOptions = Open(Of frmOptions)()
                ' The language shows as english.lang. Each click toggles one checkbox, and the
                ' Invert_Colors and Gain_Statusbar boxes each show a help message that must be
                ' acknowledged.
                Assert.Equal("english.lang", f.itemLanguage.Text)
                Assert.Equal("Language", f.itemLanguage.Label)
                Click(f.itemAutoUpdate)
                Assert.Contains(Lang("Option_Invert_Colors_Help"), Answering(Sub() Click(f.itemInvertColors), "OK"))
                Assert.Contains(Lang("Gain_Statusbar_Help"), Answering(Sub() Click(f.itemGainStatusbar), "OK"))
                ' One click on Fullscreen leaves the option False and the window in Normal state
                ' after saving.
                Click(f.itemFullscreen)
                f.menuOptionsSave.PerformClick()
                Assert.Equal({"True", "True", "True", "False", "english.lang"}, {"AutoUpdate", "Invert_Colors", "ShowGain", "Fullscreen", "Language"}.Select(Function(o) CStr(XML_Options_Get(o))).ToArray())
                ' With ShowGain on, the footer switches to template 15, and var_InvertColors
                ' follows the saved option.
                Assert.Equal(15, M.advlistMain.FooterRow.TemplateIndex)
                Assert.True(var_InvertColors)
                Assert.Equal(FormWindowState.Normal, M.WindowState)
                Assert.False(IsOpen(Of frmOptions)())
                ' A language stored as English.lang is written back lowercase on the next save.
                XML_Options_Set("Language", "English.lang")
                M.ContextOptions.PerformClick()
                Open(Of frmOptions)().menuOptionsSave.PerformClick()
                Assert.Equal("english.lang", XML_Options_Get("Language"))
            End Sub)
    End Sub

    <Fact>
    Public Sub Job19_UpdateCheck()
        Run(Sub()
                M.ContextUpdate.PerformClick()
                Dim f As frmUpdate = Open(Of frmUpdate)()
                ' The version.txt in the served data offers stable 2.2.0 Build 14, so the check
                ' reports a new version and shows the warning image instead of the OK image.
                Assert.Equal("2.1.0 Build 12", f.itemVersionActual.Text)
                f.menuUpdateCheck.PerformClick()
                Assert.Equal("2.2.0 Build 14", f.itemVersionAvailable.Text)
                Assert.Equal(Lang("Version_New"), f.itemUpdateResult.Text)
                Assert.True(f.imgButtonWarning.Visible)
                Assert.False(f.imgButtonOK.Visible)
                ' With beta checked and the beta fields removed from version.txt, the available
                ' version shows as " Build 0" and the result is up to date.
                f.optBetaVersion.Checked = True
                EditData("version.txt", "2.2.0,14,15.01.2026,2.3.0,15", "2.2.0,14,15.01.2026")
                f.menuUpdateCheck.PerformClick()
                Assert.Equal(" Build 0", f.itemVersionAvailable.Text)
                Assert.Equal(Lang("Version_UpToDate"), f.itemUpdateResult.Text)
                ' OK saves the beta choice as BetaCheck True and closes the form.
                f.menuUpdateOK.PerformClick()
                Assert.Equal("True", XML_Options_Get("BetaCheck"))
                Assert.False(IsOpen(Of frmUpdate)())
            End Sub)
    End Sub

    <Fact>
    Public Sub Job20_About()
        Run(Sub()
                M.ContextInfo.PerformClick()
                Dim f As frmAbout = Open(Of frmAbout)()
                Assert.Equal("EasyShares 2.1", f.labAppName.Text)
                Assert.Equal("Version 2.1.0 Build 12", f.labAppVersion.Text)
                Assert.Equal("Copyright (c) 2026 EasyShares developers", f.labCopyright.Text)
                Assert.EndsWith("EasyShares", f.Text)
                f.menuItemOK.PerformClick()
                Assert.False(IsOpen(Of frmAbout)())
            End Sub)
    End Sub

    <Fact>
    Public Sub Job21_Exit()
        Run(Sub()
                ' With no UpdateInterval stored, the exit button closes without any dialog.
                Assert.Equal("Error", XML_Options_Get("UpdateInterval"))
                Tap(M.advlistMain, -2, "ExitButton")
                Pump()
                Assert.Empty(Dialogs)
                Assert.True(M.IsDisposed OrElse Not M.Visible)
            End Sub)
    End Sub

    <Fact>
    Public Sub Job22_MigrateOldDatabase()
        Run(Sub()
                ' The old-format database in My Documents holds one share with a holding and one
                ' whose quantity and price are Unused.
                Dim old As String = Path.Combine(Application_MyDocumentsPath(), "easyshare.xml")
                File.WriteAllText(old, "<EasyShare><Share><Symbol>NESN.VX</Symbol><CustomName>Nestle</CustomName><Quantity>10</Quantity><Price>50</Price></Share>" &
                                  "<Share><Symbol>AAPL</Symbol><CustomName>Apple</CustomName><Quantity>Unused</Quantity><Price>Unused</Price></Share></EasyShare>")
                ' start:=False lets StartProgram run the first start itself. OK acknowledges the
                ' migration message, and Yes agrees to delete the old file.
                Dim shown As String = Answering(Sub() StartProgram(), "OK", "Yes")
                Assert.Contains(Lang("DB_Migrated"), shown)
                Assert.Contains(Lang("DB_DeleteOld"), shown)
                ' Migration makes EasyShares.xml the active list with both symbols in file order.
                ' It creates no Example.xml and deletes the old file.
                Assert.Equal("EasyShares.xml", XML_Options_Get("ActiveList"))
                Assert.Equal({"NESN.VX", "AAPL"}, M.advlistMain.DataRows.Select(Function(r) CStr(r("Symbol"))).ToArray())
                Assert.False(File.Exists(Path.Combine(Application_AppDataPath(), "Example.xml")))
                Assert.False(File.Exists(old))
            End Sub, start:=False)
    End Sub

End Class
