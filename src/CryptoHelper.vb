Imports System.IO
Imports System.Security.Cryptography

Friend NotInheritable Class CryptoHelper

#Region "Encrypt / Decrypt"

    ''' <summary>
    ''' Shared key source for Encrypt and Decrypt. The first call to either method pads or truncates
    ''' this field in place, so later calls see a 32-character value and both methods derive the
    ''' same key.
    ''' </summary>
    Private Shared password As String = "password"

    Public Shared Function Encrypt(strEncrypt As String) As String
        ' Decrypt builds an identical 16-byte IV. If the two ever differ, the first decrypted
        ' block comes out wrong.
        Dim iv As Byte() = {&H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0} 'placeholder IV
        Dim encrypted As Byte() = Nothing
        Dim plainBytes As Byte()
        Dim intLen As Integer
        Dim keyBytes As Byte()
        Dim memStream As New MemoryStream
        Dim cryptStream As CryptoStream
        Dim AES As New AesManaged
        Dim result As String

        plainBytes = System.Text.Encoding.UTF8.GetBytes(strEncrypt.ToCharArray())

        'lets make sure that password is 32 characters long to satisfy AES algorithm
        intLen = password.Length
        If intLen >= 32 Then
            password = Left(password, 32)
        Else
            intLen = password.Length
            ' A 10-character password gets 22 '#' characters appended, giving 32 ASCII bytes,
            ' which AES takes as a 256-bit key.
            password = password & StrDup(32 - intLen, "#")
        End If

        ' ASCII encoding maps any non-ASCII character to '?', so passwords differing only in such
        ' characters give the same key.
        keyBytes = System.Text.Encoding.ASCII.GetBytes(password.ToCharArray())

        Try
            cryptStream = New CryptoStream(memStream,
                AES.CreateEncryptor(keyBytes, iv),
                CryptoStreamMode.Write)
            cryptStream.Write(plainBytes, 0, plainBytes.Length)
            ' FlushFinalBlock writes the PKCS7 padding (the AesManaged default), so 5 plaintext
            ' bytes become one 16-byte block and 16 bytes become 32. memStream holds the full
            ' ciphertext only after this call.
            cryptStream.FlushFinalBlock()
            encrypted = memStream.ToArray()
            memStream.Close()
            cryptStream.Close()
        Catch
        End Try

        ' 16 cipher bytes encode to 24 Base64 characters.
        result = Convert.ToBase64String(encrypted)
        Return result

    End Function

    ''' <summary>
    ''' Decrypt does not call this; it repeats the same parse check itself.
    ''' </summary>
    Public Shared Function IsBase64String(text As String) As Boolean
        ' Check if the string passed in is in fact a base 64 string. This will eliminate the confusion of trying to decrypt non-encrypted strings.
        Try
            Convert.FromBase64String(text)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Shared Function Decrypt(strDecrypt As String) As String

        Dim iv As Byte() = {&H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0} 'placeholder IV
        Dim memStream As MemoryStream
        Dim cryptStream As CryptoStream
        Dim keyBytes As Byte()
        Dim plainBytes As Byte()
        Dim AES As New AesManaged
        Dim bytearray As Byte()

        Try
            bytearray = Convert.FromBase64String(strDecrypt)
        Catch
            Return strDecrypt '  The string that was passed in is not an encrypted string.
        End Try

        ' Same key derivation as Encrypt. The two must stay in step or decryption fails.
        Dim intLen As Integer = Len(password)
        If intLen >= 32 Then
            password = Left(password, 32)
        Else
            intLen = Len(password)
            password = password & StrDup(32 - intLen, "#")
        End If

        keyBytes = System.Text.Encoding.ASCII.GetBytes(password.ToCharArray())
        memStream = New MemoryStream(bytearray)
        ' A wrong key or corrupt data throws here, for the caller to report.
        Try
            cryptStream = New CryptoStream(memStream,
                                        AES.CreateDecryptor(keyBytes, iv),
                                        CryptoStreamMode.Read)
            Dim plainStream As New MemoryStream
            ' Reading to the end lets the stream remove the padding that Encrypt added.
            cryptStream.CopyTo(plainStream)
            plainBytes = plainStream.ToArray()
            cryptStream.Close()
        Finally
            ' Runs even when decryption throws, so the input stream is closed before the exception
            ' reaches the caller.
            memStream.Close()
        End Try

        Return System.Text.Encoding.UTF8.GetString(plainBytes)

    End Function

    Public Shared Function StripMarkers(_str As String) As String

        Dim i As Integer = 1
        Dim strNew As String
        strNew = _str

        While i > 0
            ' InStr is 1-based. After the '#' at i is dropped, the next character shifts into
            ' position i, so the search restarts there. For "a##b": i=2 gives "a#b", then i=2
            ' again gives "ab", then InStr returns 0 and the loop ends.
            i = InStr(i, strNew, "#")
            If i > 0 Then
                strNew = Left(strNew, i - 1) & Right(strNew, (Len(strNew) - i))
                ' Stops when the removed '#' was the last character: "ab#" gives i=3, the string
                ' becomes "ab", and 3 > 2.
                If i > strNew.Length Then
                    Exit While
                End If
            End If
        End While
        Return strNew
    End Function

    Public Shared Function BytesToHex(arr As Byte()) As String
        'purpose of this function is to convert a byte array to a string of hex values.
        Dim b As New Text.StringBuilder(arr.Length)
        For m = 0 To arr.Length - 1
            ' "X2" gives two uppercase hex digits per byte, so {10, 255} becomes "0AFF".
            b.Append(arr(m).ToString("X2"))
        Next
        Return b.ToString
    End Function

    Public Shared Function Sha1Hash(_str As String) As String

        Dim Hash As Byte()
        Dim strHash As String
        Dim sh As New SHA1CryptoServiceProvider
        Dim sEncoding As System.Text.Encoding = System.Text.Encoding.ASCII
        ' ASCII turns non-ASCII characters into '?' before hashing.
        Dim bytearray As Byte() = sEncoding.GetBytes(_str)

        Hash = sh.ComputeHash(bytearray)
        ' The 20-byte SHA-1 digest becomes 40 hex characters.
        strHash = ToHex(Hash)
        Return strHash
    End Function

    Private Shared Function ToHex(arr As Byte()) As String
        Dim b As String = String.Empty
        For m = 0 To arr.Length - 1
            b &= arr(m).ToString("X2")
        Next
        Return b
    End Function

    Public Shared Function Md5FileHash(loc As String) As String
        ' The whole file is loaded into memory before hashing.
        Dim bytearray As Byte() = File.ReadAllBytes(loc)
        Dim HashByte As Byte()
        Dim strHash As String
        Dim hshMd5 As MD5CryptoServiceProvider = New MD5CryptoServiceProvider

        HashByte = hshMd5.ComputeHash(bytearray)
        ' Unlike Sha1Hash, this returns Base64 rather than hex: the 16-byte digest becomes 24
        ' characters ending in "==".
        strHash = Convert.ToBase64String(HashByte)
        Return strHash
    End Function
#End Region

End Class
