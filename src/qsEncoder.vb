Imports System.Text
Imports System.Security
Imports System.Security.Cryptography


''' <summary>
''' This class is able to create RSA encryption based on a private/public key
''' </summary>
''' <remarks>The class can encrypt and decrypt text information</remarks>
Public Class qsEncoder
    ' Public/private key 
    Private cr As RSACryptoServiceProvider
    ''' <summary>
    ''' The constructor defines the RSA container name and instanciates the provider
    ''' </summary>
    ''' <remarks>All objects created with this class are compatible</remarks>
    Public Sub New()
        ' Every instance opens the same named key container in the user's key store, so text
        ' encrypted by one instance decrypts with any other.
        Dim param As New CspParameters()
        param.KeyContainerName = "ContainerName"
        cr = New RSACryptoServiceProvider(param)
    End Sub
    ''' <summary>
    ''' Encrypts the given string
    ''' </summary>
    ''' <param name="what">The clear text to encrypt</param>
    ''' <returns>A string blob</returns>
    Public Function encrypt(ByVal what As String) As String
        Dim asciiEncoder As Encoder
        Dim textEncoding As Encoding
        Dim bytes() As Byte
        Dim totChars As Integer
        textEncoding = Encoding.ASCII
        asciiEncoder = textEncoding.GetEncoder
        ' Characters outside ASCII become '?', so they do not survive a round trip.
        totChars = asciiEncoder.GetByteCount(what.ToCharArray, 0, what.Length, True)
        ReDim bytes(totChars - 1)
        asciiEncoder.GetBytes(what.ToCharArray, 0, what.Length, bytes, 0, True)
        ' Encrypt with the public key
        bytes = cr.Encrypt(bytes, False)
        Dim sb As New Text.StringBuilder
        For i As Integer = 0 To bytes.Length - 1
            ' Output is each cipher byte in decimal, separated by single spaces, e.g. bytes 12,
            ' 200, 7 give "12 200 7".
            sb.Append(bytes(i) & " ")
        Next
        Dim str As String
        str = sb.ToString.Substring(0, sb.ToString.Length - 1)
        Return str
    End Function
    ''' <summary>
    ''' Decrypts the given string with the same key used to encrypt
    ''' </summary>
    ''' <param name="what">The string blob to decrypt</param>
    ''' <returns>A string containing the clear text</returns>
    Public Function decrypt(ByVal what As String) As String
        Dim textEncoding As Encoding
        Dim asciiDecoder As Decoder
        Dim asciiEncoder As Encoder
        Dim encryptedbytes() As Byte
        textEncoding = Encoding.ASCII
        asciiDecoder = textEncoding.GetDecoder
        asciiEncoder = textEncoding.GetEncoder
        Dim encoded() As String
        encoded = what.Split(" "c)
        ' Reads exactly the first 128 values, the cipher length of a 1024-bit key; fewer values
        ' throw.
        ReDim encryptedbytes(127)
        For i As Integer = 0 To 127
            encryptedbytes(i) = CByte(encoded(i))
        Next
        ' False selects PKCS#1 v1.5 padding, as used by encrypt.
        encryptedbytes = cr.Decrypt(encryptedbytes, False)
        Dim sb As New Text.StringBuilder
        For i As Integer = 0 To encryptedbytes.Length - 1
            sb.Append(Chr(encryptedbytes(i)))
        Next
        Dim str As String
        str = sb.ToString
        Return str
    End Function
End Class
