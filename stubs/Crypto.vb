' Stand-in for the maker's library mjLib: DES text encryption with only the members that AMS
' calls.
Imports System.IO
Imports System.Security.Cryptography
Imports System.Text

Namespace mjLib

    Public Class Crypto
        ''' <summary>
        ''' DES with the 8-byte key as key and IV; the result is Base64 text.
        ''' </summary>
        Public Shared Function EncryptDES(ByVal sText As String, ByVal key() As Byte) As String
            Using des As New DESCryptoServiceProvider, ms As New MemoryStream
                Using cs As New CryptoStream(ms, des.CreateEncryptor(key, key), CryptoStreamMode.Write)
                    Dim data() As Byte = Encoding.UTF8.GetBytes(sText)
                    cs.Write(data, 0, data.Length)
                End Using
                Return Convert.ToBase64String(ms.ToArray())
            End Using
        End Function

        ''' <summary>
        ''' Gives "" for text that is not Base64 or does not decrypt with this key.
        ''' </summary>
        Public Shared Function DecryptDES(ByVal sText As String, ByVal key() As Byte) As String
            Try
                Dim data() As Byte = Convert.FromBase64String(sText)
                Using des As New DESCryptoServiceProvider
                    Dim plain() As Byte = des.CreateDecryptor(key, key).TransformFinalBlock(data, 0, data.Length)
                    Return Encoding.UTF8.GetString(plain)
                End Using
            Catch ex As Exception
                Return ""
            End Try
        End Function
    End Class

End Namespace
