''' <summary>
''' Turns settings into registry-safe text and back: the UTF-8 bytes are XOR'd with a fixed key
''' and written as Base64. Market SMS compiles this same file.
''' </summary>
Public Class PrivateKey

    Private Shared ReadOnly Key As Byte() = System.Text.Encoding.UTF8.GetBytes("MarketSMS")

    Private Shared Function Mix(ByVal Data As Byte()) As Byte()
        For i As Integer = 0 To Data.Length - 1
            Data(i) = Data(i) Xor Key(i Mod Key.Length)
        Next
        Return Data
    End Function

    Public Shared Function Encrypt(ByVal Text As String) As String
        If Text Is Nothing Then Return ""
        Return Convert.ToBase64String(Mix(System.Text.Encoding.UTF8.GetBytes(Text)))
    End Function

    Public Shared Function Decrypt(ByVal Text As String) As String
        If Text Is Nothing Then Return ""
        Return System.Text.Encoding.UTF8.GetString(Mix(Convert.FromBase64String(Text)))
    End Function

End Class
