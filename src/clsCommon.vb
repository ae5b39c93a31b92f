' Turns a flat buddy list into a two-level list for display. Each distinct non-empty group name in
' ascending order becomes one clsHierarchicalBuddyList. Each group holds a clsBuddies for every
' member, with online members first.
Imports System.Collections.Generic
Imports System.Collections.ObjectModel
Imports SLYahooDuplex.YahooService

Public Class clsCommon
    ''' <summary>
    ''' An empty input gives an empty collection.
    ''' </summary>
    Public Function ConvertFlatBuddyListToHierarchical(ByVal FlatBuddyList As List(Of uBuddyData)) As ObservableCollection(Of clsHierarchicalBuddyList)
        Dim returnValue As New ObservableCollection(Of clsHierarchicalBuddyList)
        Dim GroupNames As List(Of String) = (From c In FlatBuddyList
                                            Order By c.Groupname Ascending
                                            Select c.Groupname).Distinct.ToList

        For Each _group As String In GroupNames
            ' Buddies with a null or empty group name appear in no group.
            If String.IsNullOrEmpty(_group) = True Then
                Continue For
            End If

            ' Sorting a Boolean descending puts True first. If A is offline and B is online, the
            ' children are [B, A].
            Dim ChildrenList As List(Of clsBuddies) = (From c In FlatBuddyList
                                                        Where c.Groupname = _group
                                                        Order By c.IsOnline Descending
                                                        Select New clsBuddies(c.Username, c.IsOnline)).ToList

            returnValue.Add(New clsHierarchicalBuddyList(_group, ChildrenList))
        Next
        Return returnValue
    End Function
End Class
