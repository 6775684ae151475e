<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFinanceNews
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Private menuNewsMenu As System.Windows.Forms.MainMenu

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmFinanceNews))
        Me.menuNewsMenu = New System.Windows.Forms.MainMenu
        Me.mnuUpdate = New System.Windows.Forms.MenuItem
        Me.mnuNews = New System.Windows.Forms.MenuItem
        Me.advListNews = New Resco.Controls.AdvancedList.AdvancedList
        Me.Header = New Resco.Controls.AdvancedList.RowTemplate
        Me.Alarms = New Resco.Controls.AdvancedList.TextCell
        Me.ImageCell1 = New Resco.Controls.AdvancedList.ImageCell
        Me.ImageListNews = New System.Windows.Forms.ImageList
        Me.Notification = New Resco.Controls.AdvancedList.RowTemplate
        Me.itemTitle = New Resco.Controls.AdvancedList.TextCell
        Me.itemText = New Resco.Controls.AdvancedList.TextCell
        Me.itemPubDate = New Resco.Controls.AdvancedList.TextCell
        Me.itemLink = New Resco.Controls.AdvancedList.TextCell
        Me.labDownloading = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'menuNewsMenu
        '
        Me.menuNewsMenu.MenuItems.Add(Me.mnuUpdate)
        Me.menuNewsMenu.MenuItems.Add(Me.mnuNews)
        '
        'mnuUpdate
        '
        Me.mnuUpdate.Text = "Update"
        '
        'mnuNews
        '
        Me.mnuNews.Text = "Schliessen"
        '
        'advListNews
        '
        Me.advListNews.ActiveTemplateIndex = 1
        Me.advListNews.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.advListNews.DataRows.Clear()
        Me.advListNews.Dock = System.Windows.Forms.DockStyle.Fill
        Me.advListNews.HeaderRow = New Resco.Controls.AdvancedList.HeaderRow(0, New String() {resources.GetString("advListNews.HeaderRow")})
        Me.advListNews.Bounds = New System.Drawing.Rectangle(0, 0, 240, 268)
        Me.advListNews.Name = "advListNews"
        Me.advListNews.SelectionMode = Resco.Controls.AdvancedList.SelectionMode.CellSelection
        Me.advListNews.ShowHeader = True
        Me.advListNews.ShowScrollbar = False
        Me.advListNews.TabIndex = 0
        Me.advListNews.TemplateIndex = 1
        Me.advListNews.Templates.Add(Me.Header)
        Me.advListNews.Templates.Add(Me.Notification)
        Me.advListNews.ToolTipType = Resco.Controls.AdvancedList.ToolTipType.VisibleCells
        Me.advListNews.TouchScrolling = True
        Me.advListNews.TouchSensitivity = 12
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
        Me.Alarms.Name = "News"
        Me.Alarms.TextFont = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        '
        'ImageCell1
        '
        Me.ImageCell1.Alignment = Resco.Controls.AdvancedList.Alignment.MiddleRight
        Me.ImageCell1.AutoResize = True
        Me.ImageCell1.ImageList = Me.ImageListNews
        Me.ImageCell1.ImageListIndex = 0
        Me.ImageCell1.Bounds = New System.Drawing.Rectangle(202, 2, 36, 36)
        Me.ImageCell1.Name = Nothing
        '
        'ImageListNews
        '
        Me.ImageListNews.ImageSize = New System.Drawing.Size(64, 64)
        Me.ImageListNews.Images.Clear()
        Me.ImageListNews.Images.Add(CType(resources.GetObject("resource"), System.Drawing.Image))
        '
        'Notification
        '
        Me.Notification.CellTemplates.Add(Me.itemTitle)
        Me.Notification.CellTemplates.Add(Me.itemText)
        Me.Notification.CellTemplates.Add(Me.itemPubDate)
        Me.Notification.CellTemplates.Add(Me.itemLink)
        Me.Notification.Height = 86
        Me.Notification.Name = "Notification"
        '
        'itemTitle
        '
        Me.itemTitle.Bounds = New System.Drawing.Rectangle(0, 4, -1, 20)
        Me.itemTitle.Name = Nothing
        Me.itemTitle.TextFont = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        '
        'itemText
        '
        Me.itemText.CustomizeCell = True
        Me.itemText.Bounds = New System.Drawing.Rectangle(0, 40, -1, 50)
        Me.itemText.Name = Nothing
        '
        'itemPubDate
        '
        Me.itemPubDate.ForeColor = System.Drawing.Color.DarkGray
        Me.itemPubDate.Bounds = New System.Drawing.Rectangle(0, 20, -1, 16)
        '
        'itemLink
        '
        Me.itemLink.Bounds = New System.Drawing.Rectangle(0, 0, -1, 16)
        Me.itemLink.Visible = False
        '
        'labDownloading
        '
        Me.labDownloading.Bounds = New System.Drawing.Rectangle(0, 120, 240, 20)
        Me.labDownloading.Name = "labDownloading"
        Me.labDownloading.Text = "Downloading..."
        Me.labDownloading.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.labDownloading.Visible = False
        '
        'frmFinanceNews
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(240, 268)
        Me.Controls.Add(Me.labDownloading)
        Me.Controls.Add(Me.advListNews)
        Me.Menu = Me.menuNewsMenu
        Me.MinimizeBox = False
        Me.Name = "frmFinanceNews"
        Me.Text = "frmFinanceNews"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents advListNews As Resco.Controls.AdvancedList.AdvancedList
    Friend WithEvents Header As Resco.Controls.AdvancedList.RowTemplate
    Friend WithEvents Alarms As Resco.Controls.AdvancedList.TextCell
    Friend WithEvents ImageCell1 As Resco.Controls.AdvancedList.ImageCell
    Friend WithEvents Notification As Resco.Controls.AdvancedList.RowTemplate
    Friend WithEvents itemTitle As Resco.Controls.AdvancedList.TextCell
    Friend WithEvents itemText As Resco.Controls.AdvancedList.TextCell
    Friend WithEvents ImageListNews As System.Windows.Forms.ImageList
    Friend WithEvents mnuUpdate As System.Windows.Forms.MenuItem
    Friend WithEvents itemPubDate As Resco.Controls.AdvancedList.TextCell
    Friend WithEvents itemLink As Resco.Controls.AdvancedList.TextCell
    Friend WithEvents labDownloading As System.Windows.Forms.Label
    Friend WithEvents mnuNews As System.Windows.Forms.MenuItem
End Class
