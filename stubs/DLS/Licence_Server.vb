' Stand-in for the licence server that BELVOVIO.DSL.DLS calls. It answers Get_License, the one
' method License_Checker calls, and it refuses everyone: the answer is always an empty DataSet
' named NO_MATCHES, written with its schema and diffgram as a SOAP response. It listens on
' localhost only, at the address given as its argument or else at http://localhost:5180/.
Imports System.Net
Imports System.Xml

Module Licence_Server
    Private Const Service_Namespace As String = "http://tempuri.org/TalleZa5/DLS"
    Private Const Soap_Namespace As String = "http://schemas.xmlsoap.org/soap/envelope/"

    Sub Main(ByVal args() As String)
        Dim Listener As New HttpListener
        If args.Length > 0 Then
            Listener.Prefixes.Add(args(0))
        Else
            Listener.Prefixes.Add("http://localhost:5180/")
        End If
        Listener.Start()
        Do
            Dim Context As HttpListenerContext = Listener.GetContext()
            Dim Action As String = Context.Request.Headers("SOAPAction")
            If Action IsNot Nothing AndAlso Action.Trim(""""c) = Service_Namespace & "/Get_License" Then
                Refuse(Context.Response)
            Else
                Context.Response.StatusCode = 404
            End If
            Context.Response.Close()
        Loop
    End Sub

    Private Sub Refuse(ByVal Response As HttpListenerResponse)
        Dim Answer As New DataSet("NO_MATCHES")
        Dim Settings As New XmlWriterSettings
        Settings.Encoding = New Text.UTF8Encoding(False)
        Response.ContentType = "text/xml; charset=utf-8"
        Using Writer As XmlWriter = XmlWriter.Create(Response.OutputStream, Settings)
            Writer.WriteStartElement("soap", "Envelope", Soap_Namespace)
            Writer.WriteStartElement("soap", "Body", Soap_Namespace)
            Writer.WriteStartElement("Get_LicenseResponse", Service_Namespace)
            Writer.WriteStartElement("Get_LicenseResult", Service_Namespace)
            Answer.WriteXmlSchema(Writer)
            Answer.WriteXml(Writer, XmlWriteMode.DiffGram)
            Writer.WriteEndDocument()
        End Using
    End Sub
End Module
