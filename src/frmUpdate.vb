''' <summary>
''' Checks for a newer release by comparing build numbers and shows the result. Load fills the
''' labels from the language file, shows the installed version and restores the beta checkbox from
''' the "BetaCheck" option. The check handler takes the reply from GetVersionNumber_v2, cuts out the
''' comma-separated text between "String:" and "&lt;/p&gt;", and compares either the stable or the
''' beta build against the installed revision, switching between the OK and warning images. The beta
''' choice is saved only when OK closes the form.
''' </summary>
Public Class frmUpdate

    Private Sub frmUpdate_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
           Me.Text = Application_Name()

		' Allocate language strings
		itemTitle.Text = XML_Language_GetString("Version_Check", "")
		itemUpdateResult.Label = XML_Language_GetString("Version_Result", "")
		itemVersionActual.Label = XML_Language_GetString("Version_Installed", "")
		itemVersionAvailable.Label = XML_Language_GetString("Version_Available", "")
		menuUpdateOK.Text = XML_Language_GetString("OK", "")
           menuUpdateCheck.Text = XML_Language_GetString("Check", "")

           optBetaVersion.Text = XML_Language_GetString("Version_Beta", "")

           itemVersionActual.Text = Application_Version("Major") + "." + Application_Version("Minor") + "." + Application_Version("Build") + " Build " + Application_Version("Revision")

           ' Equals is case-sensitive, so only the exact text "True" ticks the box; any other
           ' stored value leaves it unchecked.
           If XML_Options_Get("BetaCheck").Equals("True") Then
               optBetaVersion.CheckState = CheckState.Checked
           Else
               optBetaVersion.CheckState = CheckState.Unchecked
           End If

       End Sub

       Private Sub menuUpdateCheck_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuUpdateCheck.Click
           Dim Reply As String
           Dim Index1 As Integer = Nothing
           Dim Index2 As Integer = Nothing

           itemUpdateResult.Text = XML_Language_GetString("UpdateSearch", "")
           Cursor.Current = Windows.Forms.Cursors.WaitCursor
           ' DoEvents lets the "searching" text and wait cursor paint before GetVersionNumber_v2
           ' blocks the UI thread.
           Application.DoEvents()

           Reply = GetVersionNumber_v2()

           Index1 = InStr(Reply, "String:", CompareMethod.Text)
           Index2 = InStr(Index1 + 1, Reply, "</p>", CompareMethod.Text)

           ' "</p>" is looked for after the marker. InStr returns 0 when a marker is missing, and
           ' Nothing for an Integer is also 0.
           If Index1 = Nothing Or Index2 = Nothing Then
               Resco.Controls.MessageBox.MessageBoxEx.Show(XML_Language_GetString("Version_Failed", ""))
           Else

               ' InStr is 1-based and Substring is 0-based, so Index1+7 skips the seven-character
               ' marker plus one more character. For "String: 1.2,3</p>", Index1=1 and Index2=14,
               ' giving start 8 and length 14-1-8=5, which is "1.2,3".
               Reply = Reply.Substring(Index1 + 7, Index2 - 1 - (Index1 + 7))

               ' Download results
               Dim Splitter As Char() = New [Char](0) {","}
               ' Fields 0 and 1 hold the stable version text and build, fields 3 and 4 the beta
               ' version text and build, and field 2 is read as the download date.
               Dim VersionString() = Reply.Split(Splitter)

               Dim VersionInstalled As Decimal = Nothing
               Dim VersionStable As Decimal = Nothing
               Dim VersionBeta As Decimal = Nothing

               Dim VersionInstalledString As String = ""
               Dim VersionStableString As String = ""
               Dim VersionBetaString As String = ""

               ' Build number installed
               Try
                   ' The installed build is the Revision part; if it doesn't convert, it stays 0,
                   ' so any positive remote build counts as newer.
                   VersionInstalled = Convert.ToDecimal(Application_Version("Revision"))
                   VersionInstalledString = Application_Version("Major") + "." + Application_Version("Minor") + "." + Application_Version("Build")
               Catch ex As Exception
               End Try

               ' Build number available
               Try
                   ' A field that is missing or not numeric raises an error that is swallowed,
                   ' leaving the build at 0 and the text empty. Each try block is separate, so a
                   ' bad stable entry doesn't stop the beta one being read.
                   VersionStable = Convert.ToDecimal(VersionString(1))
                   VersionStableString = VersionString(0)
               Catch ex As Exception
               End Try
               Try
                   VersionBeta = Convert.ToDecimal(VersionString(4))
                   VersionBetaString = VersionString(3)
               Catch ex As Exception
               End Try

               ' Compare versions
               If optBetaVersion.CheckState = CheckState.Checked Then
                   ' Only the build numbers are compared. The version strings are for display
                   ' only; a missing field shows as empty, and its build as 0.
                   If VersionBeta > VersionInstalled Then
                       itemVersionAvailable.Text = VersionBetaString + " Build " + CStr(VersionBeta)
                       itemUpdateResult.Text = XML_Language_GetString("Version_New", "")
                       imgButtonOK.Visible = False
                       imgButtonWarning.Visible = True
                   Else
                       itemVersionAvailable.Text = VersionBetaString + " Build " + CStr(VersionBeta)
                       itemUpdateResult.Text = XML_Language_GetString("Version_UpToDate", "")
                       imgButtonWarning.Visible = False
                       imgButtonOK.Visible = True
                   End If
               Else
                   ' This is the same rule applied to the stable build. For example, a stable
                   ' build of 45 against installed revision 40 shows the warning image.
                   If VersionStable > VersionInstalled Then
                       itemVersionAvailable.Text = VersionStableString + " Build " + CStr(VersionStable)
                       itemUpdateResult.Text = XML_Language_GetString("Version_New", "")
                       imgButtonOK.Visible = False
                       imgButtonWarning.Visible = True
                   Else
                       itemVersionAvailable.Text = VersionStableString + " Build " + CStr(VersionStable)
                       itemUpdateResult.Text = XML_Language_GetString("Version_UpToDate", "")
                       imgButtonWarning.Visible = False
                       imgButtonOK.Visible = True
                   End If
               End If


               Dim DownloadVersion As Integer = Nothing
               Dim DownloadBuild As Integer = Nothing
               Dim DownloadDate As String = ""

               ' Get values
               Try
                   ' The dots are stripped before conversion, so "1.2.3" becomes 123. An error in
                   ' any field skips the fields after it, leaving them at 0 or empty.
                   DownloadVersion = Convert.ToInt32(Convert.ToDecimal(Replace(VersionString(0), ".", "")))
                   DownloadBuild = Convert.ToInt32(Convert.ToDecimal(VersionString(1)))
                   DownloadDate = Convert.ToString(VersionString(2))
               Catch ex As Exception
               End Try

           End If

           ' The cursor is reset on both the failure and the success path.
           Cursor.Current = Windows.Forms.Cursors.Default

       End Sub

       Private Sub menuUpdateOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuUpdateOK.Click

           ' The checkbox is stored as the literal "True" or "False", matching the exact
           ' comparison in Load.
           If optBetaVersion.CheckState = CheckState.Checked Then
               XML_Options_Set("BetaCheck", "True")
           Else
               XML_Options_Set("BetaCheck", "False")
           End If

           Me.Dispose()
       End Sub

   End Class
