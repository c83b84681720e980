Imports System.Security.Cryptography
Imports System.Text

Public Class make_key

    Dim kpassword As String
    Public ReadOnly HashedKey(7) As Byte

    Public Sub New(ByVal TheirPassword As String)
        kpassword = TheirPassword
    End Sub
    Public Function MakeKey()
        Dim bpass(Math.Max(7, kpassword.Length - 1)) As Byte

        'convert password to byte() -> bpass
        Dim eobj As New ASCIIEncoding
        eobj.GetBytes(kpassword, 0, kpassword.Length, bpass, 0)

        'compute 160-bit hash
        Dim SHAobj As New SHA1CryptoServiceProvider
        Dim tempbytes As Byte() = SHAobj.ComputeHash(bpass)

        'resize down to 64 bits and copy into HashedKey()
        Dim Iii As Integer = 0
        Do
            HashedKey(Iii) = tempbytes(Iii)
            Iii = Iii + 1
        Loop Until Iii = 8

        Return HashedKey

    End Function
    Public Function Create()
        Dim bpass(Math.Max(7, kpassword.Length - 1)) As Byte

        'convert password to byte() -> bpass
        Dim eobj As New ASCIIEncoding
        eobj.GetBytes(kpassword, 0, kpassword.Length, bpass, 0)

        'compute 160-bit hash
        Dim SHAobj As New SHA1CryptoServiceProvider
        Dim tempbytes(7) As Byte
        Array.Copy(SHAobj.ComputeHash(bpass), tempbytes, 8)

        Return tempbytes

    End Function
End Class
