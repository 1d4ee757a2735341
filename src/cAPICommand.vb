''' <summary>
''' Holds one API command as public strings, none of them checked here. Its comparer sorts commands
''' by voiceCommand after lowercasing both sides, so a Nothing voiceCommand throws during a sort.
''' </summary>
Public Class cAPICommand
    'Holds api command, actual phrase, command method

    Public urlParameter As String
    Public voiceCommand As String
    Public param As String
    Public description As String
    Public programPathFile As String
    Public numParams As String

    Public Class SortByCommand
        Implements IComparer(Of cAPICommand)
        Public Function Compare(ByVal x As cAPICommand, ByVal y As cAPICommand) As Integer Implements Collections.Generic.IComparer(Of cAPICommand).Compare
            Return x.voiceCommand.ToLower.CompareTo(y.voiceCommand.ToLower)
        End Function
    End Class

End Class
