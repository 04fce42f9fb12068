' A stand-in for the document management service, not that service: it answers the client's
' SOAP calls over HttpListener, reading and writing each message with the SOAP metadata of the
' client's own method, and hands each call to Store.
Imports System.IO
Imports System.Net
Imports System.Xml
Imports System.Xml.Serialization

Public Class Server
    Private Const Ns As String = "urn:DocMan.service.livelink.opentext.com"
    Private Const AuthNs As String = "urn:api.ecm.opentext.com"
    Private Const SoapNs As String = "http://schemas.xmlsoap.org/soap/envelope/"

    Private listener As HttpListener

    Private Shared ReadOnly cache As New System.Collections.Concurrent.ConcurrentDictionary(Of String, XmlSerializer())

    Public ReadOnly Property Store As New Store()

    Public Sub Start(ByVal prefix As String)
        Me.listener = New HttpListener()
        Me.listener.Prefixes.Add(prefix)
        Me.listener.Start()
        Dim loopThread As New System.Threading.Thread(AddressOf Me.Listen) With {.IsBackground = True}
        loopThread.Start()
    End Sub

    Public Sub [Stop]()
        Me.listener.Close()
    End Sub

    Private Sub Listen()
        While Me.listener.IsListening
            Try
                Dim context As HttpListenerContext = Me.listener.GetContext()
                System.Threading.ThreadPool.QueueUserWorkItem(Sub(state) Me.Answer(context))
            Catch ex As Exception When TypeOf ex Is HttpListenerException OrElse TypeOf ex Is ObjectDisposedException OrElse TypeOf ex Is InvalidOperationException
                Return
            End Try
        End While
    End Sub

    Private Sub Answer(ByVal context As HttpListenerContext)
        Dim name As String = context.Request.Headers("SOAPAction").Trim(""""c)
        name = name.Substring(name.LastIndexOf("/"c) + 1)
        Dim request As New XmlDocument()
        Try
            request.Load(context.Request.InputStream)
        Catch ex As Exception When TypeOf ex Is IOException OrElse TypeOf ex Is XmlException OrElse TypeOf ex Is HttpListenerException
            ' The caller went away before its request arrived, as a cancelled call does.
            context.Response.Abort()
            Return
        End Try
        Dim token As XmlNode = request.SelectSingleNode("//*[local-name()='OTAuthentication' and namespace-uri()='" & AuthNs & "']/*[local-name()='AuthenticationToken']")
        Dim body As XmlElement = CType(request.GetElementsByTagName("Body", SoapNs)(0), XmlElement)
        Dim output As New MemoryStream()
        Using writer As XmlWriter = XmlWriter.Create(output, New XmlWriterSettings With {.Encoding = New System.Text.UTF8Encoding(False)})
            writer.WriteStartElement("soap", "Envelope", SoapNs)
            Try
                ' Any non-empty token passes here and is echoed back unchanged in the response
                ' header, whereas the real service accepts only a token that its own
                ' authentication issued.
                If token Is Nothing OrElse token.InnerText = "" Then Throw New UnauthorizedAccessException("The OTAuthentication header with an AuthenticationToken is required.")
                Dim method As Reflection.MethodInfo = GetType(DocumentManagement).GetMethod(name)
                Dim serializers() As XmlSerializer = cache.GetOrAdd(name, Function(key) Server.Serializers(method))
                ' Read from text: Mono's XmlNodeReader misreads an xsi:type after a first one.
                Dim args() As Object = CType(serializers(0).Deserialize(XmlReader.Create(New StringReader(body.SelectSingleNode("*").OuterXml))), Object())
                Dim result As Object = Me.Store.Perform(name, args)
                writer.WriteStartElement("soap", "Header", SoapNs)
                writer.WriteStartElement("OTAuthentication", AuthNs)
                writer.WriteElementString("AuthenticationToken", AuthNs, token.InnerText)
                writer.WriteEndElement()
                writer.WriteEndElement()
                writer.WriteStartElement("soap", "Body", SoapNs)
                serializers(1).Serialize(writer, If(method.ReturnType Is GetType(Void), New Object() {}, New Object() {result}))
            Catch ex As Exception
                context.Response.StatusCode = 500
                writer.WriteStartElement("soap", "Body", SoapNs)
                writer.WriteStartElement("soap", "Fault", SoapNs)
                writer.WriteElementString("faultcode", "soap:Server")
                writer.WriteElementString("faultstring", If(ex.InnerException, ex).Message)
                writer.WriteElementString("detail", "")
                writer.WriteEndElement()
            End Try
            writer.WriteEndElement()
            writer.WriteEndElement()
        End Using
        context.Response.ContentType = "text/xml; charset=utf-8"
        Try
            context.Response.OutputStream.Write(output.ToArray(), 0, CInt(output.Length))
            context.Response.Close()
        Catch ex As Exception When TypeOf ex Is IOException OrElse TypeOf ex Is HttpListenerException
            ' The caller went away, as a cancelled call does.
        End Try
    End Sub

    ''' <summary>
    ''' The request and response serializers of the client's method of that name.
    ''' </summary>
    Private Shared Function Serializers(ByVal method As Reflection.MethodInfo) As XmlSerializer()
        Dim name As String = method.Name
        Dim members As New List(Of XmlReflectionMember)
        For Each parameter As Reflection.ParameterInfo In method.GetParameters()
            members.Add(New XmlReflectionMember With {.MemberName = parameter.Name, .MemberType = parameter.ParameterType, .XmlAttributes = New XmlAttributes(parameter)})
        Next
        Dim results As New List(Of XmlReflectionMember)
        If method.ReturnType IsNot GetType(Void) Then
            results.Add(New XmlReflectionMember With {.MemberName = name & "Result", .MemberType = method.ReturnType, .XmlAttributes = New XmlAttributes(method.ReturnTypeCustomAttributes)})
        End If
        Dim importer As New XmlReflectionImporter(Ns)
        Dim mappings() As XmlMapping = {
            importer.ImportMembersMapping(name, Ns, members.ToArray(), True),
            importer.ImportMembersMapping(name & "Response", Ns, results.ToArray(), True)}
        ' One FromMappings call per mapping: Mono keys the mappings of one call by their members'
        ' types, so a request and a response of the same single type (CreateNode) would clash.
        Return mappings.Select(Function(mapping) XmlSerializer.FromMappings(New XmlMapping() {mapping})(0)).ToArray()
    End Function
End Class
