' Runs the main form's refresh cycle and routes the list's buttons to their actions. Start_Update
' is the shared entry point for the refresh menu, the list's RefreshButton and AutoUpdate. When
' threadisRunning is False, it switches templates 3 and 15 to their active refresh button, stops
' timerRefresh and shows a refreshing footer. It then starts a background thread that runs
' WebUpdateClass.Run with this form. Closes started by the user are cancelled and handed to
' Application_Close.
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    Private Sub menuMainRefresh_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Start_Update()
    End Sub

    Sub UpdateButton(ByVal EnableOrDisable As String)
        ' Only the exact string "Disable" passes True to SetRefreshButton; "Enable" or any other
        ' text passes False.
        SetRefreshButton(EnableOrDisable = "Disable")
    End Sub

    Sub Start_Update()
        ' This clear runs before the guard, so a call made while an update is running still
        ' empties Notification_Array.
        Notification_Array.Clear()
        ' The flag is set before the thread starts, so a repeated click cannot start a second
        ' updater.
        If threadisRunning = False Then
            CType(advlistMain.Templates(3)("RefreshButton"), Resco.Controls.AdvancedList.ButtonCell).Visible = False
            CType(advlistMain.Templates(3)("RefreshButtonActive"), Resco.Controls.AdvancedList.ButtonCell).Visible = True
            CType(advlistMain.Templates(15)("RefreshButton"), Resco.Controls.AdvancedList.ButtonCell).Visible = False
            CType(advlistMain.Templates(15)("RefreshButtonActive"), Resco.Controls.AdvancedList.ButtonCell).Visible = True
            threadisRunning = True
            ' Stopping timerRefresh here keeps it from ticking while the update runs.
            timerRefresh.Enabled = False
            UpdateButton("Disable")
            SetFooterText(CStr(XML_Language_GetString("Refreshing", "")), "", CStr(XML_Language_GetString("Gain_Total", "")), "oldvalue")
            Application.DoEvents()    'Let the GUI update
            Dim WebUpdate As New WebUpdateClass(Me)
            Dim thdUpdater As New System.Threading.Thread(AddressOf WebUpdate.Run)
            ' A background thread does not keep the process alive once the application exits.
            thdUpdater.IsBackground = True
            thdUpdater.Start()
        End If
    End Sub

    ''' <summary>
    ''' Closing the window asks as the Exit button does; the close that Application.Exit makes
    ''' passes.
    ''' </summary>
    Private Sub frmMain_Closing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        If e.CloseReason = CloseReason.ApplicationExitCall Then Exit Sub
        e.Cancel = True
        Application_Close()
    End Sub

    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Cursor.Current = Cursors.WaitCursor
        Application_Load()
        Application.DoEvents()
        timerStart.Enabled = True
    End Sub

    Private Sub AutoUpdate()
        Start_Update()
    End Sub

    Private Sub advlistMain_ButtonClick(ByVal sender As System.Object, ByVal e As Resco.Controls.AdvancedList.CellEventArgs) Handles advlistMain.ButtonClick
        Select Case e.Cell.Name
            Case "DetailsButton"
                dviewMain.Visible = True
            Case "BuyButton"
                Application_Suspend(True)
                Dim formBuying As New frmAddBuying()
                formBuying.PassedList = ActiveList
                formBuying.PassedSymbol = advlistMain.SelectedRow("Symbol").ToString
                formBuying.Show()
            Case "ChartsButton"
                Application_ListCharts_Show()
            Case "MoreButton"
                Application_ToDo_Show()
            Case "RefreshButton"
                Start_Update()
            Case "AddButton"
                Application_Add_Share()
            Case "OptionsButton"
                ' The context menu opens at the fixed point (120, 120) relative to the list.
                ContextMenuMain.Show(advlistMain, New Point(120, 120))
            Case "ExitButton"
                Application_Close()
            Case "ListsButton"
                Application_Lists_Show()
        End Select
    End Sub

    Private Sub advlistMain_CellClick(ByVal sender As System.Object, ByVal e As Resco.Controls.AdvancedList.CellEventArgs) Handles advlistMain.CellClick
        DimToDoSelector()
    End Sub

End Class
