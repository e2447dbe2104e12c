Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace FileUpload
    
    ''' <summary>
    ''' SOAP client for the return-filing web service. Every operation has a blocking method, an
    ''' Async method with and without userState, and a completion event. One instance carries the
    ''' Url and credentials for all its calls. DebuggerStepThrough makes the debugger step over
    ''' these methods instead of into them.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="UploadXmlFileSoap", [Namespace]:="http://tempuri.org/")>  _
    Partial Public Class UploadXmlFile
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' One completion callback field per operation. Each is filled on the first asynchronous
        ''' call of that operation and is Nothing until then.
        ''' </summary>
        Private CheckWrongCheckDigitOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Filled by the userState overload of ZeroReturnReceiptNoAsync with a delegate to
        ''' OnZeroReturnReceiptNoOperationCompleted. The shorter overload reaches it through that
        ''' one.
        ''' </summary>
        Private ZeroReturnReceiptNoOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Holds a delegate to OnRegDigitalSignOperationCompleted. Once created, it is handed to
        ''' InvokeAsync on every later RegDigitalSignAsync call.
        ''' </summary>
        Private RegDigitalSignOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Leads to OnNew_UploadEReturnFileOperationCompleted, which turns a finished upload into a
        ''' New_UploadEReturnFileCompleted event.
        ''' </summary>
        Private New_UploadEReturnFileOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for New_UploadRemXmlFileAsync. It is kept apart from the
        ''' FC_New_UploadRemXmlFile field, so the two uploads raise separate events.
        ''' </summary>
        Private New_UploadRemXmlFileOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Leads to OnUpdateDigitalIDOperationCompleted, which raises its event with plain
        ''' AsyncCompletedEventArgs instead of a typed args class.
        ''' </summary>
        Private UpdateDigitalIDOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Delegate for NEW_GenerateReceiptNoAsync. It is created once per instance and reused
        ''' after that.
        ''' </summary>
        Private NEW_GenerateReceiptNoOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Routes IsExistingReturnAsync completions to OnIsExistingReturnOperationCompleted.
        ''' </summary>
        Private IsExistingReturnOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Routes IsRegisteredAsync completions to OnIsRegisteredOperationCompleted.
        ''' </summary>
        Private IsRegisteredOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Routes IsUpdatedToolAsync completions to OnIsUpdatedToolOperationCompleted.
        ''' </summary>
        Private IsUpdatedToolOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Routes CSC_DealerInfoAsync completions to OnCSC_DealerInfoOperationCompleted, where the
        ''' XML answer is wrapped for the event.
        ''' </summary>
        Private CSC_DealerInfoOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Routes CSC_ReturnFileAsync completions to OnCSC_ReturnFileOperationCompleted.
        ''' </summary>
        Private CSC_ReturnFileOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Routes ifCSCReceiptExistAsync completions to OnifCSCReceiptExistOperationCompleted. It
        ''' is distinct from the ifFCReceiptExist field, so the two receipt checks never share a
        ''' handler.
        ''' </summary>
        Private ifCSCReceiptExistOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Routes GetCstXmlDocAsync completions to OnGetCstXmlDocOperationCompleted.
        ''' </summary>
        Private GetCstXmlDocOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Routes UploadXmlCentralToDelhiAsync completions to
        ''' OnUploadXmlCentralToDelhiOperationCompleted.
        ''' </summary>
        Private UploadXmlCentralToDelhiOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Routes EreturnSummaryReportAsync completions to
        ''' OnEreturnSummaryReportOperationCompleted.
        ''' </summary>
        Private EreturnSummaryReportOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Routes FC_TemporaryReceiptReportAsync completions to
        ''' OnFC_TemporaryReceiptReportOperationCompleted.
        ''' </summary>
        Private FC_TemporaryReceiptReportOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Routes ifFCReceiptExistAsync completions to OnifFCReceiptExistOperationCompleted.
        ''' </summary>
        Private ifFCReceiptExistOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Routes FC_New_UploadRemXmlFileAsync completions to
        ''' OnFC_New_UploadRemXmlFileOperationCompleted.
        ''' </summary>
        Private FC_New_UploadRemXmlFileOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Routes FC_ZeroReturnAsync completions to OnFC_ZeroReturnOperationCompleted.
        ''' </summary>
        Private FC_ZeroReturnOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Routes FC_GetReceiptNumberAsync completions to OnFC_GetReceiptNumberOperationCompleted.
        ''' </summary>
        Private FC_GetReceiptNumberOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Routes FC_AcknowledgementReportAsync completions to
        ''' OnFC_AcknowledgementReportOperationCompleted.
        ''' </summary>
        Private FC_AcknowledgementReportOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Routes Return_liveAsync completions to OnReturn_liveOperationCompleted.
        ''' </summary>
        Private Return_liveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Routes CheckRetundateAsync completions to OnCheckRetundateOperationCompleted.
        ''' </summary>
        Private CheckRetundateOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Kept separate from the CheckRetundate field even though both operations take the same
        ''' arguments, so each one raises only its own event.
        ''' </summary>
        Private CheckRetundate_before18sep2015OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Routes checkdefaulterAsync completions to OncheckdefaulterOperationCompleted.
        ''' </summary>
        Private checkdefaulterOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' One of four separate defaulter callbacks. Calls to the variants with identical
        ''' parameters still complete through different handlers and events.
        ''' </summary>
        Private checkdefaulter_17apr6pmOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Routes checkdefaulter_before17apr2015Async completions to their own handler, separate
        ''' from the other defaulter variants.
        ''' </summary>
        Private checkdefaulter_before17apr2015OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Routes checkdefaulter_old16aprilAsync completions to their own handler, separate from
        ''' the other defaulter variants.
        ''' </summary>
        Private checkdefaulter_old16aprilOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Routes IsdefaulterAsync completions to OnIsdefaulterOperationCompleted.
        ''' </summary>
        Private IsdefaulterOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' True once the caller has assigned UseDefaultCredentials, or when the starting address
        ''' was not local. While it is False, the Url setter may clear default credentials.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' The order below matters. Url is assigned before the local test reads Me.Url; otherwise
        ''' the test would look at the address the base starts with rather than the configured one.
        ''' </summary>
        Public Sub New()
            MyBase.New
            ' This goes through the shadowed Url setter. The base has no address yet, so the
            ' setter's local test on the old value is False and credentials are left alone. The
            ' address is read from the application settings, so it can be changed in the config
            ' file without touching this class.
            Me.Url = My.MySettings.Default.ReturnForm24_FileUpload_UploadXmlFile
            ' For a local host address, the proxy starts with the current Windows user's
            ' credentials but records them as not chosen by the caller. The Url setter may then
            ' drop them if the address later moves off the local host.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' This assignment goes through the shadowed UseDefaultCredentials setter, which
                ' also sets useDefaultCredentialsSetExplicitly to True as a side effect.
                Me.UseDefaultCredentials = true
                ' Must follow the line above, because it undoes that side effect. With the two
                ' lines swapped, the flag would end True and the Url setter would never clear
                ' credentials when the address moves to a remote host.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For any other starting address the flag is set as if the caller had chosen.
                ' Later Url changes then never alter UseDefaultCredentials, which keeps the base
                ' default until assigned.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows hides the base property only for code that holds this object typed as
        ''' UploadXmlFile. Setting Url through a SoapHttpClientProtocol or WebClientProtocol
        ''' reference skips the credential check in this setter.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                ' No copy of the address is kept in this class. The base value read here is
                ' therefore the one the base uses for requests, whichever reference type last
                ' assigned it.
                Return MyBase.Url
            End Get
            Set
                ' The test reads MyBase.Url before the base setter below overwrites it, so it
                ' compares the old address with the new one. Default credentials are cleared only
                ' when all three hold: the old address is a local host address, nobody has
                ' assigned UseDefaultCredentials, and the new address is not local. For example,
                ' moving from localhost on port 8080 to a remote host clears them. Moving from one
                ' remote host to another leaves them as they are.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' This assigns through MyBase rather than Me so that
                    ' useDefaultCredentialsSetExplicitly stays False. Going through the shadowed
                    ' property would mark the value as chosen by the caller and block any later
                    ' automatic reset.
                    MyBase.UseDefaultCredentials = false
                End If
                ' This must stay after the test above. If it ran first, the test would compare the
                ' new address with itself and never clear the credentials.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Any assignment to this property, including False, marks the value as chosen by the
        ''' caller. From then on the Url setter no longer clears credentials on its own.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                ' Reads straight from the base and does not consult the flag, so the getter cannot
                ' tell an explicit False from a default one.
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                ' Both steps run for any value. Assigning the value the property already holds
                ' still counts as a caller's choice.
                MyBase.UseDefaultCredentials = value
                ' Once True, the flag is set back to False only by the constructor's local-address
                ' branch, which runs before any caller code.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Each Completed event is raised only for calls started through the matching Async method,
        ''' and only when at least one handler is attached.
        ''' </summary>
        Public Event CheckWrongCheckDigitCompleted As CheckWrongCheckDigitCompletedEventHandler
        
        ''' <summary>
        ''' Raised from OnZeroReturnReceiptNoOperationCompleted. The args object gets the whole
        ''' Results array, whose first element is the server's String answer when the call
        ''' succeeded.
        ''' </summary>
        Public Event ZeroReturnReceiptNoCompleted As ZeroReturnReceiptNoCompletedEventHandler
        
        ''' <summary>
        ''' Raised from OnRegDigitalSignOperationCompleted once a RegDigitalSignAsync call ends,
        ''' whether it succeeded or failed.
        ''' </summary>
        Public Event RegDigitalSignCompleted As RegDigitalSignCompletedEventHandler
        
        ''' <summary>
        ''' Raised from OnNew_UploadEReturnFileOperationCompleted. A failed upload arrives here too,
        ''' so a handler must check Error before trusting any result.
        ''' </summary>
        Public Event New_UploadEReturnFileCompleted As New_UploadEReturnFileCompletedEventHandler
        
        ''' <summary>
        ''' Raised only for New_UploadRemXmlFileAsync. Completions of FC_New_UploadRemXmlFileAsync
        ''' go to FC_New_UploadRemXmlFileCompleted instead.
        ''' </summary>
        Public Event New_UploadRemXmlFileCompleted As New_UploadRemXmlFileCompletedEventHandler
        
        ''' <summary>
        ''' The args object carries no result, only Error, Cancelled and UserState, because the
        ''' operation returns nothing.
        ''' </summary>
        Public Event UpdateDigitalIDCompleted As UpdateDigitalIDCompletedEventHandler
        
        ''' <summary>
        ''' Raised from OnNEW_GenerateReceiptNoOperationCompleted. Its args are built from the
        ''' Results array, whose first element is the server's text.
        ''' </summary>
        Public Event NEW_GenerateReceiptNoCompleted As NEW_GenerateReceiptNoCompletedEventHandler
        
        ''' <summary>
        ''' Raised for IsExistingReturnAsync. The result inside is text, not a Boolean, so handlers
        ''' interpret it the same way as the blocking call's return.
        ''' </summary>
        Public Event IsExistingReturnCompleted As IsExistingReturnCompletedEventHandler
        
        ''' <summary>
        ''' Raised for IsRegisteredAsync. The first Results element is the Boolean the server sent.
        ''' </summary>
        Public Event IsRegisteredCompleted As IsRegisteredCompletedEventHandler
        
        ''' <summary>
        ''' Raised for IsUpdatedToolAsync, with the server's Boolean as the first Results element.
        ''' </summary>
        Public Event IsUpdatedToolCompleted As IsUpdatedToolCompletedEventHandler
        
        ''' <summary>
        ''' Raised for CSC_DealerInfoAsync. The result inside is the raw XmlNode from the response.
        ''' </summary>
        Public Event CSC_DealerInfoCompleted As CSC_DealerInfoCompletedEventHandler
        
        ''' <summary>
        ''' Raised for CSC_ReturnFileAsync, with the server's text as the first Results element.
        ''' </summary>
        Public Event CSC_ReturnFileCompleted As CSC_ReturnFileCompletedEventHandler
        
        ''' <summary>
        ''' Raised for ifCSCReceiptExistAsync, with the server's Boolean as the first Results
        ''' element.
        ''' </summary>
        Public Event ifCSCReceiptExistCompleted As ifCSCReceiptExistCompletedEventHandler
        
        ''' <summary>
        ''' Raised for GetCstXmlDocAsync, with the returned XmlNode as the first Results element.
        ''' </summary>
        Public Event GetCstXmlDocCompleted As GetCstXmlDocCompletedEventHandler
        
        ''' <summary>
        ''' Raised for UploadXmlCentralToDelhiAsync, with the server's Boolean as the first Results
        ''' element.
        ''' </summary>
        Public Event UploadXmlCentralToDelhiCompleted As UploadXmlCentralToDelhiCompletedEventHandler
        
        ''' <summary>
        ''' Raised for EreturnSummaryReportAsync. The result inside is the deserialized DataTable.
        ''' </summary>
        Public Event EreturnSummaryReportCompleted As EreturnSummaryReportCompletedEventHandler
        
        ''' <summary>
        ''' Raised for FC_TemporaryReceiptReportAsync. The result inside is the deserialized
        ''' DataSet.
        ''' </summary>
        Public Event FC_TemporaryReceiptReportCompleted As FC_TemporaryReceiptReportCompletedEventHandler
        
        ''' <summary>
        ''' Raised for ifFCReceiptExistAsync. The result inside is text, not a Boolean.
        ''' </summary>
        Public Event ifFCReceiptExistCompleted As ifFCReceiptExistCompletedEventHandler
        
        ''' <summary>
        ''' Raised only for FC_New_UploadRemXmlFileAsync, never for New_UploadRemXmlFileAsync.
        ''' </summary>
        Public Event FC_New_UploadRemXmlFileCompleted As FC_New_UploadRemXmlFileCompletedEventHandler
        
        ''' <summary>
        ''' Raised for FC_ZeroReturnAsync, with the server's text as the first Results element.
        ''' </summary>
        Public Event FC_ZeroReturnCompleted As FC_ZeroReturnCompletedEventHandler
        
        ''' <summary>
        ''' Raised for FC_GetReceiptNumberAsync, with the server's text as the first Results
        ''' element.
        ''' </summary>
        Public Event FC_GetReceiptNumberCompleted As FC_GetReceiptNumberCompletedEventHandler
        
        ''' <summary>
        ''' Raised for FC_AcknowledgementReportAsync. The result inside is the deserialized DataSet.
        ''' </summary>
        Public Event FC_AcknowledgementReportCompleted As FC_AcknowledgementReportCompletedEventHandler
        
        ''' <summary>
        ''' Raised for Return_liveAsync. The result inside is the XmlElement from the response, or
        ''' Nothing.
        ''' </summary>
        Public Event Return_liveCompleted As Return_liveCompletedEventHandler
        
        ''' <summary>
        ''' Raised only for CheckRetundateAsync. A handler attached here hears nothing from
        ''' CheckRetundate_before18sep2015Async.
        ''' </summary>
        Public Event CheckRetundateCompleted As CheckRetundateCompletedEventHandler
        
        ''' <summary>
        ''' Raised only for CheckRetundate_before18sep2015Async, separate from
        ''' CheckRetundateCompleted.
        ''' </summary>
        Public Event CheckRetundate_before18sep2015Completed As CheckRetundate_before18sep2015CompletedEventHandler
        
        ''' <summary>
        ''' Raised for checkdefaulterAsync. Its args carry the DataSet answer in the first Results
        ''' element.
        ''' </summary>
        Public Event checkdefaulterCompleted As checkdefaulterCompletedEventHandler
        
        ''' <summary>
        ''' Raised only for checkdefaulter_17apr6pmAsync. Each defaulter variant has its own event,
        ''' so handlers must be attached to the one actually called.
        ''' </summary>
        Public Event checkdefaulter_17apr6pmCompleted As checkdefaulter_17apr6pmCompletedEventHandler
        
        ''' <summary>
        ''' Raised only for checkdefaulter_before17apr2015Async.
        ''' </summary>
        Public Event checkdefaulter_before17apr2015Completed As checkdefaulter_before17apr2015CompletedEventHandler
        
        ''' <summary>
        ''' Raised only for checkdefaulter_old16aprilAsync.
        ''' </summary>
        Public Event checkdefaulter_old16aprilCompleted As checkdefaulter_old16aprilCompletedEventHandler
        
        ''' <summary>
        ''' Raised for IsdefaulterAsync, with the server's Boolean as the first Results element.
        ''' </summary>
        Public Event IsdefaulterCompleted As IsdefaulterCompletedEventHandler
        
        ''' <summary>
        ''' The action and namespaces here must match the service description. With Literal use and
        ''' Wrapped style, the request is one element named after the operation, and its children
        ''' take the parameter names. Renaming TinNo therefore changes the XML the server receives.
        ''' The server's Boolean answer is returned as is.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/CheckWrongCheckDigit", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CheckWrongCheckDigit(ByVal TinNo As String) As Boolean
            ' Invoke blocks until the response arrives, so calling it from the UI thread freezes
            ' the form for that time. A SOAP fault from the server surfaces as a SoapException and
            ' a network failure as a WebException. The name string must equal this method's own
            ' name, because Invoke finds the parameter and return description by looking up that
            ' method on this class. Renaming one without the other breaks the call.
            Dim results() As Object = Me.Invoke("CheckWrongCheckDigit", New Object() {TinNo})
            ' CType turns a Nothing result into False, so no value and a False answer look the
            ' same to the caller.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState. Two calls through overloads without userState therefore
        ''' cannot be pending on one instance at the same time.
        ''' </summary>
        Public Overloads Sub CheckWrongCheckDigitAsync(ByVal TinNo As String)
            Me.CheckWrongCheckDigitAsync(TinNo, Nothing)
        End Sub
        
        ''' <summary>
        ''' Returns at once and delivers the outcome through CheckWrongCheckDigitCompleted.
        ''' Completion is posted through the SynchronizationContext current at this call, so a call
        ''' started on the UI thread raises its event on the UI thread. userState identifies the
        ''' call for CancelAsync and must differ from every call still pending on this instance;
        ''' reusing a pending one fails with an ArgumentException.
        ''' </summary>
        Public Overloads Sub CheckWrongCheckDigitAsync(ByVal TinNo As String, ByVal userState As Object)
            ' The callback delegate is created on the first asynchronous call and reused for every
            ' later call of this operation.
            If (Me.CheckWrongCheckDigitOperationCompleted Is Nothing) Then
                Me.CheckWrongCheckDigitOperationCompleted = AddressOf Me.OnCheckWrongCheckDigitOperationCompleted
            End If
            ' Uses the same name lookup as Invoke. The values in the array are matched to
            ' parameters by position, so their order must follow the method's parameter list.
            Me.InvokeAsync("CheckWrongCheckDigit", New Object() {TinNo}, Me.CheckWrongCheckDigitOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Private target of the delegate stored in CheckWrongCheckDigitOperationCompleted. arg is
        ''' typed Object because SendOrPostCallback takes one Object, and InvokeAsync supplies an
        ''' InvokeCompletedEventArgs in it.
        ''' </summary>
        Private Sub OnCheckWrongCheckDigitOperationCompleted(ByVal arg As Object)
            ' CheckWrongCheckDigitCompletedEvent is the field Visual Basic creates behind the
            ' event. With no handler attached, the result and any error of the call are dropped
            ' without notice.
            If (Not (Me.CheckWrongCheckDigitCompletedEvent) Is Nothing) Then
                ' Results(0) holds the return value only when the call succeeded. Otherwise Error
                ' is set or Cancelled is True.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' A new args object is built for every completion and passed with Me as sender, so
                ' one handler can serve several proxy instances by checking sender.
                RaiseEvent CheckWrongCheckDigitCompleted(Me, New CheckWrongCheckDigitCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends the return XML with the password, key, form name and certificate fields, and
        ''' returns the server's text unchanged. ThumbPrint, CertName and SerialNo are sent whatever
        ''' IsDigitallySign holds; nothing here checks them against it.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ZeroReturnReceiptNo", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ZeroReturnReceiptNo(ByVal XmlDocument1 As System.Xml.XmlNode, ByVal EncryptedPass As String, ByVal Key As String, ByVal FormName As String, ByVal IsDigitallySign As Boolean, ByVal ThumbPrint As String, ByVal CertName As String, ByVal SerialNo As String) As String
            ' The array order is the wire order of the parameters. Swapping EncryptedPass and Key
            ' here would send each under the other's element name.
            Dim results() As Object = Me.Invoke("ZeroReturnReceiptNo", New Object() {XmlDocument1, EncryptedPass, Key, FormName, IsDigitallySign, ThumbPrint, CertName, SerialNo})
            ' For String, a Nothing result stays Nothing, unlike the Boolean operations where it
            ' becomes False. Callers should test for Nothing before reading the text.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState, with the same single-pending-call limit as the other
        ''' overloads without userState.
        ''' </summary>
        Public Overloads Sub ZeroReturnReceiptNoAsync(ByVal XmlDocument1 As System.Xml.XmlNode, ByVal EncryptedPass As String, ByVal Key As String, ByVal FormName As String, ByVal IsDigitallySign As Boolean, ByVal ThumbPrint As String, ByVal CertName As String, ByVal SerialNo As String)
            Me.ZeroReturnReceiptNoAsync(XmlDocument1, EncryptedPass, Key, FormName, IsDigitallySign, ThumbPrint, CertName, SerialNo, Nothing)
        End Sub
        
        ''' <summary>
        ''' Takes all eight operation values plus userState. userState is not among the values sent
        ''' to the server; it only comes back in the event args.
        ''' </summary>
        Public Overloads Sub ZeroReturnReceiptNoAsync(ByVal XmlDocument1 As System.Xml.XmlNode, ByVal EncryptedPass As String, ByVal Key As String, ByVal FormName As String, ByVal IsDigitallySign As Boolean, ByVal ThumbPrint As String, ByVal CertName As String, ByVal SerialNo As String, ByVal userState As Object)
            If (Me.ZeroReturnReceiptNoOperationCompleted Is Nothing) Then
                Me.ZeroReturnReceiptNoOperationCompleted = AddressOf Me.OnZeroReturnReceiptNoOperationCompleted
            End If
            ' Holds the same eight values in the same order as ZeroReturnReceiptNo. A value added
            ' to one list and not the other would misalign the request.
            Me.InvokeAsync("ZeroReturnReceiptNo", New Object() {XmlDocument1, EncryptedPass, Key, FormName, IsDigitallySign, ThumbPrint, CertName, SerialNo}, Me.ZeroReturnReceiptNoOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Reached only through the stored delegate. It does no work beyond casting arg and raising
        ''' the event.
        ''' </summary>
        Private Sub OnZeroReturnReceiptNoOperationCompleted(ByVal arg As Object)
            If (Not (Me.ZeroReturnReceiptNoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled are passed on untouched, so an exception from the call
                ' reaches handlers as data rather than being thrown.
                RaiseEvent ZeroReturnReceiptNoCompleted(Me, New ZeroReturnReceiptNoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' ValidFromDate and ValidToDate are strings, not DateTime. Their text format is whatever
        ''' the caller builds, and nothing is converted on the way.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RegDigitalSign", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RegDigitalSign(ByVal tin_no As String, ByVal EncryptedPass As String, ByVal key As String, ByVal CertName As String, ByVal ThumbPrint As String, ByVal Issuer As String, ByVal SerialNumber As String, ByVal ValidFromDate As String, ByVal ValidToDate As String, ByVal PublicKey As String, ByVal SignAlgo As String) As String
            ' Eleven values in the parameter order. An extra or missing value breaks the
            ' positional match with the method description.
            Dim results() As Object = Me.Invoke("RegDigitalSign", New Object() {tin_no, EncryptedPass, key, CertName, ThumbPrint, Issuer, SerialNumber, ValidFromDate, ValidToDate, PublicKey, SignAlgo})
            ' Returns the server's String as is, or Nothing when the response carries no value.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards all eleven values unchanged and adds Nothing as userState.
        ''' </summary>
        Public Overloads Sub RegDigitalSignAsync(ByVal tin_no As String, ByVal EncryptedPass As String, ByVal key As String, ByVal CertName As String, ByVal ThumbPrint As String, ByVal Issuer As String, ByVal SerialNumber As String, ByVal ValidFromDate As String, ByVal ValidToDate As String, ByVal PublicKey As String, ByVal SignAlgo As String)
            Me.RegDigitalSignAsync(tin_no, EncryptedPass, key, CertName, ThumbPrint, Issuer, SerialNumber, ValidFromDate, ValidToDate, PublicKey, SignAlgo, Nothing)
        End Sub
        
        ''' <summary>
        ''' userState travels beside the request, not inside it. It is kept for the event and for
        ''' CancelAsync and is not part of the values sent.
        ''' </summary>
        Public Overloads Sub RegDigitalSignAsync(ByVal tin_no As String, ByVal EncryptedPass As String, ByVal key As String, ByVal CertName As String, ByVal ThumbPrint As String, ByVal Issuer As String, ByVal SerialNumber As String, ByVal ValidFromDate As String, ByVal ValidToDate As String, ByVal PublicKey As String, ByVal SignAlgo As String, ByVal userState As Object)
            If (Me.RegDigitalSignOperationCompleted Is Nothing) Then
                Me.RegDigitalSignOperationCompleted = AddressOf Me.OnRegDigitalSignOperationCompleted
            End If
            ' Also eleven values. tin_no and EncryptedPass are both strings, so swapping them in
            ' one list but not the other still compiles and fails only at the server.
            Me.InvokeAsync("RegDigitalSign", New Object() {tin_no, EncryptedPass, key, CertName, ThumbPrint, Issuer, SerialNumber, ValidFromDate, ValidToDate, PublicKey, SignAlgo}, Me.RegDigitalSignOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Target of RegDigitalSignOperationCompleted. The cast to InvokeCompletedEventArgs matches
        ''' what InvokeAsync passes to its callback.
        ''' </summary>
        Private Sub OnRegDigitalSignOperationCompleted(ByVal arg As Object)
            If (Not (Me.RegDigitalSignCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' UserState here is the object given to RegDigitalSignAsync, which lets a handler
                ' match the answer to the certificate it registered.
                RaiseEvent RegDigitalSignCompleted(Me, New RegDigitalSignCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The password here is dealPassword and comes after Key. The response text is returned
        ''' exactly as the server sent it.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/New_UploadEReturnFile", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function New_UploadEReturnFile(ByVal fileContents As System.Xml.XmlNode, ByVal Key As String, ByVal dealPassword As String, ByVal ToolID As String, ByVal PAN As String, ByVal tabName As String, ByVal fldName As String, ByVal IsDigitallySign As Boolean, ByVal ThumbPrint As String, ByVal CertName As String, ByVal SerialNo As String) As String
            ' Eleven values with the XML body first, then Key before dealPassword.
            ' ZeroReturnReceiptNo has the password before the key, so the two orders must not be
            ' mixed up.
            Dim results() As Object = Me.Invoke("New_UploadEReturnFile", New Object() {fileContents, Key, dealPassword, ToolID, PAN, tabName, fldName, IsDigitallySign, ThumbPrint, CertName, SerialNo})
            ' CType hands back the String as sent; nothing here trims or parses it.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards the eleven values with Nothing as userState.
        ''' </summary>
        Public Overloads Sub New_UploadEReturnFileAsync(ByVal fileContents As System.Xml.XmlNode, ByVal Key As String, ByVal dealPassword As String, ByVal ToolID As String, ByVal PAN As String, ByVal tabName As String, ByVal fldName As String, ByVal IsDigitallySign As Boolean, ByVal ThumbPrint As String, ByVal CertName As String, ByVal SerialNo As String)
            Me.New_UploadEReturnFileAsync(fileContents, Key, dealPassword, ToolID, PAN, tabName, fldName, IsDigitallySign, ThumbPrint, CertName, SerialNo, Nothing)
        End Sub
        
        ''' <summary>
        ''' IsDigitallySign is the only Boolean among the eleven values. The others are the XML node
        ''' and strings.
        ''' </summary>
        Public Overloads Sub New_UploadEReturnFileAsync(ByVal fileContents As System.Xml.XmlNode, ByVal Key As String, ByVal dealPassword As String, ByVal ToolID As String, ByVal PAN As String, ByVal tabName As String, ByVal fldName As String, ByVal IsDigitallySign As Boolean, ByVal ThumbPrint As String, ByVal CertName As String, ByVal SerialNo As String, ByVal userState As Object)
            If (Me.New_UploadEReturnFileOperationCompleted Is Nothing) Then
                Me.New_UploadEReturnFileOperationCompleted = AddressOf Me.OnNew_UploadEReturnFileOperationCompleted
            End If
            ' The same eleven values as the blocking call, in the same order. ToolID, PAN, tabName
            ' and fldName sit between the password and the flag.
            Me.InvokeAsync("New_UploadEReturnFile", New Object() {fileContents, Key, dealPassword, ToolID, PAN, tabName, fldName, IsDigitallySign, ThumbPrint, CertName, SerialNo}, Me.New_UploadEReturnFileOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Target of New_UploadEReturnFileOperationCompleted; it only casts and raises.
        ''' </summary>
        Private Sub OnNew_UploadEReturnFileOperationCompleted(ByVal arg As Object)
            If (Not (Me.New_UploadEReturnFileCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed args class gets the full Results array, so the upload's text answer
                ' reaches the handler through it.
                RaiseEvent New_UploadEReturnFileCompleted(Me, New New_UploadEReturnFileCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Parameter order differs from New_UploadEReturnFile: here PWD comes before key and both
        ''' follow ToolID. Argument lists cannot be copied between the two as they stand.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/New_UploadRemXmlFile", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function New_UploadRemXmlFile(ByVal fileContents As System.Xml.XmlNode, ByVal Receipt As String, ByVal tabName As String, ByVal FieldStore As String, ByVal ToolID As String, ByVal PWD As String, ByVal key As String, ByVal Isvalidated As Boolean, ByVal IsDigitallySign As Boolean, ByVal ThumbPrint As String, ByVal CertName As String, ByVal SerialNo As String) As String
            ' Twelve values. Isvalidated and IsDigitallySign are adjacent Booleans, so swapping
            ' them compiles and sends each flag under the other's element name.
            Dim results() As Object = Me.Invoke("New_UploadRemXmlFile", New Object() {fileContents, Receipt, tabName, FieldStore, ToolID, PWD, key, Isvalidated, IsDigitallySign, ThumbPrint, CertName, SerialNo})
            ' Returns the server text unchanged, or Nothing when none came back.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards the twelve values with Nothing as userState.
        ''' </summary>
        Public Overloads Sub New_UploadRemXmlFileAsync(ByVal fileContents As System.Xml.XmlNode, ByVal Receipt As String, ByVal tabName As String, ByVal FieldStore As String, ByVal ToolID As String, ByVal PWD As String, ByVal key As String, ByVal Isvalidated As Boolean, ByVal IsDigitallySign As Boolean, ByVal ThumbPrint As String, ByVal CertName As String, ByVal SerialNo As String)
            Me.New_UploadRemXmlFileAsync(fileContents, Receipt, tabName, FieldStore, ToolID, PWD, key, Isvalidated, IsDigitallySign, ThumbPrint, CertName, SerialNo, Nothing)
        End Sub
        
        ''' <summary>
        ''' Receipt and FieldStore travel with this upload but are not part of
        ''' New_UploadEReturnFile, so the two uploads take different inputs.
        ''' </summary>
        Public Overloads Sub New_UploadRemXmlFileAsync(ByVal fileContents As System.Xml.XmlNode, ByVal Receipt As String, ByVal tabName As String, ByVal FieldStore As String, ByVal ToolID As String, ByVal PWD As String, ByVal key As String, ByVal Isvalidated As Boolean, ByVal IsDigitallySign As Boolean, ByVal ThumbPrint As String, ByVal CertName As String, ByVal SerialNo As String, ByVal userState As Object)
            If (Me.New_UploadRemXmlFileOperationCompleted Is Nothing) Then
                Me.New_UploadRemXmlFileOperationCompleted = AddressOf Me.OnNew_UploadRemXmlFileOperationCompleted
            End If
            ' Same twelve values and order as New_UploadRemXmlFile. Compare it with
            ' FC_New_UploadRemXmlFileAsync, which inserts FcUserName second.
            Me.InvokeAsync("New_UploadRemXmlFile", New Object() {fileContents, Receipt, tabName, FieldStore, ToolID, PWD, key, Isvalidated, IsDigitallySign, ThumbPrint, CertName, SerialNo}, Me.New_UploadRemXmlFileOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Target of New_UploadRemXmlFileOperationCompleted.
        ''' </summary>
        Private Sub OnNew_UploadRemXmlFileOperationCompleted(ByVal arg As Object)
            If (Not (Me.New_UploadRemXmlFileCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises New_UploadRemXmlFileCompleted and nothing else. The FC variant of this
                ' upload has its own handler.
                RaiseEvent New_UploadRemXmlFileCompleted(Me, New New_UploadRemXmlFileCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This operation has no return value. The blocking form signals success only by not
        ''' throwing.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/UpdateDigitalID", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub UpdateDigitalID(ByVal Receipt As String, ByVal tabName As String, ByVal ThumbPrint As String, ByVal CertName As String, ByVal SerialNo As String, ByVal TINNumber As String)
            ' The array Invoke returns is not read, since there is no result to unpack.
            Me.Invoke("UpdateDigitalID", New Object() {Receipt, tabName, ThumbPrint, CertName, SerialNo, TINNumber})
        End Sub
        
        ''' <summary>
        ''' Forwards the six strings with Nothing as userState. With no return value, the event is
        ''' the only sign the call ended.
        ''' </summary>
        Public Overloads Sub UpdateDigitalIDAsync(ByVal Receipt As String, ByVal tabName As String, ByVal ThumbPrint As String, ByVal CertName As String, ByVal SerialNo As String, ByVal TINNumber As String)
            Me.UpdateDigitalIDAsync(Receipt, tabName, ThumbPrint, CertName, SerialNo, TINNumber, Nothing)
        End Sub
        
        ''' <summary>
        ''' TINNumber comes last here, while several other operations put the tin number first.
        ''' </summary>
        Public Overloads Sub UpdateDigitalIDAsync(ByVal Receipt As String, ByVal tabName As String, ByVal ThumbPrint As String, ByVal CertName As String, ByVal SerialNo As String, ByVal TINNumber As String, ByVal userState As Object)
            If (Me.UpdateDigitalIDOperationCompleted Is Nothing) Then
                Me.UpdateDigitalIDOperationCompleted = AddressOf Me.OnUpdateDigitalIDOperationCompleted
            End If
            ' Receipt and tabName lead the list, then the three certificate fields, then
            ' TINNumber.
            Me.InvokeAsync("UpdateDigitalID", New Object() {Receipt, tabName, ThumbPrint, CertName, SerialNo, TINNumber}, Me.UpdateDigitalIDOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Unlike the other handlers, this one never reads invokeArgs.Results.
        ''' </summary>
        Private Sub OnUpdateDigitalIDOperationCompleted(ByVal arg As Object)
            If (Not (Me.UpdateDigitalIDCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Plain AsyncCompletedEventArgs is used because there is no return value to carry.
                ' Handlers see only Error, Cancelled and UserState.
                RaiseEvent UpdateDigitalIDCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Counts and amounts travel as text and are sent exactly as given. For example, "1500.00"
        ''' and "1,500.00" reach the server as different strings, so number formatting is the
        ''' caller's choice.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/NEW_GenerateReceiptNo", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function NEW_GenerateReceiptNo(ByVal tinNumber As String, ByVal taxPeriod As String, ByVal du_year As String, ByVal du_month As String, ByVal du_quarter As String, ByVal NoOfChallans As String, ByVal challanAmount As String, ByVal returnDuration As String) As String
            ' Eight strings in the order tin number, tax period, year, month, quarter, challan
            ' count, challan amount, return duration.
            Dim results() As Object = Me.Invoke("NEW_GenerateReceiptNo", New Object() {tinNumber, taxPeriod, du_year, du_month, du_quarter, NoOfChallans, challanAmount, returnDuration})
            ' The receipt number text comes back unchanged, or Nothing when the response holds
            ' none.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards the eight strings with Nothing as userState.
        ''' </summary>
        Public Overloads Sub NEW_GenerateReceiptNoAsync(ByVal tinNumber As String, ByVal taxPeriod As String, ByVal du_year As String, ByVal du_month As String, ByVal du_quarter As String, ByVal NoOfChallans As String, ByVal challanAmount As String, ByVal returnDuration As String)
            Me.NEW_GenerateReceiptNoAsync(tinNumber, taxPeriod, du_year, du_month, du_quarter, NoOfChallans, challanAmount, returnDuration, Nothing)
        End Sub
        
        ''' <summary>
        ''' All eight values are strings, so the compiler cannot catch two of them passed in swapped
        ''' positions.
        ''' </summary>
        Public Overloads Sub NEW_GenerateReceiptNoAsync(ByVal tinNumber As String, ByVal taxPeriod As String, ByVal du_year As String, ByVal du_month As String, ByVal du_quarter As String, ByVal NoOfChallans As String, ByVal challanAmount As String, ByVal returnDuration As String, ByVal userState As Object)
            If (Me.NEW_GenerateReceiptNoOperationCompleted Is Nothing) Then
                Me.NEW_GenerateReceiptNoOperationCompleted = AddressOf Me.OnNEW_GenerateReceiptNoOperationCompleted
            End If
            ' The same eight values, in the same order, as NEW_GenerateReceiptNo.
            Me.InvokeAsync("NEW_GenerateReceiptNo", New Object() {tinNumber, taxPeriod, du_year, du_month, du_quarter, NoOfChallans, challanAmount, returnDuration}, Me.NEW_GenerateReceiptNoOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Target of NEW_GenerateReceiptNoOperationCompleted.
        ''' </summary>
        Private Sub OnNEW_GenerateReceiptNoOperationCompleted(ByVal arg As Object)
            If (Not (Me.NEW_GenerateReceiptNoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results goes into NEW_GenerateReceiptNoCompletedEventArgs together with Error,
                ' so the handler decides whether the receipt text is usable.
                RaiseEvent NEW_GenerateReceiptNoCompleted(Me, New NEW_GenerateReceiptNoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Returns String, not Boolean, unlike IsRegistered. Callers must interpret the server's
        ''' text themselves.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IsExistingReturn", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function IsExistingReturn(ByVal tinNumber As String, ByVal taxPeriod As String, ByVal du_year As String, ByVal du_month As String, ByVal du_quarter As String, ByVal FormName As String) As String
            ' Shares its first five values, in the same order, with NEW_GenerateReceiptNo and then
            ' adds FormName.
            Dim results() As Object = Me.Invoke("IsExistingReturn", New Object() {tinNumber, taxPeriod, du_year, du_month, du_quarter, FormName})
            ' The text is returned as sent, and Nothing stays Nothing.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards the six strings with Nothing as userState.
        ''' </summary>
        Public Overloads Sub IsExistingReturnAsync(ByVal tinNumber As String, ByVal taxPeriod As String, ByVal du_year As String, ByVal du_month As String, ByVal du_quarter As String, ByVal FormName As String)
            Me.IsExistingReturnAsync(tinNumber, taxPeriod, du_year, du_month, du_quarter, FormName, Nothing)
        End Sub
        
        ''' <summary>
        ''' The caller's userState object comes back in the IsExistingReturnCompleted args, which
        ''' lets a handler tell apart checks for different periods.
        ''' </summary>
        Public Overloads Sub IsExistingReturnAsync(ByVal tinNumber As String, ByVal taxPeriod As String, ByVal du_year As String, ByVal du_month As String, ByVal du_quarter As String, ByVal FormName As String, ByVal userState As Object)
            If (Me.IsExistingReturnOperationCompleted Is Nothing) Then
                Me.IsExistingReturnOperationCompleted = AddressOf Me.OnIsExistingReturnOperationCompleted
            End If
            ' Same six values as the blocking call, in the same order.
            Me.InvokeAsync("IsExistingReturn", New Object() {tinNumber, taxPeriod, du_year, du_month, du_quarter, FormName}, Me.IsExistingReturnOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Target of IsExistingReturnOperationCompleted.
        ''' </summary>
        Private Sub OnIsExistingReturnOperationCompleted(ByVal arg As Object)
            If (Not (Me.IsExistingReturnCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises IsExistingReturnCompleted with the text answer inside Results.
                RaiseEvent IsExistingReturnCompleted(Me, New IsExistingReturnCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Returns the server's Boolean; a Nothing result would read as False after CType.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IsRegistered", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function IsRegistered(ByVal tinNumber As String) As Boolean
            ' The one value, the tin number, goes in a one-element array.
            Dim results() As Object = Me.Invoke("IsRegistered", New Object() {tinNumber})
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Forwards the tin number with Nothing as userState.
        ''' </summary>
        Public Overloads Sub IsRegisteredAsync(ByVal tinNumber As String)
            Me.IsRegisteredAsync(tinNumber, Nothing)
        End Sub
        
        ''' <summary>
        ''' The userState overload used by the one above.
        ''' </summary>
        Public Overloads Sub IsRegisteredAsync(ByVal tinNumber As String, ByVal userState As Object)
            If (Me.IsRegisteredOperationCompleted Is Nothing) Then
                Me.IsRegisteredOperationCompleted = AddressOf Me.OnIsRegisteredOperationCompleted
            End If
            ' The same one-element array as the blocking call.
            Me.InvokeAsync("IsRegistered", New Object() {tinNumber}, Me.IsRegisteredOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Target of IsRegisteredOperationCompleted.
        ''' </summary>
        Private Sub OnIsRegisteredOperationCompleted(ByVal arg As Object)
            If (Not (Me.IsRegisteredCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The Boolean reaches handlers through IsRegisteredCompletedEventArgs, built from
                ' Results.
                RaiseEvent IsRegisteredCompleted(Me, New IsRegisteredCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Both arguments go as text, and the Boolean answer comes back unchanged.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IsUpdatedTool", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function IsUpdatedTool(ByVal TableName As String, ByVal ToolID As String) As Boolean
            ' TableName goes before ToolID, and both are sent as text.
            Dim results() As Object = Me.Invoke("IsUpdatedTool", New Object() {TableName, ToolID})
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Forwards both strings with Nothing as userState.
        ''' </summary>
        Public Overloads Sub IsUpdatedToolAsync(ByVal TableName As String, ByVal ToolID As String)
            Me.IsUpdatedToolAsync(TableName, ToolID, Nothing)
        End Sub
        
        ''' <summary>
        ''' userState is returned in the event args and is not sent to the server.
        ''' </summary>
        Public Overloads Sub IsUpdatedToolAsync(ByVal TableName As String, ByVal ToolID As String, ByVal userState As Object)
            If (Me.IsUpdatedToolOperationCompleted Is Nothing) Then
                Me.IsUpdatedToolOperationCompleted = AddressOf Me.OnIsUpdatedToolOperationCompleted
            End If
            ' Same two values, in the same order, as IsUpdatedTool.
            Me.InvokeAsync("IsUpdatedTool", New Object() {TableName, ToolID}, Me.IsUpdatedToolOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Target of IsUpdatedToolOperationCompleted.
        ''' </summary>
        Private Sub OnIsUpdatedToolOperationCompleted(ByVal arg As Object)
            If (Not (Me.IsUpdatedToolCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises IsUpdatedToolCompleted with the Boolean inside Results.
                RaiseEvent IsUpdatedToolCompleted(Me, New IsUpdatedToolCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The dealer data comes back as a raw XmlNode. Callers navigate the XML themselves, since
        ''' there is no typed object in between.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/CSC_DealerInfo", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CSC_DealerInfo(ByVal tinNumber As String, ByVal taxPeriod As String, ByVal du_year As String, ByVal du_month As String, ByVal du_quarter As String) As System.Xml.XmlNode
            ' The same five identifying values as NEW_GenerateReceiptNo, in the same order.
            Dim results() As Object = Me.Invoke("CSC_DealerInfo", New Object() {tinNumber, taxPeriod, du_year, du_month, du_quarter})
            ' CType passes Nothing through, so callers should test the node for Nothing before
            ' navigating it.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' Forwards the five strings with Nothing as userState.
        ''' </summary>
        Public Overloads Sub CSC_DealerInfoAsync(ByVal tinNumber As String, ByVal taxPeriod As String, ByVal du_year As String, ByVal du_month As String, ByVal du_quarter As String)
            Me.CSC_DealerInfoAsync(tinNumber, taxPeriod, du_year, du_month, du_quarter, Nothing)
        End Sub
        
        ''' <summary>
        ''' The XML answer is delivered later through CSC_DealerInfoCompleted, not returned from
        ''' this method.
        ''' </summary>
        Public Overloads Sub CSC_DealerInfoAsync(ByVal tinNumber As String, ByVal taxPeriod As String, ByVal du_year As String, ByVal du_month As String, ByVal du_quarter As String, ByVal userState As Object)
            If (Me.CSC_DealerInfoOperationCompleted Is Nothing) Then
                Me.CSC_DealerInfoOperationCompleted = AddressOf Me.OnCSC_DealerInfoOperationCompleted
            End If
            ' Same five values and order as CSC_DealerInfo.
            Me.InvokeAsync("CSC_DealerInfo", New Object() {tinNumber, taxPeriod, du_year, du_month, du_quarter}, Me.CSC_DealerInfoOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Target of CSC_DealerInfoOperationCompleted.
        ''' </summary>
        Private Sub OnCSC_DealerInfoOperationCompleted(ByVal arg As Object)
            If (Not (Me.CSC_DealerInfoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The XmlNode result travels inside Results to CSC_DealerInfoCompletedEventArgs.
                RaiseEvent CSC_DealerInfoCompleted(Me, New CSC_DealerInfoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Parameter names such as Assessment_Year, Month and RefNo_VLEID are also the XML element
        ''' names on the wire. They must keep their spelling even where it looks odd.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/CSC_ReturnFile", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CSC_ReturnFile(ByVal tinNumber As String, ByVal taxPeriod As String, ByVal Assessment_Year As String, ByVal Month As String, ByVal Quarter As String, ByVal NoOfChallans As String, ByVal ChallanAmount As String, ByVal OriginalorRevised As String, ByVal RefNo_VLEID As String, ByVal ReturnType As String) As String
            ' Ten strings. Assessment_Year, Month and Quarter fill the positions that other
            ' operations give to du_year, du_month and du_quarter, but they go under different
            ' element names.
            Dim results() As Object = Me.Invoke("CSC_ReturnFile", New Object() {tinNumber, taxPeriod, Assessment_Year, Month, Quarter, NoOfChallans, ChallanAmount, OriginalorRevised, RefNo_VLEID, ReturnType})
            ' The server's text is returned unchanged.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards the ten strings with Nothing as userState.
        ''' </summary>
        Public Overloads Sub CSC_ReturnFileAsync(ByVal tinNumber As String, ByVal taxPeriod As String, ByVal Assessment_Year As String, ByVal Month As String, ByVal Quarter As String, ByVal NoOfChallans As String, ByVal ChallanAmount As String, ByVal OriginalorRevised As String, ByVal RefNo_VLEID As String, ByVal ReturnType As String)
            Me.CSC_ReturnFileAsync(tinNumber, taxPeriod, Assessment_Year, Month, Quarter, NoOfChallans, ChallanAmount, OriginalorRevised, RefNo_VLEID, ReturnType, Nothing)
        End Sub
        
        ''' <summary>
        ''' All ten values are strings, so swapped arguments compile and show up only in the
        ''' server's answer.
        ''' </summary>
        Public Overloads Sub CSC_ReturnFileAsync(ByVal tinNumber As String, ByVal taxPeriod As String, ByVal Assessment_Year As String, ByVal Month As String, ByVal Quarter As String, ByVal NoOfChallans As String, ByVal ChallanAmount As String, ByVal OriginalorRevised As String, ByVal RefNo_VLEID As String, ByVal ReturnType As String, ByVal userState As Object)
            If (Me.CSC_ReturnFileOperationCompleted Is Nothing) Then
                Me.CSC_ReturnFileOperationCompleted = AddressOf Me.OnCSC_ReturnFileOperationCompleted
            End If
            ' Same ten values and order as CSC_ReturnFile.
            Me.InvokeAsync("CSC_ReturnFile", New Object() {tinNumber, taxPeriod, Assessment_Year, Month, Quarter, NoOfChallans, ChallanAmount, OriginalorRevised, RefNo_VLEID, ReturnType}, Me.CSC_ReturnFileOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Target of CSC_ReturnFileOperationCompleted.
        ''' </summary>
        Private Sub OnCSC_ReturnFileOperationCompleted(ByVal arg As Object)
            If (Not (Me.CSC_ReturnFileCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises CSC_ReturnFileCompleted with the text answer inside Results.
                RaiseEvent CSC_ReturnFileCompleted(Me, New CSC_ReturnFileCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Three identifiers go as text, and a Boolean comes back.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ifCSCReceiptExist", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ifCSCReceiptExist(ByVal Receipt_No As String, ByVal VLEID As String, ByVal ReferenceNo As String) As Boolean
            ' Receipt_No, VLEID and ReferenceNo are sent in that order.
            Dim results() As Object = Me.Invoke("ifCSCReceiptExist", New Object() {Receipt_No, VLEID, ReferenceNo})
            ' A Nothing result converts to False here, the same as a negative answer.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Forwards the three identifiers with Nothing as userState.
        ''' </summary>
        Public Overloads Sub ifCSCReceiptExistAsync(ByVal Receipt_No As String, ByVal VLEID As String, ByVal ReferenceNo As String)
            Me.ifCSCReceiptExistAsync(Receipt_No, VLEID, ReferenceNo, Nothing)
        End Sub
        
        ''' <summary>
        ''' userState comes back in ifCSCReceiptExistCompleted and is not part of the request.
        ''' </summary>
        Public Overloads Sub ifCSCReceiptExistAsync(ByVal Receipt_No As String, ByVal VLEID As String, ByVal ReferenceNo As String, ByVal userState As Object)
            If (Me.ifCSCReceiptExistOperationCompleted Is Nothing) Then
                Me.ifCSCReceiptExistOperationCompleted = AddressOf Me.OnifCSCReceiptExistOperationCompleted
            End If
            ' Same three values and order as ifCSCReceiptExist.
            Me.InvokeAsync("ifCSCReceiptExist", New Object() {Receipt_No, VLEID, ReferenceNo}, Me.ifCSCReceiptExistOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Target of ifCSCReceiptExistOperationCompleted.
        ''' </summary>
        Private Sub OnifCSCReceiptExistOperationCompleted(ByVal arg As Object)
            If (Not (Me.ifCSCReceiptExistCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises ifCSCReceiptExistCompleted with the Boolean inside Results.
                RaiseEvent ifCSCReceiptExistCompleted(Me, New ifCSCReceiptExistCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes and returns XML. The returned node is whatever the server sends, with no further
        ''' checking here.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetCstXmlDoc", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetCstXmlDoc(ByVal fileContents As System.Xml.XmlNode) As System.Xml.XmlNode
            ' The XmlNode is the only value and goes in a one-element array.
            Dim results() As Object = Me.Invoke("GetCstXmlDoc", New Object() {fileContents})
            ' CType returns the node the deserializer produced, or Nothing when the response has
            ' none.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' Forwards the node with Nothing as userState.
        ''' </summary>
        Public Overloads Sub GetCstXmlDocAsync(ByVal fileContents As System.Xml.XmlNode)
            Me.GetCstXmlDocAsync(fileContents, Nothing)
        End Sub
        
        ''' <summary>
        ''' The resulting XML is delivered through GetCstXmlDocCompleted.
        ''' </summary>
        Public Overloads Sub GetCstXmlDocAsync(ByVal fileContents As System.Xml.XmlNode, ByVal userState As Object)
            If (Me.GetCstXmlDocOperationCompleted Is Nothing) Then
                Me.GetCstXmlDocOperationCompleted = AddressOf Me.OnGetCstXmlDocOperationCompleted
            End If
            ' Same single value as the blocking call.
            Me.InvokeAsync("GetCstXmlDoc", New Object() {fileContents}, Me.GetCstXmlDocOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Target of GetCstXmlDocOperationCompleted.
        ''' </summary>
        Private Sub OnGetCstXmlDocOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetCstXmlDocCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The returned XmlNode travels inside Results to GetCstXmlDocCompletedEventArgs.
                RaiseEvent GetCstXmlDocCompleted(Me, New GetCstXmlDocCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' xmlfilename is typed XmlNode, so it carries the XML content itself, not a path.
        ''' UploadDateTime is text whose format the caller chooses.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/UploadXmlCentralToDelhi", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UploadXmlCentralToDelhi(ByVal xmlfilename As System.Xml.XmlNode, ByVal FieldStore As String, ByVal FieldStore1 As String, ByVal FieldStore2 As String, ByVal UploadDateTime As String) As Boolean
            ' Five values: the XML node, the three FieldStore strings in numbered order, then the
            ' upload time text.
            Dim results() As Object = Me.Invoke("UploadXmlCentralToDelhi", New Object() {xmlfilename, FieldStore, FieldStore1, FieldStore2, UploadDateTime})
            ' The Boolean answer is returned, with Nothing read as False.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Forwards the five values with Nothing as userState.
        ''' </summary>
        Public Overloads Sub UploadXmlCentralToDelhiAsync(ByVal xmlfilename As System.Xml.XmlNode, ByVal FieldStore As String, ByVal FieldStore1 As String, ByVal FieldStore2 As String, ByVal UploadDateTime As String)
            Me.UploadXmlCentralToDelhiAsync(xmlfilename, FieldStore, FieldStore1, FieldStore2, UploadDateTime, Nothing)
        End Sub
        
        ''' <summary>
        ''' The XML node and the four strings are sent in the same order as the blocking call.
        ''' </summary>
        Public Overloads Sub UploadXmlCentralToDelhiAsync(ByVal xmlfilename As System.Xml.XmlNode, ByVal FieldStore As String, ByVal FieldStore1 As String, ByVal FieldStore2 As String, ByVal UploadDateTime As String, ByVal userState As Object)
            If (Me.UploadXmlCentralToDelhiOperationCompleted Is Nothing) Then
                Me.UploadXmlCentralToDelhiOperationCompleted = AddressOf Me.OnUploadXmlCentralToDelhiOperationCompleted
            End If
            ' Same five values and order as UploadXmlCentralToDelhi.
            Me.InvokeAsync("UploadXmlCentralToDelhi", New Object() {xmlfilename, FieldStore, FieldStore1, FieldStore2, UploadDateTime}, Me.UploadXmlCentralToDelhiOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Target of UploadXmlCentralToDelhiOperationCompleted.
        ''' </summary>
        Private Sub OnUploadXmlCentralToDelhiOperationCompleted(ByVal arg As Object)
            If (Not (Me.UploadXmlCentralToDelhiCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises UploadXmlCentralToDelhiCompleted with the Boolean inside Results.
                RaiseEvent UploadXmlCentralToDelhiCompleted(Me, New UploadXmlCentralToDelhiCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Returns a DataTable deserialized from the response, so its columns are whatever the
        ''' server puts in the table.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/EreturnSummaryReport", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function EreturnSummaryReport() As System.Data.DataTable
            ' New Object(-1) {} is a zero-length array, because the operation takes no parameters.
            ' Nothing is an unsuitable substitute: Invoke expects one element per parameter.
            Dim results() As Object = Me.Invoke("EreturnSummaryReport", New Object(-1) {})
            ' CType throws InvalidCastException if results(0) holds something other than a
            ' DataTable, and returns Nothing when it is Nothing.
            Return CType(results(0),System.Data.DataTable)
        End Function
        
        ''' <summary>
        ''' With no operation values, the Nothing userState is the only argument forwarded.
        ''' </summary>
        Public Overloads Sub EreturnSummaryReportAsync()
            Me.EreturnSummaryReportAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' userState is the sole parameter, and the overload above passes Nothing for it.
        ''' </summary>
        Public Overloads Sub EreturnSummaryReportAsync(ByVal userState As Object)
            If (Me.EreturnSummaryReportOperationCompleted Is Nothing) Then
                Me.EreturnSummaryReportOperationCompleted = AddressOf Me.OnEreturnSummaryReportOperationCompleted
            End If
            ' The same zero-length array as the blocking call, for the same reason.
            Me.InvokeAsync("EreturnSummaryReport", New Object(-1) {}, Me.EreturnSummaryReportOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Target of EreturnSummaryReportOperationCompleted.
        ''' </summary>
        Private Sub OnEreturnSummaryReportOperationCompleted(ByVal arg As Object)
            If (Not (Me.EreturnSummaryReportCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The DataTable travels inside Results to EreturnSummaryReportCompletedEventArgs.
                RaiseEvent EreturnSummaryReportCompleted(Me, New EreturnSummaryReportCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Returns a DataSet. The receipt, user ID, password and key go as plain strings in the
        ''' order shown.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/FC_TemporaryReceiptReport", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function FC_TemporaryReceiptReport(ByVal ReceiptNo As String, ByVal FCUserId As String, ByVal FcPwd As String, ByVal key As String) As System.Data.DataSet
            ' Four strings in the order receipt, user ID, password, key.
            Dim results() As Object = Me.Invoke("FC_TemporaryReceiptReport", New Object() {ReceiptNo, FCUserId, FcPwd, key})
            ' CType throws InvalidCastException if results(0) holds something other than a
            ' DataSet, and returns Nothing when it is Nothing.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Forwards the four strings with Nothing as userState.
        ''' </summary>
        Public Overloads Sub FC_TemporaryReceiptReportAsync(ByVal ReceiptNo As String, ByVal FCUserId As String, ByVal FcPwd As String, ByVal key As String)
            Me.FC_TemporaryReceiptReportAsync(ReceiptNo, FCUserId, FcPwd, key, Nothing)
        End Sub
        
        ''' <summary>
        ''' The DataSet arrives later through FC_TemporaryReceiptReportCompleted.
        ''' </summary>
        Public Overloads Sub FC_TemporaryReceiptReportAsync(ByVal ReceiptNo As String, ByVal FCUserId As String, ByVal FcPwd As String, ByVal key As String, ByVal userState As Object)
            If (Me.FC_TemporaryReceiptReportOperationCompleted Is Nothing) Then
                Me.FC_TemporaryReceiptReportOperationCompleted = AddressOf Me.OnFC_TemporaryReceiptReportOperationCompleted
            End If
            ' Same four values and order as FC_TemporaryReceiptReport.
            Me.InvokeAsync("FC_TemporaryReceiptReport", New Object() {ReceiptNo, FCUserId, FcPwd, key}, Me.FC_TemporaryReceiptReportOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Target of FC_TemporaryReceiptReportOperationCompleted.
        ''' </summary>
        Private Sub OnFC_TemporaryReceiptReportOperationCompleted(ByVal arg As Object)
            If (Not (Me.FC_TemporaryReceiptReportCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises FC_TemporaryReceiptReportCompleted with the DataSet inside Results.
                RaiseEvent FC_TemporaryReceiptReportCompleted(Me, New FC_TemporaryReceiptReportCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Despite its name, this returns String, not Boolean. A yes or no answer has to be read
        ''' from the text.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ifFCReceiptExist", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ifFCReceiptExist(ByVal TempRcNo As String, ByVal FCID As String) As String
            ' TempRcNo goes first and FCID second.
            Dim results() As Object = Me.Invoke("ifFCReceiptExist", New Object() {TempRcNo, FCID})
            ' The text comes back as the server sent it, or Nothing.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards both strings with Nothing as userState.
        ''' </summary>
        Public Overloads Sub ifFCReceiptExistAsync(ByVal TempRcNo As String, ByVal FCID As String)
            Me.ifFCReceiptExistAsync(TempRcNo, FCID, Nothing)
        End Sub
        
        ''' <summary>
        ''' userState comes back in ifFCReceiptExistCompleted and is not sent.
        ''' </summary>
        Public Overloads Sub ifFCReceiptExistAsync(ByVal TempRcNo As String, ByVal FCID As String, ByVal userState As Object)
            If (Me.ifFCReceiptExistOperationCompleted Is Nothing) Then
                Me.ifFCReceiptExistOperationCompleted = AddressOf Me.OnifFCReceiptExistOperationCompleted
            End If
            ' Same two values and order as ifFCReceiptExist.
            Me.InvokeAsync("ifFCReceiptExist", New Object() {TempRcNo, FCID}, Me.ifFCReceiptExistOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Target of ifFCReceiptExistOperationCompleted.
        ''' </summary>
        Private Sub OnifFCReceiptExistOperationCompleted(ByVal arg As Object)
            If (Not (Me.ifFCReceiptExistCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises ifFCReceiptExistCompleted with the text answer inside Results.
                RaiseEvent ifFCReceiptExistCompleted(Me, New ifFCReceiptExistCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same fields as New_UploadRemXmlFile with FcUserName inserted second. Every later
        ''' argument sits one position further along than in that method.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/FC_New_UploadRemXmlFile", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function FC_New_UploadRemXmlFile(ByVal fileContents As System.Xml.XmlNode, ByVal FcUserName As String, ByVal Receipt As String, ByVal tabName As String, ByVal FieldStore As String, ByVal ToolID As String, ByVal PWD As String, ByVal key As String, ByVal Isvalidated As Boolean, ByVal IsDigitallySign As Boolean, ByVal ThumbPrint As String, ByVal CertName As String, ByVal SerialNo As String) As String
            ' Thirteen values; the array must stay aligned with the parameter list above.
            Dim results() As Object = Me.Invoke("FC_New_UploadRemXmlFile", New Object() {fileContents, FcUserName, Receipt, tabName, FieldStore, ToolID, PWD, key, Isvalidated, IsDigitallySign, ThumbPrint, CertName, SerialNo})
            ' The server's text is returned unchanged.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards the thirteen values with Nothing as userState.
        ''' </summary>
        Public Overloads Sub FC_New_UploadRemXmlFileAsync(ByVal fileContents As System.Xml.XmlNode, ByVal FcUserName As String, ByVal Receipt As String, ByVal tabName As String, ByVal FieldStore As String, ByVal ToolID As String, ByVal PWD As String, ByVal key As String, ByVal Isvalidated As Boolean, ByVal IsDigitallySign As Boolean, ByVal ThumbPrint As String, ByVal CertName As String, ByVal SerialNo As String)
            Me.FC_New_UploadRemXmlFileAsync(fileContents, FcUserName, Receipt, tabName, FieldStore, ToolID, PWD, key, Isvalidated, IsDigitallySign, ThumbPrint, CertName, SerialNo, Nothing)
        End Sub
        
        ''' <summary>
        ''' As in the blocking call, every value after FcUserName sits one position further along
        ''' than in New_UploadRemXmlFileAsync.
        ''' </summary>
        Public Overloads Sub FC_New_UploadRemXmlFileAsync(ByVal fileContents As System.Xml.XmlNode, ByVal FcUserName As String, ByVal Receipt As String, ByVal tabName As String, ByVal FieldStore As String, ByVal ToolID As String, ByVal PWD As String, ByVal key As String, ByVal Isvalidated As Boolean, ByVal IsDigitallySign As Boolean, ByVal ThumbPrint As String, ByVal CertName As String, ByVal SerialNo As String, ByVal userState As Object)
            If (Me.FC_New_UploadRemXmlFileOperationCompleted Is Nothing) Then
                Me.FC_New_UploadRemXmlFileOperationCompleted = AddressOf Me.OnFC_New_UploadRemXmlFileOperationCompleted
            End If
            ' Same thirteen values and order as FC_New_UploadRemXmlFile.
            Me.InvokeAsync("FC_New_UploadRemXmlFile", New Object() {fileContents, FcUserName, Receipt, tabName, FieldStore, ToolID, PWD, key, Isvalidated, IsDigitallySign, ThumbPrint, CertName, SerialNo}, Me.FC_New_UploadRemXmlFileOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Target of FC_New_UploadRemXmlFileOperationCompleted.
        ''' </summary>
        Private Sub OnFC_New_UploadRemXmlFileOperationCompleted(ByVal arg As Object)
            If (Not (Me.FC_New_UploadRemXmlFileCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises FC_New_UploadRemXmlFileCompleted, never the non-FC upload event.
                RaiseEvent FC_New_UploadRemXmlFileCompleted(Me, New FC_New_UploadRemXmlFileCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' All twelve arguments are strings, including ITCBFrwd and ITCCFrwd. Amounts are sent as
        ''' the caller formats them.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/FC_ZeroReturn", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function FC_ZeroReturn(ByVal FCUserID As String, ByVal EncryptedPass As String, ByVal Key As String, ByVal ReceiptNo As String, ByVal FormName As String, ByVal tinNumber As String, ByVal du_year As String, ByVal taxPeriod As String, ByVal du_month As String, ByVal du_quarter As String, ByVal ITCBFrwd As String, ByVal ITCCFrwd As String) As String
            ' Twelve strings. du_year comes before taxPeriod here, the reverse of
            ' NEW_GenerateReceiptNo, so argument lists cannot be copied between the two as they
            ' stand.
            Dim results() As Object = Me.Invoke("FC_ZeroReturn", New Object() {FCUserID, EncryptedPass, Key, ReceiptNo, FormName, tinNumber, du_year, taxPeriod, du_month, du_quarter, ITCBFrwd, ITCCFrwd})
            ' The server's text is returned unchanged, or Nothing.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards the twelve strings with Nothing as userState.
        ''' </summary>
        Public Overloads Sub FC_ZeroReturnAsync(ByVal FCUserID As String, ByVal EncryptedPass As String, ByVal Key As String, ByVal ReceiptNo As String, ByVal FormName As String, ByVal tinNumber As String, ByVal du_year As String, ByVal taxPeriod As String, ByVal du_month As String, ByVal du_quarter As String, ByVal ITCBFrwd As String, ByVal ITCCFrwd As String)
            Me.FC_ZeroReturnAsync(FCUserID, EncryptedPass, Key, ReceiptNo, FormName, tinNumber, du_year, taxPeriod, du_month, du_quarter, ITCBFrwd, ITCCFrwd, Nothing)
        End Sub
        
        ''' <summary>
        ''' Because all twelve values are strings, the compiler cannot catch a misplaced one.
        ''' </summary>
        Public Overloads Sub FC_ZeroReturnAsync(ByVal FCUserID As String, ByVal EncryptedPass As String, ByVal Key As String, ByVal ReceiptNo As String, ByVal FormName As String, ByVal tinNumber As String, ByVal du_year As String, ByVal taxPeriod As String, ByVal du_month As String, ByVal du_quarter As String, ByVal ITCBFrwd As String, ByVal ITCCFrwd As String, ByVal userState As Object)
            If (Me.FC_ZeroReturnOperationCompleted Is Nothing) Then
                Me.FC_ZeroReturnOperationCompleted = AddressOf Me.OnFC_ZeroReturnOperationCompleted
            End If
            ' Same twelve values and order as FC_ZeroReturn.
            Me.InvokeAsync("FC_ZeroReturn", New Object() {FCUserID, EncryptedPass, Key, ReceiptNo, FormName, tinNumber, du_year, taxPeriod, du_month, du_quarter, ITCBFrwd, ITCCFrwd}, Me.FC_ZeroReturnOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Target of FC_ZeroReturnOperationCompleted.
        ''' </summary>
        Private Sub OnFC_ZeroReturnOperationCompleted(ByVal arg As Object)
            If (Not (Me.FC_ZeroReturnCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises FC_ZeroReturnCompleted with the text answer inside Results.
                RaiseEvent FC_ZeroReturnCompleted(Me, New FC_ZeroReturnCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Seventeen parameters in one positional array. IsDigitisedByFC is a String here, while
        ''' the other operations take IsDigitallySign as a Boolean, so the two are not
        ''' interchangeable.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/FC_GetReceiptNumber", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function FC_GetReceiptNumber(ByVal FCUserID As String, ByVal FCPwd As String, ByVal Key As String, ByVal LoadFormTableName As String, ByVal ToolID As String, ByVal tinNumber As String, ByVal taxPeriod As String, ByVal du_year As String, ByVal du_month As String, ByVal du_quarter As String, ByVal NoOfchallan As String, ByVal ChallanAmt As String, ByVal PanNo As String, ByVal ExpectedDateOfUploading As String, ByVal ReturnFormName As String, ByVal ExpectedRecords As String, ByVal IsDigitisedByFC As String) As String
            ' One misplaced value shifts every value after it onto the wrong element name. The
            ' server would then receive, for example, a challan amount under the PAN field.
            Dim results() As Object = Me.Invoke("FC_GetReceiptNumber", New Object() {FCUserID, FCPwd, Key, LoadFormTableName, ToolID, tinNumber, taxPeriod, du_year, du_month, du_quarter, NoOfchallan, ChallanAmt, PanNo, ExpectedDateOfUploading, ReturnFormName, ExpectedRecords, IsDigitisedByFC})
            ' The receipt number text is returned as sent.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards all seventeen strings with Nothing as userState.
        ''' </summary>
        Public Overloads Sub FC_GetReceiptNumberAsync(ByVal FCUserID As String, ByVal FCPwd As String, ByVal Key As String, ByVal LoadFormTableName As String, ByVal ToolID As String, ByVal tinNumber As String, ByVal taxPeriod As String, ByVal du_year As String, ByVal du_month As String, ByVal du_quarter As String, ByVal NoOfchallan As String, ByVal ChallanAmt As String, ByVal PanNo As String, ByVal ExpectedDateOfUploading As String, ByVal ReturnFormName As String, ByVal ExpectedRecords As String, ByVal IsDigitisedByFC As String)
            Me.FC_GetReceiptNumberAsync(FCUserID, FCPwd, Key, LoadFormTableName, ToolID, tinNumber, taxPeriod, du_year, du_month, du_quarter, NoOfchallan, ChallanAmt, PanNo, ExpectedDateOfUploading, ReturnFormName, ExpectedRecords, IsDigitisedByFC, Nothing)
        End Sub
        
        ''' <summary>
        ''' Seventeen strings plus userState. Only userState stays on the client side.
        ''' </summary>
        Public Overloads Sub FC_GetReceiptNumberAsync(ByVal FCUserID As String, ByVal FCPwd As String, ByVal Key As String, ByVal LoadFormTableName As String, ByVal ToolID As String, ByVal tinNumber As String, ByVal taxPeriod As String, ByVal du_year As String, ByVal du_month As String, ByVal du_quarter As String, ByVal NoOfchallan As String, ByVal ChallanAmt As String, ByVal PanNo As String, ByVal ExpectedDateOfUploading As String, ByVal ReturnFormName As String, ByVal ExpectedRecords As String, ByVal IsDigitisedByFC As String, ByVal userState As Object)
            If (Me.FC_GetReceiptNumberOperationCompleted Is Nothing) Then
                Me.FC_GetReceiptNumberOperationCompleted = AddressOf Me.OnFC_GetReceiptNumberOperationCompleted
            End If
            ' The same seventeen values as the blocking call. The earlier warning about misplaced
            ' values holds here too.
            Me.InvokeAsync("FC_GetReceiptNumber", New Object() {FCUserID, FCPwd, Key, LoadFormTableName, ToolID, tinNumber, taxPeriod, du_year, du_month, du_quarter, NoOfchallan, ChallanAmt, PanNo, ExpectedDateOfUploading, ReturnFormName, ExpectedRecords, IsDigitisedByFC}, Me.FC_GetReceiptNumberOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Target of FC_GetReceiptNumberOperationCompleted.
        ''' </summary>
        Private Sub OnFC_GetReceiptNumberOperationCompleted(ByVal arg As Object)
            If (Not (Me.FC_GetReceiptNumberCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises FC_GetReceiptNumberCompleted with the text answer inside Results.
                RaiseEvent FC_GetReceiptNumberCompleted(Me, New FC_GetReceiptNumberCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Returns a DataSet. FormName is the fifth and last argument.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/FC_AcknowledgementReport", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function FC_AcknowledgementReport(ByVal Receipt_no As String, ByVal FCUserId As String, ByVal FcPwd As String, ByVal key As String, ByVal FormName As String) As System.Data.DataSet
            ' Has the same first four positions as FC_TemporaryReceiptReport, but the receipt goes
            ' as Receipt_no instead of ReceiptNo. The element names differ on the wire.
            Dim results() As Object = Me.Invoke("FC_AcknowledgementReport", New Object() {Receipt_no, FCUserId, FcPwd, key, FormName})
            ' Throws InvalidCastException if results(0) is not a DataSet, and returns Nothing when
            ' it is Nothing.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Forwards the five strings with Nothing as userState.
        ''' </summary>
        Public Overloads Sub FC_AcknowledgementReportAsync(ByVal Receipt_no As String, ByVal FCUserId As String, ByVal FcPwd As String, ByVal key As String, ByVal FormName As String)
            Me.FC_AcknowledgementReportAsync(Receipt_no, FCUserId, FcPwd, key, FormName, Nothing)
        End Sub
        
        ''' <summary>
        ''' The acknowledgement DataSet arrives through FC_AcknowledgementReportCompleted.
        ''' </summary>
        Public Overloads Sub FC_AcknowledgementReportAsync(ByVal Receipt_no As String, ByVal FCUserId As String, ByVal FcPwd As String, ByVal key As String, ByVal FormName As String, ByVal userState As Object)
            If (Me.FC_AcknowledgementReportOperationCompleted Is Nothing) Then
                Me.FC_AcknowledgementReportOperationCompleted = AddressOf Me.OnFC_AcknowledgementReportOperationCompleted
            End If
            ' Same five values and order as FC_AcknowledgementReport.
            Me.InvokeAsync("FC_AcknowledgementReport", New Object() {Receipt_no, FCUserId, FcPwd, key, FormName}, Me.FC_AcknowledgementReportOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Target of FC_AcknowledgementReportOperationCompleted.
        ''' </summary>
        Private Sub OnFC_AcknowledgementReportOperationCompleted(ByVal arg As Object)
            If (Not (Me.FC_AcknowledgementReportCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises FC_AcknowledgementReportCompleted with the DataSet inside Results.
                RaiseEvent FC_AcknowledgementReportCompleted(Me, New FC_AcknowledgementReportCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' No parameters; the response is returned as an XmlElement for the caller to read.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Return_live", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Return_live() As System.Xml.XmlElement
            ' Returns Nothing if the server's response holds no element.
            Dim results() As Object = Me.Invoke("Return_live", New Object(-1) {})
            Return CType(results(0),System.Xml.XmlElement)
        End Function
        
        ''' <summary>
        ''' With no operation values, the Nothing userState is the only argument forwarded.
        ''' </summary>
        Public Overloads Sub Return_liveAsync()
            Me.Return_liveAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' userState is the sole parameter.
        ''' </summary>
        Public Overloads Sub Return_liveAsync(ByVal userState As Object)
            If (Me.Return_liveOperationCompleted Is Nothing) Then
                Me.Return_liveOperationCompleted = AddressOf Me.OnReturn_liveOperationCompleted
            End If
            ' The zero-length array here mirrors the blocking Return_live.
            Me.InvokeAsync("Return_live", New Object(-1) {}, Me.Return_liveOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Target of Return_liveOperationCompleted.
        ''' </summary>
        Private Sub OnReturn_liveOperationCompleted(ByVal arg As Object)
            If (Not (Me.Return_liveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises Return_liveCompleted with the XmlElement inside Results.
                RaiseEvent Return_liveCompleted(Me, New Return_liveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes the same six strings as CheckRetundate_before18sep2015. The two differ only in
        ''' operation name and action, so choosing between them is up to the caller; the server's
        ''' text answer comes back unchanged.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/CheckRetundate", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CheckRetundate(ByVal tin_no As String, ByVal taxPeriod As String, ByVal du_year As String, ByVal du_month As String, ByVal du_quarter As String, ByVal checkA1B1 As String) As String
            ' Six strings ending with checkA1B1, which is text rather than a Boolean.
            Dim results() As Object = Me.Invoke("CheckRetundate", New Object() {tin_no, taxPeriod, du_year, du_month, du_quarter, checkA1B1})
            ' The server's text is returned unchanged.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards the six strings with Nothing as userState.
        ''' </summary>
        Public Overloads Sub CheckRetundateAsync(ByVal tin_no As String, ByVal taxPeriod As String, ByVal du_year As String, ByVal du_month As String, ByVal du_quarter As String, ByVal checkA1B1 As String)
            Me.CheckRetundateAsync(tin_no, taxPeriod, du_year, du_month, du_quarter, checkA1B1, Nothing)
        End Sub
        
        ''' <summary>
        ''' The answer arrives through CheckRetundateCompleted, not through the event of the other
        ''' variant.
        ''' </summary>
        Public Overloads Sub CheckRetundateAsync(ByVal tin_no As String, ByVal taxPeriod As String, ByVal du_year As String, ByVal du_month As String, ByVal du_quarter As String, ByVal checkA1B1 As String, ByVal userState As Object)
            If (Me.CheckRetundateOperationCompleted Is Nothing) Then
                Me.CheckRetundateOperationCompleted = AddressOf Me.OnCheckRetundateOperationCompleted
            End If
            ' Same six values and order as CheckRetundate.
            Me.InvokeAsync("CheckRetundate", New Object() {tin_no, taxPeriod, du_year, du_month, du_quarter, checkA1B1}, Me.CheckRetundateOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Target of CheckRetundateOperationCompleted.
        ''' </summary>
        Private Sub OnCheckRetundateOperationCompleted(ByVal arg As Object)
            If (Not (Me.CheckRetundateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises CheckRetundateCompleted with the text answer inside Results.
                RaiseEvent CheckRetundateCompleted(Me, New CheckRetundateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same signature as CheckRetundate. Calling the wrong one compiles without complaint and
        ''' only the server can tell them apart.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/CheckRetundate_before18sep2015", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CheckRetundate_before18sep2015(ByVal tin_no As String, ByVal taxPeriod As String, ByVal du_year As String, ByVal du_month As String, ByVal du_quarter As String, ByVal checkA1B1 As String) As String
            ' The same six values, in the same order, as CheckRetundate. Only the operation name
            ' string differs.
            Dim results() As Object = Me.Invoke("CheckRetundate_before18sep2015", New Object() {tin_no, taxPeriod, du_year, du_month, du_quarter, checkA1B1})
            ' The server's text is returned unchanged.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards the six strings with Nothing as userState.
        ''' </summary>
        Public Overloads Sub CheckRetundate_before18sep2015Async(ByVal tin_no As String, ByVal taxPeriod As String, ByVal du_year As String, ByVal du_month As String, ByVal du_quarter As String, ByVal checkA1B1 As String)
            Me.CheckRetundate_before18sep2015Async(tin_no, taxPeriod, du_year, du_month, du_quarter, checkA1B1, Nothing)
        End Sub
        
        ''' <summary>
        ''' The answer arrives through CheckRetundate_before18sep2015Completed.
        ''' </summary>
        Public Overloads Sub CheckRetundate_before18sep2015Async(ByVal tin_no As String, ByVal taxPeriod As String, ByVal du_year As String, ByVal du_month As String, ByVal du_quarter As String, ByVal checkA1B1 As String, ByVal userState As Object)
            If (Me.CheckRetundate_before18sep2015OperationCompleted Is Nothing) Then
                Me.CheckRetundate_before18sep2015OperationCompleted = AddressOf Me.OnCheckRetundate_before18sep2015OperationCompleted
            End If
            ' Same six values and order as the blocking call of this variant.
            Me.InvokeAsync("CheckRetundate_before18sep2015", New Object() {tin_no, taxPeriod, du_year, du_month, du_quarter, checkA1B1}, Me.CheckRetundate_before18sep2015OperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Target of CheckRetundate_before18sep2015OperationCompleted.
        ''' </summary>
        Private Sub OnCheckRetundate_before18sep2015OperationCompleted(ByVal arg As Object)
            If (Not (Me.CheckRetundate_before18sep2015CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises CheckRetundate_before18sep2015Completed with the text answer inside
                ' Results.
                RaiseEvent CheckRetundate_before18sep2015Completed(Me, New CheckRetundate_before18sep2015CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Fifteen XML sections are sent as separate parameters in a fixed order. The three other
        ''' defaulter variants take the identical list, so arguments can move between them
        ''' unchanged, but each call goes to a different server operation.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/checkdefaulter", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function checkdefaulter(ByVal main As System.Xml.XmlNode, ByVal vatnonvat As System.Xml.XmlNode, ByVal bankdetail As System.Xml.XmlNode, ByVal TAXDETAILS As System.Xml.XmlNode, ByVal TAXDETAILP As System.Xml.XmlNode, ByVal annxA As System.Xml.XmlNode, ByVal annxA1 As System.Xml.XmlNode, ByVal annxA2 As System.Xml.XmlNode, ByVal annxB As System.Xml.XmlNode, ByVal annxB1 As System.Xml.XmlNode, ByVal annxC As System.Xml.XmlNode, ByVal annxD As System.Xml.XmlNode, ByVal annxE As System.Xml.XmlNode, ByVal annxF As System.Xml.XmlNode, ByVal COMMAGENT As System.Xml.XmlNode) As System.Data.DataSet
            ' Fifteen XmlNode values, each sent as its own element. Passing them in the wrong
            ' order compiles, since all share one type.
            Dim results() As Object = Me.Invoke("checkdefaulter", New Object() {main, vatnonvat, bankdetail, TAXDETAILS, TAXDETAILP, annxA, annxA1, annxA2, annxB, annxB1, annxC, annxD, annxE, annxF, COMMAGENT})
            ' Throws InvalidCastException if results(0) is not a DataSet, and returns Nothing when
            ' it is Nothing.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Forwards the fifteen nodes with Nothing as userState.
        ''' </summary>
        Public Overloads Sub checkdefaulterAsync(ByVal main As System.Xml.XmlNode, ByVal vatnonvat As System.Xml.XmlNode, ByVal bankdetail As System.Xml.XmlNode, ByVal TAXDETAILS As System.Xml.XmlNode, ByVal TAXDETAILP As System.Xml.XmlNode, ByVal annxA As System.Xml.XmlNode, ByVal annxA1 As System.Xml.XmlNode, ByVal annxA2 As System.Xml.XmlNode, ByVal annxB As System.Xml.XmlNode, ByVal annxB1 As System.Xml.XmlNode, ByVal annxC As System.Xml.XmlNode, ByVal annxD As System.Xml.XmlNode, ByVal annxE As System.Xml.XmlNode, ByVal annxF As System.Xml.XmlNode, ByVal COMMAGENT As System.Xml.XmlNode)
            Me.checkdefaulterAsync(main, vatnonvat, bankdetail, TAXDETAILS, TAXDETAILP, annxA, annxA1, annxA2, annxB, annxB1, annxC, annxD, annxE, annxF, COMMAGENT, Nothing)
        End Sub
        
        ''' <summary>
        ''' The fifteen nodes are sent in the same order as the blocking call, and the DataSet comes
        ''' back through checkdefaulterCompleted.
        ''' </summary>
        Public Overloads Sub checkdefaulterAsync(ByVal main As System.Xml.XmlNode, ByVal vatnonvat As System.Xml.XmlNode, ByVal bankdetail As System.Xml.XmlNode, ByVal TAXDETAILS As System.Xml.XmlNode, ByVal TAXDETAILP As System.Xml.XmlNode, ByVal annxA As System.Xml.XmlNode, ByVal annxA1 As System.Xml.XmlNode, ByVal annxA2 As System.Xml.XmlNode, ByVal annxB As System.Xml.XmlNode, ByVal annxB1 As System.Xml.XmlNode, ByVal annxC As System.Xml.XmlNode, ByVal annxD As System.Xml.XmlNode, ByVal annxE As System.Xml.XmlNode, ByVal annxF As System.Xml.XmlNode, ByVal COMMAGENT As System.Xml.XmlNode, ByVal userState As Object)
            If (Me.checkdefaulterOperationCompleted Is Nothing) Then
                Me.checkdefaulterOperationCompleted = AddressOf Me.OncheckdefaulterOperationCompleted
            End If
            ' Same fifteen values and order as checkdefaulter.
            Me.InvokeAsync("checkdefaulter", New Object() {main, vatnonvat, bankdetail, TAXDETAILS, TAXDETAILP, annxA, annxA1, annxA2, annxB, annxB1, annxC, annxD, annxE, annxF, COMMAGENT}, Me.checkdefaulterOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Target of checkdefaulterOperationCompleted.
        ''' </summary>
        Private Sub OncheckdefaulterOperationCompleted(ByVal arg As Object)
            If (Not (Me.checkdefaulterCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises checkdefaulterCompleted with the DataSet inside Results.
                RaiseEvent checkdefaulterCompleted(Me, New checkdefaulterCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same parameter list and DataSet return as checkdefaulter. Only the operation name and
        ''' action differ.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/checkdefaulter_17apr6pm", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function checkdefaulter_17apr6pm(ByVal main As System.Xml.XmlNode, ByVal vatnonvat As System.Xml.XmlNode, ByVal bankdetail As System.Xml.XmlNode, ByVal TAXDETAILS As System.Xml.XmlNode, ByVal TAXDETAILP As System.Xml.XmlNode, ByVal annxA As System.Xml.XmlNode, ByVal annxA1 As System.Xml.XmlNode, ByVal annxA2 As System.Xml.XmlNode, ByVal annxB As System.Xml.XmlNode, ByVal annxB1 As System.Xml.XmlNode, ByVal annxC As System.Xml.XmlNode, ByVal annxD As System.Xml.XmlNode, ByVal annxE As System.Xml.XmlNode, ByVal annxF As System.Xml.XmlNode, ByVal COMMAGENT As System.Xml.XmlNode) As System.Data.DataSet
            ' The array matches checkdefaulter's; only the name string picks the server operation.
            Dim results() As Object = Me.Invoke("checkdefaulter_17apr6pm", New Object() {main, vatnonvat, bankdetail, TAXDETAILS, TAXDETAILP, annxA, annxA1, annxA2, annxB, annxB1, annxC, annxD, annxE, annxF, COMMAGENT})
            ' Throws InvalidCastException if results(0) is not a DataSet, and returns Nothing when
            ' it is Nothing.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Forwards the fifteen nodes with Nothing as userState.
        ''' </summary>
        Public Overloads Sub checkdefaulter_17apr6pmAsync(ByVal main As System.Xml.XmlNode, ByVal vatnonvat As System.Xml.XmlNode, ByVal bankdetail As System.Xml.XmlNode, ByVal TAXDETAILS As System.Xml.XmlNode, ByVal TAXDETAILP As System.Xml.XmlNode, ByVal annxA As System.Xml.XmlNode, ByVal annxA1 As System.Xml.XmlNode, ByVal annxA2 As System.Xml.XmlNode, ByVal annxB As System.Xml.XmlNode, ByVal annxB1 As System.Xml.XmlNode, ByVal annxC As System.Xml.XmlNode, ByVal annxD As System.Xml.XmlNode, ByVal annxE As System.Xml.XmlNode, ByVal annxF As System.Xml.XmlNode, ByVal COMMAGENT As System.Xml.XmlNode)
            Me.checkdefaulter_17apr6pmAsync(main, vatnonvat, bankdetail, TAXDETAILS, TAXDETAILP, annxA, annxA1, annxA2, annxB, annxB1, annxC, annxD, annxE, annxF, COMMAGENT, Nothing)
        End Sub
        
        ''' <summary>
        ''' Results arrive through checkdefaulter_17apr6pmCompleted, not checkdefaulterCompleted.
        ''' </summary>
        Public Overloads Sub checkdefaulter_17apr6pmAsync(ByVal main As System.Xml.XmlNode, ByVal vatnonvat As System.Xml.XmlNode, ByVal bankdetail As System.Xml.XmlNode, ByVal TAXDETAILS As System.Xml.XmlNode, ByVal TAXDETAILP As System.Xml.XmlNode, ByVal annxA As System.Xml.XmlNode, ByVal annxA1 As System.Xml.XmlNode, ByVal annxA2 As System.Xml.XmlNode, ByVal annxB As System.Xml.XmlNode, ByVal annxB1 As System.Xml.XmlNode, ByVal annxC As System.Xml.XmlNode, ByVal annxD As System.Xml.XmlNode, ByVal annxE As System.Xml.XmlNode, ByVal annxF As System.Xml.XmlNode, ByVal COMMAGENT As System.Xml.XmlNode, ByVal userState As Object)
            If (Me.checkdefaulter_17apr6pmOperationCompleted Is Nothing) Then
                Me.checkdefaulter_17apr6pmOperationCompleted = AddressOf Me.Oncheckdefaulter_17apr6pmOperationCompleted
            End If
            ' Same fifteen values and order as the blocking call of this variant.
            Me.InvokeAsync("checkdefaulter_17apr6pm", New Object() {main, vatnonvat, bankdetail, TAXDETAILS, TAXDETAILP, annxA, annxA1, annxA2, annxB, annxB1, annxC, annxD, annxE, annxF, COMMAGENT}, Me.checkdefaulter_17apr6pmOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Target of checkdefaulter_17apr6pmOperationCompleted.
        ''' </summary>
        Private Sub Oncheckdefaulter_17apr6pmOperationCompleted(ByVal arg As Object)
            If (Not (Me.checkdefaulter_17apr6pmCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises checkdefaulter_17apr6pmCompleted with the DataSet inside Results.
                RaiseEvent checkdefaulter_17apr6pmCompleted(Me, New checkdefaulter_17apr6pmCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same parameter list and DataSet return as checkdefaulter. Only the operation name and
        ''' action differ.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/checkdefaulter_before17apr2015", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function checkdefaulter_before17apr2015(ByVal main As System.Xml.XmlNode, ByVal vatnonvat As System.Xml.XmlNode, ByVal bankdetail As System.Xml.XmlNode, ByVal TAXDETAILS As System.Xml.XmlNode, ByVal TAXDETAILP As System.Xml.XmlNode, ByVal annxA As System.Xml.XmlNode, ByVal annxA1 As System.Xml.XmlNode, ByVal annxA2 As System.Xml.XmlNode, ByVal annxB As System.Xml.XmlNode, ByVal annxB1 As System.Xml.XmlNode, ByVal annxC As System.Xml.XmlNode, ByVal annxD As System.Xml.XmlNode, ByVal annxE As System.Xml.XmlNode, ByVal annxF As System.Xml.XmlNode, ByVal COMMAGENT As System.Xml.XmlNode) As System.Data.DataSet
            ' The array matches checkdefaulter's; only the name string picks the server operation.
            Dim results() As Object = Me.Invoke("checkdefaulter_before17apr2015", New Object() {main, vatnonvat, bankdetail, TAXDETAILS, TAXDETAILP, annxA, annxA1, annxA2, annxB, annxB1, annxC, annxD, annxE, annxF, COMMAGENT})
            ' Throws InvalidCastException if results(0) is not a DataSet, and returns Nothing when
            ' it is Nothing.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Forwards the fifteen nodes with Nothing as userState.
        ''' </summary>
        Public Overloads Sub checkdefaulter_before17apr2015Async(ByVal main As System.Xml.XmlNode, ByVal vatnonvat As System.Xml.XmlNode, ByVal bankdetail As System.Xml.XmlNode, ByVal TAXDETAILS As System.Xml.XmlNode, ByVal TAXDETAILP As System.Xml.XmlNode, ByVal annxA As System.Xml.XmlNode, ByVal annxA1 As System.Xml.XmlNode, ByVal annxA2 As System.Xml.XmlNode, ByVal annxB As System.Xml.XmlNode, ByVal annxB1 As System.Xml.XmlNode, ByVal annxC As System.Xml.XmlNode, ByVal annxD As System.Xml.XmlNode, ByVal annxE As System.Xml.XmlNode, ByVal annxF As System.Xml.XmlNode, ByVal COMMAGENT As System.Xml.XmlNode)
            Me.checkdefaulter_before17apr2015Async(main, vatnonvat, bankdetail, TAXDETAILS, TAXDETAILP, annxA, annxA1, annxA2, annxB, annxB1, annxC, annxD, annxE, annxF, COMMAGENT, Nothing)
        End Sub
        
        ''' <summary>
        ''' Results arrive through checkdefaulter_before17apr2015Completed.
        ''' </summary>
        Public Overloads Sub checkdefaulter_before17apr2015Async(ByVal main As System.Xml.XmlNode, ByVal vatnonvat As System.Xml.XmlNode, ByVal bankdetail As System.Xml.XmlNode, ByVal TAXDETAILS As System.Xml.XmlNode, ByVal TAXDETAILP As System.Xml.XmlNode, ByVal annxA As System.Xml.XmlNode, ByVal annxA1 As System.Xml.XmlNode, ByVal annxA2 As System.Xml.XmlNode, ByVal annxB As System.Xml.XmlNode, ByVal annxB1 As System.Xml.XmlNode, ByVal annxC As System.Xml.XmlNode, ByVal annxD As System.Xml.XmlNode, ByVal annxE As System.Xml.XmlNode, ByVal annxF As System.Xml.XmlNode, ByVal COMMAGENT As System.Xml.XmlNode, ByVal userState As Object)
            If (Me.checkdefaulter_before17apr2015OperationCompleted Is Nothing) Then
                Me.checkdefaulter_before17apr2015OperationCompleted = AddressOf Me.Oncheckdefaulter_before17apr2015OperationCompleted
            End If
            ' Same fifteen values and order as the blocking call of this variant.
            Me.InvokeAsync("checkdefaulter_before17apr2015", New Object() {main, vatnonvat, bankdetail, TAXDETAILS, TAXDETAILP, annxA, annxA1, annxA2, annxB, annxB1, annxC, annxD, annxE, annxF, COMMAGENT}, Me.checkdefaulter_before17apr2015OperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Target of checkdefaulter_before17apr2015OperationCompleted.
        ''' </summary>
        Private Sub Oncheckdefaulter_before17apr2015OperationCompleted(ByVal arg As Object)
            If (Not (Me.checkdefaulter_before17apr2015CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises checkdefaulter_before17apr2015Completed with the DataSet inside Results.
                RaiseEvent checkdefaulter_before17apr2015Completed(Me, New checkdefaulter_before17apr2015CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same parameter list and DataSet return as checkdefaulter. Only the operation name and
        ''' action differ.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/checkdefaulter_old16april", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function checkdefaulter_old16april(ByVal main As System.Xml.XmlNode, ByVal vatnonvat As System.Xml.XmlNode, ByVal bankdetail As System.Xml.XmlNode, ByVal TAXDETAILS As System.Xml.XmlNode, ByVal TAXDETAILP As System.Xml.XmlNode, ByVal annxA As System.Xml.XmlNode, ByVal annxA1 As System.Xml.XmlNode, ByVal annxA2 As System.Xml.XmlNode, ByVal annxB As System.Xml.XmlNode, ByVal annxB1 As System.Xml.XmlNode, ByVal annxC As System.Xml.XmlNode, ByVal annxD As System.Xml.XmlNode, ByVal annxE As System.Xml.XmlNode, ByVal annxF As System.Xml.XmlNode, ByVal COMMAGENT As System.Xml.XmlNode) As System.Data.DataSet
            ' The array matches checkdefaulter's; only the name string picks the server operation.
            Dim results() As Object = Me.Invoke("checkdefaulter_old16april", New Object() {main, vatnonvat, bankdetail, TAXDETAILS, TAXDETAILP, annxA, annxA1, annxA2, annxB, annxB1, annxC, annxD, annxE, annxF, COMMAGENT})
            ' Throws InvalidCastException if results(0) is not a DataSet, and returns Nothing when
            ' it is Nothing.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Forwards the fifteen nodes with Nothing as userState.
        ''' </summary>
        Public Overloads Sub checkdefaulter_old16aprilAsync(ByVal main As System.Xml.XmlNode, ByVal vatnonvat As System.Xml.XmlNode, ByVal bankdetail As System.Xml.XmlNode, ByVal TAXDETAILS As System.Xml.XmlNode, ByVal TAXDETAILP As System.Xml.XmlNode, ByVal annxA As System.Xml.XmlNode, ByVal annxA1 As System.Xml.XmlNode, ByVal annxA2 As System.Xml.XmlNode, ByVal annxB As System.Xml.XmlNode, ByVal annxB1 As System.Xml.XmlNode, ByVal annxC As System.Xml.XmlNode, ByVal annxD As System.Xml.XmlNode, ByVal annxE As System.Xml.XmlNode, ByVal annxF As System.Xml.XmlNode, ByVal COMMAGENT As System.Xml.XmlNode)
            Me.checkdefaulter_old16aprilAsync(main, vatnonvat, bankdetail, TAXDETAILS, TAXDETAILP, annxA, annxA1, annxA2, annxB, annxB1, annxC, annxD, annxE, annxF, COMMAGENT, Nothing)
        End Sub
        
        ''' <summary>
        ''' Results arrive through checkdefaulter_old16aprilCompleted.
        ''' </summary>
        Public Overloads Sub checkdefaulter_old16aprilAsync(ByVal main As System.Xml.XmlNode, ByVal vatnonvat As System.Xml.XmlNode, ByVal bankdetail As System.Xml.XmlNode, ByVal TAXDETAILS As System.Xml.XmlNode, ByVal TAXDETAILP As System.Xml.XmlNode, ByVal annxA As System.Xml.XmlNode, ByVal annxA1 As System.Xml.XmlNode, ByVal annxA2 As System.Xml.XmlNode, ByVal annxB As System.Xml.XmlNode, ByVal annxB1 As System.Xml.XmlNode, ByVal annxC As System.Xml.XmlNode, ByVal annxD As System.Xml.XmlNode, ByVal annxE As System.Xml.XmlNode, ByVal annxF As System.Xml.XmlNode, ByVal COMMAGENT As System.Xml.XmlNode, ByVal userState As Object)
            If (Me.checkdefaulter_old16aprilOperationCompleted Is Nothing) Then
                Me.checkdefaulter_old16aprilOperationCompleted = AddressOf Me.Oncheckdefaulter_old16aprilOperationCompleted
            End If
            ' Same fifteen values and order as the blocking call of this variant.
            Me.InvokeAsync("checkdefaulter_old16april", New Object() {main, vatnonvat, bankdetail, TAXDETAILS, TAXDETAILP, annxA, annxA1, annxA2, annxB, annxB1, annxC, annxD, annxE, annxF, COMMAGENT}, Me.checkdefaulter_old16aprilOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Target of checkdefaulter_old16aprilOperationCompleted.
        ''' </summary>
        Private Sub Oncheckdefaulter_old16aprilOperationCompleted(ByVal arg As Object)
            If (Not (Me.checkdefaulter_old16aprilCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises checkdefaulter_old16aprilCompleted with the DataSet inside Results.
                RaiseEvent checkdefaulter_old16aprilCompleted(Me, New checkdefaulter_old16aprilCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' arrs is sent as an XML array of strings after the six identifying fields, and a Boolean
        ''' comes back.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Isdefaulter", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Isdefaulter(ByVal receipt_no As String, ByVal tin_no As String, ByVal taxPeriod As String, ByVal du_year As String, ByVal du_month As String, ByVal du_quarter As String, ByVal arrs() As String) As Boolean
            ' The array is passed as one element of the object array, not spread into separate
            ' values, so it stays aligned with the parameter list.
            Dim results() As Object = Me.Invoke("Isdefaulter", New Object() {receipt_no, tin_no, taxPeriod, du_year, du_month, du_quarter, arrs})
            ' The Boolean answer is returned, with Nothing read as False.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState, like every overload without userState.
        ''' </summary>
        Public Overloads Sub IsdefaulterAsync(ByVal receipt_no As String, ByVal tin_no As String, ByVal taxPeriod As String, ByVal du_year As String, ByVal du_month As String, ByVal du_quarter As String, ByVal arrs() As String)
            Me.IsdefaulterAsync(receipt_no, tin_no, taxPeriod, du_year, du_month, du_quarter, arrs, Nothing)
        End Sub
        
        ''' <summary>
        ''' Six strings and the string array, then userState. Only userState stays on the client
        ''' side.
        ''' </summary>
        Public Overloads Sub IsdefaulterAsync(ByVal receipt_no As String, ByVal tin_no As String, ByVal taxPeriod As String, ByVal du_year As String, ByVal du_month As String, ByVal du_quarter As String, ByVal arrs() As String, ByVal userState As Object)
            If (Me.IsdefaulterOperationCompleted Is Nothing) Then
                Me.IsdefaulterOperationCompleted = AddressOf Me.OnIsdefaulterOperationCompleted
            End If
            ' arrs is again one element of the object array, in the same seventh position as the
            ' blocking call.
            Me.InvokeAsync("Isdefaulter", New Object() {receipt_no, tin_no, taxPeriod, du_year, du_month, du_quarter, arrs}, Me.IsdefaulterOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Target of IsdefaulterOperationCompleted.
        ''' </summary>
        Private Sub OnIsdefaulterOperationCompleted(ByVal arg As Object)
            If (Not (Me.IsdefaulterCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises IsdefaulterCompleted with the Boolean inside Results.
                RaiseEvent IsdefaulterCompleted(Me, New IsdefaulterCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The base CancelAsync is protected; this makes it callable from outside. Pass the same
        ''' userState object given to the Async overload. Calls started without one were given
        ''' Nothing.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' Forwards the token unchanged. This class keeps no record of pending calls of its
            ' own, so all matching happens in the base.
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Used by the constructor and by the Url setter to decide whether default credentials
        ''' should follow an address change. The name notwithstanding, it tests a host and port, not
        ''' a file path.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Nothing, and the String.Empty instance itself, return False here instead of reaching
            ' the Uri constructor. This is what lets the first Url assignment in the constructor
            ' pass while the base holds no address yet.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' New Uri throws UriFormatException for a relative or malformed address. A bad
            ' configured address therefore makes the constructor throw. In the Url setter, the new
            ' value is parsed here only when the two earlier conditions already hold.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' Both parts must hold. A host named localhost with port 8080 gives True. The same
            ' host with no port gives 80 for http, which is below 1024, so False. Port 1024 passes
            ' and 1023 does not. A numeric loopback address has a different host text and gives
            ' False.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                ' A True result is what lets the constructor switch on default credentials, and
                ' lets the Url setter later switch them off.
                Return true
            End If
            ' Remote hosts, low ports and every other parsed address end here.
            Return false
        End Function
    End Class
    
End Namespace
