' Data holders for a buddy tree: a group name with its clsBuddies children, each child a user name
' and online flag.
Imports System.Collections.Generic

Public Class clsHierarchicalBuddyList
    ''' <summary>
    ''' This is always True, so every group reports itself as expanded.
    ''' </summary>
    Public ReadOnly Property IsExpanded As Boolean
        Get
            Return True
        End Get
    End Property

    Public Property Groupname As String
    Public Property Children As List(Of clsBuddies)

    Public Sub New(ByVal groupname As String, ByVal children As List(Of clsBuddies))
        Me.Groupname = groupname
        Me.Children = children
    End Sub

End Class

Public Class clsBuddies
    Public Property Username As String
    Public Property IsOnline As Boolean

    Public Sub New(ByVal username As String, ByVal isOnline As Boolean)
        Me.Username = username
        Me.IsOnline = isOnline
    End Sub
End Class
