Option Strict Off
Option Explicit On
''' <summary>
''' A ComboBox whose items are ComboBoxIconItem entries drawn with an image of ImageList.
''' </summary>
Public Class ComboIcon
    Inherits System.Windows.Forms.ComboBox

    Public Property ImageList As ImageList

    Public Sub New()
        DrawMode = DrawMode.OwnerDrawFixed
        DropDownStyle = ComboBoxStyle.DropDownList
    End Sub

    Protected Overrides Sub OnDrawItem(ByVal e As DrawItemEventArgs)
        e.DrawBackground()
        If e.Index >= 0 Then
            Dim oItem As Object = Items(e.Index)
            Dim iLeft As Integer = e.Bounds.Left
            If TypeOf oItem Is ComboBoxIconItem AndAlso ImageList IsNot Nothing AndAlso oItem.ImageIndex >= 0 AndAlso oItem.ImageIndex < ImageList.Images.Count Then
                ImageList.Draw(e.Graphics, iLeft, e.Bounds.Top, oItem.ImageIndex)
                iLeft += ImageList.ImageSize.Width + 4
            End If
            TextRenderer.DrawText(e.Graphics, oItem.ToString, e.Font, New Point(iLeft, e.Bounds.Top + (e.Bounds.Height - e.Font.Height) \ 2), e.ForeColor)
        End If
        e.DrawFocusRectangle()
    End Sub
End Class

''' <summary>
''' One key of a ComboIcon: its text and the index of its picture in the ImageList.
''' </summary>
Public Class ComboBoxIconItem
    Public Property Text As String
    Public Property ImageIndex As Integer

    Public Sub New(ByVal sText As String, ByVal iImageIndex As Integer)
        Text = sText
        ImageIndex = iImageIndex
    End Sub

    Public Overrides Function ToString() As String
        Return Text
    End Function
End Class
