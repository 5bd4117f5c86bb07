''' <summary>
''' A drop-down list that draws each item's image from its ImageList beside the item's text.
''' </summary>
Public Class ComboIcon
    Inherits ComboBox

    ''' <summary>
    ''' The images come from this list. While it is Nothing, every item is drawn as text only.
    ''' </summary>
    Private icons As ImageList

    Public Sub New()
        ' OwnerDrawFixed makes the box call OnDrawItem for each item at one fixed ItemHeight.
        ' DropDownList stops typing, so every row shown comes from Items.
        DrawMode = DrawMode.OwnerDrawFixed
        DropDownStyle = ComboBoxStyle.DropDownList
    End Sub

    Public Property ImageList() As ImageList
        Get
            Return icons
        End Get
        Set(ByVal value As ImageList)
            icons = value
            ' Rows take the images' height so an image fits its row. Clearing the list leaves the
            ' height as it was.
            If value IsNot Nothing Then ItemHeight = value.ImageSize.Height
        End Set
    End Property

    Protected Overrides Sub OnDrawItem(ByVal e As DrawItemEventArgs)
        e.DrawBackground()
        If e.Index >= 0 Then
            ' Items must hold ComboBoxIconItem objects. Any other item type fails this conversion
            ' and throws.
            Dim item As ComboBoxIconItem = Items(e.Index)
            Dim x As Integer = e.Bounds.Left
            ' An index outside the list draws no image, and the text starts at the left edge. With
            ' 16-pixel-wide images, the text starts at Left + 18.
            If icons IsNot Nothing AndAlso item.ImageIndex >= 0 AndAlso item.ImageIndex < icons.Images.Count Then
                icons.Draw(e.Graphics, x, e.Bounds.Top, item.ImageIndex)
                x += icons.ImageSize.Width + 2
            End If
            Using textBrush As New SolidBrush(e.ForeColor)
                e.Graphics.DrawString(item.Text, e.Font, textBrush, x, e.Bounds.Top)
            End Using
        End If
        e.DrawFocusRectangle()
    End Sub
End Class

Public Class ComboBoxIconItem
    Public Text As String
    Public ImageIndex As Integer

    Public Sub New(ByVal text As String, ByVal imageIndex As Integer)
        Me.Text = text
        Me.ImageIndex = imageIndex
    End Sub

    ''' <summary>
    ''' The ComboBox reads an item's text through ToString, for example for its Text property.
    ''' </summary>
    Public Overrides Function ToString() As String
        Return Text
    End Function
End Class
