Imports System.Security.Cryptography
Imports System.Text

''' <summary>
''' Encryption for the trial and registration check, through the .NET Framework's own classes.
''' </summary>
Namespace Encryption

    ''' <summary>
    ''' Bytes that come in as text or as hex and go out the same ways.
    ''' </summary>
    Public Class Data
        Public Bytes() As Byte = {}

        Public Sub New()
        End Sub

        Public Sub New(ByVal text As String)
            Bytes = Encoding.UTF8.GetBytes(text)
        End Sub

        Public Sub New(ByVal b() As Byte)
            Bytes = b
        End Sub

        ''' <summary>
        ''' Two hex digits a byte; a string that isn't hex throws.
        ''' </summary>
        Public Property Hex() As String
            Get
                Return ToHex()
            End Get
            Set(ByVal value As String)
                Dim b(value.Length \ 2 - 1) As Byte
                For i As Integer = 0 To b.Length - 1
                    b(i) = Convert.ToByte(value.Substring(i * 2, 2), 16)
                Next
                Bytes = b
            End Set
        End Property

        Public Function ToHex() As String
            Return BitConverter.ToString(Bytes).Replace("-", "")
        End Function

        Public Overrides Function ToString() As String
            Return Encoding.UTF8.GetString(Bytes)
        End Function
    End Class

    Public Class Symmetric
        Public Enum Provider
            Rijndael
        End Enum

        Private mAlgorithm As SymmetricAlgorithm

        ''' <summary>
        ''' With useDefaultInitializationVector the IV is fixed, so the same text and key always give
        ''' the same hex: the registration check compares encrypted values.
        ''' </summary>
        Public Sub New(ByVal p As Provider, ByVal useDefaultInitializationVector As Boolean)
            mAlgorithm = New RijndaelManaged()
            If useDefaultInitializationVector Then
                mAlgorithm.IV = New Byte(mAlgorithm.BlockSize \ 8 - 1) {}
            End If
        End Sub

        Public Function Encrypt(ByVal d As Data, ByVal key As Data) As Data
            Return New Data(Transform(mAlgorithm.CreateEncryptor(KeyBytes(key), mAlgorithm.IV), d.Bytes))
        End Function

        ''' <summary>
        ''' Throws a CryptographicException when the key is not the one that encrypted the data.
        ''' </summary>
        Public Function Decrypt(ByVal d As Data, ByVal key As Data) As Data
            Return New Data(Transform(mAlgorithm.CreateDecryptor(KeyBytes(key), mAlgorithm.IV), d.Bytes))
        End Function

        ''' <summary>
        ''' The key's bytes, padded with zeros to the smallest key size the algorithm takes.
        ''' </summary>
        Private Function KeyBytes(ByVal key As Data) As Byte()
            Dim size As Integer = mAlgorithm.LegalKeySizes(0).MinSize \ 8
            Do While size < key.Bytes.Length AndAlso size < mAlgorithm.LegalKeySizes(0).MaxSize \ 8
                size += mAlgorithm.LegalKeySizes(0).SkipSize \ 8
            Loop
            Dim b(size - 1) As Byte
            Array.Copy(key.Bytes, b, Math.Min(size, key.Bytes.Length))
            Return b
        End Function

        Private Shared Function Transform(ByVal t As ICryptoTransform, ByVal b() As Byte) As Byte()
            Using t
                Return t.TransformFinalBlock(b, 0, b.Length)
            End Using
        End Function
    End Class

    Public Class Hash
        Public Enum Provider
            SHA512
        End Enum

        Private mAlgorithm As HashAlgorithm

        Public Sub New(ByVal p As Provider)
            mAlgorithm = SHA512.Create()
        End Sub
    End Class

End Namespace
