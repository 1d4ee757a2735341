Option Explicit On
Option Strict On

Module iTtunes
    ''' <summary>
    ''' Private, so only code in this module can reach it.
    ''' </summary>
    Private errmsg As String

    Public Function checkiTunes(ByVal result As String) As Boolean
        Return False
    End Function
End Module
