' Shows a dimmed overlay that lists the .xml file names in the application data folder. Load fills
' the list while it is hidden, and each paint draws the darkened background before showing the
' list. Tapping a name makes it the active list and reloads the main form's data. Tapping the form
' elsewhere only closes the overlay, and both ways out call Application_Suspend(False) before
' disposing the form.
Imports System.IO
Imports Resco.Controls
Public Class frmShareListSelector

    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
        'Create the semitransparent copy of the form and draw it.
        Dim bmpTrans As New Bitmap(Me.Width, Me.Height)
        Dim gTrans As Graphics = Graphics.FromImage(bmpTrans)
        gTrans.Clear(Color.Black)
        DrawAlpha(e.Graphics, bmpTrans, 160, 0, 0)
        gTrans.Dispose()
        bmpTrans.Dispose()
        ' The list stays hidden until the overlay has been drawn behind it.
        advListShareListSelector.Visible = True
    End Sub

    ''' <summary>
    ''' Left empty, without calling the base method, so no default background is painted under the
    ''' overlay.
    ''' </summary>
    Protected Overrides Sub OnPaintBackground(ByVal e As System.Windows.Forms.PaintEventArgs)
        'nothing happens
    End Sub

    Private Sub frmShareListSelector_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Click
        Application_Suspend(False)
        Me.Dispose()
    End Sub

    Private Sub frmShareListSelector_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        advListShareListSelector.Visible = False

        Dim i_Row As Resco.Controls.AdvancedList.Row
        advListShareListSelector.DataRows.Clear()

        Dim d As DirectoryInfo = New DirectoryInfo(Application_AppDataPath)
        Dim fis As FileInfo() = d.GetFiles("*.xml")
        Dim fi As FileInfo

        ' Each file gets a single-cell row that holds only its name, not its full path.
        For Each fi In fis
            i_Row = New Resco.Controls.AdvancedList.Row(1)
            i_Row(0) = fi.Name
            advListShareListSelector.DataRows.Add(i_Row)
        Next
    End Sub


    Private Sub advListShareListSelector_CellClick(ByVal sender As Object, ByVal e As Resco.Controls.AdvancedList.CellEventArgs) Handles advListShareListSelector.CellClick
        Cursor.Current = Cursors.WaitCursor
        advListShareListSelector.DataRows(e.RowIndex).TemplateIndex = 1
        CType(advListShareListSelector.Templates(1).Item("ImageCell2"), Resco.Controls.AdvancedList.ImageCell).ImageIndex = 1
        ' Lets the row's template and image change repaint before the load, which may take a
        ' while.
        Application.DoEvents()
        Application_SetActiveList(e.DataRow(0).ToString)
        My.Forms.frmMain.advlistMain.ActiveRowIndex = -1
        My.Forms.frmMain.Application_LoadDB(999999999)
        ' Puts the row back to template 0 before the list is hidden and the form disposed.
        advListShareListSelector.DataRows(e.RowIndex).TemplateIndex = 0
        advListShareListSelector.Visible = False
        Application_Suspend(False)
        Me.Dispose()


    End Sub

End Class
