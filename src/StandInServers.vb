''' <summary>
''' Points the server addresses the code names at the stand-in servers (stubs/server) when the
''' appSettings key "ServerAddress" of daltavo.exe.config is set, e.g. http://127.0.0.1:8765. A WebRequest.Create for one
''' of these hosts then makes the same request (same path and query) against that address; the
''' addresses in the code stay as they are. Without the setting nothing changes.
''' </summary>
Module StandInServers
    Private ReadOnly arHosts() As String = {"https://www.vendor.example/", "http://www.vendor.example/", "https://www.daltavo.example/", "https://www.voicecmd.example/", "https://api.del.icio.us/"}

    Public Sub useServerSetting()
        Dim oSetting = System.Configuration.ConfigurationManager.OpenExeConfiguration(GetType(StandInRequestCreator).Assembly.Location).AppSettings.Settings("ServerAddress")
        If oSetting Is Nothing OrElse oSetting.Value = "" Then Exit Sub
        Dim sAddress As String = oSetting.Value
        Dim oCreator As New StandInRequestCreator(New Uri(sAddress))
        For Each sHost As String In arHosts
            System.Net.WebRequest.RegisterPrefix(sHost, oCreator)
        Next
    End Sub

    Private Class StandInRequestCreator
        Implements System.Net.IWebRequestCreate

        Private ReadOnly oAddress As Uri

        Public Sub New(ByVal address As Uri)
            oAddress = address
        End Sub

        Public Function Create(ByVal requestUri As Uri) As System.Net.WebRequest Implements System.Net.IWebRequestCreate.Create
            Return System.Net.WebRequest.CreateDefault(New Uri(oAddress, requestUri.PathAndQuery))
        End Function
    End Class
End Module
