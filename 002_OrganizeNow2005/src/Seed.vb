''' <summary>
''' Calls Get_Seed on type CCSR.Seed from the given assembly file, passing the password as its only
''' argument, and returns the result as text.
''' </summary>
Friend Class Seed : Inherits PlugIn_Base
    Public Sub New(ByVal File_Path As String)
        MyBase.New(File_Path)
        Full_Name_Space_And_Class = "CCSR.Seed"
    End Sub
    Public Function Get_Seed(ByVal Password As String) As String
        Dim The_Arguments As New ArrayList()
        The_Arguments.Add(Password)
        Return CStr(Execute_Function("Get_Seed", The_Arguments))
    End Function
End Class
