' Stand-in for the tax department's e-return web service (UploadXmlFile.asmx), which ReturnForm24
' reaches through FileUpload.UploadXmlFile and which cannot be had here. It listens on the fixed
' local port of src/app.config and answers SOAP 1.1, document/literal, wrapped, in the namespace
' http://tempuri.org/, as UploadXmlFile's attributes describe: the request's body holds the
' operation's element with one child per parameter, the answer <OpResponse><OpResult>. The
' operations themselves are in EReturnService.vb. Any other request, such as the program's
' connection check (a GET of www.google.com sent here through http_proxy), gets 200.
Imports System.Net
Imports System.Reflection
Imports System.Text
Imports System.Xml.Schema

Module EReturnServer

    Private Const Address As String = "http://*:8724/"
    Private Const SoapNs As String = "http://schemas.xmlsoap.org/soap/envelope/"
    Private Const ServiceNs As String = "http://tempuri.org/"

    Public Sub Main()
        Dim Service As New EReturnService(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "EReturnData.xml"))
        Dim Listener As New HttpListener
        Listener.Prefixes.Add(Address)
        Listener.Start()
        Console.WriteLine("EReturnServer: listening on " & Address)
        ' One request at a time, so the service's state needs no locks.
        Do
            Try
                Answer(Listener.GetContext(), Service)
            Catch ex As Exception
                Console.Error.WriteLine("EReturnServer: " & ex.Message)
            End Try
        Loop
    End Sub

    Private Sub Answer(ByVal Context As HttpListenerContext, ByVal Service As EReturnService)
        Dim Request As HttpListenerRequest = Context.Request
        Dim Reply As Byte()
        Context.Response.StatusCode = 200
        If Request.HttpMethod = "POST" AndAlso Request.Headers("SOAPAction") IsNot Nothing Then
            Dim Envelope As New XmlDocument
            Envelope.Load(Request.InputStream)
            Try
                Reply = Respond(Envelope, Service)
            Catch ex As Exception
                If TypeOf ex Is TargetInvocationException Then ex = ex.InnerException
                Console.Error.WriteLine("EReturnServer: fault: " & ex.Message)
                Context.Response.StatusCode = 500
                Reply = Write(Nothing, ex.Message, True)
            End Try
            Context.Response.ContentType = "text/xml; charset=utf-8"
        Else
            Reply = Encoding.UTF8.GetBytes("EReturnServer: " & Request.HttpMethod & " " & Request.RawUrl & " answered on this machine." & vbLf)
            Context.Response.ContentType = "text/plain; charset=utf-8"
        End If
        Context.Response.ContentLength64 = Reply.Length
        Context.Response.OutputStream.Write(Reply, 0, Reply.Length)
        Context.Response.Close()
    End Sub

    ''' <summary>
    ''' Finds the operation named by the body's element, reads each parameter from the child element
    ''' of the same name, runs it and writes its answer.
    ''' </summary>
    Private Function Respond(ByVal Envelope As XmlDocument, ByVal Service As EReturnService) As Byte()
        Dim Body As XmlElement = Envelope.DocumentElement("Body", SoapNs)
        Dim Operation As XmlElement = Body.ChildNodes.OfType(Of XmlElement)().First()
        Dim Method As MethodInfo = GetType(EReturnService).GetMethod(Operation.LocalName, BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.DeclaredOnly)
        If Method Is Nothing OrElse Operation.NamespaceURI <> ServiceNs Then
            Throw New InvalidOperationException("Server did not recognize the operation " & Operation.LocalName & ".")
        End If
        Console.WriteLine("EReturnServer: " & Operation.LocalName)
        Dim Args As Object() = Method.GetParameters().Select(Function(p) Argument(Operation(p.Name, ServiceNs), p.ParameterType)).ToArray()
        Return Write(Operation.LocalName, Method.Invoke(Service, Args), False)
    End Function

    ''' <summary>A parameter as XmlSerializer writes it: text, xsd:boolean, a string array, or an XML node.</summary>
    Private Function Argument(ByVal Element As XmlElement, ByVal Type As Type) As Object
        If Element Is Nothing OrElse Element.GetAttribute("nil", XmlSchema.InstanceNamespace) = "true" Then
            Return If(Type Is GetType(Boolean), CObj(False), Nothing)
        ElseIf Type Is GetType(Boolean) Then
            Return XmlConvert.ToBoolean(Element.InnerText.Trim())
        ElseIf Type Is GetType(XmlElement) Then
            Return Element.ChildNodes.OfType(Of XmlElement)().FirstOrDefault()
        ElseIf Type Is GetType(String()) Then
            Return Element.ChildNodes.OfType(Of XmlElement)().Select(Function(s) If(s.GetAttribute("nil", XmlSchema.InstanceNamespace) = "true", Nothing, s.InnerText)).ToArray()
        End If
        Return Element.InnerText
    End Function

    ''' <summary>
    ''' The answer envelope: &lt;OpResponse&gt;&lt;OpResult&gt; holding text, an xsd:boolean, or a
    ''' DataSet as the framework's client reads one (its schema, then its diffgram); or a SOAP fault.
    ''' </summary>
    Private Function Write(ByVal Operation As String, ByVal Result As Object, ByVal IsFault As Boolean) As Byte()
        Dim Stream As New MemoryStream
        Using W As XmlWriter = XmlWriter.Create(Stream, New XmlWriterSettings With {.Encoding = New UTF8Encoding(False)})
            W.WriteStartElement("soap", "Envelope", SoapNs)
            W.WriteAttributeString("xmlns", "xsi", Nothing, XmlSchema.InstanceNamespace)
            W.WriteAttributeString("xmlns", "xsd", Nothing, XmlSchema.Namespace)
            W.WriteStartElement("soap", "Body", SoapNs)
            If IsFault Then
                W.WriteStartElement("soap", "Fault", SoapNs)
                W.WriteElementString("faultcode", "soap:Server")
                W.WriteElementString("faultstring", CStr(Result))
                W.WriteEndElement()
            Else
                W.WriteStartElement(Operation & "Response", ServiceNs)
                W.WriteStartElement(Operation & "Result", ServiceNs)
                If TypeOf Result Is DataSet Then
                    DirectCast(Result, DataSet).WriteXmlSchema(W)
                    DirectCast(Result, DataSet).WriteXml(W, XmlWriteMode.DiffGram)
                ElseIf TypeOf Result Is Boolean Then
                    W.WriteString(XmlConvert.ToString(CBool(Result)))
                Else
                    W.WriteString(CStr(Result))
                End If
                W.WriteEndElement()
                W.WriteEndElement()
            End If
            W.WriteEndElement()
            W.WriteEndElement()
        End Using
        Return Stream.ToArray()
    End Function

End Module
