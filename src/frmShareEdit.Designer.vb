Imports Resco.Controls.DetailView

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmShareEdit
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

	Private menuEditShare As System.Windows.Forms.MainMenu
	Friend WithEvents menuEditShare_Save As System.Windows.Forms.MenuItem
	Friend WithEvents menuEditShare_Cancel As System.Windows.Forms.MenuItem
	Friend WithEvents dViewEditShare As Resco.Controls.DetailView.DetailView
	Friend WithEvents itemTitle As Resco.Controls.DetailView.ItemTextBox
	Friend WithEvents itemEmpty_1 As Resco.Controls.DetailView.ItemTextBox
	Friend WithEvents itemSymbol As Resco.Controls.DetailView.ItemTextBox
	Friend WithEvents itemEmpty_2 As Resco.Controls.DetailView.ItemTextBox
	Friend WithEvents itemCurrency As Resco.Controls.DetailView.ItemTextBox
	Friend WithEvents itemEmpty_3 As Resco.Controls.DetailView.ItemTextBox
	Friend WithEvents itemCustomName As Resco.Controls.DetailView.ItemTextBox
	Friend WithEvents InputPanelEditShare As Microsoft.WindowsCE.Forms.InputPanel
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmShareEdit))
        Me.menuEditShare = New System.Windows.Forms.MainMenu
        Me.menuEditShare_Save = New System.Windows.Forms.MenuItem
        Me.menuEditShare_Cancel = New System.Windows.Forms.MenuItem
        Me.dViewEditShare = New Resco.Controls.DetailView.DetailView
        Me.itemTitle = New Resco.Controls.DetailView.ItemTextBox
        Me.itemEmpty_1 = New Resco.Controls.DetailView.ItemTextBox
        Me.itemSymbol = New Resco.Controls.DetailView.ItemTextBox
        Me.itemEmpty_2 = New Resco.Controls.DetailView.ItemTextBox
        Me.itemCurrency = New Resco.Controls.DetailView.ItemTextBox
        Me.itemEmpty_3 = New Resco.Controls.DetailView.ItemTextBox
        Me.itemCustomName = New Resco.Controls.DetailView.ItemTextBox
        Me.InputPanelEditShare = New Microsoft.WindowsCE.Forms.InputPanel(Me.components)
        Me.imgShareEdit = New Resco.Controls.OutlookControls.ImageButton
        CType(Me.imgShareEdit, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'menuEditShare
        '
        Me.menuEditShare.MenuItems.Add(Me.menuEditShare_Save)
        Me.menuEditShare.MenuItems.Add(Me.menuEditShare_Cancel)
        '
        'menuEditShare_Save
        '
        Me.menuEditShare_Save.Text = "Speichern"
        '
        'menuEditShare_Cancel
        '
        Me.menuEditShare_Cancel.Text = "Abbrechen"
        '
        'dViewEditShare
        '
        Me.dViewEditShare.BackColor = System.Drawing.SystemColors.Window
        Me.dViewEditShare.Dock = System.Windows.Forms.DockStyle.Top
        Me.dViewEditShare.Items.Add(Me.itemTitle)
        Me.dViewEditShare.Items.Add(Me.itemEmpty_1)
        Me.dViewEditShare.Items.Add(Me.itemSymbol)
        Me.dViewEditShare.Items.Add(Me.itemEmpty_2)
        Me.dViewEditShare.Items.Add(Me.itemCurrency)
        Me.dViewEditShare.Items.Add(Me.itemEmpty_3)
        Me.dViewEditShare.Items.Add(Me.itemCustomName)
        Me.dViewEditShare.Location = New System.Drawing.Point(0, 0)
        Me.dViewEditShare.Name = "dViewEditShare"
        Me.dViewEditShare.Size = New System.Drawing.Size(240, 268)
        Me.dViewEditShare.TabIndex = 0
        Me.dViewEditShare.TabStop = False
        Me.dViewEditShare.UseClickVisualize = True
        '
        'itemTitle
        '
        Me.itemTitle.Enabled = False
        Me.itemTitle.Height = 29
        Me.itemTitle.ItemWidth = 200
        Me.itemTitle.LabelAlignment = System.Windows.Forms.HorizontalAlignment.Left
        Me.itemTitle.LabelHeight = 0
        Me.itemTitle.LineAlign = Resco.Controls.DetailView.VerticalAlignment.Center
        Me.itemTitle.Name = "itemTitle"
        Me.itemTitle.ReadOnly = True
        Me.itemTitle.Style = Resco.Controls.DetailView.RescoItemStyle.ItemTextBox
        Me.itemTitle.Text = "Aktie bearbeiten"
        Me.itemTitle.TextFont = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        '
        'itemEmpty_1
        '
        Me.itemEmpty_1.Enabled = False
        Me.itemEmpty_1.Height = 10
        Me.itemEmpty_1.ItemBorder = Resco.Controls.DetailView.ItemBorder.None
        Me.itemEmpty_1.Name = "itemEmpty_1"
        Me.itemEmpty_1.ReadOnly = True
        '
        'itemSymbol
        '
        Me.itemSymbol.Height = 24
        Me.itemSymbol.ItemBorder = Resco.Controls.DetailView.ItemBorder.Single
        Me.itemSymbol.Label = "Symbol"
        Me.itemSymbol.LabelAlignment = System.Windows.Forms.HorizontalAlignment.Left
        Me.itemSymbol.LabelForeColor = System.Drawing.Color.DimGray
        Me.itemSymbol.Name = "itemSymbol"
        Me.itemSymbol.Style = Resco.Controls.DetailView.RescoItemStyle.ItemTextBox
        Me.itemSymbol.TextFont = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        '
        'itemEmpty_2
        '
        Me.itemEmpty_2.Enabled = False
        Me.itemEmpty_2.Height = 10
        Me.itemEmpty_2.ItemBorder = Resco.Controls.DetailView.ItemBorder.None
        Me.itemEmpty_2.Name = "itemEmpty_2"
        Me.itemEmpty_2.ReadOnly = True
        '
        'itemCurrency
        '
        Me.itemCurrency.Height = 24
        Me.itemCurrency.ItemBorder = Resco.Controls.DetailView.ItemBorder.Single
        Me.itemCurrency.Label = "Currency"
        Me.itemCurrency.LabelAlignment = System.Windows.Forms.HorizontalAlignment.Left
        Me.itemCurrency.LabelForeColor = System.Drawing.Color.DimGray
        Me.itemCurrency.Name = "itemCurrency"
        Me.itemCurrency.Style = Resco.Controls.DetailView.RescoItemStyle.ItemTextBox
        Me.itemCurrency.TextFont = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        '
        'itemEmpty_3
        '
        Me.itemEmpty_3.Height = 10
        Me.itemEmpty_3.ItemBorder = Resco.Controls.DetailView.ItemBorder.None
        Me.itemEmpty_3.Name = "itemEmpty_3"
        '
        'itemCustomName
        '
        Me.itemCustomName.Height = 24
        Me.itemCustomName.ItemBorder = Resco.Controls.DetailView.ItemBorder.Single
        Me.itemCustomName.Label = "CustomName"
        Me.itemCustomName.LabelAlignment = System.Windows.Forms.HorizontalAlignment.Left
        Me.itemCustomName.LabelForeColor = System.Drawing.Color.DimGray
        Me.itemCustomName.Name = "itemCustomName"
        Me.itemCustomName.Style = Resco.Controls.DetailView.RescoItemStyle.ItemTextBox
        Me.itemCustomName.TextFont = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        '
        'imgShareEdit
        '
        Me.imgShareEdit.BorderColor = System.Drawing.Color.Transparent
        Me.imgShareEdit.ButtonStyle = Resco.Controls.OutlookControls.ImageButton.ButtonType.ButtonStyleOverlay
        Me.imgShareEdit.FocusedColor = System.Drawing.Color.Transparent
        Me.imgShareEdit.ImageDefault = CType(resources.GetObject("imgShareEdit.ImageDefault"), System.Drawing.Image)
        Me.imgShareEdit.ImageVgaDefault = CType(resources.GetObject("imgShareEdit.ImageVgaDefault"), System.Drawing.Image)
        Me.imgShareEdit.Location = New System.Drawing.Point(205, 3)
        Me.imgShareEdit.Name = "imgShareEdit"
        Me.imgShareEdit.Size = New System.Drawing.Size(32, 32)
        Me.imgShareEdit.TabIndex = 1
        '
        'frmShareEdit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(240, 268)
        Me.Controls.Add(Me.imgShareEdit)
        Me.Controls.Add(Me.dViewEditShare)
        Me.Menu = Me.menuEditShare
        Me.MinimizeBox = False
        Me.Name = "frmShareEdit"
        Me.Text = "frmShareEdit"
        CType(Me.imgShareEdit, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents imgShareEdit As Resco.Controls.OutlookControls.ImageButton
End Class
