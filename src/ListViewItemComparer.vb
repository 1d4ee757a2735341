Option Strict Off
Option Explicit On
''' <summary>
''' Sorts ListView items on the text of one column.
''' </summary>
Public Class ListViewItemComparer
    Implements IComparer

    Private iColumn As Integer

    Public Sub New(ByVal column As Integer)
        iColumn = column
    End Sub

    Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
        Return String.Compare(columnText(x), columnText(y))
    End Function

    Private Function columnText(ByVal oItem As ListViewItem) As String
        If iColumn < oItem.SubItems.Count Then Return oItem.SubItems(iColumn).Text
        Return ""
    End Function
End Class
