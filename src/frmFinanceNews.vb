' Shows news headlines for one symbol in a list and opens a clicked item's link. On load,
' Load_News builds a feed address from the language option and PassedSymbol, and DownloadFeed
' flattens the RSS items into one delimited string. Load_News splits that string into four-column
' rows and adds them to the list. The feed is cached in news.xml under the installation path.
' Refresh and closing delete that file, so the next load downloads again.
Imports System
Imports System.Collections
Imports System.ComponentModel
Imports System.Text
Imports System.Text.RegularExpressions
Imports System.IO
Imports System.Windows.Forms
Imports Microsoft.WindowsCE.Forms
Imports System.Data
Imports System.Math

Imports System.Xml

Imports System.Net
Imports System.Net.Sockets

Imports System.Threading

Public Class frmFinanceNews

    ''' <summary>
    ''' Holds the four-column rows of the current load, in feed order. It is cleared at the start of
    ''' each Load_News, so its indexes match the list's DataRows.
    ''' </summary>
    Dim NewsArray As New ArrayList()

    ''' <summary>
    ''' Symbol appended unchanged to the feed address; set it before the form loads.
    ''' </summary>
    Public Property PassedSymbol() As String
        Get
            Return _passedSymbol
        End Get
        Set(ByVal value As String)
            _passedSymbol = value
        End Set
    End Property
    Private _passedSymbol As String

    ''' <summary>
    ''' Text appended after the localized "News" label in the header cell of template 0.
    ''' </summary>
    Public Property PassedCustomName() As String
        Get
            Return _passedCustomName
        End Get
        Set(ByVal value As String)
            _passedCustomName = value
        End Set
    End Property
    Private _passedCustomName As String

    ''' <summary>
    ''' Keeps only ASCII letters, in order, so "BMW.DE" becomes "BMWDE"; an input without letters
    ''' gives an empty string.
    ''' </summary>
    Private Function RemoveSpecialChars(ByVal str As String) As String
        Dim matches As MatchCollection
        Dim newtext As String
        Dim myRegEx As Regex
        Dim i As Integer

        newtext = String.Empty

        myRegEx = New Regex("[A-Z]|[a-z]")
        matches = myRegEx.Matches(str)
        For i = 0 To matches.Count - 1
            newtext = newtext & matches(i).Value
        Next

        Return newtext
    End Function

    Private Function DownloadFeed(ByVal feedURL As String, ByRef title As String) As String
        Dim xmlDoc As New XmlDocument()
        Dim fileName As String

        ' With no resolver, the loaded XML cannot pull in external resources such as DTDs.
        xmlDoc.XmlResolver = Nothing

        ' Once news.xml exists it is loaded whatever feedURL is passed, so a new download happens
        ' only after refresh or the form's closing deletes the file.
        fileName = Application_InstallationPath() & "\news.xml"
        If File.Exists(fileName) Then
            xmlDoc.Load(fileName)
        Else

            Dim objRequest As WebRequest
            Dim objResponse As WebResponse
            Dim responseStream As Stream
            Dim objReader As StreamReader
            Dim objProxy As WebProxy

            objRequest = WebRequest.Create(feedURL)
            objRequest.Credentials = CredentialCache.DefaultCredentials
            objProxy = objRequest.Proxy
            objRequest.Proxy = objProxy

            ' Timeout is in milliseconds, so a fetch fails after 10 seconds with a WebException
            ' that Load_News catches.
            objRequest.Timeout = 10000

            objResponse = objRequest.GetResponse()
            responseStream = objResponse.GetResponseStream()
            objReader = New StreamReader(responseStream, System.Text.Encoding.UTF8)

            xmlDoc.Load(objReader)

            ' The raw feed is cached before parsing, so a later load with no refresh reads this
            ' copy.
            xmlDoc.Save(fileName)

            objReader.Close()
            responseStream.Close()
            objResponse.Close()

        End If

        ' Assumes an RSS 2.0 layout; a missing title, or a missing child in any item, throws a
        ' NullReferenceException.
        Dim myTitleNode As XmlNode = xmlDoc.SelectSingleNode("rss/channel/title")
        title = myTitleNode.InnerText
        Dim myNodes As XmlNodeList = xmlDoc.SelectNodes("rss/channel/item")
        Dim item As String = String.Empty
        ' Fields end with Chr(3) and items end with a form feed, so two items give
        ' "t1␃d1␃p1␃l1\ft2␃d2␃p2␃l2\f". A feed with no items returns an empty string.
        For Each entry As XmlNode In myNodes
            item = item & entry.SelectSingleNode("title").InnerText & Chr(3)
            item = item & entry.SelectSingleNode("description").InnerText & Chr(3)
            item = item & entry.SelectSingleNode("pubDate").InnerText & Chr(3)
            item = item & entry.SelectSingleNode("link").InnerText & ControlChars.FormFeed
        Next

        Return item

    End Function

    ''' <summary>
    ''' Treats the device as online when the first address resolved for its own host name is not the
    ''' loopback address. A DNS failure or an empty address list gives False through the catch.
    ''' </summary>
    Private Function IsConnected() As Boolean
        Try
            Dim ipHost As IPHostEntry
            Dim strHostName As String

            'Get the local DNS'd IP Addresses
            strHostName = Dns.GetHostName()
            ipHost = Dns.GetHostEntry(strHostName)

            'Make sure we aren't just grabbing the local stack address
            IsConnected = (ipHost.AddressList(0).ToString() <> IPAddress.Loopback.ToString())

        Catch ex As Exception
            Return False
        End Try

    End Function

    Private Sub frmFinanceNews_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = Application_Name()
        mnuNews.Text = XML_Language_GetString("Close", "")
        mnuUpdate.Text = XML_Language_GetString("Refresh", "")
        CType(Me.advListNews.Templates(0)("News"), Resco.Controls.AdvancedList.TextCell).FormatString = XML_Language_GetString("News", "") & ": " & _passedCustomName
        ' Showing the form and pumping messages lets it paint before the blocking download starts.
        Me.Show()
        Application.DoEvents()
        Load_News()
    End Sub

    Private Sub Load_News()
        Me.advListNews.DataRows.Clear()
        NewsArray.Clear()

        Me.labDownloading.Text = XML_Language_GetString("News_Download", "")
        Me.labDownloading.Visible = True
        Application.DoEvents()

        Dim result() As String
        Dim URLString As String = ""
        Dim i As Integer

        ' Unknown or missing language options fall back to the English feed host.
        Select Case XML_Options_Get("Language")
            Case "german.lang"
                URLString = "http://de.finance.yahoo.com/rss/headline?s="
            Case "english.lang"
                URLString = "http://finance.yahoo.com/rss/headline?s="
            Case "french.lang"
                URLString = "http://fr.finance.yahoo.com/rss/headline?s="
            Case "italian.lang"
                URLString = "http://it.finance.yahoo.com/rss/headline?s="
            Case "spanish.lang"
                URLString = "http://es.finance.yahoo.com/rss/headline?s="
            Case Else
                URLString = "http://finance.yahoo.com/rss/headline?s="
        End Select
        URLString = URLString & _passedSymbol

        Try
            Dim feedTitle As String = String.Empty
            result = DownloadFeed(URLString, feedTitle).Split(ControlChars.FormFeed)

            ' Split on an empty string yields one empty element, so result(0) is empty exactly
            ' when the feed had no items.
            If result.Length > 0 And result(0) <> String.Empty Then
                ' The trailing form feed leaves an empty last element, so the loop stops at Length
                ' - 2. For the two-item example, Split gives three elements and i runs over 0 and
                ' 1.
                For i = 0 To result.Length - 2
                    Dim detail() As String = result(i).Split(Chr(3))
                    Dim itemRow As Resco.Controls.AdvancedList.Row
                    itemRow = New Resco.Controls.AdvancedList.Row(4)
                    itemRow(0) = detail(0) ' Title
                    itemRow(1) = detail(1) ' News
                    itemRow(2) = detail(2)
                    itemRow(3) = detail(3)
                    NewsArray.Add(itemRow)
                Next

                Dim j As Integer
                For j = 0 To NewsArray.Count - 1
                    advListNews.DataRows.Add(NewsArray(j))
                    ' Row template 1 is used both normally and when selected.
                    advListNews.DataRows(j).TemplateIndex = 1
                    advListNews.DataRows(j).SelectedTemplateIndex = 1
                Next

                Me.labDownloading.Visible = False
            Else
                Me.labDownloading.Text = XML_Language_GetString("News_NotAvailable", "")
                Me.labDownloading.Visible = True
                Application.DoEvents()
            End If
        Catch ex As Exception
            ' Network, XML and parsing errors are all shown as the full exception text, and the
            ' status label is hidden.
            MsgBox(ex.ToString)
            labDownloading.Visible = False
        Finally
            Cursor.Current = Cursors.Default
            Application.DoEvents()
        End Try
    End Sub

    Private Sub FormClose() Handles Me.FormClosed
        Dim filename As String
        filename = Application_InstallationPath() & "\news.xml"
        ' File.Delete does not throw when the file is absent, so closing works even if nothing was
        ' cached.
        System.IO.File.Delete(filename)

        advListNews.DataRows.Clear()

        Dispose()
    End Sub

    Private Sub advListNews_CellClick(ByVal sender As Object, ByVal e As Resco.Controls.AdvancedList.CellEventArgs) Handles advListNews.CellClick
        ' Column 3 holds the item's link from DownloadFeed.
        Dim UrlString As String = e.DataRow.StringData(3).ToString
        Dim lowerUrl As String = UrlString.ToLower()
        ' Only http and https links are opened; the comparison ignores case through ToLower. The
        ' link is wrapped in quotes and passed to xdg-open as one argument.
        If lowerUrl.StartsWith("http://") Or lowerUrl.StartsWith("https://") Then
            Process.Start("xdg-open", """" & UrlString & """")
        End If
    End Sub

    ''' <summary>
    ''' The Close menu runs the same cleanup as the FormClosed handler.
    ''' </summary>
    Private Sub mnuNews_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuNews.Click
        FormClose()
    End Sub

    Private Sub mnuUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuUpdate.Click
        Dim filename As String
        filename = Application_InstallationPath() & "\news.xml"
        ' Deleting the cache forces DownloadFeed to fetch the feed again instead of reloading
        ' news.xml.
        File.Delete(filename)
        Call Load_News()
    End Sub

End Class
