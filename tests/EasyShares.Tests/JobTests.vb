Imports System.IO
Imports Resco.Controls.AdvancedList
Imports EasyShares

' One test per job of shared/jobs.md, each through the program as a user drives it.
<Collection("App")>
Public Class JobTests

    Private Shared Function Cell(ByVal tpl As Integer, ByVal name As String) As String
        Return CType(M.advlistMain.Templates(tpl)(name), TextCell).FormatString
    End Function

    <Fact>
    Public Sub Job01_Start()
        Run(Sub()
                Assert.True(File.Exists(Path.Combine(Application_InstallationPath(), "options.xml")))
                Assert.Equal("Example.xml", XML_Options_Get("ActiveList"))
                Assert.Equal({"^SSMI", "YHOO", "MSFT"}, M.advlistMain.DataRows.Select(Function(r) CStr(r("Symbol"))).ToArray())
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
                EditData("quotes.csv", "YHOO,Yahoo! Inc.,15.20", "YHOO,Yahoo! Inc.,16.40")
                XML_Add_Share("ZZZZ", "Nobody", "", "", "", "Example.xml", "")
                XML_Add_Buying_Selling("Buy", "MSFT", "10", "20.00", "01.01.2026", "Example.xml")
                M.Application_LoadDB()
                Tap(M.advlistMain, -2, "RefreshButton")
                Wait(Function() Not threadisRunning AndAlso Share("YHOO").GetAttribute("LastTrade") <> "", "refresh")
                Pump(200)
                Assert.Equal("16.40", Share("YHOO").GetAttribute("LastTrade"))
                Assert.Equal("1.50", Share("YHOO").GetAttribute("Change"))
                Assert.Equal("27.10", Share("MSFT").GetAttribute("LastTrade"))
                Assert.Equal("", Share("ZZZZ").GetAttribute("LastTrade"))
                Dim tpl As Func(Of String, Integer) = Function(s) M.advlistMain.DataRows(RowOf(s)).TemplateIndex
                Assert.Equal(1, tpl("YHOO"))
                Assert.Equal(12, tpl("MSFT"))
                Assert.Equal(0, tpl("ZZZZ"))
                Dim stamp As String = XML_Options_Get("LastUpdate_Examplexml")
                Assert.NotEqual("Error", stamp)
                Assert.Equal(stamp, Cell(4, "LastRefreshValue"))
                Assert.Equal("71.00 (35.50%)", Cell(15, "FooterGainValue"))
                Assert.True(CType(M.advlistMain.Templates(3)("RefreshButton"), ButtonCell).Visible)
            End Sub)
    End Sub

End Class
