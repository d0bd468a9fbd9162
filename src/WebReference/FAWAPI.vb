Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace WebReference

    ''' <summary>
    ''' Proxy of the RenvaTia web service (SOAP 1.1, document/literal, wrapped). Url comes from
    ''' My.Settings.BribeLio_WebReference_FAWAPI, so the host's config file can point it elsewhere.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="FAWAPISoap", [Namespace]:="http://api.renvatia.com/")>  _
    Partial Public Class FAWAPI
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

        ''' <summary>
        ''' Each instance reads the settings value once, here. Changing the setting later does not
        ''' move an existing instance, while assigning Url directly redirects just that one
        ''' instance.
        ''' </summary>
        Public Sub New()
            MyBase.New
            Me.Url = Global.BribeLio.My.MySettings.Default.BribeLio_WebReference_FAWAPI
        End Sub

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://api.renvatia.com/AccountLogin", RequestNamespace:="http://api.renvatia.com/", ResponseNamespace:="http://api.renvatia.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AccountLogin(ByVal WDSKey As String, ByVal OrgID As Integer, ByVal UserName As String, ByVal Password As String, ByRef VError As String, ByVal ClientEncryptParam As String) As LoginResult
            ' Invoke blocks this thread until the reply arrives or Timeout elapses. It finds this
            ' method's SOAP attribute by the name string, so the string and the method name must
            ' change together, and the array must follow the parameter order.
            Dim results() As Object = Me.Invoke("AccountLogin", New Object() {WDSKey, OrgID, UserName, Password, VError, ClientEncryptParam})
            ' The return value is always slot 0 and ByRef parameters follow in declaration order,
            ' so VError's reply value is slot 1. Whatever VError held on entry is also sent in the
            ' request.
            VError = CType(results(1),String)
            ' For a reply array {r, s}, VError becomes s and r is returned. VError is set before
            ' the return, so it is filled even when r is Nothing.
            Return CType(results(0),LoginResult)
        End Function

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://api.renvatia.com/ClientGetAddInVersion", RequestNamespace:="http://api.renvatia.com/", ResponseNamespace:="http://api.renvatia.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ClientGetAddInVersion(ByVal Token As String, ByVal AddInType As String) As ClientGetAddInVersionResult
            Dim results() As Object = Me.Invoke("ClientGetAddInVersion", New Object() {Token, AddInType})
            ' With no ByRef parameters, slot 0 is the whole reply. A SOAP fault from the server
            ' surfaces as SoapException from Invoke, before this cast runs.
            Return CType(results(0),ClientGetAddInVersionResult)
        End Function

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://api.renvatia.com/ClientGetUploadPath", RequestNamespace:="http://api.renvatia.com/", ResponseNamespace:="http://api.renvatia.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ClientGetUploadPath(ByVal Token As String) As ClientGetUploadPathResult
            ' Token is sent as given with no check here, so an empty or Nothing token still costs
            ' a network round trip.
            Dim results() As Object = Me.Invoke("ClientGetUploadPath", New Object() {Token})
            Return CType(results(0),ClientGetUploadPathResult)
        End Function

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://api.renvatia.com/AppendChunkGZip", RequestNamespace:="http://api.renvatia.com/", ResponseNamespace:="http://api.renvatia.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AppendChunkGZip(ByVal Token As String, ByVal Path As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal Buffer() As Byte) As AppendChunkResult
            ' The XmlElement attribute sends Buffer as base64 text, about four characters per
            ' three bytes, so a 3000-byte chunk goes out as 4000 characters. This method sends the
            ' bytes as given and compresses nothing itself.
            Dim results() As Object = Me.Invoke("AppendChunkGZip", New Object() {Token, Path, Buffer})
            Return CType(results(0),AppendChunkResult)
        End Function

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://api.renvatia.com/SendItemsELink", RequestNamespace:="http://api.renvatia.com/", ResponseNamespace:="http://api.renvatia.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SendItemsELink(ByVal Token As String, ByVal Items() As ItemDetails, ByVal Password As String) As SendElinkResult
            ' Items and Password go out in one request, so the whole Items array is sent in a
            ' single call however many entries it has.
            Dim results() As Object = Me.Invoke("SendItemsELink", New Object() {Token, Items, Password})
            Return CType(results(0),SendElinkResult)
        End Function
    End Class
End Namespace
