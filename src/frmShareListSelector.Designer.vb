<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmShareListSelector
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents advListShareListSelector As Resco.Controls.AdvancedList.AdvancedList

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmShareListSelector))
        Me.advListShareListSelector = New Resco.Controls.AdvancedList.AdvancedList
        Me.RowTemplate1 = New Resco.Controls.AdvancedList.RowTemplate
        Me.TextCell1 = New Resco.Controls.AdvancedList.TextCell
        Me.ImageCell1 = New Resco.Controls.AdvancedList.ImageCell
        Me.ImageListListSelector = New System.Windows.Forms.ImageList
        Me.RowTemplate2 = New Resco.Controls.AdvancedList.RowTemplate
        Me.TextCell2 = New Resco.Controls.AdvancedList.TextCell
        Me.ImageCell2 = New Resco.Controls.AdvancedList.ImageCell
        Me.SuspendLayout()
        '
        'advListShareListSelector
        '
        Me.advListShareListSelector.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.advListShareListSelector.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.advListShareListSelector.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.advListShareListSelector.DataRows.Clear()
        Me.advListShareListSelector.GridColor = System.Drawing.Color.Silver
        Me.advListShareListSelector.KeyNavigation = True
        Me.advListShareListSelector.Bounds = New System.Drawing.Rectangle(20, 35, 200, 230)
        Me.advListShareListSelector.Name = "advListShareListSelector"
        Me.advListShareListSelector.SelectedTemplateIndex = 1
        Me.advListShareListSelector.SelectionMode = Resco.Controls.AdvancedList.SelectionMode.One
        Me.advListShareListSelector.ShowScrollbar = False
        Me.advListShareListSelector.TabIndex = 0
        Me.advListShareListSelector.Templates.Add(Me.RowTemplate1)
        Me.advListShareListSelector.Templates.Add(Me.RowTemplate2)
        Me.advListShareListSelector.TouchScrolling = True
        Me.advListShareListSelector.TouchSensitivity = 12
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
        'TextCell1
        '
        Me.TextCell1.Alignment = Resco.Controls.AdvancedList.Alignment.MiddleLeft
        Me.TextCell1.Bounds = New System.Drawing.Rectangle(44, 0, -1, 40)
        Me.TextCell1.Name = "NameCharts"
        Me.TextCell1.TextFont = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular)
        '
        'ImageCell1
        '
        Me.ImageCell1.AutoResize = True
        Me.ImageCell1.ImageList = Me.ImageListListSelector
        Me.ImageCell1.ImageListIndex = 0
        Me.ImageCell1.Bounds = New System.Drawing.Rectangle(10, 8, 24, 24)
        Me.ImageCell1.Name = "ImageCell1"
        '
        'ImageListListSelector
        '
        Me.ImageListListSelector.ImageSize = New System.Drawing.Size(64, 64)
        Me.ImageListListSelector.Images.Clear()
        Me.ImageListListSelector.Images.Add(CType(resources.GetObject("resource"), System.Drawing.Image))
        Me.ImageListListSelector.Images.Add(CType(resources.GetObject("resource1"), System.Drawing.Image))
        '
        'RowTemplate2
        '
        Me.RowTemplate2.BackColor = System.Drawing.Color.Silver
        Me.RowTemplate2.CellTemplates.Add(Me.TextCell2)
        Me.RowTemplate2.CellTemplates.Add(Me.ImageCell2)
        Me.RowTemplate2.ForeColor = System.Drawing.Color.White
        Me.RowTemplate2.GradientBackColor = New Resco.Controls.AdvancedList.GradientColor(System.Drawing.Color.Transparent, System.Drawing.Color.Transparent, System.Drawing.Color.Transparent, System.Drawing.Color.Transparent, Resco.Controls.AdvancedList.FillDirection.Vertical)
        Me.RowTemplate2.Height = 40
        Me.RowTemplate2.Name = "RowTemplate2"
        '
        'TextCell2
        '
        Me.TextCell2.Alignment = Resco.Controls.AdvancedList.Alignment.MiddleLeft
        Me.TextCell2.Bounds = New System.Drawing.Rectangle(44, 0, -1, 40)
        Me.TextCell2.Name = "NameCharts"
        Me.TextCell2.TextFont = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular)
        '
        'ImageCell2
        '
        Me.ImageCell2.AutoResize = True
        Me.ImageCell2.ImageList = Me.ImageListListSelector
        Me.ImageCell2.ImageListIndex = 0
        Me.ImageCell2.Bounds = New System.Drawing.Rectangle(10, 8, 24, 24)
        Me.ImageCell2.Name = "ImageCell2"
        '
        'frmShareListSelector
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(240, 320)
        Me.Controls.Add(Me.advListShareListSelector)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Location = New System.Drawing.Point(0, 0)
        Me.Name = "frmShareListSelector"
        Me.Text = "frmShareListSelector"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents RowTemplate1 As Resco.Controls.AdvancedList.RowTemplate
    Friend WithEvents TextCell1 As Resco.Controls.AdvancedList.TextCell
    Friend WithEvents ImageCell1 As Resco.Controls.AdvancedList.ImageCell
    Friend WithEvents ImageListListSelector As System.Windows.Forms.ImageList
    Friend WithEvents RowTemplate2 As Resco.Controls.AdvancedList.RowTemplate
    Friend WithEvents TextCell2 As Resco.Controls.AdvancedList.TextCell
    Friend WithEvents ImageCell2 As Resco.Controls.AdvancedList.ImageCell
End Class
