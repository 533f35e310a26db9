Imports System.Security.Cryptography
Imports System.Text

''' <summary>
''' Encodes text as Base64 of its TripleDES encryption, with key and IV derived from the key string
''' by SHA-256. The company data of Ten_menu_Baocao is stored this way.
''' </summary>
Public Class Encryption64
    Public Sub New()
    End Sub

    Private Function CreateAlgorithm(ByVal key As String) As TripleDESCryptoServiceProvider
        Dim hash() As Byte
        Using sha As New SHA256Managed
            hash = sha.ComputeHash(Encoding.UTF8.GetBytes(key & ""))
        End Using
        Dim k(23) As Byte
        Dim iv(7) As Byte
        Array.Copy(hash, 0, k, 0, 24)
        Array.Copy(hash, 24, iv, 0, 8)
        Dim alg As New TripleDESCryptoServiceProvider
        alg.Key = k
        alg.IV = iv
        Return alg
    End Function

    Public Function EncryptToBase64String(ByVal text As String, ByVal key As String) As String
        Dim data() As Byte = Encoding.UTF8.GetBytes(text & "")
        Using alg As TripleDESCryptoServiceProvider = CreateAlgorithm(key)
            Using enc As ICryptoTransform = alg.CreateEncryptor()
                Return Convert.ToBase64String(enc.TransformFinalBlock(data, 0, data.Length))
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Gives "" for Nothing, DBNull, text that is not Base64 or a key that does not match.
    ''' </summary>
    Public Function DecryptFromBase64String(ByVal text As Object, ByVal key As String) As String
        If text Is Nothing OrElse IsDBNull(text) Then Return ""
        Try
            Dim data() As Byte = Convert.FromBase64String(text.ToString())
            Using alg As TripleDESCryptoServiceProvider = CreateAlgorithm(key)
                Using dec As ICryptoTransform = alg.CreateDecryptor()
                    Return Encoding.UTF8.GetString(dec.TransformFinalBlock(data, 0, data.Length))
                End Using
            End Using
        Catch ex As Exception
            Return ""
        End Try
    End Function
End Class
