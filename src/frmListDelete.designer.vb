<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmListDelete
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
    Private menuListDelete As System.Windows.Forms.MainMenu

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmListDelete))
        Me.menuListDelete = New System.Windows.Forms.MainMenu
        Me.menuListDelete_Delete = New System.Windows.Forms.MenuItem
        Me.menuListDelete_Cancel = New System.Windows.Forms.MenuItem
        Me.dviewListDelete = New Resco.Controls.DetailView.DetailView
        Me.itemTitle = New Resco.Controls.DetailView.ItemTextBox
        Me.itemEmpty_1 = New Resco.Controls.DetailView.ItemTextBox
        Me.itemListToDelete = New Resco.Controls.DetailView.ItemComboBox
        Me.imgListDelete = New Resco.Controls.OutlookControls.ImageButton
        CType(Me.imgListDelete, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'menuListDelete
        '
        Me.menuListDelete.MenuItems.Add(Me.menuListDelete_Delete)
        Me.menuListDelete.MenuItems.Add(Me.menuListDelete_Cancel)
        '
        'menuListDelete_Delete
        '
        Me.menuListDelete_Delete.Enabled = False
        Me.menuListDelete_Delete.Text = "Löschen"
        '
        'menuListDelete_Cancel
        '
        Me.menuListDelete_Cancel.Text = "Abbrechen"
        '
        'dviewListDelete
        '
        Me.dviewListDelete.BackColor = System.Drawing.SystemColors.Window
        Me.dviewListDelete.Dock = System.Windows.Forms.DockStyle.Top
        Me.dviewListDelete.Items.Add(Me.itemTitle)
        Me.dviewListDelete.Items.Add(Me.itemEmpty_1)
        Me.dviewListDelete.Items.Add(Me.itemListToDelete)
        Me.dviewListDelete.Location = New System.Drawing.Point(0, 0)
        Me.dviewListDelete.Name = "dviewListDelete"
        Me.dviewListDelete.Size = New System.Drawing.Size(240, 268)
        Me.dviewListDelete.TabIndex = 0
        Me.dviewListDelete.TabStop = False
        Me.dviewListDelete.UseClickVisualize = True
        '
        'itemTitle
        '
        Me.itemTitle.Enabled = False
        Me.itemTitle.Height = 29
        Me.itemTitle.ItemWidth = 200
        Me.itemTitle.LabelAlignment = System.Windows.Forms.HorizontalAlignment.Left
        Me.itemTitle.LabelHeight = 0
        Me.itemTitle.LineAlign = Resco.Controls.DetailView.VerticalAlignment.Bottom
        Me.itemTitle.Name = "itemTitle"
        Me.itemTitle.ReadOnly = True
        Me.itemTitle.Style = Resco.Controls.DetailView.RescoItemStyle.Flat
        Me.itemTitle.Text = "Liste löschen"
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
        'itemListToDelete
        '
        Me.itemListToDelete.DropDownStyle = Resco.Controls.DetailView.RescoComboBoxStyle.DropDownList
        Me.itemListToDelete.Height = 22
        Me.itemListToDelete.ItemBorder = Resco.Controls.DetailView.ItemBorder.Full
        Me.itemListToDelete.Label = "Choose list"
        Me.itemListToDelete.LabelAlignment = System.Windows.Forms.HorizontalAlignment.Left
        Me.itemListToDelete.LabelAutoHeight = True
        Me.itemListToDelete.LabelForeColor = System.Drawing.Color.DimGray
        Me.itemListToDelete.Name = "itemListToDelete"
        Me.itemListToDelete.Style = Resco.Controls.DetailView.RescoItemStyle.Flat
        Me.itemListToDelete.TextFont = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        '
        'imgListDelete
        '
        Me.imgListDelete.BorderColor = System.Drawing.Color.Transparent
        Me.imgListDelete.ButtonStyle = Resco.Controls.OutlookControls.ImageButton.ButtonType.Basic
        Me.imgListDelete.FocusedColor = System.Drawing.Color.Transparent
        Me.imgListDelete.ImageDefault = CType(resources.GetObject("imgListDelete.ImageDefault"), System.Drawing.Image)
        Me.imgListDelete.ImageVgaDefault = CType(resources.GetObject("imgListDelete.ImageVgaDefault"), System.Drawing.Image)
        Me.imgListDelete.Location = New System.Drawing.Point(205, 3)
        Me.imgListDelete.Name = "imgListDelete"
        Me.imgListDelete.Size = New System.Drawing.Size(32, 32)
        Me.imgListDelete.TabIndex = 1
        '
        'frmListDelete
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(240, 268)
        Me.Controls.Add(Me.imgListDelete)
        Me.Controls.Add(Me.dviewListDelete)
        Me.Menu = Me.menuListDelete
        Me.MinimizeBox = False
        Me.Name = "frmListDelete"
        Me.Text = "frmListDelete"
        CType(Me.imgListDelete, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents menuListDelete_Delete As System.Windows.Forms.MenuItem
    Friend WithEvents menuListDelete_Cancel As System.Windows.Forms.MenuItem
    Friend WithEvents dviewListDelete As Resco.Controls.DetailView.DetailView
    Friend WithEvents itemTitle As Resco.Controls.DetailView.ItemTextBox
    Friend WithEvents itemEmpty_1 As Resco.Controls.DetailView.ItemTextBox
    Friend WithEvents itemListToDelete As Resco.Controls.DetailView.ItemComboBox
    Friend WithEvents imgListDelete As Resco.Controls.OutlookControls.ImageButton
End Class
