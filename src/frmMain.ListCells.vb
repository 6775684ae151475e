' Event handlers for the main advanced list. CustomizeCell rewrites each cell's displayed value:
' prices become decimals with an optional currency, Change and GainValue get a percentage
' appended, label cells get captions, and button cells get images. ValidateData picks a row
' template from the sign of Change, then adds the row's gain, cost and value to form-level totals
' and queues alarm rows in modApplication.Notification_Array. The convert_to_comma flag is shared
' between cells: a PreviousCloseValue cell sets it, and later DaysRangeValue cells read it.
' Nothing here resets that flag, the totals or var_ShareCount.
Imports System
Imports Microsoft.VisualBasic
Imports System.Threading.Thread

Imports System.Data
Imports System.Windows.Forms
Imports Microsoft.WindowsCE.Forms
Imports Resco.Controls.OutlookControls
Imports Resco.Controls.AdvancedList
Imports Resco.Controls.SmartGrid
Imports Resco.Controls.MessageBox

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs once per cell as it is drawn, and assigning e.Data replaces only the shown value. Every
    ''' conversion failure is swallowed, so a value that cannot be parsed is shown as it came.
    ''' </summary>
    Private Sub advlistMain_CustomizeCell(ByVal sender As Object, ByVal e As Resco.Controls.AdvancedList.CustomizeCellEventArgs) Handles advlistMain.CustomizeCell

        Select Case e.Cell.Name

            Case "LastTrade"
                ' With no currency the value is only normalised through modApplication.provider.
                ' With currency "USD" and data "12.5", the cell shows "USD 12.5", and if the data
                ' is not numeric the catch still prefixes the raw text.
                If Convert.ToString(e.DataRow.Item("Currency")) = "" Then
                    Try
                        e.Data = Convert.ToDecimal(e.Data, modApplication.provider)
                    Catch ex As Exception
                    End Try

                Else
                    Try
                        e.Data = Convert.ToString(e.DataRow.Item("Currency")) & " " & Convert.ToDecimal(e.Data, modApplication.provider)
                    Catch ex As Exception
                        e.Data = Convert.ToString(e.DataRow.Item("Currency")) & " " & e.Data
                    End Try

                End If

            Case "PriceValue"
                Try
                    e.Data = Convert.ToDecimal(e.Data, modApplication.provider)
                Catch ex As Exception
                End Try

            Case "PreviousCloseValue"
                Try
                    e.Data = Convert.ToDecimal(e.Data, modApplication.provider)
                    ' InStr turns the decimal back into text with the current culture, so a comma
                    ' appears only when that culture writes decimals with a comma, e.g. "12,5".
                    ' The flag stays set for every later cell.
                    If InStr(e.Data, ",") > 0 Then
                        convert_to_comma = True
                    End If
                Catch ex As Exception
                End Try

            Case "DaysRangeValue"
                ' DaysRangeValue is left as text, so it is only rewritten when an earlier
                ' PreviousCloseValue cell has set the flag; "10.2 - 11.5" becomes "10,2 - 11,5".
                ' If this cell is drawn before any PreviousCloseValue cell, it keeps its dots.
                If convert_to_comma = True Then
                    Try
                        e.Data = Replace(e.Data, ".", ",")
                    Catch ex As Exception

                    End Try
                End If

            ' The label cells show the caption strings held in the string_ fields, not row data.
            Case "Quantity"
                e.Data = string_Quantity

            Case "Price"
                e.Data = string_Price

            Case "Gain"
                e.Data = string_Gain

            Case "PreviousClose"
                e.Data = string_PreviousClose

            Case "DaysRange"
                e.Data = string_DaysRange

            Case "Volume"
                e.Data = string_Volume

            Case "DetailsButton"
                ' Default and pressed images are the same, taken at indexes 0 to 3 of
                ' ImageListMain. These lines sit outside any Try, so the image list must hold at
                ' least four images or the handler throws.
                CType(e.Cell, ButtonCell).ImageDefault = ImageListMain.Images.Item(0)
                CType(e.Cell, ButtonCell).ImagePressed = ImageListMain.Images.Item(0)
                CType(e.Cell, ButtonCell).AutoResizeImage = True

            Case "BuyButton"
                CType(e.Cell, ButtonCell).ImageDefault = ImageListMain.Images.Item(1)
                CType(e.Cell, ButtonCell).ImagePressed = ImageListMain.Images.Item(1)
                CType(e.Cell, ButtonCell).AutoResizeImage = True

            Case "ChartsButton"
                CType(e.Cell, ButtonCell).ImageDefault = ImageListMain.Images.Item(2)
                CType(e.Cell, ButtonCell).ImagePressed = ImageListMain.Images.Item(2)
                CType(e.Cell, ButtonCell).AutoResizeImage = True

            Case "MoreButton"
                CType(e.Cell, ButtonCell).ImageDefault = ImageListMain.Images.Item(3)
                CType(e.Cell, ButtonCell).ImagePressed = ImageListMain.Images.Item(3)
                CType(e.Cell, ButtonCell).AutoResizeImage = True

            Case "Change"
                Try
                    Dim change As Decimal
                    change = 0
                    ' Percent change is 100 / previous close * last trade - 100, rounded to two
                    ' places. A previous close of 50 and a last trade of 55 give 10, and a cell
                    ' showing "5" becomes "5 (10%)". A zero previous close throws, is caught, and
                    ' leaves the cell unchanged.
                    change = Math.Round((100 / Convert.ToDecimal(e.DataRow.Item("PreviousClose"), modApplication.provider)) * Convert.ToDecimal(e.DataRow.Item("LastTrade"), modApplication.provider) - 100, 2)
                    e.Data = e.Data & " (" & change & "%)"
                Catch ex As Exception
                End Try

            Case "GainValue"
                Try
                    Dim gain As Decimal = 0
                    Dim gain_percent As Decimal = 0
                    Dim quantity_var As Decimal = 0
                    Dim last_trade_var As Decimal = 0
                    Dim price_var As Decimal = 0

                    ' If parsing with modApplication.provider fails, CDec retries with the current
                    ' culture. If that also throws, the outer Try leaves the cell unchanged.
                    Try
                        quantity_var = Convert.ToDecimal(e.DataRow.Item("OverallQuantity"), modApplication.provider)
                    Catch ex As Exception
                        quantity_var = CDec(e.DataRow.Item("OverallQuantity"))
                    End Try

                    Try
                        last_trade_var = Convert.ToDecimal(e.DataRow.Item("LastTrade"), modApplication.provider)
                    Catch ex As Exception
                        last_trade_var = CDec(e.DataRow.Item("LastTrade"))
                    End Try

                    Try
                        price_var = Convert.ToDecimal(e.DataRow.Item("AvgPrice"), modApplication.provider)
                    Catch ex As Exception
                        price_var = CDec(e.DataRow.Item("AvgPrice"))
                    End Try

                    ' With quantity 10, last trade 12 and average price 10, gain = 120 - 100 = 20.
                    ' The percentage is 100 / 100 * 120 - 100 = 20, so the cell shows "20
                    ' (20.00%)".
                    gain = Math.Round(quantity_var * last_trade_var - quantity_var * price_var, 2)

                    ' A zero quantity or average price divides by zero. The error is caught and
                    ' gain_percent stays 0, giving "(0.00%)".
                    Try
                        gain_percent = Math.Round(100 / (quantity_var * price_var) * (quantity_var * last_trade_var) - 100, 2)
                    Catch ex As Exception

                    End Try
                    e.Data = CStr(gain) & " (" & Format(gain_percent, "0.00") & "%)"
                Catch ex As Exception
                End Try

        End Select

    End Sub

    Private Sub advlistMain_FooterClick(ByVal sender As Object, ByVal e As Resco.Controls.AdvancedList.CellEventArgs) Handles advlistMain.FooterClick

    End Sub

    Private Sub advlistMain_HeaderClick(ByVal sender As Object, ByVal e As Resco.Controls.AdvancedList.CellEventArgs) Handles advlistMain.HeaderClick
        ' A click on the list header opens the lists view.
        Application_Lists_Show()
    End Sub

    ''' <summary>
    ''' Runs for each row before it is shown. It chooses the normal and selected templates, then
    ''' adds the row to the running portfolio figures and alarm checks.
    ''' </summary>
    Private Sub advlistMain_ValidateData(ByVal sender As System.Object, _
            ByVal e As Resco.Controls.AdvancedList.ValidateDataArgs) Handles advlistMain.ValidateData

        Try
            ' Rows with an empty OverallQuantity use templates 0, 1 and 2 with selected 10, 9 and
            ' 8. Rows with a quantity use 14, 12 and 13 with selected 7, 5 and 6. var_InvertColors
            ' swaps the rising and falling pair. Change is parsed here with the current culture,
            ' not modApplication.provider. Any failure falls to the catch, which uses templates 0
            ' and 7.
            If e.DataRow.Item("OverallQuantity") = "" Then
                Dim change_value As Decimal = Convert.ToDecimal(e.DataRow.Item("Change"))
                If change_value = 0 Then
                    e.DataRow.TemplateIndex = 0
                    e.DataRow.SelectedTemplateIndex = 10
                ElseIf change_value < 0 Then
                    If Not var_InvertColors Then
                        e.DataRow.TemplateIndex = 2
                        e.DataRow.SelectedTemplateIndex = 8
                    Else
                        e.DataRow.TemplateIndex = 1
                        e.DataRow.SelectedTemplateIndex = 9
                    End If
                ElseIf change_value > 0 Then
                    If Not var_InvertColors Then
                        e.DataRow.TemplateIndex = 1
                        e.DataRow.SelectedTemplateIndex = 9
                    Else
                        e.DataRow.TemplateIndex = 2
                        e.DataRow.SelectedTemplateIndex = 8
                    End If
                End If
            Else
                Dim change_value As Decimal = Convert.ToDecimal(e.DataRow.Item("Change"))
                If change_value = 0 Then
                    e.DataRow.TemplateIndex = 14
                    e.DataRow.SelectedTemplateIndex = 7
                ElseIf change_value < 0 Then
                    If Not var_InvertColors Then
                        e.DataRow.TemplateIndex = 12
                        e.DataRow.SelectedTemplateIndex = 5
                    Else
                        e.DataRow.TemplateIndex = 13
                        e.DataRow.SelectedTemplateIndex = 6
                    End If
                ElseIf change_value > 0 Then
                    If Not var_InvertColors Then
                        e.DataRow.TemplateIndex = 13
                        e.DataRow.SelectedTemplateIndex = 6
                    Else
                        e.DataRow.TemplateIndex = 12
                        e.DataRow.SelectedTemplateIndex = 5
                    End If
                End If
            End If
        Catch ex As Exception
            e.DataRow.TemplateIndex = 0
            e.DataRow.SelectedTemplateIndex = 7
        End Try

        ' calculate gain, buyingprice and actual_value for each item

        var_ShareCount = var_ShareCount + 1
        ' Each figure starts at 0 and keeps 0 when its field fails to parse, so a row with no
        ' quantity adds nothing to the totals.
        Dim gain As Decimal = 0
        Dim buying_price As Decimal = 0
        Dim actual_value As Decimal = 0
        Dim quantity_var As Decimal = 0
        Dim last_trade_var As Decimal = 0
        Dim price_var As Decimal = 0

        Try
            quantity_var = Convert.ToDecimal(e.DataRow.Item("OverallQuantity"), modApplication.provider)
        Catch ex As Exception
        End Try

        Try
            last_trade_var = Convert.ToDecimal(e.DataRow.Item("LastTrade"), modApplication.provider)
        Catch ex As Exception
        End Try

        Try
            price_var = Convert.ToDecimal(e.DataRow.Item("AvgPrice"), modApplication.provider)
        Catch ex As Exception
        End Try


        Try
            gain = Math.Round(quantity_var * last_trade_var - quantity_var * price_var, 2)
        Catch ex As Exception

        End Try

        Try
            buying_price = Math.Round(quantity_var * price_var, 2)
        Catch ex As Exception

        End Try

        Try
            actual_value = Math.Round(quantity_var * last_trade_var, 2)
        Catch ex As Exception

        End Try

        Try
            ' gain_percentage is a form field, not a local. When the cost is zero the division
            ' throws and the field keeps the value left by the previous row.
            gain_percentage = Math.Round(100 / (quantity_var * price_var) * (quantity_var * last_trade_var) - 100, 2)
        Catch ex As Exception

        End Try

        Try
            ' The totals grow with every validated row. They must be zeroed by whatever rebuilds
            ' the list, or rows are counted twice.
            TotalGain = TotalGain + gain

            TotalBuyingPrice = TotalBuyingPrice + buying_price
            TotalActualValue = TotalActualValue + actual_value

        Catch ex As Exception

        End Try

        ' Alarms are checked only when notifications are on. A missing AlarmActive column counts
        ' as "False", and only the exact text "True" enables the checks.
        If Show_Notifications = True Then
            Dim alarm_active As String = ""
            Try
                alarm_active = e.DataRow.Item("AlarmActive")
            Catch ex As Exception
                alarm_active = "False"
            End Try

            If alarm_active = "True" Then

                Try
                    ' Each of the four checks has its own Try, so a missing or unparsable
                    ' threshold skips only that check. One row can queue more than one
                    ' notification, e.g. a price above AlarmHigh and a gain above AlarmGainHigh.
                    If Convert.ToDecimal(e.DataRow.Item("LastTrade"), modApplication.provider) > Convert.ToDecimal(e.DataRow.Item("AlarmHigh"), modApplication.provider) Then

                        ' The six items are name, symbol, alarm label, threshold, value label and
                        ' current value.
                        Dim Notification_Row As New Resco.Controls.AdvancedList.Row(6)
                        Notification_Row.Item(0) = e.DataRow.Item("CustomName")
                        Notification_Row.Item(1) = e.DataRow.Item("Symbol")
                        Notification_Row.Item(2) = string_AlarmHighLabel
                        Notification_Row.Item(3) = Convert.ToDecimal(e.DataRow.Item("AlarmHigh"), modApplication.provider)
                        Notification_Row.Item(4) = string_LastTrade
                        Notification_Row.Item(5) = Convert.ToDecimal(e.DataRow.Item("LastTrade"), modApplication.provider)
                        modApplication.Notification_Array.Add(Notification_Row)

                    End If
                Catch ex As Exception

                End Try

                Try
                    If Convert.ToDecimal(e.DataRow.Item("LastTrade"), modApplication.provider) < Convert.ToDecimal(e.DataRow.Item("AlarmLow"), modApplication.provider) Then
                        ' Same layout as the high alarm, used when the last trade is below
                        ' AlarmLow.
                        Dim Notification_Row As New Resco.Controls.AdvancedList.Row(6)
                        Notification_Row.Item(0) = e.DataRow.Item("CustomName")
                        Notification_Row.Item(1) = e.DataRow.Item("Symbol")
                        Notification_Row.Item(2) = string_AlarmLowLabel
                        Notification_Row.Item(3) = Convert.ToDecimal(e.DataRow.Item("AlarmLow"), modApplication.provider)
                        Notification_Row.Item(4) = string_LastTrade
                        Notification_Row.Item(5) = Convert.ToDecimal(e.DataRow.Item("LastTrade"), modApplication.provider)
                        modApplication.Notification_Array.Add(Notification_Row)
                    End If
                Catch ex As Exception

                End Try

                Try

                    ' The gain alarms compare the gain computed above, which is 0 whenever
                    ' quantity or prices failed to parse.
                    If gain < Convert.ToDecimal(e.DataRow.Item("AlarmGainLow"), modApplication.provider) Then
                        Dim Notification_Row As New Resco.Controls.AdvancedList.Row(6)
                        Notification_Row.Item(0) = e.DataRow.Item("CustomName")
                        Notification_Row.Item(1) = e.DataRow.Item("Symbol")
                        Notification_Row.Item(2) = string_AlarmGainLowLabel
                        Notification_Row.Item(3) = Convert.ToDecimal(e.DataRow.Item("AlarmGainLow"), modApplication.provider)
                        Notification_Row.Item(4) = string_Gain
                        Notification_Row.Item(5) = gain
                        modApplication.Notification_Array.Add(Notification_Row)
                    End If

                Catch ex As Exception

                End Try

                Try
                    ' Same six-item layout, queued when the gain rises above AlarmGainHigh.
                    If gain > Convert.ToDecimal(e.DataRow.Item("AlarmGainHigh"), modApplication.provider) Then
                        Dim Notification_Row As New Resco.Controls.AdvancedList.Row(6)
                        Notification_Row.Item(0) = e.DataRow.Item("CustomName")
                        Notification_Row.Item(1) = e.DataRow.Item("Symbol")
                        Notification_Row.Item(2) = string_AlarmGainHighLabel
                        Notification_Row.Item(3) = Convert.ToDecimal(e.DataRow.Item("AlarmGainHigh"), modApplication.provider)
                        Notification_Row.Item(4) = string_Gain
                        Notification_Row.Item(5) = gain

                        modApplication.Notification_Array.Add(Notification_Row)
                    End If
                Catch ex As Exception

                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' Starts a quote update on each tick. The method has no Handles clause, so it runs only if
    ''' attached with AddHandler.
    ''' </summary>
    Private Sub timerRefresh_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Start_Update()

    End Sub

End Class
