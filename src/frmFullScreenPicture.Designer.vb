Imports Resco.Controls.ImageBox
Imports Resco.Controls.SmartGrid
Imports Resco.Controls
Imports Resco.Controls.DetailView
Imports Resco.Controls.AdvancedList
Imports Resco.Controls.OutlookControls


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFullScreenPicture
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmFullScreenPicture))
        Me.imgbuttonRotateLeft = New Resco.Controls.OutlookControls.ImageButton
        Me.imgbuttonRotateRight = New Resco.Controls.OutlookControls.ImageButton
        Me.imgbuttonClose = New Resco.Controls.OutlookControls.ImageButton
        Me.picboxFullScreen = New Resco.Controls.ImageBox.ImageBox
        Me.advListOrientation = New Resco.Controls.AdvancedList.AdvancedList
        Me.trackBar = New System.Windows.Forms.TrackBar
        CType(Me.imgbuttonRotateLeft, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgbuttonRotateRight, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgbuttonClose, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'imgbuttonRotateLeft
        '
        Me.imgbuttonRotateLeft.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.imgbuttonRotateLeft.BackColor = System.Drawing.Color.Transparent
        Me.imgbuttonRotateLeft.ButtonStyle = Resco.Controls.OutlookControls.ImageButton.ButtonType.Standard
        Me.imgbuttonRotateLeft.Checked = False
        Me.imgbuttonRotateLeft.GradientColors = New Resco.Controls.OutlookControls.GradientColor(System.Drawing.Color.LightGray, System.Drawing.Color.Black, Resco.Controls.OutlookControls.FillDirection.FromTopToBottom)
        Me.imgbuttonRotateLeft.GradientColorsPressed = New Resco.Controls.OutlookControls.GradientColor(System.Drawing.Color.Black, System.Drawing.Color.LightGray, Resco.Controls.OutlookControls.FillDirection.FromTopToBottom)
        Me.imgbuttonRotateLeft.ImageDefault = CType(resources.GetObject("imgbuttonRotateLeft.ImageDefault"), System.Drawing.Image)
        Me.imgbuttonRotateLeft.ImagePressed = CType(resources.GetObject("imgbuttonRotateLeft.ImagePressed"), System.Drawing.Image)
        Me.imgbuttonRotateLeft.ImageVgaDefault = CType(resources.GetObject("imgbuttonRotateLeft.ImageVgaDefault"), System.Drawing.Image)
        Me.imgbuttonRotateLeft.ImageVgaPressed = CType(resources.GetObject("imgbuttonRotateLeft.ImageVgaPressed"), System.Drawing.Image)
        Me.imgbuttonRotateLeft.Bounds = New System.Drawing.Rectangle(183, 293, 24, 24)
        Me.imgbuttonRotateLeft.Name = "imgbuttonRotateLeft"
        Me.imgbuttonRotateLeft.TabIndex = 5
        Me.imgbuttonRotateLeft.TextLocation = New System.Drawing.Point(-1, -1)
        '
        'imgbuttonRotateRight
        '
        Me.imgbuttonRotateRight.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.imgbuttonRotateRight.BackColor = System.Drawing.Color.Transparent
        Me.imgbuttonRotateRight.ButtonStyle = Resco.Controls.OutlookControls.ImageButton.ButtonType.Standard
        Me.imgbuttonRotateRight.Checked = False
        Me.imgbuttonRotateRight.GradientColors = New Resco.Controls.OutlookControls.GradientColor(System.Drawing.Color.LightGray, System.Drawing.Color.Black, Resco.Controls.OutlookControls.FillDirection.FromTopToBottom)
        Me.imgbuttonRotateRight.GradientColorsPressed = New Resco.Controls.OutlookControls.GradientColor(System.Drawing.Color.Black, System.Drawing.Color.LightGray, Resco.Controls.OutlookControls.FillDirection.FromTopToBottom)
        Me.imgbuttonRotateRight.ImageDefault = CType(resources.GetObject("imgbuttonRotateRight.ImageDefault"), System.Drawing.Image)
        Me.imgbuttonRotateRight.ImagePressed = CType(resources.GetObject("imgbuttonRotateRight.ImagePressed"), System.Drawing.Image)
        Me.imgbuttonRotateRight.ImageVgaDefault = CType(resources.GetObject("imgbuttonRotateRight.ImageVgaDefault"), System.Drawing.Image)
        Me.imgbuttonRotateRight.ImageVgaPressed = CType(resources.GetObject("imgbuttonRotateRight.ImageVgaPressed"), System.Drawing.Image)
        Me.imgbuttonRotateRight.Bounds = New System.Drawing.Rectangle(153, 293, 24, 24)
        Me.imgbuttonRotateRight.Name = "imgbuttonRotateRight"
        Me.imgbuttonRotateRight.TabIndex = 6
        Me.imgbuttonRotateRight.TextLocation = New System.Drawing.Point(-1, -1)
        '
        'imgbuttonClose
        '
        Me.imgbuttonClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.imgbuttonClose.BackColor = System.Drawing.Color.Transparent
        Me.imgbuttonClose.ButtonStyle = Resco.Controls.OutlookControls.ImageButton.ButtonType.Standard
        Me.imgbuttonClose.Checked = False
        Me.imgbuttonClose.GradientColors = New Resco.Controls.OutlookControls.GradientColor(System.Drawing.Color.LightGray, System.Drawing.Color.Black, Resco.Controls.OutlookControls.FillDirection.FromTopToBottom)
        Me.imgbuttonClose.GradientColorsPressed = New Resco.Controls.OutlookControls.GradientColor(System.Drawing.Color.Black, System.Drawing.Color.LightGray, Resco.Controls.OutlookControls.FillDirection.FromTopToBottom)
        Me.imgbuttonClose.ImageDefault = CType(resources.GetObject("imgbuttonClose.ImageDefault"), System.Drawing.Image)
        Me.imgbuttonClose.ImagePressed = CType(resources.GetObject("imgbuttonClose.ImagePressed"), System.Drawing.Image)
        Me.imgbuttonClose.ImageVgaDefault = CType(resources.GetObject("imgbuttonClose.ImageVgaDefault"), System.Drawing.Image)
        Me.imgbuttonClose.ImageVgaPressed = CType(resources.GetObject("imgbuttonClose.ImageVgaPressed"), System.Drawing.Image)
        Me.imgbuttonClose.Bounds = New System.Drawing.Rectangle(213, 293, 24, 24)
        Me.imgbuttonClose.Name = "imgbuttonClose"
        Me.imgbuttonClose.TabIndex = 2
        Me.imgbuttonClose.TextLocation = New System.Drawing.Point(-1, -1)
        '
        'picboxFullScreen
        '
        Me.picboxFullScreen.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picboxFullScreen.BackColor = System.Drawing.Color.White
        Me.picboxFullScreen.Bounds = New System.Drawing.Rectangle(0, 0, 240, 287)
        Me.picboxFullScreen.Name = "picboxFullScreen"
        Me.picboxFullScreen.TabIndex = 7
        '
        'advListOrientation
        '
        Me.advListOrientation.DataRows.Clear()
        Me.advListOrientation.EnableHTCGyroSensor = True
        Me.advListOrientation.Bounds = New System.Drawing.Rectangle(60, 98, 150, 150)
        Me.advListOrientation.Name = "advListOrientation"
        Me.advListOrientation.TabIndex = 8
        Me.advListOrientation.Visible = False
        '
        'trackBar
        '
        Me.trackBar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.trackBar.LargeChange = 1
        Me.trackBar.Bounds = New System.Drawing.Rectangle(3, 293, 144, 24)
        Me.trackBar.Name = "trackBar"
        Me.trackBar.TabIndex = 9
        Me.trackBar.TickStyle = System.Windows.Forms.TickStyle.TopLeft
        '
        'frmFullScreenPicture
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(240, 320)
        Me.Controls.Add(Me.trackBar)
        Me.Controls.Add(Me.imgbuttonClose)
        Me.Controls.Add(Me.imgbuttonRotateLeft)
        Me.Controls.Add(Me.imgbuttonRotateRight)
        Me.Controls.Add(Me.picboxFullScreen)
        Me.Controls.Add(Me.advListOrientation)
        Me.Location = New System.Drawing.Point(0, 0)
        Me.Name = "frmFullScreenPicture"
        Me.Text = "frmFullScreenPicture"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.imgbuttonRotateLeft, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgbuttonRotateRight, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgbuttonClose, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents imgbuttonRotateLeft As Resco.Controls.OutlookControls.ImageButton
    Friend WithEvents imgbuttonRotateRight As Resco.Controls.OutlookControls.ImageButton
    Friend WithEvents imgbuttonClose As Resco.Controls.OutlookControls.ImageButton
    Friend WithEvents picboxFullScreen As Resco.Controls.ImageBox.ImageBox
    Friend WithEvents advListOrientation As Resco.Controls.AdvancedList.AdvancedList
    Friend WithEvents trackBar As System.Windows.Forms.TrackBar
End Class
