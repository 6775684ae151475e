<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmAddBuying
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAddBuying))
        Me.menuAddBuying = New System.Windows.Forms.MainMenu
        Me.menuAddBuyingAdd = New System.Windows.Forms.MenuItem
        Me.menuAddBuyingCancel = New System.Windows.Forms.MenuItem
        Me.dviewAddBuying = New Resco.Controls.DetailView.DetailView
        Me.itemTitle_Name = New Resco.Controls.DetailView.ItemTextBox
        Me.itemEmpty_1 = New Resco.Controls.DetailView.ItemTextBox
        Me.itemStock = New Resco.Controls.DetailView.ItemTextBox
        Me.itemEmpty_2 = New Resco.Controls.DetailView.ItemTextBox
        Me.itemBuy = New Resco.Controls.DetailView.ItemCheckBox
        Me.itemSell = New Resco.Controls.DetailView.ItemCheckBox
        Me.itemEmpty_6 = New Resco.Controls.DetailView.ItemTextBox
        Me.ItemDate = New Resco.Controls.DetailView.ItemDateTime
        Me.itemEmpty_3 = New Resco.Controls.DetailView.ItemTextBox
        Me.itemPrice = New Resco.Controls.DetailView.ItemTextBox
        Me.itemEmpty_4 = New Resco.Controls.DetailView.ItemTextBox
        Me.itemQuantity = New Resco.Controls.DetailView.ItemTextBox
        Me.itemEmpty_5 = New Resco.Controls.DetailView.ItemTextBox
        Me.itemEmpty_9 = New Resco.Controls.DetailView.ItemTextBox
        Me.inputPanelAddBuying = New Microsoft.WindowsCE.Forms.InputPanel(Me.components)
        Me.imgBuying = New Resco.Controls.OutlookControls.ImageButton
        CType(Me.imgBuying, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'menuAddBuying
        '
        Me.menuAddBuying.MenuItems.Add(Me.menuAddBuyingAdd)
        Me.menuAddBuying.MenuItems.Add(Me.menuAddBuyingCancel)
        '
        'menuAddBuyingAdd
        '
        Me.menuAddBuyingAdd.Text = "Hinzufügen"
        '
        'menuAddBuyingCancel
        '
        Me.menuAddBuyingCancel.Text = "Abbrechen"
        '
        'dviewAddBuying
        '
        Me.dviewAddBuying.AutoValidate = System.Windows.Forms.AutoValidate.EnablePreventFocusChange
        Me.dviewAddBuying.BackColor = System.Drawing.SystemColors.Window
        Me.dviewAddBuying.DisabledForeColor = System.Drawing.Color.Gray
        Me.dviewAddBuying.Dock = System.Windows.Forms.DockStyle.Top
        Me.dviewAddBuying.Items.Add(Me.itemTitle_Name)
        Me.dviewAddBuying.Items.Add(Me.itemEmpty_1)
        Me.dviewAddBuying.Items.Add(Me.itemStock)
        Me.dviewAddBuying.Items.Add(Me.itemEmpty_2)
        Me.dviewAddBuying.Items.Add(Me.itemBuy)
        Me.dviewAddBuying.Items.Add(Me.itemSell)
        Me.dviewAddBuying.Items.Add(Me.itemEmpty_6)
        Me.dviewAddBuying.Items.Add(Me.ItemDate)
        Me.dviewAddBuying.Items.Add(Me.itemEmpty_3)
        Me.dviewAddBuying.Items.Add(Me.itemPrice)
        Me.dviewAddBuying.Items.Add(Me.itemEmpty_4)
        Me.dviewAddBuying.Items.Add(Me.itemQuantity)
        Me.dviewAddBuying.Items.Add(Me.itemEmpty_5)
        Me.dviewAddBuying.Items.Add(Me.itemEmpty_9)
        Me.dviewAddBuying.Location = New System.Drawing.Point(0, 0)
        Me.dviewAddBuying.Name = "dviewAddBuying"
        Me.dviewAddBuying.PagingStyle = Resco.Controls.DetailView.RescoPageStyle.DotsControl
        Me.dviewAddBuying.Size = New System.Drawing.Size(240, 268)
        Me.dviewAddBuying.TabIndex = 1
        Me.dviewAddBuying.TabStop = False
        Me.dviewAddBuying.TouchScrolling = True
        Me.dviewAddBuying.TouchSensitivity = 12
        Me.dviewAddBuying.UseClickVisualize = True
        '
        'itemTitle_Name
        '
        Me.itemTitle_Name.Enabled = False
        Me.itemTitle_Name.Height = 29
        Me.itemTitle_Name.ItemWidth = 200
        Me.itemTitle_Name.LabelHeight = 0
        Me.itemTitle_Name.LineAlign = Resco.Controls.DetailView.VerticalAlignment.Middle
        Me.itemTitle_Name.Name = "itemTitle_Name"
        Me.itemTitle_Name.ReadOnly = True
        Me.itemTitle_Name.Style = Resco.Controls.DetailView.RescoItemStyle.Header
        Me.itemTitle_Name.Text = "Kaufen/Verkaufen"
        Me.itemTitle_Name.TextFont = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        '
        'itemEmpty_1
        '
        Me.itemEmpty_1.Enabled = False
        Me.itemEmpty_1.Height = 10
        Me.itemEmpty_1.ItemBorder = Resco.Controls.DetailView.ItemBorder.None
        Me.itemEmpty_1.Name = "itemEmpty_1"
        Me.itemEmpty_1.ReadOnly = True
        '
        'itemStock
        '
        Me.itemStock.Enabled = False
        Me.itemStock.Height = 24
        Me.itemStock.ItemBorder = Resco.Controls.DetailView.ItemBorder.None
        Me.itemStock.Label = "Aktueller Bestand"
        Me.itemStock.LabelAlignment = System.Windows.Forms.HorizontalAlignment.Left
        Me.itemStock.LabelForeColor = System.Drawing.Color.DimGray
        Me.itemStock.Name = "itemStock"
        Me.itemStock.ReadOnly = True
        Me.itemStock.Style = Resco.Controls.DetailView.RescoItemStyle.Header
        Me.itemStock.TextFont = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        '
        'itemEmpty_2
        '
        Me.itemEmpty_2.Enabled = False
        Me.itemEmpty_2.Height = 8
        Me.itemEmpty_2.ItemBorder = Resco.Controls.DetailView.ItemBorder.None
        Me.itemEmpty_2.Name = "itemEmpty_2"
        Me.itemEmpty_2.ReadOnly = True
        '
        'itemBuy
        '
        Me.itemBuy.Height = 22
        Me.itemBuy.ItemBorder = Resco.Controls.DetailView.ItemBorder.Bottom
        Me.itemBuy.LabelAlignment = System.Windows.Forms.HorizontalAlignment.Left
        Me.itemBuy.LabelHeight = 0
        Me.itemBuy.Name = "itemBuy"
        Me.itemBuy.QuickChange = True
        Me.itemBuy.Style = Resco.Controls.DetailView.RescoItemStyle.Header
        Me.itemBuy.Text = "Kaufen"
        Me.itemBuy.TextFont = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Regular)
        Me.itemBuy.TextForeColor = System.Drawing.Color.DimGray
        Me.itemBuy.ThreeState = False
        '
        'itemSell
        '
        Me.itemSell.Height = 22
        Me.itemSell.ItemBorder = Resco.Controls.DetailView.ItemBorder.Bottom
        Me.itemSell.LabelHeight = 0
        Me.itemSell.Name = "itemSell"
        Me.itemSell.NewLine = False
        Me.itemSell.QuickChange = True
        Me.itemSell.Style = Resco.Controls.DetailView.RescoItemStyle.Header
        Me.itemSell.Text = "Verkaufen"
        Me.itemSell.TextFont = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Regular)
        Me.itemSell.TextForeColor = System.Drawing.Color.DimGray
        Me.itemSell.ThreeState = False
        '
        'itemEmpty_6
        '
        Me.itemEmpty_6.Enabled = False
        Me.itemEmpty_6.Height = 8
        Me.itemEmpty_6.ItemBorder = Resco.Controls.DetailView.ItemBorder.None
        Me.itemEmpty_6.Name = "itemEmpty_6"
        Me.itemEmpty_6.ReadOnly = True
        '
        'ItemDate
        '
        Me.ItemDate.DateTimeStyle = Resco.Controls.DetailView.RescoDateTimePickerStyle.[Date]
        Me.ItemDate.Height = 22
        Me.ItemDate.ItemBorder = Resco.Controls.DetailView.ItemBorder.Bottom
        Me.ItemDate.Label = "Datum"
        Me.ItemDate.LabelAlignment = System.Windows.Forms.HorizontalAlignment.Left
        Me.ItemDate.LabelForeColor = System.Drawing.Color.DimGray
        Me.ItemDate.Name = "ItemDate"
        Me.ItemDate.Style = Resco.Controls.DetailView.RescoItemStyle.Header
        Me.ItemDate.TextFont = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        '
        'itemEmpty_3
        '
        Me.itemEmpty_3.Height = 0
        Me.itemEmpty_3.ItemBorder = Resco.Controls.DetailView.ItemBorder.None
        Me.itemEmpty_3.LabelHeight = 11
        Me.itemEmpty_3.Name = "itemEmpty_3"
        Me.itemEmpty_3.ReadOnly = True
        Me.itemEmpty_3.Style = Resco.Controls.DetailView.RescoItemStyle.Header
        '
        'itemPrice
        '
        Me.itemPrice.Height = 22
        Me.itemPrice.ItemBorder = Resco.Controls.DetailView.ItemBorder.Bottom
        Me.itemPrice.Label = "Preis pro Stück"
        Me.itemPrice.LabelAlignment = System.Windows.Forms.HorizontalAlignment.Left
        Me.itemPrice.LabelForeColor = System.Drawing.Color.DimGray
        Me.itemPrice.Name = "itemPrice"
        Me.itemPrice.Style = Resco.Controls.DetailView.RescoItemStyle.Header
        Me.itemPrice.TextFont = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        '
        'itemEmpty_4
        '
        Me.itemEmpty_4.Height = 0
        Me.itemEmpty_4.ItemBorder = Resco.Controls.DetailView.ItemBorder.None
        Me.itemEmpty_4.LabelHeight = 11
        Me.itemEmpty_4.Name = "itemEmpty_4"
        Me.itemEmpty_4.ReadOnly = True
        Me.itemEmpty_4.Style = Resco.Controls.DetailView.RescoItemStyle.Header
        '
        'itemQuantity
        '
        Me.itemQuantity.Height = 22
        Me.itemQuantity.ItemBorder = Resco.Controls.DetailView.ItemBorder.Bottom
        Me.itemQuantity.Label = "Stück"
        Me.itemQuantity.LabelAlignment = System.Windows.Forms.HorizontalAlignment.Left
        Me.itemQuantity.LabelForeColor = System.Drawing.Color.DimGray
        Me.itemQuantity.Name = "itemQuantity"
        Me.itemQuantity.Style = Resco.Controls.DetailView.RescoItemStyle.Header
        Me.itemQuantity.TextFont = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        '
        'itemEmpty_5
        '
        Me.itemEmpty_5.Enabled = False
        Me.itemEmpty_5.Height = 0
        Me.itemEmpty_5.ItemBorder = Resco.Controls.DetailView.ItemBorder.None
        Me.itemEmpty_5.LabelHeight = 11
        Me.itemEmpty_5.Name = "itemEmpty_5"
        Me.itemEmpty_5.ReadOnly = True
        Me.itemEmpty_5.Style = Resco.Controls.DetailView.RescoItemStyle.Header
        '
        'itemEmpty_9
        '
        Me.itemEmpty_9.Enabled = False
        Me.itemEmpty_9.Height = 24
        Me.itemEmpty_9.ItemBorder = Resco.Controls.DetailView.ItemBorder.None
        Me.itemEmpty_9.Name = "itemEmpty_9"
        Me.itemEmpty_9.ReadOnly = True
        '
        'inputPanelAddBuying
        '
        '
        'imgBuying
        '
        Me.imgBuying.BorderColor = System.Drawing.Color.Transparent
        Me.imgBuying.ButtonStyle = Resco.Controls.OutlookControls.ImageButton.ButtonType.TransparentStyle
        Me.imgBuying.FocusedColor = System.Drawing.Color.Transparent
        Me.imgBuying.ImageDefault = CType(resources.GetObject("imgBuying.ImageDefault"), System.Drawing.Image)
        Me.imgBuying.ImageVgaDefault = CType(resources.GetObject("imgBuying.ImageVgaDefault"), System.Drawing.Image)
        Me.imgBuying.Location = New System.Drawing.Point(205, 3)
        Me.imgBuying.Name = "imgBuying"
        Me.imgBuying.Size = New System.Drawing.Size(32, 32)
        Me.imgBuying.TabIndex = 2
        '
        'frmAddBuying
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(240, 268)
        Me.Controls.Add(Me.imgBuying)
        Me.Controls.Add(Me.dviewAddBuying)
        Me.Menu = Me.menuAddBuying
        Me.MinimizeBox = False
        Me.Name = "frmAddBuying"
        Me.Text = "frmAddBuying"
        CType(Me.imgBuying, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Private menuAddBuying As System.Windows.Forms.MainMenu
    Friend WithEvents menuAddBuyingAdd As System.Windows.Forms.MenuItem
    Friend WithEvents menuAddBuyingCancel As System.Windows.Forms.MenuItem
    Friend WithEvents dviewAddBuying As Resco.Controls.DetailView.DetailView
    Friend WithEvents inputPanelAddBuying As Microsoft.WindowsCE.Forms.InputPanel
    Friend WithEvents itemTitle_Name As Resco.Controls.DetailView.ItemTextBox
    Friend WithEvents itemEmpty_1 As Resco.Controls.DetailView.ItemTextBox
    Friend WithEvents itemStock As Resco.Controls.DetailView.ItemTextBox
    Friend WithEvents itemEmpty_2 As Resco.Controls.DetailView.ItemTextBox
    Friend WithEvents itemBuy As Resco.Controls.DetailView.ItemCheckBox
    Friend WithEvents itemSell As Resco.Controls.DetailView.ItemCheckBox
    Friend WithEvents itemEmpty_6 As Resco.Controls.DetailView.ItemTextBox
    Friend WithEvents itemEmpty_3 As Resco.Controls.DetailView.ItemTextBox
    Friend WithEvents itemPrice As Resco.Controls.DetailView.ItemTextBox
    Friend WithEvents itemEmpty_4 As Resco.Controls.DetailView.ItemTextBox
    Friend WithEvents itemQuantity As Resco.Controls.DetailView.ItemTextBox
    Friend WithEvents itemEmpty_5 As Resco.Controls.DetailView.ItemTextBox
    Friend WithEvents itemEmpty_9 As Resco.Controls.DetailView.ItemTextBox
    Friend WithEvents ItemDate As Resco.Controls.DetailView.ItemDateTime
    Friend WithEvents imgBuying As Resco.Controls.OutlookControls.ImageButton
End Class
