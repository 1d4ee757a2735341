Option Explicit On
Option Strict On

Imports System.Text
Imports System.Net
Imports System.IO

Module Web


    ''' <summary>
    ''' Returns the open response stream, which the caller must close to release the connection. Any
    ''' exception is logged and the result is Nothing.
    ''' </summary>
    Public Function postToWebReturnStream(ByRef sUrl As String, ByRef sFormData As String) As Stream
        Try
            Dim encoding As ASCIIEncoding
            ' Create the web request  
            Dim request As HttpWebRequest

            Dim buffer() As Byte
            Dim dataStream As Stream

            ' ASCIIEncoding writes '?' for any character outside 7-bit ASCII, so form data must
            ' already be percent-encoded.
            encoding = New ASCIIEncoding() ' Use UTF8Encoding for XML data  
            request = CType(WebRequest.Create(sUrl), HttpWebRequest)
            buffer = encoding.GetBytes(sFormData)
            ' Set the Method property of the request to POST.  
            request.Method = "POST"
            ' Set the ContentType property of the WebRequest.  
            request.ContentType = "application/x-www-form-urlencoded"
            ' Set the ContentLength property of the WebRequest.  
            request.ContentLength = buffer.Length
            ' The timeout covers getting the request stream and the response, not reading the
            ' body.
            request.Timeout = 3500
            ' Get the request stream.  
            dataStream = request.GetRequestStream()
            ' Write the data to the request stream.  
            dataStream.Write(buffer, 0, buffer.Length)
            ' Close the Stream object.  
            dataStream.Close()
            ' Get the response.  
            Dim response As HttpWebResponse
            response = CType(request.GetResponse(), HttpWebResponse)
            ' Get the response stream.  
            Dim readStream As Stream

            readStream = response.GetResponseStream()

            postToWebReturnStream = readStream
        Catch ex As Exception
            RuntimeError("daltavo Error", ex.Message & vbCrLf & "mW_PTWRS" & vbCrLf & "err", "", "", ex.StackTrace, "", False)
        End Try
    End Function
    ''' <summary>
    ''' Returns the whole response body, or an empty string when the host is unresolved, answers
    ''' with an error status or times out, or after any other error, which is reported.
    ''' </summary>
    Public Function postToWeb(ByRef sUrl As String, ByRef sFormData As String) As String
        On Error GoTo postToWeb_Error

        Dim encoding As ASCIIEncoding
        ' Create the web request  
        Dim buffer() As Byte
        Dim dataStream As Stream
        Dim response As HttpWebResponse
        Dim reader As StreamReader
        Dim responseString As String
        ' Consecutive stamps bracket each step; the gap between "send to server" and "receive from
        ' server" is the round trip.
        debuglist("ptw1:   " & CStr(GetTickCount))
        debuglist("ptw2:   " & CStr(GetTickCount))
        debuglist("ptw3:   " & CStr(GetTickCount))
        debuglist("ptw4:   " & CStr(GetTickCount))
        encoding = New ASCIIEncoding() ' Use UTF8Encoding for XML data  
        debuglist("ptw5:   " & CStr(GetTickCount))
        Dim request As HttpWebRequest
        request = CType(WebRequest.Create(sUrl), HttpWebRequest)
        debuglist("ptw6:   " & CStr(GetTickCount))
        buffer = encoding.GetBytes(sFormData)
        debuglist("ptw7:   " & CStr(GetTickCount))
        ' Set the Method property of the request to POST.  
        request.Method = "POST"
        debuglist("ptw8:   " & CStr(GetTickCount))
        ' Set the ContentType property of the WebRequest.  
        request.ContentType = "application/x-www-form-urlencoded"
        debuglist("ptw9:   " & CStr(GetTickCount))
        ' Set the ContentLength property of the WebRequest.  
        request.ContentLength = buffer.Length
        debuglist("ptw10:   " & CStr(GetTickCount))
        request.Timeout = 3500
        ' Get the request stream.  
        dataStream = request.GetRequestStream()
        debuglist("ptw11:   " & CStr(GetTickCount))
        ' Write the data to the request stream.  
        dataStream.Write(buffer, 0, buffer.Length)
        debuglist("ptw12:   " & CStr(GetTickCount))
        ' Close the Stream object.  
        dataStream.Close()
        debuglist("ptw13:   " & CStr(GetTickCount))

        debuglist("send to server:   " & CStr(GetTickCount))
        response = CType(request.GetResponse(), HttpWebResponse)
        debuglist("receive from server:   " & CStr(GetTickCount))

        reader = New StreamReader(response.GetResponseStream)
        ' ReadToEnd calls a read until the stream returns
        debuglist("ptw14:   " & CStr(GetTickCount))
        responseString = reader.ReadToEnd
        response.Close()
        debuglist("ptw15:   " & CStr(GetTickCount))

        postToWeb = responseString

        Exit Function
postToWeb_Error:


        ' Each Left$ length equals its English prefix length (39, 36, 27), so a changed message
        ' text needs its count changed too. Name resolution failure, an HTTP error status and a
        ' timeout return an empty string without logging.
        If Err.Number = 5 And Left$(Err.Description, 39) = "The remote name could not be resolved: " Then
            'there are too many results for this command or we are not connected
            postToWeb = ""
            Exit Function
        ElseIf Err.Number = 5 And Left$(Err.Description, 36) = "The remote server returned an error:" Then
            postToWeb = ""
            Exit Function

        ElseIf Err.Number = 5 And Left$(Err.Description, 27) = "The operation has timed out" Then
            postToWeb = ""
            Exit Function

        Else
            debuglist("Error#=" & CStr(Err.Number))
            debuglist("Error=" & Err.Description)
        End If

        RuntimeError("daltavo Error", CStr(Err.Number) & ": " & Err.Description & vbCrLf & "mWPTW", "", "", "", "", False)

        ' Any other error is reported once, and the steps after it are skipped.
        postToWeb = ""
    End Function

    ''' <summary>
    ''' Returns the server's answer body (the recent posts, or its error page), or an empty string
    ''' after logging a failure to reach it.
    ''' </summary>
    Public Function deliciousAPI(ByVal sUser As String, ByVal sPassword As String) As String

        Dim resStream As IO.StreamReader
        Dim response As HttpWebResponse = Nothing

        Try
            Dim serverurl As HttpWebRequest = CType(WebRequest.Create("https://api.del.icio.us/v1/posts/recent"), HttpWebRequest)
            serverurl.Credentials = New NetworkCredential(sUser, sPassword)
            Try
                response = CType(serverurl.GetResponse, HttpWebResponse)
            Catch e As WebException When e.Response IsNot Nothing
                ' The server answered with an error status: its answer's body is returned.
                response = CType(e.Response, HttpWebResponse)
            End Try
            resStream = New IO.StreamReader(response.GetResponseStream)
            deliciousAPI = resStream.ReadToEnd.ToString
        Catch e As Exception
            RuntimeError("daltavo Error", e.Message & vbCrLf & "mW_DA" & vbCrLf & "err", "", "", e.StackTrace, "", False)

            deliciousAPI = ""
        End Try
        ' Runs whether or not the request failed; response stays Nothing when no answer came, so
        ' Close is skipped.
        If Not response Is Nothing Then
            response.Close()
        End If
    End Function
End Module
