<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAlarm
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAlarm))
        Me.dviewAlarm = New Resco.Controls.DetailView.DetailView
        Me.itemTitle = New Resco.Controls.DetailView.ItemTextBox
        Me.itemEmpty_01 = New Resco.Controls.DetailView.ItemTextBox
        Me.itemLastTrade = New Resco.Controls.DetailView.ItemTextBox
        Me.itemEmpty_04 = New Resco.Controls.DetailView.ItemTextBox
        Me.ItemAlarmHigh = New Resco.Controls.DetailView.ItemTextBox
        Me.itemAlarmLow = New Resco.Controls.DetailView.ItemTextBox
        Me.itemEmpty_02 = New Resco.Controls.DetailView.ItemTextBox
        Me.itemGainHigh = New Resco.Controls.DetailView.ItemTextBox
        Me.itemGainLow = New Resco.Controls.DetailView.ItemTextBox
        Me.itemAlarmActive = New Resco.Controls.DetailView.ItemCheckBox
        Me.menuAlarm = New System.Windows.Forms.MainMenu
        Me.menuAlarmSave = New System.Windows.Forms.MenuItem
        Me.menuAlarmCancel = New System.Windows.Forms.MenuItem
        Me.InputPanelAlarm = New Microsoft.WindowsCE.Forms.InputPanel(Me.components)
        Me.imgAlarm = New Resco.Controls.OutlookControls.ImageButton
        CType(Me.imgAlarm, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dviewAlarm
        '
        Me.dviewAlarm.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.dviewAlarm.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.dviewAlarm.DisabledForeColor = System.Drawing.Color.Gray
        Me.dviewAlarm.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dviewAlarm.Items.Add(Me.itemTitle)
        Me.dviewAlarm.Items.Add(Me.itemEmpty_01)
        Me.dviewAlarm.Items.Add(Me.itemLastTrade)
        Me.dviewAlarm.Items.Add(Me.itemEmpty_04)
        Me.dviewAlarm.Items.Add(Me.ItemAlarmHigh)
        Me.dviewAlarm.Items.Add(Me.itemAlarmLow)
        Me.dviewAlarm.Items.Add(Me.itemEmpty_02)
        Me.dviewAlarm.Items.Add(Me.itemGainHigh)
        Me.dviewAlarm.Items.Add(Me.itemGainLow)
        Me.dviewAlarm.Items.Add(Me.itemAlarmActive)
        Me.dviewAlarm.Location = New System.Drawing.Point(0, 0)
        Me.dviewAlarm.Name = "dviewAlarm"
        Me.dviewAlarm.Size = New System.Drawing.Size(240, 268)
        Me.dviewAlarm.TabIndex = 0
        Me.dviewAlarm.TabStop = False
        '
        'itemTitle
        '
        Me.itemTitle.Enabled = False
        Me.itemTitle.Height = 29
        Me.itemTitle.ItemWidth = 200
        Me.itemTitle.LabelHeight = 0
        Me.itemTitle.LineAlign = Resco.Controls.DetailView.VerticalAlignment.Bottom
        Me.itemTitle.Name = "itemTitle"
        Me.itemTitle.ReadOnly = True
        Me.itemTitle.Style = Resco.Controls.DetailView.RescoItemStyle.DefaultStyle
        Me.itemTitle.Text = "Alarm"
        Me.itemTitle.TextFont = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        '
        'itemEmpty_01
        '
        Me.itemEmpty_01.Enabled = False
        Me.itemEmpty_01.Height = 12
        Me.itemEmpty_01.ItemBorder = Resco.Controls.DetailView.ItemBorder.None
        Me.itemEmpty_01.Name = "itemEmpty_01"
        Me.itemEmpty_01.ReadOnly = True
        '
        'itemLastTrade
        '
        Me.itemLastTrade.Enabled = False
        Me.itemLastTrade.Height = 24
        Me.itemLastTrade.ItemBorder = Resco.Controls.DetailView.ItemBorder.None
        Me.itemLastTrade.Label = "Last trade"
        Me.itemLastTrade.LabelAlignment = System.Windows.Forms.HorizontalAlignment.Left
        Me.itemLastTrade.LabelForeColor = System.Drawing.Color.DimGray
        Me.itemLastTrade.Name = "itemLastTrade"
        Me.itemLastTrade.ReadOnly = True
        Me.itemLastTrade.Style = Resco.Controls.DetailView.RescoItemStyle.DefaultStyle
        Me.itemLastTrade.TextFont = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        '
        'itemEmpty_04
        '
        Me.itemEmpty_04.Enabled = False
        Me.itemEmpty_04.Height = 12
        Me.itemEmpty_04.ItemBorder = Resco.Controls.DetailView.ItemBorder.None
        Me.itemEmpty_04.Name = "itemEmpty_04"
        Me.itemEmpty_04.ReadOnly = True
        '
        'ItemAlarmHigh
        '
        Me.ItemAlarmHigh.Height = 24
        Me.ItemAlarmHigh.ItemBorder = Resco.Controls.DetailView.ItemBorder.DockBottom
        Me.ItemAlarmHigh.Label = "Kurslimite (Hoch)"
        Me.ItemAlarmHigh.LabelAlignment = System.Windows.Forms.HorizontalAlignment.Left
        Me.ItemAlarmHigh.LabelForeColor = System.Drawing.Color.DimGray
        Me.ItemAlarmHigh.Name = "ItemAlarmHigh"
        Me.ItemAlarmHigh.Style = Resco.Controls.DetailView.RescoItemStyle.DefaultStyle
        Me.ItemAlarmHigh.TextFont = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        '
        'itemAlarmLow
        '
        Me.itemAlarmLow.Height = 24
        Me.itemAlarmLow.ItemBorder = Resco.Controls.DetailView.ItemBorder.DockBottom
        Me.itemAlarmLow.Label = "Kurslimite (Tief)"
        Me.itemAlarmLow.LabelAlignment = System.Windows.Forms.HorizontalAlignment.Left
        Me.itemAlarmLow.LabelForeColor = System.Drawing.Color.DimGray
        Me.itemAlarmLow.Name = "itemAlarmLow"
        Me.itemAlarmLow.NewLine = False
        Me.itemAlarmLow.Style = Resco.Controls.DetailView.RescoItemStyle.DefaultStyle
        Me.itemAlarmLow.TextFont = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        '
        'itemEmpty_02
        '
        Me.itemEmpty_02.Enabled = False
        Me.itemEmpty_02.Height = 12
        Me.itemEmpty_02.ItemBorder = Resco.Controls.DetailView.ItemBorder.None
        Me.itemEmpty_02.Name = "itemEmpty_02"
        Me.itemEmpty_02.ReadOnly = True
        '
        'itemGainHigh
        '
        Me.itemGainHigh.Height = 24
        Me.itemGainHigh.ItemBorder = Resco.Controls.DetailView.ItemBorder.DockBottom
        Me.itemGainHigh.Label = "Gewinnlimite"
        Me.itemGainHigh.LabelAlignment = System.Windows.Forms.HorizontalAlignment.Left
        Me.itemGainHigh.LabelForeColor = System.Drawing.Color.DimGray
        Me.itemGainHigh.Name = "itemGainHigh"
        Me.itemGainHigh.Style = Resco.Controls.DetailView.RescoItemStyle.DefaultStyle
        Me.itemGainHigh.TextFont = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        '
        'itemGainLow
        '
        Me.itemGainLow.Height = 24
        Me.itemGainLow.ItemBorder = Resco.Controls.DetailView.ItemBorder.DockBottom
        Me.itemGainLow.Label = "Verlustlimite"
        Me.itemGainLow.LabelAlignment = System.Windows.Forms.HorizontalAlignment.Left
        Me.itemGainLow.LabelForeColor = System.Drawing.Color.DimGray
        Me.itemGainLow.Name = "itemGainLow"
        Me.itemGainLow.NewLine = False
        Me.itemGainLow.Style = Resco.Controls.DetailView.RescoItemStyle.DefaultStyle
        Me.itemGainLow.TextFont = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        '
        'itemAlarmActive
        '
        Me.itemAlarmActive.ItemBorder = Resco.Controls.DetailView.ItemBorder.DockBottom
        Me.itemAlarmActive.Name = "itemAlarmActive"
        Me.itemAlarmActive.QuickChange = True
        Me.itemAlarmActive.Style = Resco.Controls.DetailView.RescoItemStyle.DefaultStyle
        Me.itemAlarmActive.Text = "Alarm aktiv"
        Me.itemAlarmActive.TextFont = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Regular)
        Me.itemAlarmActive.TextForeColor = System.Drawing.Color.DimGray
        Me.itemAlarmActive.ThreeState = False
        '
        'menuAlarm
        '
        Me.menuAlarm.MenuItems.Add(Me.menuAlarmSave)
        Me.menuAlarm.MenuItems.Add(Me.menuAlarmCancel)
        '
        'menuAlarmSave
        '
        Me.menuAlarmSave.Text = "Speichern"
        '
        'menuAlarmCancel
        '
        Me.menuAlarmCancel.Text = "Abbrechen"
        '
        'imgAlarm
        '
        Me.imgAlarm.BorderColor = System.Drawing.Color.Transparent
        Me.imgAlarm.ButtonStyle = Resco.Controls.OutlookControls.ImageButton.ButtonType.LoadOnPen
        Me.imgAlarm.FocusedColor = System.Drawing.Color.Transparent
        Me.imgAlarm.ImageDefault = CType(resources.GetObject("imgAlarm.ImageDefault"), System.Drawing.Image)
        Me.imgAlarm.ImageVgaDefault = CType(resources.GetObject("imgAlarm.ImageVgaDefault"), System.Drawing.Image)
        Me.imgAlarm.Location = New System.Drawing.Point(205, 3)
        Me.imgAlarm.Name = "imgAlarm"
        Me.imgAlarm.Size = New System.Drawing.Size(32, 32)
        Me.imgAlarm.TabIndex = 1
        '
        'frmAlarm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(240, 268)
        Me.Controls.Add(Me.imgAlarm)
        Me.Controls.Add(Me.dviewAlarm)
        Me.Menu = Me.menuAlarm
        Me.Name = "frmAlarm"
        Me.Text = "frmAlarm"
        CType(Me.imgAlarm, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents dviewAlarm As Resco.Controls.DetailView.DetailView
    Friend WithEvents menuAlarm As System.Windows.Forms.MainMenu
    Friend WithEvents menuAlarmSave As System.Windows.Forms.MenuItem
    Friend WithEvents menuAlarmCancel As System.Windows.Forms.MenuItem
    Friend WithEvents itemTitle As Resco.Controls.DetailView.ItemTextBox
    Friend WithEvents itemEmpty_01 As Resco.Controls.DetailView.ItemTextBox
    Friend WithEvents itemAlarmActive As Resco.Controls.DetailView.ItemCheckBox
    Friend WithEvents ItemAlarmHigh As Resco.Controls.DetailView.ItemTextBox
    Friend WithEvents itemAlarmLow As Resco.Controls.DetailView.ItemTextBox
    Friend WithEvents InputPanelAlarm As Microsoft.WindowsCE.Forms.InputPanel
    Friend WithEvents itemEmpty_02 As Resco.Controls.DetailView.ItemTextBox
    Friend WithEvents itemGainHigh As Resco.Controls.DetailView.ItemTextBox
    Friend WithEvents itemGainLow As Resco.Controls.DetailView.ItemTextBox
    Friend WithEvents itemLastTrade As Resco.Controls.DetailView.ItemTextBox
    Friend WithEvents itemEmpty_04 As Resco.Controls.DetailView.ItemTextBox
    Friend WithEvents imgAlarm As Resco.Controls.OutlookControls.ImageButton
End Class
