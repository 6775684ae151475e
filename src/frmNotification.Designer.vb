<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmNotification
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmNotification))
        Me.menuNotification = New System.Windows.Forms.MainMenu
        Me.menuClose = New System.Windows.Forms.MenuItem
        Me.advListNotification = New Resco.Controls.AdvancedList.AdvancedList
        Me.Header = New Resco.Controls.AdvancedList.RowTemplate
        Me.Alarms = New Resco.Controls.AdvancedList.TextCell
        Me.ImageCell1 = New Resco.Controls.AdvancedList.ImageCell
        Me.ImageListNotifications = New System.Windows.Forms.ImageList
        Me.Notification = New Resco.Controls.AdvancedList.RowTemplate
        Me.itemName = New Resco.Controls.AdvancedList.TextCell
        Me.itemSymbol = New Resco.Controls.AdvancedList.TextCell
        Me.itemThresholdLabel = New Resco.Controls.AdvancedList.TextCell
        Me.itemThreshold = New Resco.Controls.AdvancedList.TextCell
        Me.itemLastTradeLabel = New Resco.Controls.AdvancedList.TextCell
        Me.itemLastTrade = New Resco.Controls.AdvancedList.TextCell
        Me.buttonDisable = New Resco.Controls.AdvancedList.ButtonCell
        Me.SuspendLayout()
        '
        'menuNotification
        '
        Me.menuNotification.MenuItems.Add(Me.menuClose)
        '
        'menuClose
        '
        Me.menuClose.Text = "Schliessen"
        '
        'advListNotification
        '
        Me.advListNotification.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.advListNotification.DataRows.Clear()
        Me.advListNotification.DataRows.Add(New Resco.Controls.AdvancedList.Row(1, 0, -1, -1, New String() {resources.GetString("advListNotification.DataRows"), resources.GetString("advListNotification.DataRows1"), resources.GetString("advListNotification.DataRows2"), resources.GetString("advListNotification.DataRows3"), resources.GetString("advListNotification.DataRows4"), resources.GetString("advListNotification.DataRows5")}))
        Me.advListNotification.Dock = System.Windows.Forms.DockStyle.Fill
        Me.advListNotification.HeaderRow = New Resco.Controls.AdvancedList.HeaderRow(0, New String() {resources.GetString("advListNotification.HeaderRow")})
        Me.advListNotification.Bounds = New System.Drawing.Rectangle(0, 0, 240, 268)
        Me.advListNotification.Name = "advListNotification"
        Me.advListNotification.SelectedTemplateIndex = 1
        Me.advListNotification.ShowHeader = True
        Me.advListNotification.TabIndex = 0
        Me.advListNotification.Templates.Add(Me.Header)
        Me.advListNotification.Templates.Add(Me.Notification)
        Me.advListNotification.TouchScrolling = True
        Me.advListNotification.TouchSensitivity = CType(12, Byte)
        '
        'Header
        '
        Me.Header.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.Header.CellTemplates.Add(Me.Alarms)
        Me.Header.CellTemplates.Add(Me.ImageCell1)
        Me.Header.ForeColor = System.Drawing.Color.White
        Me.Header.Height = 40
        Me.Header.Name = "Header"
        '
        'Alarms
        '
        Me.Alarms.Alignment = Resco.Controls.AdvancedList.Alignment.MiddleLeft
        Me.Alarms.ForeColor = System.Drawing.Color.White
        Me.Alarms.Bounds = New System.Drawing.Rectangle(8, 0, -1, 40)
        Me.Alarms.Name = "Alarms"
        Me.Alarms.TextFont = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        '
        'ImageCell1
        '
        Me.ImageCell1.Alignment = Resco.Controls.AdvancedList.Alignment.MiddleRight
        Me.ImageCell1.AutoResize = True
        Me.ImageCell1.ImageList = Me.ImageListNotifications
        Me.ImageCell1.ImageListIndex = 0
        Me.ImageCell1.Bounds = New System.Drawing.Rectangle(202, 2, 36, 36)
        Me.ImageCell1.Name = Nothing
        '
        'ImageListNotifications
        '
        Me.ImageListNotifications.ImageSize = New System.Drawing.Size(64, 64)
        Me.ImageListNotifications.Images.Clear()
        Me.ImageListNotifications.Images.Add(CType(resources.GetObject("resource"), System.Drawing.Image))
        '
        'Notification
        '
        Me.Notification.CellTemplates.Add(Me.itemName)
        Me.Notification.CellTemplates.Add(Me.itemSymbol)
        Me.Notification.CellTemplates.Add(Me.itemThresholdLabel)
        Me.Notification.CellTemplates.Add(Me.itemThreshold)
        Me.Notification.CellTemplates.Add(Me.itemLastTradeLabel)
        Me.Notification.CellTemplates.Add(Me.itemLastTrade)
        Me.Notification.CellTemplates.Add(Me.buttonDisable)
        Me.Notification.Height = 60
        Me.Notification.Name = "Notification"
        '
        'itemName
        '
        Me.itemName.Bounds = New System.Drawing.Rectangle(0, 4, -1, 20)
        Me.itemName.TextFont = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        '
        'itemSymbol
        '
        Me.itemSymbol.Alignment = Resco.Controls.AdvancedList.Alignment.MiddleRight
        Me.itemSymbol.Bounds = New System.Drawing.Rectangle(0, 4, -1, 20)
        Me.itemSymbol.Name = Nothing
        Me.itemSymbol.TextFont = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        '
        'itemThresholdLabel
        '
        Me.itemThresholdLabel.CustomizeCell = True
        Me.itemThresholdLabel.Bounds = New System.Drawing.Rectangle(0, 24, -1, 20)
        Me.itemThresholdLabel.Name = Nothing
        '
        'itemThreshold
        '
        Me.itemThreshold.Alignment = Resco.Controls.AdvancedList.Alignment.MiddleRight
        Me.itemThreshold.CustomizeCell = True
        Me.itemThreshold.Bounds = New System.Drawing.Rectangle(0, 24, 200, 20)
        Me.itemThreshold.Name = "itemThreshold"
        Me.itemThreshold.TextFont = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        '
        'itemLastTradeLabel
        '
        Me.itemLastTradeLabel.CustomizeCell = True
        Me.itemLastTradeLabel.Bounds = New System.Drawing.Rectangle(0, 40, -1, 20)
        Me.itemLastTradeLabel.Name = Nothing
        '
        'itemLastTrade
        '
        Me.itemLastTrade.Alignment = Resco.Controls.AdvancedList.Alignment.MiddleRight
        Me.itemLastTrade.CustomizeCell = True
        Me.itemLastTrade.Bounds = New System.Drawing.Rectangle(0, 40, 200, 20)
        Me.itemLastTrade.Name = "itemLastTrade"
        Me.itemLastTrade.TextFont = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        '
        'buttonDisable
        '
        Me.buttonDisable.AutoResizeImage = True
        Me.buttonDisable.BorderColor = System.Drawing.Color.Transparent
        Me.buttonDisable.ImageDefault = CType(resources.GetObject("buttonDisable.ImageDefault"), System.Drawing.Image)
        Me.buttonDisable.ImageDefaultVGA = CType(resources.GetObject("buttonDisable.ImageDefaultVGA"), System.Drawing.Image)
        Me.buttonDisable.ImagePressed = CType(resources.GetObject("buttonDisable.ImagePressed"), System.Drawing.Image)
        Me.buttonDisable.ImagePressedVGA = CType(resources.GetObject("buttonDisable.ImagePressedVGA"), System.Drawing.Image)
        Me.buttonDisable.Bounds = New System.Drawing.Rectangle(204, 24, 32, 32)
        Me.buttonDisable.Name = "buttonDisable"
        Me.buttonDisable.PressedBackColor = System.Drawing.Color.Transparent
        Me.buttonDisable.PressedBorderColor = System.Drawing.Color.Transparent
        Me.buttonDisable.Selectable = True
        '
        'frmNotification
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(240, 268)
        Me.Controls.Add(Me.advListNotification)
        Me.Menu = Me.menuNotification
        Me.MinimizeBox = False
        Me.Name = "frmNotification"
        Me.Text = "frmNotification"
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub
    Private menuNotification As System.Windows.Forms.MainMenu
    Friend WithEvents menuClose As System.Windows.Forms.MenuItem
    Friend WithEvents advListNotification As Resco.Controls.AdvancedList.AdvancedList
    Friend WithEvents Header As Resco.Controls.AdvancedList.RowTemplate
    Friend WithEvents Alarms As Resco.Controls.AdvancedList.TextCell
    Friend WithEvents ImageCell1 As Resco.Controls.AdvancedList.ImageCell
    Friend WithEvents ImageListNotifications As System.Windows.Forms.ImageList
    Friend WithEvents Notification As Resco.Controls.AdvancedList.RowTemplate
    Friend WithEvents itemSymbol As Resco.Controls.AdvancedList.TextCell
    Friend WithEvents itemThresholdLabel As Resco.Controls.AdvancedList.TextCell
    Friend WithEvents itemThreshold As Resco.Controls.AdvancedList.TextCell
    Friend WithEvents itemLastTradeLabel As Resco.Controls.AdvancedList.TextCell
    Friend WithEvents itemLastTrade As Resco.Controls.AdvancedList.TextCell
    Friend WithEvents buttonDisable As Resco.Controls.AdvancedList.ButtonCell
    Friend WithEvents itemName As Resco.Controls.AdvancedList.TextCell
End Class
