<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmChartsSelector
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
        Dim resources As New System.ComponentModel.ComponentResourceManager(GetType(frmChartsSelector))
        Me.advListCharts = New Resco.Controls.AdvancedList.AdvancedList()
        Me.ImageListCharts = New System.Windows.Forms.ImageList()
        Me.progressMain = New System.Windows.Forms.ProgressBar()
        Me.TextCell1 = New Resco.Controls.AdvancedList.TextCell()
        Me.ImageCell1 = New Resco.Controls.AdvancedList.ImageCell()
        Me.RowTemplate1 = New Resco.Controls.AdvancedList.RowTemplate()
        Me.TextCell2 = New Resco.Controls.AdvancedList.TextCell()
        Me.ImageCell2 = New Resco.Controls.AdvancedList.ImageCell()
        Me.RowTemplate2 = New Resco.Controls.AdvancedList.RowTemplate()
        Me.SuspendLayout()
        '
        'advListCharts
        '
        Me.advListCharts.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.advListCharts.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.advListCharts.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.advListCharts.DataRows.Clear()
        Me.advListCharts.GradientBackColor = New Resco.Controls.AdvancedList.GradientColor(System.Drawing.Color.Transparent, System.Drawing.Color.Transparent, System.Drawing.Color.Transparent, System.Drawing.Color.Transparent, Resco.Controls.AdvancedList.FillDirection.UpDown)
        Me.advListCharts.GridColor = System.Drawing.Color.Silver
        Me.advListCharts.KeyNavigation = True
        Me.advListCharts.Bounds = New System.Drawing.Rectangle(20, 35, 200, 230)
        Me.advListCharts.Name = "advListCharts"
        Me.advListCharts.SelectedTemplateIndex = 1
        Me.advListCharts.SelectionMode = Resco.Controls.AdvancedList.SelectionMode.MultiExtended
        Me.advListCharts.ShowScrollbar = False
        Me.advListCharts.TabIndex = 0
        Me.advListCharts.Templates.Add(Me.RowTemplate1)
        Me.advListCharts.Templates.Add(Me.RowTemplate2)
        Me.advListCharts.TouchScrolling = True
        Me.advListCharts.TouchSensitivity = 12
        Me.advListCharts.Visible = False
        '
        'ImageListCharts
        '
        Me.ImageListCharts.ImageSize = New System.Drawing.Size(64, 64)
        Me.ImageListCharts.Images.Clear()
        Me.ImageListCharts.Images.Add(CType(resources.GetObject("resource"), System.Drawing.Image))
        Me.ImageListCharts.Images.Add(CType(resources.GetObject("resource1"), System.Drawing.Image))
        '
        'progressMain
        '
        Me.progressMain.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.progressMain.Bounds = New System.Drawing.Rectangle(0, 300, 240, 20)
        Me.progressMain.Name = "progressMain"
        Me.progressMain.Visible = False
        '
        'TextCell1
        '
        Me.TextCell1.Alignment = Resco.Controls.AdvancedList.Alignment.MiddleCenter
        Me.TextCell1.Bounds = New System.Drawing.Rectangle(44, 0, -1, 40)
        Me.TextCell1.Name = "NameCharts"
        Me.TextCell1.TextFont = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular)
        '
        'ImageCell1
        '
        Me.ImageCell1.AutoResize = True
        Me.ImageCell1.ImageList = Me.ImageListCharts
        Me.ImageCell1.ImageListIndex = 0
        Me.ImageCell1.Bounds = New System.Drawing.Rectangle(10, 8, 24, 24)
        Me.ImageCell1.Name = "ImageCell1"
        '
        'RowTemplate1
        '
        Me.RowTemplate1.BackColor = System.Drawing.Color.Transparent
        Me.RowTemplate1.CellTemplates.Add(Me.TextCell1)
        Me.RowTemplate1.CellTemplates.Add(Me.ImageCell1)
        Me.RowTemplate1.ForeColor = System.Drawing.Color.White
        Me.RowTemplate1.Height = 40
        Me.RowTemplate1.Name = "RowTemplate1"
        '
        'TextCell2
        '
        Me.TextCell2.Alignment = Resco.Controls.AdvancedList.Alignment.MiddleCenter
        Me.TextCell2.Bounds = New System.Drawing.Rectangle(44, 0, -1, 40)
        Me.TextCell2.Name = "NameCharts"
        Me.TextCell2.TextFont = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular)
        '
        'ImageCell2
        '
        Me.ImageCell2.AutoResize = True
        Me.ImageCell2.ImageList = Me.ImageListCharts
        Me.ImageCell2.ImageListIndex = 0
        Me.ImageCell2.Bounds = New System.Drawing.Rectangle(10, 8, 24, 24)
        Me.ImageCell2.Name = "ImageCell2"
        '
        'RowTemplate2
        '
        Me.RowTemplate2.BackColor = System.Drawing.Color.Silver
        Me.RowTemplate2.CellTemplates.Add(Me.TextCell2)
        Me.RowTemplate2.CellTemplates.Add(Me.ImageCell2)
        Me.RowTemplate2.ForeColor = System.Drawing.Color.White
        Me.RowTemplate2.GradientBackColor = New Resco.Controls.AdvancedList.GradientColor(System.Drawing.Color.Transparent, System.Drawing.Color.Transparent, System.Drawing.Color.Transparent, System.Drawing.Color.Transparent, Resco.Controls.AdvancedList.FillDirection.UpDown)
        Me.RowTemplate2.Height = 40
        Me.RowTemplate2.Name = "RowTemplate2"
        '
        'frmChartsSelector
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(240, 320)
        Me.Controls.Add(Me.progressMain)
        Me.Controls.Add(Me.advListCharts)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Location = New System.Drawing.Point(0, 0)
        Me.Name = "frmChartsSelector"
        Me.Text = "frmChartsSelector"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents advListCharts As Resco.Controls.AdvancedList.AdvancedList
    Friend WithEvents progressMain As System.Windows.Forms.ProgressBar
    Friend WithEvents ImageListCharts As System.Windows.Forms.ImageList
    Friend WithEvents RowTemplate1 As Resco.Controls.AdvancedList.RowTemplate
    Friend WithEvents TextCell1 As Resco.Controls.AdvancedList.TextCell
    Friend WithEvents ImageCell1 As Resco.Controls.AdvancedList.ImageCell
    Friend WithEvents RowTemplate2 As Resco.Controls.AdvancedList.RowTemplate
    Friend WithEvents TextCell2 As Resco.Controls.AdvancedList.TextCell
    Friend WithEvents ImageCell2 As Resco.Controls.AdvancedList.ImageCell
End Class
