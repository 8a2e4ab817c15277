''' <summary>
''' Encrypts text with DES and returns it as Base64 for use in query strings. EncryptText supplies a
''' fixed key string to the private Encrypt. Encrypt takes at most eight characters of that string
''' as the key bytes and uses a fixed initialisation vector.
''' </summary>
Public Class QueryString

#Region "QueryString.EncryptText"
    Public Shared Function EncryptText(ByVal strText As String) As String
        Return Encrypt(strText, "YOUR_KEY")
    End Function
#End Region

#Region "QueryString.Encrypt"
    Private Shared Function Encrypt(ByVal strText As String, ByVal strEncrKey As String) As String
        Dim byKey() As Byte = {}
        Dim IV() As Byte = {&H12, &H34, &H56, &H78, &H90, &HAB, &HCD, &HEF}
        Try
            ' DES needs exactly 8 key bytes. Left gives at most 8 characters, which make 8 UTF-8
            ' bytes only when every character is single-byte.
            byKey = System.Text.Encoding.UTF8.GetBytes(Left(strEncrKey, 8))
            Dim des As New System.Security.Cryptography.DESCryptoServiceProvider()
            Dim inputByteArray() As Byte = System.Text.Encoding.UTF8.GetBytes(strText)
            Dim ms As New System.IO.MemoryStream()
            Dim cs As New System.Security.Cryptography.CryptoStream(ms, des.CreateEncryptor(byKey, IV), System.Security.Cryptography.CryptoStreamMode.Write)

            cs.Write(inputByteArray, 0, inputByteArray.Length)
            ' Writes the padded last block; without it the final partial block would be missing
            ' from the output.
            cs.FlushFinalBlock()
            ' Base64 keeps the ciphertext printable.
            Return Convert.ToBase64String(ms.ToArray)
        Catch ex As System.Exception
            Return ex.Message
        End Try
    End Function
#End Region

End Class
