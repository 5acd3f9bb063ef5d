Imports System.Security.Cryptography
Imports System.Text

' Stand-in for the old version's service classes: encrypts text to bytes under a key held here.
Public Class EncryptionAPI
    Private Shared ReadOnly bytKey() As Byte = Encoding.UTF8.GetBytes("old service stand-in AES-256 key")
    Private Shared ReadOnly bytIV() As Byte = Encoding.UTF8.GetBytes("stand-in vector!")

    Public Shared Function EncryptToByte(ByVal strText As String) As Byte()
        Using Cipher As Aes = Aes.Create()
            Using Encryptor As ICryptoTransform = Cipher.CreateEncryptor(bytKey, bytIV)
                Dim bytText() As Byte = Encoding.UTF8.GetBytes(strText)
                Return Encryptor.TransformFinalBlock(bytText, 0, bytText.Length)
            End Using
        End Using
    End Function
End Class
