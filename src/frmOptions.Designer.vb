<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOptions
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
    Private mainMenu1 As System.Windows.Forms.MainMenu

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmOptions))
        Me.mainMenu1 = New System.Windows.Forms.MainMenu()
        Me.menuOptionsSave = New System.Windows.Forms.MenuItem()
        Me.menuOptionsCancel = New System.Windows.Forms.MenuItem()
        Me.detailViewTitle = New Resco.Controls.DetailView.DetailView()
        Me.itemTitle = New Resco.Controls.DetailView.ItemTextBox()
        Me.itemEmpty_1 = New Resco.Controls.DetailView.ItemTextBox()
        Me.itemAutoUpdate = New Resco.Controls.DetailView.ItemCheckBox()
        Me.itemEmpty_2 = New Resco.Controls.DetailView.ItemTextBox()
        Me.itemFullscreen = New Resco.Controls.DetailView.ItemCheckBox()
        Me.itemEmpty_3 = New Resco.Controls.DetailView.ItemTextBox()
        Me.itemGainStatusbar = New Resco.Controls.DetailView.ItemCheckBox()
        Me.itemEmpty_5 = New Resco.Controls.DetailView.ItemTextBox()
        Me.itemInvertColors = New Resco.Controls.DetailView.ItemCheckBox()
        Me.itemEmpty_4 = New Resco.Controls.DetailView.ItemTextBox()
        Me.itemLanguage = New Resco.Controls.DetailView.ItemComboBox()
        Me.imgOptions = New Resco.Controls.OutlookControls.ImageButton()
        Me.itemCredit = New Resco.Controls.DetailView.ItemTextBox()
        CType(Me.imgOptions, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'mainMenu1
        '
        Me.mainMenu1.MenuItems.Add(Me.menuOptionsSave)
        Me.mainMenu1.MenuItems.Add(Me.menuOptionsCancel)
        '
        'menuOptionsSave
        '
        Me.menuOptionsSave.Text = "Speichern"
        '
        'menuOptionsCancel
        '
        Me.menuOptionsCancel.Text = "Abbrechen"
        '
        'detailViewTitle
        '
        Me.detailViewTitle.DisabledForeColor = System.Drawing.Color.Gray
        Me.detailViewTitle.Dock = System.Windows.Forms.DockStyle.Top
        Me.detailViewTitle.Items.Add(Me.itemTitle)
        Me.detailViewTitle.Items.Add(Me.itemEmpty_1)
        Me.detailViewTitle.Items.Add(Me.itemAutoUpdate)
        Me.detailViewTitle.Items.Add(Me.itemEmpty_2)
        Me.detailViewTitle.Items.Add(Me.itemFullscreen)
        Me.detailViewTitle.Items.Add(Me.itemEmpty_3)
        Me.detailViewTitle.Items.Add(Me.itemGainStatusbar)
        Me.detailViewTitle.Items.Add(Me.itemEmpty_5)
        Me.detailViewTitle.Items.Add(Me.itemInvertColors)
        Me.detailViewTitle.Items.Add(Me.itemEmpty_4)
        Me.detailViewTitle.Items.Add(Me.itemLanguage)
        Me.detailViewTitle.Items.Add(Me.itemCredit)
        Me.detailViewTitle.Location = New System.Drawing.Point(0, 0)
        Me.detailViewTitle.Name = "detailViewTitle"
        Me.detailViewTitle.Size = New System.Drawing.Size(240, 268)
        Me.detailViewTitle.TabIndex = 9
        '
        'itemTitle
        '
        Me.itemTitle.Enabled = False
        Me.itemTitle.Height = 29
        Me.itemTitle.ItemWidth = 200
        Me.itemTitle.LabelHeight = 0
        Me.itemTitle.LineAlign = Resco.Controls.DetailView.VerticalAlignment.Middle
        Me.itemTitle.Name = "itemTitle"
        Me.itemTitle.ReadOnly = True
        Me.itemTitle.Style = Resco.Controls.DetailView.RescoItemStyle.Dotnet
        Me.itemTitle.Text = "Optionen"
        Me.itemTitle.TextFont = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        '
        'itemEmpty_1
        '
        Me.itemEmpty_1.Enabled = False
        Me.itemEmpty_1.Height = 10
        Me.itemEmpty_1.ItemBorder = Resco.Controls.DetailView.ItemBorder.Transparent
        Me.itemEmpty_1.Name = "itemEmpty_1"
        '
        'itemAutoUpdate
        '
        Me.itemAutoUpdate.Height = 20
        Me.itemAutoUpdate.ItemBorder = Resco.Controls.DetailView.ItemBorder.[Single]
        Me.itemAutoUpdate.LabelHeight = 0
        Me.itemAutoUpdate.Name = "itemAutoUpdate"
        Me.itemAutoUpdate.QuickChange = True
        Me.itemAutoUpdate.Style = Resco.Controls.DetailView.RescoItemStyle.Dotnet
        Me.itemAutoUpdate.Text = "Bei Programmstart aktualisieren"
        Me.itemAutoUpdate.TextFont = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Regular)
        Me.itemAutoUpdate.ThreeState = False
        '
        'itemEmpty_2
        '
        Me.itemEmpty_2.Enabled = False
        Me.itemEmpty_2.Height = 10
        Me.itemEmpty_2.ItemBorder = Resco.Controls.DetailView.ItemBorder.Transparent
        Me.itemEmpty_2.Name = "itemEmpty_2"
        '
        'itemFullscreen
        '
        Me.itemFullscreen.Height = 20
        Me.itemFullscreen.ItemBorder = Resco.Controls.DetailView.ItemBorder.[Single]
        Me.itemFullscreen.LabelHeight = 0
        Me.itemFullscreen.Name = "itemFullscreen"
        Me.itemFullscreen.QuickChange = True
        Me.itemFullscreen.Style = Resco.Controls.DetailView.RescoItemStyle.Dotnet
        Me.itemFullscreen.Text = "Starte im Vollbild"
        Me.itemFullscreen.TextFont = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Regular)
        Me.itemFullscreen.ThreeState = False
        '
        'itemEmpty_3
        '
        Me.itemEmpty_3.Enabled = False
        Me.itemEmpty_3.Height = 10
        Me.itemEmpty_3.ItemBorder = Resco.Controls.DetailView.ItemBorder.Transparent
        Me.itemEmpty_3.Name = "itemEmpty_3"
        '
        'itemGainStatusbar
        '
        Me.itemGainStatusbar.Height = 20
        Me.itemGainStatusbar.ItemBorder = Resco.Controls.DetailView.ItemBorder.[Single]
        Me.itemGainStatusbar.LabelHeight = 0
        Me.itemGainStatusbar.Name = "itemGainStatusbar"
        Me.itemGainStatusbar.QuickChange = True
        Me.itemGainStatusbar.Style = Resco.Controls.DetailView.RescoItemStyle.Dotnet
        Me.itemGainStatusbar.Text = "Gewinn in der Statusleiste"
        Me.itemGainStatusbar.TextFont = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Regular)
        Me.itemGainStatusbar.ThreeState = False
        '
        'itemEmpty_5
        '
        Me.itemEmpty_5.Enabled = False
        Me.itemEmpty_5.Height = 10
        Me.itemEmpty_5.ItemBorder = Resco.Controls.DetailView.ItemBorder.Transparent
        Me.itemEmpty_5.Name = "itemEmpty_5"
        '
        'itemInvertColors
        '
        Me.itemInvertColors.Height = 20
        Me.itemInvertColors.ItemBorder = Resco.Controls.DetailView.ItemBorder.[Single]
        Me.itemInvertColors.LabelHeight = 0
        Me.itemInvertColors.Name = "itemInvertColors"
        Me.itemInvertColors.QuickChange = True
        Me.itemInvertColors.Style = Resco.Controls.DetailView.RescoItemStyle.Dotnet
        Me.itemInvertColors.Text = "Zeige positive Zahlen in rot"
        Me.itemInvertColors.TextFont = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Regular)
        Me.itemInvertColors.ThreeState = False
        '
        'itemEmpty_4
        '
        Me.itemEmpty_4.Enabled = False
        Me.itemEmpty_4.Height = 10
        Me.itemEmpty_4.ItemBorder = Resco.Controls.DetailView.ItemBorder.Transparent
        Me.itemEmpty_4.Name = "itemEmpty_4"
        '
        'itemLanguage
        '
        Me.itemLanguage.DropDownStyle = Resco.Controls.DetailView.RescoComboBoxStyle.DropDownList
        Me.itemLanguage.Height = 20
        Me.itemLanguage.ItemBorder = Resco.Controls.DetailView.ItemBorder.[Single]
        Me.itemLanguage.Label = "Sprache"
        Me.itemLanguage.LabelAlignment = System.Windows.Forms.HorizontalAlignment.Left
        Me.itemLanguage.LabelFont = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Regular)
        Me.itemLanguage.LabelWidth = 80
        Me.itemLanguage.Name = "itemLanguage"
        Me.itemLanguage.TextFont = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Regular)
        '
        'imgOptions
        '
        Me.imgOptions.BorderColor = System.Drawing.Color.Transparent
        Me.imgOptions.ButtonStyle = Resco.Controls.OutlookControls.ImageButton.ButtonType.PictureOnly
        Me.imgOptions.FocusedColor = System.Drawing.Color.Transparent
        Me.imgOptions.ImageDefault = CType(resources.GetObject("imgOptions.ImageDefault"), System.Drawing.Image)
        Me.imgOptions.ImageVgaDefault = CType(resources.GetObject("imgOptions.ImageVgaDefault"), System.Drawing.Image)
        Me.imgOptions.Location = New System.Drawing.Point(205, 3)
        Me.imgOptions.Name = "imgOptions"
        Me.imgOptions.Size = New System.Drawing.Size(32, 32)
        Me.imgOptions.TabIndex = 10
        '
        'itemCredit
        '
        Me.itemCredit.ItemBorder = Resco.Controls.DetailView.ItemBorder.Transparent
        Me.itemCredit.Label = "Translated by"
        Me.itemCredit.LabelAlignment = System.Windows.Forms.HorizontalAlignment.Left
        Me.itemCredit.LabelWidth = 80
        Me.itemCredit.Name = "itemCredit"
        '
        'frmOptions
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(240, 268)
        Me.Controls.Add(Me.imgOptions)
        Me.Controls.Add(Me.detailViewTitle)
        Me.Menu = Me.mainMenu1
        Me.MinimizeBox = False
        Me.Name = "frmOptions"
        Me.Text = "EasyShares"
        CType(Me.imgOptions, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents menuOptionsSave As System.Windows.Forms.MenuItem
    Friend WithEvents menuOptionsCancel As System.Windows.Forms.MenuItem
    Friend WithEvents detailViewTitle As Resco.Controls.DetailView.DetailView
    Friend WithEvents itemTitle As Resco.Controls.DetailView.ItemTextBox
    Friend WithEvents itemEmpty_1 As Resco.Controls.DetailView.ItemTextBox
    Friend WithEvents itemAutoUpdate As Resco.Controls.DetailView.ItemCheckBox
    Friend WithEvents itemEmpty_2 As Resco.Controls.DetailView.ItemTextBox
    Friend WithEvents itemLanguage As Resco.Controls.DetailView.ItemComboBox
    Friend WithEvents itemFullscreen As Resco.Controls.DetailView.ItemCheckBox
    Friend WithEvents itemEmpty_3 As Resco.Controls.DetailView.ItemTextBox
    Friend WithEvents itemInvertColors As Resco.Controls.DetailView.ItemCheckBox
    Friend WithEvents itemEmpty_4 As Resco.Controls.DetailView.ItemTextBox
    Friend WithEvents itemGainStatusbar As Resco.Controls.DetailView.ItemCheckBox
    Friend WithEvents itemEmpty_5 As Resco.Controls.DetailView.ItemTextBox
    Friend WithEvents imgOptions As Resco.Controls.OutlookControls.ImageButton
    Friend WithEvents itemCredit As Resco.Controls.DetailView.ItemTextBox
End Class
