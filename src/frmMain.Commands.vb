' Drives the main share-list form's commands: a refresh timer set from the stored UpdateInterval
' option, reloading the active list's XML into advlistMain and dviewMain, header and footer text,
' alarm balloons and the notification list, and menu items that store options or open other forms.
' At startup timerStart_Tick loads the list, may run AutoUpdate, then arms the refresh timer
' through Set_Timer. After a load, entries in Notification_Array enable timerNotification. Its
' tick raises a balloon, and closing the balloon fills advListNotification from that same array.
' Shared form state such as threadisRunning, var_InvertColors and the Total fields links these
' methods.
Imports System.Math
Imports System.Runtime.InteropServices
Imports System.IO
Imports Resco.Controls.AdvancedList
Imports Microsoft.WindowsCE.Forms
Imports Resco.Controls.DetailView
Imports System.Threading


Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "Timer Sub"
    ''' <summary>
    ''' Reads the stored interval and applies it. A timed value sets the interval in milliseconds,
    ''' attaches one Tick handler, enables the timer and checks only the matching menu item.
    ''' </summary>
    Public Sub Set_Timer()
        ' Each timed case attaches the Tick handler again, so the one from the last call goes first.
        RemoveHandler timerRefresh.Tick, AddressOf timerRefresh_Tick
        Select Case XML_Options_Get("UpdateInterval")
            Case "10sec"
                ' A nonzero value asks the OS for unattended mode, so timed refreshes can keep
                ' running while the display is off. The manual case passes 0 to give that request
                ' up.
                PowerPolicyNotify(PPN_UNATTENDEDMODE, -1)
                timerRefresh.Interval = 10000
                AddHandler timerRefresh.Tick, AddressOf timerRefresh_Tick
                timerRefresh.Enabled = True

                Context10sec.Checked = True
                Context30sec.Checked = False
                Context1min.Checked = False
                Context5min.Checked = False
                Context10min.Checked = False
                Context30min.Checked = False
                Context1hour.Checked = False
                Context2hours.Checked = False
                ContextManual.Checked = False
            Case "30sec"
                PowerPolicyNotify(PPN_UNATTENDEDMODE, -1)
                timerRefresh.Interval = 30000
                AddHandler timerRefresh.Tick, AddressOf timerRefresh_Tick
                timerRefresh.Enabled = True

                Context10sec.Checked = False
                Context30sec.Checked = True
                Context1min.Checked = False
                Context5min.Checked = False
                Context10min.Checked = False
                Context30min.Checked = False
                Context1hour.Checked = False
                Context2hours.Checked = False
                ContextManual.Checked = False
            Case "1min"
                PowerPolicyNotify(PPN_UNATTENDEDMODE, -1)
                timerRefresh.Interval = 60000
                AddHandler timerRefresh.Tick, AddressOf timerRefresh_Tick
                timerRefresh.Enabled = True

                Context1min.Checked = True
                Context10sec.Checked = False
                Context30sec.Checked = False
                Context5min.Checked = False
                Context10min.Checked = False
                Context30min.Checked = False
                Context1hour.Checked = False
                Context2hours.Checked = False
                ContextManual.Checked = False
            Case "5min"
                PowerPolicyNotify(PPN_UNATTENDEDMODE, -1)
                ' 5 minutes × 60 × 1000 = 300000 ms. The other cases follow the same arithmetic,
                ' e.g. 2 hours = 7200000.
                timerRefresh.Interval = 300000
                AddHandler timerRefresh.Tick, AddressOf timerRefresh_Tick
                timerRefresh.Enabled = True

                Context5min.Checked = True
                Context10sec.Checked = False
                Context30sec.Checked = False
                Context1min.Checked = False
                Context10min.Checked = False
                Context30min.Checked = False
                Context1hour.Checked = False
                Context2hours.Checked = False
                ContextManual.Checked = False
            Case "10min"
                PowerPolicyNotify(PPN_UNATTENDEDMODE, -1)
                timerRefresh.Interval = 600000
                AddHandler timerRefresh.Tick, AddressOf timerRefresh_Tick
                timerRefresh.Enabled = True

                Context10min.Checked = True
                Context5min.Checked = False
                Context10sec.Checked = False
                Context30sec.Checked = False
                Context1min.Checked = False
                Context30min.Checked = False
                Context1hour.Checked = False
                Context2hours.Checked = False
                ContextManual.Checked = False
            Case "30min"
                PowerPolicyNotify(PPN_UNATTENDEDMODE, -1)
                timerRefresh.Interval = 1800000
                AddHandler timerRefresh.Tick, AddressOf timerRefresh_Tick
                timerRefresh.Enabled = True

                Context30min.Checked = True
                Context10sec.Checked = False
                Context30sec.Checked = False
                Context1min.Checked = False
                Context5min.Checked = False
                Context10min.Checked = False
                Context1hour.Checked = False
                Context2hours.Checked = False
                ContextManual.Checked = False
            Case "1hour"
                PowerPolicyNotify(PPN_UNATTENDEDMODE, -1)
                timerRefresh.Interval = 3600000
                AddHandler timerRefresh.Tick, AddressOf timerRefresh_Tick
                timerRefresh.Enabled = True

                Context1hour.Checked = True
                Context10sec.Checked = False
                Context30sec.Checked = False
                Context1min.Checked = False
                Context5min.Checked = False
                Context10min.Checked = False
                Context30min.Checked = False
                Context2hours.Checked = False
                ContextManual.Checked = False
            Case "2hours"
                PowerPolicyNotify(PPN_UNATTENDEDMODE, -1)
                timerRefresh.Interval = 7200000
                AddHandler timerRefresh.Tick, AddressOf timerRefresh_Tick
                timerRefresh.Enabled = True

                Context2hours.Checked = True
                Context10sec.Checked = False
                Context30sec.Checked = False
                Context1min.Checked = False
                Context5min.Checked = False
                Context10min.Checked = False
                Context30min.Checked = False
                Context1hour.Checked = False
                ContextManual.Checked = False
            Case "manual"
                ' Manual mode stops the timer and attaches no handler, so the RemoveHandler at the
                ' top leaves none attached.
                PowerPolicyNotify(PPN_UNATTENDEDMODE, 0)
                timerRefresh.Enabled = False

                ContextManual.Checked = True
                Context10sec.Checked = False
                Context30sec.Checked = False
                Context1min.Checked = False
                Context5min.Checked = False
                Context10min.Checked = False
                Context30min.Checked = False
                Context1hour.Checked = False
                Context2hours.Checked = False
            ' Any other stored value, including an empty one, disables the timer and checks
            ' Manual. It does not uncheck the other items and does not change the power mode.
            Case Else
                timerRefresh.Enabled = False
                ContextManual.Checked = True
        End Select
    End Sub
#End Region

#Region "Load Database"
    ''' <summary>
    ''' 999999999 acts as a "no index given" marker. Without an argument the previously selected row
    ''' is restored after reload; with one, that row becomes active.
    ''' </summary>
    Public Sub Application_LoadDB(Optional ByVal ActiveIndex As Integer = 999999999)

        Dim int_ScrollPos As Integer, int_ActiveIndex As Integer

        Try
            ' A missing list file sends the user to the list selector instead of loading. An
            ' exception from the existence check is swallowed and the load goes on.
            If File.Exists(Application_AppDataPath() & "\" & ActiveList) = False Then
                Application_Lists_Show()
                Exit Sub
            End If
        Catch ex As Exception

        End Try

        int_ActiveIndex = -1
        int_ScrollPos = 0

        labListEmpty.Visible = False
        Notification_Array.Clear()

        Try
            ' With no selected row this throws and int_ActiveIndex keeps -1. An explicit -1 also
            ' moves the active row to 0.
            int_ActiveIndex = advlistMain.SelectedRow.Index
            If int_ActiveIndex = -1 Then
                advlistMain.ActiveRowIndex = 0
            End If

        Catch ex As Exception

        End Try
        Try
            int_ScrollPos = advlistMain.ScrollPos
        Catch ex As Exception

        End Try


        Try
            ' Must be read before binding because dviewMain_ItemValidating picks the change
            ' colours from var_InvertColors.
            If XML_Options_Get("Invert_Colors") = "True" Then
                var_InvertColors = True
            Else
                var_InvertColors = False
            End If
        Catch ex As Exception

        End Try


        ' "oldvalue" in the last two cells keeps the gain footer as it was while the loading text
        ' shows. DoEvents repaints before the blocking XML read.
        SetFooterText(XML_Language_GetString("DB_Loading", ""), "", "oldvalue", "oldvalue")
        SetHeaderText(ActiveList)
        Application.DoEvents()

        ' Redraw is suspended and both controls are detached so stale rows are not drawn while the
        ' table is replaced. Each path below calls ResumeRedraw again.
        advlistMain.SuspendRedraw()
        advlistMain.DataSource = Nothing
        dviewMain.DataSource = Nothing

        TotalGain = Nothing
        gain_percentage = Nothing

        Try
            string_Quantity = XML_Language_GetString("Share_Quantity", "")
            string_Price = XML_Language_GetString("Share_Price_Breakeven", "")
            string_Gain = XML_Language_GetString("Gain", "")
            string_DaysRange = XML_Language_GetString("Share_DaysRange", "")
            string_PreviousClose = XML_Language_GetString("Share_PreviousClose", "")
            string_Volume = XML_Language_GetString("Share_Volume", "")

            ' These totals are reset to zero (Nothing) on every load because they are read again
            ' once the list is bound, for the footer gain.
            var_ShareCount = 0
            TotalActualValue = Nothing
            TotalBuyingPrice = Nothing
            TotalGain = Nothing
            convert_to_comma = False

            Dim tmp_DataSet As New DataSet("Shares")
            ' A missing or malformed file throws here and falls to the outer Catch, which shows
            ' the empty-list message. Both controls get the same DataTable, so the detail view
            ' shows rows of the list itself.
            tmp_DataSet.ReadXml(var_Application_Fullpath_ActiveList)

            advlistMain.DataSource = tmp_DataSet.Tables(0)
            dviewMain.DataSource = tmp_DataSet.Tables(0)


            ' E.g. Application_LoadDB(3) activates row 3, while a plain call reuses
            ' int_ActiveIndex captured before the reload.
            If ActiveIndex <> 999999999 Then
                advlistMain.ActiveRowIndex = ActiveIndex
            Else
                advlistMain.ActiveRowIndex = int_ActiveIndex
            End If
            advlistMain.ResumeRedraw()

            ' Comparing with Nothing compares with 0, so the scroll position is restored only when
            ' it was nonzero.
            If int_ScrollPos <> Nothing Then advlistMain.ScrollPos = int_ScrollPos
            ' Lifts the suspension that the Add Share and Options commands leave in place when
            ' they open their forms.
            Application_Suspend(False)
            Cursor.Current = Cursors.Default
            Application.DoEvents()

            ' While the background refresh thread runs, the update button stays disabled so no
            ' second refresh starts.
            If threadisRunning = True Then
                UpdateButton("Disable")
            Else
                UpdateButton("Enable")
            End If

            Dim gain_percentage As Decimal
            gain_percentage = Nothing

            Try
                ' Gain as a percentage of the buying price. E.g. bought 2000 and now worth 2300
                ' gives 100/2000×2300 − 100 = 15.00. A failing division leaves the value at 0.
                gain_percentage = Round(((100 / TotalBuyingPrice) * TotalActualValue) - 100, 2)
            Catch ex As Exception

            End Try


            ' The stored key is "LastUpdate_" plus the list name with dots removed, e.g.
            ' "Tech.xml" gives "LastUpdate_Techxml". The gain cell reads like "300 (15.00%)".
            SetFooterText(XML_Language_GetString("LastRefresh", ""), XML_Options_Get("LastUpdate_" & Replace(ActiveList, ".", "")), XML_Language_GetString("Gain_Total", ""), TotalGain & " (" & Format(gain_percentage, "0.00") & "%)")
            Dim Notifications As Integer = Notification_Array.Count

            ' Alarms are not shown straight away. timerNotification's tick raises the balloon once
            ' the form has settled after loading.
            If Notifications > 0 Then
                timerNotification.Enabled = True
            End If

        Catch

            ' Any failure after the redraw was suspended lands here, so redraw and cursor are
            ' restored before the empty-list message is shown.
            advlistMain.ResumeRedraw()
            Cursor.Current = Cursors.Default
            labListEmpty.Text = XML_Language_GetString("List_Empty", "")
            labListEmpty.Visible = True
            SetFooterText(XML_Language_GetString("List_Empty", ""), "", XML_Language_GetString("Gain_Total", ""), "")

        End Try

    End Sub
#End Region

#Region "Notifications"
    ''' <summary>
    ''' Skipped while a refresh thread runs. Each call builds a new Notification in the notify field
    ''' so that notifyChanged can hide and dispose that same instance.
    ''' </summary>
    Public Sub ShowAlarmNotification()

        If threadisRunning = False Then

            notify = New Notification

            notify.Caption = XML_Language_GetString("Notification", "") & " | " & Application_Name()
            notify.Text = XML_Language_GetString("Notification_Text", "")


            notify.Icon = My.Resources.EasyShares

            AddHandler notify.BalloonChanged, AddressOf notifyChanged

            ' Cleared while the balloon is up; the list's Exit button sets it back to True.
            Show_Notifications = False

            Dim NothingState As String = Nothing
            ' A null device name with POWER_STATE_ON and POWER_FORCE switches the device fully on
            ' so the balloon is visible.
            SetSystemPowerState(NothingState, POWER_STATE_ON, POWER_FORCE)
            notify.Visible = True


        End If

    End Sub

    'Notification Event
    Protected Sub notifyChanged(ByVal sender As Object, ByVal e As BalloonChangedEventArgs)

        ' Runs when the balloon is dismissed. It shows the notification list, brings the form
        ' forward, then detaches the handler and disposes the balloon so the next alarm starts
        ' with a fresh one.
        If e.Visible = False Then

            notify.Visible = False

            Load_Notifications()
            advListNotification.Visible = True
            Me.BringToFront()

            RemoveHandler notify.BalloonChanged, AddressOf notifyChanged
            notify.Dispose()

        End If
    End Sub

#End Region

#Region "Header and Footer"
    ''' <summary>
    ''' "oldvalue" in any argument leaves that cell unchanged. The last-refresh text goes to both
    ''' templates 4 and 11 and to the detail view, so every view shows the same value. Templates 15
    ''' holds the gain cells.
    ''' </summary>
    Public Sub SetFooterText(ByVal Cell1 As String, ByVal Cell2 As String, ByVal Cell3 As String, ByVal Cell4 As String)
        If Cell1 <> "oldvalue" Then
            DirectCast(advlistMain.Templates(4).Item("LastRefreshLabel"), TextCell).FormatString = Cell1
            DirectCast(advlistMain.Templates(11).Item("LastRefreshLabel"), TextCell).FormatString = Cell1
            dviewMain.Items("itemLastUpdate").Label = Cell1
        End If
        If Cell2 <> "oldvalue" Then
            DirectCast(advlistMain.Templates(4).Item("LastRefreshValue"), TextCell).FormatString = Cell2
            DirectCast(advlistMain.Templates(11).Item("LastRefreshValue"), TextCell).FormatString = Cell2
            dviewMain.Items("itemLastUpdate").Text = Cell2
        End If
        If Cell3 <> "oldvalue" Then
            DirectCast(advlistMain.Templates(15).Item("FooterGainLabel"), TextCell).FormatString = Cell3
        End If
        If Cell4 <> "oldvalue" Then
            DirectCast(advlistMain.Templates(15).Item("FooterGainValue"), TextCell).FormatString = Cell4
        End If
    End Sub
    ''' <summary>
    ''' Writes the list name into the header cell of template 4. "oldvalue" leaves it unchanged.
    ''' </summary>
    Public Sub SetHeaderText(ByVal Cell1 As String)
        If Cell1 <> "oldvalue" Then
            DirectCast(advlistMain.Templates(4).Item("Listname"), TextCell).FormatString = Cell1
        End If
    End Sub
#End Region


#Region "Update Share"
    ''' <summary>
    ''' Double-tapping the detail view closes it and returns to the list.
    ''' </summary>
    Private Sub dviewMain_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dviewMain.DoubleClick
        dviewMain.Visible = False
    End Sub

    ''' <summary>
    ''' Runs for each detail item as its text is set. It colours the change field and normalises
    ''' numeric fields so that they display in the device's number format.
    ''' </summary>
    Private Sub dviewMain_ItemValidating(ByVal sender As Object, ByVal e As ValidatingEventArgs) Handles dviewMain.ItemValidating
        Select Case e.item.Name
            Case "itemChange"
                ' Normally a rise is green and a fall salmon; with inverted colours the two swap.
                ' Zero or text that does not parse as a decimal gets no background.
                If var_InvertColors = False Then
                    Try
                        Dim changeValue As Decimal = Convert.ToDecimal(e.NewText)
                        If changeValue > 0 Then
                            e.item.TextBackColor = Color.PaleGreen
                        ElseIf changeValue < 0 Then
                            e.item.TextBackColor = Color.LightSalmon
                        ElseIf changeValue = 0 Then
                            e.item.TextBackColor = Color.Transparent
                        End If
                    Catch ex As Exception
                        e.item.TextBackColor = Color.Transparent
                    End Try
                Else
                    Try
                        Dim changeValue As Decimal = Convert.ToDecimal(e.NewText)
                        If changeValue > 0 Then
                            e.item.TextBackColor = Color.LightSalmon
                        ElseIf changeValue < 0 Then
                            e.item.TextBackColor = Color.PaleGreen
                        ElseIf changeValue = 0 Then
                            e.item.TextBackColor = Color.Transparent
                        End If
                    Catch ex As Exception
                        e.item.TextBackColor = Color.Transparent
                    End Try
                End If
            Case "itemLastTrade"
                Try
                    ' Parses with provider, and assigning the Decimal back to the text converts it
                    ' using the current culture. E.g. "12.50" may show as "12,50" on a
                    ' comma-decimal device. Text that does not parse stays as it is.
                    e.NewText = Convert.ToDecimal(e.NewText, provider)
                Catch ex As Exception
                End Try
            Case "itemPrevClose"
                Try
                    e.NewText = Convert.ToDecimal(e.NewText, provider)
                Catch ex As Exception
                End Try
            Case "itemOpen"
                Try
                    e.NewText = Convert.ToDecimal(e.NewText, provider)
                Catch ex As Exception
                End Try
            Case "itemBrief"
                Try
                    e.NewText = Convert.ToDecimal(e.NewText, provider)
                Catch ex As Exception
                End Try
            Case "itemGeld"
                Try
                    e.NewText = Convert.ToDecimal(e.NewText, provider)
                Catch ex As Exception
                End Try
            Case "itemDaysRange"
                Try
                    ' Ranges are text and can't be parsed as one number. If the last trade already
                    ' shows comma decimals, dots are swapped to match, e.g. "10.5 - 12.3" becomes
                    ' "10,5 - 12,3".
                    If itemLastTrade.Text.Contains(",") Then
                        e.NewText = Replace(e.NewText, ".", ",")
                    End If
                Catch ex As Exception
                End Try
            Case "itemYearRange"
                Try
                    If itemLastTrade.Text.Contains(",") Then
                        e.NewText = Replace(e.NewText, ".", ",")
                    End If
                Catch ex As Exception
                End Try
            Case "item1yTarget"
                Try
                    e.NewText = Convert.ToDecimal(e.NewText, provider)
                Catch ex As Exception
                End Try
        End Select
    End Sub
#End Region

#Region "List Name"
    Private Sub tboxList_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The soft input panel is shown only while the list-name box has focus.
        inputpanelMain.Enabled = True
    End Sub
    Private Sub tboxList_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        inputpanelMain.Enabled = False
    End Sub
#End Region

#Region "Refresh Button"
    'True = Turn Refresh On = Disable
    'False = Turn Refresh Off = Enable
    Public Sub SetRefreshButton(ByVal TrueOrFalse As Boolean)
        ' Swaps the idle and active refresh buttons in both templates 3 and 15, so each template
        ' shows exactly one of the two.
        If TrueOrFalse = True Then
            DirectCast(advlistMain.Templates(3).Item("RefreshButton"), ButtonCell).Visible = False
            DirectCast(advlistMain.Templates(3).Item("RefreshButtonActive"), ButtonCell).Visible = True
            DirectCast(advlistMain.Templates(15).Item("RefreshButton"), ButtonCell).Visible = False
            DirectCast(advlistMain.Templates(15).Item("RefreshButtonActive"), ButtonCell).Visible = True
        Else
            DirectCast(advlistMain.Templates(3).Item("RefreshButton"), ButtonCell).Visible = True
            DirectCast(advlistMain.Templates(3).Item("RefreshButtonActive"), ButtonCell).Visible = False
            DirectCast(advlistMain.Templates(15).Item("RefreshButton"), ButtonCell).Visible = True
            DirectCast(advlistMain.Templates(15).Item("RefreshButtonActive"), ButtonCell).Visible = False
        End If
    End Sub
#End Region


#Region "Open Windows"
#Region "Menu Commands"
    Private Sub ContextBuySell_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ContextBuySell.Click
        Application_Add_Share()
    End Sub
    Private Sub ContextOptions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ContextOptions.Click
        Application_Options_Show()
    End Sub

    ''' <summary>
    ''' Each interval item stores its choice first, because Set_Timer reads the option back and also
    ''' updates the menu checkmarks.
    ''' </summary>
    Private Sub Context10sec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Context10sec.Click
        XML_Options_Set("UpdateInterval", "10sec")
        Set_Timer()
    End Sub
    Private Sub Context30sec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Context30sec.Click
        XML_Options_Set("UpdateInterval", "30sec")
        Set_Timer()

    End Sub
    Private Sub Context1min_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Context1min.Click
        XML_Options_Set("UpdateInterval", "1min")
        Set_Timer()

    End Sub
    Private Sub Context5min_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Context5min.Click
        XML_Options_Set("UpdateInterval", "5min")
        Set_Timer()

    End Sub
    Private Sub Context10min_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Context10min.Click
        XML_Options_Set("UpdateInterval", "10min")
        Set_Timer()
    End Sub
    Private Sub Context30min_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Context30min.Click
        XML_Options_Set("UpdateInterval", "30min")
        Set_Timer()

    End Sub
    Private Sub Context1hour_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Context1hour.Click
        XML_Options_Set("UpdateInterval", "1hour")
        Set_Timer()

    End Sub
    Private Sub Context2hours_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Context2hours.Click
        XML_Options_Set("UpdateInterval", "2hours")
        Set_Timer()

    End Sub
    Private Sub ContextManual_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ContextManual.Click
        XML_Options_Set("UpdateInterval", "manual")
        Set_Timer()
    End Sub

    Private Sub ContextListCreate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ContextListCreate.Click
        ' Show returns at once, so the suspension here lasts only as long as the form's creation.
        ' Add Share and Options, by contrast, stay suspended until a later
        ' Application_Suspend(False).
        Application_Suspend(True)

        Dim formListCreate As New frmListCreate
        formListCreate.Show()

        Application_Suspend(False)
    End Sub

    Private Sub ContextUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ContextUpdate.Click

        Dim formUpdate As New frmUpdate
        formUpdate.Show()

    End Sub
    Private Sub ContextInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ContextInfo.Click

        Dim formAbout As New frmAbout
        formAbout.Show()

    End Sub

    Private Sub ContextExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ContextExit.Click
        Application_Close()
    End Sub
#End Region

    Private Sub Application_Add_Share()
        Dim formAddShare As New frmAddShare
        Application_Suspend(True)
        formAddShare.Show()

    End Sub
    Private Sub Application_Options_Show()
        Application_Suspend(True)

        Dim formOptions As New frmOptions
        formOptions.Show()

    End Sub
    ''' <summary>
    ''' Also the fallback when Application_LoadDB finds no file for the active list.
    ''' </summary>
    Private Sub Application_Lists_Show()
        Application_Suspend(True)
        DimListSelector()
    End Sub

    Private Sub Application_ToDo_Show()
        Application_Suspend(True)
        DimToDoSelector()
    End Sub

    Private Sub Application_ListCharts_Show()
        Application_Suspend(True)
        DimListChartsSelector()
    End Sub
#End Region


#Region "Add Shares"

    ''' <summary>
    ''' Each of these selectors opens a modeless form and returns immediately.
    ''' </summary>
    Public Sub DimListSelector()

        Dim formSelector As New frmShareListSelector
        formSelector.Show()

    End Sub
    Public Sub DimToDoSelector()

        Dim formSelector As New frmToDoSelector
        formSelector.Show()

    End Sub
    Public Sub DimListChartsSelector()

        Dim formSelector As New frmChartsSelector
        formSelector.Show()

    End Sub
#End Region

    Private Sub itemClosedView_Clicked(ByVal sender As Object, ByVal e As Resco.Controls.DetailView.ItemEventArgs) Handles itemClosedView.Clicked
        dviewMain.Visible = False
    End Sub

    Private Sub itemUpdatedView_Clicked(ByVal sender As Object, ByVal e As Resco.Controls.DetailView.ItemEventArgs) Handles itemUpdatedView.Clicked
        ' Starts a data update from the detail view's update item.
        Start_Update()
    End Sub

    ''' <summary>
    ''' Does the same as notifyChanged but for the designer balloon notifyMain, which is disposed
    ''' after its first dismissal.
    ''' </summary>
    Private Sub notifyMain_BalloonChanged(ByVal sender As System.Object, ByVal e As Microsoft.WindowsCE.Forms.BalloonChangedEventArgs) Handles notifyMain.BalloonChanged
        If e.Visible = False Then

            Load_Notifications()
            advListNotification.Visible = True

            notifyMain.Dispose()

        End If
    End Sub

#Region "List Menu"
    Private Sub ContextListDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ContextListDelete.Click
        Application_Suspend(True)
        Dim formDelete As New frmListDelete
        formDelete.Show()
        Application_Suspend(False)
    End Sub

    Private Sub ContextNotifications_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ContextNotifications.Click
        ' Rebuilds the list from Notification_Array each time, so it shows the alarms from the
        ' last load.
        Load_Notifications()

        advListNotification.Visible = True
    End Sub
#End Region

    Private Sub timerStart_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timerStart.Tick
        ' Disabled first so the startup work runs only once.
        timerStart.Enabled = False
        Cursor.Current = Cursors.Default

        Application_LoadDB()
        If XML_Options_Get("AutoUpdate").Equals("True") Then
            AutoUpdate()
        End If
        ' Set_Timer removes a handler before adding one, so this attach and the one in Set_Timer
        ' leave one handler in timed modes and none in manual mode.
        AddHandler timerRefresh.Tick, AddressOf timerRefresh_Tick
        Set_Timer()

    End Sub

    Private Sub timerNotification_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timerNotification.Tick
        ' One-shot: Application_LoadDB enables it again when a later load finds notifications.
        timerNotification.Enabled = False
        ShowAlarmNotification()
    End Sub

#Region "Notification List"
    Private Sub Load_Notifications()

        ' Cleared first, so row i of the list lines up with element i of Notification_Array as the
        ' rows are appended.
        advListNotification.DataRows.Clear()

        For i As Integer = 0 To Notification_Array.Count - 1
            Try
                Dim tmpDataRow As Row = Notification_Array(i)

                advListNotification.DataRows.Add(tmpDataRow)

                ' Template 1 is used for both the normal and selected state, so selecting a
                ' notification does not change its layout. An element that fails to add is
                ' skipped.
                advListNotification.DataRows(i).TemplateIndex = 1
                advListNotification.DataRows(i).SelectedTemplateIndex = 1
                Application.DoEvents()

            Catch ex As Exception

            End Try
        Next
    End Sub

    Private Sub advListNotification_ButtonClick(ByVal sender As Object, ByVal e As Resco.Controls.AdvancedList.CellEventArgs) Handles advListNotification.ButtonClick
        Select Case e.Cell.Name
            Case "buttonDisable"
                ' Turns off the alarm for the share identified by the row's second string field,
                ' then removes the row from the visible list.
                XML_Edit_Share(e.DataRow.StringData(1).ToString, "AlarmActive", "False")
                e.DataRow.Delete()
            Case "buttonExit"
                advListNotification.Visible = False
                Show_Notifications = True
        End Select
    End Sub

    Private Sub advListNotification_CustomizeCell(ByVal sender As Object, ByVal e As Resco.Controls.AdvancedList.CustomizeCellEventArgs) Handles advListNotification.CustomizeCell
        If e.Cell.Name = "itemLastTrade" OrElse e.Cell.Name = "itemThreshold" Then
            ' Shows prices with two decimals, e.g. 12.5 becomes "12.50". If Format fails, e.Data
            ' stays as it was.
            Try : e.Data = Format(e.Data, "0.00")
            Catch ex As Exception
            End Try
        End If
    End Sub
#End Region

End Class
