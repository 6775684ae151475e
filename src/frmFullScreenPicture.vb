' Shows the image saved as temp.png in the installation folder full screen, where the user can
' drag it, zoom it with a slider and rotate it in 90-degree steps. Load reads the image, fits it
' to the screen and sets the trackBar to match; from then on every slider change sets Zoom to
' value × 0.2. RotationDegrees is shared by both rotate buttons and the HTC orientation handler,
' so button steps continue from whatever angle the device last set. Closing deletes temp.png and
' disposes the form.
Imports System.Drawing.Image
Imports System.IO
Imports Resco.Controls.ImageBox
Imports Resco.Controls.SmartGrid
Imports Resco.Controls
Imports Resco.Controls.DetailView
Imports Resco.Controls.AdvancedList
Imports Resco.Controls.OutlookControls

Public Class frmFullScreenPicture

#Region "Variables"

    ''' <summary>
    ''' Current rotation angle. Every handler keeps it at 0, 90, 180 or 270, and it starts at 0, the
    ''' unrotated image.
    ''' </summary>
    Private RotationDegrees As Integer

#End Region

#Region "Load / Unload the Form"

    Private Sub frmFullScreenPicture_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim objCompactImage As New Resco.Controls.ImageBox.CompactImage

        objCompactImage.Load(Application_InstallationPath() & "\temp.png")
        objCompactImage.Resize(2)

        ' feed the compact image into the compact image property of the picturebox
        picboxFullScreen.CompactImage = objCompactImage

        picboxFullScreen.PenMode = Resco.Controls.ImageBox.PenMode.Drag
        picboxFullScreen.Zoom = Resco.Controls.ImageBox.Zoom.FitAlways

        Dim decimalvalue As Decimal

        ' Maps the fitted zoom to a slider step, because the slider sets Zoom to value × 0.2. For
        ' example, a zoom of 1.0 gives 5, and step 5 sets the zoom back to 1.0. If the division
        ' throws, the raw zoom is used instead.
        Try
            decimalvalue = picboxFullScreen.Zoom / 0.2
        Catch ex As Exception
            decimalvalue = picboxFullScreen.Zoom
        End Try

        ' The value must lie within the trackBar's Minimum..Maximum range or the assignment
        ' throws, so a fitting zoom above the slider's top step takes that top step. If it differs
        ' from the current value, ValueChanged fires and sets Zoom to value * 0.2.
        trackBar.Value = Math.Min(trackBar.Maximum, Convert.ToInt32(decimalvalue))

        ' set the focus on the trackbar
        trackBar.Focus()

        ' Closes the chart selector form after this form has loaded its image.
        My.Forms.frmChartsSelector.Close()

    End Sub

#End Region

#Region "Rotating of the image"

    ''' <summary>
    ''' Turns the image one step forward, with 270 wrapping to 0. The Select then maps the new angle
    ''' to the matching Rotation value.
    ''' </summary>
    Private Sub imgbuttonRotateRight_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles imgbuttonRotateRight.Click

        If RotationDegrees = 270 Then
            RotationDegrees = 0
        Else
            RotationDegrees += 90
        End If

        ' All four cases are covered because RotationDegrees only ever holds these four angles.
        Select Case RotationDegrees

            Case 0
                picboxFullScreen.Rotation = Resco.Controls.ImageBox.Rotation.__0deg
            Case 90
                picboxFullScreen.Rotation = Resco.Controls.ImageBox.Rotation._90deg
            Case 180
                picboxFullScreen.Rotation = Resco.Controls.ImageBox.Rotation._180deg
            Case 270
                picboxFullScreen.Rotation = Resco.Controls.ImageBox.Rotation._270deg
        End Select


    End Sub

    ''' <summary>
    ''' Turns the image one step back, with 0 wrapping to 270, mirroring the right-rotate handler.
    ''' </summary>
    Private Sub imgbuttonRotateLeft_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles imgbuttonRotateLeft.Click

        If RotationDegrees = 0 Then
            RotationDegrees = 270
        Else
            RotationDegrees -= 90
        End If

        Select Case RotationDegrees

            Case 0
                picboxFullScreen.Rotation = Resco.Controls.ImageBox.Rotation.__0deg
            Case 90
                picboxFullScreen.Rotation = Resco.Controls.ImageBox.Rotation._90deg
            Case 180
                picboxFullScreen.Rotation = Resco.Controls.ImageBox.Rotation._180deg
            Case 270
                picboxFullScreen.Rotation = Resco.Controls.ImageBox.Rotation._270deg
        End Select

    End Sub

#End Region

#Region "Click Events"

    Private Sub imgbuttonClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles imgbuttonClose.Click

        Try
            ' A missing or locked file is ignored, so the form is still disposed.
            File.Delete(Application_InstallationPath() & "\temp.png")
        Catch ex As Exception

        End Try

        Me.Dispose()

    End Sub

#End Region

#Region "HTC Orientation Events"


    ''' <summary>
    ''' Sets a fixed rotation for each of the four device orientations. It also overwrites
    ''' RotationDegrees so the rotate buttons continue from that angle. For any other orientation,
    ''' both the rotation and RotationDegrees stay unchanged.
    ''' </summary>
    Private Sub advListOrientation_HTCOrientationChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles advListOrientation.HTCOrientationChanged

        Select Case advListOrientation.HTCScreenOrientation

            Case Resco.Controls.AdvancedList.HTCScreenOrientation.ChargingSideUp
                Try
                    picboxFullScreen.Rotation = Resco.Controls.ImageBox.Rotation._90deg
                    RotationDegrees = 90
                Catch ex As Exception

                End Try

            Case Resco.Controls.AdvancedList.HTCScreenOrientation.ChargingSideDown
                Try
                    picboxFullScreen.Rotation = Resco.Controls.ImageBox.Rotation._270deg
                    RotationDegrees = 270
                Catch ex As Exception

                End Try

            Case Resco.Controls.AdvancedList.HTCScreenOrientation.Landscape
                Try
                    picboxFullScreen.Rotation = Resco.Controls.ImageBox.Rotation.__0deg
                    RotationDegrees = 0
                Catch ex As Exception

                End Try

            Case Resco.Controls.AdvancedList.HTCScreenOrientation.LandscapeFlipped
                Try
                    picboxFullScreen.Rotation = Resco.Controls.ImageBox.Rotation._180deg
                    RotationDegrees = 180
                Catch ex As Exception

                End Try

        End Select

    End Sub

    Private Sub trackBar_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles trackBar.ValueChanged

        Dim decimalvalue As Decimal

        Try
            ' Integer slider steps become zoom steps of 0.2. For example, step 7 gives a zoom of
            ' 1.4.
            decimalvalue = trackBar.Value * 0.2
        Catch ex As Exception

        End Try

        picboxFullScreen.Zoom = CType(decimalvalue, Single)

    End Sub

#End Region

End Class
