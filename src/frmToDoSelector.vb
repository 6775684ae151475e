' Shows a dimmed overlay with a pop-up list of ten actions for the share currently selected in
' frmMain.advlistMain. Load fills the list with localized captions, and OnPaint darkens the form
' before making the list visible. CellClick highlights the tapped row, then opens the matching
' form, or deletes or moves the symbol in the XML data and reloads the main list. Clicking the
' header or the form itself closes the pop-up with no action, and each click handler ends with
' Application_Suspend(False).
Imports System.Threading
Imports Resco.Controls.MessageBox

Public Class frmToDoSelector
    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)

        ' A black bitmap the size of the form is blended onto the paint surface with alpha 160,
        ' which darkens the form's area; the bitmap and its Graphics are released right after each
        ' paint.
        Dim myBitmap As New Bitmap(Me.Width, Me.Height)
        Dim g As Graphics = Graphics.FromImage(myBitmap)
        g.Clear(Color.Black)
        DrawAlpha(e.Graphics, myBitmap, 160, 0, 0)
        g.Dispose()
        myBitmap.Dispose()
        ' The list is made visible only after the overlay has been drawn, so it appears above the
        ' darkened area.
        Me.advlistPopUp.Visible = True

    End Sub

    Protected Overrides Sub OnPaintBackground(ByVal e As System.Windows.Forms.PaintEventArgs)
        ' Alpha-Blending OnPaintBackground-Bug umgehen 
    End Sub

    ''' <summary>
    ''' Highlights the tapped row and pauses briefly so the highlight can be seen, then acts on the
    ''' row index, which follows the order built in Load.
    ''' </summary>
    Private Sub advlistPopUp_CellClick(ByVal sender As Object, ByVal e As Resco.Controls.AdvancedList.CellEventArgs) Handles advlistPopUp.CellClick
        Application_Suspend(True)
        ' Template 1 is the highlighted look, and its Icon cell takes image RowIndex + 10, so
        ' tapping row 3 shows image 13 instead of image 3.
        advlistPopUp.DataRows(e.RowIndex).TemplateIndex = 1
        DirectCast(advlistPopUp.Templates(1)("Icon"), Resco.Controls.AdvancedList.ImageCell).ImageIndex = e.RowIndex + 10
        ' DoEvents lets the highlight paint before the 200 ms sleep; without it the change would
        ' not show before the form closes.
        System.Windows.Forms.Application.DoEvents()
        Thread.Sleep(200)

        Select Case e.RowIndex
            Case 0
                Me.advlistPopUp.Visible = False
                Application_Suspend(False)
                frmMain.dviewMain.Visible = True
                ' Dispose does not leave the handler, so execution still reaches the final
                ' Application_Suspend(False) after the Select.
                Me.Dispose()

            Case 1
                Cursor.Current = Cursors.WaitCursor
                System.Windows.Forms.Application.DoEvents()
                Dim frmPortfolio1 As New frmPortfolio
                ' The symbol reaches the portfolio form through the shared var_PassSymbol rather
                ' than a property, so it must be set before Show.
                var_PassSymbol = frmMain.advlistMain.SelectedRow("Symbol").ToString
                Application_Suspend(False)
                frmPortfolio1.Show()
                Me.Dispose()

            Case 2
                Dim frmFinanceNews1 As New frmFinanceNews
                frmFinanceNews1.PassedSymbol = frmMain.advlistMain.SelectedRow("Symbol").ToString
                frmFinanceNews1.PassedCustomName = frmMain.advlistMain.SelectedRow("CustomName").ToString
                ' Hiding the form and pumping events first clears the overlay from the screen
                ' before the news form appears.
                Me.Hide()
                System.Windows.Forms.Application.DoEvents()
                frmFinanceNews1.Show()
                Me.Dispose()

            Case 3
                ' The suspension set here is lifted again by the call after the Select.
                Application_Suspend(True)
                Dim frmAddBuying1 As New frmAddBuying
                frmAddBuying1.PassedList = ActiveList
                frmAddBuying1.PassedSymbol = frmMain.advlistMain.SelectedRow("Symbol").ToString
                System.Windows.Forms.Application.DoEvents()
                frmAddBuying1.Show()
                Me.Dispose()
            Case 4
                Dim frmAlarm1 As New frmAlarm
                frmAlarm1.PassedSymbol = frmMain.advlistMain.SelectedRow("Symbol").ToString
                frmAlarm1.PassedLastTrade = frmMain.advlistMain.SelectedRow("LastTrade").ToString
                frmAlarm1.Show()
                Me.Dispose()

            Case 5
                Dim frmChartsSelector1 As New frmChartsSelector
                Application_Suspend(False)
                Me.Hide()
                System.Windows.Forms.Application.DoEvents()
                frmChartsSelector1.Show()
                Me.Dispose()

            Case 6
                Dim frmShareEdit1 As New frmShareEdit
                Application_Suspend(True)
                Me.Hide()
                System.Windows.Forms.Application.DoEvents()
                frmShareEdit1.PassedSymbol = frmMain.advlistMain.SelectedRow("Symbol").ToString
                frmShareEdit1.Show()
                Me.Dispose()

            Case 7
                Try
                    Dim ListResult As Int32?

                    ' ShowList offers "No" as the cancel button and a single list entry, "Yes". A
                    ' result of 0 means that entry was picked, and no value means the box was
                    ' dismissed.
                    ListResult = MessageBoxEx.ShowList(CStr(XML_Language_GetString("Symbol_Delete", "")), True, CStr(XML_Language_GetString("No", "")), New String() { _
                                                         CStr(XML_Language_GetString("Yes", ""))})
                    If ListResult.HasValue Then
                        Select Case ListResult
                            Case 0
                                Cursor.Current = Cursors.WaitCursor
                                ' The symbol is removed from the XML data and the main list is
                                ' rebuilt from it, with the same 999999999 argument that a move
                                ' passes when it has no neighbouring index.
                                XML_Node_Delete(frmMain.advlistMain.SelectedRow("Symbol").ToString)
                                System.Windows.Forms.Application.DoEvents()
                                frmMain.Application_LoadDB(999999999)
                                Cursor.Current = Cursors.Default
                        End Select
                    End If
                    Application_Suspend(False)
                    Me.Dispose()
                Catch ex As Exception
                    Application_Suspend(False)
                    Me.Dispose()
                End Try

            Case 8
                ' The first row cannot move up, so nothing is changed and the pop-up just closes.
                If Not frmMain.advlistMain.SelectedRow.Index = 0 Then
                    Dim Index As Integer = 999999999
                    XML_Node_Move(frmMain.advlistMain.SelectedRow("Symbol").ToString, "Up")
                    Try
                        If frmMain.advlistMain.SelectedRow.Index <> 0 Then
                            ' The reload gets the row's new position, so selected row 3 becomes
                            ' row 2. The value 999999999 stays if reading the index fails, which
                            ' the empty Catch hides.
                            Index = frmMain.advlistMain.SelectedRow.Index - 1
                        End If
                    Catch ex As Exception
                    End Try
                    frmMain.Application_LoadDB(Index)
                End If

                Application_Suspend(False)
                Me.Dispose()

            Case 9
                ' This mirrors the move-up case: the last row, such as row 4 of 5, is left in
                ' place.
                If Not frmMain.advlistMain.SelectedRow.Index = frmMain.advlistMain.DataRows.Count - 1 Then
                    Dim Index As Integer = 999999999
                    XML_Node_Move(frmMain.advlistMain.SelectedRow("Symbol").ToString, "Down")
                    Try
                        If frmMain.advlistMain.SelectedRow.Index <> frmMain.advlistMain.DataRows.Count - 1 Then
                            ' When row 2 of 5 moves down, the reload is given index 3.
                            Index = frmMain.advlistMain.SelectedRow.Index + 1
                        End If
                    Catch ex As Exception
                    End Try
                    frmMain.Application_LoadDB(Index)
                End If

                Application_Suspend(False)
                Me.Dispose()

        End Select
        ' This runs after every case, including a row index outside 0 to 9 that matches no case.
        Application_Suspend(False)
    End Sub

    ''' <summary>
    ''' Tapping the header, or the form outside the list, cancels without acting.
    ''' </summary>
    Private Sub advlistPopUp_HeaderClick(ByVal sender As Object, ByVal e As Resco.Controls.AdvancedList.CellEventArgs) Handles advlistPopUp.HeaderClick
        Application_Suspend(False)
        Me.Dispose()
    End Sub

    Private Sub frmToDoSelector_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click
        Application_Suspend(False)
        Me.Dispose()
    End Sub

    Private Sub frmToDoSelector_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim rowDetail As Resco.Controls.AdvancedList.Row
        Dim Entries As New ArrayList()
        ' The ten rows are built in a fixed order. Cell 0 is the icon index and cell 1 is the
        ' caption. The order must match the cases in advlistPopUp_CellClick and the first ten
        ' images.
        For iCount As Integer = 0 To 9
            rowDetail = New Resco.Controls.AdvancedList.Row(2)
            rowDetail(0) = iCount
            Select Case iCount
                Case 0
                    rowDetail(1) = XML_Language_GetString("Details", "")
                Case 1
                    rowDetail(1) = XML_Language_GetString("Portfolio", "")
                Case 2
                    rowDetail(1) = XML_Language_GetString("News", "")
                Case 3
                    ' The fourth entry joins the buy and sell captions with a slash, so one row
                    ' leads to frmAddBuying for both.
                    rowDetail(1) = XML_Language_GetString("Share_Buy", "") & "/" & XML_Language_GetString("Share_Sell", "")
                Case 4
                    rowDetail(1) = XML_Language_GetString("Share_Alarm", "")
                Case 5
                    rowDetail(1) = XML_Language_GetString("Charts", "")
                Case 6
                    rowDetail(1) = XML_Language_GetString("Edit", "")
                Case 7
                    rowDetail(1) = XML_Language_GetString("Delete", "")
                Case 8
                    rowDetail(1) = XML_Language_GetString("Move_Up", "")
                Case 9
                    rowDetail(1) = XML_Language_GetString("Move_Down", "")
            End Select
            Entries.Add(rowDetail)
        Next
        ' The rows are collected first, then the list is cleared and refilled, so a repeated Load
        ' leaves exactly ten rows.
        advlistPopUp.DataRows.Clear()
        For i As Integer = 0 To Entries.Count - 1
            advlistPopUp.DataRows.Add(CType(Entries(i), Resco.Controls.AdvancedList.Row))
        Next
    End Sub
End Class
