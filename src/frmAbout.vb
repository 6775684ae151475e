Public Class frmAbout

    Private Sub frmAbout_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Text = CStr(XML_Language_GetString("Info_About", "")) & " EasyShares"

        labAppName.Text = Application_Name()
        ' Version parts 1, 2, 3 and 4 give "Version 1.2.3 Build 4".
        labAppVersion.Text = "Version " & Application_Version("Major") & "." & Application_Version("Minor") & "." & Application_Version("Build") & " Build " & Application_Version("Revision")
        labCopyright.Text = Application_Copyright()

        picboxQVGA.Visible = True

    End Sub

    Private Sub menuItemOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuItemOK.Click

        ' Disposing frees the form, so showing the dialog again needs a new instance.
        Me.Dispose()

    End Sub


End Class
