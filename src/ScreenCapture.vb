Namespace ScreenShot
    ''' <summary>
    ''' Saves a picture of a window of this program to a file.
    ''' </summary>
    Public Class ScreenCapture
        Public Sub CaptureWindowToFile(ByVal handle As IntPtr, ByVal filename As String, ByVal format As System.Drawing.Imaging.ImageFormat)
            Dim window As Control = Control.FromHandle(handle)
            Using picture As New Bitmap(window.Width, window.Height)
                window.DrawToBitmap(picture, New Rectangle(0, 0, window.Width, window.Height))
                ' A FileStream takes the path as the rest of the program writes it.
                Using file As New IO.FileStream(filename, IO.FileMode.Create)
                    picture.Save(file, format)
                End Using
            End Using
        End Sub
    End Class
End Namespace
