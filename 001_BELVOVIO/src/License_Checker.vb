''' <summary>
''' Asks the remote license service whether a user holds a license for the product identified by a
''' GUID. Both public methods build a new DLS proxy per call, fetch the user's license rows with
''' Get_License, and walk the first table. For each row, the base64 XML-serialized "First_Of_GUID"
''' value is decoded through XML_BLOB_LoadFrom and compared with the GUID. Has_License decodes the
''' matching row's License value and records it in the local machine registry. Has_Something returns
''' that row's trial-days value or a status string instead.
''' </summary>
Public Class License_Checker

    Protected Function XML_BLOB_LoadFrom(ByVal Data As String) As String

        ' Nothing or an empty string yields "" without attempting to decode.
        If IsNothing(Data) Or Data = "" Then Return ""

        ' Input that is not valid base64 throws a FormatException. Has_License catches it, while
        ' Has_Something lets it propagate to its caller.
        Dim buffer() As Byte = System.Convert.FromBase64String(Data)
        Dim result As String
        Dim ms As New System.IO.MemoryStream(buffer)
        Dim m_Reader As New System.IO.StreamReader(ms)


        ' A serializer for String expects a single serialized string element, so the decoded bytes
        ' must contain exactly that.
        Dim m_Serializer As New System.Xml.Serialization.XmlSerializer(GetType(String))

        result = CType(m_Serializer.Deserialize(m_Reader), String)

        m_Reader.Close()

        m_Reader = Nothing
        m_Serializer = Nothing

        Return result
    End Function

    ''' <summary>
    ''' Has_License returns True only when the first row matching GUID has a decoded license other
    ''' than "NONE" and other than the refusal text. Exceptions are reported in a message box and
    ''' produce False.
    ''' </summary>
    Public Function Has_License(ByVal User_Name As String, ByVal Pass_Word As String, ByVal Seed As String, ByVal GUID As String) As Boolean

        Try
            If User_Name = "" Or Pass_Word = "" Then

                Return False
            End If

            Dim dls As New BELVOVIO.DSL.DLS
            Dim ds As DataSet
            ds = dls.Get_License(User_Name, Pass_Word, Seed)
            If IsNothing(ds) = True Then Return False
            ' The service reports "no rows" by naming the DataSet "NO_MATCHES" rather than by
            ' returning an empty table.
            If ds.DataSetName = "NO_MATCHES" Then Return False

            ' Only the first row whose GUID matches decides the outcome, and later rows are never
            ' examined. If no row matches, the function reaches its end without a Return and
            ' yields False.
            For Each row As DataRow In ds.Tables(0).Rows

                If XML_BLOB_LoadFrom(row.Item("First_Of_GUID")) = GUID Then

                    Dim lic As String = XML_BLOB_LoadFrom(row.Item("License"))
                    If lic = "Stop Stealing!" Then
                        MsgBox("Stop Stealing!")
                        Return False

                    End If

                    If lic <> "NONE" Then
                        Dim Key As Microsoft.Win32.RegistryKey
                        ' CreateSubKey under HKEY_LOCAL_MACHINE can fail without sufficient
                        ' rights; in that case the existing key is opened instead.
                        Try
                            Key = Microsoft.Win32.Registry.LocalMachine.CreateSubKey("SOFTWARE\TalleZa Software\" & GUID)
                        Catch ex As Exception
                            Key = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("SOFTWARE\TalleZa Software\" & GUID)
                        End Try
                        ' The raw encoded License value is stored, not the decoded lic string.
                        Key.SetValue("lic", row.Item("License"))
                        Key.Close()
                    End If
                    Return IIf(lic <> "NONE", True, False)

                End If

            Next


        Catch ex As Exception
            MsgBox(ex.Message)

        End Try

    End Function

    ''' <summary>
    ''' Has_Something returns "USER_NAME_NOT_FOUND" for empty credentials, "NONE" when nothing
    ''' matches, and otherwise the matching row's Trial_Days_Remaining value. It has no Try block,
    ''' so service and decode errors reach the caller.
    ''' </summary>
    Public Function Has_Something(ByVal User_Name As String, ByVal Pass_Word As String, ByVal Seed As String, ByVal GUID As String) As String
        If User_Name = "" Or Pass_Word = "" Then

            Return "USER_NAME_NOT_FOUND"
        End If

        Dim dls As New BELVOVIO.DSL.DLS
        Dim ds As DataSet
        ds = dls.Get_License(User_Name, Pass_Word, Seed)
        If IsNothing(ds) = True Then Return False
        If ds.DataSetName = "NO_MATCHES" Then Return "NONE"

        For Each row As DataRow In ds.Tables(0).Rows

            If XML_BLOB_LoadFrom(row.Item("First_Of_GUID")) = GUID Then
                ' The column value is converted to a string on return.
                Return row.Item("Trial_Days_Remaining")

            End If

        Next

        Return "NONE"

    End Function

End Class
