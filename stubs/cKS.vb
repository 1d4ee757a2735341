' Stand-in for the cKS keyboard and mouse synthesizer library (classKeyDown, classKeyUp,
' classMouseSynthesize). It is the keyboard and mouse here: each synthesized event is written
' to standard error as one line. Key codes are set-1 scan codes (extended keys with &H80 set).
Namespace cKS

	Public Class classKeyDown
		Public Shared Sub keyDown(ByVal code As Short)
			Console.Error.WriteLine("cKS: key down " & KeyNames.Describe(code))
		End Sub
	End Class

	Public Class classKeyUp
		Public Shared Sub keyUp(ByVal code As Short)
			Console.Error.WriteLine("cKS: key up " & KeyNames.Describe(code))
		End Sub
	End Class

	Public Class classMouseSynthesize
		Public Shared Sub mouseLeftDown()
			Console.Error.WriteLine("cKS: mouse left down")
		End Sub
		Public Shared Sub mouseLeftUp()
			Console.Error.WriteLine("cKS: mouse left up")
		End Sub
		Public Shared Sub mouseRightDown()
			Console.Error.WriteLine("cKS: mouse right down")
		End Sub
		Public Shared Sub mouseRightUp()
			Console.Error.WriteLine("cKS: mouse right up")
		End Sub
	End Class

	' Only imported by the program (Mouse.ButtonClicks.vb); none of its members are used.
	Public Class clsGlobalKeyboardShortcuts
	End Class

	Friend Module KeyNames
		' Names of set-1 scan codes &H01-&H39 in order; "" where the table has no name.
		Private ReadOnly Base() As String = {"", "Esc", "1", "2", "3", "4", "5", "6", "7", "8", "9", "0", "-", "=", "Backspace", "Tab", _
			"Q", "W", "E", "R", "T", "Y", "U", "I", "O", "P", "[", "]", "Enter", "Ctrl", _
			"A", "S", "D", "F", "G", "H", "J", "K", "L", ";", "'", "`", "Shift", "\", _
			"Z", "X", "C", "V", "B", "N", "M", ",", ".", "/", "Right Shift", "", "Alt", "Space"}

		Function Describe(ByVal code As Short) As String
			Dim name As String = ""
			Select Case code
				Case 1 To Base.Length - 1 : name = Base(code)
				Case &H3B To &H44 : name = "F" & (code - &H3A)
				Case &H57, &H58 : name = "F" & (code - &H4C)
				Case &HC8 : name = "Up"
				Case &HCB : name = "Left"
				Case &HCD : name = "Right"
				Case &HD0 : name = "Down"
				Case &HD2 : name = "Insert"
				Case &HD3 : name = "Delete"
			End Select
			Return "0x" & Hex(code).PadLeft(2, "0"c) & If(name = "", "", " " & name)
		End Function
	End Module

End Namespace
