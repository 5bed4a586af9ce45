' Defines the data types exchanged with a fax web service in the XML namespace urn:FaxWS, along
' with the event-argument classes and delegates that report the outcome of asynchronous calls. The
' request types FaxJob, FaxBroadcastJob, FaxJobRecipient and FaxJobFile are plain property bags
' that XmlSerializer writes as SOAP elements, one element per public read/write property. The
' response types FaxJobId, FaxStatus, RealTimeFaxStatus, RealTimeFaxStatusEx, FaxCover and WSError
' are filled in by the serializer when a reply is read. Each CompletedEventArgs class keeps the
' raw object array of a finished call and exposes typed views of it by fixed index. Before every
' read, it rethrows any recorded error or cancellation. The three enums at the end sit outside the
' FaxService namespace, and no property here is typed with them, so callers must convert between
' them and the Integer fields themselves.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace FaxService

    ''' <summary>
    ''' Outcome of an asynchronous simple send, holding one value in slot 0 that is read as a
    ''' String. DebuggerStepThrough makes the debugger step over these members, and
    ''' DesignerCategory("code") keeps the IDE from opening the class in a designer view.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1586.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SimpleSendFaxCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Raw values of the finished call, in the order the caller packed them. Each typed
        ''' property below reads one fixed slot, so the array must have at least that many entries
        ''' or the read throws IndexOutOfRangeException.
        ''' </summary>
        Private results() As Object

        ''' <summary>
        ''' Friend, so only code in the same assembly can create one. The exception, cancelled and
        ''' userState arguments go to AsyncCompletedEventArgs, which exposes them as Error,
        ''' Cancelled and UserState. The array reference is stored as is.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                ' AsyncCompletedEventArgs.RaiseExceptionIfNecessary throws a
                ' TargetInvocationException wrapping Error when Error is set, and otherwise an
                ' InvalidOperationException when Cancelled is True. A failed or cancelled call
                ' therefore never hands back a slot value.
                Me.RaiseExceptionIfNecessary
                ' CType of a Nothing slot to String gives Nothing, so an empty result reads as
                ' Nothing rather than throwing.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Outcome of the simple status call: a single Long in slot 0, guarded against errors and
    ''' cancellation like every other result reader in this file.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1586.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SimpleGetFaxStatusCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        ''' <summary>
        ''' Same construction as the other event-argument classes: the base class takes the error,
        ''' cancel flag and user state, and the results array is kept by reference for the property
        ''' below.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As Long
            Get
                Me.RaiseExceptionIfNecessary
                ' In Visual Basic, CType of Nothing to Long yields 0, so a missing slot cannot be
                ' told apart from a genuine zero. A boxed Integer in the slot is widened to Long
                ' without error.
                Return CType(Me.results(0),Long)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' One destination of a send. XmlType places the type in urn:FaxWS, and XmlSerializer names
    ''' each element after its property, so renaming a property changes what goes over the wire.
    ''' Serializable also allows the private fields to be binary-serialized.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1586.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:FaxWS")>  _
    Public Class FaxJobRecipient

        ''' <summary>
        ''' Every recipient value is a free-form String, and no length or format checks run here, so
        ''' nothing in this class rejects a malformed fax number.
        ''' </summary>
        Private recipFaxNumberField As String

        Private recipCompanyField As String

        Private recipTitleField As String

        Private recipNameField As String

        Private recipSecureCSIDField As String

        ''' <summary>
        ''' Plain pass-through property: the getter and setter touch only the backing field, so any
        ''' value, including Nothing, is stored and sent as given.
        ''' </summary>
        Public Property RecipFaxNumber() As String
            Get
                Return Me.recipFaxNumberField
            End Get
            Set
                Me.recipFaxNumberField = value
            End Set
        End Property

        Public Property RecipCompany() As String
            Get
                Return Me.recipCompanyField
            End Get
            Set
                Me.recipCompanyField = value
            End Set
        End Property

        Public Property RecipTitle() As String
            Get
                Return Me.recipTitleField
            End Get
            Set
                Me.recipTitleField = value
            End Set
        End Property

        Public Property RecipName() As String
            Get
                Return Me.recipNameField
            End Get
            Set
                Me.recipNameField = value
            End Set
        End Property

        ''' <summary>
        ''' RecipSecureCSID is held as a String like the rest, and its content is not interpreted
        ''' anywhere in this file.
        ''' </summary>
        Public Property RecipSecureCSID() As String
            Get
                Return Me.recipSecureCSIDField
            End Get
            Set
                Me.recipSecureCSIDField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Outcome of an asynchronous send, with four slots: a Boolean flag at 0, an array of FaxJobId
    ''' at 1, the Long TTFP at 2 and a WSError at 3. The indexes must match the order in which the
    ''' caller fills the array.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1586.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SendFaxCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        ''' <summary>
        ''' Stores the four-slot results array by reference. The base class records whether the call
        ''' failed or was cancelled, which every property getter checks first.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                ' CType of Nothing to Boolean yields False, so a missing flag reads as False
                ' rather than throwing.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property

        Public ReadOnly Property FaxJobIds() As FaxJobId()
            Get
                Me.RaiseExceptionIfNecessary
                ' Slot 1 is cast directly to a FaxJobId array. A Nothing slot returns Nothing, so
                ' check for it before looping. An array of any other element type throws
                ' InvalidCastException.
                Return CType(Me.results(1),FaxJobId())
            End Get
        End Property

        Public ReadOnly Property TTFP() As Long
            Get
                Me.RaiseExceptionIfNecessary
                ' TTFP is read from slot 2 as a Long, and a Nothing slot becomes 0.
                Return CType(Me.results(2),Long)
            End Get
        End Property

        Public ReadOnly Property WSError() As WSError
            Get
                Me.RaiseExceptionIfNecessary
                ' The WSError in slot 3 is separate from the base Error. Error holds the exception
                ' passed to the constructor and is rethrown on read, while this object is ordinary
                ' returned data, so a call can finish without an exception and still carry an
                ' error code here.
                Return CType(Me.results(3),WSError)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Same four-slot layout as SendFaxCompletedEventArgs: flag, job ids, TTFP and WSError at
    ''' indexes 0 to 3. A change to one layout does not carry over to the other.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1586.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SendFaxExCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        ''' <summary>
        ''' Takes the same four-slot array shape as the send event arguments above, and the getters
        ''' below rely on that shape.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Boolean)
            End Get
        End Property

        Public ReadOnly Property FaxJobIds() As FaxJobId()
            Get
                Me.RaiseExceptionIfNecessary
                ' As with SendFax, the ids come back as an array, and a Nothing slot passes
                ' through as Nothing.
                Return CType(Me.results(1),FaxJobId())
            End Get
        End Property

        Public ReadOnly Property TTFP() As Long
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(2),Long)
            End Get
        End Property

        Public ReadOnly Property WSError() As WSError
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(3),WSError)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Outcome of a broadcast, with three slots: the flag, a single job id as a String rather than
    ''' a FaxJobId array, and WSError at index 2 instead of 3.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1586.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SendFaxBroadcastCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        ''' <summary>
        ''' Expects a three-slot array. Reading WSError on an array of only two entries would throw
        ''' IndexOutOfRangeException.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Boolean)
            End Get
        End Property

        Public ReadOnly Property FaxJobId() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' Slot 1 is one id string for the whole broadcast. Code written for the
                ' array-typed FaxJobIds of the send events cannot be reused here unchanged.
                Return CType(Me.results(1),String)
            End Get
        End Property

        Public ReadOnly Property WSError() As WSError
            Get
                Me.RaiseExceptionIfNecessary
                ' Index 2 because this layout has no TTFP slot. Shifting the slots in the packed
                ' array means updating this index too.
                Return CType(Me.results(2),WSError)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Same three-slot layout as SendFaxBroadcastCompletedEventArgs: flag, job id string, WSError.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1586.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SendFaxBroadcastExCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Boolean)
            End Get
        End Property

        Public ReadOnly Property FaxJobId() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' Slot 1 is converted to String, so a boxed number would be turned into its text
                ' form rather than rejected.
                Return CType(Me.results(1),String)
            End Get
        End Property

        Public ReadOnly Property WSError() As WSError
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(2),WSError)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Outcome of a status query, with three slots: the flag, an array of FaxStatus, and the
    ''' call-level WSError.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1586.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetFaxStatusCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Boolean)
            End Get
        End Property

        Public ReadOnly Property FaxStatusList() As FaxStatus()
            Get
                Me.RaiseExceptionIfNecessary
                ' Each FaxStatus has its own Error property alongside the call-level WSError in
                ' slot 2, so a caller looking for problems should check both.
                Return CType(Me.results(1),FaxStatus())
            End Get
        End Property

        Public ReadOnly Property WSError() As WSError
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(2),WSError)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Outcome of the real-time status query. The layout matches GetFaxStatusCompletedEventArgs,
    ''' but slot 1 holds RealTimeFaxStatus items, which add recipient state and page counts.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1586.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetRealTimeFaxStatusCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Boolean)
            End Get
        End Property

        Public ReadOnly Property FaxStatusList() As RealTimeFaxStatus()
            Get
                Me.RaiseExceptionIfNecessary
                ' RealTimeFaxStatus and FaxStatus are unrelated classes, so slot 1 must hold
                ' exactly this array type or the cast throws InvalidCastException.
                Return CType(Me.results(1),RealTimeFaxStatus())
            End Get
        End Property

        Public ReadOnly Property WSError() As WSError
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(2),WSError)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Extended real-time status outcome, whose slot 1 holds RealTimeFaxStatusEx items. That class
    ''' is not derived from RealTimeFaxStatus, so the two event argument types cannot share handling
    ''' code by casting.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1586.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetRealTimeFaxStatusExCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Boolean)
            End Get
        End Property

        Public ReadOnly Property FaxStatusList() As RealTimeFaxStatusEx()
            Get
                Me.RaiseExceptionIfNecessary
                ' A RealTimeFaxStatus array in slot 1 would fail this cast even though the two
                ' types share most property names.
                Return CType(Me.results(1),RealTimeFaxStatusEx())
            End Get
        End Property

        Public ReadOnly Property WSError() As WSError
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(2),WSError)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Outcome of the broadcast report call, with only two slots: the flag at 0 and WSError at 1.
    ''' No property in this class exposes report content.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1586.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetFaxBroadcastReportCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Boolean)
            End Get
        End Property

        Public ReadOnly Property WSError() As WSError
            Get
                Me.RaiseExceptionIfNecessary
                ' Index 1 here, not 2, because this layout has no list slot between the flag and
                ' the error.
                Return CType(Me.results(1),WSError)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Outcome of a cancel request, also two slots: flag and WSError. A True flag together with a
    ''' filled WSError is not ruled out by anything here.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1586.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class CancelFaxCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Boolean)
            End Get
        End Property

        Public ReadOnly Property WSError() As WSError
            Get
                Me.RaiseExceptionIfNecessary
                ' Cancelled on the base class refers to the asynchronous call itself being
                ' cancelled, not to the fax. It makes this getter throw rather than return.
                Return CType(Me.results(1),WSError)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Outcome of the cover list call, with three slots: the flag, an array of FaxCover, and
    ''' WSError at index 2.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1586.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetFaxCoverListCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Boolean)
            End Get
        End Property

        Public ReadOnly Property FaxCoverList() As FaxCover()
            Get
                Me.RaiseExceptionIfNecessary
                ' Returns the FaxCover array as is. Each element carries only a name, and an empty
                ' or Nothing array passes through untouched.
                Return CType(Me.results(1),FaxCover())
            End Get
        End Property

        Public ReadOnly Property WSError() As WSError
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(2),WSError)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Handler signature for the simple send completion. The sender is the object raising the
    ''' event, and e exposes the String result through the guarded Result property.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1586.0")>  _
    Public Delegate Sub SimpleSendFaxCompletedEventHandler(ByVal sender As Object, ByVal e As SimpleSendFaxCompletedEventArgs)

    ''' <summary>
    ''' Handler for the simple status completion. Reading e.Result inside the handler throws if the
    ''' call failed or was cancelled, so check e.Error and e.Cancelled first.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1586.0")>  _
    Public Delegate Sub SimpleGetFaxStatusCompletedEventHandler(ByVal sender As Object, ByVal e As SimpleGetFaxStatusCompletedEventArgs)

    ''' <summary>
    ''' Single-property record naming a cover page. The cover list outcome above returns an array of
    ''' these, and FaxJob and FaxBroadcastJob take a cover name as a plain String.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1586.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:FaxWS")>  _
    Public Class FaxCover

        Private faxCoverNameField As String

        Public Property FaxCoverName() As String
            Get
                Return Me.faxCoverNameField
            End Get
            Set
                Me.faxCoverNameField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Handler for the send completion. Its e exposes the four slots Result, FaxJobIds, TTFP and
    ''' WSError.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1586.0")>  _
    Public Delegate Sub SendFaxCompletedEventHandler(ByVal sender As Object, ByVal e As SendFaxCompletedEventArgs)

    ''' <summary>
    ''' Handler for the extended send completion, with the same four readable slots as the plain
    ''' send.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1586.0")>  _
    Public Delegate Sub SendFaxExCompletedEventHandler(ByVal sender As Object, ByVal e As SendFaxExCompletedEventArgs)

    ''' <summary>
    ''' Handler for the broadcast completion. Its e holds a single job id string instead of an id
    ''' array.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1586.0")>  _
    Public Delegate Sub SendFaxBroadcastCompletedEventHandler(ByVal sender As Object, ByVal e As SendFaxBroadcastCompletedEventArgs)

    ''' <summary>
    ''' Handler for the extended broadcast completion, with the same three-slot payload as the plain
    ''' broadcast.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1586.0")>  _
    Public Delegate Sub SendFaxBroadcastExCompletedEventHandler(ByVal sender As Object, ByVal e As SendFaxBroadcastExCompletedEventArgs)

    ''' <summary>
    ''' Handler for the status query completion. Its e exposes FaxStatusList and WSError.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1586.0")>  _
    Public Delegate Sub GetFaxStatusCompletedEventHandler(ByVal sender As Object, ByVal e As GetFaxStatusCompletedEventArgs)

    ''' <summary>
    ''' Handler for the real-time status completion. Its e holds RealTimeFaxStatus items.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1586.0")>  _
    Public Delegate Sub GetRealTimeFaxStatusCompletedEventHandler(ByVal sender As Object, ByVal e As GetRealTimeFaxStatusCompletedEventArgs)

    ''' <summary>
    ''' Settings for a broadcast send: scheduling, sender identity and postal address, cover page,
    ''' resolution, five user fields, an exception destination, sender fax and client name. Unlike
    ''' FaxJob, it carries no cover text, reference id or notification settings.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1586.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:FaxWS")>  _
    Public Class FaxBroadcastJob

        ''' <summary>
        ''' A plain Integer, not JobStartType. An unset value stays 0, which matches neither
        ''' JobStartType member, so a caller using the enum must convert it, for example
        ''' CInt(JobStartType.Scheduled) gives 2.
        ''' </summary>
        Private jobScheduleStartTypeField As Integer

        ''' <summary>
        ''' Dates are kept as String rather than DateTime, so no format or time-zone conversion
        ''' happens in this class, and XmlSerializer sends the text verbatim.
        ''' </summary>
        Private jobScheduleStartDateField As String

        Private jobExpiryDateField As String

        Private senderCSIDField As String

        Private senderNameField As String

        Private senderCompanyField As String

        Private senderPhoneField As String

        Private senderAddress1Field As String

        Private senderAddress2Field As String

        Private senderCityField As String

        Private senderStateField As String

        Private senderZipField As String

        Private senderCountryField As String

        Private coverNameField As String

        Private coverSubjectField As String

        ''' <summary>
        ''' Resolution is a free String as well, and no set of accepted values is enforced here.
        ''' </summary>
        Private resolutionField As String

        ''' <summary>
        ''' The five user fields are opaque strings passed through unchanged, and nothing in this
        ''' file reads them.
        ''' </summary>
        Private userField1Field As String

        Private userField2Field As String

        Private userField3Field As String

        Private userField4Field As String

        Private userField5Field As String

        ''' <summary>
        ''' Used here exactly as named: a String with no checks, serialized like the other
        ''' properties.
        ''' </summary>
        Private exceptionDestinationField As String

        Private senderFaxField As String

        Private softwareClientField As String

        Public Property JobScheduleStartType() As Integer
            Get
                Return Me.jobScheduleStartTypeField
            End Get
            Set
                Me.jobScheduleStartTypeField = value
            End Set
        End Property

        Public Property JobScheduleStartDate() As String
            Get
                Return Me.jobScheduleStartDateField
            End Get
            Set
                Me.jobScheduleStartDateField = value
            End Set
        End Property

        Public Property JobExpiryDate() As String
            Get
                Return Me.jobExpiryDateField
            End Get
            Set
                Me.jobExpiryDateField = value
            End Set
        End Property

        Public Property SenderCSID() As String
            Get
                Return Me.senderCSIDField
            End Get
            Set
                Me.senderCSIDField = value
            End Set
        End Property

        Public Property SenderName() As String
            Get
                Return Me.senderNameField
            End Get
            Set
                Me.senderNameField = value
            End Set
        End Property

        Public Property SenderCompany() As String
            Get
                Return Me.senderCompanyField
            End Get
            Set
                Me.senderCompanyField = value
            End Set
        End Property

        Public Property SenderPhone() As String
            Get
                Return Me.senderPhoneField
            End Get
            Set
                Me.senderPhoneField = value
            End Set
        End Property

        Public Property SenderAddress1() As String
            Get
                Return Me.senderAddress1Field
            End Get
            Set
                Me.senderAddress1Field = value
            End Set
        End Property

        Public Property SenderAddress2() As String
            Get
                Return Me.senderAddress2Field
            End Get
            Set
                Me.senderAddress2Field = value
            End Set
        End Property

        Public Property SenderCity() As String
            Get
                Return Me.senderCityField
            End Get
            Set
                Me.senderCityField = value
            End Set
        End Property

        Public Property SenderState() As String
            Get
                Return Me.senderStateField
            End Get
            Set
                Me.senderStateField = value
            End Set
        End Property

        Public Property SenderZip() As String
            Get
                Return Me.senderZipField
            End Get
            Set
                Me.senderZipField = value
            End Set
        End Property

        Public Property SenderCountry() As String
            Get
                Return Me.senderCountryField
            End Get
            Set
                Me.senderCountryField = value
            End Set
        End Property

        Public Property CoverName() As String
            Get
                Return Me.coverNameField
            End Get
            Set
                Me.coverNameField = value
            End Set
        End Property

        Public Property CoverSubject() As String
            Get
                Return Me.coverSubjectField
            End Get
            Set
                Me.coverSubjectField = value
            End Set
        End Property

        Public Property Resolution() As String
            Get
                Return Me.resolutionField
            End Get
            Set
                Me.resolutionField = value
            End Set
        End Property

        Public Property UserField1() As String
            Get
                Return Me.userField1Field
            End Get
            Set
                Me.userField1Field = value
            End Set
        End Property

        Public Property UserField2() As String
            Get
                Return Me.userField2Field
            End Get
            Set
                Me.userField2Field = value
            End Set
        End Property

        Public Property UserField3() As String
            Get
                Return Me.userField3Field
            End Get
            Set
                Me.userField3Field = value
            End Set
        End Property

        Public Property UserField4() As String
            Get
                Return Me.userField4Field
            End Get
            Set
                Me.userField4Field = value
            End Set
        End Property

        Public Property UserField5() As String
            Get
                Return Me.userField5Field
            End Get
            Set
                Me.userField5Field = value
            End Set
        End Property

        Public Property ExceptionDestination() As String
            Get
                Return Me.exceptionDestinationField
            End Get
            Set
                Me.exceptionDestinationField = value
            End Set
        End Property

        Public Property SenderFax() As String
            Get
                Return Me.senderFaxField
            End Get
            Set
                Me.senderFaxField = value
            End Set
        End Property

        Public Property SoftwareClient() As String
            Get
                Return Me.softwareClientField
            End Get
            Set
                Me.softwareClientField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Handler for the broadcast report completion. Its e offers only the flag and WSError.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1586.0")>  _
    Public Delegate Sub GetFaxBroadcastReportCompletedEventHandler(ByVal sender As Object, ByVal e As GetFaxBroadcastReportCompletedEventArgs)

    ''' <summary>
    ''' Handler for the cancel completion. Reading e.Result when e.Cancelled is True throws
    ''' InvalidOperationException.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1586.0")>  _
    Public Delegate Sub CancelFaxCompletedEventHandler(ByVal sender As Object, ByVal e As CancelFaxCompletedEventArgs)

    ''' <summary>
    ''' Handler for the cover list completion. Its e exposes FaxCoverList and WSError.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1586.0")>  _
    Public Delegate Sub GetFaxCoverListCompletedEventHandler(ByVal sender As Object, ByVal e As GetFaxCoverListCompletedEventArgs)

    ''' <summary>
    ''' Handler for the extended real-time status completion. Its e holds RealTimeFaxStatusEx items.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1586.0")>  _
    Public Delegate Sub GetRealTimeFaxStatusExCompletedEventHandler(ByVal sender As Object, ByVal e As GetRealTimeFaxStatusExCompletedEventArgs)

    ''' <summary>
    ''' Settings for a single send. It shares the scheduling, sender and cover fields with
    ''' FaxBroadcastJob, but adds CoverText, ReferenceId and five notification fields, and drops the
    ''' sender postal address and user fields.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1586.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:FaxWS")>  _
    Public Class FaxJob

        ''' <summary>
        ''' Same Integer scheduling field as in FaxBroadcastJob. It defaults to 0 and is never
        ''' range-checked here.
        ''' </summary>
        Private jobScheduleStartTypeField As Integer

        Private jobScheduleStartDateField As String

        Private jobExpiryDateField As String

        Private senderCSIDField As String

        Private senderNameField As String

        Private senderCompanyField As String

        Private senderPhoneField As String

        ''' <summary>
        ''' CoverText is a String with no length limit applied in this class, and it is serialized
        ''' as element text.
        ''' </summary>
        Private coverTextField As String

        Private coverNameField As String

        Private coverSubjectField As String

        ''' <summary>
        ''' ReferenceId is a caller-chosen String. Nothing here requires it to be unique or
        ''' non-empty.
        ''' </summary>
        Private referenceIdField As String

        Private resolutionField As String

        Private senderFaxField As String

        Private softwareClientField As String

        ''' <summary>
        ''' NotifyType and NotifyIncludeDeliveredImage are Integers rather than an enum and a
        ''' Boolean. Both default to 0, and any value is sent unchanged.
        ''' </summary>
        Private notifyTypeField As Integer

        Private notifyIncludeDeliveredImageField As Integer

        ''' <summary>
        ''' The three notification strings travel with the job as ordinary serialized properties.
        ''' </summary>
        Private notifyDestinationField As String

        Private notifyAuthUserField As String

        Private notifyAuthPasswordField As String

        Public Property JobScheduleStartType() As Integer
            Get
                Return Me.jobScheduleStartTypeField
            End Get
            Set
                Me.jobScheduleStartTypeField = value
            End Set
        End Property

        Public Property JobScheduleStartDate() As String
            Get
                Return Me.jobScheduleStartDateField
            End Get
            Set
                Me.jobScheduleStartDateField = value
            End Set
        End Property

        Public Property JobExpiryDate() As String
            Get
                Return Me.jobExpiryDateField
            End Get
            Set
                Me.jobExpiryDateField = value
            End Set
        End Property

        Public Property SenderCSID() As String
            Get
                Return Me.senderCSIDField
            End Get
            Set
                Me.senderCSIDField = value
            End Set
        End Property

        Public Property SenderName() As String
            Get
                Return Me.senderNameField
            End Get
            Set
                Me.senderNameField = value
            End Set
        End Property

        Public Property SenderCompany() As String
            Get
                Return Me.senderCompanyField
            End Get
            Set
                Me.senderCompanyField = value
            End Set
        End Property

        Public Property SenderPhone() As String
            Get
                Return Me.senderPhoneField
            End Get
            Set
                Me.senderPhoneField = value
            End Set
        End Property

        Public Property CoverText() As String
            Get
                Return Me.coverTextField
            End Get
            Set
                Me.coverTextField = value
            End Set
        End Property

        Public Property CoverName() As String
            Get
                Return Me.coverNameField
            End Get
            Set
                Me.coverNameField = value
            End Set
        End Property

        Public Property CoverSubject() As String
            Get
                Return Me.coverSubjectField
            End Get
            Set
                Me.coverSubjectField = value
            End Set
        End Property

        Public Property ReferenceId() As String
            Get
                Return Me.referenceIdField
            End Get
            Set
                Me.referenceIdField = value
            End Set
        End Property

        Public Property Resolution() As String
            Get
                Return Me.resolutionField
            End Get
            Set
                Me.resolutionField = value
            End Set
        End Property

        Public Property SenderFax() As String
            Get
                Return Me.senderFaxField
            End Get
            Set
                Me.senderFaxField = value
            End Set
        End Property

        Public Property SoftwareClient() As String
            Get
                Return Me.softwareClientField
            End Get
            Set
                Me.softwareClientField = value
            End Set
        End Property

        Public Property NotifyType() As Integer
            Get
                Return Me.notifyTypeField
            End Get
            Set
                Me.notifyTypeField = value
            End Set
        End Property

        Public Property NotifyIncludeDeliveredImage() As Integer
            Get
                Return Me.notifyIncludeDeliveredImageField
            End Get
            Set
                Me.notifyIncludeDeliveredImageField = value
            End Set
        End Property

        Public Property NotifyDestination() As String
            Get
                Return Me.notifyDestinationField
            End Get
            Set
                Me.notifyDestinationField = value
            End Set
        End Property

        Public Property NotifyAuthUser() As String
            Get
                Return Me.notifyAuthUserField
            End Get
            Set
                Me.notifyAuthUserField = value
            End Set
        End Property

        Public Property NotifyAuthPassword() As String
            Get
                Return Me.notifyAuthPasswordField
            End Get
            Set
                Me.notifyAuthPasswordField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' One document attached to a send: a position number, a type code and the file bytes.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1586.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:FaxWS")>  _
    Public Class FaxJobFile

        ''' <summary>
        ''' FileIndex is an unchecked Integer. Duplicate or negative values are not rejected in this
        ''' class.
        ''' </summary>
        Private fileIndexField As Integer

        ''' <summary>
        ''' A plain Integer. If the FileType enum below is used to fill it, convert with CInt, for
        ''' example CInt(FileType.PDFDocument) is 101.
        ''' </summary>
        Private fileTypeIdField As Integer

        Private fileDataField() As Byte

        Public Property FileIndex() As Integer
            Get
                Return Me.fileIndexField
            End Get
            Set
                Me.fileIndexField = value
            End Set
        End Property

        Public Property FileTypeId() As Integer
            Get
                Return Me.fileTypeIdField
            End Get
            Set
                Me.fileTypeIdField = value
            End Set
        End Property

        ''' <summary>
        ''' The base64Binary data type makes XmlSerializer write the byte array as Base64 text,
        ''' which grows it by a third: 3 000 bytes become 4 000 characters. The array reference is
        ''' stored as given, so later changes to the caller's array show up here.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")>  _
        Public Property FileData() As Byte()
            Get
                Return Me.fileDataField
            End Get
            Set
                Me.fileDataField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Wrapper around a single id string. The send outcomes return arrays of these, while the
    ''' broadcast outcomes return a bare String.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1586.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:FaxWS")>  _
    Public Class FaxJobId

        Private jobIdField As String

        Public Property JobId() As String
            Get
                Return Me.jobIdField
            End Get
            Set
                Me.jobIdField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Status of one job: its id, a numeric status, a text description and a per-job WSError.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1586.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:FaxWS")>  _
    Public Class FaxStatus

        Private faxJobIdField As String

        ''' <summary>
        ''' An Integer that defaults to 0, which is not a member of FaxJobStatus (1 to 3). A caller
        ''' mapping it to that enum should expect values outside its range.
        ''' </summary>
        Private faxJobStatusIdField As Integer

        Private statusDescriptionField As String

        Private errorField As WSError

        Public Property FaxJobId() As String
            Get
                Return Me.faxJobIdField
            End Get
            Set
                Me.faxJobIdField = value
            End Set
        End Property

        Public Property FaxJobStatusId() As Integer
            Get
                Return Me.faxJobStatusIdField
            End Get
            Set
                Me.faxJobStatusIdField = value
            End Set
        End Property

        Public Property StatusDescription() As String
            Get
                Return Me.statusDescriptionField
            End Get
            Set
                Me.statusDescriptionField = value
            End Set
        End Property

        ''' <summary>
        ''' Brackets escape Error, a Visual Basic keyword. The property and serialized element name
        ''' is still Error.
        ''' </summary>
        Public Property [Error]() As WSError
            Get
                Return Me.errorField
            End Get
            Set
                Me.errorField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Real-time view of one job. It adds the recipient state and current and total page counts to
    ''' the FaxStatus fields.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1586.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:FaxWS")>  _
    Public Class RealTimeFaxStatus

        Private faxJobIdField As String

        Private faxJobStatusIdField As Integer

        Private statusDescriptionField As String

        Private recipientStateField As Integer

        ''' <summary>
        ''' The two page counts are independent Integers, and nothing keeps current at or below
        ''' total. A progress ratio should guard against a total of 0; for example, 3 of 12 pages
        ''' gives 25 percent.
        ''' </summary>
        Private recipientCurrentPageCountField As Integer

        Private recipientTotalPageCountField As Integer

        Private errorField As WSError

        Public Property FaxJobId() As String
            Get
                Return Me.faxJobIdField
            End Get
            Set
                Me.faxJobIdField = value
            End Set
        End Property

        Public Property FaxJobStatusId() As Integer
            Get
                Return Me.faxJobStatusIdField
            End Get
            Set
                Me.faxJobStatusIdField = value
            End Set
        End Property

        Public Property StatusDescription() As String
            Get
                Return Me.statusDescriptionField
            End Get
            Set
                Me.statusDescriptionField = value
            End Set
        End Property

        Public Property RecipientState() As Integer
            Get
                Return Me.recipientStateField
            End Get
            Set
                Me.recipientStateField = value
            End Set
        End Property

        Public Property RecipientCurrentPageCount() As Integer
            Get
                Return Me.recipientCurrentPageCountField
            End Get
            Set
                Me.recipientCurrentPageCountField = value
            End Set
        End Property

        Public Property RecipientTotalPageCount() As Integer
            Get
                Return Me.recipientTotalPageCountField
            End Get
            Set
                Me.recipientTotalPageCountField = value
            End Set
        End Property

        ''' <summary>
        ''' A per-job error record, which may be Nothing when the reply carries no element for it.
        ''' </summary>
        Public Property [Error]() As WSError
            Get
                Return Me.errorField
            End Get
            Set
                Me.errorField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Extended real-time view. It adds delivery date-time as a String, delivery duration as an
    ''' Integer and the remote CSID to the RealTimeFaxStatus fields.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1586.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:FaxWS")>  _
    Public Class RealTimeFaxStatusEx

        Private faxJobIdField As String

        Private faxJobStatusIdField As Integer

        Private statusDescriptionField As String

        Private recipientStateField As Integer

        Private recipientCurrentPageCountField As Integer

        Private recipientTotalPageCountField As Integer

        ''' <summary>
        ''' The delivery time stays a String, so parsing and time zone handling are left to the
        ''' caller.
        ''' </summary>
        Private faxDeliveryDateTimeField As String

        ''' <summary>
        ''' An Integer whose unit is not stated in this file. It reads 0 when the reply leaves it
        ''' out.
        ''' </summary>
        Private faxDeliveryDurationField As Integer

        Private remoteFaxCSIDField As String

        Private errorField As WSError

        Public Property FaxJobId() As String
            Get
                Return Me.faxJobIdField
            End Get
            Set
                Me.faxJobIdField = value
            End Set
        End Property

        Public Property FaxJobStatusId() As Integer
            Get
                Return Me.faxJobStatusIdField
            End Get
            Set
                Me.faxJobStatusIdField = value
            End Set
        End Property

        Public Property StatusDescription() As String
            Get
                Return Me.statusDescriptionField
            End Get
            Set
                Me.statusDescriptionField = value
            End Set
        End Property

        Public Property RecipientState() As Integer
            Get
                Return Me.recipientStateField
            End Get
            Set
                Me.recipientStateField = value
            End Set
        End Property

        Public Property RecipientCurrentPageCount() As Integer
            Get
                Return Me.recipientCurrentPageCountField
            End Get
            Set
                Me.recipientCurrentPageCountField = value
            End Set
        End Property

        Public Property RecipientTotalPageCount() As Integer
            Get
                Return Me.recipientTotalPageCountField
            End Get
            Set
                Me.recipientTotalPageCountField = value
            End Set
        End Property

        Public Property FaxDeliveryDateTime() As String
            Get
                Return Me.faxDeliveryDateTimeField
            End Get
            Set
                Me.faxDeliveryDateTimeField = value
            End Set
        End Property

        Public Property FaxDeliveryDuration() As Integer
            Get
                Return Me.faxDeliveryDurationField
            End Get
            Set
                Me.faxDeliveryDurationField = value
            End Set
        End Property

        Public Property RemoteFaxCSID() As String
            Get
                Return Me.remoteFaxCSIDField
            End Get
            Set
                Me.remoteFaxCSIDField = value
            End Set
        End Property

        Public Property [Error]() As WSError
            Get
                Return Me.errorField
            End Get
            Set
                Me.errorField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Error record made of a numeric code and a text message. It appears both as a call-level
    ''' result slot and as the Error property of each status item.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1586.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:FaxWS")>  _
    Public Class WSError

        ''' <summary>
        ''' Defaults to 0 when the reply has no ErrorCode element. The meaning of particular codes
        ''' is not defined in this file.
        ''' </summary>
        Private errorCodeField As Integer

        Private errorStringField As String

        Public Property ErrorCode() As Integer
            Get
                Return Me.errorCodeField
            End Get
            Set
                Me.errorCodeField = value
            End Set
        End Property

        Public Property ErrorString() As String
            Get
                Return Me.errorStringField
            End Get
            Set
                Me.errorStringField = value
            End Set
        End Property
    End Class
End Namespace

''' <summary>
''' Declared outside the FaxService namespace, so it lives in the project's root namespace. Its
''' values start at 1, which leaves the Integer default 0 unnamed.
''' </summary>
Public Enum FaxJobStatus

    Success = 1

    Failure = 2

    InProgress = 3
End Enum

''' <summary>
''' Two start modes, numbered 1 and 2. No property in this file is typed with this enum.
''' </summary>
Public Enum JobStartType

    Immediate = 1

    Scheduled = 2
End Enum

''' <summary>
''' The values are not contiguous: 3 is skipped, and the document types start at 100. Enumerate
''' members with [Enum].GetValues rather than looping over a numeric range.
''' </summary>
Public Enum FileType

    TiffG3 = 1

    TiffG4 = 2

    ''' <summary>
    ''' TiffMergeCover is 4, not 3, so code that counts on consecutive TIFF values would miss it.
    ''' </summary>
    TiffMergeCover = 4

    ''' <summary>
    ''' The document types occupy 100 to 103, separate from the TIFF values 1, 2 and 4.
    ''' </summary>
    WordDocument = 100

    PDFDocument = 101

    RTFDocument = 102

    ExcelDocument = 103
End Enum
