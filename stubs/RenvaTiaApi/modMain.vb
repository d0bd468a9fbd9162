' Stands in for the RenvaTia web service (FAWAPI): starts the HttpListener, reads the SOAP requests,
' writes the SOAP responses, and serves the GET pages (/downloads/NAME and /elink/ID).
Imports System.IO
Imports System.Net
Imports System.Text
Imports System.Text.RegularExpressions
Imports System.Threading
Imports System.Xml
Imports System.Collections.Specialized

Module modMain

    Public Const NS As String = "http://api.renvatia.com/"
    Const SOAP_NS As String = "http://schemas.xmlsoap.org/soap/envelope/"

    Public giPort As Integer = 8731
    Public gsDataDir As String = ""
    Public gsVersion As String = "1.0.0.0"
    Public giTokenSeconds As Integer = 1800
    Public gsExeDir As String = ""
    Public gsBaseURL As String = ""
    Public goLock As New Object

    Sub Main(ByVal args() As String)
        gsExeDir = Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().Location)
        gsDataDir = Path.Combine(gsExeDir, "data")
        Try
            For i As Integer = 0 To args.Length - 2 Step 2
                Select Case args(i).ToLower()
                    Case "--port" : giPort = CInt(args(i + 1))
                    Case "--data" : gsDataDir = Path.GetFullPath(args(i + 1))
                    Case "--version" : gsVersion = args(i + 1)
                    Case "--token-seconds" : giTokenSeconds = CInt(args(i + 1))
                    Case Else : Throw New ArgumentException("Unknown option " & args(i))
                End Select
            Next
            If args.Length Mod 2 <> 0 Then Throw New ArgumentException("Missing value for " & args(args.Length - 1))
        Catch ex As Exception
            Console.Error.WriteLine(ex.Message)
            Console.Error.WriteLine("Usage: mono RenvaTiaApi.exe [--port N] [--data DIR] [--version V] [--token-seconds N]")
            Environment.Exit(2)
        End Try

        gsBaseURL = "http://127.0.0.1:" & giPort & "/"
        Directory.CreateDirectory(gsDataDir)
        LoadUsers(Path.Combine(gsExeDir, "users.txt"))

        Dim oListener As New HttpListener
        oListener.Prefixes.Add(gsBaseURL)
        oListener.Start()
        Console.WriteLine("Listening on " & gsBaseURL)
        Console.Out.Flush()

        Do
            Dim oContext As HttpListenerContext = Nothing
            Try
                oContext = oListener.GetContext()
                ThreadPool.QueueUserWorkItem(AddressOf HandleRequest, oContext)
            Catch ex As Exception
                Console.Error.WriteLine("GetContext: " & ex.Message)
            End Try
        Loop
    End Sub

    Private Sub HandleRequest(ByVal oState As Object)
        Dim oContext As HttpListenerContext = oState
        Try
            Dim sPath As String = oContext.Request.Url.AbsolutePath
            If oContext.Request.HttpMethod = "POST" And sPath.ToLower() = "/fawapi.asmx" Then
                HandleSoap(oContext)
            ElseIf oContext.Request.HttpMethod = "GET" And sPath.StartsWith("/downloads/") Then
                ServeDownload(oContext, Uri.UnescapeDataString(sPath.Substring(11)))
            ElseIf oContext.Request.HttpMethod = "GET" And sPath.StartsWith("/elink/") Then
                ServeELink(oContext, sPath.Substring(7), oContext.Request.QueryString("password"))
            Else
                SendText(oContext, 404, "Not found")
            End If
        Catch ex As Exception
            Console.Error.WriteLine("Request failed: " & ex.ToString())
            Try
                SendText(oContext, 500, "Internal error: " & ex.Message)
            Catch
            End Try
        End Try
    End Sub

    Private Sub HandleSoap(ByVal oContext As HttpListenerContext)
        Dim oDoc As New XmlDocument
        Try
            oDoc.Load(oContext.Request.InputStream)
        Catch ex As Exception
            SendFault(oContext, "soap:Client", "Bad XML: " & ex.Message)
            Exit Sub
        End Try

        ' The operation is the first element inside soap:Body.
        Dim oOp As XmlElement = Nothing
        Dim oBody As XmlElement = FirstChild(oDoc.DocumentElement, "Body")
        If oBody IsNot Nothing Then
            For Each oNode As XmlNode In oBody.ChildNodes
                If TypeOf oNode Is XmlElement Then oOp = oNode : Exit For
            Next
        End If
        If oOp Is Nothing Then
            SendFault(oContext, "soap:Client", "No operation in soap:Body")
            Exit Sub
        End If

        Dim oResult As OrderedDictionary = Nothing
        Dim oOut As New OrderedDictionary
        SyncLock goLock
            Select Case oOp.LocalName
                Case "AccountLogin" : oResult = AccountLogin(oOp, oOut)
                Case "ClientGetAddInVersion" : oResult = ClientGetAddInVersion(oOp)
                Case "ClientGetUploadPath" : oResult = ClientGetUploadPath(oOp)
                Case "AppendChunkGZip" : oResult = AppendChunkGZip(oOp)
                Case "SendItemsELink" : oResult = SendItemsELink(oOp)
            End Select
        End SyncLock
        If oResult Is Nothing Then
            SendFault(oContext, "soap:Client", "Unknown operation " & oOp.LocalName)
            Exit Sub
        End If

        ' <OpResponse><OpResult>fields</OpResult>ByRef params</OpResponse>
        Dim oStream As New MemoryStream
        Dim oWriter As XmlWriter = StartEnvelope(oStream)
        oWriter.WriteStartElement(oOp.LocalName & "Response", NS)
        oWriter.WriteStartElement(oOp.LocalName & "Result", NS)
        WriteFields(oWriter, oResult)
        oWriter.WriteEndElement()
        WriteFields(oWriter, oOut)
        oWriter.WriteEndElement()
        EndEnvelope(oWriter)
        SendBytes(oContext, 200, "text/xml; charset=utf-8", oStream.ToArray())
    End Sub

    Public Function FirstChild(ByVal oParent As XmlNode, ByVal sName As String) As XmlElement
        If oParent Is Nothing Then Return Nothing
        For Each oNode As XmlNode In oParent.ChildNodes
            If TypeOf oNode Is XmlElement AndAlso oNode.LocalName = sName Then Return oNode
        Next
        Return Nothing
    End Function

    ' Text of a parameter, or Nothing when the element is absent (the client leaves out Nothing strings).
    Public Function GetParam(ByVal oOp As XmlElement, ByVal sName As String) As String
        Dim oElem As XmlElement = FirstChild(oOp, sName)
        If oElem Is Nothing Then Return Nothing
        Return oElem.InnerText
    End Function

    Private Sub WriteFields(ByVal oWriter As XmlWriter, ByVal oFields As OrderedDictionary)
        For Each oEntry As DictionaryEntry In oFields
            Dim oValue As Object = oEntry.Value
            If oValue Is Nothing Then Continue For
            If TypeOf oValue Is Boolean Then
                oWriter.WriteElementString(oEntry.Key, NS, IIf(oValue, "true", "false"))
            ElseIf TypeOf oValue Is List(Of String) Then
                ' ELinkURLs: <ELinkURLs><ElinkURL><URL>..</URL></ElinkURL>..</ELinkURLs>
                oWriter.WriteStartElement(oEntry.Key, NS)
                For Each sURL As String In oValue
                    oWriter.WriteStartElement("ElinkURL", NS)
                    oWriter.WriteElementString("URL", NS, sURL)
                    oWriter.WriteEndElement()
                Next
                oWriter.WriteEndElement()
            Else
                oWriter.WriteElementString(oEntry.Key, NS, CStr(oValue))
            End If
        Next
    End Sub

    Private Function StartEnvelope(ByVal oStream As Stream) As XmlWriter
        Dim oSettings As New XmlWriterSettings
        oSettings.Encoding = New UTF8Encoding(False)
        Dim oWriter As XmlWriter = XmlWriter.Create(oStream, oSettings)
        oWriter.WriteStartDocument()
        oWriter.WriteStartElement("soap", "Envelope", SOAP_NS)
        oWriter.WriteAttributeString("xmlns", "xsi", Nothing, "http://www.w3.org/2001/XMLSchema-instance")
        oWriter.WriteAttributeString("xmlns", "xsd", Nothing, "http://www.w3.org/2001/XMLSchema")
        oWriter.WriteStartElement("soap", "Body", SOAP_NS)
        Return oWriter
    End Function

    Private Sub EndEnvelope(ByVal oWriter As XmlWriter)
        oWriter.WriteEndElement()
        oWriter.WriteEndElement()
        oWriter.WriteEndDocument()
        oWriter.Flush()
    End Sub

    Private Sub SendFault(ByVal oContext As HttpListenerContext, ByVal sCode As String, ByVal sText As String)
        Dim oStream As New MemoryStream
        Dim oWriter As XmlWriter = StartEnvelope(oStream)
        oWriter.WriteStartElement("soap", "Fault", SOAP_NS)
        oWriter.WriteElementString("faultcode", sCode)
        oWriter.WriteElementString("faultstring", sText)
        oWriter.WriteEndElement()
        EndEnvelope(oWriter)
        SendBytes(oContext, 500, "text/xml; charset=utf-8", oStream.ToArray())
    End Sub

    Private Sub ServeDownload(ByVal oContext As HttpListenerContext, ByVal sName As String)
        Dim sFile As String = Path.Combine(Path.Combine(gsExeDir, "downloads"), sName)
        If Not SafeName(sName) OrElse Not File.Exists(sFile) Then
            SendText(oContext, 404, "Not found")
            Exit Sub
        End If
        SendBytes(oContext, 200, "application/octet-stream", File.ReadAllBytes(sFile))
    End Sub

    Private Sub ServeELink(ByVal oContext As HttpListenerContext, ByVal sID As String, ByVal sPassword As String)
        Dim aLink() As String = Nothing
        SyncLock goLock
            If Not goLinks.TryGetValue(sID, aLink) Then aLink = Nothing
        End SyncLock
        If aLink Is Nothing OrElse Not File.Exists(aLink(0)) Then
            SendText(oContext, 404, "Not found")
        ElseIf aLink(1) <> "" And sPassword <> aLink(1) Then
            SendText(oContext, 403, "Wrong or missing password")
        Else
            Dim sName As String = Path.GetFileName(aLink(0))
            oContext.Response.AddHeader("Content-Disposition", "attachment; filename=""" & _
                Regex.Replace(sName, "[^\x20-\x7E]|""", "_") & """; filename*=UTF-8''" & Uri.EscapeDataString(sName))
            SendBytes(oContext, 200, "application/octet-stream", File.ReadAllBytes(aLink(0)))
        End If
    End Sub

    Private Sub SendText(ByVal oContext As HttpListenerContext, ByVal iStatus As Integer, ByVal sText As String)
        SendBytes(oContext, iStatus, "text/plain; charset=utf-8", Encoding.UTF8.GetBytes(sText & vbLf))
    End Sub

    Private Sub SendBytes(ByVal oContext As HttpListenerContext, ByVal iStatus As Integer, ByVal sType As String, ByVal aBytes() As Byte)
        oContext.Response.StatusCode = iStatus
        oContext.Response.ContentType = sType
        oContext.Response.ContentLength64 = aBytes.Length
        oContext.Response.OutputStream.Write(aBytes, 0, aBytes.Length)
        oContext.Response.OutputStream.Close()
    End Sub

End Module
