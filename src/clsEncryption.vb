Option Strict Off
Option Explicit On
Imports System.Security.Cryptography
Imports System.Text
''' <summary>
''' Encrypts the values the program keeps in mouse.ini and sl.txt. The result is one line of
''' Base64, with no commas, so Input# and the INI file read it back whole.
''' </summary>
Public Class clsEncryption
    Private ReadOnly oKey As New Rfc2898DeriveBytes("daltavo mouse.ini", Encoding.ASCII.GetBytes("Willamette"), 1000)
    Private ReadOnly bKey As Byte() = oKey.GetBytes(32)
    Private ReadOnly bIV As Byte() = oKey.GetBytes(16)

    Public Function EncryptMessage(ByVal sMessage As String) As String
        Using oAes As Aes = Aes.Create()
            Dim bData As Byte() = Encoding.UTF8.GetBytes(sMessage)
            Return Convert.ToBase64String(oAes.CreateEncryptor(bKey, bIV).TransformFinalBlock(bData, 0, bData.Length))
        End Using
    End Function

    ''' <summary>
    ''' Text that is not one of EncryptMessage's results decrypts to "".
    ''' </summary>
    Public Function DecryptMessage(ByVal sMessage As String) As String
        Try
            Using oAes As Aes = Aes.Create()
                Dim bData As Byte() = Convert.FromBase64String(sMessage)
                Return Encoding.UTF8.GetString(oAes.CreateDecryptor(bKey, bIV).TransformFinalBlock(bData, 0, bData.Length))
            End Using
        Catch ex As Exception
            Return ""
        End Try
    End Function
End Class
