Namespace ScreenShot
    ''' <summary>
    ''' Saves a picture of a window of this program, as it stands on the screen, to a file.
    ''' </summary>
    Public Class ScreenCapture
        Public Sub CaptureWindowToFile(ByVal handle As IntPtr, ByVal filename As String, ByVal format As System.Drawing.Imaging.ImageFormat)
            Dim window As Control = Control.FromHandle(handle)
            ' Only what is on the screen can be read from it.
            Dim area As Rectangle = Rectangle.Intersect(window.RectangleToScreen(window.ClientRectangle), Screen.FromControl(window).Bounds)
            Using picture As New Bitmap(area.Width, area.Height)
                Using canvas As Graphics = Graphics.FromImage(picture)
                    canvas.CopyFromScreen(area.Location, Point.Empty, area.Size)
                End Using
                ' A FileStream takes the path as the rest of the program writes it.
                Using file As New IO.FileStream(filename, IO.FileMode.Create)
                    picture.Save(file, format)
                End Using
            End Using
        End Sub
    End Class
End Namespace
