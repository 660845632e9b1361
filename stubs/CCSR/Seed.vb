' Stand-in for the shared CCSR.dll that Licensing.Set_Seed loads by path. Its one member gives
' the seed for a password: the SHA-256 hash of the password, written as 64 hexadecimal digits, so
' the same password always gives the same seed.

Public Class Seed
    Public Function Get_Seed(ByVal Password As String) As String
        Dim Hash As Byte() = Security.Cryptography.SHA256.Create().ComputeHash(Text.Encoding.UTF8.GetBytes(Password))
        Return BitConverter.ToString(Hash).Replace("-", "")
    End Function
End Class
