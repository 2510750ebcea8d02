Imports System.Drawing.Imaging

''' <summary>
''' Picture file conversions for the avatar editor.
''' </summary>
Public Class ImageConverter

    Public Const AvatarWidth As Integer = 200

    Public Shared Sub ChangeFormatToPng(ByVal strSource As String, ByVal strTarget As String)
        Using img As Image = Image.FromFile(strSource)
            img.Save(strTarget, ImageFormat.Png)
        End Using
    End Sub

    ''' <summary>
    ''' Saves the picture as PNG scaled to AvatarWidth, keeping its proportions.
    ''' </summary>
    Public Shared Sub ScaleToWidth(ByVal strSource As String, ByVal strTarget As String)
        Using img As Image = Image.FromFile(strSource)
            Dim height As Integer = Math.Max(1, CInt(img.Height * AvatarWidth / img.Width))
            Using bmp As New Bitmap(img, AvatarWidth, height)
                bmp.Save(strTarget, ImageFormat.Png)
            End Using
        End Using
    End Sub

End Class
