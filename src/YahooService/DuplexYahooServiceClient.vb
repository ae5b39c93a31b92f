' Wraps a duplex service contract so a client can call four operations (Connect,
' SendMessageFromClient, Logout, SendMail) and receive four kinds of calls back from the server.
' Each operation comes in two forms. The Begin/End pair forwards to the channel. The XxxAsync form
' hands three cached delegates (OnBeginXxx, OnEndXxx, OnXxxCompleted) to ClientBase.InvokeAsync,
' which ends in a XxxCompleted event. Server calls arrive on the nested callback object, which
' packs their arguments into an Object array and hands them to the proxy's OnXxxReceived methods,
' which raise the XxxReceived events. CreateChannel supplies the nested channel class, which sends
' each call by operation name through ChannelBase.BeginInvoke and EndInvoke.
Option Strict On
Option Explicit On


Namespace YahooService
    
    ''' <summary>
    ''' Both base types are needed: DuplexClientBase carries the callback InstanceContext, while
    ''' implementing the contract lets the private OnBegin/OnEnd helpers reach the Begin/End methods
    ''' through an interface cast.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "3.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class DuplexYahooServiceClient
        Inherits System.ServiceModel.DuplexClientBase(Of SLYahooDuplex.YahooService.IDuplexYahooService)
        Implements SLYahooDuplex.YahooService.IDuplexYahooService
        
        ''' <summary>
        ''' Each operation owns a begin, end and completed delegate trio. The trio stays Nothing
        ''' until the first XxxAsync call creates it, and later calls reuse the same delegates.
        ''' </summary>
        Private onBeginConnectDelegate As BeginOperationDelegate
        
        Private onEndConnectDelegate As EndOperationDelegate
        
        Private onConnectCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBeginSendMessageFromClientDelegate As BeginOperationDelegate
        
        Private onEndSendMessageFromClientDelegate As EndOperationDelegate
        
        Private onSendMessageFromClientCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBeginLogoutDelegate As BeginOperationDelegate
        
        Private onEndLogoutDelegate As EndOperationDelegate
        
        Private onLogoutCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBeginSendMailDelegate As BeginOperationDelegate
        
        Private onEndSendMailDelegate As EndOperationDelegate
        
        Private onSendMailCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' True only when the private constructor built the callback object itself.
        ''' VerifyCallbackEvents reads this flag to decide whether subscribing to the XxxReceived
        ''' events is allowed.
        ''' </summary>
        Private useGeneratedCallback As Boolean
        
        ''' <summary>
        ''' The Open and Close trios follow the same lazy pattern but are used only by OpenAsync and
        ''' CloseAsync.
        ''' </summary>
        Private onBeginOpenDelegate As BeginOperationDelegate
        
        Private onEndOpenDelegate As EndOperationDelegate
        
        Private onOpenCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBeginCloseDelegate As BeginOperationDelegate
        
        Private onEndCloseDelegate As EndOperationDelegate
        
        Private onCloseCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' With a caller-supplied InstanceContext, server callbacks go to the caller's object, and
        ''' useGeneratedCallback stays False. Subscribing to any XxxReceived event then makes
        ''' OpenAsync throw.
        ''' </summary>
        Public Sub New(ByVal callbackInstance As System.ServiceModel.InstanceContext, ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(callbackInstance, binding, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Creates an internal callback object, so server callbacks surface as this class's
        ''' XxxReceived events instead of going to a caller-supplied object.
        ''' </summary>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            Me.New(New DuplexYahooServiceClientCallback(), binding, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Constructor chaining must come first in VB because Me cannot be used before Me.New
        ''' returns, so the flag and Initialize follow the base construction.
        ''' </summary>
        Private Sub New(ByVal callbackImpl As DuplexYahooServiceClientCallback, ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            Me.New(New System.ServiceModel.InstanceContext(callbackImpl), binding, remoteAddress)
            Me.useGeneratedCallback = true
            ' Gives the callback object its back reference. Without it, each callback method would
            ' dereference a Nothing proxy.
            callbackImpl.Initialize(Me)
        End Sub
        
        '''<remarks>
        '''This property is only supported when the binding implements the <see cref="T:System.ServiceModel.Channels.IHttpCookieContainerManager"/> interface.
        '''</remarks>
        Public Property CookieContainer() As System.Net.CookieContainer
            Get
                ' GetProperty yields Nothing when the binding has no cookie manager. The getter
                ' then returns Nothing, while the setter below throws instead.
                Dim httpCookieContainerManager As System.ServiceModel.Channels.IHttpCookieContainerManager = Me.InnerChannel.GetProperty(Of System.ServiceModel.Channels.IHttpCookieContainerManager)
                If (Not (httpCookieContainerManager) Is Nothing) Then
                    Return httpCookieContainerManager.CookieContainer
                Else
                    Return Nothing
                End If
            End Get
            Set
                Dim httpCookieContainerManager As System.ServiceModel.Channels.IHttpCookieContainerManager = Me.InnerChannel.GetProperty(Of System.ServiceModel.Channels.IHttpCookieContainerManager)
                If (Not (httpCookieContainerManager) Is Nothing) Then
                    httpCookieContainerManager.CookieContainer = value
                Else
                    Throw New System.InvalidOperationException("Unable to set the CookieContainer. Please make sure the binding contai"& _ 
                            "ns an HttpCookieContainerBindingElement.")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Each XxxCompleted event is raised after the matching XxxAsync call finishes, and it
        ''' carries that call's userState back in e.UserState.
        ''' </summary>
        Public Event ConnectCompleted As EventHandler(Of System.ComponentModel.AsyncCompletedEventArgs)
        
        Public Event SendMessageFromClientCompleted As EventHandler(Of System.ComponentModel.AsyncCompletedEventArgs)
        
        Public Event LogoutCompleted As EventHandler(Of System.ComponentModel.AsyncCompletedEventArgs)
        
        Public Event SendMailCompleted As EventHandler(Of System.ComponentModel.AsyncCompletedEventArgs)
        
        ''' <summary>
        ''' The four XxxReceived events are driven by server callbacks, not by client calls, so
        ''' their args report no error, no cancellation and no user state.
        ''' </summary>
        Public Event LoginSuccessfulReceived As EventHandler(Of System.ComponentModel.AsyncCompletedEventArgs)
        
        Public Event LoginFailedReceived As EventHandler(Of System.ComponentModel.AsyncCompletedEventArgs)
        
        Public Event BuddyListUpdateReceived As EventHandler(Of BuddyListUpdateReceivedEventArgs)
        
        Public Event SendMessageToClientReceived As EventHandler(Of SendMessageToClientReceivedEventArgs)
        
        Public Event OpenCompleted As EventHandler(Of System.ComponentModel.AsyncCompletedEventArgs)
        
        Public Event CloseCompleted As EventHandler(Of System.ComponentModel.AsyncCompletedEventArgs)
        
        ''' <summary>
        ''' MyBase.Channel is the DuplexYahooServiceClientChannel returned by CreateChannel, so this
        ''' call ends in ChannelBase.BeginInvoke with the name "Connect".
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginConnect(ByVal username As String, ByVal password As String, ByVal IsInvisible As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements YahooService.IDuplexYahooService.BeginConnect
            Return MyBase.Channel.BeginConnect(username, password, IsInvisible, callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Sub EndConnect(ByVal result As System.IAsyncResult) Implements YahooService.IDuplexYahooService.EndConnect
            MyBase.Channel.EndConnect(result)
        End Sub
        
        ''' <summary>
        ''' inValues is the array built in ConnectAsync, so index 0 is username, 1 is password and 2
        ''' is IsInvisible. Reordering either side without the other would hand the wrong value to
        ''' each parameter, and the Boolean cast would likely fail.
        ''' </summary>
        Private Function OnBeginConnect(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim username As String
            Dim password As String
            Dim IsInvisible As Boolean
            username = CType(inValues(0),String)
            password = CType(inValues(1),String)
            IsInvisible = CType(inValues(2),Boolean)
            ' Going through the interface reaches the public BeginConnect above, keeping one path
            ' to the channel for both call styles.
            Return CType(Me,YahooService.IDuplexYahooService).BeginConnect(username, password, IsInvisible, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' The operation returns nothing, so the result array is Nothing. Any error from EndConnect
        ''' propagates out of this method rather than being returned here.
        ''' </summary>
        Private Function OnEndConnect(ByVal result As System.IAsyncResult) As Object()
            CType(Me,YahooService.IDuplexYahooService).EndConnect(result)
            Return Nothing
        End Function
        
        ''' <summary>
        ''' state is the InvokeAsyncCompletedEventArgs built by InvokeAsync. Only its Error,
        ''' Cancelled and UserState are passed on, because Connect has no results to expose.
        ''' </summary>
        Private Sub OnConnectCompleted(ByVal state As Object)
            ' The subscriber check avoids building event args when nobody listens.
            If (Not (Me.ConnectCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of SLYahooDuplex.YahooService.IDuplexYahooService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of SLYahooDuplex.YahooService.IDuplexYahooService).InvokeAsyncCompletedEventArgs)
                RaiseEvent ConnectCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        Public Overloads Sub ConnectAsync(ByVal username As String, ByVal password As String, ByVal IsInvisible As Boolean)
            Me.ConnectAsync(username, password, IsInvisible, Nothing)
        End Sub
        
        ''' <summary>
        ''' For example, a first call with ("a", "b", True, token) creates all three delegates and
        ''' packs {"a", "b", True}. A second call reuses those delegates and only builds a new
        ''' array.
        ''' </summary>
        Public Overloads Sub ConnectAsync(ByVal username As String, ByVal password As String, ByVal IsInvisible As Boolean, ByVal userState As Object)
            If (Me.onBeginConnectDelegate Is Nothing) Then
                Me.onBeginConnectDelegate = AddressOf Me.OnBeginConnect
            End If
            If (Me.onEndConnectDelegate Is Nothing) Then
                Me.onEndConnectDelegate = AddressOf Me.OnEndConnect
            End If
            If (Me.onConnectCompletedDelegate Is Nothing) Then
                Me.onConnectCompletedDelegate = AddressOf Me.OnConnectCompleted
            End If
            ' InvokeAsync calls onBeginConnectDelegate with the packed array, then
            ' onEndConnectDelegate, then posts onConnectCompletedDelegate with the completion
            ' args.
            MyBase.InvokeAsync(Me.onBeginConnectDelegate, New Object() {username, password, IsInvisible}, Me.onEndConnectDelegate, Me.onConnectCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Plain forwarder to the channel, which sends one argument under the operation name
        ''' "SendMessageFromClient".
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginSendMessageFromClient(ByVal Message As YahooService.uMessage, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements YahooService.IDuplexYahooService.BeginSendMessageFromClient
            Return MyBase.Channel.BeginSendMessageFromClient(Message, callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Sub EndSendMessageFromClient(ByVal result As System.IAsyncResult) Implements YahooService.IDuplexYahooService.EndSendMessageFromClient
            MyBase.Channel.EndSendMessageFromClient(result)
        End Sub
        
        ''' <summary>
        ''' The single element at index 0 is the uMessage that SendMessageFromClientAsync packed.
        ''' </summary>
        Private Function OnBeginSendMessageFromClient(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim Message As YahooService.uMessage
            Message = CType(inValues(0),YahooService.uMessage)
            Return CType(Me,YahooService.IDuplexYahooService).BeginSendMessageFromClient(Message, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' No return values exist, so Nothing is returned once EndSendMessageFromClient completes
        ''' without throwing.
        ''' </summary>
        Private Function OnEndSendMessageFromClient(ByVal result As System.IAsyncResult) As Object()
            CType(Me,YahooService.IDuplexYahooService).EndSendMessageFromClient(result)
            Return Nothing
        End Function
        
        ''' <summary>
        ''' Same shape as OnConnectCompleted: the completion state is narrowed to error,
        ''' cancellation and user state.
        ''' </summary>
        Private Sub OnSendMessageFromClientCompleted(ByVal state As Object)
            If (Not (Me.SendMessageFromClientCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of SLYahooDuplex.YahooService.IDuplexYahooService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of SLYahooDuplex.YahooService.IDuplexYahooService).InvokeAsyncCompletedEventArgs)
                RaiseEvent SendMessageFromClientCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        Public Overloads Sub SendMessageFromClientAsync(ByVal Message As YahooService.uMessage)
            Me.SendMessageFromClientAsync(Message, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same lazy-cache-then-InvokeAsync sequence as ConnectAsync, with a one-element argument
        ''' array.
        ''' </summary>
        Public Overloads Sub SendMessageFromClientAsync(ByVal Message As YahooService.uMessage, ByVal userState As Object)
            If (Me.onBeginSendMessageFromClientDelegate Is Nothing) Then
                Me.onBeginSendMessageFromClientDelegate = AddressOf Me.OnBeginSendMessageFromClient
            End If
            If (Me.onEndSendMessageFromClientDelegate Is Nothing) Then
                Me.onEndSendMessageFromClientDelegate = AddressOf Me.OnEndSendMessageFromClient
            End If
            If (Me.onSendMessageFromClientCompletedDelegate Is Nothing) Then
                Me.onSendMessageFromClientCompletedDelegate = AddressOf Me.OnSendMessageFromClientCompleted
            End If
            MyBase.InvokeAsync(Me.onBeginSendMessageFromClientDelegate, New Object() {Message}, Me.onEndSendMessageFromClientDelegate, Me.onSendMessageFromClientCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Forwards to the channel, which invokes "Logout" with the username as its only argument.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginLogout(ByVal username As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements YahooService.IDuplexYahooService.BeginLogout
            Return MyBase.Channel.BeginLogout(username, callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Sub EndLogout(ByVal result As System.IAsyncResult) Implements YahooService.IDuplexYahooService.EndLogout
            MyBase.Channel.EndLogout(result)
        End Sub
        
        ''' <summary>
        ''' Index 0 holds the username packed by LogoutAsync.
        ''' </summary>
        Private Function OnBeginLogout(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim username As String
            username = CType(inValues(0),String)
            Return CType(Me,YahooService.IDuplexYahooService).BeginLogout(username, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Logout has no outputs, so this only completes the call and returns Nothing.
        ''' </summary>
        Private Function OnEndLogout(ByVal result As System.IAsyncResult) As Object()
            CType(Me,YahooService.IDuplexYahooService).EndLogout(result)
            Return Nothing
        End Function
        
        ''' <summary>
        ''' Raised through InvokeAsync's completion path, carrying the userState given to
        ''' LogoutAsync.
        ''' </summary>
        Private Sub OnLogoutCompleted(ByVal state As Object)
            If (Not (Me.LogoutCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of SLYahooDuplex.YahooService.IDuplexYahooService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of SLYahooDuplex.YahooService.IDuplexYahooService).InvokeAsyncCompletedEventArgs)
                RaiseEvent LogoutCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        Public Overloads Sub LogoutAsync(ByVal username As String)
            Me.LogoutAsync(username, Nothing)
        End Sub
        
        ''' <summary>
        ''' The userState passed here comes back unchanged in LogoutCompleted's e.UserState, so
        ''' callers can match overlapping logouts.
        ''' </summary>
        Public Overloads Sub LogoutAsync(ByVal username As String, ByVal userState As Object)
            If (Me.onBeginLogoutDelegate Is Nothing) Then
                Me.onBeginLogoutDelegate = AddressOf Me.OnBeginLogout
            End If
            If (Me.onEndLogoutDelegate Is Nothing) Then
                Me.onEndLogoutDelegate = AddressOf Me.OnEndLogout
            End If
            If (Me.onLogoutCompletedDelegate Is Nothing) Then
                Me.onLogoutCompletedDelegate = AddressOf Me.OnLogoutCompleted
            End If
            MyBase.InvokeAsync(Me.onBeginLogoutDelegate, New Object() {username}, Me.onEndLogoutDelegate, Me.onLogoutCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Forwards Subject, Body and Sender in that order to the channel's "SendMail" invocation.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginSendMail(ByVal Subject As String, ByVal Body As String, ByVal Sender As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements YahooService.IDuplexYahooService.BeginSendMail
            Return MyBase.Channel.BeginSendMail(Subject, Body, Sender, callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Sub EndSendMail(ByVal result As System.IAsyncResult) Implements YahooService.IDuplexYahooService.EndSendMail
            MyBase.Channel.EndSendMail(result)
        End Sub
        
        ''' <summary>
        ''' The order Subject, Body, Sender must match the array built in SendMailAsync. All three
        ''' are cast to String, so a swap there would pass silently with mixed-up values.
        ''' </summary>
        Private Function OnBeginSendMail(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim Subject As String
            Dim Body As String
            Dim Sender As String
            Subject = CType(inValues(0),String)
            Body = CType(inValues(1),String)
            Sender = CType(inValues(2),String)
            Return CType(Me,YahooService.IDuplexYahooService).BeginSendMail(Subject, Body, Sender, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns Nothing once EndSendMail completes, since SendMail yields no values.
        ''' </summary>
        Private Function OnEndSendMail(ByVal result As System.IAsyncResult) As Object()
            CType(Me,YahooService.IDuplexYahooService).EndSendMail(result)
            Return Nothing
        End Function
        
        ''' <summary>
        ''' Reports SendMail completion with the error, cancellation flag and user state only.
        ''' </summary>
        Private Sub OnSendMailCompleted(ByVal state As Object)
            If (Not (Me.SendMailCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of SLYahooDuplex.YahooService.IDuplexYahooService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of SLYahooDuplex.YahooService.IDuplexYahooService).InvokeAsyncCompletedEventArgs)
                RaiseEvent SendMailCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        Public Overloads Sub SendMailAsync(ByVal Subject As String, ByVal Body As String, ByVal Sender As String)
            Me.SendMailAsync(Subject, Body, Sender, Nothing)
        End Sub
        
        ''' <summary>
        ''' Packs {Subject, Body, Sender} for OnBeginSendMail. The three delegates are created once
        ''' per instance and shared by all later SendMail calls.
        ''' </summary>
        Public Overloads Sub SendMailAsync(ByVal Subject As String, ByVal Body As String, ByVal Sender As String, ByVal userState As Object)
            If (Me.onBeginSendMailDelegate Is Nothing) Then
                Me.onBeginSendMailDelegate = AddressOf Me.OnBeginSendMail
            End If
            If (Me.onEndSendMailDelegate Is Nothing) Then
                Me.onEndSendMailDelegate = AddressOf Me.OnEndSendMail
            End If
            If (Me.onSendMailCompletedDelegate Is Nothing) Then
                Me.onSendMailCompletedDelegate = AddressOf Me.OnSendMailCompleted
            End If
            MyBase.InvokeAsync(Me.onBeginSendMailDelegate, New Object() {Subject, Body, Sender}, Me.onEndSendMailDelegate, Me.onSendMailCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Called from the callback object with a zero-length array, because LoginSuccessful has no
        ''' parameters. The event args carry no error and no user state.
        ''' </summary>
        Private Sub OnLoginSuccessfulReceived(ByVal state As Object)
            If (Not (Me.LoginSuccessfulReceivedEvent) Is Nothing) Then
                Dim e As Object() = CType(state,Object())
                RaiseEvent LoginSuccessfulReceived(Me, New System.ComponentModel.AsyncCompletedEventArgs(Nothing, false, Nothing))
            End If
        End Sub
        
        ''' <summary>
        ''' Mirrors OnLoginSuccessfulReceived: a parameterless server callback becomes an event with
        ''' empty completion args.
        ''' </summary>
        Private Sub OnLoginFailedReceived(ByVal state As Object)
            If (Not (Me.LoginFailedReceivedEvent) Is Nothing) Then
                Dim e As Object() = CType(state,Object())
                RaiseEvent LoginFailedReceived(Me, New System.ComponentModel.AsyncCompletedEventArgs(Nothing, false, Nothing))
            End If
        End Sub
        
        ''' <summary>
        ''' The whole array is handed to BuddyListUpdateReceivedEventArgs. Its index 0 is the
        ''' BuddyList collection supplied by the callback object.
        ''' </summary>
        Private Sub OnBuddyListUpdateReceived(ByVal state As Object)
            If (Not (Me.BuddyListUpdateReceivedEvent) Is Nothing) Then
                Dim e As Object() = CType(state,Object())
                RaiseEvent BuddyListUpdateReceived(Me, New BuddyListUpdateReceivedEventArgs(e, Nothing, false, Nothing))
            End If
        End Sub
        
        ''' <summary>
        ''' The array's index 0 is the uMessage from the server callback, and it is passed whole to
        ''' SendMessageToClientReceivedEventArgs.
        ''' </summary>
        Private Sub OnSendMessageToClientReceived(ByVal state As Object)
            If (Not (Me.SendMessageToClientReceivedEvent) Is Nothing) Then
                Dim e As Object() = CType(state,Object())
                RaiseEvent SendMessageToClientReceived(Me, New SendMessageToClientReceivedEventArgs(e, Nothing, false, Nothing))
            End If
        End Sub
        
        ''' <summary>
        ''' When the caller supplied its own InstanceContext, callbacks never reach the
        ''' OnXxxReceived methods. Having any subscriber on the four XxxReceived events then raises
        ''' InvalidOperationException. With the internal callback object, the method does nothing.
        ''' </summary>
        Private Sub VerifyCallbackEvents()
            If (Not (Me.useGeneratedCallback)) Then
                ' The empty Then branch and the empty ElseIf branch both fall through to the
                ' Throw. Only the Else branch, where none of the four events has a subscriber,
                ' returns early.
                If (((Not (Me.LoginSuccessfulReceivedEvent) Is Nothing)  _
                            OrElse (Not (Me.LoginFailedReceivedEvent) Is Nothing))  _
                            OrElse (Not (Me.BuddyListUpdateReceivedEvent) Is Nothing)) Then
                        
                ElseIf (Not (Me.SendMessageToClientReceivedEvent) Is Nothing) Then
                Else
                    Return
                End If
                Throw New System.InvalidOperationException("Callback events cannot be used when the callback InstanceContext is specified"& _ 
                        ". Please choose between specifying the callback InstanceContext or subscribing to"& _ 
                        " the callback events.")
            End If
        End Sub
        
        ''' <summary>
        ''' The check runs before the channel begins opening, so the conflict is reported before any
        ''' connection attempt. Only the OpenAsync path runs it.
        ''' </summary>
        Private Function OnBeginOpen(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Me.VerifyCallbackEvents
            ' The cast reaches ClientBase's ICommunicationObject implementation of BeginOpen.
            Return CType(Me,System.ServiceModel.ICommunicationObject).BeginOpen(callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Nothing is returned because opening produces no values. An open failure propagates out
        ''' of EndOpen.
        ''' </summary>
        Private Function OnEndOpen(ByVal result As System.IAsyncResult) As Object()
            CType(Me,System.ServiceModel.ICommunicationObject).EndOpen(result)
            Return Nothing
        End Function
        
        ''' <summary>
        ''' Completion of OpenAsync is reported like the operations: error, cancellation and user
        ''' state only.
        ''' </summary>
        Private Sub OnOpenCompleted(ByVal state As Object)
            If (Not (Me.OpenCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of SLYahooDuplex.YahooService.IDuplexYahooService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of SLYahooDuplex.YahooService.IDuplexYahooService).InvokeAsyncCompletedEventArgs)
                RaiseEvent OpenCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        Public Overloads Sub OpenAsync()
            Me.OpenAsync(Nothing)
        End Sub
        
        Public Overloads Sub OpenAsync(ByVal userState As Object)
            If (Me.onBeginOpenDelegate Is Nothing) Then
                Me.onBeginOpenDelegate = AddressOf Me.OnBeginOpen
            End If
            If (Me.onEndOpenDelegate Is Nothing) Then
                Me.onEndOpenDelegate = AddressOf Me.OnEndOpen
            End If
            If (Me.onOpenCompletedDelegate Is Nothing) Then
                Me.onOpenCompletedDelegate = AddressOf Me.OnOpenCompleted
            End If
            ' Nothing is passed for the argument array because OnBeginOpen ignores inValues.
            MyBase.InvokeAsync(Me.onBeginOpenDelegate, Nothing, Me.onEndOpenDelegate, Me.onOpenCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Unlike OnBeginOpen, closing performs no callback-event check.
        ''' </summary>
        Private Function OnBeginClose(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return CType(Me,System.ServiceModel.ICommunicationObject).BeginClose(callback, asyncState)
        End Function
        
        Private Function OnEndClose(ByVal result As System.IAsyncResult) As Object()
            CType(Me,System.ServiceModel.ICommunicationObject).EndClose(result)
            Return Nothing
        End Function
        
        ''' <summary>
        ''' Raised with the userState given to CloseAsync once the close finishes or fails.
        ''' </summary>
        Private Sub OnCloseCompleted(ByVal state As Object)
            If (Not (Me.CloseCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of SLYahooDuplex.YahooService.IDuplexYahooService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of SLYahooDuplex.YahooService.IDuplexYahooService).InvokeAsyncCompletedEventArgs)
                RaiseEvent CloseCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        Public Overloads Sub CloseAsync()
            Me.CloseAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Same lazy delegate setup as OpenAsync. The close itself goes through
        ''' ICommunicationObject.BeginClose and EndClose.
        ''' </summary>
        Public Overloads Sub CloseAsync(ByVal userState As Object)
            If (Me.onBeginCloseDelegate Is Nothing) Then
                Me.onBeginCloseDelegate = AddressOf Me.OnBeginClose
            End If
            If (Me.onEndCloseDelegate Is Nothing) Then
                Me.onEndCloseDelegate = AddressOf Me.OnEndClose
            End If
            If (Me.onCloseCompletedDelegate Is Nothing) Then
                Me.onCloseCompletedDelegate = AddressOf Me.OnCloseCompleted
            End If
            MyBase.InvokeAsync(Me.onBeginCloseDelegate, Nothing, Me.onEndCloseDelegate, Me.onCloseCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' The base class calls this to obtain the object behind MyBase.Channel, so every Begin/End
        ''' method above ends in the nested channel class.
        ''' </summary>
        Protected Overrides Function CreateChannel() As SLYahooDuplex.YahooService.IDuplexYahooService
            Return New DuplexYahooServiceClientChannel(Me)
        End Function
        
        ''' <summary>
        ''' Receives the server's calls on the InstanceContext built by the private constructor.
        ''' Each method wraps its arguments in an Object array and calls the matching OnXxxReceived
        ''' method on the proxy set by Initialize.
        ''' </summary>
        Private Class DuplexYahooServiceClientCallback
            Implements IDuplexYahooServiceCallback
            
            Private proxy As DuplexYahooServiceClient
            
            <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Sub New()
                MyBase.New
            End Sub
            
            Public Sub Initialize(ByVal proxy As DuplexYahooServiceClient)
                Me.proxy = proxy
            End Sub
            
            Public Sub LoginSuccessful() Implements IDuplexYahooServiceCallback.LoginSuccessful
                ' New Object(-1) {} has upper bound -1, giving a zero-length array for a callback
                ' without arguments.
                Me.proxy.OnLoginSuccessfulReceived(New Object(-1) {})
            End Sub
            
            Public Sub LoginFailed() Implements IDuplexYahooServiceCallback.LoginFailed
                Me.proxy.OnLoginFailedReceived(New Object(-1) {})
            End Sub
            
            Public Sub BuddyListUpdate(ByVal BuddyList As System.Collections.ObjectModel.ObservableCollection(Of uBuddyData)) Implements IDuplexYahooServiceCallback.BuddyListUpdate
                ' The collection is wrapped in a one-element array. OnBuddyListUpdateReceived
                ' expects exactly this shape.
                Me.proxy.OnBuddyListUpdateReceived(New Object() {BuddyList})
            End Sub
            
            Public Sub SendMessageToClient(ByVal Message As YahooService.uMessage) Implements IDuplexYahooServiceCallback.SendMessageToClient
                ' The message is placed at index 0, the shape OnSendMessageToClientReceived
                ' forwards to its event args.
                Me.proxy.OnSendMessageToClientReceived(New Object() {Message})
            End Sub
        End Class
        
        '''<summary>
        '''This class is used to expose a channel through which
        '''communication can be made with the service.
        '''</summary>
        Private Class DuplexYahooServiceClientChannel
            Inherits ChannelBase(Of SLYahooDuplex.YahooService.IDuplexYahooService)
            Implements SLYahooDuplex.YahooService.IDuplexYahooService
            
            ''' <summary>
            ''' Invokes each contract operation by name through ChannelBase. Arguments go in an
            ''' Object array in parameter order.
            ''' </summary>
            Public Sub New(ByVal client As System.ServiceModel.DuplexClientBase(Of SLYahooDuplex.YahooService.IDuplexYahooService))
                MyBase.New(client)
            End Sub
            
            Public Function BeginConnect(ByVal username As String, ByVal password As String, ByVal IsInvisible As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements SLYahooDuplex.YahooService.IDuplexYahooService.BeginConnect
                ' VB array bounds are upper bounds, so _args(2) has three slots, indexes 0 to 2,
                ' one per parameter.
                Dim _args(2) As Object
                _args(0) = username
                _args(1) = password
                _args(2) = IsInvisible
                ' The string must equal the contract's operation name, or the message is not
                ' matched to the right operation.
                Dim _result As System.IAsyncResult = MyBase.BeginInvoke("Connect", _args, callback, asyncState)
                Return _result
            End Function
            
            Public Sub EndConnect(ByVal result As System.IAsyncResult) Implements SLYahooDuplex.YahooService.IDuplexYahooService.EndConnect
                ' _args(-1) is an empty array, because Connect has no out or return values to copy
                ' back.
                Dim _args(-1) As Object
                MyBase.EndInvoke("Connect", _args, result)
            End Sub
            
            Public Function BeginSendMessageFromClient(ByVal Message As YahooService.uMessage, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements SLYahooDuplex.YahooService.IDuplexYahooService.BeginSendMessageFromClient
                ' _args(0) declares one slot, holding the message.
                Dim _args(0) As Object
                _args(0) = Message
                Dim _result As System.IAsyncResult = MyBase.BeginInvoke("SendMessageFromClient", _args, callback, asyncState)
                Return _result
            End Function
            
            Public Sub EndSendMessageFromClient(ByVal result As System.IAsyncResult) Implements SLYahooDuplex.YahooService.IDuplexYahooService.EndSendMessageFromClient
                Dim _args(-1) As Object
                ' An empty array again, since SendMessageFromClient returns nothing.
                MyBase.EndInvoke("SendMessageFromClient", _args, result)
            End Sub
            
            Public Function BeginLogout(ByVal username As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements SLYahooDuplex.YahooService.IDuplexYahooService.BeginLogout
                ' One slot for the username, sent under the name "Logout".
                Dim _args(0) As Object
                _args(0) = username
                Dim _result As System.IAsyncResult = MyBase.BeginInvoke("Logout", _args, callback, asyncState)
                Return _result
            End Function
            
            Public Sub EndLogout(ByVal result As System.IAsyncResult) Implements SLYahooDuplex.YahooService.IDuplexYahooService.EndLogout
                Dim _args(-1) As Object
                MyBase.EndInvoke("Logout", _args, result)
            End Sub
            
            Public Function BeginSendMail(ByVal Subject As String, ByVal Body As String, ByVal Sender As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements SLYahooDuplex.YahooService.IDuplexYahooService.BeginSendMail
                ' Three slots in the same order as the SendMail parameters: Subject, Body, Sender.
                Dim _args(2) As Object
                _args(0) = Subject
                _args(1) = Body
                _args(2) = Sender
                Dim _result As System.IAsyncResult = MyBase.BeginInvoke("SendMail", _args, callback, asyncState)
                Return _result
            End Function
            
            Public Sub EndSendMail(ByVal result As System.IAsyncResult) Implements SLYahooDuplex.YahooService.IDuplexYahooService.EndSendMail
                Dim _args(-1) As Object
                ' SendMail has no outputs, so EndInvoke receives an empty array.
                MyBase.EndInvoke("SendMail", _args, result)
            End Sub
        End Class
    End Class
End Namespace
