Imports System.Reflection.Assembly
Imports System.IO
Imports Microsoft.Win32.Registry
Imports Microsoft.Win32.RegistryKey
Imports System.Security.Cryptography


Public Class Licensing

    Protected Friend Sub New(ByVal Base64_String As String)
        Set_Seed()
        _Base64_String = Base64_String
    End Sub

    Protected Friend Sub New(ByVal User_Name As String, ByVal Pass_Word As String)
        Set_Seed()
        _User_Name = User_Name
        _Pass_Word = Pass_Word
    End Sub

    Protected Friend _Base64_String As String = "NONE"
    Protected _Seed As String
    Protected Friend Shared Days_Remaining As Int32
    Protected _Demo_Checked As Boolean
    Protected _Demo_Mode As Boolean
    Protected _Valid_Checked As Boolean
    Protected _Valid_Mode As Boolean
    Protected _User_Name As String
    Protected _Pass_Word As String
    Protected User_Found As Boolean = False
    Protected Friend License_Picked_Up_From_The_Internet As Boolean = False

    'Product ID
    'This returns a string that represents the Application's GUID number.
    'This allows me to have one wrapper and location for multiple programs, as well as keeping registry entries seperately.
    Protected Friend Shared Function GUID() As String
        Dim assembly_info As System.Reflection.Assembly
        assembly_info = GetExecutingAssembly()
        Dim lib_id As Guid
        lib_id = New Guid(CType(assembly_info.GetCustomAttributes(GetType(System.Runtime.InteropServices.GuidAttribute), False)(0), System.Runtime.InteropServices.GuidAttribute).Value)
        GUID = lib_id.ToString().ToUpper()
        GUID = GUID.Replace("-", "")
        'It always returns the GUID of the Executing Assembly, without dashes.
    End Function


    Friend Shared ReadOnly Property Product_Title() As String
        Get
            Dim ass As System.Reflection.Assembly
            ass = _
                    System.Reflection.Assembly.GetExecutingAssembly
            Dim attrib As Object
            Dim member As System.Reflection.MemberInfo
            For Each attrib In ass.GetCustomAttributes(True)
                member = attrib.GetType
                If member.Name = "AssemblyTitleAttribute" Then
                    Return attrib.Title
                End If
            Next
        End Get

    End Property

    Protected Sub Set_Seed()
        'Returns the Common Program Files Folder.
        Dim Location As String = Environment.GetFolderPath(Environment.SpecialFolder.CommonProgramFiles)
        'Now I am expecting all common files to be in the common files Folder.
        Location = Location & "\TalleZa Shared\CCSR.dll"
        If Not File.Exists(Location) Then
            'Application is shut down immediately using End statement  
            End
        End If
        'Get the seed from the Class in the CCSR.dll file.
        Dim Seed_Reader As New Seed(Location)
        _Seed = Seed_Reader.Get_Seed("YESHUAHAMASHIAC")
        Seed_Reader = Nothing
    End Sub

    Protected Friend Function IsValid() As Boolean
        If _Valid_Checked = True Then Return _Valid_Mode
        _Valid_Mode = False
        If _Base64_String <> "NONE" Then
            Dim Temp_String As String = XML_BLOB_LoadFrom(_Base64_String)
            'Create the array list to hold the characters 
            Dim ar As ArrayList = New ArrayList
            Dim sCharacter As String
            For Each sCharacter In Temp_String.Split(",")
                ar.Add(CByte(sCharacter))
            Next
            'Convert the XML string back to the original 
            Dim abBytes() As Byte = New Byte(ar.Count - 1) {}
            ar.CopyTo(abBytes)
            Dim Dec As New TrippleDesDecryption(_Seed, abBytes)
            If Dec.Does_Match(GUID) Then _Valid_Mode = True
        Else
            If Check_Again_For_License() Then
                Get_License_From_Registry()
                If _Base64_String <> "NONE" Then
                    Dim Temp_String As String = XML_BLOB_LoadFrom(_Base64_String)
                    'Create the array list to hold the characters 
                    Dim ar As ArrayList = New ArrayList
                    Dim sCharacter As String
                    For Each sCharacter In Temp_String.Split(",")
                        ar.Add(CByte(sCharacter))
                    Next
                    'Convert the XML string back to the original 
                    Dim abBytes() As Byte = New Byte(ar.Count - 1) {}
                    ar.CopyTo(abBytes)
                    Dim Dec As New TrippleDesDecryption(_Seed, abBytes)
                    If Dec.Does_Match(GUID) Then _Valid_Mode = True
                End If
            End If
        End If
        _Valid_Checked = True
        Return _Valid_Mode
    End Function

    Protected Friend Sub Full_Control_Check()
        If IsValid() Then
            RaiseEvent Run_Licensed()
        ElseIf IsDemo() Then
            RaiseEvent Run_Demo()
        Else
            RaiseEvent Dont_Run()
        End If
    End Sub

    Protected Friend Sub Get_License_From_Registry()
        'Store the license in this
        Dim Temp_License As String
        Dim RegKey As Microsoft.Win32.RegistryKey
        'Create the key
        RegKey = LocalMachine.CreateSubKey("SOFTWARE\TalleZa Software\" & GUID)
        Temp_License = RegKey.GetValue("lic", "NONE")
        RegKey.Close()
        If Temp_License <> "NONE" Then _Base64_String = Temp_License
    End Sub

    Protected Friend Shared Sub Get_User_Ids_From_Registry(ByRef User_Name As String, ByRef Pass_Word As String)
        Dim RegKey As Microsoft.Win32.RegistryKey
        'Create the key
        RegKey = LocalMachine.CreateSubKey("SOFTWARE\TalleZa Software")
        User_Name = RegKey.GetValue("U", "")
        Pass_Word = RegKey.GetValue("P", "")
        RegKey.Close()
    End Sub

    Protected Friend Function Is_Internet_Present() As Boolean
        Dim Connection As New CheckInternetConnection
        Return Connection.IsConnected()
    End Function

    Protected Friend Function Check_Again_For_License() As Boolean
        If Not Is_Internet_Present() Then
            MsgBox("Must Be Connected To The Internet!")
        End If
        Dim Location As String = Environment.GetFolderPath(Environment.SpecialFolder.CommonProgramFiles)
        'Now I am expecting all common files to be in the common files Folder.
        Location = Location & "\TalleZa Shared\BELVOVIO.dll"
        Dim C As New PlugIn_Base(Location)
        C.Full_Name_Space_And_Class = "BELVOVIO.License_Checker"
        Dim LC As System.Collections.ArrayList
        LC = New System.Collections.ArrayList
        LC.Add(_User_Name)
        LC.Add(_Pass_Word)
        LC.Add(_Seed)
        LC.Add(GUID)
        Check_Again_For_License = CType(C.Execute_Function("Has_License", LC), Boolean)
        License_Picked_Up_From_The_Internet = Check_Again_For_License
    End Function

    Protected Friend Sub Check_Demo_Days()
        If Not Is_Internet_Present() Then
            MsgBox("Must Be Connected To The Internet!")
        End If
        Dim Location As String = Environment.GetFolderPath(Environment.SpecialFolder.CommonProgramFiles)
        'Now I am expecting all common files to be in the common files Folder.
        Location = Location & "\TalleZa Shared\BELVOVIO.dll"
        Dim C As New PlugIn_Base(Location)
        C.Full_Name_Space_And_Class = "BELVOVIO.License_Checker"
        Dim LC As System.Collections.ArrayList
        LC = New System.Collections.ArrayList
        LC.Add(_User_Name)
        LC.Add(_Pass_Word)
        LC.Add(_Seed)
        LC.Add(GUID)
        Dim Data As String
        Data = C.Execute_Function("Has_Something", LC)
        If Data = "NONE" Then Days_Remaining = 0
        If Data <> "NONE" Then
            Days_Remaining = CType(XML_BLOB_LoadFrom(Data), Int32)
            User_Found = True
        End If
    End Sub

    'If the blob is empty this was raising an exception.
    'Don't allow the load to raise an exception if something insane was passed in as the blob string.
    Protected Function XML_BLOB_LoadFrom(ByVal Data As String) As String
        If IsNothing(Data) Or Data = "" Then Return ""
        'This holds what we are back converting.
        Dim abBytes() As Byte
        ' Convert XML string back to byte array
        abBytes = Convert.FromBase64String(Data)
        Dim Temp As String
        ' Create MemoryStream from bytes and StreamReader for this
        ' MemoryStream
        Dim oMemoryStream As MemoryStream = New MemoryStream(abBytes)
        Dim oStreamReader As StreamReader = New StreamReader(oMemoryStream)
        ' Create serializer for our object type
        Dim oXmlSerializer As System.Xml.Serialization. _
            XmlSerializer = New System.Xml.Serialization. _
            XmlSerializer(GetType(String))
        ' Deserialize object from StreamReader returning it
        ' casting back to original type. 
        Temp = CType(oXmlSerializer.Deserialize(oStreamReader),  _
            String)
        oStreamReader.Close()
        oStreamReader = Nothing
        oXmlSerializer = Nothing
        Return Temp
    End Function

    Protected Friend Function IsDemo() As Boolean
        If _Demo_Checked = True Then Return _Demo_Mode
        Days_Remaining = 0
        If Not (_User_Name = "") And Not (_Pass_Word = "") Then
            Check_Demo_Days()
        End If
        _Demo_Mode = (User_Found And (Days_Remaining > 0))
        _Demo_Checked = True
        Return _Demo_Mode
    End Function

    Protected Friend Event Dont_Run()
    Protected Friend Event Run_Standard()
    Protected Friend Event Run_Demo()
    Protected Friend Event Run_Licensed()
End Class
