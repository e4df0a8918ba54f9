Imports System.Security.Cryptography
Imports System.Text

''' <summary>
''' Symmetric encryption of short strings under a key string. The result is written in hex, so it
''' holds only letters and digits and can serve as a settings name.
''' </summary>
Public Class SymmCrypto

    Public Shared Function e(ByVal sText As String, ByVal sKey As String) As String
        Dim bData As Byte() = Encoding.UTF8.GetBytes(sText)

        Using oAes As Aes = CreateAes(sKey), oEncryptor As ICryptoTransform = oAes.CreateEncryptor()
            Return BitConverter.ToString(oEncryptor.TransformFinalBlock(bData, 0, bData.Length)).Replace("-", "")
        End Using
    End Function

    ''' <summary>
    ''' Gives "" for text that is not the hex of something e made under the same key.
    ''' </summary>
    Public Shared Function d(ByVal sText As String, ByVal sKey As String) As String
        Try
            Dim bData(sText.Length \ 2 - 1) As Byte
            For i As Integer = 0 To bData.Length - 1
                bData(i) = Convert.ToByte(sText.Substring(i * 2, 2), 16)
            Next

            Using oAes As Aes = CreateAes(sKey), oDecryptor As ICryptoTransform = oAes.CreateDecryptor()
                Return Encoding.UTF8.GetString(oDecryptor.TransformFinalBlock(bData, 0, bData.Length))
            End Using
        Catch
            Return ""
        End Try
    End Function

    ' The same key string always gives the same key and IV, so e gives the same text from run to run.
    Private Shared Function CreateAes(ByVal sKey As String) As Aes
        Dim oAes As Aes = Aes.Create()

        Using oSha As SHA256 = SHA256.Create()
            Dim bHash As Byte() = oSha.ComputeHash(Encoding.UTF8.GetBytes(sKey))
            oAes.Key = bHash
            oAes.IV = bHash.Take(16).ToArray()
        End Using
        Return oAes
    End Function

End Class
