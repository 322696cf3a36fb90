' SOAP client for an email-checking web service with two operations, each callable three ways: a
' blocking call, a Begin/End pair, or an event-based Async call that raises a Completed event.
' Every path passes the operation name and the email to the base class's Invoke, BeginInvoke or
' InvokeAsync, and reads the first element of the returned object array as the typed result. On
' the Async path, a lazily created callback receives the base class's completion data, wraps it in
' typed event args and raises the event. The Url and UseDefaultCredentials shadows share one flag,
' so that default credentials switched on automatically for a localhost endpoint are dropped when
' the URL moves off localhost.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace email
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="ValidateEmailSoap", [Namespace]:="http://www.webserviceX.NET")>  _
    Partial Public Class ValidateEmail
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Created on the first IsValidEmailAsync call and reused after that; InvokeAsync hands it
        ''' the InvokeCompletedEventArgs for each finished call.
        ''' </summary>
        Private IsValidEmailOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Same lazily created, reused completion callback, for VaidateEmailAccountAsync.
        ''' </summary>
        Private VaidateEmailAccountOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' False only while default credentials were turned on by the constructor for a localhost
        ''' endpoint; once it is true, the Url setter never touches credentials.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        Public Sub New()
            MyBase.New
            ' This assignment goes through the shadowed Url setter below, not straight to the base
            ' property.
            Me.Url = "http://www.webservicex.net/ValidateEmail.asmx"
            ' The fixed endpoint uses port 80 on a host other than localhost, so this check is
            ' False, the Else branch runs, and later Url changes leave credentials alone.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' The check reads the old MyBase.Url, so it must run before the assignment.
                ' Example: old endpoint is localhost on port 8080 with automatic credentials, and
                ' the new value names a remote host, so credentials are switched off first.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    MyBase.UseDefaultCredentials = false
                End If
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Any explicit set marks the choice as the caller's, even when the value is unchanged, so
        ''' the Url setter will not override it.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        Public Event IsValidEmailCompleted As IsValidEmailCompletedEventHandler
        
        Public Event VaidateEmailAccountCompleted As VaidateEmailAccountCompletedEventHandler
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.webserviceX.NET/IsValidEmail", RequestNamespace:="http://www.webserviceX.NET", ResponseNamespace:="http://www.webserviceX.NET", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function IsValidEmail(ByVal Email As String) As Boolean
            ' The email is sent as the single wrapped request parameter; element 0 of the response
            ' array holds the service's Boolean answer.
            Dim results() As Object = Me.Invoke("IsValidEmail", New Object() {Email})
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' The returned IAsyncResult must be passed to EndIsValidEmail to obtain the answer or the
        ''' failure.
        ''' </summary>
        Public Function BeginIsValidEmail(ByVal Email As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("IsValidEmail", New Object() {Email}, callback, asyncState)
        End Function
        
        Public Function EndIsValidEmail(ByVal asyncResult As System.IAsyncResult) As Boolean
            ' Blocks until the call finishes and rethrows any failure from the call before the
            ' result is read.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub IsValidEmailAsync(ByVal Email As String)
            Me.IsValidEmailAsync(Email, Nothing)
        End Sub
        
        ''' <summary>
        ''' userState travels back in the event args and identifies this call to CancelAsync, so
        ''' concurrent calls need distinct states.
        ''' </summary>
        Public Overloads Sub IsValidEmailAsync(ByVal Email As String, ByVal userState As Object)
            If (Me.IsValidEmailOperationCompleted Is Nothing) Then
                Me.IsValidEmailOperationCompleted = AddressOf Me.OnIsValidEmailOperationCompleted
            End If
            Me.InvokeAsync("IsValidEmail", New Object() {Email}, Me.IsValidEmailOperationCompleted, userState)
        End Sub
        
        Private Sub OnIsValidEmailOperationCompleted(ByVal arg As Object)
            ' Tests the event's hidden backing field, so nothing is built or raised when no
            ' handler is attached.
            If (Not (Me.IsValidEmailCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, error, cancel flag and user state are passed through unchanged; reading
                ' Result on the args is what surfaces an error.
                RaiseEvent IsValidEmailCompleted(Me, New IsValidEmailCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.webserviceX.NET/VaidateEmailAccount", RequestNamespace:="http://www.webserviceX.NET", ResponseNamespace:="http://www.webserviceX.NET", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function VaidateEmailAccount(ByVal Email As String) As EmailResult
            ' Element 0 holds the EmailResult built from the response XML, whose five fields are
            ' strings with no further parsing.
            Dim results() As Object = Me.Invoke("VaidateEmailAccount", New Object() {Email})
            Return CType(results(0),EmailResult)
        End Function
        
        Public Function BeginVaidateEmailAccount(ByVal Email As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("VaidateEmailAccount", New Object() {Email}, callback, asyncState)
        End Function
        
        Public Function EndVaidateEmailAccount(ByVal asyncResult As System.IAsyncResult) As EmailResult
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),EmailResult)
        End Function
        
        Public Overloads Sub VaidateEmailAccountAsync(ByVal Email As String)
            Me.VaidateEmailAccountAsync(Email, Nothing)
        End Sub
        
        Public Overloads Sub VaidateEmailAccountAsync(ByVal Email As String, ByVal userState As Object)
            ' Same lazy setup as IsValidEmailAsync; the delegate is created once and shared by
            ' every later call.
            If (Me.VaidateEmailAccountOperationCompleted Is Nothing) Then
                Me.VaidateEmailAccountOperationCompleted = AddressOf Me.OnVaidateEmailAccountOperationCompleted
            End If
            Me.InvokeAsync("VaidateEmailAccount", New Object() {Email}, Me.VaidateEmailAccountOperationCompleted, userState)
        End Sub
        
        Private Sub OnVaidateEmailAccountOperationCompleted(ByVal arg As Object)
            ' As with IsValidEmail, no args are built unless a handler is subscribed.
            If (Not (Me.VaidateEmailAccountCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent VaidateEmailAccountCompleted(Me, New VaidateEmailAccountCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Cancels the pending Async call started with the same userState; its Completed event
        ''' reports the call as cancelled.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.42"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.webserviceX.NET")>  _
    Partial Public Class EmailResult
        
        ''' <summary>
        ''' The serializer fills these five strings from the response elements; a missing element
        ''' leaves its field Nothing, and no value is checked.
        ''' </summary>
        Private emailField As String
        
        Private statusField As String
        
        Private mailServerField As String
        
        Private resultField As String
        
        Private serverResponseField As String
        
        Public Property Email() As String
            Get
                Return Me.emailField
            End Get
            Set
                Me.emailField = value
            End Set
        End Property
        
        Public Property Status() As String
            Get
                Return Me.statusField
            End Get
            Set
                Me.statusField = value
            End Set
        End Property
        
        Public Property MailServer() As String
            Get
                Return Me.mailServerField
            End Get
            Set
                Me.mailServerField = value
            End Set
        End Property
        
        Public Property Result() As String
            Get
                Return Me.resultField
            End Get
            Set
                Me.resultField = value
            End Set
        End Property
        
        Public Property ServerResponse() As String
            Get
                Return Me.serverResponseField
            End Get
            Set
                Me.serverResponseField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class IsValidEmailCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Kept exactly as received from the completion data; only element 0 is ever read.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend, so only this assembly creates these args, from OnIsValidEmailOperationCompleted.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Boolean
            Get
                ' Throws if the call failed or was cancelled, so the cast below runs only after a
                ' successful call.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class VaidateEmailAccountCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Built only by OnVaidateEmailAccountOperationCompleted from the base class's completion
        ''' data.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As EmailResult
            Get
                ' Same guard as the other Result: the failure or cancellation is raised here
                ' rather than returning a partial EmailResult.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),EmailResult)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Handler signature for IsValidEmailCompleted; e.Result rethrows if the call failed.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42")>  _
    Public Delegate Sub IsValidEmailCompletedEventHandler(ByVal sender As Object, ByVal e As IsValidEmailCompletedEventArgs)
    
    ''' <summary>
    ''' Handler signature for VaidateEmailAccountCompleted, whose args expose the EmailResult only
    ''' after a successful call.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42")>  _
    Public Delegate Sub VaidateEmailAccountCompletedEventHandler(ByVal sender As Object, ByVal e As VaidateEmailAccountCompletedEventArgs)
    
End Namespace
