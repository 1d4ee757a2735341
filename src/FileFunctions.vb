' Wraps three file-system queries: a file's size in bytes, and whether a file or a directory
' exists. Each function catches any exception, reports it through Utilities.RuntimeError with its
' own short tag, and then returns the default 0 or False.
Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic

Module FileFunctions

	Public Function getFileSize(ByRef sPath As String) As Long
		Try
			Dim Fil As New System.IO.FileInfo(sPath)
			' Length throws for a missing file, so that case reports an error and returns 0.
			getFileSize = Fil.Length
		Catch ex As Exception
			Utilities.RuntimeError("daltavo Error", ex.Message & vbNewLine & "mFF_GFS" & vbNewLine & "err", "", "", ex.StackTrace, "", False)
		End Try
	End Function
	Public Function findFile(ByRef sPath As String) As Boolean
		Try
			If System.IO.File.Exists(sPath) Then
				findFile = True
			Else
				findFile = False
			End If
		Catch ex As Exception
			Utilities.RuntimeError("daltavo Error", ex.Message & vbNewLine & "mFF_FF" & vbNewLine & "err", "", "", ex.StackTrace, "", False)
		End Try
	End Function
	Public Function findDirectory(ByRef sPath As String) As Boolean
		Try
			If System.IO.Directory.Exists(sPath) Then
				findDirectory = True
			Else
				findDirectory = False
			End If
		Catch ex As Exception
			Utilities.RuntimeError("daltavo Error", ex.Message & vbNewLine & "mFF_FD" & vbNewLine & "err", "", "", ex.StackTrace, "", False)
		End Try
	End Function

End Module
