Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace DSL
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="DLSSoap", [Namespace]:="http://tempuri.org/TalleZa5/DLS")>  _
    Public Class DLS
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' The endpoint comes from the application setting keyed "BELVOVIO.DSL.DLS" when that key
        ''' exists; otherwise the hard-coded default address is used. Setting Url later on an
        ''' instance overrides both.
        ''' </summary>
        Public Sub New()
            MyBase.New
            Dim urlSetting As String = System.Configuration.ConfigurationManager.AppSettings("BELVOVIO.DSL.DLS")
            If (Not (urlSetting) Is Nothing) Then
                Me.Url = urlSetting
            Else
                Me.Url = "http://www.talleza.us/_Services/DLS.asmx"
            End If
        End Sub
        
        ''' <summary>
        ''' Document/literal wrapped style sends the arguments as child elements of a wrapper named
        ''' after the operation, in the order of the object array. The array order must therefore
        ''' match the service's parameter order.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/TalleZa5/DLS/Days_Remaining", RequestNamespace:="http://tempuri.org/TalleZa5/DLS", ResponseNamespace:="http://tempuri.org/TalleZa5/DLS", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Days_Remaining(ByVal User_Name As String, ByVal Pass_Word As String, ByVal Seed As String, ByVal GUID As String) As String
            ' Invoke returns the response's out values as an array, and element 0 holds the
            ' operation's return value. A missing response element would come back as Nothing
            ' here.
            Dim results() As Object = Me.Invoke("Days_Remaining", New Object() {User_Name, Pass_Word, Seed, GUID})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' BeginDays_Remaining starts the same request without blocking. The returned IAsyncResult
        ''' must later be passed to EndDays_Remaining to obtain the string.
        ''' </summary>
        Public Function BeginDays_Remaining(ByVal User_Name As String, ByVal Pass_Word As String, ByVal Seed As String, ByVal GUID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("Days_Remaining", New Object() {User_Name, Pass_Word, Seed, GUID}, callback, asyncState)
        End Function
        
        Public Function EndDays_Remaining(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke blocks until the call completes. Any SOAP or transport exception raised by
            ' the request surfaces here rather than in the Begin call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Unlike the other operations, Get_Download takes GUID as its first argument. Swapping the
        ''' order in the object array below would send values under the wrong element names.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/TalleZa5/DLS/Get_Download", RequestNamespace:="http://tempuri.org/TalleZa5/DLS", ResponseNamespace:="http://tempuri.org/TalleZa5/DLS", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Get_Download(ByVal GUID As String, ByVal User_Name As String, ByVal Pass_Word As String, ByVal Seed As String) As <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> Byte()
            Dim results() As Object = Me.Invoke("Get_Download", New Object() {GUID, User_Name, Pass_Word, Seed})
            ' The base64Binary element in the response is decoded by the serializer, so the caller
            ' receives raw bytes.
            Return CType(results(0),Byte())
        End Function
        
        Public Function BeginGet_Download(ByVal GUID As String, ByVal User_Name As String, ByVal Pass_Word As String, ByVal Seed As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The argument order here must stay identical to the synchronous Get_Download call.
            Return Me.BeginInvoke("Get_Download", New Object() {GUID, User_Name, Pass_Word, Seed}, callback, asyncState)
        End Function
        
        Public Function EndGet_Download(ByVal asyncResult As System.IAsyncResult) As Byte()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Byte())
        End Function
        
        ''' <summary>
        ''' Get_License takes only the credentials and Seed, with no GUID. Filtering by product is
        ''' left to the caller, which scans the returned rows.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/TalleZa5/DLS/Get_License", RequestNamespace:="http://tempuri.org/TalleZa5/DLS", ResponseNamespace:="http://tempuri.org/TalleZa5/DLS", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Get_License(ByVal User_Name As String, ByVal Pass_Word As String, ByVal Seed As String) As System.Data.DataSet
            Dim results() As Object = Me.Invoke("Get_License", New Object() {User_Name, Pass_Word, Seed})
            ' The DataSet is rebuilt from the schema and data carried in the SOAP response.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Function BeginGet_License(ByVal User_Name As String, ByVal Pass_Word As String, ByVal Seed As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The asynchronous pair follows the same Begin/End contract as the other operations.
            Return Me.BeginInvoke("Get_License", New Object() {User_Name, Pass_Word, Seed}, callback, asyncState)
        End Function
        
        Public Function EndGet_License(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
    End Class
    
End Namespace
