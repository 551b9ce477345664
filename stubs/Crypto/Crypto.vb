' Stand-in for the outside library's VSMGettingStarted.Utility.Encryption.Crypto class, which is not
' here: only GetHashString, a SHA-256 digest of the text's UTF-8 bytes, given as hexadecimal text.
Namespace Global.VSMGettingStarted.Utility.Encryption
    Public Class Crypto
        Public Function GetHashString(ByVal pText As String) As String
            Dim bHash() As Byte = System.Security.Cryptography.SHA256.Create().ComputeHash(System.Text.Encoding.UTF8.GetBytes(pText))
            Return BitConverter.ToString(bHash).Replace("-", "")
        End Function
    End Class
End Namespace
