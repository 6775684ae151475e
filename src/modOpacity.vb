' Draws a bitmap onto another surface at a chosen constant opacity by calling the Windows CE
' AlphaBlend function through the device contexts of both surfaces. The enums and structure supply
' the four bytes of blend parameters that the native call expects. Any exception during drawing is
' discarded, so the draw either happens or silently does nothing.
Imports Microsoft.VisualBasic
Imports System
Imports System.Runtime.InteropServices
Imports System.Drawing.Drawing2D

Module modOpacity

    Declare Function AlphaBlendCE Lib "Coredll.dll" Alias "AlphaBlend" (ByVal hdcDest As IntPtr, _
      ByVal xDest As Integer, ByVal yDest As Integer, ByVal cxDest As Integer, ByVal cyDest As Integer, _
      ByVal hdcSrc As IntPtr, ByVal xSrc As Integer, ByVal ySrc As Integer, ByVal cxSrc As Integer, _
      ByVal cySrc As Integer, ByVal blendFunction As BlendFunction) As Integer

    Public Sub DrawAlpha(ByVal gx As System.Drawing.Graphics, _
        ByVal image As System.Drawing.Bitmap, _
        ByVal transp As Byte, _
        ByVal x As Integer, _
        ByVal y As Integer)

        Try
            Using imgGx As Graphics = Graphics.FromImage(image)

                ' While a device context is held, its Graphics object cannot draw, so both handles
                ' are released right after the blend and before Using disposes imgGx.
                Dim gxHdc As IntPtr = gx.GetHdc()
                Dim imgHdc As IntPtr = imgGx.GetHdc()

                Dim blendFunc As New BlendFunction

                ' SourceConstantAlpha determines the transparency of the image
                blendFunc.BlendOp = BlendOperation.AC_SRC_OVER
                blendFunc.BlendFlags = BlendFlags.Zero
                ' The opacity byte runs from 0 (invisible) to 255 (fully opaque); 128 gives
                ' roughly half.
                blendFunc.SourceConstantAlpha = transp
                blendFunc.AlphaFormat = AlphaFormat.AC_SRC_ALPHA

                ' Source and destination sizes are equal, so the image is blended at (x, y)
                ' without scaling.
                AlphaBlendCE(gxHdc, x, y, image.Width, image.Height, _
                    imgHdc, 0, 0, image.Width, image.Height, blendFunc)

                gx.ReleaseHdc(gxHdc)
                imgGx.ReleaseHdc(imgHdc)

            End Using

        Catch ex As Exception

        End Try

    End Sub

#Region "ENUMS AND STRUCTURES"

    Public Enum SourceConstantAlpha As Byte
        Transparent = &H0
        Opaque = &HFF
    End Enum

    Public Enum AlphaFormat As Byte
        AC_SRC_ALPHA = &H0
    End Enum

    Public Enum BlendFlags As Byte
        Zero = &H0
    End Enum

    Public Enum BlendOperation As Byte
        AC_SRC_OVER = &H0
    End Enum

    ''' <summary>
    ''' Field order must stay as declared, because the native call reads the four bytes by position.
    ''' </summary>
    Public Structure BlendFunction
        Public BlendOp As Byte
        Public BlendFlags As Byte
        Public SourceConstantAlpha As Byte
        Public AlphaFormat As Byte
    End Structure

#End Region

End Module
