Imports System.Text
Imports System.Security.Cryptography
Imports System.IO

Public Class Encryption

    Public Function EncryptString(ByVal InputText As String, ByVal TimeTick As Long) As String
        Dim Result As String = ""
        Try
            Dim EncryptedData As Byte()
            Dim Salt As Byte()
            Dim Tick As Date = New Date(TimeTick)
            Dim sKey As String = Tick.Year.ToString.Substring(0, 2) & _
                                 Tick.Month.ToString & _
                                 Tick.Hour.ToString & _
                                 Tick.Second.ToString
            Dim Rijndael As New RijndaelManaged()
            Dim PlainText As Byte() = System.Text.Encoding.Unicode.GetBytes(InputText)
            Dim sDate As String = Format(Tick, "yyyyMMdd")
            Dim DateBytes As Byte() = System.Text.Encoding.ASCII.GetBytes(sDate)

            ' Create an array of Salts
            ReDim Salt(7)
            Salt(0) = DateBytes(0)
            Salt(1) = DateBytes(1)
            Salt(2) = DateBytes(2)
            Salt(3) = DateBytes(3)

            Salt(4) = DateBytes(4)
            Salt(5) = DateBytes(5)
            Salt(6) = DateBytes(6)
            Salt(7) = DateBytes(7)

            Dim i As Integer
            Dim nValue As Long

            For i = 0 To Salt.Length - 1
                nValue = Salt(i) * (i + 1)
                Salt(i) = CByte(nValue Mod 256)
            Next

            Dim DerivedPassword As Rfc2898DeriveBytes = New Rfc2898DeriveBytes(sKey, Salt)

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
            Dim Salt As Byte()
            Dim Tick As Date = New Date(TimeTick)
            Dim sKey As String = Tick.Year.ToString.Substring(0, 2) & _
                                 Tick.Month.ToString & _
                                 Tick.Hour.ToString & _
                                 Tick.Second.ToString
            Dim Rijndael As New RijndaelManaged()
            Dim ciphertext As Byte() = _
              Convert.FromBase64String(InputText)
            Dim sDate As String = Format(Tick, "yyyyMMdd")
            Dim DateBytes As Byte() = System.Text.Encoding.ASCII.GetBytes(sDate)

            ' Create an array of Salts
            ReDim Salt(7)
            Salt(0) = DateBytes(0)
            Salt(1) = DateBytes(1)
            Salt(2) = DateBytes(2)
            Salt(3) = DateBytes(3)

            Salt(4) = DateBytes(4)
            Salt(5) = DateBytes(5)
            Salt(6) = DateBytes(6)
            Salt(7) = DateBytes(7)

            Dim i As Integer
            Dim nValue As Long

            For i = 0 To Salt.Length - 1
                nValue = Salt(i) * (i + 1)
                Salt(i) = CByte(nValue Mod 256)
            Next

            Dim DerivedPassword As Rfc2898DeriveBytes = New Rfc2898DeriveBytes(sKey, Salt)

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
            Dim DecryptedData As Byte() = _
                New Byte(ciphertext.Length) {}

            Dim decryptedByteCount As Integer = _
              cryptoStream.Read(DecryptedData, _
                                0, _
                                DecryptedData.Length)

            ' Close both streams.
            memoryStream.Close()
            cryptoStream.Close()

            ' Convert decrypted data into a string.
            Result = Encoding.Unicode.GetString(DecryptedData, _
                                              0, _
                                              decryptedByteCount)
        Catch ex As Exception
            Result = Nothing
        End Try
        Return Result
    End Function

End Class
