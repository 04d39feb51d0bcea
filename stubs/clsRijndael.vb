' Stand-in for the outside cipher class clsRijndael behind clsStringTools.strEncrypt/strDecrypt, written from its callers:
' Rijndael with 256-bit blocks and key (the password's first 32 bytes, zero-padded), ECB, the message prefixed with its
' length (Int32, little-endian) and zero-padded to whole blocks.
Imports System.Security.Cryptography

Public Class clsRijndael

    Private Function Cipher(ByVal bytPassword As Byte()) As RijndaelManaged
        Dim key(31) As Byte
        Array.Copy(bytPassword, key, Math.Min(32, bytPassword.Length))
        Return New RijndaelManaged With {.BlockSize = 256, .KeySize = 256, .Mode = CipherMode.ECB, .Padding = PaddingMode.None, .Key = key}
    End Function

    Public Function EncryptData(ByVal bytMessage As Byte(), ByVal bytPassword As Byte()) As Byte()
        Dim data(((bytMessage.Length + 4 + 31) \ 32) * 32 - 1) As Byte
        BitConverter.GetBytes(bytMessage.Length).CopyTo(data, 0)
        bytMessage.CopyTo(data, 4)
        Using r = Cipher(bytPassword), t = r.CreateEncryptor()
            Return t.TransformFinalBlock(data, 0, data.Length)
        End Using
    End Function

    ''' <summary>Undoes EncryptData; Nothing when the data cannot be its output.</summary>
    Public Function DecryptData(ByVal bytIn As Byte(), ByVal bytPassword As Byte()) As Byte()
        If bytIn.Length = 0 OrElse bytIn.Length Mod 32 <> 0 Then Return Nothing
        Dim data As Byte()
        Using r = Cipher(bytPassword), t = r.CreateDecryptor()
            data = t.TransformFinalBlock(bytIn, 0, bytIn.Length)
        End Using
        Dim len = BitConverter.ToInt32(data, 0)
        If len < 0 OrElse len > data.Length - 4 Then Return Nothing
        Dim result(len - 1) As Byte
        Array.Copy(data, 4, result, 0, len)
        Return result
    End Function
End Class
