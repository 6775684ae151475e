<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUpdate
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmUpdate))
        Me.mainMenu1 = New System.Windows.Forms.MainMenu()
        Me.menuUpdateOK = New System.Windows.Forms.MenuItem()
        Me.menuUpdateCheck = New System.Windows.Forms.MenuItem()
        Me.detailViewTitle = New Resco.Controls.DetailView.DetailView()
        Me.itemTitle = New Resco.Controls.DetailView.ItemTextBox()
        Me.itemUpdateEmpty1 = New Resco.Controls.DetailView.ItemTextBox()
        Me.itemVersionActual = New Resco.Controls.DetailView.ItemTextBox()
        Me.itemVersionAvailable = New Resco.Controls.DetailView.ItemTextBox()
        Me.itemUpdateEmpty2 = New Resco.Controls.DetailView.ItemTextBox()
        Me.itemUpdateResult = New Resco.Controls.DetailView.ItemTextBox()
        Me.imgButtonOK = New Resco.Controls.OutlookControls.ImageButton()
        Me.imgButtonWarning = New Resco.Controls.OutlookControls.ImageButton()
        Me.optBetaVersion = New System.Windows.Forms.CheckBox()
        Me.labDonation = New System.Windows.Forms.Label()
        Me.imgUpdate = New Resco.Controls.OutlookControls.ImageButton()
        CType(Me.imgButtonOK, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgButtonWarning, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgUpdate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'mainMenu1
        '
        Me.mainMenu1.MenuItems.Add(Me.menuUpdateOK)
        Me.mainMenu1.MenuItems.Add(Me.menuUpdateCheck)
        '
        'menuUpdateOK
        '
        Me.menuUpdateOK.Text = "OK"
        '
        'menuUpdateCheck
        '
        Me.menuUpdateCheck.Text = "Überprüfen"
        '
        'detailViewTitle
        '
        Me.detailViewTitle.DisabledForeColor = System.Drawing.Color.Gray
        Me.detailViewTitle.Dock = System.Windows.Forms.DockStyle.Top
        Me.detailViewTitle.Items.Add(Me.itemTitle)
        Me.detailViewTitle.Items.Add(Me.itemUpdateEmpty1)
        Me.detailViewTitle.Items.Add(Me.itemVersionActual)
        Me.detailViewTitle.Items.Add(Me.itemVersionAvailable)
        Me.detailViewTitle.Items.Add(Me.itemUpdateEmpty2)
        Me.detailViewTitle.Items.Add(Me.itemUpdateResult)
        Me.detailViewTitle.Location = New System.Drawing.Point(0, 0)
        Me.detailViewTitle.Name = "detailViewTitle"
        Me.detailViewTitle.Size = New System.Drawing.Size(240, 160)
        Me.detailViewTitle.TabIndex = 1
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
        Me.itemTitle.Style = Resco.Controls.DetailView.RescoItemStyle.Label
        Me.itemTitle.Text = "Versionsprüfung"
        Me.itemTitle.TextFont = New System.Drawing.Font("Tahoma", 12!, System.Drawing.FontStyle.Regular)
        Me.itemTitle.TextForeColor = System.Drawing.Color.Gray
        '
        'itemUpdateEmpty1
        '
        Me.itemUpdateEmpty1.Enabled = False
        Me.itemUpdateEmpty1.Height = 20
        Me.itemUpdateEmpty1.ItemBorder = Resco.Controls.DetailView.ItemBorder.None
        Me.itemUpdateEmpty1.Name = "itemUpdateEmpty1"
        Me.itemUpdateEmpty1.ReadOnly = True
        '
        'itemVersionActual
        '
        Me.itemVersionActual.Enabled = False
        Me.itemVersionActual.Label = "Installiert"
        Me.itemVersionActual.LabelAlignment = System.Windows.Forms.HorizontalAlignment.Left
        Me.itemVersionActual.LabelForeColor = System.Drawing.Color.Gray
        Me.itemVersionActual.Name = "itemVersionActual"
        Me.itemVersionActual.ReadOnly = True
        Me.itemVersionActual.Style = Resco.Controls.DetailView.RescoItemStyle.Label
        '
        'itemVersionAvailable
        '
        Me.itemVersionAvailable.Enabled = False
        Me.itemVersionAvailable.Label = "Verfügbar"
        Me.itemVersionAvailable.LabelAlignment = System.Windows.Forms.HorizontalAlignment.Left
        Me.itemVersionAvailable.LabelForeColor = System.Drawing.Color.Gray
        Me.itemVersionAvailable.Name = "itemVersionAvailable"
        Me.itemVersionAvailable.NewLine = False
        Me.itemVersionAvailable.ReadOnly = True
        Me.itemVersionAvailable.Style = Resco.Controls.DetailView.RescoItemStyle.Label
        '
        'itemUpdateEmpty2
        '
        Me.itemUpdateEmpty2.Enabled = False
        Me.itemUpdateEmpty2.Height = 32
        Me.itemUpdateEmpty2.ItemBorder = Resco.Controls.DetailView.ItemBorder.None
        Me.itemUpdateEmpty2.Name = "itemUpdateEmpty2"
        Me.itemUpdateEmpty2.ReadOnly = True
        '
        'itemUpdateResult
        '
        Me.itemUpdateResult.Enabled = False
        Me.itemUpdateResult.ItemWidth = 200
        Me.itemUpdateResult.Label = "Resultat"
        Me.itemUpdateResult.LabelAlignment = System.Windows.Forms.HorizontalAlignment.Left
        Me.itemUpdateResult.LabelForeColor = System.Drawing.Color.Gray
        Me.itemUpdateResult.Name = "itemUpdateResult"
        Me.itemUpdateResult.ReadOnly = True
        Me.itemUpdateResult.Style = Resco.Controls.DetailView.RescoItemStyle.Label
        '
        'imgButtonOK
        '
        Me.imgButtonOK.BorderColor = System.Drawing.Color.Transparent
        Me.imgButtonOK.ButtonStyle = Resco.Controls.OutlookControls.ImageButton.ButtonType.Image
        Me.imgButtonOK.ImageDefault = CType(resources.GetObject("imgButtonOK.ImageDefault"), System.Drawing.Image)
        Me.imgButtonOK.ImageVgaDefault = CType(resources.GetObject("imgButtonOK.ImageVgaDefault"), System.Drawing.Image)
        Me.imgButtonOK.Location = New System.Drawing.Point(204, 119)
        Me.imgButtonOK.Name = "imgButtonOK"
        Me.imgButtonOK.Size = New System.Drawing.Size(24, 24)
        Me.imgButtonOK.TabIndex = 2
        Me.imgButtonOK.TabStop = False
        Me.imgButtonOK.Visible = False
        '
        'imgButtonWarning
        '
        Me.imgButtonWarning.BorderColor = System.Drawing.Color.Transparent
        Me.imgButtonWarning.ButtonStyle = Resco.Controls.OutlookControls.ImageButton.ButtonType.Image
        Me.imgButtonWarning.ImageDefault = CType(resources.GetObject("imgButtonWarning.ImageDefault"), System.Drawing.Image)
        Me.imgButtonWarning.ImageVgaDefault = CType(resources.GetObject("imgButtonWarning.ImageVgaDefault"), System.Drawing.Image)
        Me.imgButtonWarning.Location = New System.Drawing.Point(204, 119)
        Me.imgButtonWarning.Name = "imgButtonWarning"
        Me.imgButtonWarning.Size = New System.Drawing.Size(24, 24)
        Me.imgButtonWarning.TabIndex = 3
        Me.imgButtonWarning.TabStop = False
        Me.imgButtonWarning.Visible = False
        '
        'optBetaVersion
        '
        Me.optBetaVersion.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.optBetaVersion.Location = New System.Drawing.Point(3, 245)
        Me.optBetaVersion.Name = "optBetaVersion"
        Me.optBetaVersion.Size = New System.Drawing.Size(234, 20)
        Me.optBetaVersion.TabIndex = 4
        Me.optBetaVersion.Text = "Suche auch nach BETA Versionen"
        '
        'labDonation
        '
        Me.labDonation.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.labDonation.ForeColor = System.Drawing.Color.DimGray
        Me.labDonation.Location = New System.Drawing.Point(3, 163)
        Me.labDonation.Name = "labDonation"
        Me.labDonation.Size = New System.Drawing.Size(234, 79)
        Me.labDonation.Text = "EasyShares is Freeware!" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "If you woul" & _
            "d like to support furt" & _
            "her" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "development, please make a small" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "donation at www.freeware-donation.example."
        Me.labDonation.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'imgUpdate
        '
        Me.imgUpdate.BorderColor = System.Drawing.Color.Transparent
        Me.imgUpdate.ButtonStyle = Resco.Controls.OutlookControls.ImageButton.ButtonType.Image
        Me.imgUpdate.FocusedColor = System.Drawing.Color.Transparent
        Me.imgUpdate.ImageDefault = CType(resources.GetObject("imgUpdate.ImageDefault"), System.Drawing.Image)
        Me.imgUpdate.ImageVgaDefault = CType(resources.GetObject("imgUpdate.ImageVgaDefault"), System.Drawing.Image)
        Me.imgUpdate.Location = New System.Drawing.Point(205, 3)
        Me.imgUpdate.Name = "imgUpdate"
        Me.imgUpdate.Size = New System.Drawing.Size(32, 32)
        Me.imgUpdate.TabIndex = 5
        '
        'frmUpdate
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(240, 268)
        Me.Controls.Add(Me.imgUpdate)
        Me.Controls.Add(Me.labDonation)
        Me.Controls.Add(Me.optBetaVersion)
        Me.Controls.Add(Me.imgButtonWarning)
        Me.Controls.Add(Me.imgButtonOK)
        Me.Controls.Add(Me.detailViewTitle)
        Me.Menu = Me.mainMenu1
        Me.MinimizeBox = False
        Me.Name = "frmUpdate"
        Me.Text = "frmUpdate"
        CType(Me.imgButtonOK, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgButtonWarning, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgUpdate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents menuUpdateOK As System.Windows.Forms.MenuItem
    Friend WithEvents menuUpdateCheck As System.Windows.Forms.MenuItem
	Friend WithEvents detailViewTitle As Resco.Controls.DetailView.DetailView
	Friend WithEvents itemTitle As Resco.Controls.DetailView.ItemTextBox
	Friend WithEvents itemUpdateEmpty1 As Resco.Controls.DetailView.ItemTextBox
	Friend WithEvents itemVersionActual As Resco.Controls.DetailView.ItemTextBox
	Friend WithEvents itemVersionAvailable As Resco.Controls.DetailView.ItemTextBox
	Friend WithEvents itemUpdateEmpty2 As Resco.Controls.DetailView.ItemTextBox
	Friend WithEvents itemUpdateResult As Resco.Controls.DetailView.ItemTextBox
	Friend WithEvents imgButtonOK As Resco.Controls.OutlookControls.ImageButton
	Friend WithEvents imgButtonWarning As Resco.Controls.OutlookControls.ImageButton
    Friend WithEvents optBetaVersion As System.Windows.Forms.CheckBox
    Friend WithEvents labDonation As System.Windows.Forms.Label
    Friend WithEvents imgUpdate As Resco.Controls.OutlookControls.ImageButton
End Class
