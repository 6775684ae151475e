' Lets the user view and edit price alarm thresholds for one share held in the active XML share
' list. On load the form fills in localized labels, then reads the share's node, keyed by the
' symbol the caller set, into four numeric fields and an active checkbox. Save checks that each
' non-empty field is a number and that each low bound does not exceed its high bound. It then
' writes every value back through modXML with commas turned into dots, while Cancel closes without
' writing. Focus handlers on the four numeric fields switch the on-screen input panel on and off.
Imports System.Xml
Imports Microsoft.WindowsCE.Forms
Imports Resco.Controls.DetailView

Public Class frmAlarm


    '******************************************************************************************************
    '**                       Declaration
    '******************************************************************************************************
#Region "Declaration"

    Private _passedSymbol As String
    Private _passedLastTrade As String

#End Region

    '******************************************************************************************************
    '**                       Properties
    '******************************************************************************************************
#Region "Properties"

    ''' <summary>
    ''' Must be set before the form is shown. The Load handler builds the title from it, Load_Alarms
    ''' uses it in the XPath lookup, and Save uses it as the key for every write.
    ''' </summary>
    Public Property PassedSymbol() As String
        Set(ByVal Value As String)
            _passedSymbol = Value
        End Set
        Get
            Return _passedSymbol
        End Get
    End Property

    Public Property PassedLastTrade() As String
        Set(ByVal Value As String)
            _passedLastTrade = Value
        End Set
        Get
            Return _passedLastTrade
        End Get
    End Property

#End Region

    '******************************************************************************************************
    '**                       Procedures & Functions
    '******************************************************************************************************
#Region "Procedures & Functions"

    Private Sub menuAlarmCancel_Click(ByVal sender As Object, _
                                  ByVal e As System.EventArgs) _
        Handles menuAlarmCancel.Click
        ' Closes without writing anything, so edits made since load are discarded; the only writes
        ' happen in the Save handler.
        Me.Dispose()
    End Sub

    Private Sub menuAlarmSave_Click(ByVal sender As Object, _
                                    ByVal e As System.EventArgs) _
        Handles menuAlarmSave.Click

        Dim x As Decimal
        Dim y As Decimal

        ' These parses only test that a field holds a number in the current culture, and the
        ' parsed values are not used afterwards. An empty field fails the parse but is let through
        ' so it can be saved as a cleared value. Checking stops at the first bad field, which gets
        ' focus.
        Try
            x = Convert.ToDecimal(ItemAlarmHigh.Text)
        Catch ex As Exception
            If ItemAlarmHigh.Text <> "" Then
                Resco.Controls.MessageBox.MessageBoxEx.Show(XML_Language_GetString("Info_OnlyNumbers"))
                ItemAlarmHigh.SetFocus()
                Exit Sub
            End If
        End Try

        Try
            y = Convert.ToDecimal(itemAlarmLow.Text)
        Catch ex As Exception
            If itemAlarmLow.Text <> "" Then
                Resco.Controls.MessageBox.MessageBoxEx.Show(XML_Language_GetString("Info_OnlyNumbers"))
                itemAlarmLow.SetFocus()
                Exit Sub
            End If
        End Try

        Try
            y = Convert.ToDecimal(itemGainHigh.Text)
        Catch ex As Exception
            If itemGainHigh.Text <> "" Then
                Resco.Controls.MessageBox.MessageBoxEx.Show(XML_Language_GetString("Info_OnlyNumbers"))
                itemGainHigh.SetFocus()
                Exit Sub
            End If
        End Try

        Try
            y = Convert.ToDecimal(itemGainLow.Text)
        Catch ex As Exception
            If itemGainLow.Text <> "" Then
                Resco.Controls.MessageBox.MessageBoxEx.Show(XML_Language_GetString("Info_OnlyNumbers"))
                itemGainLow.SetFocus()
                Exit Sub
            End If
        End Try

        Try
            ' Runs only when both fields hold numbers, because an empty or invalid field throws
            ' and the catch skips the check. The values are read as they are saved below, a comma
            ' being the decimal point. Equal values pass; only low above high is rejected.
            If Convert.ToDecimal(Replace(itemAlarmLow.Text, ",", "."), modApplication.provider) > Convert.ToDecimal(Replace(ItemAlarmHigh.Text, ",", "."), modApplication.provider) Then
                Resco.Controls.MessageBox.MessageBoxEx.Show(XML_Language_GetString("Share_Alarm_HighLow_Error"))
                ItemAlarmHigh.SetFocus()
                Exit Sub
            End If
        Catch ex As Exception

        End Try

        Try
            ' The gain pair follows the same rule as the alarm pair. A gain high of 8 with a gain
            ' low of 10 shows the error and puts focus on gain high, while leaving either gain
            ' field empty skips the comparison.
            If Convert.ToDecimal(Replace(itemGainLow.Text, ",", "."), modApplication.provider) > Convert.ToDecimal(Replace(itemGainHigh.Text, ",", "."), modApplication.provider) Then
                Resco.Controls.MessageBox.MessageBoxEx.Show(XML_Language_GetString("Share_Alarm_HighLow_Error"))
                itemGainHigh.SetFocus()
                Exit Sub
            End If
        Catch ex As Exception

        End Try


        ' Every attribute is written even if unchanged, and an empty field writes an empty string
        ' to clear that threshold. Commas become dots, so a value typed as 1,5 is stored as 1.5,
        ' the form Load_Alarms parses back.
        If ItemAlarmHigh.Text <> "" Then
            modXML.XML_Edit_Share(_passedSymbol, "AlarmHigh", _
            Replace(ItemAlarmHigh.Text, ",", "."))
        Else
            modXML.XML_Edit_Share(_passedSymbol, "AlarmHigh", "")
        End If

        If itemAlarmLow.Text <> "" Then
            modXML.XML_Edit_Share(_passedSymbol, "AlarmLow", _
            Replace(itemAlarmLow.Text, ",", "."))
        Else
            modXML.XML_Edit_Share(_passedSymbol, "AlarmLow", "")
        End If

        If itemGainHigh.Text <> "" Then
            modXML.XML_Edit_Share(_passedSymbol, "AlarmGainHigh", _
             Replace(itemGainHigh.Text, ",", "."))
        Else
            modXML.XML_Edit_Share(_passedSymbol, "AlarmGainHigh", "")
        End If

        If itemGainLow.Text <> "" Then
            modXML.XML_Edit_Share(_passedSymbol, "AlarmGainLow", _
             Replace(itemGainLow.Text, ",", "."))
        Else
            modXML.XML_Edit_Share(_passedSymbol, "AlarmGainLow", "")
        End If

        ' Stored as the strings True or False; Load_Alarms checks only for an exact True, so any
        ' other stored value reads as unchecked.
        If itemAlarmActive.CheckState = CheckState.Checked Then
            modXML.XML_Edit_Share(_passedSymbol, "AlarmActive", "True")
        Else
            modXML.XML_Edit_Share(_passedSymbol, "AlarmActive", "False")
        End If

        ' Called only after all five attributes are written, just before the form closes.
        modApplication.Application_Suspend(False)

        Me.Dispose()

    End Sub

    ''' <summary>
    ''' Labels come from the language strings before Load_Alarms runs, so they are in place even if
    ''' reading the share fails.
    ''' </summary>
    Private Sub frmAlarm_Load(ByVal sender As Object, _
                              ByVal e As System.EventArgs) _
        Handles MyBase.Load

        Me.Text = modFunctions.Application_Name

        itemTitle.Text = XML_Language_GetString("Share_Alarm") & " (" & _passedSymbol & ")"

        ItemAlarmHigh.Label = XML_Language_GetString("Share_Alarm_High")
        itemAlarmLow.Label = XML_Language_GetString("Share_Alarm_Low")

        itemAlarmActive.Text = XML_Language_GetString("Share_Alarm_Active")

        itemGainHigh.Label = XML_Language_GetString("Share_Alarm_Gain_High")
        itemGainLow.Label = XML_Language_GetString("Share_Alarm_Gain_Low")

        menuAlarmSave.Text = XML_Language_GetString("Save")
        menuAlarmCancel.Text = XML_Language_GetString("Cancel")

        itemLastTrade.Label = XML_Language_GetString("LastTrade")

        Load_Alarms()

    End Sub

    ''' <summary>
    ''' Each numeric field turns the input panel on when it gains focus and off when it loses it, so
    ''' the on-screen keyboard is shown while one of the four fields is being edited.
    ''' </summary>
    Private Sub ItemAlarmHigh_GotFocus(ByVal sender As Object, _
                                       ByVal e As Resco.Controls.DetailView.ItemEventArgs) _
        Handles ItemAlarmHigh.GotFocus

        InputPanelAlarm.Enabled = True

    End Sub

    Private Sub ItemAlarmHigh_LostFocus(ByVal sender As Object, _
                                        ByVal e As Resco.Controls.DetailView.ItemEventArgs) _
        Handles ItemAlarmHigh.LostFocus

        InputPanelAlarm.Enabled = False

    End Sub

    Private Sub itemAlarmLow_GotFocus(ByVal sender As Object, _
                                      ByVal e As Resco.Controls.DetailView.ItemEventArgs) _
        Handles itemAlarmLow.GotFocus

        InputPanelAlarm.Enabled = True

    End Sub

    Private Sub itemAlarmLow_LostFocus(ByVal sender As Object, _
                                       ByVal e As Resco.Controls.DetailView.ItemEventArgs) _
        Handles itemAlarmLow.LostFocus

        InputPanelAlarm.Enabled = False

    End Sub

    ''' <summary>
    ''' Reads the current share's settings from the file named by ActiveList in the application data
    ''' folder. The outer Try means a missing file or bad XML leaves the fields as designed. Each
    ''' attribute has its own Try, so a missing or non-numeric attribute, or a symbol with no node,
    ''' only skips that field.
    ''' </summary>
    Private Sub Load_Alarms()

        Try

            Dim docSettings As New System.Xml.XmlDocument
            docSettings.Load(Application_AppDataPath() & "\" & ActiveList)
            Dim nodeShare As XmlNode = docSettings.SelectSingleNode( _
            "/Shares/Share[@Symbol='" & PassedSymbol & "']")

            Try
                ' An empty Currency attribute shows the last trade alone; otherwise the value is
                ' prefixed with the currency and a space.
                If nodeShare.Attributes("Currency").Value <> "" Then
                    itemLastTrade.Text = nodeShare.Attributes("Currency").Value & " " & _
                         Convert.ToDecimal(nodeShare.Attributes("LastTrade").Value, modApplication.provider)
                Else
                    itemLastTrade.Text = Convert.ToDecimal(nodeShare.Attributes("LastTrade").Value, modApplication.provider)
                End If
            Catch ex As Exception

            End Try

            Try
                ' The stored text is parsed with modApplication.provider, then turned back into
                ' text by the current culture, so a stored 12.5 may show as 12,5; Save changes the
                ' comma back to a dot.
                ItemAlarmHigh.Text = Convert.ToDecimal(nodeShare.Attributes("AlarmHigh").Value, modApplication.provider)
            Catch ex As Exception

            End Try

            Try
                itemAlarmLow.Text = Convert.ToDecimal(nodeShare.Attributes("AlarmLow").Value, modApplication.provider)
            Catch ex As Exception

            End Try

            Try
                itemGainHigh.Text = Convert.ToDecimal(nodeShare.Attributes("AlarmGainHigh").Value, modApplication.provider)
            Catch ex As Exception

            End Try

            Try
                itemGainLow.Text = Convert.ToDecimal(nodeShare.Attributes("AlarmGainLow").Value, modApplication.provider)
            Catch ex As Exception

            End Try

            Try
                If nodeShare.Attributes("AlarmActive").Value = "True" Then
                    itemAlarmActive.CheckState = CheckState.Checked
                Else
                    itemAlarmActive.CheckState = CheckState.Unchecked
                End If
            Catch ex As Exception
                ' A missing AlarmActive attribute, or no node for the symbol, leaves the alarm
                ' unchecked.
                itemAlarmActive.CheckState = CheckState.Unchecked
            End Try

            ' Writes the loaded document back to the same path before returning.
            docSettings.Save(Application_AppDataPath() & "\" & ActiveList)

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' The gain fields use the same show-on-focus, hide-on-leave pairing as the alarm fields.
    ''' </summary>
    Private Sub itemGainHigh_GotFocus(ByVal sender As Object, _
                                      ByVal e As Resco.Controls.DetailView.ItemEventArgs) _
        Handles itemGainHigh.GotFocus

        InputPanelAlarm.Enabled = True

    End Sub

    Private Sub itemGainHigh_LostFocus(ByVal sender As Object, _
                                       ByVal e As Resco.Controls.DetailView.ItemEventArgs) _
        Handles itemGainHigh.LostFocus

        InputPanelAlarm.Enabled = False

    End Sub

    Private Sub itemGainLow_GotFocus(ByVal sender As Object, _
                                     ByVal e As Resco.Controls.DetailView.ItemEventArgs) _
        Handles itemGainLow.GotFocus

        InputPanelAlarm.Enabled = True

    End Sub

    Private Sub itemGainLow_LostFocus(ByVal sender As Object, _
                                      ByVal e As Resco.Controls.DetailView.ItemEventArgs) _
        Handles itemGainLow.LostFocus

        InputPanelAlarm.Enabled = False

    End Sub

#End Region

End Class
