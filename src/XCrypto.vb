Imports System.Security.Cryptography
Imports System.Text

Public Class XCrypto

    Private Shared Function HashData(ByVal algo As HashAlgorithm, _
            ByVal data As String) As String
        ' Text is read as UTF-8, so each character counts and ASCII text keeps its ASCII bytes.
        ' A null string throws ArgumentNullException.
        Dim byteData() As Byte = Encoding.UTF8.GetBytes(data)
        Dim byteHash() As Byte = algo.ComputeHash(byteData)
        algo.Dispose()
        ' Output length is fixed per algorithm: SHA-1's 20 bytes give 28 characters, and SHA-512's
        ' 64 bytes give 88.
        Return Convert.ToBase64String(byteHash, 0, byteHash.Length)
    End Function

    Public Shared Function SHA(ByVal txt As String) As String
        ' Create a new SHA1 object to create a hash value.
        Dim sha1Provider As New SHA1CryptoServiceProvider
        Return HashData(sha1Provider, txt)
    End Function

    Public Shared Function MD5(ByVal txt As String) As String
        Dim md5Provider As New MD5CryptoServiceProvider()
        Return HashData(md5Provider, txt)
    End Function

    Public Shared Function SHA256(ByVal txt As String) As String
        Dim sha256Provider As New SHA256Managed()
        Return HashData(sha256Provider, txt)
    End Function

    Public Shared Function SHA384(ByVal txt As String) As String
        Dim sha384Provider As New SHA384Managed()
        Return HashData(sha384Provider, txt)
    End Function

    Public Shared Function SHA512(ByVal txt As String) As String
        Dim sha512Provider As New SHA512Managed()
        Return HashData(sha512Provider, txt)
    End Function

End Class
