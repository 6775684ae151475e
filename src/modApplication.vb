' Drives the application's startup, reload, suspend and shutdown around the main form, and keeps
' file paths, option values and localized labels in module-level fields that other code reads.
' Application_Load runs a fixed sequence: it makes sure the options file exists, reads settings
' into paths and form layout, migrates an old single database when no list files exist, applies
' language strings, shows the form, seeds an example list if the folder is still empty, and sets
' the title. Settings come from XML_Options_Get and texts from XML_Language_GetString, so the
' options and language paths must be filled before labels are applied. Charts are downloaded over
' HTTP into a temporary PNG and then shown in a full-screen picture form, and Write2Log appends
' timestamped lines to a log file that each startup check deletes.
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Xml
Imports Resco.Controls.MessageBox
Imports System.Globalization

Module modApplication


    ''' <summary>
    ''' Windows CE power manager call from coredll; Application_Close passes PPN_UNATTENDEDMODE with
    ''' data 0 on every path, before it decides whether to exit.
    ''' </summary>
    Public Declare Function PowerPolicyNotify Lib "coredll.dll" Alias "PowerPolicyNotify" (ByVal dwMessage As Integer, ByVal dwData As Integer) As Boolean
    Public Const PPN_UNATTENDEDMODE As Integer = 3
    ''' <summary>
    ''' Bit-flag values in the form SetSystemPowerState takes for its state and option arguments.
    ''' </summary>
    Public Const POWER_STATE_ON As Integer = &H10000      'on
    Public Const POWER_STATE_OFF As Integer = &H20000
    Public Const POWER_STATE_SUSPEND As Integer = &H200000 'suspend state
    Public Const POWER_FORCE As Integer = &H1000          'force suspend state/ ignore timeouts
    ''' <summary>
    ''' ShowWindow command that Application_Close uses to minimize the main form instead of exiting.
    ''' </summary>
    Private Const SW_MINIMIZE = 6

    ''' <summary>
    ''' Two declarations of the same export: one takes unsigned flags and returns Object, the other
    ''' marshals the state name as a wide string and takes Integer flags; the argument types at the
    ''' call site decide which one binds.
    ''' </summary>
    Public Declare Function SetSystemPowerState Lib "coredll.dll" Alias "SetSystemPowerState" (ByRef pwsSystemState As String, ByVal StateFlags As UInteger, ByVal Options As UInteger) As Object
    Public Declare Function SetSystemPowerState Lib "coredll.dll" Alias "SetSystemPowerState" (<MarshalAs(UnmanagedType.LPWStr)> ByRef psState As String, ByVal StateFlags As Integer, ByVal Options As Integer) As Integer
    Private Declare Function ShowWindow Lib "coredll.dll" (ByVal hWnd As IntPtr, ByVal nCmdShow As Integer) As Integer

    Public var_Static_BETA As String = ""

    ''' <summary>
    ''' The full paths are Nothing until Application_LoadProgramSettings builds them; the options
    ''' and language files sit under the installation path, while the portfolio, watchlist and list
    ''' files sit under the app data path.
    ''' </summary>
    Public var_Application_Fullpath_Options As String
    Public var_Application_Filename_Options As String = "options.xml"
    Public var_Application_Fullpath_Portfolio As String
    Public var_Application_Filename_Portfolio As String = "EasyPortfolio.xml"
    Public var_Application_Fullpath_Watchlist As String
    Public var_Application_Filename_Watchlist As String = "EasyWatchlist.xml"
    ''' <summary>
    ''' Always app data path plus the ActiveList file name; Application_SetActiveList and
    ''' Application_LoadProgramSettings build it the same way.
    ''' </summary>
    Public var_Application_Fullpath_ActiveList As String
    Public var_Application_Fullpath_LanguageFile As String

    Public var_ShareCount As Integer = 0
    Public var_PassSymbol As String = ""
    Public var_PassChartRange As String = ""

    Public Notification_Array As New ArrayList
    Public var_InvertColors As Boolean = False

    ''' <summary>
    ''' The alarm, last-trade, details, buy/sell, charts and more labels are filled by
    ''' Application_LoadLanguage, so they only hold localized text after that runs.
    ''' </summary>
    Public string_AlarmHighLabel As String = ""
    Public string_AlarmLowLabel As String = ""
    Public string_AlarmGainHighLabel As String = ""
    Public string_AlarmGainLowLabel As String = ""
    Public string_Quantity As String
    Public string_Price As String
    Public string_Gain As String
    Public string_PreviousClose As String
    Public string_DaysRange As String
    Public string_Volume As String
    Public string_Details As String
    Public string_LastTrade As String = ""
    Public string_BuySell As String
    Public string_Charts As String
    Public string_More As String

    Public GeneralError As String = ""
    Public threadisRunning As Boolean = False
    ''' <summary>
    ''' File name of the current list, for example "Example.xml"; read from the ActiveList option
    ''' and written back by Application_SetActiveList.
    ''' </summary>
    Public ActiveList As String = ""
    ''' <summary>
    ''' Created once, when the module is first used, so any formatting that uses this provider gets
    ''' de-CH separators whatever the device culture is.
    ''' </summary>
    Public provider As NumberFormatInfo = CultureInfo.CreateSpecificCulture("de-CH").NumberFormat
    Public convert_to_comma As Boolean = False
    Public Show_Notifications As Boolean = True

    ''' <summary>
    ''' Shared refresh timer; startup and Application_Suspend(True) switch it off, and resuming
    ''' hands it to frmMain.Set_Timer.
    ''' </summary>
    Public timerRefresh As New Timer
    Public internetdata As String()()

    ''' <summary>
    ''' The order matters: the options file must exist before settings are read, CheckDB must
    ''' migrate before CreateUserDB so an old database becomes EasyShares.xml instead of the example
    ''' list, and language texts must be set before the form is shown.
    ''' </summary>
    Sub Application_Load()

        'Timer zurücksetzen
        timerRefresh.Enabled = False
        ' The timer is switched off first so no refresh tick runs while settings, lists and labels
        ' are still being set up.
        timerRefresh.Interval = 100000000

        'Options File erstellen
        Call Application_CreateOptionFile()

        'Properties auslesen
        Call Application_LoadProgramSettings()

        ' Alte DB migrieren
        Call Application_CheckDB()

        'Sprache anpassen()
        Call Application_LoadLanguage()

        ' Anzeigen
        frmMain.Show()
        ' Lets the form paint before the list check and title setup run.
        Application.DoEvents()

        ' User DB einrichten
        Call Application_CreateUserDB()

        'Hauptwindow initialisieren
        Call Application_Prepare_frmMain()

    End Sub

    ''' <summary>
    ''' Re-reads settings and language texts without recreating the options file or checking the
    ''' database, then reloads the list through frmMain.Application_LoadDB with a fixed argument.
    ''' </summary>
    Sub Application_Reload()

        'Properties auslesen
        Call Application_LoadProgramSettings()

        'Sprache anpassen()
        Call Application_LoadLanguage()

        Call Application_Prepare_frmMain()

        frmMain.Application_LoadDB(999999999)

    End Sub

    ''' <summary>
    ''' True stops the refresh timer; False leaves the decision to frmMain.Set_Timer.
    ''' </summary>
    Sub Application_Suspend(ByVal TrueOrFalse As Boolean)

        If TrueOrFalse Then

            timerRefresh.Enabled = False

        Else

            ' Set_Timer switches the timer on for a timed interval and leaves it off for manual.
            Call frmMain.Set_Timer()

        End If

    End Sub


    ''' <summary>
    ''' With UpdateInterval "manual" the application exits at once. Any other value except "Error"
    ''' counts as automatic refresh, and the user is asked: choice 0 minimizes the form so it keeps
    ''' running, choice 1 exits, and no choice leaves everything as it is.
    ''' </summary>
    Sub Application_Close()

        PowerPolicyNotify(PPN_UNATTENDEDMODE, 0)

        ' Declared as Object, so the comparisons below are late-bound string comparisons against
        ' the stored option text.
        Dim UpdateInterval As Object = XML_Options_Get("UpdateInterval")

        If UpdateInterval <> "manual" And UpdateInterval <> "Error" Then

            Dim selected As Integer? = MessageBoxEx.ShowList(XML_Language_GetString("AutoRefresh_Active", ""), True, XML_Language_GetString("Cancel", ""), XML_Language_GetString("Yes", ""), XML_Language_GetString("No", ""))
            ' ShowList returns a nullable index; without a value neither branch runs and the
            ' application stays open.
            If selected.HasValue Then

                Select Case selected
                    Case 0 'Yes
                        ' Minimizing rather than exiting keeps the form and its timer alive in the
                        ' background.
                        ShowWindow(frmMain.Handle, SW_MINIMIZE)
                    Case 1 'No
                        System.Windows.Forms.Application.Exit()
                End Select
            End If

        Else

            System.Windows.Forms.Application.Exit()

        End If

    End Sub

    Private Sub Application_Prepare_frmMain()

        frmMain.Text = Application_Name()

    End Sub

    ''' <summary>
    ''' Needs the options file in place, because every value here comes from XML_Options_Get. With
    ''' the default Language "english.lang" the language path becomes installation path &amp;
    ''' "\languages\english.lang".
    ''' </summary>
    Sub Application_LoadProgramSettings()

        var_Application_Fullpath_Options = Application_InstallationPath() & "\" & var_Application_Filename_Options
        var_Application_Fullpath_Portfolio = Application_AppDataPath() & "\" & var_Application_Filename_Portfolio
        var_Application_Fullpath_Watchlist = Application_AppDataPath() & "\" & var_Application_Filename_Watchlist
        var_Application_Fullpath_LanguageFile = Application_InstallationPath() & "\languages\" & XML_Options_Get("Language")

        ActiveList = XML_Options_Get("ActiveList")

        'Fullscreen true/false
        Dim Var_Fullscreen As String = XML_Options_Get("Fullscreen")

        ' The match is case-sensitive. Any other value, including the case where the key is absent
        ' because the generated options file has no Fullscreen element, takes the full-screen
        ' layout and writes "True" back so later starts find a valid value.
        Select Case Var_Fullscreen
            Case "True"
                frmMain.WindowState = FormWindowState.Maximized
                frmMain.FormBorderStyle = Windows.Forms.FormBorderStyle.None
            Case "False"
                frmMain.WindowState = FormWindowState.Normal
                frmMain.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
            Case Else
                frmMain.WindowState = FormWindowState.Maximized
                frmMain.FormBorderStyle = Windows.Forms.FormBorderStyle.None
                XML_Options_Set("Fullscreen", "True")
        End Select

        ' Built after ActiveList is read, in the same format that Application_SetActiveList uses.
        var_Application_Fullpath_ActiveList = Application_AppDataPath() & "\" & ActiveList

        Dim ShowGain As String = XML_Options_Get("ShowGain")
        ' Only the exact text "True" selects footer template 15; any other value, including a
        ' missing key, selects template 3.
        If ShowGain = "True" Then
            frmMain.advlistMain.FooterRow.TemplateIndex = 15
        Else
            frmMain.advlistMain.FooterRow.TemplateIndex = 3
        End If

        frmToDoSelector.advlistPopUp.Visible = False

    End Sub

    ''' <summary>
    ''' Writes the file only when it is absent, so existing user settings are never overwritten. The
    ''' root EasyShares holds an Options element with five entries; a Nothing encoding makes
    ''' XmlTextWriter write UTF-8.
    ''' </summary>
    Sub Application_CreateOptionFile()

        Dim OptionsFileExist As Boolean = File.Exists(Application_InstallationPath() & "\" & var_Application_Filename_Options)

        If OptionsFileExist = False Then
            Try
                Dim xmlOptionsfile As XmlTextWriter = New XmlTextWriter(Application_InstallationPath() & "\" & var_Application_Filename_Options, Nothing)
                xmlOptionsfile.WriteStartDocument()
                xmlOptionsfile.WriteStartElement("EasyShares")
                xmlOptionsfile.WriteStartElement("Options")
                xmlOptionsfile.WriteStartElement("AutoUpdate")
                xmlOptionsfile.WriteString("False")
                xmlOptionsfile.WriteEndElement()
                xmlOptionsfile.WriteStartElement("LastUpdate")
                xmlOptionsfile.WriteString("Nie")
                xmlOptionsfile.WriteEndElement()
                xmlOptionsfile.WriteStartElement("Language")
                xmlOptionsfile.WriteString("english.lang")
                xmlOptionsfile.WriteEndElement()
                xmlOptionsfile.WriteStartElement("PortfolioIndicator")
                xmlOptionsfile.WriteString("False")
                xmlOptionsfile.WriteEndElement()
                xmlOptionsfile.WriteStartElement("ActiveList")
                xmlOptionsfile.WriteString("Watchlist")
                xmlOptionsfile.WriteEndElement()
                ' The first end closes Options and the second closes EasyShares.
                xmlOptionsfile.WriteEndElement()
                xmlOptionsfile.WriteEndElement()
                xmlOptionsfile.WriteEndDocument()

                xmlOptionsfile.Flush()
                xmlOptionsfile.Close()

            Catch ex As Exception
                ' The error is only shown to the user, and startup carries on with the remaining
                ' steps.
                Resco.Controls.MessageBox.MessageBoxEx.Show(ex.Message)
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Copies every Share element of the old easyshare.xml in My Documents into a new list called
    ''' EasyShares. Quantity or Price values of "Unused" or "0" become empty strings: Quantity "0"
    ''' with Price "12.5" is added with an empty quantity and price "12.5".
    ''' </summary>
    Sub Application_MigrateUserDB()

        Dim varList As String = "EasyShares"

        ' XML_List_Create gets the bare name; XML_Add_Share and Application_SetActiveList get it
        ' with ".xml" added.
        XML_List_Create(varList)
        varList = varList & ".xml"

        Dim doc As New XmlDocument
        doc.Load(Application_MyDocumentsPath() & "\easyshare.xml")
        Dim p As XmlNode = doc.DocumentElement

        ' p is reused as the loop variable, but the ChildNodes collection is evaluated once from
        ' the document element before the first pass, so only direct children of the root are
        ' visited.
        For Each p In p.ChildNodes
            If p.Name = "Share" Then
                ' These are reset for each Share, so a missing child element gives an empty string
                ' instead of the previous share's value.
                Dim xmlSymbol As String = ""
                Dim xmlCustomName As String = ""
                Dim xmlSymbolQuantity As String = ""
                Dim xmlSymbolPrice As String = ""

                For Each SymbolNode As XmlNode In p.ChildNodes
                    Select Case SymbolNode.Name
                        Case "Symbol"
                            xmlSymbol = SymbolNode.InnerText
                        Case "CustomName"
                            xmlCustomName = SymbolNode.InnerText
                        Case "Quantity"
                            If SymbolNode.InnerText <> "Unused" And SymbolNode.InnerText <> "0" Then
                                xmlSymbolQuantity = SymbolNode.InnerText
                            End If
                        Case "Price"
                            If SymbolNode.InnerText <> "Unused" And SymbolNode.InnerText <> "0" Then
                                xmlSymbolPrice = SymbolNode.InnerText
                            End If
                    End Select
                Next
                ' Runs once per Share element, even when it has no Symbol child; in that case the
                ' symbol passed is empty.
                XML_Add_Share(xmlSymbol, xmlCustomName, xmlSymbolQuantity, xmlSymbolPrice, "", varList, "")
            End If
        Next

        ' Saves the old document back to its own path; the loop above changes none of its nodes.
        doc.Save(Application_MyDocumentsPath() & "\easyshare.xml")

        MessageBoxEx.Show(XML_Language_GetString("DB_Migrated", ""))

        Dim ButtonSelected As DialogResult
        ' Yes deletes the old file; No and Cancel keep it. A kept file is not migrated again while
        ' the app data folder holds any .xml list, because CheckDB requires zero lists.
        ButtonSelected = MessageBoxEx.Show(XML_Language_GetString("DB_DeleteOld", ""), MessageBoxButtons.YesNoCancel)
        Select Case ButtonSelected

            Case DialogResult.Yes
                File.Delete(Application_MyDocumentsPath() & "\easyshare.xml")
            Case DialogResult.No
            Case DialogResult.Cancel

        End Select

        Application_SetActiveList("EasyShares.xml")

    End Sub

    ''' <summary>
    ''' Counts the .xml lists in the app data folder and deletes log.txt on every start. Migration
    ''' only runs when there are no lists and the old easyshare.xml exists in My Documents.
    ''' </summary>
    Sub Application_CheckDB()

        Dim di As New IO.DirectoryInfo(Application_AppDataPath())
        Dim aryFi As IO.FileInfo() = di.GetFiles("*.xml")
        Dim fi As IO.FileInfo
        Dim ListAnzahl As Int32 = 0

        ' The count always ends up equal to aryFi.Length.
        For Each fi In aryFi
            ListAnzahl = ListAnzahl + 1
        Next

        ' Because the log is deleted here, log.txt only holds Write2Log lines from the current
        ' session.
        Dim logFileExist As Boolean = File.Exists(Application_AppDataPath() & "\log.txt")
        If logFileExist = True Then
            File.Delete(Application_AppDataPath() & "\log.txt")
        End If

        Dim DBexist As Boolean = File.Exists(Application_MyDocumentsPath() & "\easyshare.xml")
        If ListAnzahl = 0 And DBexist = True Then
            Application_MigrateUserDB()
        End If

    End Sub

    ''' <summary>
    ''' Runs after CheckDB. If migration produced no list and the folder still has no .xml file, it
    ''' seeds Example.xml with three symbols that have no quantity or price and makes that list
    ''' active.
    ''' </summary>
    Sub Application_CreateUserDB()

        Dim di As New IO.DirectoryInfo(Application_AppDataPath())
        Dim aryFi As IO.FileInfo() = di.GetFiles("*.xml")
        Dim fi As IO.FileInfo
        Dim ListAnzahl As Int32 = 0

        For Each fi In aryFi
            ListAnzahl = ListAnzahl + 1
        Next

        If ListAnzahl = 0 Then
            ' Datenbankordner
            XML_List_Create("Example")
            XML_Add_Share("^SSMI", "Swiss Market Index", "", "", "", "Example.xml", "CHF")
            XML_Add_Share("YHOO", "Yahoo", "", "", "", "Example.xml", "USD")
            XML_Add_Share("MSFT", "Microsoft Corp", "", "", "", "Example.xml", "USD")
            Application_SetActiveList("Example.xml")
        End If

    End Sub

    ''' <summary>
    ''' Every text comes from XML_Language_GetString with an empty second argument. The
    ''' Refresh_Interval entry must hold at least eight parts separated by ";", one for each
    ''' interval menu from 10 seconds to manual; with fewer parts the array indexing below throws.
    ''' </summary>
    Sub Application_LoadLanguage()

        frmMain.ContextExit.Text = XML_Language_GetString("Exit", "")
        frmMain.ContextInfo.Text = XML_Language_GetString("Info", "")
        frmMain.ContextOptions.Text = XML_Language_GetString("Options", "")
        frmMain.ContextUpdate.Text = XML_Language_GetString("Update", "")
        frmMain.ContextLists.Text = XML_Language_GetString("List_Manage", "")
        frmMain.ContextListCreate.Text = XML_Language_GetString("List_Create", "")
        frmMain.ContextListDelete.Text = XML_Language_GetString("List_Delete", "")
        frmMain.ContextAutoUpdate.Text = XML_Language_GetString("Refresh_Auto", "")
        frmMain.ContextBuySell.Text = XML_Language_GetString("Add", "")
        frmMain.ContextNotifications.Text = XML_Language_GetString("Notification", "")

        frmMain.itemListCreate.Text = XML_Language_GetString("List_Create", "")
        frmMain.itemListDelete.Text = XML_Language_GetString("List_Delete", "")

        frmMain.dviewMain.Items("itemLastTrade").Label = XML_Language_GetString("LastTrade", "")
        frmMain.dviewMain.Items("itemChange").Label = XML_Language_GetString("Share_Change", "")
        frmMain.dviewMain.Items("itemPrevClose").Label = XML_Language_GetString("Share_PreviousClose", "")
        frmMain.dviewMain.Items("itemOpen").Label = XML_Language_GetString("Share_Open", "")
        frmMain.dviewMain.Items("itemBrief").Label = XML_Language_GetString("Share_Ask", "")
        frmMain.dviewMain.Items("itemGeld").Label = XML_Language_GetString("Share_Bid", "")
        frmMain.dviewMain.Items("itemDaysRange").Label = XML_Language_GetString("Share_DaysRange", "")
        frmMain.dviewMain.Items("itemYearRange").Label = XML_Language_GetString("Share_52wkRange", "")
        frmMain.dviewMain.Items("itemVolume").Label = XML_Language_GetString("Share_Volume", "")
        frmMain.dviewMain.Items("item1yTarget").Label = XML_Language_GetString("Share_TargetPrice", "")

        frmMain.dviewMain.Items("itemClosedView").Text = XML_Language_GetString("Close", "")
        frmMain.dviewMain.Items("itemUpdatedView").Text = XML_Language_GetString("Refresh", "")

        Dim IntervallTimeLanguage As String = XML_Language_GetString("Refresh_Interval", "")
        Dim IntervallTimes() As String = IntervallTimeLanguage.Split(";")

        frmMain.Context10sec.Text = IntervallTimes(0)
        frmMain.Context30sec.Text = IntervallTimes(1)
        frmMain.Context1min.Text = IntervallTimes(2)
        frmMain.Context5min.Text = IntervallTimes(3)
        frmMain.Context30min.Text = IntervallTimes(4)
        frmMain.Context1hour.Text = IntervallTimes(5)
        frmMain.Context2hours.Text = IntervallTimes(6)
        frmMain.ContextManual.Text = IntervallTimes(7)

        ' These fields are set before the template loops below, which copy them into the button
        ' cells.
        string_Details = XML_Language_GetString("Details", "")
        string_BuySell = XML_Language_GetString("Share_Buy", "") & "/" & XML_Language_GetString("Share_Sell", "")
        string_Charts = XML_Language_GetString("Charts", "")
        string_More = XML_Language_GetString("More", "")

        string_AlarmHighLabel = XML_Language_GetString("Share_Alarm_High", "")
        string_AlarmLowLabel = XML_Language_GetString("Share_Alarm_Low", "")
        string_AlarmGainHighLabel = XML_Language_GetString("Share_Alarm_Gain_High", "")
        string_AlarmGainLowLabel = XML_Language_GetString("Share_Alarm_Gain_Low", "")
        string_LastTrade = XML_Language_GetString("LastTrade", "")

        'Notification
        CType(frmMain.advListNotification.Templates(0)("Alarms"), Resco.Controls.AdvancedList.TextCell).FormatString = XML_Language_GetString("Notification", "")

        'Detail Template
        CType(frmMain.advlistMain.Templates(5)("DetailsButton"), Resco.Controls.AdvancedList.ButtonCell).Text = string_Details
        ' Templates 5 through 10 each carry DetailsButton, BuyButton, ChartsButton and MoreButton
        ' cells; template 5 is set on the line above. Adding a template with these cells needs one
        ' line in each of the four groups.
        CType(frmMain.advlistMain.Templates(6)("DetailsButton"), Resco.Controls.AdvancedList.ButtonCell).Text = string_Details
        CType(frmMain.advlistMain.Templates(7)("DetailsButton"), Resco.Controls.AdvancedList.ButtonCell).Text = string_Details
        CType(frmMain.advlistMain.Templates(8)("DetailsButton"), Resco.Controls.AdvancedList.ButtonCell).Text = string_Details
        CType(frmMain.advlistMain.Templates(9)("DetailsButton"), Resco.Controls.AdvancedList.ButtonCell).Text = string_Details
        CType(frmMain.advlistMain.Templates(10)("DetailsButton"), Resco.Controls.AdvancedList.ButtonCell).Text = string_Details

        'Buy Template
        CType(frmMain.advlistMain.Templates(5)("BuyButton"), Resco.Controls.AdvancedList.ButtonCell).Text = string_BuySell
        CType(frmMain.advlistMain.Templates(6)("BuyButton"), Resco.Controls.AdvancedList.ButtonCell).Text = string_BuySell
        CType(frmMain.advlistMain.Templates(7)("BuyButton"), Resco.Controls.AdvancedList.ButtonCell).Text = string_BuySell
        CType(frmMain.advlistMain.Templates(8)("BuyButton"), Resco.Controls.AdvancedList.ButtonCell).Text = string_BuySell
        CType(frmMain.advlistMain.Templates(9)("BuyButton"), Resco.Controls.AdvancedList.ButtonCell).Text = string_BuySell
        CType(frmMain.advlistMain.Templates(10)("BuyButton"), Resco.Controls.AdvancedList.ButtonCell).Text = string_BuySell

        'Chart Template
        CType(frmMain.advlistMain.Templates(5)("ChartsButton"), Resco.Controls.AdvancedList.ButtonCell).Text = string_Charts
        CType(frmMain.advlistMain.Templates(6)("ChartsButton"), Resco.Controls.AdvancedList.ButtonCell).Text = string_Charts
        CType(frmMain.advlistMain.Templates(7)("ChartsButton"), Resco.Controls.AdvancedList.ButtonCell).Text = string_Charts
        CType(frmMain.advlistMain.Templates(8)("ChartsButton"), Resco.Controls.AdvancedList.ButtonCell).Text = string_Charts
        CType(frmMain.advlistMain.Templates(9)("ChartsButton"), Resco.Controls.AdvancedList.ButtonCell).Text = string_Charts
        CType(frmMain.advlistMain.Templates(10)("ChartsButton"), Resco.Controls.AdvancedList.ButtonCell).Text = string_Charts

        'More
        CType(frmMain.advlistMain.Templates(5)("MoreButton"), Resco.Controls.AdvancedList.ButtonCell).Text = string_More
        CType(frmMain.advlistMain.Templates(6)("MoreButton"), Resco.Controls.AdvancedList.ButtonCell).Text = string_More
        CType(frmMain.advlistMain.Templates(7)("MoreButton"), Resco.Controls.AdvancedList.ButtonCell).Text = string_More
        CType(frmMain.advlistMain.Templates(8)("MoreButton"), Resco.Controls.AdvancedList.ButtonCell).Text = string_More
        CType(frmMain.advlistMain.Templates(9)("MoreButton"), Resco.Controls.AdvancedList.ButtonCell).Text = string_More
        CType(frmMain.advlistMain.Templates(10)("MoreButton"), Resco.Controls.AdvancedList.ButtonCell).Text = string_More

    End Sub

    ''' <summary>
    ''' Keeps three things in step: the full path, the stored option and the ActiveList field.
    ''' Listname includes the extension, for example "Example.xml".
    ''' </summary>
    Sub Application_SetActiveList(ByVal Listname As String)

        var_Application_Fullpath_ActiveList = Application_AppDataPath() & "\" & Listname
        XML_Options_Set("ActiveList", Listname)
        ActiveList = Listname

    End Sub

    ''' <summary>
    ''' Picks a primary and an alternate chart address for the range and tries the primary first.
    ''' When its ContentLength is under 1000 bytes it tries the alternate, and when that is also too
    ''' small it reports the chart as unavailable. Otherwise the body is streamed into temp.png in
    ''' the installation folder and the picture form is opened.
    ''' </summary>
    Sub Application_ChartDownload(ByVal ChartRange As String, ByVal Symbol As String)

        ' Declared with upper bound 256, so it has 257 bytes; the reads below fill at most 256 of
        ' them.
        Dim inTempByteArray(256) As Byte
        Dim MyURL As String = ""
        Dim MyProxyURL As String = ""

        Dim aFile As FileStream
        Dim numbytesread As Integer
        Dim TotalBytes As Int32
        Dim tempFile As String = Application_InstallationPath() & "\temp.png"

        ' The file is created or truncated before any request is made, so an earlier temp.png is
        ' gone even if the download fails.
        aFile = New FileStream(tempFile, IO.FileMode.Create, IO.FileAccess.ReadWrite)

        Try

            ' Charts herunterladen
            Select Case ChartRange
                ' An unknown range leaves MyURL empty, so WebRequest.Create throws and the Catch
                ' shows the message.
                Case "1day"
                    MyURL = "http://ichart.finance.yahoo.com/b?s=" & LCase(Symbol)
                    MyProxyURL = "http://de.ichart.yahoo.com/b?s=" & LCase(Symbol)
                Case "5days"
                    MyURL = "http://ichart.finance.yahoo.com/w?s=" & LCase(Symbol)
                    MyProxyURL = "http://de.ichart.yahoo.com/w?s=" & LCase(Symbol)
                Case "3months"
                    MyURL = "http://chart.finance.yahoo.com/c/3m/" & String_Left(Symbol, 1) & "/" & LCase(Symbol)
                    MyProxyURL = "http://ichart.europ.yahoo.com/c/3m/" & String_Left(Symbol, 1) & "/" & LCase(Symbol)
                Case "6months"
                    MyURL = "http://chart.finance.yahoo.com/c/6m/" & String_Left(Symbol, 1) & "/" & LCase(Symbol)
                    MyProxyURL = "http://ichart.europ.yahoo.com/c/6m/" & String_Left(Symbol, 1) & "/" & LCase(Symbol)
                Case "1year"
                    MyURL = "http://chart.finance.yahoo.com/c/1y/" & String_Left(Symbol, 1) & "/" & LCase(Symbol)
                    MyProxyURL = "http://ichart.europ.yahoo.com/c/1y/" & String_Left(Symbol, 1) & "/" & LCase(Symbol)
                Case "2years"
                    MyURL = "http://chart.finance.yahoo.com/c/2y/" & String_Left(Symbol, 1) & "/" & LCase(Symbol)
                    MyProxyURL = "http://ichart.europ.yahoo.com/c/2y/" & String_Left(Symbol, 1) & "/" & LCase(Symbol)
                Case "5years"
                    MyURL = "http://chart.finance.yahoo.com/c/5y/" & String_Left(Symbol, 1) & "/" & LCase(Symbol)
                    MyProxyURL = "http://ichart.europ.yahoo.com/c/5y/" & String_Left(Symbol, 1) & "/" & LCase(Symbol)
            End Select

            ' Direkten Kontakt probieren
            Dim wRequest As System.Net.WebRequest = System.Net.WebRequest.Create(MyURL)
            ' The first request's default proxy is reused for the alternate request.
            Dim myProxy2 As System.Net.WebProxy = wRequest.Proxy
            wRequest.Proxy = myProxy2
            Dim webresponse As System.Net.WebResponse = wRequest.GetResponse
            Dim l As Long = webresponse.ContentLength

            ' Probieren kleiner 1kb
            If l < 1000 Then
                Dim wRequestAlt As System.Net.WebRequest = System.Net.WebRequest.Create(MyProxyURL)
                wRequestAlt.Proxy = myProxy2
                Dim WebResponseAlt As System.Net.WebResponse = wRequestAlt.GetResponse
                l = WebResponseAlt.ContentLength

                ' Wenn schon wieder kleiner 1kb dann aufgeben
                If l < 1000 Then
                    WebResponseAlt.Close()
                    webresponse.Close()
                    Resco.Controls.MessageBox.MessageBoxEx.Show(XML_Language_GetString("Charts_NotAvailable", ""))
                    aFile.Close()
                    Exit Sub
                Else
                    Application.DoEvents()
                    Dim inStreamAlt As System.IO.Stream
                    inStreamAlt = WebResponseAlt.GetResponseStream()
                    ' Reads 256-byte chunks until Read returns 0; the last pass writes zero bytes,
                    ' which changes nothing.
                    Do
                        numbytesread = inStreamAlt.Read(inTempByteArray, 0, 256)
                        aFile.Write(inTempByteArray, 0, numbytesread)
                        TotalBytes = TotalBytes + numbytesread
                    Loop Until numbytesread = 0
                    inStreamAlt.Close()
                    WebResponseAlt.Close()
                    aFile.Close()
                End If
            Else
                Dim inStream As System.IO.Stream
                inStream = webresponse.GetResponseStream
                Do
                    numbytesread = inStream.Read(inTempByteArray, 0, 256)
                    aFile.Write(inTempByteArray, 0, numbytesread)
                    TotalBytes = TotalBytes + numbytesread
                Loop Until numbytesread = 0
                inStream.Close()
                aFile.Close()
            End If
            webresponse.Close()
            ' The cursor is reset both here and in the Catch, so every path that reaches these
            ' blocks ends with the default cursor.
            Cursor.Current = Cursors.Default
            Application.DoEvents()

            ' Both download branches close aFile before this point, so the complete PNG is on disk
            ' when the form opens.
            Dim formPicture As New frmFullScreenPicture
            formPicture.Show()
            Application.DoEvents()

        Catch ex As Exception
            ' Any failure in the request, the streams or the picture form ends here: the file is
            ' closed and the message is shown.
            aFile.Close()
            Cursor.Current = Cursors.Default

            Resco.Controls.MessageBox.MessageBoxEx.Show(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Append mode creates log.txt when it is missing. The file is opened and closed on each call,
    ''' and each line starts with Now formatted in the current culture.
    ''' </summary>
    Public Sub Write2Log(ByVal msg As String)
        Dim fs As New FileStream(Application_AppDataPath() & "\log.txt", FileMode.Append)
        Dim w As New StreamWriter(fs)

        w.WriteLine(Now & ": " & msg) ' Write our data
        w.Flush()                            ' Push it through
        w.Close()                            ' Close off when done
        fs.Close()

    End Sub

End Module
