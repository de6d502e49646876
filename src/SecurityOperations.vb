Imports System.IO
Imports System.Net.NetworkInformation
Imports System.Numerics
Imports System.Security.Cryptography
Imports System.Text
Module SecurityOperations
    Private Const alphanumeric As String = "0123456789abcdefghijklmnopqrstuvwxyz"
    Private SecurityAES256Key As String = "REPLACE_WITH_32_CHAR_AES256_KEY!"
    ''' <summary>
    ''' The UTF-8 bytes of key become the AES key, so key must encode to 16, 24 or 32 bytes or
    ''' setting Key throws; Decrypt builds the same 16-byte IV, and the two must stay matched.
    ''' </summary>
    Friend Function Encrypt(key As String, plainText As String) As String
        Dim iv() As Byte = New Byte(15) {}
        Dim encrypted As Byte()
        Using aesAlg As Aes = Aes.Create()
            aesAlg.Key = Encoding.UTF8.GetBytes(key)
            aesAlg.IV = iv
            Dim encryptor As ICryptoTransform = aesAlg.CreateEncryptor(aesAlg.Key, aesAlg.IV)
            Using memStream As New MemoryStream()
                Using cryptStream As New CryptoStream(memStream, encryptor, CryptoStreamMode.Write)
                    Using writer As New StreamWriter(cryptStream)
                        writer.Write(plainText)
                    End Using
                    ' Read only after the writer's Using ends, because disposing it closes the
                    ' CryptoStream, which writes the final padded block; ToArray still works on
                    ' the closed MemoryStream.
                    encrypted = memStream.ToArray()
                End Using
            End Using
        End Using
        Return Convert.ToBase64String(encrypted)
    End Function
    ''' <summary>
    ''' Mirror of Encrypt with the same key rules and IV; FromBase64String throws FormatException
    ''' when cipherText is not Base64.
    ''' </summary>
    Friend Function Decrypt(key As String, cipherText As String) As String
        Dim iv() As Byte = New Byte(15) {}
        Dim buffer As Byte() = Convert.FromBase64String(cipherText)
        Using aesAlg As Aes = Aes.Create()
            aesAlg.Key = Encoding.UTF8.GetBytes(key)
            aesAlg.IV = iv
            Dim decryptor As ICryptoTransform = aesAlg.CreateDecryptor(aesAlg.Key, aesAlg.IV)
            Using memStream As New MemoryStream(buffer)
                Using cryptStream As New CryptoStream(memStream, decryptor, CryptoStreamMode.Read)
                    Using reader As New StreamReader(cryptStream)
                        Return reader.ReadToEnd()
                    End Using
                End Using
            End Using
        End Using
    End Function
    ''' <summary>
    ''' Uses the module key, so GetDecryptedInfo turns this result back into the TIN text.
    ''' </summary>
    Friend Function GetEncryptedKey(TinNumber As String) As String
        Return Encrypt(SecurityAES256Key, TinNumber)
    End Function
    Friend Function GetDecryptedInfo(EncryptedText As String) As String
        Return Decrypt(SecurityAES256Key, EncryptedText)
    End Function
    ''' <summary>
    ''' Base-36 text cut to 35 characters, then cut into groups of five by dashes and upper-cased:
    ''' 35 characters give seven groups, and 12 characters such as abcdefghijkl give ABCDE-FGHIJ-KL,
    ''' since TrimEnd removes the dash left after a final full group.
    ''' </summary>
    Friend Function GetReadableKey(EncryptedTin As String) As String
        Dim Base36Num As String = StringToBase36String(EncryptedTin)
        If Base36Num.Length > 35 Then
            Base36Num = Base36Num.Substring(0, 35)
        End If
        Dim ReadableNum = UCase(System.Text.RegularExpressions.Regex.Replace(Base36Num, ".{5}", "$0-")).TrimEnd("-"c)
        Return ReadableNum
    End Function
    Friend Function StringToBase36String(charsToConvert As String, Optional bigEndian As Boolean = False) As String
        Dim bytes As Byte() = Encoding.UTF8.GetBytes(charsToConvert) 'Need UTF8 to support accents
        If bigEndian Then
            Array.Reverse(bytes)
        End If
        ' BigInteger reads the bytes as little-endian two's complement, so the value is negative
        ' when the last byte's high bit is set; Math.Abs below drops that sign from each digit.
        Dim rst As BigInteger = New BigInteger(bytes)


        Dim modulo As BigInteger
        Dim returnValue As New Text.StringBuilder
        ' Each remainder is prepended, so the most significant digit ends up first; for "A" the
        ' single byte 65 gives 1 remainder 29, so the result is "1t". A zero value, such as empty
        ' input, returns an empty string.
        Do While rst <> 0
            modulo = 0
            rst = BigInteger.DivRem(rst, 36, modulo)
            returnValue.Insert(0, alphanumeric.Chars(Math.Abs(CInt(modulo))))
        Loop

        Return returnValue.ToString
    End Function

    ''' <summary>
    ''' Streams the whole file through MD5 and returns the 16-byte digest; File.OpenRead throws if
    ''' the file is missing.
    ''' </summary>
    Friend Function GetFileChecksum(filename) As Byte()
        Dim hash() As Byte
        Using md5Hash As MD5 = MD5.Create()
            Using fs As FileStream = File.OpenRead(filename)

                hash = md5Hash.ComputeHash(fs)
            End Using
        End Using


        Return hash
    End Function
    Friend Function GetFileHash(ByVal fileName As String) As Byte()
        ' The parameterless factory gives the platform's default algorithm, so the digest length
        ' depends on it, unlike GetFileChecksum.
        Dim hashAlg As HashAlgorithm = HashAlgorithm.Create()

        Using fs As FileStream = New FileStream(fileName, FileMode.Open, FileAccess.Read)
            Return hashAlg.ComputeHash(fs)
        End Using
    End Function

End Module
