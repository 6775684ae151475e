Imports System.Net
Imports System.IO
Imports System.Resources
Imports System.Reflection

Module modFunctions

    ''' <summary>
    ''' Folder of the running assembly, taken from its local path and without a trailing separator.
    ''' </summary>
    Public Function Application_InstallationPath() As String
        Application_InstallationPath = Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.Location)
    End Function

    Public Function Application_Version(ByVal VersionString As String) As String
        Dim a = System.Reflection.Assembly.GetExecutingAssembly()

        Select Case VersionString
            Case "Full"
                Return a.GetName.Version.ToString
            Case "Major"
                Return a.GetName.Version.Major.ToString
            Case "Minor"
                Return a.GetName.Version.Minor.ToString
            Case "Build"
                Return a.GetName.Version.Build.ToString
            Case "Revision"
                Return a.GetName.Version.Revision.ToString
            Case Else
                Return a.GetName.Version.ToString
        End Select
    End Function

    Public Function Application_Copyright() As String
        Dim a = System.Reflection.Assembly.GetExecutingAssembly()
        Dim aCompany As AssemblyCompanyAttribute = CType(a.GetCustomAttributes(GetType(AssemblyCompanyAttribute), False)(0), AssemblyCompanyAttribute)
        Dim aCopyright As AssemblyCopyrightAttribute = CType(a.GetCustomAttributes(GetType(AssemblyCopyrightAttribute), False)(0), AssemblyCopyrightAttribute)

        Return aCopyright.Copyright & " " & aCompany.Company
    End Function

    Public Function Application_Name() As String
        Dim a = System.Reflection.Assembly.GetExecutingAssembly()
        Dim aTitle As AssemblyTitleAttribute = CType(a.GetCustomAttributes(GetType(AssemblyTitleAttribute), False)(0), AssemblyTitleAttribute)
        ' With var_Static_BETA empty, title "Shares" at version 3.1 gives "Shares 3.1"; otherwise
        ' its text follows after a space.
        If var_Static_BETA = "" Then
            Return aTitle.Title & " " & Application_Version("Major") & "." & Application_Version("Minor")
        Else
            Return aTitle.Title & " " & Application_Version("Major") & "." & Application_Version("Minor") & " " & var_Static_BETA
        End If

    End Function

    Public Function Application_MyDocumentsPath() As String
        Return Environment.GetFolderPath(Environment.SpecialFolder.Personal)
    End Function

    ''' <summary>
    ''' Ensures the application's folder under the user's roaming application data exists, creating
    ''' it on first use, then returns its path without a trailing separator.
    ''' </summary>
    Public Function Application_AppDataPath() As String
        Dim exists As Boolean = Directory.Exists(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\EasyShares")
        If exists = False Then
            Directory.CreateDirectory(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\EasyShares")
        End If
        Return Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\EasyShares"
    End Function

    ''' <summary>
    ''' Downloads a quote CSV for the given symbol text by appending it to the query string as is.
    ''' Callers must check for the "Error" result, which replaces every exception, including the
    ''' 20-second timeout.
    ''' </summary>
    Public Function GetWebRequest(ByVal Symbol As String)
        Try

            Dim WebReq As WebRequest
            WebReq = WebRequest.Create("http://download.finance.yahoo.com/d/quotes.csv?f=sl1pobamwvnt8z4&e=.csv&s=" & Symbol)
            WebReq.Credentials = CredentialCache.DefaultCredentials
            ' The default proxy is cast to WebProxy and assigned back to the request.
            Dim myproxy As System.Net.WebProxy = CType(WebReq.Proxy, System.Net.WebProxy)
            WebReq.Proxy = myproxy
            WebReq.Timeout = 20000
            Dim WebResp As HttpWebResponse = CType(WebReq.GetResponse, HttpWebResponse)
            Dim WebStream As Stream = WebResp.GetResponseStream
            Dim MyReader As New StreamReader(WebStream)
            Dim PageSource As String = MyReader.ReadToEnd()
            ' Closes the reader, stream and response in turn before returning, but only on the
            ' success path.
            MyReader.Close()
            WebStream.Close()
            WebResp.Close()
            Return PageSource
        Catch ex As Exception
            Return "Error"
        End Try
    End Function

    ''' <summary>
    ''' Fetches the update version page in the same way as GetWebRequest, but with no explicit
    ''' timeout, so the request's default applies.
    ''' </summary>
    Public Function GetVersionNumber_v2()
        Try
            Dim WebReq As WebRequest
            WebReq = WebRequest.Create("http://update.stockupdates.example/v2/version.html")
            WebReq.Credentials = CredentialCache.DefaultCredentials
            Dim myproxy As System.Net.WebProxy = CType(WebReq.Proxy, System.Net.WebProxy)
            WebReq.Proxy = myproxy
            Dim WebResp As HttpWebResponse = CType(WebReq.GetResponse, HttpWebResponse)
            Dim WebStream As Stream = WebResp.GetResponseStream
            Dim MyReader As New StreamReader(WebStream)
            Dim PageSource As String = MyReader.ReadToEnd()
            MyReader.Close()
            WebStream.Close()
            WebResp.Close()
            Return PageSource
        Catch ex As Exception
            Return "Error"
        End Try
    End Function

    Public Function String_Left(ByVal sText As String, ByVal nLen As Integer) As String

        ' Clamps the length to the text, so ("ABC", 5) yields "ABC"; a negative length still makes
        ' Substring throw.
        If nLen > sText.Length Then nLen = sText.Length

        Return sText.Substring(0, nLen)

    End Function

End Module
