Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace FileUpload
    
    Partial Public Class UploadXmlFile
        
        ''' <summary>
        ''' Holds the callback handed to InvokeAsync for GetTinInfo. It stays Nothing until the
        ''' first asynchronous call creates it, and from then on it points at
        ''' OnGetTinInfoOperationCompleted for the life of this instance.
        ''' </summary>
        Private GetTinInfoOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' This is the callback for UploadEReturnFile, created the same way. It is set and read
        ''' only in UploadEReturnFileAsync.
        ''' </summary>
        Private UploadEReturnFileOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' This is the callback for UploadRemXmlFile, created the same way. It is set and read only
        ''' in UploadRemXmlFileAsync.
        ''' </summary>
        Private UploadRemXmlFileOperationCompleted As System.Threading.SendOrPostCallback
        
        '''<remarks/>
        Public Event GetTinInfoCompleted As GetTinInfoCompletedEventHandler
        
        '''<remarks/>
        Public Event UploadEReturnFileCompleted As UploadEReturnFileCompletedEventHandler
        
        '''<remarks/>
        Public Event UploadRemXmlFileCompleted As UploadRemXmlFileCompletedEventHandler
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetTinInfo", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetTinInfo(ByVal tinno As String) As String
            ' This blocks until the reply arrives. The arguments are matched to the operation's
            ' parameters by position, so the array order must follow the method signature. Item 0
            ' holds the return value.
            Dim results() As Object = Me.Invoke("GetTinInfo", New Object() {tinno})
            ' CType turns the first reply item into a String. An item 0 of Nothing gives back
            ' Nothing, not an exception, so callers should be ready for a null reply.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetTinInfoAsync(ByVal tinno As String)
            ' This overload forwards with Nothing as userState, so the completion event reports a
            ' UserState of Nothing for this call.
            Me.GetTinInfoAsync(tinno, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetTinInfoAsync(ByVal tinno As String, ByVal userState As Object)
            ' The callback delegate is created on first use and reused by every later call.
            If (Me.GetTinInfoOperationCompleted Is Nothing) Then
                Me.GetTinInfoOperationCompleted = AddressOf Me.OnGetTinInfoOperationCompleted
            End If
            ' A non-null userState must be unique among pending calls on this instance, and it is
            ' the key CancelAsync uses to find the call.
            Me.InvokeAsync("GetTinInfo", New Object() {tinno}, Me.GetTinInfoOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when a GetTinInfo call started by InvokeAsync finishes. InvokeAsync posts it
        ''' through the synchronization context captured when the call began, so in a Windows Forms
        ''' app it runs on the thread that started the call, and handlers can update controls
        ''' directly.
        ''' </summary>
        Private Sub OnGetTinInfoOperationCompleted(ByVal arg As Object)
            ' If no handler is subscribed, the result and any error of the finished call are
            ' discarded without notice.
            If (Not (Me.GetTinInfoCompletedEvent) Is Nothing) Then
                ' InvokeAsync always passes InvokeCompletedEventArgs to its callback, so this cast
                ' holds.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed args keep the raw results array beside Error, Cancelled and UserState.
                ' This lets their Result property raise the stored error before it ever reads item
                ' 0.
                RaiseEvent GetTinInfoCompleted(Me, New GetTinInfoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/UploadEReturnFile", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UploadEReturnFile(ByVal fileContents As System.Xml.XmlNode, ByVal Key As String, ByVal dealPassword As String, ByVal ToolID As String, ByVal PAN As String) As String
            ' The order here must match the parameter list of UploadEReturnFile, or values reach
            ' the wrong SOAP elements.
            Dim results() As Object = Me.Invoke("UploadEReturnFile", New Object() {fileContents, Key, dealPassword, ToolID, PAN})
            ' Item 0 is the server's string reply to the upload. It is converted the same way as
            ' in GetTinInfo.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub UploadEReturnFileAsync(ByVal fileContents As System.Xml.XmlNode, ByVal Key As String, ByVal dealPassword As String, ByVal ToolID As String, ByVal PAN As String)
            ' This overload forwards with Nothing as userState, the same as GetTinInfoAsync.
            Me.UploadEReturnFileAsync(fileContents, Key, dealPassword, ToolID, PAN, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub UploadEReturnFileAsync(ByVal fileContents As System.Xml.XmlNode, ByVal Key As String, ByVal dealPassword As String, ByVal ToolID As String, ByVal PAN As String, ByVal userState As Object)
            ' The callback delegate is built on the first asynchronous upload only, and later
            ' calls reuse it.
            If (Me.UploadEReturnFileOperationCompleted Is Nothing) Then
                Me.UploadEReturnFileOperationCompleted = AddressOf Me.OnUploadEReturnFileOperationCompleted
            End If
            ' The five values go in the same order as in the blocking UploadEReturnFile.
            ' Completion is routed to OnUploadEReturnFileOperationCompleted through the callback
            ' field.
            Me.InvokeAsync("UploadEReturnFile", New Object() {fileContents, Key, dealPassword, ToolID, PAN}, Me.UploadEReturnFileOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' This mirrors OnGetTinInfoOperationCompleted for the upload. It turns the general
        ''' completion arguments into the typed args that UploadEReturnFileCompleted subscribers
        ''' receive.
        ''' </summary>
        Private Sub OnUploadEReturnFileOperationCompleted(ByVal arg As Object)
            ' With no subscriber, the upload's result and any error are dropped without notice.
            If (Not (Me.UploadEReturnFileCompletedEvent) Is Nothing) Then
                ' InvokeAsync hands its callback InvokeCompletedEventArgs, so this cast holds for
                ' every completion routed here.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The results, error, cancelled flag and user state are passed on unchanged to the
                ' upload's own args type.
                RaiseEvent UploadEReturnFileCompleted(Me, New UploadEReturnFileCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/UploadRemXmlFile", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UploadRemXmlFile(ByVal fileContents As System.Xml.XmlNode, ByVal Receipt As String, ByVal FieldStore As String, ByVal FieldStore1 As String, ByVal FieldStore2 As String, ByVal ToolID As String, ByVal PWD As String, ByVal key As String, ByVal Isvalidated As Boolean) As String
            ' Nine values are sent in signature order, with Isvalidated last.
            Dim results() As Object = Me.Invoke("UploadRemXmlFile", New Object() {fileContents, Receipt, FieldStore, FieldStore1, FieldStore2, ToolID, PWD, key, Isvalidated})
            ' Item 0 is the server's string reply. It is converted with CType as in the other
            ' blocking calls.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub UploadRemXmlFileAsync(ByVal fileContents As System.Xml.XmlNode, ByVal Receipt As String, ByVal FieldStore As String, ByVal FieldStore1 As String, ByVal FieldStore2 As String, ByVal ToolID As String, ByVal PWD As String, ByVal key As String, ByVal Isvalidated As Boolean)
            ' This overload forwards with Nothing as userState, so the completion reports no user
            ' state.
            Me.UploadRemXmlFileAsync(fileContents, Receipt, FieldStore, FieldStore1, FieldStore2, ToolID, PWD, key, Isvalidated, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub UploadRemXmlFileAsync(ByVal fileContents As System.Xml.XmlNode, ByVal Receipt As String, ByVal FieldStore As String, ByVal FieldStore1 As String, ByVal FieldStore2 As String, ByVal ToolID As String, ByVal PWD As String, ByVal key As String, ByVal Isvalidated As Boolean, ByVal userState As Object)
            ' The callback is created on the first asynchronous call and kept in
            ' UploadRemXmlFileOperationCompleted for later calls.
            If (Me.UploadRemXmlFileOperationCompleted Is Nothing) Then
                Me.UploadRemXmlFileOperationCompleted = AddressOf Me.OnUploadRemXmlFileOperationCompleted
            End If
            ' The Boolean Isvalidated is boxed into the Object array beside the strings. The nine
            ' values must stay in the same order as the blocking UploadRemXmlFile so that each
            ' reaches its own SOAP element.
            Me.InvokeAsync("UploadRemXmlFile", New Object() {fileContents, Receipt, FieldStore, FieldStore1, FieldStore2, ToolID, PWD, key, Isvalidated}, Me.UploadRemXmlFileOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' This is the completion callback for UploadRemXmlFile, built the same way as the other
        ''' two.
        ''' </summary>
        Private Sub OnUploadRemXmlFileOperationCompleted(ByVal arg As Object)
            ' If nothing is subscribed to UploadRemXmlFileCompleted, the outcome of the call is
            ' discarded.
            If (Not (Me.UploadRemXmlFileCompletedEvent) Is Nothing) Then
                ' The cast holds because InvokeAsync always supplies InvokeCompletedEventArgs to
                ' the callback it was given.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The four completion values are forwarded to the typed args. Any failure travels
                ' in Error and is not thrown here.
                RaiseEvent UploadRemXmlFileCompleted(Me, New UploadRemXmlFileCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetTinInfoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' This is the reply array from the finished GetTinInfo call. It is read only through
        ''' Result, after the base class has checked for an error or a cancellation.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' The constructor is Friend, so only code in this assembly, such as
        ''' OnGetTinInfoOperationCompleted, creates these args.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' The base class keeps the exception, the cancelled flag and the user state.
            ' RaiseExceptionIfNecessary in Result later reads them to decide whether to throw.
            MyBase.New(exception, cancelled, userState)
            ' The array is kept as received, and only its first item is ever read.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' This throws if the call failed or was cancelled, so handlers should check Error
                ' and Cancelled before reading Result.
                Me.RaiseExceptionIfNecessary
                ' A successful reply always carries the return value in item 0.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053")>  _
    Public Delegate Sub GetTinInfoCompletedEventHandler(ByVal sender As Object, ByVal e As GetTinInfoCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053")>  _
    Public Delegate Sub UploadEReturnFileCompletedEventHandler(ByVal sender As Object, ByVal e As UploadEReturnFileCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053")>  _
    Public Delegate Sub UploadRemXmlFileCompletedEventHandler(ByVal sender As Object, ByVal e As UploadRemXmlFileCompletedEventArgs)
    
End Namespace
