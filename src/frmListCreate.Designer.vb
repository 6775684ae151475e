<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmListCreate
	Inherits System.Windows.Forms.Form

	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> _
	Protected Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing AndAlso Not components Is Nothing Then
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
		Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmListCreate))
        Me.menuListCreate = New System.Windows.Forms.MainMenu
        Me.menuListCreate_Create = New System.Windows.Forms.MenuItem
        Me.menuListCreate_Cancel = New System.Windows.Forms.MenuItem
        Me.DetailView1 = New Resco.Controls.DetailView.DetailView
        Me.itemTitle = New Resco.Controls.DetailView.ItemTextBox
        Me.itemEmpty_1 = New Resco.Controls.DetailView.ItemTextBox
        Me.itemListName = New Resco.Controls.DetailView.ItemTextBox
        Me.InputPanelListCreate = New Microsoft.WindowsCE.Forms.InputPanel(Me.components)
        Me.imgListCreate = New Resco.Controls.OutlookControls.ImageButton
        CType(Me.imgListCreate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'menuListCreate
        '
        Me.menuListCreate.MenuItems.Add(Me.menuListCreate_Create)
        Me.menuListCreate.MenuItems.Add(Me.menuListCreate_Cancel)
        '
        'menuListCreate_Create
        '
        Me.menuListCreate_Create.Enabled = False
        Me.menuListCreate_Create.Text = "Erstellen"
        '
        'menuListCreate_Cancel
        '
        Me.menuListCreate_Cancel.Text = "Abbrechen"
        '
        'DetailView1
        '
        Me.DetailView1.BackColor = System.Drawing.SystemColors.Window
        Me.DetailView1.Dock = System.Windows.Forms.DockStyle.Top
        Me.DetailView1.Items.Add(Me.itemTitle)
        Me.DetailView1.Items.Add(Me.itemEmpty_1)
        Me.DetailView1.Items.Add(Me.itemListName)
        Me.DetailView1.Location = New System.Drawing.Point(0, 0)
        Me.DetailView1.Name = "DetailView1"
        Me.DetailView1.Size = New System.Drawing.Size(240, 268)
        Me.DetailView1.TabIndex = 0
        Me.DetailView1.TabStop = False
        Me.DetailView1.UseClickVisualize = True
        '
        'itemTitle
        '
        Me.itemTitle.Enabled = False
        Me.itemTitle.Height = 29
        Me.itemTitle.ItemWidth = 200
        Me.itemTitle.LabelAlignment = System.Windows.Forms.HorizontalAlignment.Left
        Me.itemTitle.LabelHeight = 0
        Me.itemTitle.LineAlign = Resco.Controls.DetailView.VerticalAlignment.Middle
        Me.itemTitle.Name = "itemTitle"
        Me.itemTitle.ReadOnly = True
        Me.itemTitle.Style = Resco.Controls.DetailView.RescoItemStyle.LabelTop
        Me.itemTitle.Text = "Liste erstellen"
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
        'itemListName
        '
        Me.itemListName.Height = 22
        Me.itemListName.ItemBorder = Resco.Controls.DetailView.ItemBorder.Bottom
        Me.itemListName.Label = "Name"
        Me.itemListName.LabelAlignment = System.Windows.Forms.HorizontalAlignment.Left
        Me.itemListName.LabelForeColor = System.Drawing.Color.DimGray
        Me.itemListName.Name = "itemListName"
        Me.itemListName.Style = Resco.Controls.DetailView.RescoItemStyle.LabelTop
        Me.itemListName.TextFont = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        '
        'imgListCreate
        '
        Me.imgListCreate.BorderColor = System.Drawing.Color.Transparent
        Me.imgListCreate.ButtonStyle = Resco.Controls.OutlookControls.ImageButton.ButtonType.Image
        Me.imgListCreate.FocusedColor = System.Drawing.Color.Transparent
        Me.imgListCreate.ImageDefault = CType(resources.GetObject("imgListCreate.ImageDefault"), System.Drawing.Image)
        Me.imgListCreate.ImageVgaDefault = CType(resources.GetObject("imgListCreate.ImageVgaDefault"), System.Drawing.Image)
        Me.imgListCreate.Location = New System.Drawing.Point(205, 3)
        Me.imgListCreate.Name = "imgListCreate"
        Me.imgListCreate.Size = New System.Drawing.Size(32, 32)
        Me.imgListCreate.TabIndex = 1
        '
        'frmListCreate
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(240, 268)
        Me.Controls.Add(Me.imgListCreate)
        Me.Controls.Add(Me.DetailView1)
        Me.Menu = Me.menuListCreate
        Me.MinimizeBox = False
        Me.Name = "frmListCreate"
        Me.Text = "frmListCreate"
        CType(Me.imgListCreate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents menuListCreate As System.Windows.Forms.MainMenu
    Friend WithEvents menuListCreate_Create As System.Windows.Forms.MenuItem
    Friend WithEvents menuListCreate_Cancel As System.Windows.Forms.MenuItem
    Friend WithEvents DetailView1 As Resco.Controls.DetailView.DetailView
    Friend WithEvents itemTitle As Resco.Controls.DetailView.ItemTextBox
    Friend WithEvents itemEmpty_1 As Resco.Controls.DetailView.ItemTextBox
    Friend WithEvents itemListName As Resco.Controls.DetailView.ItemTextBox
    Friend WithEvents InputPanelListCreate As Microsoft.WindowsCE.Forms.InputPanel
    Friend WithEvents imgListCreate As Resco.Controls.OutlookControls.ImageButton
End Class
