Imports System.Text
Imports System.Security.Cryptography

Public Class MD5
    Public Function GetMD5(ByVal str As String) As String
        Dim md5Provider As New MD5CryptoServiceProvider
        Dim bs As Byte()
        bs = md5Provider.ComputeHash(New UTF8Encoding().GetBytes(str))
        Dim s As String = BitConverter.ToString(bs)
        ' BitConverter gives uppercase hex pairs joined by hyphens, such as "0A-FF"; removing the
        ' hyphens leaves a 32-character hex string.
        s = Replace(s, "-", "")
        Return s
    End Function

End Class
