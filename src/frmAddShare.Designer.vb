<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAddShare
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAddShare))
        Me.dviewAddShare = New Resco.Controls.DetailView.DetailView()
        Me.itemTitle_Name = New Resco.Controls.DetailView.ItemTextBox()
        Me.itemEmpty_1 = New Resco.Controls.DetailView.ItemTextBox()
        Me.itemList = New Resco.Controls.DetailView.ItemComboBox()
        Me.itemEmpty_5 = New Resco.Controls.DetailView.ItemTextBox()
        Me.itemSymbol = New Resco.Controls.DetailView.ItemTextBox()
        Me.itemCurrency = New Resco.Controls.DetailView.ItemTextBox()
        Me.itemEmpty_6 = New Resco.Controls.DetailView.ItemTextBox()
        Me.itemEmpty_7 = New Resco.Controls.DetailView.ItemTextBox()
        Me.itemCustomName = New Resco.Controls.DetailView.ItemTextBox()
        Me.itemEmpty_4 = New Resco.Controls.DetailView.ItemTextBox()
        Me.itemBuy = New Resco.Controls.DetailView.ItemCheckBox()
        Me.menuAddShare = New System.Windows.Forms.MainMenu()
        Me.menuAddShare_OK = New System.Windows.Forms.MenuItem()
        Me.menuAddShare_Cancel = New System.Windows.Forms.MenuItem()
        Me.InputPanelAdd = New Microsoft.WindowsCE.Forms.InputPanel(Me.components)
        Me.imgAdd = New Resco.Controls.OutlookControls.ImageButton()
        CType(Me.imgAdd, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dviewAddShare
        '
        Me.dviewAddShare.DisabledForeColor = System.Drawing.Color.Gray
        Me.dviewAddShare.Dock = System.Windows.Forms.DockStyle.Top
        Me.dviewAddShare.Items.Add(Me.itemTitle_Name)
        Me.dviewAddShare.Items.Add(Me.itemEmpty_1)
        Me.dviewAddShare.Items.Add(Me.itemList)
        Me.dviewAddShare.Items.Add(Me.itemEmpty_5)
        Me.dviewAddShare.Items.Add(Me.itemSymbol)
        Me.dviewAddShare.Items.Add(Me.itemCurrency)
        Me.dviewAddShare.Items.Add(Me.itemEmpty_6)
        Me.dviewAddShare.Items.Add(Me.itemEmpty_7)
        Me.dviewAddShare.Items.Add(Me.itemCustomName)
        Me.dviewAddShare.Items.Add(Me.itemEmpty_4)
        Me.dviewAddShare.Items.Add(Me.itemBuy)
        Me.dviewAddShare.Location = New System.Drawing.Point(0, 0)
        Me.dviewAddShare.Name = "dviewAddShare"
        Me.dviewAddShare.Size = New System.Drawing.Size(240, 268)
        Me.dviewAddShare.TabIndex = 0
        Me.dviewAddShare.TabStop = False
        Me.dviewAddShare.TouchScrolling = True
        Me.dviewAddShare.TouchSensitivity = 12
        Me.dviewAddShare.UseClickVisualize = True
        '
        'itemTitle_Name
        '
        Me.itemTitle_Name.Enabled = False
        Me.itemTitle_Name.Height = 29
        Me.itemTitle_Name.ItemWidth = 200
        Me.itemTitle_Name.LabelAlignment = System.Windows.Forms.HorizontalAlignment.Left
        Me.itemTitle_Name.LabelHeight = 0
        Me.itemTitle_Name.LineAlign = Resco.Controls.DetailView.VerticalAlignment.Bottom
        Me.itemTitle_Name.Name = "itemTitle_Name"
        Me.itemTitle_Name.ReadOnly = True
        Me.itemTitle_Name.Style = Resco.Controls.DetailView.RescoItemStyle.EditBox
        Me.itemTitle_Name.Text = "Aktie hinzufügen"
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
        'itemList
        '
        Me.itemList.DropDownStyle = Resco.Controls.DetailView.RescoComboBoxStyle.DropDownList
        Me.itemList.Height = 22
        Me.itemList.ItemBorder = Resco.Controls.DetailView.ItemBorder.Underline
        Me.itemList.Label = "Liste"
        Me.itemList.LabelAlignment = System.Windows.Forms.HorizontalAlignment.Left
        Me.itemList.LabelForeColor = System.Drawing.Color.DimGray
        Me.itemList.Name = "itemList"
        Me.itemList.Style = Resco.Controls.DetailView.RescoItemStyle.EditBox
        Me.itemList.TextFont = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        '
        'itemEmpty_5
        '
        Me.itemEmpty_5.Height = 0
        Me.itemEmpty_5.ItemBorder = Resco.Controls.DetailView.ItemBorder.None
        Me.itemEmpty_5.LabelHeight = 12
        Me.itemEmpty_5.Name = "itemEmpty_5"
        Me.itemEmpty_5.ReadOnly = True
        Me.itemEmpty_5.Style = Resco.Controls.DetailView.RescoItemStyle.EditBox
        '
        'itemSymbol
        '
        Me.itemSymbol.Height = 22
        Me.itemSymbol.ItemBorder = Resco.Controls.DetailView.ItemBorder.Underline
        Me.itemSymbol.Label = "Symbol"
        Me.itemSymbol.LabelAlignment = System.Windows.Forms.HorizontalAlignment.Left
        Me.itemSymbol.LabelForeColor = System.Drawing.Color.DimGray
        Me.itemSymbol.Name = "itemSymbol"
        Me.itemSymbol.Style = Resco.Controls.DetailView.RescoItemStyle.EditBox
        Me.itemSymbol.TextFont = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        '
        'itemCurrency
        '
        Me.itemCurrency.Height = 22
        Me.itemCurrency.ItemBorder = Resco.Controls.DetailView.ItemBorder.Underline
        Me.itemCurrency.Label = "Currency"
        Me.itemCurrency.LabelAlignment = System.Windows.Forms.HorizontalAlignment.Left
        Me.itemCurrency.LabelForeColor = System.Drawing.Color.DimGray
        Me.itemCurrency.Name = "itemCurrency"
        Me.itemCurrency.NewLine = False
        Me.itemCurrency.Style = Resco.Controls.DetailView.RescoItemStyle.EditBox
        Me.itemCurrency.TextFont = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        '
        'itemEmpty_6
        '
        Me.itemEmpty_6.Height = 0
        Me.itemEmpty_6.ItemBorder = Resco.Controls.DetailView.ItemBorder.None
        Me.itemEmpty_6.LabelHeight = 12
        Me.itemEmpty_6.Name = "itemEmpty_6"
        Me.itemEmpty_6.ReadOnly = True
        Me.itemEmpty_6.Style = Resco.Controls.DetailView.RescoItemStyle.EditBox
        '
        'itemEmpty_7
        '
        Me.itemEmpty_7.Height = 0
        Me.itemEmpty_7.ItemBorder = Resco.Controls.DetailView.ItemBorder.None
        Me.itemEmpty_7.LabelHeight = 12
        Me.itemEmpty_7.Name = "itemEmpty_7"
        Me.itemEmpty_7.NewLine = False
        Me.itemEmpty_7.ReadOnly = True
        Me.itemEmpty_7.Style = Resco.Controls.DetailView.RescoItemStyle.EditBox
        '
        'itemCustomName
        '
        Me.itemCustomName.Height = 22
        Me.itemCustomName.ItemBorder = Resco.Controls.DetailView.ItemBorder.Underline
        Me.itemCustomName.Label = "Eigener Name"
        Me.itemCustomName.LabelAlignment = System.Windows.Forms.HorizontalAlignment.Left
        Me.itemCustomName.LabelForeColor = System.Drawing.Color.DimGray
        Me.itemCustomName.Name = "itemCustomName"
        Me.itemCustomName.Style = Resco.Controls.DetailView.RescoItemStyle.EditBox
        Me.itemCustomName.TextFont = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        '
        'itemEmpty_4
        '
        Me.itemEmpty_4.Enabled = False
        Me.itemEmpty_4.Height = 12
        Me.itemEmpty_4.ItemBorder = Resco.Controls.DetailView.ItemBorder.None
        Me.itemEmpty_4.Name = "itemEmpty_4"
        Me.itemEmpty_4.ReadOnly = True
        '
        'itemBuy
        '
        Me.itemBuy.Height = 24
        Me.itemBuy.ItemBorder = Resco.Controls.DetailView.ItemBorder.Underline
        Me.itemBuy.LabelAlignment = System.Windows.Forms.HorizontalAlignment.Left
        Me.itemBuy.LabelHeight = 6
        Me.itemBuy.Name = "itemBuy"
        Me.itemBuy.QuickChange = True
        Me.itemBuy.Style = Resco.Controls.DetailView.RescoItemStyle.EditBox
        Me.itemBuy.Text = "Kaufen/Verkaufen"
        Me.itemBuy.TextFont = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Regular)
        Me.itemBuy.TextForeColor = System.Drawing.Color.DimGray
        Me.itemBuy.ThreeState = False
        '
        'menuAddShare
        '
        Me.menuAddShare.MenuItems.Add(Me.menuAddShare_OK)
        Me.menuAddShare.MenuItems.Add(Me.menuAddShare_Cancel)
        '
        'menuAddShare_OK
        '
        Me.menuAddShare_OK.Text = "OK"
        '
        'menuAddShare_Cancel
        '
        Me.menuAddShare_Cancel.Text = "Abbrechen"
        '
        'imgAdd
        '
        Me.imgAdd.BorderColor = System.Drawing.Color.Transparent
        Me.imgAdd.ButtonStyle = Resco.Controls.OutlookControls.ImageButton.ButtonType.Touch
        Me.imgAdd.FocusedColor = System.Drawing.Color.Transparent
        Me.imgAdd.ImageDefault = CType(resources.GetObject("imgAdd.ImageDefault"), System.Drawing.Image)
        Me.imgAdd.ImageVgaDefault = CType(resources.GetObject("imgAdd.ImageVgaDefault"), System.Drawing.Image)
        Me.imgAdd.Location = New System.Drawing.Point(205, 3)
        Me.imgAdd.Name = "imgAdd"
        Me.imgAdd.Size = New System.Drawing.Size(32, 32)
        Me.imgAdd.TabIndex = 1
        '
        'frmAddShare
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(240, 268)
        Me.Controls.Add(Me.imgAdd)
        Me.Controls.Add(Me.dviewAddShare)
        Me.Menu = Me.menuAddShare
        Me.MinimizeBox = False
        Me.Name = "frmAddShare"
        Me.Text = "frmAddShare"
        CType(Me.imgAdd, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents dviewAddShare As Resco.Controls.DetailView.DetailView
    Friend WithEvents menuAddShare As System.Windows.Forms.MainMenu
    Friend WithEvents menuAddShare_OK As System.Windows.Forms.MenuItem
    Friend WithEvents menuAddShare_Cancel As System.Windows.Forms.MenuItem
    Friend WithEvents itemTitle_Name As Resco.Controls.DetailView.ItemTextBox
    Friend WithEvents itemEmpty_1 As Resco.Controls.DetailView.ItemTextBox
    Friend WithEvents itemList As Resco.Controls.DetailView.ItemComboBox
    Friend WithEvents itemEmpty_5 As Resco.Controls.DetailView.ItemTextBox
    Friend WithEvents itemSymbol As Resco.Controls.DetailView.ItemTextBox
    Friend WithEvents itemCurrency As Resco.Controls.DetailView.ItemTextBox
    Friend WithEvents itemEmpty_6 As Resco.Controls.DetailView.ItemTextBox
    Friend WithEvents itemEmpty_7 As Resco.Controls.DetailView.ItemTextBox
    Friend WithEvents itemCustomName As Resco.Controls.DetailView.ItemTextBox
    Friend WithEvents itemEmpty_4 As Resco.Controls.DetailView.ItemTextBox
    Friend WithEvents itemBuy As Resco.Controls.DetailView.ItemCheckBox
    Friend WithEvents InputPanelAdd As Microsoft.WindowsCE.Forms.InputPanel
    Friend WithEvents imgAdd As Resco.Controls.OutlookControls.ImageButton
End Class
