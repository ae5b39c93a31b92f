' Defines the client side of a duplex WCF service contract. The client calls one-way Begin/End
' pairs to connect, send a message, log out and send mail. The server pushes login outcomes, buddy
' lists and incoming messages back through the callback interface. The two event-argument classes
' each store a raw results array and expose its first element as a typed property, which first
' rethrows any recorded error or cancellation.
Option Strict On
Option Explicit On


Namespace YahooService
    
''' <summary>
''' CallbackContract ties this contract to IDuplexYahooServiceCallback, so a channel built for it
''' must supply a callback object. ConfigurationName is the key used to look up endpoint settings.
''' </summary>
<System.ServiceModel.ServiceContractAttribute(Namespace:="Silverlight", ConfigurationName:="YahooService.IDuplexYahooService", CallbackContract:=GetType(IDuplexYahooServiceCallback)),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "3.0.0.0")>  _
Public Interface IDuplexYahooService
    
    ''' <summary>
    ''' Because the operation is one-way, nothing is returned. The connect outcome can only come
    ''' back through the LoginSuccessful or LoginFailed callbacks.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(IsOneWay:=true, AsyncPattern:=true, Action:="Silverlight/IDuplexYahooService/Connect")>  _
    Function BeginConnect(ByVal username As String, ByVal password As String, ByVal IsInvisible As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
    
    ''' <summary>
    ''' Pass the IAsyncResult returned by the matching BeginConnect. This completes only the send,
    ''' not the login.
    ''' </summary>
    Sub EndConnect(ByVal result As System.IAsyncResult)
    
    <System.ServiceModel.OperationContractAttribute(IsOneWay:=true, AsyncPattern:=true, Action:="Silverlight/IDuplexYahooService/SendMessageFromClient")>  _
    Function BeginSendMessageFromClient(ByVal Message As uMessage, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
    
    Sub EndSendMessageFromClient(ByVal result As System.IAsyncResult)
    
    <System.ServiceModel.OperationContractAttribute(IsOneWay:=true, AsyncPattern:=true, Action:="Silverlight/IDuplexYahooService/Logout")>  _
    Function BeginLogout(ByVal username As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
    
    Sub EndLogout(ByVal result As System.IAsyncResult)
    
    <System.ServiceModel.OperationContractAttribute(IsOneWay:=true, AsyncPattern:=true, Action:="Silverlight/IDuplexYahooService/SendMail")>  _
    Function BeginSendMail(ByVal Subject As String, ByVal Body As String, ByVal Sender As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
    
    Sub EndSendMail(ByVal result As System.IAsyncResult)
End Interface

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "3.0.0.0")>  _
Public Interface IDuplexYahooServiceCallback
    
    ''' <summary>
    ''' The server invokes these one-way callbacks without waiting for any reply from the client.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(IsOneWay:=true, Action:="Silverlight/IDuplexYahooService/LoginSuccessful")>  _
    Sub LoginSuccessful()
    
    <System.ServiceModel.OperationContractAttribute(IsOneWay:=true, Action:="Silverlight/IDuplexYahooService/LoginFailed")>  _
    Sub LoginFailed()
    
    <System.ServiceModel.OperationContractAttribute(IsOneWay:=true, Action:="Silverlight/IDuplexYahooService/BuddyListUpdate")>  _
    Sub BuddyListUpdate(ByVal BuddyList As System.Collections.ObjectModel.ObservableCollection(Of uBuddyData))
    
    <System.ServiceModel.OperationContractAttribute(IsOneWay:=true, Action:="Silverlight/IDuplexYahooService/SendMessageToClient")>  _
    Sub SendMessageToClient(ByVal Message As uMessage)
End Interface

Public Class BuddyListUpdateReceivedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    ''' <summary>
    ''' The array is stored as given, and BuddyList reads only element 0.
    ''' </summary>
    Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    Public ReadOnly Property BuddyList() As System.Collections.ObjectModel.ObservableCollection(Of uBuddyData)
        Get
            ' Throws if the operation recorded an error or was cancelled, so a failed result never
            ' reaches the cast below.
            Me.RaiseExceptionIfNecessary
            ' An empty results array fails here with an index error. An element 0 of another type
            ' fails the CType conversion.
            Return CType(Me.results(0),System.Collections.ObjectModel.ObservableCollection(Of uBuddyData))
        End Get
    End Property
End Class

Public Class SendMessageToClientReceivedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    Public ReadOnly Property Message() As uMessage
        Get
            Me.RaiseExceptionIfNecessary
            ' As with BuddyList, this needs element 0 to exist and be convertible to uMessage.
            Return CType(Me.results(0),uMessage)
        End Get
    End Property
End Class
End Namespace
