Imports System.Drawing
Imports Resco.Controls.AdvancedList
Imports System.ComponentModel


Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.ImageListMain = New System.Windows.Forms.ImageList
        Me.ImageListFooter = New System.Windows.Forms.ImageList
        Me.ImageListNotifications = New System.Windows.Forms.ImageList
        Me.ContextMenuMain = New System.Windows.Forms.ContextMenu
        Me.ContextBuySell = New System.Windows.Forms.MenuItem
        Me.MenuItem7 = New System.Windows.Forms.MenuItem
        Me.ContextOptions = New System.Windows.Forms.MenuItem
        Me.ContextAutoUpdate = New System.Windows.Forms.MenuItem
        Me.ContextLists = New System.Windows.Forms.MenuItem
        Me.ContextNotifications = New System.Windows.Forms.MenuItem
        Me.MenuItem10 = New System.Windows.Forms.MenuItem
        Me.ContextUpdate = New System.Windows.Forms.MenuItem
        Me.ContextInfo = New System.Windows.Forms.MenuItem
        Me.MenuItem13 = New System.Windows.Forms.MenuItem
        Me.ContextExit = New System.Windows.Forms.MenuItem
        Me.Context10sec = New System.Windows.Forms.MenuItem
        Me.Context30sec = New System.Windows.Forms.MenuItem
        Me.Context1min = New System.Windows.Forms.MenuItem
        Me.Context5min = New System.Windows.Forms.MenuItem
        Me.Context10min = New System.Windows.Forms.MenuItem
        Me.Context30min = New System.Windows.Forms.MenuItem
        Me.Context1hour = New System.Windows.Forms.MenuItem
        Me.Context2hours = New System.Windows.Forms.MenuItem
        Me.MenuItem22 = New System.Windows.Forms.MenuItem
        Me.ContextManual = New System.Windows.Forms.MenuItem
        Me.ContextListCreate = New System.Windows.Forms.MenuItem
        Me.ContextListDelete = New System.Windows.Forms.MenuItem
        Me.advlistMain = New Resco.Controls.AdvancedList.AdvancedList
        Me.TextCell1 = New Resco.Controls.AdvancedList.TextCell
        Me.TextCell2 = New Resco.Controls.AdvancedList.TextCell
        Me.TextCell3 = New Resco.Controls.AdvancedList.TextCell
        Me.TextCell4 = New Resco.Controls.AdvancedList.TextCell
        Me.RowNeutral = New Resco.Controls.AdvancedList.RowTemplate
        Me.TextCell5 = New Resco.Controls.AdvancedList.TextCell
        Me.TextCell6 = New Resco.Controls.AdvancedList.TextCell
        Me.TextCell7 = New Resco.Controls.AdvancedList.TextCell
        Me.TextCell8 = New Resco.Controls.AdvancedList.TextCell
        Me.RowPositive = New Resco.Controls.AdvancedList.RowTemplate
        Me.TextCell9 = New Resco.Controls.AdvancedList.TextCell
        Me.TextCell10 = New Resco.Controls.AdvancedList.TextCell
        Me.TextCell11 = New Resco.Controls.AdvancedList.TextCell
        Me.TextCell12 = New Resco.Controls.AdvancedList.TextCell
        Me.RowNegative = New Resco.Controls.AdvancedList.RowTemplate
        Me.SeparatorCell1 = New Resco.Controls.AdvancedList.SeparatorCell
        Me.ButtonCell1 = New Resco.Controls.AdvancedList.ButtonCell
        Me.ButtonCell2 = New Resco.Controls.AdvancedList.ButtonCell
        Me.ButtonCell3 = New Resco.Controls.AdvancedList.ButtonCell
        Me.ButtonCell4 = New Resco.Controls.AdvancedList.ButtonCell
        Me.ButtonCell5 = New Resco.Controls.AdvancedList.ButtonCell
        Me.ButtonCell6 = New Resco.Controls.AdvancedList.ButtonCell
        Me.Footer = New Resco.Controls.AdvancedList.RowTemplate
        Me.TextCell13 = New Resco.Controls.AdvancedList.TextCell
        Me.ButtonCell7 = New Resco.Controls.AdvancedList.ButtonCell
        Me.SeparatorCell2 = New Resco.Controls.AdvancedList.SeparatorCell
        Me.TextCell14 = New Resco.Controls.AdvancedList.TextCell
        Me.TextCell15 = New Resco.Controls.AdvancedList.TextCell
        Me.Header = New Resco.Controls.AdvancedList.RowTemplate
        Me.TextCell16 = New Resco.Controls.AdvancedList.TextCell
        Me.TextCell17 = New Resco.Controls.AdvancedList.TextCell
        Me.TextCell18 = New Resco.Controls.AdvancedList.TextCell
        Me.TextCell19 = New Resco.Controls.AdvancedList.TextCell
        Me.TextCell20 = New Resco.Controls.AdvancedList.TextCell
        Me.TextCell21 = New Resco.Controls.AdvancedList.TextCell
        Me.TextCell22 = New Resco.Controls.AdvancedList.TextCell
        Me.TextCell23 = New Resco.Controls.AdvancedList.TextCell
        Me.TextCell24 = New Resco.Controls.AdvancedList.TextCell
        Me.TextCell25 = New Resco.Controls.AdvancedList.TextCell
        Me.Cell1 = New Resco.Controls.AdvancedList.Cell
        Me.ButtonCell8 = New Resco.Controls.AdvancedList.ButtonCell
        Me.ButtonCell9 = New Resco.Controls.AdvancedList.ButtonCell
        Me.ButtonCell10 = New Resco.Controls.AdvancedList.ButtonCell
        Me.ButtonCell11 = New Resco.Controls.AdvancedList.ButtonCell
        Me.RowSelectedNegative = New Resco.Controls.AdvancedList.RowTemplate
        Me.TextCell26 = New Resco.Controls.AdvancedList.TextCell
        Me.TextCell27 = New Resco.Controls.AdvancedList.TextCell
        Me.TextCell28 = New Resco.Controls.AdvancedList.TextCell
        Me.TextCell29 = New Resco.Controls.AdvancedList.TextCell
        Me.TextCell30 = New Resco.Controls.AdvancedList.TextCell
        Me.TextCell31 = New Resco.Controls.AdvancedList.TextCell
        Me.TextCell32 = New Resco.Controls.AdvancedList.TextCell
        Me.TextCell33 = New Resco.Controls.AdvancedList.TextCell
        Me.TextCell34 = New Resco.Controls.AdvancedList.TextCell
        Me.TextCell35 = New Resco.Controls.AdvancedList.TextCell
        Me.Cell2 = New Resco.Controls.AdvancedList.Cell
        Me.ButtonCell12 = New Resco.Controls.AdvancedList.ButtonCell
        Me.ButtonCell13 = New Resco.Controls.AdvancedList.ButtonCell
        Me.ButtonCell14 = New Resco.Controls.AdvancedList.ButtonCell
        Me.ButtonCell15 = New Resco.Controls.AdvancedList.ButtonCell
        Me.RowSelectedPositive = New Resco.Controls.AdvancedList.RowTemplate
        Me.TextCell36 = New Resco.Controls.AdvancedList.TextCell
        Me.TextCell37 = New Resco.Controls.AdvancedList.TextCell
        Me.TextCell38 = New Resco.Controls.AdvancedList.TextCell
        Me.TextCell39 = New Resco.Controls.AdvancedList.TextCell
        Me.TextCell40 = New Resco.Controls.AdvancedList.TextCell
        Me.TextCell41 = New Resco.Controls.AdvancedList.TextCell
        Me.TextCell42 = New Resco.Controls.AdvancedList.TextCell
        Me.TextCell43 = New Resco.Controls.AdvancedList.TextCell
        Me.TextCell44 = New Resco.Controls.AdvancedList.TextCell
        Me.TextCell45 = New Resco.Controls.AdvancedList.TextCell
        Me.Cell3 = New Resco.Controls.AdvancedList.Cell
        Me.ButtonCell16 = New Resco.Controls.AdvancedList.ButtonCell
        Me.ButtonCell17 = New Resco.Controls.AdvancedList.ButtonCell
        Me.ButtonCell18 = New Resco.Controls.AdvancedList.ButtonCell
        Me.ButtonCell19 = New Resco.Controls.AdvancedList.ButtonCell
        Me.RowSelectedNeutral = New Resco.Controls.AdvancedList.RowTemplate
        Me.TextCell46 = New Resco.Controls.AdvancedList.TextCell
        Me.TextCell47 = New Resco.Controls.AdvancedList.TextCell
        Me.TextCell48 = New Resco.Controls.AdvancedList.TextCell
        Me.TextCell49 = New Resco.Controls.AdvancedList.TextCell
        Me.PreviousClose = New Resco.Controls.AdvancedList.TextCell
        Me.PreviousCloseValue = New Resco.Controls.AdvancedList.TextCell
        Me.DaysRange = New Resco.Controls.AdvancedList.TextCell
        Me.DaysRangeValue = New Resco.Controls.AdvancedList.TextCell
        Me.Volume = New Resco.Controls.AdvancedList.TextCell
        Me.VolumeValue = New Resco.Controls.AdvancedList.TextCell
        Me.Cell4 = New Resco.Controls.AdvancedList.Cell
        Me.ButtonCell20 = New Resco.Controls.AdvancedList.ButtonCell
        Me.ButtonCell21 = New Resco.Controls.AdvancedList.ButtonCell
        Me.ButtonCell22 = New Resco.Controls.AdvancedList.ButtonCell
        Me.ButtonCell23 = New Resco.Controls.AdvancedList.ButtonCell
        Me.RowSelectedNegative_withoutGain = New Resco.Controls.AdvancedList.RowTemplate
        Me.TextCell50 = New Resco.Controls.AdvancedList.TextCell
        Me.TextCell51 = New Resco.Controls.AdvancedList.TextCell
        Me.TextCell52 = New Resco.Controls.AdvancedList.TextCell
        Me.TextCell53 = New Resco.Controls.AdvancedList.TextCell
        Me.PreviousClose2 = New Resco.Controls.AdvancedList.TextCell
        Me.PreviousCloseValue2 = New Resco.Controls.AdvancedList.TextCell
        Me.DaysRange2 = New Resco.Controls.AdvancedList.TextCell
        Me.DaysRangeValue2 = New Resco.Controls.AdvancedList.TextCell
        Me.Volume2 = New Resco.Controls.AdvancedList.TextCell
        Me.VolumeValue2 = New Resco.Controls.AdvancedList.TextCell
        Me.Cell5 = New Resco.Controls.AdvancedList.Cell
        Me.ButtonCell24 = New Resco.Controls.AdvancedList.ButtonCell
        Me.ButtonCell25 = New Resco.Controls.AdvancedList.ButtonCell
        Me.ButtonCell26 = New Resco.Controls.AdvancedList.ButtonCell
        Me.ButtonCell27 = New Resco.Controls.AdvancedList.ButtonCell
        Me.RowSelectedPositive_withoutGain = New Resco.Controls.AdvancedList.RowTemplate
        Me.TextCell54 = New Resco.Controls.AdvancedList.TextCell
        Me.TextCell55 = New Resco.Controls.AdvancedList.TextCell
        Me.TextCell56 = New Resco.Controls.AdvancedList.TextCell
        Me.TextCell57 = New Resco.Controls.AdvancedList.TextCell
        Me.PreviousClose3 = New Resco.Controls.AdvancedList.TextCell
        Me.PreviousCloseValue3 = New Resco.Controls.AdvancedList.TextCell
        Me.DaysRange3 = New Resco.Controls.AdvancedList.TextCell
        Me.DaysRangeValue3 = New Resco.Controls.AdvancedList.TextCell
        Me.Volume3 = New Resco.Controls.AdvancedList.TextCell
        Me.VolumeValue3 = New Resco.Controls.AdvancedList.TextCell
        Me.Cell6 = New Resco.Controls.AdvancedList.Cell
        Me.ButtonCell28 = New Resco.Controls.AdvancedList.ButtonCell
        Me.ButtonCell29 = New Resco.Controls.AdvancedList.ButtonCell
        Me.ButtonCell30 = New Resco.Controls.AdvancedList.ButtonCell
        Me.ButtonCell31 = New Resco.Controls.AdvancedList.ButtonCell
        Me.RowSelectedNeutral_withoutGain = New Resco.Controls.AdvancedList.RowTemplate
        Me.TextCell58 = New Resco.Controls.AdvancedList.TextCell
        Me.TextCell59 = New Resco.Controls.AdvancedList.TextCell
        Me.TextCell60 = New Resco.Controls.AdvancedList.TextCell
        Me.TextCell61 = New Resco.Controls.AdvancedList.TextCell
        Me.SeparatorCell3 = New Resco.Controls.AdvancedList.SeparatorCell
        Me.FooterGain = New Resco.Controls.AdvancedList.RowTemplate
        Me.TextCell62 = New Resco.Controls.AdvancedList.TextCell
        Me.TextCell63 = New Resco.Controls.AdvancedList.TextCell
        Me.TextCell64 = New Resco.Controls.AdvancedList.TextCell
        Me.TextCell65 = New Resco.Controls.AdvancedList.TextCell
        Me.TextCell66 = New Resco.Controls.AdvancedList.TextCell
        Me.TextCell67 = New Resco.Controls.AdvancedList.TextCell
        Me.RowNegative_withGain = New Resco.Controls.AdvancedList.RowTemplate
        Me.TextCell68 = New Resco.Controls.AdvancedList.TextCell
        Me.TextCell69 = New Resco.Controls.AdvancedList.TextCell
        Me.TextCell70 = New Resco.Controls.AdvancedList.TextCell
        Me.TextCell71 = New Resco.Controls.AdvancedList.TextCell
        Me.TextCell72 = New Resco.Controls.AdvancedList.TextCell
        Me.TextCell73 = New Resco.Controls.AdvancedList.TextCell
        Me.RowPositive_withGain = New Resco.Controls.AdvancedList.RowTemplate
        Me.TextCell74 = New Resco.Controls.AdvancedList.TextCell
        Me.TextCell75 = New Resco.Controls.AdvancedList.TextCell
        Me.TextCell76 = New Resco.Controls.AdvancedList.TextCell
        Me.TextCell77 = New Resco.Controls.AdvancedList.TextCell
        Me.TextCell78 = New Resco.Controls.AdvancedList.TextCell
        Me.TextCell79 = New Resco.Controls.AdvancedList.TextCell
        Me.RowNeutral_withGain = New Resco.Controls.AdvancedList.RowTemplate
        Me.SeparatorCell4 = New Resco.Controls.AdvancedList.SeparatorCell
        Me.ButtonCell32 = New Resco.Controls.AdvancedList.ButtonCell
        Me.ButtonCell33 = New Resco.Controls.AdvancedList.ButtonCell
        Me.ButtonCell34 = New Resco.Controls.AdvancedList.ButtonCell
        Me.ButtonCell35 = New Resco.Controls.AdvancedList.ButtonCell
        Me.ButtonCell36 = New Resco.Controls.AdvancedList.ButtonCell
        Me.ButtonCell37 = New Resco.Controls.AdvancedList.ButtonCell
        Me.TextCell80 = New Resco.Controls.AdvancedList.TextCell
        Me.TextCell81 = New Resco.Controls.AdvancedList.TextCell
        Me.RowTemplate1 = New Resco.Controls.AdvancedList.RowTemplate
        Me.advListNotification = New Resco.Controls.AdvancedList.AdvancedList
        Me.Alarms = New Resco.Controls.AdvancedList.TextCell
        Me.ImageCell1 = New Resco.Controls.AdvancedList.ImageCell
        Me.RowTemplate2 = New Resco.Controls.AdvancedList.RowTemplate
        Me.TextCell82 = New Resco.Controls.AdvancedList.TextCell
        Me.itemSymbol = New Resco.Controls.AdvancedList.TextCell
        Me.itemThresholdLabel = New Resco.Controls.AdvancedList.TextCell
        Me.itemThreshold = New Resco.Controls.AdvancedList.TextCell
        Me.itemLastTradeLabel = New Resco.Controls.AdvancedList.TextCell
        Me.TextCell83 = New Resco.Controls.AdvancedList.TextCell
        Me.buttonDisable = New Resco.Controls.AdvancedList.ButtonCell
        Me.Notification = New Resco.Controls.AdvancedList.RowTemplate
        Me.buttonExit = New Resco.Controls.AdvancedList.ButtonCell
        Me.NotificationFooter = New Resco.Controls.AdvancedList.RowTemplate
        Me.dviewMain = New Resco.Controls.DetailView.DetailView
        Me.itemName = New Resco.Controls.DetailView.ItemTextBox
        Me.itemEmpty11 = New Resco.Controls.DetailView.ItemTextBox
        Me.itemLastTrade = New Resco.Controls.DetailView.ItemTextBox
        Me.itemChange = New Resco.Controls.DetailView.ItemTextBox
        Me.itemPrevClose = New Resco.Controls.DetailView.ItemTextBox
        Me.itemOpen = New Resco.Controls.DetailView.ItemTextBox
        Me.itemGeld = New Resco.Controls.DetailView.ItemTextBox
        Me.itemBrief = New Resco.Controls.DetailView.ItemTextBox
        Me.itemDaysRange = New Resco.Controls.DetailView.ItemTextBox
        Me.itemYearRange = New Resco.Controls.DetailView.ItemTextBox
        Me.itemVolume = New Resco.Controls.DetailView.ItemTextBox
        Me.item1yTarget = New Resco.Controls.DetailView.ItemTextBox
        Me.itemEmpty12 = New Resco.Controls.DetailView.ItemTextBox
        Me.itemLastUpdate = New Resco.Controls.DetailView.ItemTextBox
        Me.itemEmpty2 = New Resco.Controls.DetailView.ItemTextBox
        Me.itemClosedView = New Resco.Controls.DetailView.ItemLink
        Me.itemUpdatedView = New Resco.Controls.DetailView.ItemLink
        Me.itemEmpty1 = New Resco.Controls.DetailView.ItemTextBox
        Me.itemUpdateEmpty2 = New Resco.Controls.DetailView.ItemTextBox
        Me.itemListCreate = New Resco.Controls.DetailView.ItemTextBox
        Me.itemListDelete = New Resco.Controls.DetailView.ItemTextBox
        Me.labListEmpty = New System.Windows.Forms.Label
        Me.timerStart = New System.Windows.Forms.Timer(Me.components)
        Me.timerNotification = New System.Windows.Forms.Timer(Me.components)
        Me.inputpanelMain = New Microsoft.WindowsCE.Forms.InputPanel(Me.components)
        Me.notifyMain = New Microsoft.WindowsCE.Forms.Notification
        Me.SuspendLayout()
        'ImageListMain
        Me.ImageListMain.ImageSize = New System.Drawing.Size(32, 32)
        Me.ImageListMain.Images.Add(CType(resources.GetObject("resource"), System.Drawing.Image))
        Me.ImageListMain.Images.Add(CType(resources.GetObject("resource1"), System.Drawing.Image))
        Me.ImageListMain.Images.Add(CType(resources.GetObject("resource2"), System.Drawing.Image))
        Me.ImageListMain.Images.Add(CType(resources.GetObject("resource3"), System.Drawing.Image))
        'ImageListFooter
        Me.ImageListFooter.ImageSize = New System.Drawing.Size(32, 32)
        Me.ImageListFooter.Images.Add(CType(resources.GetObject("resource4"), System.Drawing.Image))
        Me.ImageListFooter.Images.Add(CType(resources.GetObject("resource5"), System.Drawing.Image))
        Me.ImageListFooter.Images.Add(CType(resources.GetObject("resource6"), System.Drawing.Image))
        Me.ImageListFooter.Images.Add(CType(resources.GetObject("resource7"), System.Drawing.Image))
        Me.ImageListFooter.Images.Add(CType(resources.GetObject("resource8"), System.Drawing.Image))
        Me.ImageListFooter.Images.Add(CType(resources.GetObject("resource9"), System.Drawing.Image))
        'ImageListNotifications
        Me.ImageListNotifications.ImageSize = New System.Drawing.Size(32, 32)
        Me.ImageListNotifications.Images.Add(CType(resources.GetObject("resource10"), System.Drawing.Image))
        Me.ImageListNotifications.Images.Add(CType(resources.GetObject("resource11"), System.Drawing.Image))
        Me.ImageListNotifications.Images.Add(CType(resources.GetObject("resource12"), System.Drawing.Image))
        'ContextMenuMain
        Me.ContextMenuMain.MenuItems.Add(Me.ContextBuySell)
        Me.ContextMenuMain.MenuItems.Add(Me.MenuItem7)
        Me.ContextMenuMain.MenuItems.Add(Me.ContextOptions)
        Me.ContextMenuMain.MenuItems.Add(Me.ContextAutoUpdate)
        Me.ContextMenuMain.MenuItems.Add(Me.ContextLists)
        Me.ContextMenuMain.MenuItems.Add(Me.ContextNotifications)
        Me.ContextMenuMain.MenuItems.Add(Me.MenuItem10)
        Me.ContextMenuMain.MenuItems.Add(Me.ContextUpdate)
        Me.ContextMenuMain.MenuItems.Add(Me.ContextInfo)
        Me.ContextMenuMain.MenuItems.Add(Me.MenuItem13)
        Me.ContextMenuMain.MenuItems.Add(Me.ContextExit)
        'ContextBuySell
        Me.ContextBuySell.Text = "Add"
        'MenuItem7
        Me.MenuItem7.Text = "-"
        'ContextOptions
        Me.ContextOptions.Text = "Options"
        'ContextAutoUpdate
        Me.ContextAutoUpdate.MenuItems.Add(Me.Context10sec)
        Me.ContextAutoUpdate.MenuItems.Add(Me.Context30sec)
        Me.ContextAutoUpdate.MenuItems.Add(Me.Context1min)
        Me.ContextAutoUpdate.MenuItems.Add(Me.Context5min)
        Me.ContextAutoUpdate.MenuItems.Add(Me.Context10min)
        Me.ContextAutoUpdate.MenuItems.Add(Me.Context30min)
        Me.ContextAutoUpdate.MenuItems.Add(Me.Context1hour)
        Me.ContextAutoUpdate.MenuItems.Add(Me.Context2hours)
        Me.ContextAutoUpdate.MenuItems.Add(Me.MenuItem22)
        Me.ContextAutoUpdate.MenuItems.Add(Me.ContextManual)
        Me.ContextAutoUpdate.Text = "Auto refresh"
        'Context10sec
        Me.Context10sec.Text = "10 seconds"
        'Context30sec
        Me.Context30sec.Text = "30 seconds"
        'Context1min
        Me.Context1min.Text = "1 minute"
        'Context5min
        Me.Context5min.Text = "5 minutes"
        'Context10min
        Me.Context10min.Text = "10 minutes"
        'Context30min
        Me.Context30min.Text = "30 minutes"
        'Context1hour
        Me.Context1hour.Text = "1 hour"
        'Context2hours
        Me.Context2hours.Text = "2 hours"
        'MenuItem22
        Me.MenuItem22.Text = "-"
        'ContextManual
        Me.ContextManual.Text = "Manual"
        'ContextLists
        Me.ContextLists.MenuItems.Add(Me.ContextListCreate)
        Me.ContextLists.MenuItems.Add(Me.ContextListDelete)
        Me.ContextLists.Text = "Lists"
        'ContextListCreate
        Me.ContextListCreate.Text = "Create"
        'ContextListDelete
        Me.ContextListDelete.Text = "Delete"
        'ContextNotifications
        Me.ContextNotifications.Text = "Notifications"
        'MenuItem10
        Me.MenuItem10.Text = "-"
        'ContextUpdate
        Me.ContextUpdate.Text = "Update"
        'ContextInfo
        Me.ContextInfo.Text = "Info"
        'MenuItem13
        Me.MenuItem13.Text = "-"
        'ContextExit
        Me.ContextExit.Text = "Exit"
        'advlistMain
        Me.advlistMain.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.advlistMain.ContextMenu = Me.ContextMenuMain
        Me.advlistMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.advlistMain.FooterRow = New Resco.Controls.AdvancedList.HeaderRow(3, New String() {""})
        Me.advlistMain.HeaderRow = New Resco.Controls.AdvancedList.HeaderRow(4, New String() {""})
        Me.advlistMain.Name = "advlistMain"
        Me.advlistMain.SelectedTemplateIndex = 7
        Me.advlistMain.ShowFooter = True
        Me.advlistMain.ShowHeader = True
        Me.advlistMain.TabIndex = 0
        Me.advlistMain.Templates.Add(Me.RowNeutral)
        Me.advlistMain.Templates.Add(Me.RowPositive)
        Me.advlistMain.Templates.Add(Me.RowNegative)
        Me.advlistMain.Templates.Add(Me.Footer)
        Me.advlistMain.Templates.Add(Me.Header)
        Me.advlistMain.Templates.Add(Me.RowSelectedNegative)
        Me.advlistMain.Templates.Add(Me.RowSelectedPositive)
        Me.advlistMain.Templates.Add(Me.RowSelectedNeutral)
        Me.advlistMain.Templates.Add(Me.RowSelectedNegative_withoutGain)
        Me.advlistMain.Templates.Add(Me.RowSelectedPositive_withoutGain)
        Me.advlistMain.Templates.Add(Me.RowSelectedNeutral_withoutGain)
        Me.advlistMain.Templates.Add(Me.FooterGain)
        Me.advlistMain.Templates.Add(Me.RowNegative_withGain)
        Me.advlistMain.Templates.Add(Me.RowPositive_withGain)
        Me.advlistMain.Templates.Add(Me.RowNeutral_withGain)
        Me.advlistMain.Templates.Add(Me.RowTemplate1)
        Me.advlistMain.TouchScrolling = True
        Me.advlistMain.TouchSensitivity = 12
        'RowNeutral
        Me.RowNeutral.CellTemplates.Add(Me.TextCell1)
        Me.RowNeutral.CellTemplates.Add(Me.TextCell2)
        Me.RowNeutral.CellTemplates.Add(Me.TextCell3)
        Me.RowNeutral.CellTemplates.Add(Me.TextCell4)
        Me.RowNeutral.Height = 38
        Me.RowNeutral.Name = "RowNeutral"
        'TextCell1
        Me.TextCell1.DataMember = "CustomName"
        Me.TextCell1.Bounds = New System.Drawing.Rectangle(4, 2, 130, 18)
        Me.TextCell1.Name = "CustomName"
        Me.TextCell1.TextFont = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        'TextCell2
        Me.TextCell2.Alignment = Resco.Controls.AdvancedList.Alignment.MiddleRight
        Me.TextCell2.CustomizeCell = True
        Me.TextCell2.DataMember = "LastTrade"
        Me.TextCell2.Bounds = New System.Drawing.Rectangle(134, 2, -1, 18)
        Me.TextCell2.Name = "LastTrade"
        'TextCell3
        Me.TextCell3.DataMember = "Symbol"
        Me.TextCell3.ForeColor = System.Drawing.Color.DimGray
        Me.TextCell3.Bounds = New System.Drawing.Rectangle(4, 20, 100, 16)
        Me.TextCell3.Name = "Symbol"
        'TextCell4
        Me.TextCell4.Alignment = Resco.Controls.AdvancedList.Alignment.MiddleRight
        Me.TextCell4.CustomizeCell = True
        Me.TextCell4.DataMember = "Change"
        Me.TextCell4.ForeColor = System.Drawing.Color.DimGray
        Me.TextCell4.Bounds = New System.Drawing.Rectangle(104, 20, -1, 16)
        Me.TextCell4.Name = "Change"
        'RowPositive
        Me.RowPositive.CellTemplates.Add(Me.TextCell5)
        Me.RowPositive.CellTemplates.Add(Me.TextCell6)
        Me.RowPositive.CellTemplates.Add(Me.TextCell7)
        Me.RowPositive.CellTemplates.Add(Me.TextCell8)
        Me.RowPositive.Height = 38
        Me.RowPositive.Name = "RowPositive"
        'TextCell5
        Me.TextCell5.DataMember = "CustomName"
        Me.TextCell5.Bounds = New System.Drawing.Rectangle(4, 2, 130, 18)
        Me.TextCell5.Name = "CustomName"
        Me.TextCell5.TextFont = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        'TextCell6
        Me.TextCell6.Alignment = Resco.Controls.AdvancedList.Alignment.MiddleRight
        Me.TextCell6.CustomizeCell = True
        Me.TextCell6.DataMember = "LastTrade"
        Me.TextCell6.Bounds = New System.Drawing.Rectangle(134, 2, -1, 18)
        Me.TextCell6.Name = "LastTrade"
        'TextCell7
        Me.TextCell7.DataMember = "Symbol"
        Me.TextCell7.ForeColor = System.Drawing.Color.DimGray
        Me.TextCell7.Bounds = New System.Drawing.Rectangle(4, 20, 100, 16)
        Me.TextCell7.Name = "Symbol"
        'TextCell8
        Me.TextCell8.Alignment = Resco.Controls.AdvancedList.Alignment.MiddleRight
        Me.TextCell8.CustomizeCell = True
        Me.TextCell8.DataMember = "Change"
        Me.TextCell8.ForeColor = System.Drawing.Color.Green
        Me.TextCell8.Bounds = New System.Drawing.Rectangle(104, 20, -1, 16)
        Me.TextCell8.Name = "Change"
        'RowNegative
        Me.RowNegative.CellTemplates.Add(Me.TextCell9)
        Me.RowNegative.CellTemplates.Add(Me.TextCell10)
        Me.RowNegative.CellTemplates.Add(Me.TextCell11)
        Me.RowNegative.CellTemplates.Add(Me.TextCell12)
        Me.RowNegative.Height = 38
        Me.RowNegative.Name = "RowNegative"
        'TextCell9
        Me.TextCell9.DataMember = "CustomName"
        Me.TextCell9.Bounds = New System.Drawing.Rectangle(4, 2, 130, 18)
        Me.TextCell9.Name = "CustomName"
        Me.TextCell9.TextFont = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        'TextCell10
        Me.TextCell10.Alignment = Resco.Controls.AdvancedList.Alignment.MiddleRight
        Me.TextCell10.CustomizeCell = True
        Me.TextCell10.DataMember = "LastTrade"
        Me.TextCell10.Bounds = New System.Drawing.Rectangle(134, 2, -1, 18)
        Me.TextCell10.Name = "LastTrade"
        'TextCell11
        Me.TextCell11.DataMember = "Symbol"
        Me.TextCell11.ForeColor = System.Drawing.Color.DimGray
        Me.TextCell11.Bounds = New System.Drawing.Rectangle(4, 20, 100, 16)
        Me.TextCell11.Name = "Symbol"
        'TextCell12
        Me.TextCell12.Alignment = Resco.Controls.AdvancedList.Alignment.MiddleRight
        Me.TextCell12.CustomizeCell = True
        Me.TextCell12.DataMember = "Change"
        Me.TextCell12.ForeColor = System.Drawing.Color.Red
        Me.TextCell12.Bounds = New System.Drawing.Rectangle(104, 20, -1, 16)
        Me.TextCell12.Name = "Change"
        'Footer
        Me.Footer.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.Footer.CellTemplates.Add(Me.SeparatorCell1)
        Me.Footer.CellTemplates.Add(Me.ButtonCell1)
        Me.Footer.CellTemplates.Add(Me.ButtonCell2)
        Me.Footer.CellTemplates.Add(Me.ButtonCell3)
        Me.Footer.CellTemplates.Add(Me.ButtonCell4)
        Me.Footer.CellTemplates.Add(Me.ButtonCell5)
        Me.Footer.CellTemplates.Add(Me.ButtonCell6)
        Me.Footer.ForeColor = System.Drawing.Color.White
        Me.Footer.Height = 38
        Me.Footer.Name = "Footer"
        'SeparatorCell1
        Me.SeparatorCell1.Bounds = New System.Drawing.Rectangle(0, 0, -1, 1)
        'ButtonCell1
        Me.ButtonCell1.AutoResizeImage = True
        Me.ButtonCell1.ImageDefault = Me.ImageListFooter.Images(0)
        Me.ButtonCell1.Bounds = New System.Drawing.Rectangle(1, 4, 46, 32)
        Me.ButtonCell1.Name = "RefreshButton"
        Me.ButtonCell1.Text = "Refresh"
        'ButtonCell2
        Me.ButtonCell2.AutoResizeImage = True
        Me.ButtonCell2.ImageDefault = Me.ImageListFooter.Images(1)
        Me.ButtonCell2.Bounds = New System.Drawing.Rectangle(1, 4, 46, 32)
        Me.ButtonCell2.Name = "RefreshButtonActive"
        Me.ButtonCell2.Text = "Refreshing"
        Me.ButtonCell2.Visible = False
        'ButtonCell3
        Me.ButtonCell3.AutoResizeImage = True
        Me.ButtonCell3.ImageDefault = Me.ImageListFooter.Images(2)
        Me.ButtonCell3.Bounds = New System.Drawing.Rectangle(49, 4, 46, 32)
        Me.ButtonCell3.Name = "AddButton"
        Me.ButtonCell3.Text = "Add"
        'ButtonCell4
        Me.ButtonCell4.AutoResizeImage = True
        Me.ButtonCell4.ImageDefault = Me.ImageListFooter.Images(3)
        Me.ButtonCell4.Bounds = New System.Drawing.Rectangle(145, 4, 46, 32)
        Me.ButtonCell4.Name = "OptionsButton"
        Me.ButtonCell4.Text = "Options"
        'ButtonCell5
        Me.ButtonCell5.AutoResizeImage = True
        Me.ButtonCell5.ImageDefault = Me.ImageListFooter.Images(4)
        Me.ButtonCell5.Bounds = New System.Drawing.Rectangle(193, 4, 46, 32)
        Me.ButtonCell5.Name = "ExitButton"
        Me.ButtonCell5.Text = "Exit"
        'ButtonCell6
        Me.ButtonCell6.AutoResizeImage = True
        Me.ButtonCell6.ImageDefault = Me.ImageListFooter.Images(5)
        Me.ButtonCell6.Bounds = New System.Drawing.Rectangle(97, 4, 46, 32)
        Me.ButtonCell6.Name = "ListsButton"
        Me.ButtonCell6.Text = "Lists"
        'Header
        Me.Header.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.Header.CellTemplates.Add(Me.TextCell13)
        Me.Header.CellTemplates.Add(Me.ButtonCell7)
        Me.Header.CellTemplates.Add(Me.SeparatorCell2)
        Me.Header.CellTemplates.Add(Me.TextCell14)
        Me.Header.CellTemplates.Add(Me.TextCell15)
        Me.Header.ForeColor = System.Drawing.Color.White
        Me.Header.Height = 40
        Me.Header.Name = "Header"
        'TextCell13
        Me.TextCell13.Bounds = New System.Drawing.Rectangle(4, 0, 196, 22)
        Me.TextCell13.Name = "Listname"
        Me.TextCell13.TextFont = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        'ButtonCell7
        Me.ButtonCell7.AutoResizeImage = True
        Me.ButtonCell7.ImageDefault = Me.ImageListFooter.Images(5)
        Me.ButtonCell7.Bounds = New System.Drawing.Rectangle(204, 4, 32, 32)
        Me.ButtonCell7.Name = "ListsButton"
        'SeparatorCell2
        Me.SeparatorCell2.Bounds = New System.Drawing.Rectangle(0, 39, -1, 1)
        'TextCell14
        Me.TextCell14.Bounds = New System.Drawing.Rectangle(4, 22, 90, 16)
        Me.TextCell14.Name = "LastRefreshLabel"
        Me.TextCell14.TextFont = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        'TextCell15
        Me.TextCell15.Bounds = New System.Drawing.Rectangle(94, 22, 106, 16)
        Me.TextCell15.Name = "LastRefreshValue"
        Me.TextCell15.TextFont = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        'RowSelectedNegative
        Me.RowSelectedNegative.BackColor = System.Drawing.Color.Silver
        Me.RowSelectedNegative.CellTemplates.Add(Me.TextCell16)
        Me.RowSelectedNegative.CellTemplates.Add(Me.TextCell17)
        Me.RowSelectedNegative.CellTemplates.Add(Me.TextCell18)
        Me.RowSelectedNegative.CellTemplates.Add(Me.TextCell19)
        Me.RowSelectedNegative.CellTemplates.Add(Me.TextCell20)
        Me.RowSelectedNegative.CellTemplates.Add(Me.TextCell21)
        Me.RowSelectedNegative.CellTemplates.Add(Me.TextCell22)
        Me.RowSelectedNegative.CellTemplates.Add(Me.TextCell23)
        Me.RowSelectedNegative.CellTemplates.Add(Me.TextCell24)
        Me.RowSelectedNegative.CellTemplates.Add(Me.TextCell25)
        Me.RowSelectedNegative.CellTemplates.Add(Me.Cell1)
        Me.RowSelectedNegative.CellTemplates.Add(Me.ButtonCell8)
        Me.RowSelectedNegative.CellTemplates.Add(Me.ButtonCell9)
        Me.RowSelectedNegative.CellTemplates.Add(Me.ButtonCell10)
        Me.RowSelectedNegative.CellTemplates.Add(Me.ButtonCell11)
        Me.RowSelectedNegative.Height = 128
        Me.RowSelectedNegative.Name = "RowSelectedNegative"
        'TextCell16
        Me.TextCell16.DataMember = "CustomName"
        Me.TextCell16.Bounds = New System.Drawing.Rectangle(4, 2, 130, 18)
        Me.TextCell16.Name = "CustomName"
        Me.TextCell16.TextFont = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        'TextCell17
        Me.TextCell17.Alignment = Resco.Controls.AdvancedList.Alignment.MiddleRight
        Me.TextCell17.CustomizeCell = True
        Me.TextCell17.DataMember = "LastTrade"
        Me.TextCell17.Bounds = New System.Drawing.Rectangle(134, 2, -1, 18)
        Me.TextCell17.Name = "LastTrade"
        'TextCell18
        Me.TextCell18.DataMember = "Symbol"
        Me.TextCell18.ForeColor = System.Drawing.Color.DimGray
        Me.TextCell18.Bounds = New System.Drawing.Rectangle(4, 20, 100, 16)
        Me.TextCell18.Name = "Symbol"
        'TextCell19
        Me.TextCell19.Alignment = Resco.Controls.AdvancedList.Alignment.MiddleRight
        Me.TextCell19.CustomizeCell = True
        Me.TextCell19.DataMember = "Change"
        Me.TextCell19.ForeColor = System.Drawing.Color.Red
        Me.TextCell19.Bounds = New System.Drawing.Rectangle(104, 20, -1, 16)
        Me.TextCell19.Name = "Change"
        'TextCell20
        Me.TextCell20.CustomizeCell = True
        Me.TextCell20.Bounds = New System.Drawing.Rectangle(4, 38, 100, 16)
        Me.TextCell20.Name = "Quantity"
        'TextCell21
        Me.TextCell21.Alignment = Resco.Controls.AdvancedList.Alignment.MiddleRight
        Me.TextCell21.DataMember = "OverallQuantity"
        Me.TextCell21.Bounds = New System.Drawing.Rectangle(104, 38, -1, 16)
        Me.TextCell21.Name = "OverallQuantity"
        'TextCell22
        Me.TextCell22.CustomizeCell = True
        Me.TextCell22.Bounds = New System.Drawing.Rectangle(4, 54, 100, 16)
        Me.TextCell22.Name = "Price"
        'TextCell23
        Me.TextCell23.Alignment = Resco.Controls.AdvancedList.Alignment.MiddleRight
        Me.TextCell23.CustomizeCell = True
        Me.TextCell23.DataMember = "AvgPrice"
        Me.TextCell23.Bounds = New System.Drawing.Rectangle(104, 54, -1, 16)
        Me.TextCell23.Name = "PriceValue"
        'TextCell24
        Me.TextCell24.CustomizeCell = True
        Me.TextCell24.Bounds = New System.Drawing.Rectangle(4, 70, 100, 16)
        Me.TextCell24.Name = "Gain"
        'TextCell25
        Me.TextCell25.Alignment = Resco.Controls.AdvancedList.Alignment.MiddleRight
        Me.TextCell25.CustomizeCell = True
        Me.TextCell25.DataMember = "LastTrade"
        Me.TextCell25.Bounds = New System.Drawing.Rectangle(104, 70, -1, 16)
        Me.TextCell25.Name = "GainValue"
        'Cell1
        Me.Cell1.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.Cell1.Bounds = New System.Drawing.Rectangle(0, 88, -1, 40)
        Me.Cell1.Name = "ButtonBar"
        'ButtonCell8
        Me.ButtonCell8.CustomizeCell = True
        Me.ButtonCell8.Bounds = New System.Drawing.Rectangle(2, 90, 57, 36)
        Me.ButtonCell8.Name = "DetailsButton"
        Me.ButtonCell8.Text = "Details"
        'ButtonCell9
        Me.ButtonCell9.CustomizeCell = True
        Me.ButtonCell9.Bounds = New System.Drawing.Rectangle(61, 90, 57, 36)
        Me.ButtonCell9.Name = "BuyButton"
        Me.ButtonCell9.Text = "Buy/Sell"
        'ButtonCell10
        Me.ButtonCell10.CustomizeCell = True
        Me.ButtonCell10.Bounds = New System.Drawing.Rectangle(120, 90, 57, 36)
        Me.ButtonCell10.Name = "ChartsButton"
        Me.ButtonCell10.Text = "Charts"
        'ButtonCell11
        Me.ButtonCell11.CustomizeCell = True
        Me.ButtonCell11.Bounds = New System.Drawing.Rectangle(179, 90, 57, 36)
        Me.ButtonCell11.Name = "MoreButton"
        Me.ButtonCell11.Text = "More"
        'RowSelectedPositive
        Me.RowSelectedPositive.BackColor = System.Drawing.Color.Silver
        Me.RowSelectedPositive.CellTemplates.Add(Me.TextCell26)
        Me.RowSelectedPositive.CellTemplates.Add(Me.TextCell27)
        Me.RowSelectedPositive.CellTemplates.Add(Me.TextCell28)
        Me.RowSelectedPositive.CellTemplates.Add(Me.TextCell29)
        Me.RowSelectedPositive.CellTemplates.Add(Me.TextCell30)
        Me.RowSelectedPositive.CellTemplates.Add(Me.TextCell31)
        Me.RowSelectedPositive.CellTemplates.Add(Me.TextCell32)
        Me.RowSelectedPositive.CellTemplates.Add(Me.TextCell33)
        Me.RowSelectedPositive.CellTemplates.Add(Me.TextCell34)
        Me.RowSelectedPositive.CellTemplates.Add(Me.TextCell35)
        Me.RowSelectedPositive.CellTemplates.Add(Me.Cell2)
        Me.RowSelectedPositive.CellTemplates.Add(Me.ButtonCell12)
        Me.RowSelectedPositive.CellTemplates.Add(Me.ButtonCell13)
        Me.RowSelectedPositive.CellTemplates.Add(Me.ButtonCell14)
        Me.RowSelectedPositive.CellTemplates.Add(Me.ButtonCell15)
        Me.RowSelectedPositive.Height = 128
        Me.RowSelectedPositive.Name = "RowSelectedPositive"
        'TextCell26
        Me.TextCell26.DataMember = "CustomName"
        Me.TextCell26.Bounds = New System.Drawing.Rectangle(4, 2, 130, 18)
        Me.TextCell26.Name = "CustomName"
        Me.TextCell26.TextFont = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        'TextCell27
        Me.TextCell27.Alignment = Resco.Controls.AdvancedList.Alignment.MiddleRight
        Me.TextCell27.CustomizeCell = True
        Me.TextCell27.DataMember = "LastTrade"
        Me.TextCell27.Bounds = New System.Drawing.Rectangle(134, 2, -1, 18)
        Me.TextCell27.Name = "LastTrade"
        'TextCell28
        Me.TextCell28.DataMember = "Symbol"
        Me.TextCell28.ForeColor = System.Drawing.Color.DimGray
        Me.TextCell28.Bounds = New System.Drawing.Rectangle(4, 20, 100, 16)
        Me.TextCell28.Name = "Symbol"
        'TextCell29
        Me.TextCell29.Alignment = Resco.Controls.AdvancedList.Alignment.MiddleRight
        Me.TextCell29.CustomizeCell = True
        Me.TextCell29.DataMember = "Change"
        Me.TextCell29.ForeColor = System.Drawing.Color.Green
        Me.TextCell29.Bounds = New System.Drawing.Rectangle(104, 20, -1, 16)
        Me.TextCell29.Name = "Change"
        'TextCell30
        Me.TextCell30.CustomizeCell = True
        Me.TextCell30.Bounds = New System.Drawing.Rectangle(4, 38, 100, 16)
        Me.TextCell30.Name = "Quantity"
        'TextCell31
        Me.TextCell31.Alignment = Resco.Controls.AdvancedList.Alignment.MiddleRight
        Me.TextCell31.DataMember = "OverallQuantity"
        Me.TextCell31.Bounds = New System.Drawing.Rectangle(104, 38, -1, 16)
        Me.TextCell31.Name = "OverallQuantity"
        'TextCell32
        Me.TextCell32.CustomizeCell = True
        Me.TextCell32.Bounds = New System.Drawing.Rectangle(4, 54, 100, 16)
        Me.TextCell32.Name = "Price"
        'TextCell33
        Me.TextCell33.Alignment = Resco.Controls.AdvancedList.Alignment.MiddleRight
        Me.TextCell33.CustomizeCell = True
        Me.TextCell33.DataMember = "AvgPrice"
        Me.TextCell33.Bounds = New System.Drawing.Rectangle(104, 54, -1, 16)
        Me.TextCell33.Name = "PriceValue"
        'TextCell34
        Me.TextCell34.CustomizeCell = True
        Me.TextCell34.Bounds = New System.Drawing.Rectangle(4, 70, 100, 16)
        Me.TextCell34.Name = "Gain"
        'TextCell35
        Me.TextCell35.Alignment = Resco.Controls.AdvancedList.Alignment.MiddleRight
        Me.TextCell35.CustomizeCell = True
        Me.TextCell35.DataMember = "LastTrade"
        Me.TextCell35.Bounds = New System.Drawing.Rectangle(104, 70, -1, 16)
        Me.TextCell35.Name = "GainValue"
        'Cell2
        Me.Cell2.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.Cell2.Bounds = New System.Drawing.Rectangle(0, 88, -1, 40)
        Me.Cell2.Name = "ButtonBar"
        'ButtonCell12
        Me.ButtonCell12.CustomizeCell = True
        Me.ButtonCell12.Bounds = New System.Drawing.Rectangle(2, 90, 57, 36)
        Me.ButtonCell12.Name = "DetailsButton"
        Me.ButtonCell12.Text = "Details"
        'ButtonCell13
        Me.ButtonCell13.CustomizeCell = True
        Me.ButtonCell13.Bounds = New System.Drawing.Rectangle(61, 90, 57, 36)
        Me.ButtonCell13.Name = "BuyButton"
        Me.ButtonCell13.Text = "Buy/Sell"
        'ButtonCell14
        Me.ButtonCell14.CustomizeCell = True
        Me.ButtonCell14.Bounds = New System.Drawing.Rectangle(120, 90, 57, 36)
        Me.ButtonCell14.Name = "ChartsButton"
        Me.ButtonCell14.Text = "Charts"
        'ButtonCell15
        Me.ButtonCell15.CustomizeCell = True
        Me.ButtonCell15.Bounds = New System.Drawing.Rectangle(179, 90, 57, 36)
        Me.ButtonCell15.Name = "MoreButton"
        Me.ButtonCell15.Text = "More"
        'RowSelectedNeutral
        Me.RowSelectedNeutral.BackColor = System.Drawing.Color.Silver
        Me.RowSelectedNeutral.CellTemplates.Add(Me.TextCell36)
        Me.RowSelectedNeutral.CellTemplates.Add(Me.TextCell37)
        Me.RowSelectedNeutral.CellTemplates.Add(Me.TextCell38)
        Me.RowSelectedNeutral.CellTemplates.Add(Me.TextCell39)
        Me.RowSelectedNeutral.CellTemplates.Add(Me.TextCell40)
        Me.RowSelectedNeutral.CellTemplates.Add(Me.TextCell41)
        Me.RowSelectedNeutral.CellTemplates.Add(Me.TextCell42)
        Me.RowSelectedNeutral.CellTemplates.Add(Me.TextCell43)
        Me.RowSelectedNeutral.CellTemplates.Add(Me.TextCell44)
        Me.RowSelectedNeutral.CellTemplates.Add(Me.TextCell45)
        Me.RowSelectedNeutral.CellTemplates.Add(Me.Cell3)
        Me.RowSelectedNeutral.CellTemplates.Add(Me.ButtonCell16)
        Me.RowSelectedNeutral.CellTemplates.Add(Me.ButtonCell17)
        Me.RowSelectedNeutral.CellTemplates.Add(Me.ButtonCell18)
        Me.RowSelectedNeutral.CellTemplates.Add(Me.ButtonCell19)
        Me.RowSelectedNeutral.Height = 128
        Me.RowSelectedNeutral.Name = "RowSelectedNeutral"
        'TextCell36
        Me.TextCell36.DataMember = "CustomName"
        Me.TextCell36.Bounds = New System.Drawing.Rectangle(4, 2, 130, 18)
        Me.TextCell36.Name = "CustomName"
        Me.TextCell36.TextFont = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        'TextCell37
        Me.TextCell37.Alignment = Resco.Controls.AdvancedList.Alignment.MiddleRight
        Me.TextCell37.CustomizeCell = True
        Me.TextCell37.DataMember = "LastTrade"
        Me.TextCell37.Bounds = New System.Drawing.Rectangle(134, 2, -1, 18)
        Me.TextCell37.Name = "LastTrade"
        'TextCell38
        Me.TextCell38.DataMember = "Symbol"
        Me.TextCell38.ForeColor = System.Drawing.Color.DimGray
        Me.TextCell38.Bounds = New System.Drawing.Rectangle(4, 20, 100, 16)
        Me.TextCell38.Name = "Symbol"
        'TextCell39
        Me.TextCell39.Alignment = Resco.Controls.AdvancedList.Alignment.MiddleRight
        Me.TextCell39.CustomizeCell = True
        Me.TextCell39.DataMember = "Change"
        Me.TextCell39.ForeColor = System.Drawing.Color.DimGray
        Me.TextCell39.Bounds = New System.Drawing.Rectangle(104, 20, -1, 16)
        Me.TextCell39.Name = "Change"
        'TextCell40
        Me.TextCell40.CustomizeCell = True
        Me.TextCell40.Bounds = New System.Drawing.Rectangle(4, 38, 100, 16)
        Me.TextCell40.Name = "Quantity"
        'TextCell41
        Me.TextCell41.Alignment = Resco.Controls.AdvancedList.Alignment.MiddleRight
        Me.TextCell41.DataMember = "OverallQuantity"
        Me.TextCell41.Bounds = New System.Drawing.Rectangle(104, 38, -1, 16)
        Me.TextCell41.Name = "OverallQuantity"
        'TextCell42
        Me.TextCell42.CustomizeCell = True
        Me.TextCell42.Bounds = New System.Drawing.Rectangle(4, 54, 100, 16)
        Me.TextCell42.Name = "Price"
        'TextCell43
        Me.TextCell43.Alignment = Resco.Controls.AdvancedList.Alignment.MiddleRight
        Me.TextCell43.CustomizeCell = True
        Me.TextCell43.DataMember = "AvgPrice"
        Me.TextCell43.Bounds = New System.Drawing.Rectangle(104, 54, -1, 16)
        Me.TextCell43.Name = "PriceValue"
        'TextCell44
        Me.TextCell44.CustomizeCell = True
        Me.TextCell44.Bounds = New System.Drawing.Rectangle(4, 70, 100, 16)
        Me.TextCell44.Name = "Gain"
        'TextCell45
        Me.TextCell45.Alignment = Resco.Controls.AdvancedList.Alignment.MiddleRight
        Me.TextCell45.CustomizeCell = True
        Me.TextCell45.DataMember = "LastTrade"
        Me.TextCell45.Bounds = New System.Drawing.Rectangle(104, 70, -1, 16)
        Me.TextCell45.Name = "GainValue"
        'Cell3
        Me.Cell3.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.Cell3.Bounds = New System.Drawing.Rectangle(0, 88, -1, 40)
        Me.Cell3.Name = "ButtonBar"
        'ButtonCell16
        Me.ButtonCell16.CustomizeCell = True
        Me.ButtonCell16.Bounds = New System.Drawing.Rectangle(2, 90, 57, 36)
        Me.ButtonCell16.Name = "DetailsButton"
        Me.ButtonCell16.Text = "Details"
        'ButtonCell17
        Me.ButtonCell17.CustomizeCell = True
        Me.ButtonCell17.Bounds = New System.Drawing.Rectangle(61, 90, 57, 36)
        Me.ButtonCell17.Name = "BuyButton"
        Me.ButtonCell17.Text = "Buy/Sell"
        'ButtonCell18
        Me.ButtonCell18.CustomizeCell = True
        Me.ButtonCell18.Bounds = New System.Drawing.Rectangle(120, 90, 57, 36)
        Me.ButtonCell18.Name = "ChartsButton"
        Me.ButtonCell18.Text = "Charts"
        'ButtonCell19
        Me.ButtonCell19.CustomizeCell = True
        Me.ButtonCell19.Bounds = New System.Drawing.Rectangle(179, 90, 57, 36)
        Me.ButtonCell19.Name = "MoreButton"
        Me.ButtonCell19.Text = "More"
        'RowSelectedNegative_withoutGain
        Me.RowSelectedNegative_withoutGain.BackColor = System.Drawing.Color.Silver
        Me.RowSelectedNegative_withoutGain.CellTemplates.Add(Me.TextCell46)
        Me.RowSelectedNegative_withoutGain.CellTemplates.Add(Me.TextCell47)
        Me.RowSelectedNegative_withoutGain.CellTemplates.Add(Me.TextCell48)
        Me.RowSelectedNegative_withoutGain.CellTemplates.Add(Me.TextCell49)
        Me.RowSelectedNegative_withoutGain.CellTemplates.Add(Me.PreviousClose)
        Me.RowSelectedNegative_withoutGain.CellTemplates.Add(Me.PreviousCloseValue)
        Me.RowSelectedNegative_withoutGain.CellTemplates.Add(Me.DaysRange)
        Me.RowSelectedNegative_withoutGain.CellTemplates.Add(Me.DaysRangeValue)
        Me.RowSelectedNegative_withoutGain.CellTemplates.Add(Me.Volume)
        Me.RowSelectedNegative_withoutGain.CellTemplates.Add(Me.VolumeValue)
        Me.RowSelectedNegative_withoutGain.CellTemplates.Add(Me.Cell4)
        Me.RowSelectedNegative_withoutGain.CellTemplates.Add(Me.ButtonCell20)
        Me.RowSelectedNegative_withoutGain.CellTemplates.Add(Me.ButtonCell21)
        Me.RowSelectedNegative_withoutGain.CellTemplates.Add(Me.ButtonCell22)
        Me.RowSelectedNegative_withoutGain.CellTemplates.Add(Me.ButtonCell23)
        Me.RowSelectedNegative_withoutGain.Height = 128
        Me.RowSelectedNegative_withoutGain.Name = "RowSelectedNegative_withoutGain"
        'TextCell46
        Me.TextCell46.DataMember = "CustomName"
        Me.TextCell46.Bounds = New System.Drawing.Rectangle(4, 2, 130, 18)
        Me.TextCell46.Name = "CustomName"
        Me.TextCell46.TextFont = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        'TextCell47
        Me.TextCell47.Alignment = Resco.Controls.AdvancedList.Alignment.MiddleRight
        Me.TextCell47.CustomizeCell = True
        Me.TextCell47.DataMember = "LastTrade"
        Me.TextCell47.Bounds = New System.Drawing.Rectangle(134, 2, -1, 18)
        Me.TextCell47.Name = "LastTrade"
        'TextCell48
        Me.TextCell48.DataMember = "Symbol"
        Me.TextCell48.ForeColor = System.Drawing.Color.DimGray
        Me.TextCell48.Bounds = New System.Drawing.Rectangle(4, 20, 100, 16)
        Me.TextCell48.Name = "Symbol"
        'TextCell49
        Me.TextCell49.Alignment = Resco.Controls.AdvancedList.Alignment.MiddleRight
        Me.TextCell49.CustomizeCell = True
        Me.TextCell49.DataMember = "Change"
        Me.TextCell49.ForeColor = System.Drawing.Color.Red
        Me.TextCell49.Bounds = New System.Drawing.Rectangle(104, 20, -1, 16)
        Me.TextCell49.Name = "Change"
        'PreviousClose
        Me.PreviousClose.CustomizeCell = True
        Me.PreviousClose.Bounds = New System.Drawing.Rectangle(4, 38, 100, 16)
        Me.PreviousClose.Name = "PreviousClose"
        'PreviousCloseValue
        Me.PreviousCloseValue.Alignment = Resco.Controls.AdvancedList.Alignment.MiddleRight
        Me.PreviousCloseValue.CustomizeCell = True
        Me.PreviousCloseValue.DataMember = "PreviousClose"
        Me.PreviousCloseValue.Bounds = New System.Drawing.Rectangle(104, 38, -1, 16)
        Me.PreviousCloseValue.Name = "PreviousCloseValue"
        'DaysRange
        Me.DaysRange.CustomizeCell = True
        Me.DaysRange.Bounds = New System.Drawing.Rectangle(4, 54, 100, 16)
        Me.DaysRange.Name = "DaysRange"
        'DaysRangeValue
        Me.DaysRangeValue.Alignment = Resco.Controls.AdvancedList.Alignment.MiddleRight
        Me.DaysRangeValue.CustomizeCell = True
        Me.DaysRangeValue.DataMember = "DaysRange"
        Me.DaysRangeValue.Bounds = New System.Drawing.Rectangle(104, 54, -1, 16)
        Me.DaysRangeValue.Name = "DaysRangeValue"
        'Volume
        Me.Volume.CustomizeCell = True
        Me.Volume.Bounds = New System.Drawing.Rectangle(4, 70, 100, 16)
        Me.Volume.Name = "Volume"
        'VolumeValue
        Me.VolumeValue.Alignment = Resco.Controls.AdvancedList.Alignment.MiddleRight
        Me.VolumeValue.DataMember = "Volume"
        Me.VolumeValue.Bounds = New System.Drawing.Rectangle(104, 70, -1, 16)
        Me.VolumeValue.Name = "VolumeValue"
        'Cell4
        Me.Cell4.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.Cell4.Bounds = New System.Drawing.Rectangle(0, 88, -1, 40)
        Me.Cell4.Name = "ButtonBar"
        'ButtonCell20
        Me.ButtonCell20.CustomizeCell = True
        Me.ButtonCell20.Bounds = New System.Drawing.Rectangle(2, 90, 57, 36)
        Me.ButtonCell20.Name = "DetailsButton"
        Me.ButtonCell20.Text = "Details"
        'ButtonCell21
        Me.ButtonCell21.CustomizeCell = True
        Me.ButtonCell21.Bounds = New System.Drawing.Rectangle(61, 90, 57, 36)
        Me.ButtonCell21.Name = "BuyButton"
        Me.ButtonCell21.Text = "Buy/Sell"
        'ButtonCell22
        Me.ButtonCell22.CustomizeCell = True
        Me.ButtonCell22.Bounds = New System.Drawing.Rectangle(120, 90, 57, 36)
        Me.ButtonCell22.Name = "ChartsButton"
        Me.ButtonCell22.Text = "Charts"
        'ButtonCell23
        Me.ButtonCell23.CustomizeCell = True
        Me.ButtonCell23.Bounds = New System.Drawing.Rectangle(179, 90, 57, 36)
        Me.ButtonCell23.Name = "MoreButton"
        Me.ButtonCell23.Text = "More"
        'RowSelectedPositive_withoutGain
        Me.RowSelectedPositive_withoutGain.BackColor = System.Drawing.Color.Silver
        Me.RowSelectedPositive_withoutGain.CellTemplates.Add(Me.TextCell50)
        Me.RowSelectedPositive_withoutGain.CellTemplates.Add(Me.TextCell51)
        Me.RowSelectedPositive_withoutGain.CellTemplates.Add(Me.TextCell52)
        Me.RowSelectedPositive_withoutGain.CellTemplates.Add(Me.TextCell53)
        Me.RowSelectedPositive_withoutGain.CellTemplates.Add(Me.PreviousClose2)
        Me.RowSelectedPositive_withoutGain.CellTemplates.Add(Me.PreviousCloseValue2)
        Me.RowSelectedPositive_withoutGain.CellTemplates.Add(Me.DaysRange2)
        Me.RowSelectedPositive_withoutGain.CellTemplates.Add(Me.DaysRangeValue2)
        Me.RowSelectedPositive_withoutGain.CellTemplates.Add(Me.Volume2)
        Me.RowSelectedPositive_withoutGain.CellTemplates.Add(Me.VolumeValue2)
        Me.RowSelectedPositive_withoutGain.CellTemplates.Add(Me.Cell5)
        Me.RowSelectedPositive_withoutGain.CellTemplates.Add(Me.ButtonCell24)
        Me.RowSelectedPositive_withoutGain.CellTemplates.Add(Me.ButtonCell25)
        Me.RowSelectedPositive_withoutGain.CellTemplates.Add(Me.ButtonCell26)
        Me.RowSelectedPositive_withoutGain.CellTemplates.Add(Me.ButtonCell27)
        Me.RowSelectedPositive_withoutGain.Height = 128
        Me.RowSelectedPositive_withoutGain.Name = "RowSelectedPositive_withoutGain"
        'TextCell50
        Me.TextCell50.DataMember = "CustomName"
        Me.TextCell50.Bounds = New System.Drawing.Rectangle(4, 2, 130, 18)
        Me.TextCell50.Name = "CustomName"
        Me.TextCell50.TextFont = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        'TextCell51
        Me.TextCell51.Alignment = Resco.Controls.AdvancedList.Alignment.MiddleRight
        Me.TextCell51.CustomizeCell = True
        Me.TextCell51.DataMember = "LastTrade"
        Me.TextCell51.Bounds = New System.Drawing.Rectangle(134, 2, -1, 18)
        Me.TextCell51.Name = "LastTrade"
        'TextCell52
        Me.TextCell52.DataMember = "Symbol"
        Me.TextCell52.ForeColor = System.Drawing.Color.DimGray
        Me.TextCell52.Bounds = New System.Drawing.Rectangle(4, 20, 100, 16)
        Me.TextCell52.Name = "Symbol"
        'TextCell53
        Me.TextCell53.Alignment = Resco.Controls.AdvancedList.Alignment.MiddleRight
        Me.TextCell53.CustomizeCell = True
        Me.TextCell53.DataMember = "Change"
        Me.TextCell53.ForeColor = System.Drawing.Color.Green
        Me.TextCell53.Bounds = New System.Drawing.Rectangle(104, 20, -1, 16)
        Me.TextCell53.Name = "Change"
        'PreviousClose2
        Me.PreviousClose2.CustomizeCell = True
        Me.PreviousClose2.Bounds = New System.Drawing.Rectangle(4, 38, 100, 16)
        Me.PreviousClose2.Name = "PreviousClose"
        'PreviousCloseValue2
        Me.PreviousCloseValue2.Alignment = Resco.Controls.AdvancedList.Alignment.MiddleRight
        Me.PreviousCloseValue2.CustomizeCell = True
        Me.PreviousCloseValue2.DataMember = "PreviousClose"
        Me.PreviousCloseValue2.Bounds = New System.Drawing.Rectangle(104, 38, -1, 16)
        Me.PreviousCloseValue2.Name = "PreviousCloseValue"
        'DaysRange2
        Me.DaysRange2.CustomizeCell = True
        Me.DaysRange2.Bounds = New System.Drawing.Rectangle(4, 54, 100, 16)
        Me.DaysRange2.Name = "DaysRange"
        'DaysRangeValue2
        Me.DaysRangeValue2.Alignment = Resco.Controls.AdvancedList.Alignment.MiddleRight
        Me.DaysRangeValue2.CustomizeCell = True
        Me.DaysRangeValue2.DataMember = "DaysRange"
        Me.DaysRangeValue2.Bounds = New System.Drawing.Rectangle(104, 54, -1, 16)
        Me.DaysRangeValue2.Name = "DaysRangeValue"
        'Volume2
        Me.Volume2.CustomizeCell = True
        Me.Volume2.Bounds = New System.Drawing.Rectangle(4, 70, 100, 16)
        Me.Volume2.Name = "Volume"
        'VolumeValue2
        Me.VolumeValue2.Alignment = Resco.Controls.AdvancedList.Alignment.MiddleRight
        Me.VolumeValue2.DataMember = "Volume"
        Me.VolumeValue2.Bounds = New System.Drawing.Rectangle(104, 70, -1, 16)
        Me.VolumeValue2.Name = "VolumeValue"
        'Cell5
        Me.Cell5.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.Cell5.Bounds = New System.Drawing.Rectangle(0, 88, -1, 40)
        Me.Cell5.Name = "ButtonBar"
        'ButtonCell24
        Me.ButtonCell24.CustomizeCell = True
        Me.ButtonCell24.Bounds = New System.Drawing.Rectangle(2, 90, 57, 36)
        Me.ButtonCell24.Name = "DetailsButton"
        Me.ButtonCell24.Text = "Details"
        'ButtonCell25
        Me.ButtonCell25.CustomizeCell = True
        Me.ButtonCell25.Bounds = New System.Drawing.Rectangle(61, 90, 57, 36)
        Me.ButtonCell25.Name = "BuyButton"
        Me.ButtonCell25.Text = "Buy/Sell"
        'ButtonCell26
        Me.ButtonCell26.CustomizeCell = True
        Me.ButtonCell26.Bounds = New System.Drawing.Rectangle(120, 90, 57, 36)
        Me.ButtonCell26.Name = "ChartsButton"
        Me.ButtonCell26.Text = "Charts"
        'ButtonCell27
        Me.ButtonCell27.CustomizeCell = True
        Me.ButtonCell27.Bounds = New System.Drawing.Rectangle(179, 90, 57, 36)
        Me.ButtonCell27.Name = "MoreButton"
        Me.ButtonCell27.Text = "More"
        'RowSelectedNeutral_withoutGain
        Me.RowSelectedNeutral_withoutGain.BackColor = System.Drawing.Color.Silver
        Me.RowSelectedNeutral_withoutGain.CellTemplates.Add(Me.TextCell54)
        Me.RowSelectedNeutral_withoutGain.CellTemplates.Add(Me.TextCell55)
        Me.RowSelectedNeutral_withoutGain.CellTemplates.Add(Me.TextCell56)
        Me.RowSelectedNeutral_withoutGain.CellTemplates.Add(Me.TextCell57)
        Me.RowSelectedNeutral_withoutGain.CellTemplates.Add(Me.PreviousClose3)
        Me.RowSelectedNeutral_withoutGain.CellTemplates.Add(Me.PreviousCloseValue3)
        Me.RowSelectedNeutral_withoutGain.CellTemplates.Add(Me.DaysRange3)
        Me.RowSelectedNeutral_withoutGain.CellTemplates.Add(Me.DaysRangeValue3)
        Me.RowSelectedNeutral_withoutGain.CellTemplates.Add(Me.Volume3)
        Me.RowSelectedNeutral_withoutGain.CellTemplates.Add(Me.VolumeValue3)
        Me.RowSelectedNeutral_withoutGain.CellTemplates.Add(Me.Cell6)
        Me.RowSelectedNeutral_withoutGain.CellTemplates.Add(Me.ButtonCell28)
        Me.RowSelectedNeutral_withoutGain.CellTemplates.Add(Me.ButtonCell29)
        Me.RowSelectedNeutral_withoutGain.CellTemplates.Add(Me.ButtonCell30)
        Me.RowSelectedNeutral_withoutGain.CellTemplates.Add(Me.ButtonCell31)
        Me.RowSelectedNeutral_withoutGain.Height = 128
        Me.RowSelectedNeutral_withoutGain.Name = "RowSelectedNeutral_withoutGain"
        'TextCell54
        Me.TextCell54.DataMember = "CustomName"
        Me.TextCell54.Bounds = New System.Drawing.Rectangle(4, 2, 130, 18)
        Me.TextCell54.Name = "CustomName"
        Me.TextCell54.TextFont = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        'TextCell55
        Me.TextCell55.Alignment = Resco.Controls.AdvancedList.Alignment.MiddleRight
        Me.TextCell55.CustomizeCell = True
        Me.TextCell55.DataMember = "LastTrade"
        Me.TextCell55.Bounds = New System.Drawing.Rectangle(134, 2, -1, 18)
        Me.TextCell55.Name = "LastTrade"
        'TextCell56
        Me.TextCell56.DataMember = "Symbol"
        Me.TextCell56.ForeColor = System.Drawing.Color.DimGray
        Me.TextCell56.Bounds = New System.Drawing.Rectangle(4, 20, 100, 16)
        Me.TextCell56.Name = "Symbol"
        'TextCell57
        Me.TextCell57.Alignment = Resco.Controls.AdvancedList.Alignment.MiddleRight
        Me.TextCell57.CustomizeCell = True
        Me.TextCell57.DataMember = "Change"
        Me.TextCell57.ForeColor = System.Drawing.Color.DimGray
        Me.TextCell57.Bounds = New System.Drawing.Rectangle(104, 20, -1, 16)
        Me.TextCell57.Name = "Change"
        'PreviousClose3
        Me.PreviousClose3.CustomizeCell = True
        Me.PreviousClose3.Bounds = New System.Drawing.Rectangle(4, 38, 100, 16)
        Me.PreviousClose3.Name = "PreviousClose"
        'PreviousCloseValue3
        Me.PreviousCloseValue3.Alignment = Resco.Controls.AdvancedList.Alignment.MiddleRight
        Me.PreviousCloseValue3.CustomizeCell = True
        Me.PreviousCloseValue3.DataMember = "PreviousClose"
        Me.PreviousCloseValue3.Bounds = New System.Drawing.Rectangle(104, 38, -1, 16)
        Me.PreviousCloseValue3.Name = "PreviousCloseValue"
        'DaysRange3
        Me.DaysRange3.CustomizeCell = True
        Me.DaysRange3.Bounds = New System.Drawing.Rectangle(4, 54, 100, 16)
        Me.DaysRange3.Name = "DaysRange"
        'DaysRangeValue3
        Me.DaysRangeValue3.Alignment = Resco.Controls.AdvancedList.Alignment.MiddleRight
        Me.DaysRangeValue3.CustomizeCell = True
        Me.DaysRangeValue3.DataMember = "DaysRange"
        Me.DaysRangeValue3.Bounds = New System.Drawing.Rectangle(104, 54, -1, 16)
        Me.DaysRangeValue3.Name = "DaysRangeValue"
        'Volume3
        Me.Volume3.CustomizeCell = True
        Me.Volume3.Bounds = New System.Drawing.Rectangle(4, 70, 100, 16)
        Me.Volume3.Name = "Volume"
        'VolumeValue3
        Me.VolumeValue3.Alignment = Resco.Controls.AdvancedList.Alignment.MiddleRight
        Me.VolumeValue3.DataMember = "Volume"
        Me.VolumeValue3.Bounds = New System.Drawing.Rectangle(104, 70, -1, 16)
        Me.VolumeValue3.Name = "VolumeValue"
        'Cell6
        Me.Cell6.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.Cell6.Bounds = New System.Drawing.Rectangle(0, 88, -1, 40)
        Me.Cell6.Name = "ButtonBar"
        'ButtonCell28
        Me.ButtonCell28.CustomizeCell = True
        Me.ButtonCell28.Bounds = New System.Drawing.Rectangle(2, 90, 57, 36)
        Me.ButtonCell28.Name = "DetailsButton"
        Me.ButtonCell28.Text = "Details"
        'ButtonCell29
        Me.ButtonCell29.CustomizeCell = True
        Me.ButtonCell29.Bounds = New System.Drawing.Rectangle(61, 90, 57, 36)
        Me.ButtonCell29.Name = "BuyButton"
        Me.ButtonCell29.Text = "Buy/Sell"
        'ButtonCell30
        Me.ButtonCell30.CustomizeCell = True
        Me.ButtonCell30.Bounds = New System.Drawing.Rectangle(120, 90, 57, 36)
        Me.ButtonCell30.Name = "ChartsButton"
        Me.ButtonCell30.Text = "Charts"
        'ButtonCell31
        Me.ButtonCell31.CustomizeCell = True
        Me.ButtonCell31.Bounds = New System.Drawing.Rectangle(179, 90, 57, 36)
        Me.ButtonCell31.Name = "MoreButton"
        Me.ButtonCell31.Text = "More"
        'FooterGain
        Me.FooterGain.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.FooterGain.CellTemplates.Add(Me.TextCell58)
        Me.FooterGain.CellTemplates.Add(Me.TextCell59)
        Me.FooterGain.CellTemplates.Add(Me.TextCell60)
        Me.FooterGain.CellTemplates.Add(Me.TextCell61)
        Me.FooterGain.CellTemplates.Add(Me.SeparatorCell3)
        Me.FooterGain.ForeColor = System.Drawing.Color.White
        Me.FooterGain.Height = 36
        Me.FooterGain.Name = "FooterGain"
        'TextCell58
        Me.TextCell58.Bounds = New System.Drawing.Rectangle(4, 2, 100, 16)
        Me.TextCell58.Name = "LastRefreshLabel"
        'TextCell59
        Me.TextCell59.Alignment = Resco.Controls.AdvancedList.Alignment.MiddleRight
        Me.TextCell59.Bounds = New System.Drawing.Rectangle(104, 2, -1, 16)
        Me.TextCell59.Name = "LastRefreshValue"
        'TextCell60
        Me.TextCell60.Bounds = New System.Drawing.Rectangle(4, 18, 100, 16)
        Me.TextCell60.Name = "FooterGainLabel"
        'TextCell61
        Me.TextCell61.Alignment = Resco.Controls.AdvancedList.Alignment.MiddleRight
        Me.TextCell61.Bounds = New System.Drawing.Rectangle(104, 18, -1, 16)
        Me.TextCell61.Name = "FooterGainValue"
        'SeparatorCell3
        Me.SeparatorCell3.Bounds = New System.Drawing.Rectangle(0, 0, -1, 1)
        'RowNegative_withGain
        Me.RowNegative_withGain.CellTemplates.Add(Me.TextCell62)
        Me.RowNegative_withGain.CellTemplates.Add(Me.TextCell63)
        Me.RowNegative_withGain.CellTemplates.Add(Me.TextCell64)
        Me.RowNegative_withGain.CellTemplates.Add(Me.TextCell65)
        Me.RowNegative_withGain.CellTemplates.Add(Me.TextCell66)
        Me.RowNegative_withGain.CellTemplates.Add(Me.TextCell67)
        Me.RowNegative_withGain.Height = 54
        Me.RowNegative_withGain.Name = "RowNegative_withGain"
        'TextCell62
        Me.TextCell62.DataMember = "CustomName"
        Me.TextCell62.Bounds = New System.Drawing.Rectangle(4, 2, 130, 18)
        Me.TextCell62.Name = "CustomName"
        Me.TextCell62.TextFont = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        'TextCell63
        Me.TextCell63.Alignment = Resco.Controls.AdvancedList.Alignment.MiddleRight
        Me.TextCell63.CustomizeCell = True
        Me.TextCell63.DataMember = "LastTrade"
        Me.TextCell63.Bounds = New System.Drawing.Rectangle(134, 2, -1, 18)
        Me.TextCell63.Name = "LastTrade"
        'TextCell64
        Me.TextCell64.DataMember = "Symbol"
        Me.TextCell64.ForeColor = System.Drawing.Color.DimGray
        Me.TextCell64.Bounds = New System.Drawing.Rectangle(4, 20, 100, 16)
        Me.TextCell64.Name = "Symbol"
        'TextCell65
        Me.TextCell65.Alignment = Resco.Controls.AdvancedList.Alignment.MiddleRight
        Me.TextCell65.CustomizeCell = True
        Me.TextCell65.DataMember = "Change"
        Me.TextCell65.ForeColor = System.Drawing.Color.Red
        Me.TextCell65.Bounds = New System.Drawing.Rectangle(104, 20, -1, 16)
        Me.TextCell65.Name = "Change"
        'TextCell66
        Me.TextCell66.DataMember = "OverallQuantity"
        Me.TextCell66.Bounds = New System.Drawing.Rectangle(4, 36, 100, 16)
        Me.TextCell66.Name = "OverallQuantity"
        'TextCell67
        Me.TextCell67.Alignment = Resco.Controls.AdvancedList.Alignment.MiddleRight
        Me.TextCell67.CustomizeCell = True
        Me.TextCell67.DataMember = "LastTrade"
        Me.TextCell67.Bounds = New System.Drawing.Rectangle(104, 36, -1, 16)
        Me.TextCell67.Name = "GainValue"
        'RowPositive_withGain
        Me.RowPositive_withGain.CellTemplates.Add(Me.TextCell68)
        Me.RowPositive_withGain.CellTemplates.Add(Me.TextCell69)
        Me.RowPositive_withGain.CellTemplates.Add(Me.TextCell70)
        Me.RowPositive_withGain.CellTemplates.Add(Me.TextCell71)
        Me.RowPositive_withGain.CellTemplates.Add(Me.TextCell72)
        Me.RowPositive_withGain.CellTemplates.Add(Me.TextCell73)
        Me.RowPositive_withGain.Height = 54
        Me.RowPositive_withGain.Name = "RowPositive_withGain"
        'TextCell68
        Me.TextCell68.DataMember = "CustomName"
        Me.TextCell68.Bounds = New System.Drawing.Rectangle(4, 2, 130, 18)
        Me.TextCell68.Name = "CustomName"
        Me.TextCell68.TextFont = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        'TextCell69
        Me.TextCell69.Alignment = Resco.Controls.AdvancedList.Alignment.MiddleRight
        Me.TextCell69.CustomizeCell = True
        Me.TextCell69.DataMember = "LastTrade"
        Me.TextCell69.Bounds = New System.Drawing.Rectangle(134, 2, -1, 18)
        Me.TextCell69.Name = "LastTrade"
        'TextCell70
        Me.TextCell70.DataMember = "Symbol"
        Me.TextCell70.ForeColor = System.Drawing.Color.DimGray
        Me.TextCell70.Bounds = New System.Drawing.Rectangle(4, 20, 100, 16)
        Me.TextCell70.Name = "Symbol"
        'TextCell71
        Me.TextCell71.Alignment = Resco.Controls.AdvancedList.Alignment.MiddleRight
        Me.TextCell71.CustomizeCell = True
        Me.TextCell71.DataMember = "Change"
        Me.TextCell71.ForeColor = System.Drawing.Color.Green
        Me.TextCell71.Bounds = New System.Drawing.Rectangle(104, 20, -1, 16)
        Me.TextCell71.Name = "Change"
        'TextCell72
        Me.TextCell72.DataMember = "OverallQuantity"
        Me.TextCell72.Bounds = New System.Drawing.Rectangle(4, 36, 100, 16)
        Me.TextCell72.Name = "OverallQuantity"
        'TextCell73
        Me.TextCell73.Alignment = Resco.Controls.AdvancedList.Alignment.MiddleRight
        Me.TextCell73.CustomizeCell = True
        Me.TextCell73.DataMember = "LastTrade"
        Me.TextCell73.Bounds = New System.Drawing.Rectangle(104, 36, -1, 16)
        Me.TextCell73.Name = "GainValue"
        'RowNeutral_withGain
        Me.RowNeutral_withGain.CellTemplates.Add(Me.TextCell74)
        Me.RowNeutral_withGain.CellTemplates.Add(Me.TextCell75)
        Me.RowNeutral_withGain.CellTemplates.Add(Me.TextCell76)
        Me.RowNeutral_withGain.CellTemplates.Add(Me.TextCell77)
        Me.RowNeutral_withGain.CellTemplates.Add(Me.TextCell78)
        Me.RowNeutral_withGain.CellTemplates.Add(Me.TextCell79)
        Me.RowNeutral_withGain.Height = 54
        Me.RowNeutral_withGain.Name = "RowNeutral_withGain"
        'TextCell74
        Me.TextCell74.DataMember = "CustomName"
        Me.TextCell74.Bounds = New System.Drawing.Rectangle(4, 2, 130, 18)
        Me.TextCell74.Name = "CustomName"
        Me.TextCell74.TextFont = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        'TextCell75
        Me.TextCell75.Alignment = Resco.Controls.AdvancedList.Alignment.MiddleRight
        Me.TextCell75.CustomizeCell = True
        Me.TextCell75.DataMember = "LastTrade"
        Me.TextCell75.Bounds = New System.Drawing.Rectangle(134, 2, -1, 18)
        Me.TextCell75.Name = "LastTrade"
        'TextCell76
        Me.TextCell76.DataMember = "Symbol"
        Me.TextCell76.ForeColor = System.Drawing.Color.DimGray
        Me.TextCell76.Bounds = New System.Drawing.Rectangle(4, 20, 100, 16)
        Me.TextCell76.Name = "Symbol"
        'TextCell77
        Me.TextCell77.Alignment = Resco.Controls.AdvancedList.Alignment.MiddleRight
        Me.TextCell77.CustomizeCell = True
        Me.TextCell77.DataMember = "Change"
        Me.TextCell77.ForeColor = System.Drawing.Color.DimGray
        Me.TextCell77.Bounds = New System.Drawing.Rectangle(104, 20, -1, 16)
        Me.TextCell77.Name = "Change"
        'TextCell78
        Me.TextCell78.DataMember = "OverallQuantity"
        Me.TextCell78.Bounds = New System.Drawing.Rectangle(4, 36, 100, 16)
        Me.TextCell78.Name = "OverallQuantity"
        'TextCell79
        Me.TextCell79.Alignment = Resco.Controls.AdvancedList.Alignment.MiddleRight
        Me.TextCell79.CustomizeCell = True
        Me.TextCell79.DataMember = "LastTrade"
        Me.TextCell79.Bounds = New System.Drawing.Rectangle(104, 36, -1, 16)
        Me.TextCell79.Name = "GainValue"
        'RowTemplate1
        Me.RowTemplate1.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.RowTemplate1.CellTemplates.Add(Me.SeparatorCell4)
        Me.RowTemplate1.CellTemplates.Add(Me.ButtonCell32)
        Me.RowTemplate1.CellTemplates.Add(Me.ButtonCell33)
        Me.RowTemplate1.CellTemplates.Add(Me.ButtonCell34)
        Me.RowTemplate1.CellTemplates.Add(Me.ButtonCell35)
        Me.RowTemplate1.CellTemplates.Add(Me.ButtonCell36)
        Me.RowTemplate1.CellTemplates.Add(Me.ButtonCell37)
        Me.RowTemplate1.CellTemplates.Add(Me.TextCell80)
        Me.RowTemplate1.CellTemplates.Add(Me.TextCell81)
        Me.RowTemplate1.ForeColor = System.Drawing.Color.White
        Me.RowTemplate1.Height = 56
        Me.RowTemplate1.Name = "RowTemplate1"
        'SeparatorCell4
        Me.SeparatorCell4.Bounds = New System.Drawing.Rectangle(0, 0, -1, 1)
        'ButtonCell32
        Me.ButtonCell32.AutoResizeImage = True
        Me.ButtonCell32.ImageDefault = Me.ImageListFooter.Images(0)
        Me.ButtonCell32.Bounds = New System.Drawing.Rectangle(1, 22, 46, 32)
        Me.ButtonCell32.Name = "RefreshButton"
        Me.ButtonCell32.Text = "Refresh"
        'ButtonCell33
        Me.ButtonCell33.AutoResizeImage = True
        Me.ButtonCell33.ImageDefault = Me.ImageListFooter.Images(1)
        Me.ButtonCell33.Bounds = New System.Drawing.Rectangle(1, 22, 46, 32)
        Me.ButtonCell33.Name = "RefreshButtonActive"
        Me.ButtonCell33.Text = "Refreshing"
        Me.ButtonCell33.Visible = False
        'ButtonCell34
        Me.ButtonCell34.AutoResizeImage = True
        Me.ButtonCell34.ImageDefault = Me.ImageListFooter.Images(2)
        Me.ButtonCell34.Bounds = New System.Drawing.Rectangle(49, 22, 46, 32)
        Me.ButtonCell34.Name = "AddButton"
        Me.ButtonCell34.Text = "Add"
        'ButtonCell35
        Me.ButtonCell35.AutoResizeImage = True
        Me.ButtonCell35.ImageDefault = Me.ImageListFooter.Images(3)
        Me.ButtonCell35.Bounds = New System.Drawing.Rectangle(145, 22, 46, 32)
        Me.ButtonCell35.Name = "OptionsButton"
        Me.ButtonCell35.Text = "Options"
        'ButtonCell36
        Me.ButtonCell36.AutoResizeImage = True
        Me.ButtonCell36.ImageDefault = Me.ImageListFooter.Images(4)
        Me.ButtonCell36.Bounds = New System.Drawing.Rectangle(193, 22, 46, 32)
        Me.ButtonCell36.Name = "ExitButton"
        Me.ButtonCell36.Text = "Exit"
        'ButtonCell37
        Me.ButtonCell37.AutoResizeImage = True
        Me.ButtonCell37.ImageDefault = Me.ImageListFooter.Images(5)
        Me.ButtonCell37.Bounds = New System.Drawing.Rectangle(97, 22, 46, 32)
        Me.ButtonCell37.Name = "ListsButton"
        Me.ButtonCell37.Text = "Lists"
        'TextCell80
        Me.TextCell80.Bounds = New System.Drawing.Rectangle(4, 2, 100, 18)
        Me.TextCell80.Name = "FooterGainLabel"
        'TextCell81
        Me.TextCell81.Alignment = Resco.Controls.AdvancedList.Alignment.MiddleRight
        Me.TextCell81.Bounds = New System.Drawing.Rectangle(104, 2, -1, 18)
        Me.TextCell81.Name = "FooterGainValue"
        'advListNotification
        Me.advListNotification.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.advListNotification.Dock = System.Windows.Forms.DockStyle.Fill
        Me.advListNotification.FooterRow = New Resco.Controls.AdvancedList.HeaderRow(2, New String() {""})
        Me.advListNotification.HeaderRow = New Resco.Controls.AdvancedList.HeaderRow(0, New String() {""})
        Me.advListNotification.Name = "advListNotification"
        Me.advListNotification.SelectedTemplateIndex = 1
        Me.advListNotification.ShowFooter = True
        Me.advListNotification.ShowHeader = True
        Me.advListNotification.TabIndex = 1
        Me.advListNotification.TemplateIndex = 1
        Me.advListNotification.Templates.Add(Me.RowTemplate2)
        Me.advListNotification.Templates.Add(Me.Notification)
        Me.advListNotification.Templates.Add(Me.NotificationFooter)
        Me.advListNotification.TouchScrolling = True
        Me.advListNotification.TouchSensitivity = 12
        Me.advListNotification.Visible = False
        'RowTemplate2
        Me.RowTemplate2.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.RowTemplate2.CellTemplates.Add(Me.Alarms)
        Me.RowTemplate2.CellTemplates.Add(Me.ImageCell1)
        Me.RowTemplate2.ForeColor = System.Drawing.Color.White
        Me.RowTemplate2.Height = 40
        Me.RowTemplate2.Name = "RowTemplate2"
        'Alarms
        Me.Alarms.Alignment = Resco.Controls.AdvancedList.Alignment.MiddleLeft
        Me.Alarms.Bounds = New System.Drawing.Rectangle(8, 0, -1, 40)
        Me.Alarms.Name = "Alarms"
        Me.Alarms.TextFont = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        'ImageCell1
        Me.ImageCell1.Alignment = Resco.Controls.AdvancedList.Alignment.MiddleRight
        Me.ImageCell1.AutoResize = True
        Me.ImageCell1.ImageList = Me.ImageListNotifications
        Me.ImageCell1.ImageListIndex = 0
        Me.ImageCell1.Bounds = New System.Drawing.Rectangle(202, 2, 36, 36)
        'Notification
        Me.Notification.CellTemplates.Add(Me.TextCell82)
        Me.Notification.CellTemplates.Add(Me.itemSymbol)
        Me.Notification.CellTemplates.Add(Me.itemThresholdLabel)
        Me.Notification.CellTemplates.Add(Me.itemThreshold)
        Me.Notification.CellTemplates.Add(Me.itemLastTradeLabel)
        Me.Notification.CellTemplates.Add(Me.TextCell83)
        Me.Notification.CellTemplates.Add(Me.buttonDisable)
        Me.Notification.Height = 60
        Me.Notification.Name = "Notification"
        'TextCell82
        Me.TextCell82.Bounds = New System.Drawing.Rectangle(0, 4, -1, 20)
        Me.TextCell82.TextFont = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        'itemSymbol
        Me.itemSymbol.Alignment = Resco.Controls.AdvancedList.Alignment.MiddleRight
        Me.itemSymbol.Bounds = New System.Drawing.Rectangle(0, 4, -1, 20)
        Me.itemSymbol.TextFont = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        'itemThresholdLabel
        Me.itemThresholdLabel.Bounds = New System.Drawing.Rectangle(0, 24, -1, 20)
        'itemThreshold
        Me.itemThreshold.Alignment = Resco.Controls.AdvancedList.Alignment.MiddleRight
        Me.itemThreshold.CustomizeCell = True
        Me.itemThreshold.Bounds = New System.Drawing.Rectangle(0, 24, 200, 20)
        Me.itemThreshold.Name = "itemThreshold"
        Me.itemThreshold.TextFont = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        'itemLastTradeLabel
        Me.itemLastTradeLabel.Bounds = New System.Drawing.Rectangle(0, 40, -1, 20)
        'TextCell83
        Me.TextCell83.Alignment = Resco.Controls.AdvancedList.Alignment.MiddleRight
        Me.TextCell83.CustomizeCell = True
        Me.TextCell83.Bounds = New System.Drawing.Rectangle(0, 40, 200, 20)
        Me.TextCell83.Name = "itemLastTrade"
        Me.TextCell83.TextFont = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        'buttonDisable
        Me.buttonDisable.AutoResizeImage = True
        Me.buttonDisable.ImageDefault = Me.ImageListNotifications.Images(1)
        Me.buttonDisable.Bounds = New System.Drawing.Rectangle(204, 24, 32, 32)
        Me.buttonDisable.Name = "buttonDisable"
        Me.buttonDisable.Text = "Off"
        'NotificationFooter
        Me.NotificationFooter.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.NotificationFooter.CellTemplates.Add(Me.buttonExit)
        Me.NotificationFooter.ForeColor = System.Drawing.Color.White
        Me.NotificationFooter.Height = 40
        Me.NotificationFooter.Name = "NotificationFooter"
        'buttonExit
        Me.buttonExit.AutoResizeImage = True
        Me.buttonExit.ImageDefault = Me.ImageListNotifications.Images(2)
        Me.buttonExit.Bounds = New System.Drawing.Rectangle(160, 4, 76, 32)
        Me.buttonExit.Name = "buttonExit"
        Me.buttonExit.Text = "Close"
        'dviewMain
        Me.dviewMain.DisabledForeColor = System.Drawing.Color.Gray
        Me.dviewMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dviewMain.Items.Add(Me.itemName)
        Me.dviewMain.Items.Add(Me.itemEmpty11)
        Me.dviewMain.Items.Add(Me.itemLastTrade)
        Me.dviewMain.Items.Add(Me.itemChange)
        Me.dviewMain.Items.Add(Me.itemPrevClose)
        Me.dviewMain.Items.Add(Me.itemOpen)
        Me.dviewMain.Items.Add(Me.itemGeld)
        Me.dviewMain.Items.Add(Me.itemBrief)
        Me.dviewMain.Items.Add(Me.itemDaysRange)
        Me.dviewMain.Items.Add(Me.itemYearRange)
        Me.dviewMain.Items.Add(Me.itemVolume)
        Me.dviewMain.Items.Add(Me.item1yTarget)
        Me.dviewMain.Items.Add(Me.itemEmpty12)
        Me.dviewMain.Items.Add(Me.itemLastUpdate)
        Me.dviewMain.Items.Add(Me.itemEmpty2)
        Me.dviewMain.Items.Add(Me.itemClosedView)
        Me.dviewMain.Items.Add(Me.itemUpdatedView)
        Me.dviewMain.Items.Add(Me.itemEmpty1)
        Me.dviewMain.Items.Add(Me.itemUpdateEmpty2)
        Me.dviewMain.Items.Add(Me.itemListCreate)
        Me.dviewMain.Items.Add(Me.itemListDelete)
        Me.dviewMain.Name = "dviewMain"
        Me.dviewMain.TabIndex = 2
        Me.dviewMain.TouchScrolling = True
        Me.dviewMain.TouchSensitivity = 12
        Me.dviewMain.Visible = False
        'itemName
        Me.itemName.DataMember = "CustomName"
        Me.itemName.Height = 29
        Me.itemName.LabelHeight = 0
        Me.itemName.Name = "itemName"
        Me.itemName.ReadOnly = True
        Me.itemName.Style = Resco.Controls.DetailView.RescoItemStyle.HeaderLine
        Me.itemName.TextFont = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        'itemEmpty11
        Me.itemEmpty11.Enabled = False
        Me.itemEmpty11.Height = 8
        Me.itemEmpty11.ItemBorder = Resco.Controls.DetailView.ItemBorder.None
        Me.itemEmpty11.Name = "itemEmpty11"
        'itemLastTrade
        Me.itemLastTrade.DataMember = "LastTrade"
        Me.itemLastTrade.Label = "Last trade"
        Me.itemLastTrade.LabelForeColor = System.Drawing.Color.DimGray
        Me.itemLastTrade.Name = "itemLastTrade"
        Me.itemLastTrade.ReadOnly = True
        'itemChange
        Me.itemChange.DataMember = "Change"
        Me.itemChange.Label = "Change"
        Me.itemChange.LabelForeColor = System.Drawing.Color.DimGray
        Me.itemChange.Name = "itemChange"
        Me.itemChange.NewLine = False
        Me.itemChange.ReadOnly = True
        'itemPrevClose
        Me.itemPrevClose.DataMember = "PreviousClose"
        Me.itemPrevClose.Label = "Previous close"
        Me.itemPrevClose.LabelForeColor = System.Drawing.Color.DimGray
        Me.itemPrevClose.Name = "itemPrevClose"
        Me.itemPrevClose.ReadOnly = True
        'itemOpen
        Me.itemOpen.DataMember = "Open"
        Me.itemOpen.Label = "Open"
        Me.itemOpen.LabelForeColor = System.Drawing.Color.DimGray
        Me.itemOpen.Name = "itemOpen"
        Me.itemOpen.NewLine = False
        Me.itemOpen.ReadOnly = True
        'itemGeld
        Me.itemGeld.DataMember = "Bid"
        Me.itemGeld.Label = "Bid"
        Me.itemGeld.LabelForeColor = System.Drawing.Color.DimGray
        Me.itemGeld.Name = "itemGeld"
        Me.itemGeld.ReadOnly = True
        'itemBrief
        Me.itemBrief.DataMember = "Ask"
        Me.itemBrief.Label = "Ask"
        Me.itemBrief.LabelForeColor = System.Drawing.Color.DimGray
        Me.itemBrief.Name = "itemBrief"
        Me.itemBrief.NewLine = False
        Me.itemBrief.ReadOnly = True
        'itemDaysRange
        Me.itemDaysRange.DataMember = "DaysRange"
        Me.itemDaysRange.Label = "Day's range"
        Me.itemDaysRange.LabelForeColor = System.Drawing.Color.DimGray
        Me.itemDaysRange.Name = "itemDaysRange"
        Me.itemDaysRange.ReadOnly = True
        'itemYearRange
        Me.itemYearRange.DataMember = "YearRange"
        Me.itemYearRange.Label = "52 week range"
        Me.itemYearRange.LabelForeColor = System.Drawing.Color.DimGray
        Me.itemYearRange.Name = "itemYearRange"
        Me.itemYearRange.NewLine = False
        Me.itemYearRange.ReadOnly = True
        'itemVolume
        Me.itemVolume.DataMember = "Volume"
        Me.itemVolume.Label = "Volume"
        Me.itemVolume.LabelForeColor = System.Drawing.Color.DimGray
        Me.itemVolume.Name = "itemVolume"
        Me.itemVolume.ReadOnly = True
        'item1yTarget
        Me.item1yTarget.DataMember = "OneYearTarget"
        Me.item1yTarget.Label = "1 year target"
        Me.item1yTarget.LabelForeColor = System.Drawing.Color.DimGray
        Me.item1yTarget.Name = "item1yTarget"
        Me.item1yTarget.NewLine = False
        Me.item1yTarget.ReadOnly = True
        'itemEmpty12
        Me.itemEmpty12.Enabled = False
        Me.itemEmpty12.Height = 8
        Me.itemEmpty12.ItemBorder = Resco.Controls.DetailView.ItemBorder.None
        Me.itemEmpty12.Name = "itemEmpty12"
        'itemLastUpdate
        Me.itemLastUpdate.Label = "Last refresh"
        Me.itemLastUpdate.LabelForeColor = System.Drawing.Color.DimGray
        Me.itemLastUpdate.Name = "itemLastUpdate"
        Me.itemLastUpdate.ReadOnly = True
        'itemEmpty2
        Me.itemEmpty2.Enabled = False
        Me.itemEmpty2.Height = 8
        Me.itemEmpty2.ItemBorder = Resco.Controls.DetailView.ItemBorder.None
        Me.itemEmpty2.Name = "itemEmpty2"
        'itemClosedView
        Me.itemClosedView.Name = "itemClosedView"
        Me.itemClosedView.Text = "Close"
        'itemUpdatedView
        Me.itemUpdatedView.Name = "itemUpdatedView"
        Me.itemUpdatedView.NewLine = False
        Me.itemUpdatedView.Text = "Refresh"
        'itemEmpty1
        Me.itemEmpty1.Enabled = False
        Me.itemEmpty1.Height = 0
        Me.itemEmpty1.ItemBorder = Resco.Controls.DetailView.ItemBorder.None
        Me.itemEmpty1.Name = "itemEmpty1"
        'itemUpdateEmpty2
        Me.itemUpdateEmpty2.Enabled = False
        Me.itemUpdateEmpty2.Height = 0
        Me.itemUpdateEmpty2.ItemBorder = Resco.Controls.DetailView.ItemBorder.None
        Me.itemUpdateEmpty2.Name = "itemUpdateEmpty2"
        'itemListCreate
        Me.itemListCreate.Enabled = False
        Me.itemListCreate.Height = 0
        Me.itemListCreate.ItemBorder = Resco.Controls.DetailView.ItemBorder.None
        Me.itemListCreate.Name = "itemListCreate"
        'itemListDelete
        Me.itemListDelete.Enabled = False
        Me.itemListDelete.Height = 0
        Me.itemListDelete.ItemBorder = Resco.Controls.DetailView.ItemBorder.None
        Me.itemListDelete.Name = "itemListDelete"
        'labListEmpty
        Me.labListEmpty.Bounds = New System.Drawing.Rectangle(0, 120, 240, 20)
        Me.labListEmpty.Name = "labListEmpty"
        Me.labListEmpty.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.labListEmpty.Visible = False
        'timerStart
        Me.timerStart.Interval = 200
        'timerNotification
        Me.timerNotification.Interval = 1000
        'frmMain
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(240, 294)
        Me.ContextMenu = Me.ContextMenuMain
        Me.Controls.Add(Me.labListEmpty)
        Me.Controls.Add(Me.advListNotification)
        Me.Controls.Add(Me.dviewMain)
        Me.Controls.Add(Me.advlistMain)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmMain"
        Me.Text = "EasyShares"
        Me.ResumeLayout(False)
    End Sub

#End Region

End Class
