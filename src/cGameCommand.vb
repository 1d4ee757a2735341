''' <summary>
''' Holds one game command as public strings, including its keystrokes, prefix, suffix and two
''' interval values. All of these stay text and are not parsed here. The three nested comparers
''' order lists by displayName, by Value or by description. Each lowercases both sides before
''' comparing, so case never decides the order, and a Nothing in the compared field throws during a
''' sort.
''' </summary>
Public Class cGameCommand
    Public Value As String
    Public displayName As String
    Public description As String
    Public type As String
    Public keystrokes As String
    Public suffix As String
    Public prefix As String
    Public interval1 As String
    Public interval2 As String


    Public Class SortByName
        Implements IComparer(Of cGameCommand)
        Public Function Compare(ByVal x As cGameCommand, ByVal y As cGameCommand) As Integer Implements Collections.Generic.IComparer(Of cGameCommand).Compare
            Return x.displayName.ToLower.CompareTo(y.displayName.ToLower)
        End Function
    End Class

    Public Class SortByValue
        Implements IComparer(Of cGameCommand)
        Public Function Compare(ByVal x As cGameCommand, ByVal y As cGameCommand) As Integer Implements Collections.Generic.IComparer(Of cGameCommand).Compare
            Return x.Value.ToLower.CompareTo(y.Value.ToLower)
        End Function
    End Class

    Public Class SortByDescription
        Implements IComparer(Of cGameCommand)
        Public Function Compare(ByVal x As cGameCommand, ByVal y As cGameCommand) As Integer Implements Collections.Generic.IComparer(Of cGameCommand).Compare
            Return x.description.ToLower.CompareTo(y.description.ToLower)
        End Function
    End Class
End Class
