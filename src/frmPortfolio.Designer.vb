<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPortfolio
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
    Private menuPortfolio As System.Windows.Forms.MainMenu

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPortfolio))
        Me.IconState = New Resco.Controls.SmartGrid.Style
        Me.Column1 = New Resco.Controls.SmartGrid.Column
        Me.imglistPortfolio = New System.Windows.Forms.ImageList
        Me.Column2 = New Resco.Controls.SmartGrid.Column
        Me.Column3 = New Resco.Controls.SmartGrid.Column
        Me.Column4 = New Resco.Controls.SmartGrid.Column
        Me.menuPortfolio = New System.Windows.Forms.MainMenu
        Me.menuPortfolioOK = New System.Windows.Forms.MenuItem
        Me.detailViewPortfolio = New Resco.Controls.DetailView.DetailView
        Me.itemName = New Resco.Controls.DetailView.ItemTextBox
        Me.itemEmpty1 = New Resco.Controls.DetailView.ItemTextBox
        Me.itemAvgPrice = New Resco.Controls.DetailView.ItemTextBox
        Me.itemQuantity = New Resco.Controls.DetailView.ItemTextBox
        Me.itemLastTrade = New Resco.Controls.DetailView.ItemTextBox
        Me.itemEmpty12 = New Resco.Controls.DetailView.ItemTextBox
        Me.itemEmpty13 = New Resco.Controls.DetailView.ItemTextBox
        Me.itemPricePayed = New Resco.Controls.DetailView.ItemTextBox
        Me.itemValuePortfolio = New Resco.Controls.DetailView.ItemTextBox
        Me.itemGain = New Resco.Controls.DetailView.ItemTextBox
        Me.itemGainPercentage = New Resco.Controls.DetailView.ItemTextBox
        Me.sgridPortfolio = New Resco.Controls.SmartGrid.SmartGrid
        Me.tabPortfolio = New System.Windows.Forms.TabControl
        Me.tabPagePortfolio = New System.Windows.Forms.TabPage
        Me.imgPortfolio = New Resco.Controls.OutlookControls.ImageButton
        Me.tabPageHistory = New System.Windows.Forms.TabPage
        Me.ImageButton1 = New Resco.Controls.OutlookControls.ImageButton
        Me.dviewPortfolioHistory = New Resco.Controls.DetailView.DetailView
        Me.itemNameHistory = New Resco.Controls.DetailView.ItemTextBox
        Me.tabPortfolio.SuspendLayout()
        Me.tabPagePortfolio.SuspendLayout()
        CType(Me.imgPortfolio, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabPageHistory.SuspendLayout()
        CType(Me.ImageButton1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'IconState
        '
        Me.IconState.AutoResize = True
        Me.IconState.AutoTransparent = True
        Me.IconState.ImageAlignment = Resco.Controls.SmartGrid.Alignment.Near
        Me.IconState.ImagePosition = Resco.Controls.SmartGrid.ImagePosition.CenterImage
        Me.IconState.Name = "IconState"
        Me.IconState.TransparentColor = System.Drawing.Color.White
        '
        'Column1
        '
        Me.Column1.Alignment = Resco.Controls.SmartGrid.Alignment.Near
        Me.Column1.AlternatingStyle = "IconState"
        Me.Column1.ImageList = Me.imglistPortfolio
        Me.Column1.Name = "Column1"
        Me.Column1.SelectionStyle = "IconState"
        Me.Column1.Style = "IconState"
        Me.Column1.Width = 18
        '
        'imglistPortfolio
        '
        Me.imglistPortfolio.ImageSize = New System.Drawing.Size(40, 40)
        Me.imglistPortfolio.Images.Clear()
        Me.imglistPortfolio.Images.Add(CType(resources.GetObject("resource"), System.Drawing.Image))
        Me.imglistPortfolio.Images.Add(CType(resources.GetObject("resource1"), System.Drawing.Image))
        '
        'Column2
        '
        Me.Column2.Alignment = Resco.Controls.SmartGrid.Alignment.Far
        Me.Column2.HeaderText = "Date"
        Me.Column2.Name = "Column2"
        Me.Column2.Width = 70
        '
        'Column3
        '
        Me.Column3.Alignment = Resco.Controls.SmartGrid.Alignment.Center
        Me.Column3.HeaderText = "Quantity"
        Me.Column3.Name = "Column3"
        Me.Column3.Width = 55
        '
        'Column4
        '
        Me.Column4.Alignment = Resco.Controls.SmartGrid.Alignment.Center
        Me.Column4.HeaderText = "Price"
        Me.Column4.Name = "Column4"
        Me.Column4.Width = 70
        '
        'menuPortfolio
        '
        Me.menuPortfolio.MenuItems.Add(Me.menuPortfolioOK)
        '
        'menuPortfolioOK
        '
        Me.menuPortfolioOK.Text = "OK"
        '
        'detailViewPortfolio
        '
        Me.detailViewPortfolio.DisabledForeColor = System.Drawing.Color.Gray
        Me.detailViewPortfolio.Dock = System.Windows.Forms.DockStyle.Fill
        Me.detailViewPortfolio.Items.Add(Me.itemName)
        Me.detailViewPortfolio.Items.Add(Me.itemEmpty1)
        Me.detailViewPortfolio.Items.Add(Me.itemAvgPrice)
        Me.detailViewPortfolio.Items.Add(Me.itemQuantity)
        Me.detailViewPortfolio.Items.Add(Me.itemLastTrade)
        Me.detailViewPortfolio.Items.Add(Me.itemEmpty12)
        Me.detailViewPortfolio.Items.Add(Me.itemEmpty13)
        Me.detailViewPortfolio.Items.Add(Me.itemPricePayed)
        Me.detailViewPortfolio.Items.Add(Me.itemValuePortfolio)
        Me.detailViewPortfolio.Items.Add(Me.itemGain)
        Me.detailViewPortfolio.Items.Add(Me.itemGainPercentage)
        Me.detailViewPortfolio.Location = New System.Drawing.Point(0, 0)
        Me.detailViewPortfolio.Name = "detailViewPortfolio"
        Me.detailViewPortfolio.Size = New System.Drawing.Size(240, 245)
        Me.detailViewPortfolio.TabIndex = 3
        '
        'itemName
        '
        Me.itemName.DataMember = "CustomName"
        Me.itemName.Enabled = False
        Me.itemName.Height = 29
        Me.itemName.ItemWidth = 200
        Me.itemName.LabelForeColor = System.Drawing.Color.Gray
        Me.itemName.LabelHeight = 0
        Me.itemName.LineAlign = Resco.Controls.DetailView.VerticalAlignment.Center
        Me.itemName.Name = "itemName"
        Me.itemName.ReadOnly = True
        Me.itemName.Style = Resco.Controls.DetailView.RescoItemStyle.HeaderLine
        Me.itemName.TextFont = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.itemName.TextForeColor = System.Drawing.Color.Gray
        '
        'itemEmpty1
        '
        Me.itemEmpty1.Enabled = False
        Me.itemEmpty1.ItemBorder = Resco.Controls.DetailView.ItemBorder.None
        Me.itemEmpty1.Name = "itemEmpty1"
        Me.itemEmpty1.ReadOnly = True
        '
        'itemAvgPrice
        '
        Me.itemAvgPrice.DataMember = "Change"
        Me.itemAvgPrice.Enabled = False
        Me.itemAvgPrice.Label = "Durchschnittspreis"
        Me.itemAvgPrice.LabelAlignment = System.Windows.Forms.HorizontalAlignment.Left
        Me.itemAvgPrice.LabelForeColor = System.Drawing.Color.Gray
        Me.itemAvgPrice.Name = "itemAvgPrice"
        Me.itemAvgPrice.ReadOnly = True
        Me.itemAvgPrice.Style = Resco.Controls.DetailView.RescoItemStyle.HeaderLine
        Me.itemAvgPrice.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'itemQuantity
        '
        Me.itemQuantity.DataMember = "Quantity"
        Me.itemQuantity.Enabled = False
        Me.itemQuantity.Label = "Anzahl"
        Me.itemQuantity.LabelAlignment = System.Windows.Forms.HorizontalAlignment.Left
        Me.itemQuantity.LabelForeColor = System.Drawing.Color.Gray
        Me.itemQuantity.Name = "itemQuantity"
        Me.itemQuantity.NewLine = False
        Me.itemQuantity.ReadOnly = True
        Me.itemQuantity.Style = Resco.Controls.DetailView.RescoItemStyle.HeaderLine
        Me.itemQuantity.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'itemLastTrade
        '
        Me.itemLastTrade.Enabled = False
        Me.itemLastTrade.Label = "Letzter Kurs"
        Me.itemLastTrade.LabelAlignment = System.Windows.Forms.HorizontalAlignment.Left
        Me.itemLastTrade.LabelForeColor = System.Drawing.Color.Gray
        Me.itemLastTrade.Name = "itemLastTrade"
        Me.itemLastTrade.ReadOnly = True
        Me.itemLastTrade.Style = Resco.Controls.DetailView.RescoItemStyle.HeaderLine
        Me.itemLastTrade.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'itemEmpty12
        '
        Me.itemEmpty12.Enabled = False
        Me.itemEmpty12.ItemBorder = Resco.Controls.DetailView.ItemBorder.None
        Me.itemEmpty12.Name = "itemEmpty12"
        Me.itemEmpty12.NewLine = False
        Me.itemEmpty12.ReadOnly = True
        '
        'itemEmpty13
        '
        Me.itemEmpty13.Enabled = False
        Me.itemEmpty13.ItemBorder = Resco.Controls.DetailView.ItemBorder.None
        Me.itemEmpty13.Name = "itemEmpty13"
        Me.itemEmpty13.ReadOnly = True
        '
        'itemPricePayed
        '
        Me.itemPricePayed.Enabled = False
        Me.itemPricePayed.Label = "Kaufpreis Portfolio"
        Me.itemPricePayed.LabelAlignment = System.Windows.Forms.HorizontalAlignment.Left
        Me.itemPricePayed.LabelForeColor = System.Drawing.Color.Gray
        Me.itemPricePayed.Name = "itemPricePayed"
        Me.itemPricePayed.ReadOnly = True
        Me.itemPricePayed.Style = Resco.Controls.DetailView.RescoItemStyle.HeaderLine
        Me.itemPricePayed.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'itemValuePortfolio
        '
        Me.itemValuePortfolio.Enabled = False
        Me.itemValuePortfolio.Label = "Akt. Wert Portfolio"
        Me.itemValuePortfolio.LabelAlignment = System.Windows.Forms.HorizontalAlignment.Left
        Me.itemValuePortfolio.LabelForeColor = System.Drawing.Color.Gray
        Me.itemValuePortfolio.Name = "itemValuePortfolio"
        Me.itemValuePortfolio.NewLine = False
        Me.itemValuePortfolio.ReadOnly = True
        Me.itemValuePortfolio.Style = Resco.Controls.DetailView.RescoItemStyle.HeaderLine
        Me.itemValuePortfolio.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'itemGain
        '
        Me.itemGain.Enabled = False
        Me.itemGain.Label = "Gewinn"
        Me.itemGain.LabelAlignment = System.Windows.Forms.HorizontalAlignment.Left
        Me.itemGain.LabelForeColor = System.Drawing.Color.Gray
        Me.itemGain.Name = "itemGain"
        Me.itemGain.ReadOnly = True
        Me.itemGain.Style = Resco.Controls.DetailView.RescoItemStyle.HeaderLine
        Me.itemGain.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'itemGainPercentage
        '
        Me.itemGainPercentage.Enabled = False
        Me.itemGainPercentage.Label = "Gewinn (%)"
        Me.itemGainPercentage.LabelAlignment = System.Windows.Forms.HorizontalAlignment.Left
        Me.itemGainPercentage.LabelForeColor = System.Drawing.Color.Gray
        Me.itemGainPercentage.Name = "itemGainPercentage"
        Me.itemGainPercentage.NewLine = False
        Me.itemGainPercentage.ReadOnly = True
        Me.itemGainPercentage.Style = Resco.Controls.DetailView.RescoItemStyle.HeaderLine
        Me.itemGainPercentage.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'sgridPortfolio
        '
        Me.sgridPortfolio.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.sgridPortfolio.Columns.Add(Me.Column1)
        Me.sgridPortfolio.Columns.Add(Me.Column2)
        Me.sgridPortfolio.Columns.Add(Me.Column3)
        Me.sgridPortfolio.Columns.Add(Me.Column4)
        Me.sgridPortfolio.FullRowSelect = True
        Me.sgridPortfolio.GridLineColor = System.Drawing.Color.LightGray
        Me.sgridPortfolio.HeaderBackColor = System.Drawing.Color.Gainsboro
        Me.sgridPortfolio.HeaderFont = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.sgridPortfolio.HeaderForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sgridPortfolio.Location = New System.Drawing.Point(7, 48)
        Me.sgridPortfolio.Name = "sgridPortfolio"
        Me.sgridPortfolio.RowHeight = 20
        Me.sgridPortfolio.Size = New System.Drawing.Size(226, 194)
        Me.sgridPortfolio.Styles.Add(Me.IconState)
        Me.sgridPortfolio.TabIndex = 2
        Me.sgridPortfolio.TouchScrolling = True
        '
        'tabPortfolio
        '
        Me.tabPortfolio.Controls.Add(Me.tabPagePortfolio)
        Me.tabPortfolio.Controls.Add(Me.tabPageHistory)
        Me.tabPortfolio.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabPortfolio.Location = New System.Drawing.Point(0, 0)
        Me.tabPortfolio.Name = "tabPortfolio"
        Me.tabPortfolio.SelectedIndex = 0
        Me.tabPortfolio.Size = New System.Drawing.Size(240, 268)
        Me.tabPortfolio.TabIndex = 3
        '
        'tabPagePortfolio
        '
        Me.tabPagePortfolio.Controls.Add(Me.imgPortfolio)
        Me.tabPagePortfolio.Controls.Add(Me.detailViewPortfolio)
        Me.tabPagePortfolio.Location = New System.Drawing.Point(0, 0)
        Me.tabPagePortfolio.Name = "tabPagePortfolio"
        Me.tabPagePortfolio.Size = New System.Drawing.Size(240, 245)
        Me.tabPagePortfolio.Text = "Portfolio"
        '
        'imgPortfolio
        '
        Me.imgPortfolio.BorderColor = System.Drawing.Color.Transparent
        Me.imgPortfolio.ButtonStyle = Resco.Controls.OutlookControls.ImageButton.ButtonType.NoButton
        Me.imgPortfolio.FocusedColor = System.Drawing.Color.Transparent
        Me.imgPortfolio.ImageDefault = CType(resources.GetObject("imgPortfolio.ImageDefault"), System.Drawing.Image)
        Me.imgPortfolio.ImageVgaDefault = CType(resources.GetObject("imgPortfolio.ImageVgaDefault"), System.Drawing.Image)
        Me.imgPortfolio.Location = New System.Drawing.Point(205, 3)
        Me.imgPortfolio.Name = "imgPortfolio"
        Me.imgPortfolio.Size = New System.Drawing.Size(32, 32)
        Me.imgPortfolio.TabIndex = 4
        '
        'tabPageHistory
        '
        Me.tabPageHistory.Controls.Add(Me.ImageButton1)
        Me.tabPageHistory.Controls.Add(Me.dviewPortfolioHistory)
        Me.tabPageHistory.Controls.Add(Me.sgridPortfolio)
        Me.tabPageHistory.Location = New System.Drawing.Point(0, 0)
        Me.tabPageHistory.Name = "tabPageHistory"
        Me.tabPageHistory.Size = New System.Drawing.Size(240, 245)
        Me.tabPageHistory.Text = "History"
        '
        'ImageButton1
        '
        Me.ImageButton1.BorderColor = System.Drawing.Color.Transparent
        Me.ImageButton1.ButtonStyle = Resco.Controls.OutlookControls.ImageButton.ButtonType.NoButton
        Me.ImageButton1.FocusedColor = System.Drawing.Color.Transparent
        Me.ImageButton1.ImageDefault = CType(resources.GetObject("ImageButton1.ImageDefault"), System.Drawing.Image)
        Me.ImageButton1.ImageVgaDefault = CType(resources.GetObject("ImageButton1.ImageVgaDefault"), System.Drawing.Image)
        Me.ImageButton1.Location = New System.Drawing.Point(205, 3)
        Me.ImageButton1.Name = "ImageButton1"
        Me.ImageButton1.Size = New System.Drawing.Size(32, 32)
        Me.ImageButton1.TabIndex = 4
        '
        'dviewPortfolioHistory
        '
        Me.dviewPortfolioHistory.DisabledForeColor = System.Drawing.Color.Gray
        Me.dviewPortfolioHistory.Dock = System.Windows.Forms.DockStyle.Top
        Me.dviewPortfolioHistory.Items.Add(Me.itemNameHistory)
        Me.dviewPortfolioHistory.Location = New System.Drawing.Point(0, 0)
        Me.dviewPortfolioHistory.Name = "dviewPortfolioHistory"
        Me.dviewPortfolioHistory.Size = New System.Drawing.Size(240, 42)
        Me.dviewPortfolioHistory.TabIndex = 3
        '
        'itemNameHistory
        '
        Me.itemNameHistory.DataMember = "CustomName"
        Me.itemNameHistory.Enabled = False
        Me.itemNameHistory.Height = 29
        Me.itemNameHistory.ItemWidth = 200
        Me.itemNameHistory.LabelForeColor = System.Drawing.Color.Gray
        Me.itemNameHistory.LabelHeight = 0
        Me.itemNameHistory.LineAlign = Resco.Controls.DetailView.VerticalAlignment.Center
        Me.itemNameHistory.Name = "itemNameHistory"
        Me.itemNameHistory.ReadOnly = True
        Me.itemNameHistory.Style = Resco.Controls.DetailView.RescoItemStyle.HeaderLine
        Me.itemNameHistory.TextFont = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.itemNameHistory.TextForeColor = System.Drawing.Color.Gray
        '
        'frmPortfolio
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(240, 268)
        Me.Controls.Add(Me.tabPortfolio)
        Me.Menu = Me.menuPortfolio
        Me.MinimizeBox = False
        Me.Name = "frmPortfolio"
        Me.Text = "frmPortfolio"
        Me.tabPortfolio.ResumeLayout(False)
        Me.tabPagePortfolio.ResumeLayout(False)
        CType(Me.imgPortfolio, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabPageHistory.ResumeLayout(False)
        CType(Me.ImageButton1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents detailViewPortfolio As Resco.Controls.DetailView.DetailView
    Friend WithEvents menuPortfolioOK As System.Windows.Forms.MenuItem
    Friend WithEvents sgridPortfolio As Resco.Controls.SmartGrid.SmartGrid
    Friend WithEvents imglistPortfolio As System.Windows.Forms.ImageList
    Friend WithEvents Column1 As Resco.Controls.SmartGrid.Column
    Friend WithEvents Column2 As Resco.Controls.SmartGrid.Column
    Friend WithEvents Column3 As Resco.Controls.SmartGrid.Column
    Friend WithEvents Column4 As Resco.Controls.SmartGrid.Column
    Friend WithEvents tabPortfolio As System.Windows.Forms.TabControl
    Friend WithEvents tabPagePortfolio As System.Windows.Forms.TabPage
    Friend WithEvents tabPageHistory As System.Windows.Forms.TabPage
    Friend WithEvents itemName As Resco.Controls.DetailView.ItemTextBox
    Friend WithEvents itemEmpty1 As Resco.Controls.DetailView.ItemTextBox
    Friend WithEvents itemAvgPrice As Resco.Controls.DetailView.ItemTextBox
    Friend WithEvents itemQuantity As Resco.Controls.DetailView.ItemTextBox
    Friend WithEvents itemLastTrade As Resco.Controls.DetailView.ItemTextBox
    Friend WithEvents itemEmpty12 As Resco.Controls.DetailView.ItemTextBox
    Friend WithEvents itemEmpty13 As Resco.Controls.DetailView.ItemTextBox
    Friend WithEvents itemPricePayed As Resco.Controls.DetailView.ItemTextBox
    Friend WithEvents itemValuePortfolio As Resco.Controls.DetailView.ItemTextBox
    Friend WithEvents itemGain As Resco.Controls.DetailView.ItemTextBox
    Friend WithEvents itemGainPercentage As Resco.Controls.DetailView.ItemTextBox
    Friend WithEvents dviewPortfolioHistory As Resco.Controls.DetailView.DetailView
    Friend WithEvents itemNameHistory As Resco.Controls.DetailView.ItemTextBox
    Friend WithEvents IconState As Resco.Controls.SmartGrid.Style
    Friend WithEvents imgPortfolio As Resco.Controls.OutlookControls.ImageButton
    Friend WithEvents ImageButton1 As Resco.Controls.OutlookControls.ImageButton
End Class
