Imports System.Security.Cryptography

''' <summary>
''' Symmetric encryption of text for Culture.EncryptRijndael/DecryptRijndael: Data carries the
''' bytes (built from text, read back as text or Base64), Symmetric runs the chosen provider.
''' </summary>
Namespace Encryption

    Public Class Data
        Private mBytes As Byte() = New Byte() {}

        Public Sub New()
        End Sub

        Public Sub New(ByVal text As String)
            mBytes = System.Text.Encoding.UTF8.GetBytes(text)
        End Sub

        Friend Sub New(ByVal bytes As Byte())
            mBytes = bytes
        End Sub

        Friend ReadOnly Property Bytes() As Byte()
            Get
                Return mBytes
            End Get
        End Property

        Public Property Base64() As String
            Get
                Return Convert.ToBase64String(mBytes)
            End Get
            Set(ByVal value As String)
                mBytes = Convert.FromBase64String(value)
            End Set
        End Property

        Public Function ToBase64() As String
            Return Base64
        End Function

        Public Overrides Function ToString() As String
            Return System.Text.Encoding.UTF8.GetString(mBytes)
        End Function
    End Class

    Public Class Symmetric
        Public Enum Provider
            Rijndael
        End Enum

        Private mAlgorithm As SymmetricAlgorithm

        ''' <summary>
        ''' With useDefaultInitializationVector the IV is fixed (all zero bytes), so text encrypted
        ''' here decrypts in any later run with the same key.
        ''' </summary>
        Public Sub New(ByVal argProvider As Provider, ByVal useDefaultInitializationVector As Boolean)
            mAlgorithm = New RijndaelManaged()
            If useDefaultInitializationVector Then mAlgorithm.IV = New Byte(mAlgorithm.BlockSize \ 8 - 1) {}
        End Sub

        Public Function Encrypt(ByVal plain As Data, ByVal key As Data) As Data
            Return Transform(plain, key, True)
        End Function

        Public Function Decrypt(ByVal encrypted As Data, ByVal key As Data) As Data
            Return Transform(encrypted, key, False)
        End Function

        ' The key text is cut or zero-padded to the algorithm's largest legal key size.
        Private Function Transform(ByVal value As Data, ByVal key As Data, ByVal encrypting As Boolean) As Data
            Dim keyBytes(mAlgorithm.LegalKeySizes(0).MaxSize \ 8 - 1) As Byte
            Array.Copy(key.Bytes, keyBytes, Math.Min(key.Bytes.Length, keyBytes.Length))
            Dim transformer As ICryptoTransform
            If encrypting Then
                transformer = mAlgorithm.CreateEncryptor(keyBytes, mAlgorithm.IV)
            Else
                transformer = mAlgorithm.CreateDecryptor(keyBytes, mAlgorithm.IV)
            End If
            Using transformer
                Return New Data(transformer.TransformFinalBlock(value.Bytes, 0, value.Bytes.Length))
            End Using
        End Function
    End Class

End Namespace
