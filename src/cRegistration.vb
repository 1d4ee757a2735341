''' <summary>
''' Holds registration fields as public values; activation starts as False.
''' </summary>
Public Class cRegistration
    Public email As String
    Public orderid As String
    Public activation As Boolean
    Public uniqueid As String


End Class
