' Stand-in for the outside library's utility classes: password hashing and regular expressions.
Imports System.Security.Cryptography
Imports System.Text

Namespace RenleTro.Utility

    Public Class Security
        ' Lower-case hex of the SHA-256 of the text's UTF-8 bytes.
        Public Shared Function EncryptStringSHA256(text As String) As String
            Using sha = SHA256.Create()
                Return String.Concat(sha.ComputeHash(Encoding.UTF8.GetBytes(text)).Select(Function(b) b.ToString("x2")))
            End Using
        End Function
    End Class

    Public Class RegularExpressions
        ' IPv4 dotted quad, each part 0-255.
        Public Const IPADDRESSREGEX As String = "^((25[0-5]|2[0-4]\d|1\d\d|[1-9]?\d)\.){3}(25[0-5]|2[0-4]\d|1\d\d|[1-9]?\d)$"
    End Class

End Namespace
