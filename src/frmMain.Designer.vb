<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Every control below is declared WithEvents, so its events can be handled elsewhere with
    ''' Handles clauses. Assigning a new instance to one of these fields moves those handlers to the
    ''' new object, and assigning Nothing detaches them. The form designer regenerates this region,
    ''' so hand edits between the region markers can be lost when the form is reopened in the
    ''' designer.
    ''' </summary>
    Friend WithEvents advlistMain As Resco.Controls.AdvancedList.AdvancedList
    Friend WithEvents dviewMain As Resco.Controls.DetailView.DetailView
    Friend WithEvents itemListCreate As Resco.Controls.DetailView.ItemTextBox
    Friend WithEvents itemUpdateEmpty2 As Resco.Controls.DetailView.ItemTextBox
    Friend WithEvents itemListDelete As Resco.Controls.DetailView.ItemTextBox
    Friend WithEvents itemEmpty1 As Resco.Controls.DetailView.ItemTextBox
    Friend WithEvents inputpanelMain As Microsoft.WindowsCE.Forms.InputPanel
    Friend WithEvents ImageListMain As System.Windows.Forms.ImageList
    Friend WithEvents ImageListFooter As System.Windows.Forms.ImageList
    Friend WithEvents ContextMenuMain As System.Windows.Forms.ContextMenu
    Friend WithEvents ContextBuySell As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem7 As System.Windows.Forms.MenuItem
    Friend WithEvents ContextOptions As System.Windows.Forms.MenuItem
    Friend WithEvents ContextAutoUpdate As System.Windows.Forms.MenuItem
    Friend WithEvents Context10sec As System.Windows.Forms.MenuItem
    Friend WithEvents Context30sec As System.Windows.Forms.MenuItem
    Friend WithEvents Context1min As System.Windows.Forms.MenuItem
    Friend WithEvents Context5min As System.Windows.Forms.MenuItem
    Friend WithEvents Context30min As System.Windows.Forms.MenuItem
    Friend WithEvents Context1hour As System.Windows.Forms.MenuItem
    Friend WithEvents Context2hours As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem22 As System.Windows.Forms.MenuItem
    Friend WithEvents ContextManual As System.Windows.Forms.MenuItem
    Friend WithEvents ContextLists As System.Windows.Forms.MenuItem
    Friend WithEvents ContextListCreate As System.Windows.Forms.MenuItem
    Friend WithEvents ContextListDelete As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem10 As System.Windows.Forms.MenuItem
    Friend WithEvents ContextUpdate As System.Windows.Forms.MenuItem
    Friend WithEvents ContextInfo As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem13 As System.Windows.Forms.MenuItem
    Friend WithEvents ContextExit As System.Windows.Forms.MenuItem
    Friend WithEvents itemName As Resco.Controls.DetailView.ItemTextBox
    Friend WithEvents itemEmpty11 As Resco.Controls.DetailView.ItemTextBox
    Friend WithEvents itemLastTrade As Resco.Controls.DetailView.ItemTextBox
    Friend WithEvents itemChange As Resco.Controls.DetailView.ItemTextBox
    Friend WithEvents itemPrevClose As Resco.Controls.DetailView.ItemTextBox
    Friend WithEvents itemOpen As Resco.Controls.DetailView.ItemTextBox
    Friend WithEvents itemGeld As Resco.Controls.DetailView.ItemTextBox
    Friend WithEvents itemBrief As Resco.Controls.DetailView.ItemTextBox
    Friend WithEvents itemDaysRange As Resco.Controls.DetailView.ItemTextBox
    Friend WithEvents itemYearRange As Resco.Controls.DetailView.ItemTextBox
    Friend WithEvents itemVolume As Resco.Controls.DetailView.ItemTextBox
    Friend WithEvents item1yTarget As Resco.Controls.DetailView.ItemTextBox
    Friend WithEvents itemEmpty12 As Resco.Controls.DetailView.ItemTextBox
    Friend WithEvents itemClosedView As Resco.Controls.DetailView.ItemLink
    ''' <summary>
    ''' notifyMain is declared WithEvents, but notify near the end of the class is not. Handles
    ''' clauses work only with notifyMain; events from notify need AddHandler, and a matching
    ''' RemoveHandler when that object is replaced.
    ''' </summary>
    Friend WithEvents notifyMain As Microsoft.WindowsCE.Forms.Notification
    Friend WithEvents ContextNotifications As System.Windows.Forms.MenuItem
    Friend WithEvents RowNeutral As Resco.Controls.AdvancedList.RowTemplate
    Friend WithEvents TextCell1 As Resco.Controls.AdvancedList.TextCell
    Friend WithEvents TextCell2 As Resco.Controls.AdvancedList.TextCell
    Friend WithEvents TextCell3 As Resco.Controls.AdvancedList.TextCell
    Friend WithEvents TextCell4 As Resco.Controls.AdvancedList.TextCell
    Friend WithEvents RowPositive As Resco.Controls.AdvancedList.RowTemplate
    Friend WithEvents TextCell5 As Resco.Controls.AdvancedList.TextCell
    Friend WithEvents TextCell6 As Resco.Controls.AdvancedList.TextCell
    Friend WithEvents TextCell7 As Resco.Controls.AdvancedList.TextCell
    Friend WithEvents TextCell8 As Resco.Controls.AdvancedList.TextCell
    Friend WithEvents RowNegative As Resco.Controls.AdvancedList.RowTemplate
    Friend WithEvents TextCell9 As Resco.Controls.AdvancedList.TextCell
    Friend WithEvents TextCell10 As Resco.Controls.AdvancedList.TextCell
    Friend WithEvents TextCell11 As Resco.Controls.AdvancedList.TextCell
    Friend WithEvents TextCell12 As Resco.Controls.AdvancedList.TextCell
    Friend WithEvents Footer As Resco.Controls.AdvancedList.RowTemplate
    Friend WithEvents SeparatorCell1 As Resco.Controls.AdvancedList.SeparatorCell
    Friend WithEvents ButtonCell1 As Resco.Controls.AdvancedList.ButtonCell
    Friend WithEvents ButtonCell2 As Resco.Controls.AdvancedList.ButtonCell
    Friend WithEvents ButtonCell3 As Resco.Controls.AdvancedList.ButtonCell
    Friend WithEvents ButtonCell4 As Resco.Controls.AdvancedList.ButtonCell
    Friend WithEvents ButtonCell5 As Resco.Controls.AdvancedList.ButtonCell
    Friend WithEvents ButtonCell6 As Resco.Controls.AdvancedList.ButtonCell
    Friend WithEvents Header As Resco.Controls.AdvancedList.RowTemplate
    Friend WithEvents TextCell13 As Resco.Controls.AdvancedList.TextCell
    Friend WithEvents ButtonCell7 As Resco.Controls.AdvancedList.ButtonCell
    Friend WithEvents SeparatorCell2 As Resco.Controls.AdvancedList.SeparatorCell
    Friend WithEvents TextCell14 As Resco.Controls.AdvancedList.TextCell
    Friend WithEvents TextCell15 As Resco.Controls.AdvancedList.TextCell
    Friend WithEvents RowSelectedNegative As Resco.Controls.AdvancedList.RowTemplate
    Friend WithEvents TextCell16 As Resco.Controls.AdvancedList.TextCell
    Friend WithEvents TextCell17 As Resco.Controls.AdvancedList.TextCell
    Friend WithEvents TextCell18 As Resco.Controls.AdvancedList.TextCell
    Friend WithEvents TextCell19 As Resco.Controls.AdvancedList.TextCell
    Friend WithEvents TextCell20 As Resco.Controls.AdvancedList.TextCell
    Friend WithEvents TextCell21 As Resco.Controls.AdvancedList.TextCell
    Friend WithEvents TextCell22 As Resco.Controls.AdvancedList.TextCell
    Friend WithEvents TextCell23 As Resco.Controls.AdvancedList.TextCell
    Friend WithEvents TextCell24 As Resco.Controls.AdvancedList.TextCell
    Friend WithEvents TextCell25 As Resco.Controls.AdvancedList.TextCell
    Friend WithEvents Cell1 As Resco.Controls.AdvancedList.Cell
    Friend WithEvents ButtonCell8 As Resco.Controls.AdvancedList.ButtonCell
    Friend WithEvents ButtonCell9 As Resco.Controls.AdvancedList.ButtonCell
    Friend WithEvents ButtonCell10 As Resco.Controls.AdvancedList.ButtonCell
    Friend WithEvents ButtonCell11 As Resco.Controls.AdvancedList.ButtonCell
    Friend WithEvents RowSelectedPositive As Resco.Controls.AdvancedList.RowTemplate
    Friend WithEvents TextCell26 As Resco.Controls.AdvancedList.TextCell
    Friend WithEvents TextCell27 As Resco.Controls.AdvancedList.TextCell
    Friend WithEvents TextCell28 As Resco.Controls.AdvancedList.TextCell
    Friend WithEvents TextCell29 As Resco.Controls.AdvancedList.TextCell
    Friend WithEvents TextCell30 As Resco.Controls.AdvancedList.TextCell
    Friend WithEvents TextCell31 As Resco.Controls.AdvancedList.TextCell
    Friend WithEvents TextCell32 As Resco.Controls.AdvancedList.TextCell
    Friend WithEvents TextCell33 As Resco.Controls.AdvancedList.TextCell
    Friend WithEvents TextCell34 As Resco.Controls.AdvancedList.TextCell
    Friend WithEvents TextCell35 As Resco.Controls.AdvancedList.TextCell
    Friend WithEvents Cell2 As Resco.Controls.AdvancedList.Cell
    Friend WithEvents ButtonCell12 As Resco.Controls.AdvancedList.ButtonCell
    Friend WithEvents ButtonCell13 As Resco.Controls.AdvancedList.ButtonCell
    Friend WithEvents ButtonCell14 As Resco.Controls.AdvancedList.ButtonCell
    Friend WithEvents ButtonCell15 As Resco.Controls.AdvancedList.ButtonCell
    Friend WithEvents RowSelectedNeutral As Resco.Controls.AdvancedList.RowTemplate
    Friend WithEvents TextCell36 As Resco.Controls.AdvancedList.TextCell
    Friend WithEvents TextCell37 As Resco.Controls.AdvancedList.TextCell
    Friend WithEvents TextCell38 As Resco.Controls.AdvancedList.TextCell
    Friend WithEvents TextCell39 As Resco.Controls.AdvancedList.TextCell
    Friend WithEvents TextCell40 As Resco.Controls.AdvancedList.TextCell
    Friend WithEvents TextCell41 As Resco.Controls.AdvancedList.TextCell
    Friend WithEvents TextCell42 As Resco.Controls.AdvancedList.TextCell
    Friend WithEvents TextCell43 As Resco.Controls.AdvancedList.TextCell
    Friend WithEvents TextCell44 As Resco.Controls.AdvancedList.TextCell
    Friend WithEvents TextCell45 As Resco.Controls.AdvancedList.TextCell
    Friend WithEvents Cell3 As Resco.Controls.AdvancedList.Cell
    Friend WithEvents ButtonCell16 As Resco.Controls.AdvancedList.ButtonCell
    Friend WithEvents ButtonCell17 As Resco.Controls.AdvancedList.ButtonCell
    Friend WithEvents ButtonCell18 As Resco.Controls.AdvancedList.ButtonCell
    Friend WithEvents ButtonCell19 As Resco.Controls.AdvancedList.ButtonCell
    Friend WithEvents RowSelectedNegative_withoutGain As Resco.Controls.AdvancedList.RowTemplate
    Friend WithEvents TextCell46 As Resco.Controls.AdvancedList.TextCell
    Friend WithEvents TextCell47 As Resco.Controls.AdvancedList.TextCell
    Friend WithEvents TextCell48 As Resco.Controls.AdvancedList.TextCell
    Friend WithEvents TextCell49 As Resco.Controls.AdvancedList.TextCell
    Friend WithEvents Cell4 As Resco.Controls.AdvancedList.Cell
    Friend WithEvents ButtonCell20 As Resco.Controls.AdvancedList.ButtonCell
    Friend WithEvents ButtonCell21 As Resco.Controls.AdvancedList.ButtonCell
    Friend WithEvents ButtonCell22 As Resco.Controls.AdvancedList.ButtonCell
    Friend WithEvents ButtonCell23 As Resco.Controls.AdvancedList.ButtonCell
    Friend WithEvents RowSelectedPositive_withoutGain As Resco.Controls.AdvancedList.RowTemplate
    Friend WithEvents TextCell50 As Resco.Controls.AdvancedList.TextCell
    Friend WithEvents TextCell51 As Resco.Controls.AdvancedList.TextCell
    Friend WithEvents TextCell52 As Resco.Controls.AdvancedList.TextCell
    Friend WithEvents TextCell53 As Resco.Controls.AdvancedList.TextCell
    Friend WithEvents Cell5 As Resco.Controls.AdvancedList.Cell
    Friend WithEvents ButtonCell24 As Resco.Controls.AdvancedList.ButtonCell
    Friend WithEvents ButtonCell25 As Resco.Controls.AdvancedList.ButtonCell
    Friend WithEvents ButtonCell26 As Resco.Controls.AdvancedList.ButtonCell
    Friend WithEvents ButtonCell27 As Resco.Controls.AdvancedList.ButtonCell
    Friend WithEvents RowSelectedNeutral_withoutGain As Resco.Controls.AdvancedList.RowTemplate
    Friend WithEvents TextCell54 As Resco.Controls.AdvancedList.TextCell
    Friend WithEvents TextCell55 As Resco.Controls.AdvancedList.TextCell
    Friend WithEvents TextCell56 As Resco.Controls.AdvancedList.TextCell
    Friend WithEvents TextCell57 As Resco.Controls.AdvancedList.TextCell
    Friend WithEvents Cell6 As Resco.Controls.AdvancedList.Cell
    Friend WithEvents ButtonCell28 As Resco.Controls.AdvancedList.ButtonCell
    Friend WithEvents ButtonCell29 As Resco.Controls.AdvancedList.ButtonCell
    Friend WithEvents ButtonCell30 As Resco.Controls.AdvancedList.ButtonCell
    Friend WithEvents ButtonCell31 As Resco.Controls.AdvancedList.ButtonCell
    Friend WithEvents FooterGain As Resco.Controls.AdvancedList.RowTemplate
    Friend WithEvents TextCell58 As Resco.Controls.AdvancedList.TextCell
    Friend WithEvents TextCell59 As Resco.Controls.AdvancedList.TextCell
    Friend WithEvents TextCell60 As Resco.Controls.AdvancedList.TextCell
    Friend WithEvents TextCell61 As Resco.Controls.AdvancedList.TextCell
    Friend WithEvents SeparatorCell3 As Resco.Controls.AdvancedList.SeparatorCell
    Friend WithEvents RowNegative_withGain As Resco.Controls.AdvancedList.RowTemplate
    Friend WithEvents TextCell62 As Resco.Controls.AdvancedList.TextCell
    Friend WithEvents TextCell63 As Resco.Controls.AdvancedList.TextCell
    Friend WithEvents TextCell64 As Resco.Controls.AdvancedList.TextCell
    Friend WithEvents TextCell65 As Resco.Controls.AdvancedList.TextCell
    Friend WithEvents TextCell66 As Resco.Controls.AdvancedList.TextCell
    Friend WithEvents TextCell67 As Resco.Controls.AdvancedList.TextCell
    Friend WithEvents RowPositive_withGain As Resco.Controls.AdvancedList.RowTemplate
    Friend WithEvents TextCell68 As Resco.Controls.AdvancedList.TextCell
    Friend WithEvents TextCell69 As Resco.Controls.AdvancedList.TextCell
    Friend WithEvents TextCell70 As Resco.Controls.AdvancedList.TextCell
    Friend WithEvents TextCell71 As Resco.Controls.AdvancedList.TextCell
    Friend WithEvents TextCell72 As Resco.Controls.AdvancedList.TextCell
    Friend WithEvents TextCell73 As Resco.Controls.AdvancedList.TextCell
    Friend WithEvents RowNeutral_withGain As Resco.Controls.AdvancedList.RowTemplate
    Friend WithEvents TextCell74 As Resco.Controls.AdvancedList.TextCell
    Friend WithEvents TextCell75 As Resco.Controls.AdvancedList.TextCell
    Friend WithEvents TextCell76 As Resco.Controls.AdvancedList.TextCell
    Friend WithEvents TextCell77 As Resco.Controls.AdvancedList.TextCell
    Friend WithEvents TextCell78 As Resco.Controls.AdvancedList.TextCell
    Friend WithEvents TextCell79 As Resco.Controls.AdvancedList.TextCell
    Friend WithEvents RowTemplate1 As Resco.Controls.AdvancedList.RowTemplate
    Friend WithEvents SeparatorCell4 As Resco.Controls.AdvancedList.SeparatorCell
    Friend WithEvents ButtonCell32 As Resco.Controls.AdvancedList.ButtonCell
    Friend WithEvents ButtonCell33 As Resco.Controls.AdvancedList.ButtonCell
    Friend WithEvents ButtonCell34 As Resco.Controls.AdvancedList.ButtonCell
    Friend WithEvents ButtonCell35 As Resco.Controls.AdvancedList.ButtonCell
    Friend WithEvents ButtonCell36 As Resco.Controls.AdvancedList.ButtonCell
    Friend WithEvents ButtonCell37 As Resco.Controls.AdvancedList.ButtonCell
    Friend WithEvents TextCell80 As Resco.Controls.AdvancedList.TextCell
    Friend WithEvents TextCell81 As Resco.Controls.AdvancedList.TextCell
    Friend WithEvents PreviousCloseValue As Resco.Controls.AdvancedList.TextCell
    Friend WithEvents PreviousClose As Resco.Controls.AdvancedList.TextCell
    Friend WithEvents DaysRange As Resco.Controls.AdvancedList.TextCell
    Friend WithEvents DaysRangeValue As Resco.Controls.AdvancedList.TextCell
    Friend WithEvents Volume As Resco.Controls.AdvancedList.TextCell
    Friend WithEvents VolumeValue As Resco.Controls.AdvancedList.TextCell
    Friend WithEvents PreviousClose2 As Resco.Controls.AdvancedList.TextCell
    Friend WithEvents PreviousCloseValue2 As Resco.Controls.AdvancedList.TextCell
    Friend WithEvents DaysRange2 As Resco.Controls.AdvancedList.TextCell
    Friend WithEvents DaysRangeValue2 As Resco.Controls.AdvancedList.TextCell
    Friend WithEvents Volume2 As Resco.Controls.AdvancedList.TextCell
    Friend WithEvents VolumeValue2 As Resco.Controls.AdvancedList.TextCell
    Friend WithEvents PreviousClose3 As Resco.Controls.AdvancedList.TextCell
    Friend WithEvents PreviousCloseValue3 As Resco.Controls.AdvancedList.TextCell
    Friend WithEvents DaysRange3 As Resco.Controls.AdvancedList.TextCell
    Friend WithEvents DaysRangeValue3 As Resco.Controls.AdvancedList.TextCell
    Friend WithEvents Volume3 As Resco.Controls.AdvancedList.TextCell
    Friend WithEvents VolumeValue3 As Resco.Controls.AdvancedList.TextCell
    Friend WithEvents labListEmpty As System.Windows.Forms.Label
    ''' <summary>
    ''' These are Windows Forms timers, so their Tick handlers run on the UI thread. The handlers
    ''' can update the lists directly, but a slow handler, such as one waiting on the network,
    ''' freezes the form until it returns.
    ''' </summary>
    Friend WithEvents timerStart As System.Windows.Forms.Timer
    Friend WithEvents timerNotification As System.Windows.Forms.Timer
    Friend WithEvents advListNotification As Resco.Controls.AdvancedList.AdvancedList
    Friend WithEvents RowTemplate2 As Resco.Controls.AdvancedList.RowTemplate
    Friend WithEvents Alarms As Resco.Controls.AdvancedList.TextCell
    Friend WithEvents ImageCell1 As Resco.Controls.AdvancedList.ImageCell
    Friend WithEvents Notification As Resco.Controls.AdvancedList.RowTemplate
    Friend WithEvents TextCell82 As Resco.Controls.AdvancedList.TextCell
    ''' <summary>
    ''' Although these carry the item prefix like the DetailView fields above, they are AdvancedList
    ''' TextCells. They belong to a row template and have none of the ItemTextBox members.
    ''' </summary>
    Friend WithEvents itemSymbol As Resco.Controls.AdvancedList.TextCell
    Friend WithEvents itemThresholdLabel As Resco.Controls.AdvancedList.TextCell
    Friend WithEvents itemThreshold As Resco.Controls.AdvancedList.TextCell
    Friend WithEvents itemLastTradeLabel As Resco.Controls.AdvancedList.TextCell
    Friend WithEvents TextCell83 As Resco.Controls.AdvancedList.TextCell
    ''' <summary>
    ''' buttonDisable and buttonExit are AdvancedList ButtonCells inside row templates, not
    ''' standalone Windows Forms buttons. A press is raised through the list control, not as a Click
    ''' on this field.
    ''' </summary>
    Friend WithEvents buttonDisable As Resco.Controls.AdvancedList.ButtonCell
    Friend WithEvents ImageListNotifications As System.Windows.Forms.ImageList
    Friend WithEvents NotificationFooter As Resco.Controls.AdvancedList.RowTemplate
    Friend WithEvents buttonExit As Resco.Controls.AdvancedList.ButtonCell
    Friend WithEvents itemUpdatedView As Resco.Controls.DetailView.ItemLink
    Friend WithEvents itemLastUpdate As Resco.Controls.DetailView.ItemTextBox
    Friend WithEvents itemEmpty2 As Resco.Controls.DetailView.ItemTextBox
    Friend WithEvents Context10min As System.Windows.Forms.MenuItem
#End Region

    ''' <summary>
    ''' This Notification is separate from notifyMain. Showing or hiding one does not affect the
    ''' other.
    ''' </summary>
    Private notify As Microsoft.WindowsCE.Forms.Notification
End Class
