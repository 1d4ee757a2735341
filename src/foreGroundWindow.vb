Option Strict Off
Option Explicit On
Module foreGroundWindow

    Private Const SWP_NOMOVE As Integer = 2
    Private Const SWP_NOSIZE As Integer = 1
    Private Const SWP_NOACTIVATE As Integer = 16
    Private Const SWP_SHOWWINDOW As Integer = 64
    Private Const HWND_TOPMOST As Short = -1
    Private Const HWND_NOTOPMOST As Short = -2
    'create a constant to handle the topmost flags
    Private Const Flags As Integer = SWP_NOMOVE Or SWP_NOSIZE

    Private Declare Function SetWindowPos Lib "user32" (ByVal hwnd As Integer, ByVal hWndInsertAfter As Integer, ByVal x As Integer, ByVal y As Integer, _
                                  ByVal cx As Integer, ByVal cy As Integer, ByVal wFlags As Integer) As Integer

    Private Declare Function SetActiveWindow Lib "user32.dll" (ByVal hwnd As Integer) As Integer
    Private Declare Function SetForegroundWindow Lib "user32" (ByVal hwnd As Integer) As Integer
    Private Declare Function BringWindowToTop Lib "user32" (ByVal hwnd As Integer) As Integer
    ''' <summary>
    ''' Returns the SetWindowPos result, which is nonzero on success, or 0 if the call failed or an
    ''' exception was reported. Only the topmost case also activates the window.
    ''' </summary>
    Public Function SetTopMostWindow(ByRef Window As System.Windows.Forms.Form, ByRef Topmost As Boolean) As Integer

        Dim e As Exception

        Try
            'use if else statement to topmost the window when it is true
            If Topmost = True Then

                'with intptr 64 or 32 will work properly
                SetTopMostWindow = SetWindowPos(Window.Handle.ToInt32, HWND_TOPMOST, 0, 0, 0, 0, Flags)
                ' The window is made topmost before it is activated. The results of these calls
                ' are not checked, and Windows may refuse the foreground change.
                SetActiveWindow(Window.Handle.ToInt32)
                SetForegroundWindow(Window.Handle.ToInt32)
                BringWindowToTop(Window.Handle.ToInt32)
            Else
                'make the window normal when it is false
                SetTopMostWindow = SetWindowPos(Window.Handle.ToInt32, HWND_NOTOPMOST, 0, 0, 0, 0, Flags)
                'to make the window normal with intptr 64 or 32
            End If
        Catch e
            Utilities.RuntimeError("daltavo Error", e.Message & vbNewLine & "mFW_STMW" & vbNewLine & "err", "", "", e.StackTrace, "", False)

        End Try
    End Function
End Module
