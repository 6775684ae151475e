Imports System.Globalization
Imports System.Text.RegularExpressions

''' <summary>
''' Downloads the quotes of the active list on a background thread; saving them and reloading the
''' list run on the main window's thread.
''' </summary>
Public Class WebUpdateClass

    Private ReadOnly MainForm As frmMain

    Public Sub New(ByVal MainForm As frmMain)
        Me.MainForm = MainForm
    End Sub

    ''' <summary>
    ''' One request for all symbols of the active list. The reply's columns follow the tags
    ''' f=sl1pobamwvnt8z4: 0 symbol, 1 last trade, 2 previous close, 3 open, 4 bid, 5 ask, 6 day's
    ''' range, 7 year range, 8 volume, 9 name, 10 one-year target.
    ''' </summary>
    Public Sub Run()
        Dim Symbols As New List(Of String)
        Dim Reply As String = "Error"
        Try
            Dim doc As New XmlDocument
            doc.Load(var_Application_Fullpath_ActiveList)
            For Each node As XmlNode In doc.DocumentElement.ChildNodes
                If node.Name = "Share" Then
                    Dim Symbol As String = node.Attributes.ItemOf("Symbol").Value
                    If UCase(Symbol) = "INDU" Then Symbol = "^DJI"
                    Symbols.Add(Symbol)
                End If
            Next
            If Symbols.Count > 0 Then Reply = GetWebRequest(String.Join("+", Symbols.ToArray()))
        Catch ex As Exception
        End Try
        Dim Rows As New List(Of String())
        If Reply <> "Error" Then
            For Each Line As String In Reply.Split(New Char() {ControlChars.Lf, ControlChars.Cr}, StringSplitOptions.RemoveEmptyEntries)
                Dim f As String() = Regex.Split(Line, ",(?=(?:[^""]*""[^""]*"")*[^""]*$)")
                If f.Length < 11 Then Continue For
                For i As Integer = 0 To f.Length - 1
                    f(i) = f(i).Trim().Trim(""""c)
                Next
                Dim Change As String = "N/A"
                Dim LastTrade, PreviousClose As Decimal
                If Decimal.TryParse(f(1), NumberStyles.Float, CultureInfo.InvariantCulture, LastTrade) And Decimal.TryParse(f(2), NumberStyles.Float, CultureInfo.InvariantCulture, PreviousClose) Then
                    Change = (LastTrade - PreviousClose).ToString(CultureInfo.InvariantCulture)
                End If
                If f(0).Contains("^") Then
                    Rows.Add(New String() {f(0), f(1), Change, f(2), f(3), f(6), f(7)})
                Else
                    Rows.Add(New String() {f(0), f(1), f(2), f(3), f(4), f(5), f(6), f(7), f(8), f(10), Change})
                End If
            Next
        End If
        MainForm.Invoke(New MethodInvoker(Sub() Finish(Rows)))
    End Sub

    Private Sub Finish(ByVal Rows As List(Of String()))
        If Rows.Count > 0 Then
            internetdata = Rows.ToArray()
            XML_SaveWebData()
            XML_Options_Set("LastUpdate_" & Replace(ActiveList, ".", ""), Format(Now, "dd.MM.yyyy HH:mm:ss"))
        End If
        threadisRunning = False
        MainForm.Application_LoadDB()
    End Sub

    Public Sub DB_Reload()
        MainForm.Invoke(New MethodInvoker(Sub() MainForm.Application_LoadDB()))
    End Sub

End Class
