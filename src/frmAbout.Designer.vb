<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAbout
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
    Private mainMenu1 As System.Windows.Forms.MainMenu

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAbout))
        Me.mainMenu1 = New System.Windows.Forms.MainMenu()
        Me.menuItemOK = New System.Windows.Forms.MenuItem()
        Me.picboxQVGA = New System.Windows.Forms.PictureBox()
        Me.labAppName = New System.Windows.Forms.Label()
        Me.labAppVersion = New System.Windows.Forms.Label()
        Me.labCopyright = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'mainMenu1
        '
        Me.mainMenu1.MenuItems.Add(Me.menuItemOK)
        '
        'menuItemOK
        '
        Me.menuItemOK.Text = "OK"
        '
        'picboxQVGA
        '
        Me.picboxQVGA.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picboxQVGA.Image = CType(resources.GetObject("picboxQVGA.Image"), System.Drawing.Image)
        Me.picboxQVGA.Bounds = New System.Drawing.Rectangle(3, 3, 234, 151)
        Me.picboxQVGA.Name = "picboxQVGA"
        Me.picboxQVGA.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picboxQVGA.Visible = False
        '
        'labAppName
        '
        Me.labAppName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.labAppName.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.labAppName.Bounds = New System.Drawing.Rectangle(3, 157, 234, 25)
        Me.labAppName.Name = "labAppName"
        Me.labAppName.Text = "EasyShares"
        Me.labAppName.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labAppVersion
        '
        Me.labAppVersion.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.labAppVersion.Bounds = New System.Drawing.Rectangle(3, 182, 234, 20)
        Me.labAppVersion.Name = "labAppVersion"
        Me.labAppVersion.Text = "Version x.x"
        Me.labAppVersion.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labCopyright
        '
        Me.labCopyright.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.labCopyright.Bounds = New System.Drawing.Rectangle(3, 202, 234, 20)
        Me.labCopyright.Name = "labCopyright"
        Me.labCopyright.Text = "© 2010  bravazo"
        Me.labCopyright.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label1
        '
        Me.Label1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.Bounds = New System.Drawing.Rectangle(3, 222, 234, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "http://www.sharetracker.example/"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label2
        '
        Me.Label2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.Bounds = New System.Drawing.Rectangle(3, 242, 234, 20)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "Icons by DryIcons.com"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'frmAbout
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(240, 268)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.labCopyright)
        Me.Controls.Add(Me.labAppVersion)
        Me.Controls.Add(Me.labAppName)
        Me.Controls.Add(Me.picboxQVGA)
        Me.KeyPreview = True
        Me.Menu = Me.mainMenu1
        Me.MinimizeBox = False
        Me.Name = "frmAbout"
        Me.Text = "Info über EasyShares"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents picboxQVGA As System.Windows.Forms.PictureBox
    Friend WithEvents menuItemOK As System.Windows.Forms.MenuItem
    Friend WithEvents labAppName As System.Windows.Forms.Label
    Friend WithEvents labAppVersion As System.Windows.Forms.Label
    Friend WithEvents labCopyright As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
End Class
