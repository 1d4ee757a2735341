' Looks up a spoken or typed command name among the user's custom commands and launches whatever
' target the matched entry stores. The lookup replaces the shared daltavo.Load.oCustomCommand with
' the matched entry, so other code reading it afterwards sees the last match. Web and FTP
' addresses, existing paths, program paths and bare folder names are each opened differently.
Imports System.Math
Imports System
Imports System.Windows.Forms
Imports iTunesLib
Imports VB = Microsoft.VisualBasic


Partial Friend Class Mouse
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True only after a match has been handled; with no match, or after an error, it
    ''' reaches the end and returns the default False.
    ''' </summary>
    Function checkCustomCommands(ByRef result As String) As Boolean
        Try
            daltavo.Load.oCustomCommand = New cCustomCommand
            daltavo.Load.oCustomCommand.displayName = result
            ' BinarySearch is only reliable if lCustomCommandList is already sorted with this same
            ' SortByName comparer; a negative index means no entry has this display name.
            Dim iItemIndex As Integer = daltavo.Load.lCustomCommandList.BinarySearch(daltavo.Load.oCustomCommand, New cCustomCommand.SortByName)
            If iItemIndex >= 0 Then
                daltavo.Load.oCustomCommand = daltavo.Load.lCustomCommandList(iItemIndex)
                'counter
                Utilities.AddToCounter()
                Me.giveFeedback_Renamed(result)
                If LCase$(Strings.Left(daltavo.Load.oCustomCommand.url, 3)) = "ftp" Or LCase$(Strings.Left(daltavo.Load.oCustomCommand.url, 3)) = "htt" Then
                    Utilities.ShellExecuteURL(0, vbNullString, daltavo.Load.oCustomCommand.url, vbNullString, vbNullString, 1)
                Else
                    Dim sPath As String = daltavo.Load.oCustomCommand.url & "*"
                    Dim hSearch As Integer
                    Dim wfd As Utilities.WIN32_FIND_DATA

                    ' The trailing "*" makes any file or folder whose name starts with the stored
                    ' path count as a match.
                    hSearch = Utilities.FindFirstFile(sPath, wfd)

                    ' FindFirstFile returns -1 (INVALID_HANDLE_VALUE) when nothing matches; a
                    ' valid search handle is closed before launching.
                    If Not hSearch = -1 Then
                        Utilities.FindClose(hSearch)
                        Utilities.ShellExecuteURL(0, vbNullString, daltavo.Load.oCustomCommand.url, vbNullString, vbNullString, 1)
                    Else
                        ' With no match, a path containing a backslash or starting with "/" runs as a program;
                        ' otherwise a backslash is appended and opened.
                        If InStr(daltavo.Load.oCustomCommand.url, "\") <> 0 Or InStr(daltavo.Load.oCustomCommand.url, "/") = 1 Then
                            Shell(daltavo.Load.oCustomCommand.url, AppWinStyle.NormalFocus)
                        Else
                            Utilities.ShellExecuteURL(0, vbNullString, daltavo.Load.oCustomCommand.url & "\", vbNullString, vbNullString, 1)
                        End If
                    End If
                End If
                Return True
            End If
        Catch ex As Exception
            ' "FmouCCC" tags the message with where the error arose.
            Dim msg As String = ex.Message + vbCrLf + "FmouCCC" + vbCrLf + "err"
            Utilities.RuntimeError("daltavo Error", msg, "", "", ex.StackTrace, "", False)
        End Try
    End Function
End Class
