' Holds one API entry as public strings, sorts lists of entries by name or voice command ignoring
' case, and counts the c elements in an XML file.
Imports System.Xml

Public Class cAPI
    Public name As String
    Public voiceCommand As String
    Public quitCommand As String
    Public cpg As String
    Public cpc As String
    Public value As String
    Public mode As String
    Public param As String
    Public run As String
    Public pattern As String
    Public defaultApplication As String
    Public description As String

    ''' <summary>
    ''' Both comparers lowercase each side before comparing, so case never decides the order; a
    ''' Nothing name or voiceCommand throws during a sort.
    ''' </summary>
    Public Class SortByName
        Implements IComparer(Of cAPI)
        Public Function Compare(ByVal x As cAPI, ByVal y As cAPI) As Integer Implements Collections.Generic.IComparer(Of cAPI).Compare
            Return x.name.ToLower.CompareTo(y.name.ToLower)
        End Function
    End Class

    Public Class SortByCommand
        Implements IComparer(Of cAPI)
        Public Function Compare(ByVal x As cAPI, ByVal y As cAPI) As Integer Implements Collections.Generic.IComparer(Of cAPI).Compare
            Return x.voiceCommand.ToLower.CompareTo(y.voiceCommand.ToLower)
        End Function
    End Class

    ''' <summary>
    ''' Returns how many c elements appear anywhere in the file at sPath, or 0 when findFile reports
    ''' it missing; the whole document is loaded to count them.
    ''' </summary>
    Public Function length(ByRef sPath As String) As Integer
        Try
            length = 0
            If (Not findFile(sPath)) Then
                Exit Function
            End If
            Dim xmlDoc As XmlDocument
            Dim node As XmlNode
            Dim nodelist As XmlNodeList
            xmlDoc = New XmlDocument
            xmlDoc.Load(sPath)
            nodelist = xmlDoc.GetElementsByTagName("c")
            For Each node In nodelist
                length = length + 1
            Next
            xmlDoc = Nothing
        Catch execp As Exception
            ' The error is reported and the count reached so far is returned, which is 0 when Load
            ' fails.
            RuntimeError("daltavo Error", execp.Message & vbNewLine & "cS_CAPI_L" & vbNewLine & "err", "", "", execp.StackTrace, "", False)
            Exit Function
        End Try
    End Function
End Class
