Imports System.IO
Imports System.Reflection
Imports System.Threading
Imports Resco.Controls.AdvancedList
Imports EasyShares

' The stand-in server for the whole run (one free port on 127.0.0.1), killed at the end.
Public Class ServerFixture
    Implements IDisposable
    Public Shared DataDir As String = Path.Combine(Path.GetTempPath(), "easyshares-test-data")
    Private ReadOnly _server As Process

    ''' <summary>
    ''' Binding a listener to port 0 makes the OS pick a free port, which is read back and released
    ''' so the server process can bind it. The server is started under mono with that port and
    ''' DataDir as arguments, and the constructor returns only once the port accepts a connection.
    ''' </summary>
    Public Sub New()
        Dim stubs As String = T.Repo("stubs")
        Directory.CreateDirectory(DataDir)
        For Each f As String In {"quotes.csv", "news.txt", "version.txt"}
            File.Copy(Path.Combine(stubs, "StandInServer", f), Path.Combine(DataDir, f), True)
        Next
        Dim l As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        l.Start()
        Dim port As Integer = CType(l.LocalEndpoint, Net.IPEndPoint).Port
        l.Stop()
        _server = Process.Start(New ProcessStartInfo("mono", """" & Path.Combine(stubs, "StandInServer", "bin", "Debug", "net48", "StandInServer.exe") & """ " & port & " """ & DataDir & """") With {.UseShellExecute = False})
        Environment.SetEnvironmentVariable("http_proxy", "http://127.0.0.1:" & port)
        Dim t0 As Date = Now
        ' Polls for the server: each refused connection is retried after 100 ms, and after 20 s
        ' the last connection error is rethrown, failing the fixture.
        Do
            Try
                Using c As New Net.Sockets.TcpClient("127.0.0.1", port)
                End Using
                Exit Do
            Catch ex As Exception
                If (Now - t0).TotalSeconds > 20 Then Throw
                Thread.Sleep(100)
            End Try
        Loop
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Kills the server only if it is still running, since Kill on a process that has already
        ' exited throws.
        If Not _server.HasExited Then _server.Kill()
    End Sub
End Class

''' <summary>
''' Every test class in the xUnit collection "App" shares one ServerFixture, created before the
''' first of them and disposed after the last.
''' </summary>
<CollectionDefinition("App")>
Public Class AppCollection
    Implements ICollectionFixture(Of ServerFixture)
End Class

' Driving the program as a user, all on one long-lived UI thread.
Public Module T
    ''' <summary>
    ''' Work is consumed only by Loop_ on the UI thread. Answers is consumed by the AnswerDialog
    ''' timer, and Dialogs records each dialog it closes. _dialogSince holds when the current modal
    ''' dialog was first seen, with Date.MaxValue meaning none.
    ''' </summary>
    Private ReadOnly Work As New Concurrent.BlockingCollection(Of Action)
    Private UiThread As Thread
    Public ReadOnly Answers As New Queue(Of String)
    Public ReadOnly Dialogs As New List(Of String)
    Private _dialogSince As Date = Date.MaxValue

    ''' <summary>
    ''' Walks up from the test binaries' folder until a parent contains sub_. The trailing "/" is
    ''' trimmed first so GetDirectoryName goes up a level: "/r/bin/" becomes "/r/bin", then "/r".
    ''' </summary>
    Public Function Repo(ByVal sub_ As String) As String
        Dim d As String = AppDomain.CurrentDomain.BaseDirectory
        Do Until Directory.Exists(Path.Combine(d, sub_))
            d = Path.GetDirectoryName(d.TrimEnd("/"c))
        Loop
        Return Path.Combine(d, sub_)
    End Function

    ' Runs body on the UI thread (with the program started fresh first) and rethrows its failure.
    Public Sub Run(ByVal body As Action, Optional ByVal start As Boolean = True)
        ' The lock makes concurrent first calls create just one UI thread. STA is required for
        ' Windows Forms, and IsBackground keeps the thread from holding the process open.
        SyncLock Work
            If UiThread Is Nothing Then
                UiThread = New Thread(AddressOf Loop_) With {.IsBackground = True}
                UiThread.SetApartmentState(ApartmentState.STA)
                UiThread.Start()
            End If
        End SyncLock
        Dim err As Exception = Nothing
        Dim done As New ManualResetEventSlim
        ' Reset, start and body all run inside the work item on the UI thread. The Finally always
        ' releases the waiting caller, even when the body throws.
        Work.Add(Sub()
                     Try
                         Reset()
                         If start Then StartProgram()
                         body()
                     Catch ex As Exception
                         err = ex
                     Finally
                         done.Set()
                     End Try
                 End Sub)
        If Not done.Wait(TimeSpan.FromSeconds(90)) Then Throw New TimeoutException("UI thread stuck")
        ' ExceptionDispatchInfo rethrows the UI thread's exception with its original stack trace.
        If err IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(err).Throw()
    End Sub

    Private Sub Loop_()
        ' The timer is created on this thread, so its Tick runs in this thread's message loop.
        ' That loop is driven by DoEvents here, inside Wait and Pump, and inside the loop a modal
        ' ShowDialog runs, which is how open dialogs get answered. TryTake waits up to 20 ms for
        ' work before pumping again, and the loop never exits.
        Dim answerer As New Windows.Forms.Timer With {.Interval = 100}
        AddHandler answerer.Tick, AddressOf AnswerDialog
        answerer.Start()
        Do
            Dim a As Action = Nothing
            If Work.TryTake(a, 20) Then a() Else Application.DoEvents()
        Loop
    End Sub

    ' A modal dialog gets the next queued answer; with none left it is closed after 3 s.
    Private Sub AnswerDialog(ByVal sender As Object, ByVal e As EventArgs)
        ' Only the most recently opened modal form is handled. The answer is compared with button
        ' texts that have their "&" mnemonic markers removed. An answer matching no button stays
        ' queued, and after 3 s the last button found is clicked with " (unanswered)" noted.
        Dim f As Form = Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(x) x.Modal)
        If f Is Nothing Then _dialogSince = Date.MaxValue : Return
        If _dialogSince = Date.MaxValue Then _dialogSince = Now
        Dim buttons As List(Of Button) = All(f).OfType(Of Button)().ToList()
        Dim b As Button = Nothing, note As String = ""
        If Answers.Count > 0 Then b = buttons.FirstOrDefault(Function(x) x.Text.Replace("&", "") = Answers.Peek())
        If b IsNot Nothing Then
            Answers.Dequeue()
        ElseIf (Now - _dialogSince).TotalSeconds > 3 Then
            b = buttons.LastOrDefault() : note = " (unanswered)"
        End If
        If b Is Nothing Then Return
        Try
            ' The text is recorded before the click because clicking may close and dispose the
            ' form. A failure while reading it is recorded as its message instead.
            Dialogs.Add(DialogText(f) & note)
        Catch ex As Exception
            Dialogs.Add(ex.Message)
        End Try
        _dialogSince = Date.MaxValue
        b.PerformClick()
    End Sub

    ''' <summary>
    ''' Collects the caption, the texts of all non-button controls, and the private string fields
    ''' declared by each class from the form's type up to, but not including, Form. Empty entries
    ''' are dropped and the rest joined with " | ".
    ''' </summary>
    Private Function DialogText(ByVal f As Form) As String
        Dim s As New List(Of String) From {f.Text}
        s.AddRange(All(f).Where(Function(c) TypeOf c IsNot Button).Select(Function(c) c.Text))
        Dim t As Type = f.GetType()
        Do Until t Is GetType(Form)
            s.AddRange(t.GetFields(BindingFlags.NonPublic Or BindingFlags.Instance Or BindingFlags.DeclaredOnly).Where(Function(x) x.FieldType Is GetType(String)).Select(Function(x) CStr(x.GetValue(f))))
            t = t.BaseType
        Loop
        Return String.Join(" | ", s.Where(Function(x) Not String.IsNullOrEmpty(x)))
    End Function

    Public Function All(ByVal c As Control) As IEnumerable(Of Control)
        ' Depth-first, parent-before-children enumeration of every descendant control, not
        ' including c itself.
        Return c.Controls.Cast(Of Control)().SelectMany(Function(x) {x}.Concat(All(x)))
    End Function

    ' Fresh state: no forms, no options.xml, no lists, no old database, globals as at start.
    Private Sub Reset()
        ' OpenForms is copied to a list first because disposing a form changes that collection.
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            f.Dispose()
        Next
        ' Clearing the My.Forms default instances makes the next access build new forms instead of
        ' returning disposed ones.
        Global.EasyShares.My.MyProject.Forms.frmMain = Nothing
        Global.EasyShares.My.MyProject.Forms.frmToDoSelector = Nothing
        Global.EasyShares.My.MyProject.Forms.frmChartsSelector = Nothing
        Dim inst As String = Application_InstallationPath()
        For Each f As String In {"options.xml", "news.xml", "temp.png"}
            File.Delete(Path.Combine(inst, f))
        Next
        Dim data As String = Application_AppDataPath()
        Directory.Delete(data, True)
        File.Delete(Path.Combine(Application_MyDocumentsPath(), "easyshare.xml"))
        ' Program globals go back to their start-up values so state from one test cannot leak into
        ' the next.
        timerRefresh.Enabled = False
        threadisRunning = False
        Show_Notifications = True
        Notification_Array.Clear()
        var_InvertColors = False
        ActiveList = ""
        Answers.Clear()
        Dialogs.Clear()
        ' Restores the server's data files that EditData may have altered in an earlier test.
        For Each f As String In {"quotes.csv", "news.txt", "version.txt"}
            File.Copy(Path.Combine(Repo("stubs"), "StandInServer", f), Path.Combine(ServerFixture.DataDir, f), True)
        Next
    End Sub

    ' The program's own start: the default frmMain shown, its Load runs Application_Load.
    Public Sub StartProgram()
        ' Accessing M creates the default frmMain, and showing it runs its Load. Start-up counts
        ' as finished once timerStart has been switched off.
        M.Show()
        Wait(Function() Not M.timerStart.Enabled, "start")
        Pump()
    End Sub

    Public ReadOnly Property M As frmMain
        Get
            Return Global.EasyShares.My.MyProject.Forms.frmMain
        End Get
    End Property

    ''' <summary>
    ''' Polls cond about every 10 ms while pumping messages, and throws a TimeoutException naming
    ''' what after secs seconds.
    ''' </summary>
    Public Sub Wait(ByVal cond As Func(Of Boolean), Optional ByVal what As String = "condition", Optional ByVal secs As Integer = 20)
        Dim t0 As Date = Now
        Do Until cond()
            If (Now - t0).TotalSeconds > secs Then Throw New TimeoutException("waited for " & what)
            Application.DoEvents()
            Thread.Sleep(10)
        Loop
    End Sub

    ''' <summary>
    ''' Pumps messages at least once, repeating until ms milliseconds have passed.
    ''' </summary>
    Public Sub Pump(Optional ByVal ms As Integer = 50)
        Dim t0 As Date = Now
        Do
            Application.DoEvents()
            Thread.Sleep(5)
        Loop While (Now - t0).TotalMilliseconds < ms
    End Sub

    ''' <summary>
    ''' Returns the last opened form of type F that is not disposed, waiting up to 20 s for it to
    ''' appear, then pumps 50 ms so it can finish loading.
    ''' </summary>
    Public Function Open(Of F As Form)() As F
        Dim r As F = Nothing
        Wait(Function()
                 r = Application.OpenForms.OfType(Of F)().LastOrDefault(Function(x) Not x.IsDisposed)
                 Return r IsNot Nothing
             End Function, GetType(F).Name)
        Pump()
        Return r
    End Function

    Public Function IsOpen(Of F As Form)() As Boolean
        Pump()
        Return Application.OpenForms.OfType(Of F)().Any(Function(x) Not x.IsDisposed)
    End Function

    ' Calls a protected member (OnMouseDown, OnClick, ...) as the control's own input would.
    Public Sub Raise(ByVal c As Object, ByVal name As String, ByVal arg As Object)
        ' The method is found by name and by the exact runtime type of arg, so arg's type must
        ' match the member's parameter type.
        c.GetType().GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, {arg.GetType()}, Nothing).Invoke(c, {arg})
    End Sub

    ' Point of a cell in a row of a list: row index, or -1 header, -2 footer; Nothing: the row's top left.
    Public Function CellPoint(ByVal l As AdvancedList, ByVal index As Integer, ByVal cell As String) As Point
        ' A selected row is measured with its selected template when it has one (index >= 0),
        ' otherwise with its normal template. For a data row, y is the header height minus
        ' ScrollPos plus the heights of all earlier rows: a 20 px header, scroll 0 and earlier
        ' rows of 30 and 50 give y = 100.
        Dim tpl As Func(Of Row, RowTemplate) = Function(r) l.Templates(If(r Is l.SelectedRow AndAlso r.SelectedTemplateIndex >= 0, r.SelectedTemplateIndex, r.TemplateIndex))
        Dim head As Integer = If(l.ShowHeader, tpl(l.HeaderRow).Height, 0)
        Dim row As Row = If(index = -1, l.HeaderRow, If(index = -2, l.FooterRow, l.DataRows(index)))
        Dim y As Integer = If(index = -1, 0, If(index = -2, l.ClientSize.Height - tpl(row).Height, head - l.ScrollPos + Enumerable.Range(0, Math.Max(index, 0)).Sum(Function(i) tpl(l.DataRows(i)).Height)))
        Dim t As RowTemplate = tpl(row)
        If cell Is Nothing Then Return New Point(3, y + 3)
        Dim b As Rectangle = t(cell).Bounds
        ' A negative cell width stretches to the client width minus 20, and a negative height to
        ' the template's bottom. With X 10, width -1 and a client width of 300, w = 270 and the
        ' centre x = 145.
        Dim w As Integer = If(b.Width < 0, l.ClientSize.Width - 20 - b.X, b.Width), h As Integer = If(b.Height < 0, t.Height - b.Y, b.Height)
        Return New Point(b.X + w \ 2, y + b.Y + h \ 2)
    End Function

    ' A tap (mouse down and up) on that cell.
    Public Sub Tap(ByVal l As AdvancedList, ByVal index As Integer, Optional ByVal cell As String = Nothing)
        ' For a data row, the list is first scrolled so the row's top sits at the top of the area
        ' between header and footer, unless the whole row is already inside that area.
        If index >= 0 Then
            Dim h As Func(Of Integer, Integer) = Function(i) l.Templates(If(l.DataRows(i) Is l.SelectedRow, l.DataRows(i).SelectedTemplateIndex, l.DataRows(i).TemplateIndex)).Height
            Dim top As Integer = Enumerable.Range(0, index).Sum(h)
            Dim area As Integer = l.ClientSize.Height - If(l.ShowHeader, l.Templates(l.HeaderRow.TemplateIndex).Height, 0) - If(l.ShowFooter, l.Templates(l.FooterRow.TemplateIndex).Height, 0)
            If top < l.ScrollPos OrElse top + h(index) > l.ScrollPos + area Then l.ScrollPos = top
        End If
        Dim p As Point = CellPoint(l, index, cell)
        Raise(l, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, p.X, p.Y, 0))
        Raise(l, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, p.X, p.Y, 0))
        Pump()
    End Sub

    Public Function RowOf(ByVal symbol As String) As Integer
        ' Returns -1 when no row has that symbol.
        Return M.advlistMain.DataRows.ToList().FindIndex(Function(r) CStr(r("Symbol")) = symbol)
    End Function

    ' Selects a share's row in the main list (it opens to show its buttons), then taps one of them.
    Public Sub RowButton(ByVal symbol As String, ByVal button As String)
        Dim i As Integer = RowOf(symbol)
        ' The row is tapped only when it is not already selected. The button is then located after
        ' selection, so its point is computed with the selected row's template.
        If M.advlistMain.SelectedRow Is Nothing OrElse M.advlistMain.SelectedRow.Index <> i Then Tap(M.advlistMain, i)
        Assert.Equal(i, M.advlistMain.ActiveRowIndex)
        Tap(M.advlistMain, i, button)
    End Sub

    ' More, then that entry (0 Details ... 9 Move down) of frmToDoSelector.
    Public Sub More(ByVal symbol As String, ByVal entry As Integer)
        RowButton(symbol, "MoreButton")
        Dim s As frmToDoSelector = Open(Of frmToDoSelector)()
        Tap(s.advlistPopUp, entry)
    End Sub

    ' The real control of a DetailView item.
    Public Function Ctl(ByVal item As Resco.Controls.DetailView.Item) As Control
        ' Reads the Item's non-public "Ctl" field by reflection.
        Return CType(GetType(Resco.Controls.DetailView.Item).GetField("Ctl", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(item), Control)
    End Function

    Public Sub Fill(ByVal item As Resco.Controls.DetailView.Item, ByVal text As String)
        Ctl(item).Focus()
        Ctl(item).Text = text
        Pump(10)
    End Sub

    Public Sub Click(ByVal item As Resco.Controls.DetailView.Item)
        Dim c As Control = Ctl(item)
        ' A LinkLabel gets a mouse-up at (1, 1); any other control gets OnClick.
        If TypeOf c Is LinkLabel Then Raise(c, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, 1, 1, 0)) Else Raise(c, "OnClick", EventArgs.Empty)
        Pump(10)
    End Sub

    Public Sub Choose(ByVal item As Resco.Controls.DetailView.Item, ByVal entry As String)
        Dim c As ComboBox = CType(Ctl(item), ComboBox)
        ' An entry missing from the list gives IndexOf -1, which clears the selection.
        c.SelectedIndex = c.Items.IndexOf(entry)
        Pump(10)
    End Sub

    ' Answers the next modal dialogs in order (button texts) while the action runs.
    Public Function Answering(ByVal action As Action, ByVal ParamArray buttons() As String) As String
        ' The action runs on the UI thread and may block in modal dialogs, which the timer answers
        ' from the queue meanwhile. After waiting until every answer is used, it pumps 150 ms so
        ' the last clicks take effect, then returns the recorded texts joined with " || ".
        Dialogs.Clear()
        For Each b As String In buttons
            Answers.Enqueue(b)
        Next
        action()
        Wait(Function() Answers.Count = 0, "dialogs answered")
        Pump(150)
        Return String.Join(" || ", Dialogs)
    End Function

    Public Function Lang(ByVal key As String) As String
        Return XML_Language_GetString(key, "")
    End Function

    Public Function Shares(Optional ByVal list As String = Nothing) As List(Of Xml.XmlElement)
        Dim d As New Xml.XmlDocument
        ' Reads the list file straight from disk (the active list by default) and returns the
        ' root's child elements.
        d.Load(Path.Combine(Application_AppDataPath(), If(list, ActiveList)))
        Return d.DocumentElement.ChildNodes.OfType(Of Xml.XmlElement)().ToList()
    End Function

    Public Function Share(ByVal symbol As String, Optional ByVal list As String = Nothing) As Xml.XmlElement
        ' Returns Nothing when no share has that symbol.
        Return Shares(list).FirstOrDefault(Function(s) s.GetAttribute("Symbol") = symbol)
    End Function

    ' Writes values into shares of the active list ("SYM:Attr=Value") and reloads it.
    Public Sub SetShares(ByVal ParamArray values() As String)
        For Each v As String In values
            ' Split stops after the first two ":" or "=" characters, so "ABC:Price=1=2" gives
            ' "ABC", "Price" and "1=2". The list is then reloaded so the main form shows the new
            ' values.
            Dim p() As String = v.Split({":"c, "="c}, 3)
            XML_Edit_Share(p(0), p(1), p(2))
        Next
        M.Application_LoadDB()
        Pump()
    End Sub

    Public Sub EditData(ByVal file As String, ByVal find As String, ByVal replace As String)
        Dim p As String = Path.Combine(ServerFixture.DataDir, file)
        ' A plain text replacement in the server's data file; Reset copies the original back for
        ' the next test.
        IO.File.WriteAllText(p, IO.File.ReadAllText(p).Replace(find, replace))
    End Sub

    Public Function Num(ByVal s As String) As Decimal
        ' Invariant culture parses "1.5" the same way whatever the machine's locale.
        Return Decimal.Parse(s, Globalization.CultureInfo.InvariantCulture)
    End Function
End Module
