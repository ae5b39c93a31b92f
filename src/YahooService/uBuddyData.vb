' Carries one contact entry as a data-contract structure, with text fields such as name, group,
' status message and webcam server, plus four Boolean flags. Each property is a serialized data
' member backed by a private field. Every setter stores the new value and calls
' RaisePropertyChanged only when it differs from the stored one, so bound listeners hear only real
' changes. As a Structure, each assigned or ByVal-passed copy has its own fields, and a setter
' changes only the copy it runs on.
Namespace YahooService
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "3.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="uBuddyData", [Namespace]:="http://schemas.datacontract.org/2004/07/SLYahooDuplex.Web.YMSG.DataContracts")>  _
    Public Structure uBuddyData
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' The backing fields carry no serialization attributes; the serializer reaches them only
        ''' through the property accessors, so deserializing runs these setters too.
        ''' </summary>
        Private GroupnameField As String
        
        Private IsHotmailField As Boolean
        
        Private IsOnlineField As Boolean
        
        Private IsPendingField As Boolean
        
        Private IsStealthField As Boolean
        
        Private StatusMessageField As String
        
        Private UsernameField As String
        
        Private WebcamServerField As String
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Groupname() As String
            Get
                Return Me.GroupnameField
            End Get
            Set
                ' Strings are compared by reference, not content. Assigning Nothing over Nothing
                ' is skipped, but an equal string held in a different instance is still stored and
                ' raises the event.
                If (Object.ReferenceEquals(Me.GroupnameField, value) <> true) Then
                    Me.GroupnameField = value
                    Me.RaisePropertyChanged("Groupname")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property IsHotmail() As Boolean
            Get
                Return Me.IsHotmailField
            End Get
            Set
                ' Booleans compare by value, so only a real flip raises. Going from False to True
                ' raises once, and assigning True again does nothing.
                If (Me.IsHotmailField.Equals(value) <> true) Then
                    Me.IsHotmailField = value
                    Me.RaisePropertyChanged("IsHotmail")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property IsOnline() As Boolean
            Get
                Return Me.IsOnlineField
            End Get
            Set
                If (Me.IsOnlineField.Equals(value) <> true) Then
                    Me.IsOnlineField = value
                    Me.RaisePropertyChanged("IsOnline")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property IsPending() As Boolean
            Get
                Return Me.IsPendingField
            End Get
            Set
                If (Me.IsPendingField.Equals(value) <> true) Then
                    Me.IsPendingField = value
                    Me.RaisePropertyChanged("IsPending")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property IsStealth() As Boolean
            Get
                Return Me.IsStealthField
            End Get
            Set
                If (Me.IsStealthField.Equals(value) <> true) Then
                    Me.IsStealthField = value
                    Me.RaisePropertyChanged("IsStealth")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property StatusMessage() As String
            Get
                Return Me.StatusMessageField
            End Get
            Set
                If (Object.ReferenceEquals(Me.StatusMessageField, value) <> true) Then
                    Me.StatusMessageField = value
                    Me.RaisePropertyChanged("StatusMessage")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Username() As String
            Get
                Return Me.UsernameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.UsernameField, value) <> true) Then
                    Me.UsernameField = value
                    Me.RaisePropertyChanged("Username")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property WebcamServer() As String
            Get
                Return Me.WebcamServerField
            End Get
            Set
                If (Object.ReferenceEquals(Me.WebcamServerField, value) <> true) Then
                    Me.WebcamServerField = value
                    Me.RaisePropertyChanged("WebcamServer")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' The handler list is a field of the structure, so a handler attached to one copy after it
        ''' was made is not called when another copy changes.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Being public, it lets any caller raise the notification for whatever name it passes,
        ''' even though no value changed.
        ''' </summary>
        Public Sub RaisePropertyChanged(ByVal propertyName As String)
            ' Passing Me boxes the structure, so handlers receive a snapshot as it was at the
            ' raise, and editing that sender does not alter the instance whose setter ran. With no
            ' handler attached, RaiseEvent does nothing.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Structure
    
End Namespace
