' Carries one chat message between client and service as a data contract with sender, text and
' recipient strings. Each setter stores the value and raises PropertyChanged only when the new
' value is a different object reference, so bound views refresh after real reassignments.
Option Strict On
Option Explicit On

Imports System
Imports System.Runtime.Serialization
Imports System.ComponentModel
Imports System.ServiceModel


Namespace YahooService
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "3.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="uMessage", [Namespace]:="http://schemas.datacontract.org/2004/07/SLYahooDuplex.Web.YMSG.DataContracts")>  _
    Partial Public Class uMessage
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Sender's user id; the main page matches it against each chat tab's Tag to reuse or open
        ''' that sender's window.
        ''' </summary>
        Private strFromField As String
        
        Private strMessageField As String
        
        Private strToField As String
        
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property strFrom() As String
            Get
                Return Me.strFromField
            End Get
            Set
                ' ReferenceEquals compares identity, not text, so an equal but separate string
                ' still raises PropertyChanged, while reassigning the same instance or Nothing
                ' over Nothing raises nothing.
                If (Object.ReferenceEquals(Me.strFromField, value) <> true) Then
                    Me.strFromField = value
                    Me.RaisePropertyChanged("strFrom")
                End If
            End Set
        End Property
        
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property strMessage() As String
            Get
                Return Me.strMessageField
            End Get
            Set
                If (Object.ReferenceEquals(Me.strMessageField, value) <> true) Then
                    Me.strMessageField = value
                    Me.RaisePropertyChanged("strMessage")
                End If
            End Set
        End Property
        
        <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property strTo() As String
            Get
                Return Me.strToField
            End Get
            Set
                If (Object.ReferenceEquals(Me.strToField, value) <> true) Then
                    Me.strToField = value
                    Me.RaisePropertyChanged("strTo")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' With no subscribers, RaiseEvent does nothing, so setting properties before any
            ' binding is harmless.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
End Namespace
