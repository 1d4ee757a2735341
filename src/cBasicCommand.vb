''' <summary>
''' Holds a basic command's name, command text and description as public strings. Each of the three
''' nested comparers sorts by one of those fields after lowercasing both sides, so "Open" and "open"
''' compare equal and may land in either order. A Nothing value in the compared field throws when it
''' is reached.
''' </summary>
Public Class cBasicCommand
    Public Name As String
    Public command As String
    Public description As String

    Public Class SortByName
        Implements IComparer(Of cBasicCommand)
        Public Function Compare(ByVal x As cBasicCommand, ByVal y As cBasicCommand) As Integer Implements Collections.Generic.IComparer(Of cBasicCommand).Compare
            Return x.Name.ToLower.CompareTo(y.Name.ToLower)
        End Function
    End Class

    Public Class SortByCommand
        Implements IComparer(Of cBasicCommand)
        Public Function Compare(ByVal x As cBasicCommand, ByVal y As cBasicCommand) As Integer Implements Collections.Generic.IComparer(Of cBasicCommand).Compare
            Return x.command.ToLower.CompareTo(y.command.ToLower)
        End Function
    End Class

    Public Class SortByDescription
        Implements IComparer(Of cBasicCommand)
        Public Function Compare(ByVal x As cBasicCommand, ByVal y As cBasicCommand) As Integer Implements Collections.Generic.IComparer(Of cBasicCommand).Compare
            Return x.description.ToLower.CompareTo(y.description.ToLower)
        End Function
    End Class

End Class
