Imports System.Text
Imports System.Security.Cryptography
Imports System.IO

Public Class Encryption

    Public Function EncryptString(ByVal InputText As String, ByVal TimeTick As Long) As String
        Dim Result As String = ""
        Try
            Dim EncryptedData As Byte()
            Dim RijndaelIV As Byte()
            Dim Tick As Date = New Date(TimeTick)
            Dim sKey As String = Tick.Year.ToString.Substring(0, 2) & _
                                 Tick.Month.ToString & _
                                 Tick.Hour.ToString & _
                                 Tick.Second.ToString
            Dim Rijndael As New RijndaelManaged()
            Dim PlainText As Byte() = System.Text.Encoding.Unicode.GetBytes(InputText)
            Dim s1 As String = Format(Tick, "yyyyMMdd")
            Dim a1 As Byte() = System.Text.Encoding.ASCII.GetBytes(s1)

            ' Create an array of Salts
            ReDim RijndaelIV(7)
            RijndaelIV(0) = a1(0)
            RijndaelIV(1) = a1(1)
            RijndaelIV(2) = a1(2)
            RijndaelIV(3) = a1(3)

            RijndaelIV(4) = a1(4)
            RijndaelIV(5) = a1(5)
            RijndaelIV(6) = a1(6)
            RijndaelIV(7) = a1(7)

            Dim i As Integer
            Dim nValue As Long

            For i = 0 To RijndaelIV.Length - 1
                nValue = RijndaelIV(i) * (i + 1)
                RijndaelIV(i) = CByte(nValue Mod 256)
            Next

            Dim DerivedPassword As Rfc2898DeriveBytes = New Rfc2898DeriveBytes(sKey, RijndaelIV)

            ' Create a encryptor from the existing SecretKey bytes.
            ' We use 32 bytes (SymmetricKey - 256 bits, BlockSize - 128 bits) for the secret key
            ' and use 16 bytes for the Initialization Vector (BlockSize / 8).
            Dim Encryptor As ICryptoTransform = _
                Rijndael.CreateEncryptor(DerivedPassword.GetBytes(32), DerivedPassword.GetBytes(16))


            ' Create a new MemoryStream that is going to hold the encrypted bytes.
            Dim memoryStream As MemoryStream = New MemoryStream()

            ' Create a CryptoStream through which we are going to be processing our data.
            Dim cryptoStream As CryptoStream

            cryptoStream = New CryptoStream(memoryStream, Encryptor, CryptoStreamMode.Write)

            ' Start the encryption process.
            cryptoStream.Write(PlainText, 0, PlainText.Length)
            ' Finish encrypting.
            cryptoStream.FlushFinalBlock()

            ' Convert our encrypted data from a memory stream into a byte array.
            EncryptedData = memoryStream.ToArray()

            ' Close both streams.
            memoryStream.Close()
            cryptoStream.Close()

            ' Convert encrypted data into a base64-encoded string.
            Result = Convert.ToBase64String(EncryptedData)

        Catch ex As Exception
            Result = Nothing
        End Try
        Return Result
    End Function

    Public Function DecryptString(ByVal InputText As String, ByVal TimeTick As Long) As String
        Dim Result As String = ""
        Try
            Dim RijndaelIV As Byte()
            Dim Tick As Date = New Date(TimeTick)
            Dim sKey As String = Tick.Year.ToString.Substring(0, 2) & _
                                 Tick.Month.ToString & _
                                 Tick.Hour.ToString & _
                                 Tick.Second.ToString
            Dim Rijndael As New RijndaelManaged()
            Dim ciphertext As Byte() = _
              Convert.FromBase64String(InputText)
            Dim s1 As String = Format(Tick, "yyyyMMdd")
            Dim a1 As Byte() = System.Text.Encoding.ASCII.GetBytes(s1)

            ' Create an array of Salts
            ReDim RijndaelIV(7)
            RijndaelIV(0) = a1(0)
            RijndaelIV(1) = a1(1)
            RijndaelIV(2) = a1(2)
            RijndaelIV(3) = a1(3)

            RijndaelIV(4) = a1(4)
            RijndaelIV(5) = a1(5)
            RijndaelIV(6) = a1(6)
            RijndaelIV(7) = a1(7)

            Dim i As Integer
            Dim nValue As Long

            For i = 0 To RijndaelIV.Length - 1
                nValue = RijndaelIV(i) * (i + 1)
                RijndaelIV(i) = CByte(nValue Mod 256)
            Next

            Dim DerivedPassword As Rfc2898DeriveBytes = New Rfc2898DeriveBytes(sKey, RijndaelIV)

            ' Create a decryptor from the existing SecretKey bytes.
            Dim decryptor As _
             ICryptoTransform = Rijndael.CreateDecryptor(DerivedPassword.GetBytes(32), _
                 DerivedPassword.GetBytes(16))

            ' Create the streams used for decryption.
            Dim memoryStream As MemoryStream = New _
              MemoryStream(ciphertext)

            Dim cryptoStream As CryptoStream = _
              New CryptoStream(memoryStream, _
                               decryptor, _
                               CryptoStreamMode.Read)

            ' Read the decrypted data out of the crypto stream
            ' and place it into a byte array.
            Dim decryptedckt As Byte() = _
                New Byte(ciphertext.Length) {}

            Dim decryptedByteCount As Integer = _
              cryptoStream.Read(decryptedckt, _
                                0, _
                                decryptedckt.Length)

            ' Close both streams.
            memoryStream.Close()
            cryptoStream.Close()

            ' Convert decrypted data into a string.
            Result = Encoding.Unicode.GetString(decryptedckt, _
                                              0, _
                                              decryptedByteCount)
        Catch ex As Exception
            Result = Nothing
        End Try
        Return Result
    End Function

End Class
