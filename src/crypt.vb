Imports System.IO
Imports System.Security.Cryptography
Imports BermudaTriangle.make_key

''' <summary>
''' Encrypts or decrypts one file into another with DES, using a key built from the password and a
''' fixed IV; all three write-only properties must be set before calling cryptIt.
''' </summary>
Public Class crypt
  private Way As String
  private pfname,efname,pword As String

    Public Sub New(ByVal WhichWay As String)
      ' Only the exact string "encrypt" selects encryption in cryptIt; any other value decrypts.
      Way = WhichWay
    End Sub

    WriteOnly Property password() As String
      Set(ByVal Value As String)
        pword = Value
      End Set
    End Property

    WriteOnly Property filetoopen() As String
      Set(ByVal Value As String)
        pfname = Value
      End Set
    End Property

    WriteOnly Property filetosave() As String
      Set(ByVal Value As String)
        efname = Value
      End Set
    End Property

    Public Function cryptIt()

      ' Any empty property stops the work with a message and the string "error"; other paths
      ' assign no value, so the function returns Nothing.
      If efname = "" Or pfname = "" Or pword = "" Then
        MsgBox("You must set the password, filetoopen, " &
               "and filetosave properties of this encrypt " &
               "object before using the CryptIt method.")
        Return "error"
      End If

      Dim bpass(7) As Byte
      Dim makey As New make_key(pword)
      ' The declared eight-byte array is replaced by whatever MakeKey returns for the password.
      bpass = makey.MakeKey()

      Dim IV(7) As Byte
      IV(0) = &H22
      IV(1) = &HD1
      IV(2) = &H11
      IV(3) = &HA8
      IV(4) = &H82
      IV(5) = &H62
      IV(6) = &HDA
      IV(7) = &H36

      Dim bobj(4096) As Byte
      Dim intbytesread As Integer
      Dim lngtotalbytes As Long

      Dim lngfilelength As Long
      lngtotalbytes = 0

      Dim FromFS As New FileStream(pfname, FileMode.Open, FileAccess.Read)
      Dim ToFS As New FileStream(efname, FileMode.OpenOrCreate, FileAccess.Write)

      ' OpenOrCreate keeps an existing file's bytes, so truncating stops a longer old file from
      ' leaving stale data after the new output.
      ToFS.SetLength(0)
      lngfilelength = FromFS.Length

      Try
        Dim desobj As New DESCryptoServiceProvider
        If Way = "encrypt" then
          'Encryptor
          Dim csOut As New CryptoStream(ToFS, desobj.CreateEncryptor(bpass, IV), CryptoStreamMode.Write)

          Do While lngtotalbytes < lngfilelength

            intbytesread = FromFS.Read(bobj, 0, 4096)
            csOut.Write(bobj, 0, intbytesread)
            ' Adds the bytes just read: with the 64-bit block size, 4096 / 64 * 64 gives back
            ' 4096, so the loop ends once the input length is reached.
            lngtotalbytes = Convert.ToInt32(lngtotalbytes + _
                (CDbl(intbytesread) / CDbl(desobj.BlockSize) * _
                desobj.BlockSize))

          Loop

          ' Closing the crypto stream writes the final padded block before the file streams close.
          csOut.Close()
          FromFS.Close()
          ToFS.Close()
        Else
          'Decryptor
          Dim csOut As New CryptoStream(ToFS, desobj.CreateDecryptor(bpass, IV), CryptoStreamMode.Write)

          Do While lngtotalbytes < lngfilelength

            intbytesread = FromFS.Read(bobj, 0, 4096)
            csOut.Write(bobj, 0, intbytesread)
            lngtotalbytes = Convert.ToInt32(lngtotalbytes + _
                (CDbl(intbytesread) / CDbl(desobj.BlockSize) * _
                desobj.BlockSize))

          Loop

          csOut.Close()
          FromFS.Close()
          ToFS.Close()
        End If
      Catch ex As Exception
        ' Any exception from reading, writing or the crypto transform lands here, and Finally
        ' closes both file streams on every path.
        MsgBox("Invalid file detected. Please reinstall completely to avoid data corruption.")
      Finally
        FromFS.Close()
        ToFS.Close()
      End Try

    End Function


End Class
