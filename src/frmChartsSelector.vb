' Shows a dimmed overlay with a list where the user picks a chart time range for the symbol
' selected in frmMain's list. On load, the list gets one row per semicolon-separated entry of the
' "Charts_Range" language string. Clicking a row maps the row's index to a range keyword and
' passes it, with the symbol, to Application_ChartDownload. The row-click, header-click and
' form-click handlers each call Application_Suspend(False) and then dispose the form. The list is
' hidden on load and shown on the first paint.
Imports Resco.Controls
Imports Resco.Controls.AdvancedList

Public Class frmChartsSelector

    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
        ' A black bitmap the size of the form is handed to DrawAlpha with 160 and offsets 0,0, and
        ' is disposed only after that call returns.
        Dim bmp As New Bitmap(Me.Width, Me.Height)
        Dim g As Graphics = Graphics.FromImage(bmp)
        g.Clear(Color.Black)
        DrawAlpha(e.Graphics, bmp, 160, 0, 0)
        g.Dispose()
        bmp.Dispose()
        advListCharts.Visible = True 'To Avoid poor performance when redrawing form
    End Sub

    ''' <summary>
    ''' Left empty so the default background erase is skipped and OnPaint does all the background
    ''' drawing.
    ''' </summary>
    Protected Overrides Sub OnPaintBackground(ByVal e As System.Windows.Forms.PaintEventArgs)

    End Sub

    Private Sub advListCharts_CellClick(ByVal sender As Object, ByVal e As Resco.Controls.AdvancedList.CellEventArgs) Handles advListCharts.CellClick

        ' Switches the clicked row to template 1 with image index 1. DoEvents and the 200 ms sleep
        ' let that change draw before the download blocks the UI thread.
        advListCharts.DataRows(e.RowIndex).TemplateIndex = 1
        CType(advListCharts.Templates(1)("ImageCell2"), Resco.Controls.AdvancedList.ImageCell).ImageIndex = 1
        Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()
        System.Threading.Thread.Sleep(200)

        Dim strCurrentSymbol As String = frmMain.advlistMain.SelectedRow("Symbol").ToString()

        'Get Chart from Yahoo-----------------------------
        If strCurrentSymbol = "INDU" Then strCurrentSymbol = "^DJI"

        ' Row order must match the entries of "Charts_Range": row 2 gives "3months". A row index
        ' above 6 downloads nothing, but the form still closes.
        Select Case e.RowIndex
            Case 0 : Application_ChartDownload("1day", strCurrentSymbol)
            Case 1 : Application_ChartDownload("5days", strCurrentSymbol)
            Case 2 : Application_ChartDownload("3months", strCurrentSymbol)
            Case 3 : Application_ChartDownload("6months", strCurrentSymbol)
            Case 4 : Application_ChartDownload("1year", strCurrentSymbol)
            Case 5 : Application_ChartDownload("2years", strCurrentSymbol)
            Case 6 : Application_ChartDownload("5years", strCurrentSymbol)
        End Select
        'Get Chart from Yahoo-----------------------------

        Cursor.Current = Cursors.Default

        ' Resets the row's template before the form is disposed.
        advListCharts.DataRows(e.RowIndex).TemplateIndex = 0

        Call Application_Suspend(False)
        Me.Dispose()

    End Sub

    Private Sub advListCharts_HeaderClick(ByVal sender As Object, ByVal e As Resco.Controls.AdvancedList.CellEventArgs) Handles advListCharts.HeaderClick

        advListCharts.Visible = False
        Call Application_Suspend(False)
        Me.Dispose()

    End Sub

    Private Sub frmChartsSelector_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Click
        Call Application_Suspend(False)
        Me.Dispose()
    End Sub

    Private Sub frmChartsSelector_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        advListCharts.Visible = False 'To Avoid poor performance when redrawing form
        advListCharts.DataRows.Clear()

        'Loading Charts Type
        Dim strChartsType As String = XML_Language_GetString("Charts_Range", "")
        Dim i As Integer
        Dim arrTypes() As String

        ' An empty string still splits into one empty entry, so one blank row is added; "A;B"
        ' gives two rows.
        arrTypes = strChartsType.Split(";"c)

        'Load every string into the listbox
        For i = 0 To UBound(arrTypes)

            'Create new row for each string in the array
            Dim nRow As New Row(1)
            nRow(0) = arrTypes(i)

            'Add the row to the DataRows collection
            advListCharts.DataRows.Add(nRow)

        Next

    End Sub

End Class
