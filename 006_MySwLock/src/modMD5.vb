Imports System.Security.Cryptography
Imports System.Text

Module modMD5
    ''' <summary>
    ''' Output is always 24 Base64 characters; a null message throws.
    ''' </summary>
    Function Hash(ByRef strMessage As String) As String
        ' Create an encoder.
        Dim encoder As UnicodeEncoding = New UnicodeEncoding()
        ' Compute the message digest.
        Dim messageDigest() As Byte = Nothing
        Dim md5 As MD5CryptoServiceProvider

        ' Create a byte array from the message.

        ' Using the Encoder class, the message is stored as a byte array.
        Dim message() As Byte = encoder.GetBytes(strMessage)
        ' Create an MD5CryptoServiceProvider.
        md5 = New MD5CryptoServiceProvider()
        ' Compute the hash of the message (byte array).
        messageDigest = md5.ComputeHash(message)
        ' Return the digest.
        Return Convert.ToBase64String(messageDigest)
    End Function 'Hash

    Public Function ComputeHash(ByRef strMessage As String) As String
        Dim enc As UTF7Encoding = New UTF7Encoding()
        Dim s As String
        Dim hashValue As Byte()
        Dim md5 As MD5CryptoServiceProvider = New MD5CryptoServiceProvider()

        ' UTF-7 bytes, not UTF-16 as in Hash, so the two routines give different digests for the
        ' same text.
        hashValue = md5.ComputeHash(enc.GetBytes(strMessage))
        s = BitConverter.ToString(hashValue)
        ' Dropping the dashes leaves 32 hex digits for the 16-byte digest.
        s = s.Replace("-", "")
        Return s.ToLower
    End Function
End Module
