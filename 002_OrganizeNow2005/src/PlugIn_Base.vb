Imports System.Reflection
''' <summary>
''' Runs a method of a class in an external assembly by reflection; Full_Name_Space_And_Class must
''' be set before any Execute call.
''' </summary>
Public Class PlugIn_Base
    Private File_Name As String
    Public Full_Name_Space_And_Class As String
    Public Sub New(ByVal File_Name As String)
        ' Kept absolute because Assembly.LoadFile rejects relative paths; a relative name resolves
        ' against the current directory at construction time.
        Me.File_Name = IO.Path.GetFullPath(File_Name)
    End Sub
    Public Sub Execute_Sub(ByVal Sub_Name As String, ByVal Arguments As ArrayList)
        ' Assembly and type are looked up anew on each call; GetType returns Nothing if no type
        ' has that name, and the calls below then fail.
        Dim T As System.Type = System.Reflection.Assembly.LoadFile(File_Name).GetType(Full_Name_Space_And_Class)
        ' DeclaredOnly hides members inherited from base classes; public and non-public instance
        ' members both qualify.
        Dim B As System.Reflection.BindingFlags = BindingFlags.DeclaredOnly Or _
                                                  BindingFlags.Public Or _
                                                  BindingFlags.NonPublic Or _
                                                  BindingFlags.Instance
        ' CreateInstance ignores the member name and runs the parameterless constructor, so each
        ' call works on a new object and no instance state carries over.
        Dim o As Object = T.InvokeMember(Sub_Name, B Or BindingFlags.CreateInstance, Nothing, Nothing, Nothing)
        ' List items become the arguments in order and select among methods of that name; the
        ' return value is dropped.
        T.InvokeMember(Sub_Name, B Or BindingFlags.InvokeMethod, Nothing, o, Arguments.ToArray)
    End Sub
    Public Function Execute_Function(ByVal Function_Name As String, ByVal Arguments As ArrayList) As Object
        Dim T As System.Type = System.Reflection.Assembly.LoadFile(File_Name).GetType(Full_Name_Space_And_Class)
        Dim B As System.Reflection.BindingFlags = BindingFlags.DeclaredOnly Or _
                                                  BindingFlags.Public Or _
                                                  BindingFlags.NonPublic Or _
                                                  BindingFlags.Instance
        Dim o As Object = T.InvokeMember(Function_Name, B Or BindingFlags.CreateInstance, Nothing, Nothing, Nothing)
        ' Same steps as Execute_Sub, but the method's return value goes back as Object for the
        ' caller to convert.
        Return T.InvokeMember(Function_Name, B Or BindingFlags.InvokeMethod, Nothing, o, Arguments.ToArray)
    End Function
    Public Sub Execute_Sub(ByVal Sub_Name As String)
        Dim T As System.Type = System.Reflection.Assembly.LoadFile(File_Name).GetType(Full_Name_Space_And_Class)
        Dim B As System.Reflection.BindingFlags = BindingFlags.DeclaredOnly Or _
                                                  BindingFlags.Public Or _
                                                  BindingFlags.NonPublic Or _
                                                  BindingFlags.Instance
        Dim o As Object = T.InvokeMember(Sub_Name, B Or BindingFlags.CreateInstance, Nothing, Nothing, Nothing)
        ' Nothing as arguments matches a method with no parameters.
        T.InvokeMember(Sub_Name, B Or BindingFlags.InvokeMethod, Nothing, o, Nothing)
    End Sub
    Public Function Execute_Function(ByVal Function_Name As String) As Object
        Dim T As System.Type = System.Reflection.Assembly.LoadFile(File_Name).GetType(Full_Name_Space_And_Class)
        Dim B As System.Reflection.BindingFlags = BindingFlags.DeclaredOnly Or _
                                                  BindingFlags.Public Or _
                                                  BindingFlags.NonPublic Or _
                                                  BindingFlags.Instance
        Dim o As Object = T.InvokeMember(Function_Name, B Or BindingFlags.CreateInstance, Nothing, Nothing, Nothing)
        Return T.InvokeMember(Function_Name, B Or BindingFlags.InvokeMethod, Nothing, o, Nothing)
    End Function
End Class
