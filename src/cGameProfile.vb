''' <summary>
''' Holds a game profile's names and commands as public strings. SortByCommand orders profiles by
''' startCommand, not by command, and SortByName orders them by displayName. Both lowercase each
''' side first, so a Nothing in that field throws.
''' </summary>
Public Class cGameProfile
    Public cpg As String
    Public cpc As String
    Public displayName As String
    Public command As String
    Public startCommand As String
    Public mt As String

    Public Class SortByCommand
        Implements IComparer(Of cGameProfile)
        Public Function Compare(ByVal x As cGameProfile, ByVal y As cGameProfile) As Integer Implements Collections.Generic.IComparer(Of cGameProfile).Compare
            Return x.startCommand.ToLower.CompareTo(y.startCommand.ToLower)
        End Function
    End Class

    Public Class SortByName
        Implements IComparer(Of cGameProfile)
        Public Function Compare(ByVal x As cGameProfile, ByVal y As cGameProfile) As Integer Implements Collections.Generic.IComparer(Of cGameProfile).Compare
            Return x.displayName.ToLower.CompareTo(y.displayName.ToLower)
        End Function
    End Class
End Class
