#Region " Imports "
Imports System
Imports System.IO
Imports System.Text
Imports System.Security.Cryptography
#End Region
Friend Class TrippleDesDecryption
#Region " Dec Key Data Members "
    ' Declare the key and iv (initialization vector) class members.
    Protected key As Byte() = New Byte(23) {}
    Protected iv As Byte() = New Byte(7) {}
    Protected _G As String
#End Region
#Region "Constructors "
    Friend Sub New(ByVal S As String, ByVal B() As Byte)
        Create_Key(S)
        Try
            _G = Me.Decrypt(B)
        Catch ex As Exception
            _G = "NONE"
        End Try
    End Sub
#End Region
    Friend Function Does_Match(ByVal G As String) As Boolean
        Return G.Replace("-", "") = _G
    End Function
#Region " Methods "
    Protected Sub Create_Key(ByVal Seed As String)
        Dim Index As Integer
        Dim TempKey As Byte() = New Byte(23) {}
        Dim Main_Index As Integer
        Dim Ch As Char
        For Each Ch In Seed.ToCharArray
            TempKey(Index) = CByte(Asc(Ch))
            Index += 1
            If Index = 24 Then Exit For
        Next
        Me.key = TempKey
        Index = 23
        Do
            If TempKey(Index) > 0 Then
                iv(Main_Index) = TempKey(Index)
                Main_Index += 1
                If Main_Index = 8 Then Exit Do
            End If
            Index -= 1
        Loop While Index >= 0
    End Sub
    ' Internal function to decrypt data.
    Protected Function Decrypt(ByVal inputInBytes As Byte()) As String
        ' Holds a Unicode encoded string.
        Dim utf8Encoding As New UTF8Encoding()
        ' Holds cryptography object.
        Dim tripleDESCryptoService As New TripleDESCryptoServiceProvider()
        ' Holds the decryptor.
        Dim decryptor As ICryptoTransform = tripleDESCryptoService.CreateDecryptor(Me.key, Me.iv)
        ' Holds a memory stream used to hold data.
        Dim memoryStream As New MemoryStream()
        ' Declares a crypto stream used to decrypt data.
        Dim cryptStream As New CryptoStream(memoryStream, decryptor, CryptoStreamMode.Write)
        ' Writes the sequence of bytes into the memoryStream.
        cryptStream.Write(inputInBytes, 0, inputInBytes.Length)
        ' Flushes data from memory into the memoryStream.
        cryptStream.FlushFinalBlock()
        ' Resets the memoryStream.
        memoryStream.Position = 0
        ' Create byte array to hold decrypted information.
        Dim decryptBytes As Byte() = New [Byte](CInt(memoryStream.Length - 1)) {}
        ' Declares intended length of data when being read into a byte array.
        memoryStream.Read(decryptBytes, 0, CInt(memoryStream.Length))
        ' Closes the crypto stream.
        cryptStream.Close()
        ' Create UTF8Encoding object. 
        Dim utfD As New UTF8Encoding()
        ' Convert the byte index into a characterset and return value to caller.
        Return utfD.GetString(decryptBytes)
    End Function
#End Region
End Class 'TrippleDesDecryption
