<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmToDoSelector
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

    'Hinweis: Die folgende Methode ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmToDoSelector))
        Me.advlistPopUp = New Resco.Controls.AdvancedList.AdvancedList
        Me.RowTemplate1 = New Resco.Controls.AdvancedList.RowTemplate
        Me.ImageCell1 = New Resco.Controls.AdvancedList.ImageCell
        Me.ImageListToDo = New System.Windows.Forms.ImageList
        Me.TextCell1 = New Resco.Controls.AdvancedList.TextCell
        Me.RowTemplate2 = New Resco.Controls.AdvancedList.RowTemplate
        Me.ImageCell2 = New Resco.Controls.AdvancedList.ImageCell
        Me.TextCell2 = New Resco.Controls.AdvancedList.TextCell
        Me.SuspendLayout()
        '
        'advlistPopUp
        '
        Me.advlistPopUp.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.advlistPopUp.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.advlistPopUp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.advlistPopUp.DataRows.Clear()
        Me.advlistPopUp.GradientBackColor = New Resco.Controls.AdvancedList.GradientColor(System.Drawing.Color.Transparent, System.Drawing.Color.Transparent, System.Drawing.Color.Transparent, System.Drawing.Color.Transparent, Resco.Controls.AdvancedList.FillDirection.Horizontal)
        Me.advlistPopUp.GridColor = System.Drawing.Color.Silver
        Me.advlistPopUp.KeyNavigation = True
        Me.advlistPopUp.Bounds = New System.Drawing.Rectangle(20, 35, 200, 230)
        Me.advlistPopUp.Name = "advlistPopUp"
        Me.advlistPopUp.SelectedTemplateIndex = 1
        Me.advlistPopUp.SelectionMode = Resco.Controls.AdvancedList.SelectionMode.FullRowSingleSelect
        Me.advlistPopUp.ShowScrollbar = False
        Me.advlistPopUp.TabIndex = 0
        Me.advlistPopUp.Templates.Add(Me.RowTemplate1)
        Me.advlistPopUp.Templates.Add(Me.RowTemplate2)
        Me.advlistPopUp.TouchScrolling = True
        Me.advlistPopUp.TouchSensitivity = 12
        '
        'RowTemplate1
        '
        Me.RowTemplate1.BackColor = System.Drawing.Color.Transparent
        Me.RowTemplate1.CellTemplates.Add(Me.ImageCell1)
        Me.RowTemplate1.CellTemplates.Add(Me.TextCell1)
        Me.RowTemplate1.ForeColor = System.Drawing.Color.White
        Me.RowTemplate1.Height = 40
        Me.RowTemplate1.Name = "RowTemplate1"
        '
        'ImageCell1
        '
        Me.ImageCell1.AutoResize = True
        Me.ImageCell1.ImageList = Me.ImageListToDo
        Me.ImageCell1.Bounds = New System.Drawing.Rectangle(10, 8, 24, 24)
        Me.ImageCell1.Name = "Icon"
        '
        'ImageListToDo
        '
        Me.ImageListToDo.ImageSize = New System.Drawing.Size(64, 64)
        Me.ImageListToDo.Images.Clear()
        Me.ImageListToDo.Images.Add(CType(resources.GetObject("resource"), System.Drawing.Image))
        Me.ImageListToDo.Images.Add(CType(resources.GetObject("resource1"), System.Drawing.Image))
        Me.ImageListToDo.Images.Add(CType(resources.GetObject("resource2"), System.Drawing.Image))
        Me.ImageListToDo.Images.Add(CType(resources.GetObject("resource3"), System.Drawing.Image))
        Me.ImageListToDo.Images.Add(CType(resources.GetObject("resource4"), System.Drawing.Image))
        Me.ImageListToDo.Images.Add(CType(resources.GetObject("resource5"), System.Drawing.Image))
        Me.ImageListToDo.Images.Add(CType(resources.GetObject("resource6"), System.Drawing.Image))
        Me.ImageListToDo.Images.Add(CType(resources.GetObject("resource7"), System.Drawing.Image))
        Me.ImageListToDo.Images.Add(CType(resources.GetObject("resource8"), System.Drawing.Image))
        Me.ImageListToDo.Images.Add(CType(resources.GetObject("resource9"), System.Drawing.Image))
        Me.ImageListToDo.Images.Add(CType(resources.GetObject("resource10"), System.Drawing.Image))
        Me.ImageListToDo.Images.Add(CType(resources.GetObject("resource11"), System.Drawing.Image))
        Me.ImageListToDo.Images.Add(CType(resources.GetObject("resource12"), System.Drawing.Image))
        Me.ImageListToDo.Images.Add(CType(resources.GetObject("resource13"), System.Drawing.Image))
        Me.ImageListToDo.Images.Add(CType(resources.GetObject("resource14"), System.Drawing.Image))
        Me.ImageListToDo.Images.Add(CType(resources.GetObject("resource15"), System.Drawing.Image))
        Me.ImageListToDo.Images.Add(CType(resources.GetObject("resource16"), System.Drawing.Image))
        Me.ImageListToDo.Images.Add(CType(resources.GetObject("resource17"), System.Drawing.Image))
        Me.ImageListToDo.Images.Add(CType(resources.GetObject("resource18"), System.Drawing.Image))
        Me.ImageListToDo.Images.Add(CType(resources.GetObject("resource19"), System.Drawing.Image))
        '
        'TextCell1
        '
        Me.TextCell1.Alignment = Resco.Controls.AdvancedList.Alignment.VCenter
        Me.TextCell1.Bounds = New System.Drawing.Rectangle(44, 0, -1, 40)
        Me.TextCell1.Name = "NameCharts"
        Me.TextCell1.TextFont = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular)
        '
        'RowTemplate2
        '
        Me.RowTemplate2.BackColor = System.Drawing.Color.Silver
        Me.RowTemplate2.CellTemplates.Add(Me.ImageCell2)
        Me.RowTemplate2.CellTemplates.Add(Me.TextCell2)
        Me.RowTemplate2.ForeColor = System.Drawing.Color.White
        Me.RowTemplate2.GradientBackColor = New Resco.Controls.AdvancedList.GradientColor(System.Drawing.Color.Transparent, System.Drawing.Color.Transparent, System.Drawing.Color.Transparent, System.Drawing.Color.Transparent, Resco.Controls.AdvancedList.FillDirection.Horizontal)
        Me.RowTemplate2.Height = 40
        Me.RowTemplate2.Name = "RowTemplate2"
        '
        'ImageCell2
        '
        Me.ImageCell2.AutoResize = True
        Me.ImageCell2.ImageList = Me.ImageListToDo
        Me.ImageCell2.Bounds = New System.Drawing.Rectangle(10, 8, 24, 24)
        Me.ImageCell2.Name = "Icon"
        '
        'TextCell2
        '
        Me.TextCell2.Alignment = Resco.Controls.AdvancedList.Alignment.VCenter
        Me.TextCell2.Bounds = New System.Drawing.Rectangle(44, 0, -1, 40)
        Me.TextCell2.Name = "NameCharts"
        Me.TextCell2.TextFont = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular)
        '
        'frmToDoSelector
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(240, 320)
        Me.Controls.Add(Me.advlistPopUp)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Location = New System.Drawing.Point(0, 0)
        Me.Name = "frmToDoSelector"
        Me.Text = "frmToDoSelector"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents advlistPopUp As Resco.Controls.AdvancedList.AdvancedList
    Friend WithEvents ImageListToDo As System.Windows.Forms.ImageList
    Friend WithEvents RowTemplate1 As Resco.Controls.AdvancedList.RowTemplate
    Friend WithEvents ImageCell1 As Resco.Controls.AdvancedList.ImageCell
    Friend WithEvents TextCell1 As Resco.Controls.AdvancedList.TextCell
    Friend WithEvents RowTemplate2 As Resco.Controls.AdvancedList.RowTemplate
    Friend WithEvents ImageCell2 As Resco.Controls.AdvancedList.ImageCell
    Friend WithEvents TextCell2 As Resco.Controls.AdvancedList.TextCell
End Class
