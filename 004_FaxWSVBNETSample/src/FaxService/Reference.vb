' Wraps a SOAP fax web service behind a client class whose methods send faxes, send broadcasts,
' query job status, cancel jobs and list cover pages. Each operation comes in a blocking form and
' an asynchronous form. The blocking form calls Invoke and unpacks the response array into the
' return value and the ByRef outputs. The asynchronous form calls InvokeAsync with a cached
' completion delegate, and that delegate raises a typed Completed event when the call finishes.
' The constructor, Url and UseDefaultCredentials share one flag, and the three work together to
' decide whether default Windows credentials go with requests to a local development endpoint.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace FaxService
    
    ''' <summary>
    ''' The binding attribute ties the class to the FaxWS binding in the WSDL namespace shown.
    ''' SoapHttpClientProtocol builds the SOAP envelopes, sends them over HTTP and parses the
    ''' replies. DebuggerStepThrough makes the debugger step over these members instead of into
    ''' them.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1586.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="FaxWS", [Namespace]:="https://ws.velraro.com/fax/v5/FaxWS.wsdl")>  _
    Public Class FaxWS
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Each OperationCompleted field stays Nothing until the first asynchronous call of its
        ''' operation. That call creates the delegate, and every later call of the same operation
        ''' reuses it. The fields below follow the same rule, one per operation.
        ''' </summary>
        Private SimpleSendFaxOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SimpleGetFaxStatusOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SendFaxOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SendFaxExOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SendFaxBroadcastOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SendFaxBroadcastExOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetFaxStatusOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetRealTimeFaxStatusOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetRealTimeFaxStatusExOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetFaxBroadcastReportOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CancelFaxOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetFaxCoverListOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' True once a caller has chosen the credential setting, or once the constructor found a
        ''' non-local endpoint. While it is False, the Url setter may switch default credentials off
        ''' again.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        '''<remarks/>
        Public Sub New()
            ' The base constructor must run first, so that the Url and credential properties set
            ' below exist on the protocol object.
            MyBase.New
            ' The endpoint address comes from application settings. Changing the service location
            ' therefore needs no code change, and the Url setter below still applies.
            Me.Url = My.MySettings.Default.FaxWSVBNETSample_FaxService_FaxWS
            ' A local endpoint on a high port gets the current user's Windows credentials
            ' automatically. The flag stays False, so this is treated as a default rather than a
            ' caller's choice.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                ' Left False so that a later move to a non-local Url can undo the automatic
                ' credential setting.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' A remote endpoint gets no automatic credentials. The flag is set True so that
                ' later Url changes never touch UseDefaultCredentials.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows the base Url so that each change of address can re-check the credential rule
        ''' before it takes effect.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes through MyBase rather than the shadowing property, so the explicit
                    ' flag stays False and this still counts as an automatic choice.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The address is stored after the check, because the check compares the old base
                ' Url with the new value.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shadows the base property so that any assignment by a caller is recorded as explicit and
        ''' the Url setter stops overriding it.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' Set even when the value equals the current one. Once a caller assigns this
                ' property, a later Url change never alters it.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        '''<remarks/>
        Public Event SimpleSendFaxCompleted As SimpleSendFaxCompletedEventHandler
        
        '''<remarks/>
        Public Event SimpleGetFaxStatusCompleted As SimpleGetFaxStatusCompletedEventHandler
        
        '''<remarks/>
        Public Event SendFaxCompleted As SendFaxCompletedEventHandler
        
        '''<remarks/>
        Public Event SendFaxExCompleted As SendFaxExCompletedEventHandler
        
        '''<remarks/>
        Public Event SendFaxBroadcastCompleted As SendFaxBroadcastCompletedEventHandler
        
        '''<remarks/>
        Public Event SendFaxBroadcastExCompleted As SendFaxBroadcastExCompletedEventHandler
        
        '''<remarks/>
        Public Event GetFaxStatusCompleted As GetFaxStatusCompletedEventHandler
        
        '''<remarks/>
        Public Event GetRealTimeFaxStatusCompleted As GetRealTimeFaxStatusCompletedEventHandler
        
        '''<remarks/>
        Public Event GetRealTimeFaxStatusExCompleted As GetRealTimeFaxStatusExCompletedEventHandler
        
        '''<remarks/>
        Public Event GetFaxBroadcastReportCompleted As GetFaxBroadcastReportCompletedEventHandler
        
        '''<remarks/>
        Public Event CancelFaxCompleted As CancelFaxCompletedEventHandler
        
        '''<remarks/>
        Public Event GetFaxCoverListCompleted As GetFaxCoverListCompletedEventHandler
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="urn:FaxWS", ResponseElementName:="SimpleFaxSendResponse", ResponseNamespace:="urn:FaxWS", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SimpleSendFax(ByVal UserID As String, ByVal strPIN As String, ByVal RecipientName As String, ByVal FaxNumber As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal TIFFJobFile() As Byte) As <System.Xml.Serialization.XmlElementAttribute("return")> String
            ' Invoke serializes the listed inputs as a wrapped, literal document request and sends
            ' it. It returns the response parts in declared order: element 0 is the "return"
            ' value, followed by any output parameters. A SOAP fault or transport failure surfaces
            ' as an exception.
            Dim results() As Object = Me.Invoke("SimpleSendFax", New Object() {UserID, strPIN, RecipientName, FaxNumber, TIFFJobFile})
            ' A missing return element comes back as Nothing, and VB converts Nothing to an empty
            ' string reference here. The byte array was sent as base64 text.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SimpleSendFaxAsync(ByVal UserID As String, ByVal strPIN As String, ByVal RecipientName As String, ByVal FaxNumber As String, ByVal TIFFJobFile() As Byte)
            ' Passes Nothing as userState. Completions from calls started this way all carry the
            ' same Nothing token and cannot be told apart.
            Me.SimpleSendFaxAsync(UserID, strPIN, RecipientName, FaxNumber, TIFFJobFile, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SimpleSendFaxAsync(ByVal UserID As String, ByVal strPIN As String, ByVal RecipientName As String, ByVal FaxNumber As String, ByVal TIFFJobFile() As Byte, ByVal userState As Object)
            ' The delegate is created on first use and then cached, so repeated calls do not
            ' allocate a new callback each time.
            If (Me.SimpleSendFaxOperationCompleted Is Nothing) Then
                Me.SimpleSendFaxOperationCompleted = AddressOf Me.OnSimpleSendFaxOperationCompleted
            End If
            ' InvokeAsync returns at once. The callback runs later through the synchronization
            ' context captured at this call, which is usually the UI thread in a forms
            ' application. userState is the token that CancelAsync uses to cancel this call.
            Me.InvokeAsync("SimpleSendFax", New Object() {UserID, strPIN, RecipientName, FaxNumber, TIFFJobFile}, Me.SimpleSendFaxOperationCompleted, userState)
        End Sub
        
        Private Sub OnSimpleSendFaxOperationCompleted(ByVal arg As Object)
            ' SimpleSendFaxCompletedEvent is the hidden backing field that VB creates for the
            ' event. When no handler is attached, the result, including any error, is silently
            ' dropped.
            If (Not (Me.SimpleSendFaxCompletedEvent) Is Nothing) Then
                ' The argument is always the InvokeCompletedEventArgs that InvokeAsync passes to
                ' its callback, so this cast relies on that contract.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are handed through unchanged. Handlers
                ' should check Error and Cancelled before they read the result.
                RaiseEvent SimpleSendFaxCompleted(Me, New SimpleSendFaxCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="urn:FaxWS", ResponseElementName:="SimpleFaxStatusResponse", ResponseNamespace:="urn:FaxWS", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SimpleGetFaxStatus(ByVal UserID As String, ByVal strPIN As String, ByVal JobId As String) As <System.Xml.Serialization.XmlElementAttribute("return")> Long
            ' JobId identifies one earlier submission. The response element expected is
            ' SimpleFaxStatusResponse, named in the method attribute, not one derived from the
            ' method name.
            Dim results() As Object = Me.Invoke("SimpleGetFaxStatus", New Object() {UserID, strPIN, JobId})
            ' The status arrives as a single Long in element 0. There are no output parameters,
            ' and a missing value converts to 0.
            Return CType(results(0),Long)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SimpleGetFaxStatusAsync(ByVal UserID As String, ByVal strPIN As String, ByVal JobId As String)
            ' Forwards with a Nothing userState, so the completion cannot be matched to a
            ' particular request.
            Me.SimpleGetFaxStatusAsync(UserID, strPIN, JobId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SimpleGetFaxStatusAsync(ByVal UserID As String, ByVal strPIN As String, ByVal JobId As String, ByVal userState As Object)
            If (Me.SimpleGetFaxStatusOperationCompleted Is Nothing) Then
                Me.SimpleGetFaxStatusOperationCompleted = AddressOf Me.OnSimpleGetFaxStatusOperationCompleted
            End If
            ' Only the three inputs go on the wire. The status comes back through the completion
            ' event, not through a return value.
            Me.InvokeAsync("SimpleGetFaxStatus", New Object() {UserID, strPIN, JobId}, Me.SimpleGetFaxStatusOperationCompleted, userState)
        End Sub
        
        Private Sub OnSimpleGetFaxStatusOperationCompleted(ByVal arg As Object)
            ' Like every completion handler here, it does nothing unless at least one handler is
            ' attached to the matching event.
            If (Not (Me.SimpleGetFaxStatusCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SimpleGetFaxStatusCompleted(Me, New SimpleGetFaxStatusCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="urn:FaxWS", ResponseElementName:="FaxSendResponse", ResponseNamespace:="urn:FaxWS", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SendFax(ByVal UserID As String, ByVal strPIN As String, <System.Xml.Serialization.XmlArrayItemAttribute("item")> ByVal Recipients() As FaxJobRecipient, <System.Xml.Serialization.XmlArrayItemAttribute("item")> ByVal FaxJobFiles() As FaxJobFile, <System.Xml.Serialization.XmlArrayItemAttribute("item")> ByRef FaxJobIds() As FaxJobId, ByRef TTFP As Long, ByRef WSError As WSError) As <System.Xml.Serialization.XmlElementAttribute("return")> Boolean
            ' The ByRef parameters FaxJobIds, TTFP and WSError are not sent. Whatever they hold
            ' before the call is overwritten from the response. Each Recipients and FaxJobFiles
            ' entry is serialized as an "item" element.
            Dim results() As Object = Me.Invoke("SendFax", New Object() {UserID, strPIN, Recipients, FaxJobFiles})
            ' The response order is fixed: element 0 is the success flag, 1 the job ids, 2 TTFP
            ' and 3 WSError. Reordering these casts would mismatch types and throw
            ' InvalidCastException.
            FaxJobIds = CType(results(1),FaxJobId())
            TTFP = CType(results(2),Long)
            WSError = CType(results(3),WSError)
            ' The Boolean result is returned last, after all outputs are assigned, so callers can
            ' read WSError whether the flag is True or False.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SendFaxAsync(ByVal UserID As String, ByVal strPIN As String, ByVal Recipients() As FaxJobRecipient, ByVal FaxJobFiles() As FaxJobFile)
            ' Uses the same four inputs as SendFax. The output values arrive only through
            ' SendFaxCompleted.
            Me.SendFaxAsync(UserID, strPIN, Recipients, FaxJobFiles, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SendFaxAsync(ByVal UserID As String, ByVal strPIN As String, ByVal Recipients() As FaxJobRecipient, ByVal FaxJobFiles() As FaxJobFile, ByVal userState As Object)
            If (Me.SendFaxOperationCompleted Is Nothing) Then
                Me.SendFaxOperationCompleted = AddressOf Me.OnSendFaxOperationCompleted
            End If
            ' The async request omits the ByRef outputs, exactly as the blocking form does.
            Me.InvokeAsync("SendFax", New Object() {UserID, strPIN, Recipients, FaxJobFiles}, Me.SendFaxOperationCompleted, userState)
        End Sub
        
        Private Sub OnSendFaxOperationCompleted(ByVal arg As Object)
            ' The event args receive the whole Results array, which has the same four-element
            ' layout as the blocking SendFax.
            If (Not (Me.SendFaxCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SendFaxCompleted(Me, New SendFaxCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="urn:FaxWS", ResponseElementName:="FaxSendExResponse", ResponseNamespace:="urn:FaxWS", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SendFaxEx(ByVal UserID As String, ByVal strPIN As String, <System.Xml.Serialization.XmlArrayItemAttribute("item")> ByVal Recipients() As FaxJobRecipient, <System.Xml.Serialization.XmlArrayItemAttribute("item")> ByVal FaxJobFiles() As FaxJobFile, ByVal JobDetails As FaxJob, <System.Xml.Serialization.XmlArrayItemAttribute("item")> ByRef FaxJobIds() As FaxJobId, ByRef TTFP As Long, ByRef WSError As WSError) As <System.Xml.Serialization.XmlElementAttribute("return")> Boolean
            ' Same as SendFax, with a JobDetails object added as a fifth request part. The
            ' response layout is unchanged: flag, job ids, TTFP, WSError.
            Dim results() As Object = Me.Invoke("SendFaxEx", New Object() {UserID, strPIN, Recipients, FaxJobFiles, JobDetails})
            FaxJobIds = CType(results(1),FaxJobId())
            TTFP = CType(results(2),Long)
            WSError = CType(results(3),WSError)
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SendFaxExAsync(ByVal UserID As String, ByVal strPIN As String, ByVal Recipients() As FaxJobRecipient, ByVal FaxJobFiles() As FaxJobFile, ByVal JobDetails As FaxJob)
            ' Forwards with Nothing as userState, keeping the five request parts in the same order
            ' as the blocking call.
            Me.SendFaxExAsync(UserID, strPIN, Recipients, FaxJobFiles, JobDetails, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SendFaxExAsync(ByVal UserID As String, ByVal strPIN As String, ByVal Recipients() As FaxJobRecipient, ByVal FaxJobFiles() As FaxJobFile, ByVal JobDetails As FaxJob, ByVal userState As Object)
            If (Me.SendFaxExOperationCompleted Is Nothing) Then
                Me.SendFaxExOperationCompleted = AddressOf Me.OnSendFaxExOperationCompleted
            End If
            ' The order of parts in the object array must match the parameter order in the method
            ' signature, because the serializer maps them by position.
            Me.InvokeAsync("SendFaxEx", New Object() {UserID, strPIN, Recipients, FaxJobFiles, JobDetails}, Me.SendFaxExOperationCompleted, userState)
        End Sub
        
        Private Sub OnSendFaxExOperationCompleted(ByVal arg As Object)
            If (Not (Me.SendFaxExCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SendFaxExCompleted(Me, New SendFaxExCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="urn:FaxWS", ResponseElementName:="FaxBroadcastResponse", ResponseNamespace:="urn:FaxWS", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SendFaxBroadcast(ByVal UserID As String, ByVal strPIN As String, <System.Xml.Serialization.XmlArrayItemAttribute("item")> ByVal Recipients() As FaxJobRecipient, <System.Xml.Serialization.XmlArrayItemAttribute("item")> ByVal FaxJobFiles() As FaxJobFile, ByVal JobDetails As FaxBroadcastJob, ByRef FaxJobId As String, ByRef WSError As WSError) As <System.Xml.Serialization.XmlElementAttribute("return")> Boolean
            ' A broadcast yields one job id string rather than an array, and has no TTFP output.
            ' The response is therefore three elements: flag, job id, WSError.
            Dim results() As Object = Me.Invoke("SendFaxBroadcast", New Object() {UserID, strPIN, Recipients, FaxJobFiles, JobDetails})
            ' Element 1 is a plain string here, not a FaxJobId array as in SendFax.
            FaxJobId = CType(results(1),String)
            WSError = CType(results(2),WSError)
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SendFaxBroadcastAsync(ByVal UserID As String, ByVal strPIN As String, ByVal Recipients() As FaxJobRecipient, ByVal FaxJobFiles() As FaxJobFile, ByVal JobDetails As FaxBroadcastJob)
            Me.SendFaxBroadcastAsync(UserID, strPIN, Recipients, FaxJobFiles, JobDetails, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SendFaxBroadcastAsync(ByVal UserID As String, ByVal strPIN As String, ByVal Recipients() As FaxJobRecipient, ByVal FaxJobFiles() As FaxJobFile, ByVal JobDetails As FaxBroadcastJob, ByVal userState As Object)
            If (Me.SendFaxBroadcastOperationCompleted Is Nothing) Then
                Me.SendFaxBroadcastOperationCompleted = AddressOf Me.OnSendFaxBroadcastOperationCompleted
            End If
            ' JobDetails has the broadcast-specific type, so a FaxJob from SendFaxEx cannot be
            ' passed here.
            Me.InvokeAsync("SendFaxBroadcast", New Object() {UserID, strPIN, Recipients, FaxJobFiles, JobDetails}, Me.SendFaxBroadcastOperationCompleted, userState)
        End Sub
        
        Private Sub OnSendFaxBroadcastOperationCompleted(ByVal arg As Object)
            If (Not (Me.SendFaxBroadcastCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SendFaxBroadcastCompleted(Me, New SendFaxBroadcastCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="urn:FaxWS", ResponseElementName:="FaxBroadcastExResponse", ResponseNamespace:="urn:FaxWS", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SendFaxBroadcastEx(ByVal UserID As String, ByVal strPIN As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal CSVFile() As Byte, <System.Xml.Serialization.XmlArrayItemAttribute("item")> ByVal FaxJobFiles() As FaxJobFile, ByVal JobDetails As FaxBroadcastJob, ByRef FaxJobId As String, ByRef WSError As WSError) As <System.Xml.Serialization.XmlElementAttribute("return")> Boolean
            ' The recipients are supplied as raw CSV bytes, sent base64 encoded, instead of a
            ' FaxJobRecipient array. The response layout matches SendFaxBroadcast.
            Dim results() As Object = Me.Invoke("SendFaxBroadcastEx", New Object() {UserID, strPIN, CSVFile, FaxJobFiles, JobDetails})
            FaxJobId = CType(results(1),String)
            WSError = CType(results(2),WSError)
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SendFaxBroadcastExAsync(ByVal UserID As String, ByVal strPIN As String, ByVal CSVFile() As Byte, ByVal FaxJobFiles() As FaxJobFile, ByVal JobDetails As FaxBroadcastJob)
            Me.SendFaxBroadcastExAsync(UserID, strPIN, CSVFile, FaxJobFiles, JobDetails, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SendFaxBroadcastExAsync(ByVal UserID As String, ByVal strPIN As String, ByVal CSVFile() As Byte, ByVal FaxJobFiles() As FaxJobFile, ByVal JobDetails As FaxBroadcastJob, ByVal userState As Object)
            If (Me.SendFaxBroadcastExOperationCompleted Is Nothing) Then
                Me.SendFaxBroadcastExOperationCompleted = AddressOf Me.OnSendFaxBroadcastExOperationCompleted
            End If
            ' The CSV byte array is passed as is, and the serializer base64-encodes it in the
            ' request.
            Me.InvokeAsync("SendFaxBroadcastEx", New Object() {UserID, strPIN, CSVFile, FaxJobFiles, JobDetails}, Me.SendFaxBroadcastExOperationCompleted, userState)
        End Sub
        
        Private Sub OnSendFaxBroadcastExOperationCompleted(ByVal arg As Object)
            If (Not (Me.SendFaxBroadcastExCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SendFaxBroadcastExCompleted(Me, New SendFaxBroadcastExCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="urn:FaxWS", ResponseElementName:="FaxStatusResponse", ResponseNamespace:="urn:FaxWS", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetFaxStatus(ByVal UserID As String, ByVal strPIN As String, <System.Xml.Serialization.XmlArrayItemAttribute("item")> ByVal FaxJobIds() As FaxJobId, <System.Xml.Serialization.XmlArrayItemAttribute("item")> ByRef FaxStatusList() As FaxStatus, ByRef WSError As WSError) As <System.Xml.Serialization.XmlElementAttribute("return")> Boolean
            ' Takes the job ids to query. The statuses come back as an array in element 1 and the
            ' error in element 2.
            Dim results() As Object = Me.Invoke("GetFaxStatus", New Object() {UserID, strPIN, FaxJobIds})
            ' One status list is returned for the whole request, whatever the number of ids sent.
            FaxStatusList = CType(results(1),FaxStatus())
            WSError = CType(results(2),WSError)
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetFaxStatusAsync(ByVal UserID As String, ByVal strPIN As String, ByVal FaxJobIds() As FaxJobId)
            Me.GetFaxStatusAsync(UserID, strPIN, FaxJobIds, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetFaxStatusAsync(ByVal UserID As String, ByVal strPIN As String, ByVal FaxJobIds() As FaxJobId, ByVal userState As Object)
            If (Me.GetFaxStatusOperationCompleted Is Nothing) Then
                Me.GetFaxStatusOperationCompleted = AddressOf Me.OnGetFaxStatusOperationCompleted
            End If
            ' The id array is sent as is, and each entry is serialized as an "item" element.
            Me.InvokeAsync("GetFaxStatus", New Object() {UserID, strPIN, FaxJobIds}, Me.GetFaxStatusOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetFaxStatusOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetFaxStatusCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetFaxStatusCompleted(Me, New GetFaxStatusCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="urn:FaxWS", ResponseElementName:="RealTimeFaxStatusResponse", ResponseNamespace:="urn:FaxWS", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetRealTimeFaxStatus(ByVal UserID As String, ByVal strPIN As String, <System.Xml.Serialization.XmlArrayItemAttribute("item")> ByVal FaxJobIds() As FaxJobId, <System.Xml.Serialization.XmlArrayItemAttribute("item")> ByRef FaxStatusList() As RealTimeFaxStatus, ByRef WSError As WSError) As <System.Xml.Serialization.XmlElementAttribute("return")> Boolean
            ' Has the same inputs and layout as GetFaxStatus. Only the element type of the
            ' returned list differs, RealTimeFaxStatus, and the expected response element name
            ' differs too.
            Dim results() As Object = Me.Invoke("GetRealTimeFaxStatus", New Object() {UserID, strPIN, FaxJobIds})
            ' Casting to the wrong array type here would throw, since the serializer builds
            ' RealTimeFaxStatus elements for this operation.
            FaxStatusList = CType(results(1),RealTimeFaxStatus())
            WSError = CType(results(2),WSError)
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetRealTimeFaxStatusAsync(ByVal UserID As String, ByVal strPIN As String, ByVal FaxJobIds() As FaxJobId)
            Me.GetRealTimeFaxStatusAsync(UserID, strPIN, FaxJobIds, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetRealTimeFaxStatusAsync(ByVal UserID As String, ByVal strPIN As String, ByVal FaxJobIds() As FaxJobId, ByVal userState As Object)
            If (Me.GetRealTimeFaxStatusOperationCompleted Is Nothing) Then
                Me.GetRealTimeFaxStatusOperationCompleted = AddressOf Me.OnGetRealTimeFaxStatusOperationCompleted
            End If
            ' The request body has the same inputs as GetFaxStatusAsync. The operation name
            ' selects the response type.
            Me.InvokeAsync("GetRealTimeFaxStatus", New Object() {UserID, strPIN, FaxJobIds}, Me.GetRealTimeFaxStatusOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetRealTimeFaxStatusOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetRealTimeFaxStatusCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetRealTimeFaxStatusCompleted(Me, New GetRealTimeFaxStatusCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="urn:FaxWS", ResponseElementName:="RealTimeFaxStatusExResponse", ResponseNamespace:="urn:FaxWS", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetRealTimeFaxStatusEx(ByVal UserID As String, ByVal strPIN As String, <System.Xml.Serialization.XmlArrayItemAttribute("item")> ByVal FaxJobIds() As FaxJobId, <System.Xml.Serialization.XmlArrayItemAttribute("item")> ByRef FaxStatusList() As RealTimeFaxStatusEx, ByRef WSError As WSError) As <System.Xml.Serialization.XmlElementAttribute("return")> Boolean
            ' Differs from GetRealTimeFaxStatus only in the operation name, the response element
            ' and the RealTimeFaxStatusEx element type of the list.
            Dim results() As Object = Me.Invoke("GetRealTimeFaxStatusEx", New Object() {UserID, strPIN, FaxJobIds})
            FaxStatusList = CType(results(1),RealTimeFaxStatusEx())
            WSError = CType(results(2),WSError)
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetRealTimeFaxStatusExAsync(ByVal UserID As String, ByVal strPIN As String, ByVal FaxJobIds() As FaxJobId)
            Me.GetRealTimeFaxStatusExAsync(UserID, strPIN, FaxJobIds, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetRealTimeFaxStatusExAsync(ByVal UserID As String, ByVal strPIN As String, ByVal FaxJobIds() As FaxJobId, ByVal userState As Object)
            If (Me.GetRealTimeFaxStatusExOperationCompleted Is Nothing) Then
                Me.GetRealTimeFaxStatusExOperationCompleted = AddressOf Me.OnGetRealTimeFaxStatusExOperationCompleted
            End If
            ' Completion is reported through GetRealTimeFaxStatusExCompleted, and the Results
            ' layout matches the blocking form.
            Me.InvokeAsync("GetRealTimeFaxStatusEx", New Object() {UserID, strPIN, FaxJobIds}, Me.GetRealTimeFaxStatusExOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetRealTimeFaxStatusExOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetRealTimeFaxStatusExCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetRealTimeFaxStatusExCompleted(Me, New GetRealTimeFaxStatusExCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="urn:FaxWS", ResponseNamespace:="urn:FaxWS", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetFaxBroadcastReport(ByVal UserID As String, ByVal strPIN As String, ByVal JobId As String, ByVal RecipientType As Integer, ByVal RecipAddress As String, ByRef WSError As WSError) As <System.Xml.Serialization.XmlElementAttribute("return")> Boolean
            ' No ResponseElementName is given, so the default wrapper name, the method name
            ' followed by "Response", is expected. The response has only the flag and WSError. No
            ' report data is returned through this method's outputs.
            Dim results() As Object = Me.Invoke("GetFaxBroadcastReport", New Object() {UserID, strPIN, JobId, RecipientType, RecipAddress})
            ' Element 1 is WSError, because this operation has no list output ahead of it.
            WSError = CType(results(1),WSError)
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetFaxBroadcastReportAsync(ByVal UserID As String, ByVal strPIN As String, ByVal JobId As String, ByVal RecipientType As Integer, ByVal RecipAddress As String)
            Me.GetFaxBroadcastReportAsync(UserID, strPIN, JobId, RecipientType, RecipAddress, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetFaxBroadcastReportAsync(ByVal UserID As String, ByVal strPIN As String, ByVal JobId As String, ByVal RecipientType As Integer, ByVal RecipAddress As String, ByVal userState As Object)
            If (Me.GetFaxBroadcastReportOperationCompleted Is Nothing) Then
                Me.GetFaxBroadcastReportOperationCompleted = AddressOf Me.OnGetFaxBroadcastReportOperationCompleted
            End If
            ' RecipientType goes out as an integer. The code shown gives no meaning to its values.
            Me.InvokeAsync("GetFaxBroadcastReport", New Object() {UserID, strPIN, JobId, RecipientType, RecipAddress}, Me.GetFaxBroadcastReportOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetFaxBroadcastReportOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetFaxBroadcastReportCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetFaxBroadcastReportCompleted(Me, New GetFaxBroadcastReportCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="urn:FaxWS", ResponseNamespace:="urn:FaxWS", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CancelFax(ByVal UserID As String, ByVal strPIN As String, ByVal JobId As String, ByRef WSError As WSError) As <System.Xml.Serialization.XmlElementAttribute("return")> Boolean
            ' Cancels by job id string, unlike the status calls, which take FaxJobId objects. The
            ' response element uses the default name. Only the success flag and WSError come back.
            Dim results() As Object = Me.Invoke("CancelFax", New Object() {UserID, strPIN, JobId})
            ' WSError is filled even when the returned flag is True.
            WSError = CType(results(1),WSError)
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub CancelFaxAsync(ByVal UserID As String, ByVal strPIN As String, ByVal JobId As String)
            Me.CancelFaxAsync(UserID, strPIN, JobId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CancelFaxAsync(ByVal UserID As String, ByVal strPIN As String, ByVal JobId As String, ByVal userState As Object)
            If (Me.CancelFaxOperationCompleted Is Nothing) Then
                Me.CancelFaxOperationCompleted = AddressOf Me.OnCancelFaxOperationCompleted
            End If
            ' This cancels the fax job on the server. It has nothing to do with CancelAsync, which
            ' only abandons a pending call in this client.
            Me.InvokeAsync("CancelFax", New Object() {UserID, strPIN, JobId}, Me.CancelFaxOperationCompleted, userState)
        End Sub
        
        Private Sub OnCancelFaxOperationCompleted(ByVal arg As Object)
            If (Not (Me.CancelFaxCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CancelFaxCompleted(Me, New CancelFaxCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="urn:FaxWS", ResponseElementName:="FaxCoverResponse", ResponseNamespace:="urn:FaxWS", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetFaxCoverList(ByVal UserID As String, ByVal strPIN As String, <System.Xml.Serialization.XmlArrayItemAttribute("item")> ByRef FaxCoverList() As FaxCover, ByRef WSError As WSError) As <System.Xml.Serialization.XmlElementAttribute("return")> Boolean
            ' Only the credentials are sent. The cover list in element 1 and WSError in element 2
            ' are unpacked into the ByRef outputs.
            Dim results() As Object = Me.Invoke("GetFaxCoverList", New Object() {UserID, strPIN})
            ' Each FaxCover in the array was read from an "item" element under the list element.
            FaxCoverList = CType(results(1),FaxCover())
            WSError = CType(results(2),WSError)
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetFaxCoverListAsync(ByVal UserID As String, ByVal strPIN As String)
            Me.GetFaxCoverListAsync(UserID, strPIN, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetFaxCoverListAsync(ByVal UserID As String, ByVal strPIN As String, ByVal userState As Object)
            If (Me.GetFaxCoverListOperationCompleted Is Nothing) Then
                Me.GetFaxCoverListOperationCompleted = AddressOf Me.OnGetFaxCoverListOperationCompleted
            End If
            ' The request has only two parts, so this is the smallest async call in the class.
            Me.InvokeAsync("GetFaxCoverList", New Object() {UserID, strPIN}, Me.GetFaxCoverListOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetFaxCoverListOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetFaxCoverListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetFaxCoverListCompleted(Me, New GetFaxCoverListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' Cancels a pending asynchronous call started with the same userState object. Calls
            ' started through the overloads that pass Nothing all share that token.
            MyBase.CancelAsync(userState)
        End Sub
        
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Nothing, or the String.Empty instance, is not local. The check uses Is, so it
            ' compares the reference to String.Empty rather than the text.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' The Uri constructor throws on a relative or malformed address. A bad settings value
            ' therefore makes the constructor or the Url setter fail before any request is made.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
End Namespace
