' Wraps a remote SOAP service in a typed client. Each synchronous method packs its arguments into
' an object array, passes it to the base protocol's Invoke, and casts slot 0 of the reply to the
' declared type; the zip-code check also reads slot 1. Each asynchronous overload sends the same
' array through InvokeAsync with a completion callback that is created once and then reused. That
' callback wraps the base completion data in an operation-specific event-args class and raises the
' matching event. The Url and UseDefaultCredentials overrides share one flag, which decides
' whether moving off a local address turns default credentials off.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace com.bribebex.www
    
    ''' <summary>
    ''' SOAP client for the BELNEFENSoap binding. Each operation has a blocking call, plus an async
    ''' pair that reports back through a Completed event.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1434"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="BELNEFENSoap", [Namespace]:="https://www.BribeBex.com")>  _
    Public Class BELNEFEN
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Completion callback for GenProdKey async calls. It stays Nothing until the first async
        ''' call creates it, and that same delegate is reused afterwards; the six fields below
        ''' follow the same pattern, one per operation.
        ''' </summary>
        Private GenProdKeyOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetRMAOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetCurrentVersionOperationCompleted As System.Threading.SendOrPostCallback
        
        Private IsBlackListedOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DoesExistOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetZipCodeOperationCompleted As System.Threading.SendOrPostCallback
        
        Private IsValidZipCodeOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Set to True once UseDefaultCredentials is assigned through this class, or when the
        ''' configured endpoint is not local. While it is False, the Url setter may turn default
        ''' credentials off when the address leaves a local host.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' Reads the endpoint from application settings, then chooses the credential policy by
        ''' whether that address counts as local.
        ''' </summary>
        Public Sub New()
            MyBase.New
            ' Goes through the shadowed Url setter below, so the local-to-remote credential check
            ' also runs during construction.
            Me.Url = My.MySettings.Default.SELRIVEL_com_bribebex_www_BELNEFEN
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                ' This must follow the assignment above, because the shadowed property setter has
                ' just set the flag to True. Clearing it here lets a later move to a remote Url
                ' turn default credentials back off.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For a non-local endpoint the flag is marked explicit, so the Url setter never
                ' changes credentials on its own.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Hides the base Url so that changing the address can also adjust the default-credentials
        ''' setting.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' Compares the current address, still held in MyBase.Url because the assignment
                ' comes after, with the new value. Only a move from a local address to a non-local
                ' one, with credentials never set explicitly, clears them. For example, moving
                ' from localhost:8080 to a remote host clears them, while moving between two
                ' localhost addresses leaves them on.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes the base property directly, so the explicit flag stays False.
                    MyBase.UseDefaultCredentials = false
                End If
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Hides the base property so that any assignment from outside is remembered as explicit,
        ''' which stops the Url setter from overriding it later.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                ' The value is stored first and the flag set after; the constructor relies on this
                ' when it clears the flag straight after assigning.
                MyBase.UseDefaultCredentials = value
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Raised through the completion callback when a GenProdKeyAsync call finishes, carrying
        ''' the key string, any error, the cancelled flag and the user state.
        ''' </summary>
        Public Event GenProdKeyCompleted As GenProdKeyCompletedEventHandler
        
        Public Event GetRMACompleted As GetRMACompletedEventHandler
        
        Public Event GetCurrentVersionCompleted As GetCurrentVersionCompletedEventHandler
        
        Public Event IsBlackListedCompleted As IsBlackListedCompletedEventHandler
        
        Public Event DoesExistCompleted As DoesExistCompletedEventHandler
        
        Public Event GetZipCodeCompleted As GetZipCodeCompletedEventHandler
        
        ''' <summary>
        ''' Its args expose both the Boolean result and the errCode value returned by the service.
        ''' </summary>
        Public Event IsValidZipCodeCompleted As IsValidZipCodeCompletedEventHandler
        
        ''' <summary>
        ''' The request uses the wrapped document/literal style, so the element names on the wire
        ''' follow the parameter names; renaming sn changes the request.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://www.BribeBex.com/GenProdKey", RequestNamespace:="https://www.BribeBex.com", ResponseNamespace:="https://www.BribeBex.com", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GenProdKey(ByVal sn As Integer) As String
            ' Invoke blocks until the reply arrives and returns the response's output values in
            ' order; a SOAP fault surfaces as an exception from this call.
            Dim results() As Object = Me.Invoke("GenProdKey", New Object() {sn})
            ' Slot 0 holds the operation's return value.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as the user state; use the other overload when several calls may be in
        ''' flight and must be told apart or cancelled.
        ''' </summary>
        Public Overloads Sub GenProdKeyAsync(ByVal sn As Integer)
            Me.GenProdKeyAsync(sn, Nothing)
        End Sub
        
        Public Overloads Sub GenProdKeyAsync(ByVal sn As Integer, ByVal userState As Object)
            ' Creates the callback once and caches it, so repeated calls don't allocate a new
            ' delegate each time.
            If (Me.GenProdKeyOperationCompleted Is Nothing) Then
                Me.GenProdKeyOperationCompleted = AddressOf Me.OnGenProdKeyOperationCompleted
            End If
            ' Returns at once; the reply arrives later through OnGenProdKeyOperationCompleted.
            Me.InvokeAsync("GenProdKey", New Object() {sn}, Me.GenProdKeyOperationCompleted, userState)
        End Sub
        
        Private Sub OnGenProdKeyOperationCompleted(ByVal arg As Object)
            ' GenProdKeyCompletedEvent is the event's hidden backing field; when no handler is
            ' attached, the result is dropped without building any event args.
            If (Not (Me.GenProdKeyCompletedEvent) Is Nothing) Then
                ' The argument is the completion data that the base protocol posts back; the cast
                ' exposes its results array, error, cancelled flag and user state.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Copies those four parts into typed args, so handlers read a typed Result instead
                ' of an object array.
                RaiseEvent GenProdKeyCompleted(Me, New GenProdKeyCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://www.BribeBex.com/GetRMA", RequestNamespace:="https://www.BribeBex.com", ResponseNamespace:="https://www.BribeBex.com", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetRMA(ByVal data As String, ByVal postalcode As String) As String
            ' Arguments go in the order data, postalcode, which is the element order of the
            ' wrapped request.
            Dim results() As Object = Me.Invoke("GetRMA", New Object() {data, postalcode})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetRMAAsync(ByVal data As String, ByVal postalcode As String)
            Me.GetRMAAsync(data, postalcode, Nothing)
        End Sub
        
        Public Overloads Sub GetRMAAsync(ByVal data As String, ByVal postalcode As String, ByVal userState As Object)
            If (Me.GetRMAOperationCompleted Is Nothing) Then
                Me.GetRMAOperationCompleted = AddressOf Me.OnGetRMAOperationCompleted
            End If
            ' Same lazily cached callback pattern as GenProdKeyAsync.
            Me.InvokeAsync("GetRMA", New Object() {data, postalcode}, Me.GetRMAOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetRMAOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetRMACompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Skipped when nobody has subscribed to GetRMACompleted.
                RaiseEvent GetRMACompleted(Me, New GetRMACompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://www.BribeBex.com/GetCurrentVersion", RequestNamespace:="https://www.BribeBex.com", ResponseNamespace:="https://www.BribeBex.com", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetCurrentVersion(ByVal Product As Integer) As String
            ' Product is sent as an Integer element; the reply's slot 0 is returned as a string.
            Dim results() As Object = Me.Invoke("GetCurrentVersion", New Object() {Product})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetCurrentVersionAsync(ByVal Product As Integer)
            Me.GetCurrentVersionAsync(Product, Nothing)
        End Sub
        
        Public Overloads Sub GetCurrentVersionAsync(ByVal Product As Integer, ByVal userState As Object)
            If (Me.GetCurrentVersionOperationCompleted Is Nothing) Then
                Me.GetCurrentVersionOperationCompleted = AddressOf Me.OnGetCurrentVersionOperationCompleted
            End If
            ' The result is read later from GetCurrentVersionCompleted's Result property.
            Me.InvokeAsync("GetCurrentVersion", New Object() {Product}, Me.GetCurrentVersionOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetCurrentVersionOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetCurrentVersionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetCurrentVersionCompleted(Me, New GetCurrentVersionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://www.BribeBex.com/IsBlackListed", RequestNamespace:="https://www.BribeBex.com", ResponseNamespace:="https://www.BribeBex.com", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function IsBlackListed(ByVal SN As String) As Boolean
            Dim results() As Object = Me.Invoke("IsBlackListed", New Object() {SN})
            ' Slot 0 holds the service's Boolean answer, converted by CType.
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub IsBlackListedAsync(ByVal SN As String)
            Me.IsBlackListedAsync(SN, Nothing)
        End Sub
        
        Public Overloads Sub IsBlackListedAsync(ByVal SN As String, ByVal userState As Object)
            If (Me.IsBlackListedOperationCompleted Is Nothing) Then
                Me.IsBlackListedOperationCompleted = AddressOf Me.OnIsBlackListedOperationCompleted
            End If
            ' The SN string is sent unchanged; the Boolean answer arrives in
            ' IsBlackListedCompleted.
            Me.InvokeAsync("IsBlackListed", New Object() {SN}, Me.IsBlackListedOperationCompleted, userState)
        End Sub
        
        Private Sub OnIsBlackListedOperationCompleted(ByVal arg As Object)
            If (Not (Me.IsBlackListedCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent IsBlackListedCompleted(Me, New IsBlackListedCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://www.BribeBex.com/DoesExist", RequestNamespace:="https://www.BribeBex.com", ResponseNamespace:="https://www.BribeBex.com", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DoesExist(ByVal SN As String) As Boolean
            ' Same request shape as IsBlackListed: one string in, one Boolean out.
            Dim results() As Object = Me.Invoke("DoesExist", New Object() {SN})
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub DoesExistAsync(ByVal SN As String)
            Me.DoesExistAsync(SN, Nothing)
        End Sub
        
        Public Overloads Sub DoesExistAsync(ByVal SN As String, ByVal userState As Object)
            If (Me.DoesExistOperationCompleted Is Nothing) Then
                Me.DoesExistOperationCompleted = AddressOf Me.OnDoesExistOperationCompleted
            End If
            ' Completion reaches OnDoesExistOperationCompleted, which raises DoesExistCompleted
            ' only when a handler is attached.
            Me.InvokeAsync("DoesExist", New Object() {SN}, Me.DoesExistOperationCompleted, userState)
        End Sub
        
        Private Sub OnDoesExistOperationCompleted(ByVal arg As Object)
            If (Not (Me.DoesExistCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DoesExistCompleted(Me, New DoesExistCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://www.BribeBex.com/GetZipCode", RequestNamespace:="https://www.BribeBex.com", ResponseNamespace:="https://www.BribeBex.com", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetZipCode(ByVal Country As String, ByVal State As String) As String
            ' Country goes first and State second, matching the request element order.
            Dim results() As Object = Me.Invoke("GetZipCode", New Object() {Country, State})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetZipCodeAsync(ByVal Country As String, ByVal State As String)
            Me.GetZipCodeAsync(Country, State, Nothing)
        End Sub
        
        Public Overloads Sub GetZipCodeAsync(ByVal Country As String, ByVal State As String, ByVal userState As Object)
            If (Me.GetZipCodeOperationCompleted Is Nothing) Then
                Me.GetZipCodeOperationCompleted = AddressOf Me.OnGetZipCodeOperationCompleted
            End If
            ' Same lazy callback caching as the other operations; the reply string is read from
            ' GetZipCodeCompleted.
            Me.InvokeAsync("GetZipCode", New Object() {Country, State}, Me.GetZipCodeOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetZipCodeOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetZipCodeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetZipCodeCompleted(Me, New GetZipCodeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' errCode is ByRef, so it travels both ways: its current value is sent, and the reply's
        ''' value replaces it.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://www.BribeBex.com/IsValidZipCode", RequestNamespace:="https://www.BribeBex.com", ResponseNamespace:="https://www.BribeBex.com", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function IsValidZipCode(ByVal ZipCode As String, ByVal State As String, ByRef errCode As Integer) As Boolean
            ' The caller's current errCode is sent as the third request part.
            Dim results() As Object = Me.Invoke("IsValidZipCode", New Object() {ZipCode, State, errCode})
            ' The response holds the return value in slot 0 and the out value in slot 1. errCode
            ' is written back before the return, so the caller sees it even when the result is
            ' False; a reply of (False, 3) yields False with errCode set to 3.
            errCode = CType(results(1),Integer)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' errCode is taken by value because an async call can't write back into the caller's
        ''' variable; the returned code is read from the completed event's errCode property.
        ''' </summary>
        Public Overloads Sub IsValidZipCodeAsync(ByVal ZipCode As String, ByVal State As String, ByVal errCode As Integer)
            Me.IsValidZipCodeAsync(ZipCode, State, errCode, Nothing)
        End Sub
        
        Public Overloads Sub IsValidZipCodeAsync(ByVal ZipCode As String, ByVal State As String, ByVal errCode As Integer, ByVal userState As Object)
            If (Me.IsValidZipCodeOperationCompleted Is Nothing) Then
                Me.IsValidZipCodeOperationCompleted = AddressOf Me.OnIsValidZipCodeOperationCompleted
            End If
            ' The outgoing array has the same three parts, in the same order, as the synchronous
            ' call.
            Me.InvokeAsync("IsValidZipCode", New Object() {ZipCode, State, errCode}, Me.IsValidZipCodeOperationCompleted, userState)
        End Sub
        
        Private Sub OnIsValidZipCodeOperationCompleted(ByVal arg As Object)
            If (Not (Me.IsValidZipCodeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The event args keep the whole results array, so both the Boolean result and the
                ' returned code stay reachable.
                RaiseEvent IsValidZipCodeCompleted(Me, New IsValidZipCodeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Makes the base cancel method public. It targets the pending async call that was started
        ''' with the same userState object; if that call is still running, its handler sees
        ''' Cancelled set.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Treats an address as a local service when its host is localhost, in any letter case, and
        ''' its port is 1024 or above.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Null or empty addresses count as non-local, which also keeps them away from the Uri
            ' constructor below.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' New Uri throws UriFormatException for a relative or malformed address, so such a Url
            ' makes this check, and the setter that calls it, fail.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' Port is either the explicit port or the scheme's default. For example, localhost
            ' over http with no port gives 80 and returns False, while localhost:8080 returns
            ' True.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
    ''' <summary>
    ''' Handler signature for GenProdKeyCompleted; sender is the client instance that raised it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1434")>  _
    Public Delegate Sub GenProdKeyCompletedEventHandler(ByVal sender As Object, ByVal e As GenProdKeyCompletedEventArgs)
    
    ''' <summary>
    ''' Holds the raw results array from a finished GenProdKey call and hands out its first slot as
    ''' a string.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1434"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GenProdKeyCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The response values exactly as received, reachable only through Result.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Declared Friend, so only code in this assembly, such as the client's completion
        ''' callback, can build it.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                ' Throws if the call failed or was cancelled: a TargetInvocationException wraps
                ' the error, and cancellation raises InvalidOperationException. Check Error and
                ' Cancelled before reading Result.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Handler signature for GetRMACompleted.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1434")>  _
    Public Delegate Sub GetRMACompletedEventHandler(ByVal sender As Object, ByVal e As GetRMACompletedEventArgs)
    
    ''' <summary>
    ''' Same shape as GenProdKeyCompletedEventArgs: the raw results array, with a guarded string
    ''' Result.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1434"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetRMACompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                ' Same guard as every Result here: an error or cancellation throws instead of
                ' returning a value.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Handler signature for GetCurrentVersionCompleted.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1434")>  _
    Public Delegate Sub GetCurrentVersionCompletedEventHandler(ByVal sender As Object, ByVal e As GetCurrentVersionCompletedEventArgs)
    
    ''' <summary>
    ''' Wraps the results of a finished GetCurrentVersion call and exposes slot 0 as a string.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1434"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetCurrentVersionCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                ' Reading Result after an error or a cancellation throws.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Handler signature for IsBlackListedCompleted.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1434")>  _
    Public Delegate Sub IsBlackListedCompletedEventHandler(ByVal sender As Object, ByVal e As IsBlackListedCompletedEventArgs)
    
    ''' <summary>
    ''' Wraps the results of a finished IsBlackListed call and exposes slot 0 as a Boolean.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1434"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class IsBlackListedCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Boolean
            Get
                ' The guard runs before the Boolean conversion, so a failed call throws here and
                ' never yields a default value.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Handler signature for DoesExistCompleted.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1434")>  _
    Public Delegate Sub DoesExistCompletedEventHandler(ByVal sender As Object, ByVal e As DoesExistCompletedEventArgs)
    
    ''' <summary>
    ''' Wraps the results of a finished DoesExist call and exposes slot 0 as a Boolean.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1434"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class DoesExistCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Boolean
            Get
                ' Throws for an errored or cancelled call before the slot is read.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Handler signature for GetZipCodeCompleted.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1434")>  _
    Public Delegate Sub GetZipCodeCompletedEventHandler(ByVal sender As Object, ByVal e As GetZipCodeCompletedEventArgs)
    
    ''' <summary>
    ''' Wraps the results of a finished GetZipCode call and exposes slot 0 as a string.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1434"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetZipCodeCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                ' An errored or cancelled call throws here.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Handler signature for IsValidZipCodeCompleted.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1434")>  _
    Public Delegate Sub IsValidZipCodeCompletedEventHandler(ByVal sender As Object, ByVal e As IsValidZipCodeCompletedEventArgs)
    
    ''' <summary>
    ''' The only args class with two values: the Boolean answer in slot 0 and the returned error
    ''' code in slot 1.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1434"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class IsValidZipCodeCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Boolean
            Get
                ' Throws for an errored or cancelled call, just as errCode does.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
        
        ''' <summary>
        ''' Slot 1 of the response, the service's out value for errCode. It is guarded the same way,
        ''' so reading it after an error or cancellation throws.
        ''' </summary>
        Public ReadOnly Property errCode() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(1),Integer)
            End Get
        End Property
    End Class
End Namespace
