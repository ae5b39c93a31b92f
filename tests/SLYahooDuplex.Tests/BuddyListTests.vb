Imports System.Collections.ObjectModel
Imports SLYahooDuplex.YahooService
Imports Xunit

Public Class BuddyListTests
    ''' <summary>
    ''' Builds a buddy with only name, group and online state set, which is all the grouping reads.
    ''' </summary>
    Private Shared Function Buddy(ByVal name As String, ByVal group As String, ByVal online As Boolean) As uBuddyData
        Dim b As New uBuddyData
        b.Username = name
        b.Groupname = group
        b.IsOnline = online
        Return b
    End Function

    ''' <summary>
    ''' The pushed list reaches the tree as MainPage.BuddyListUpdated hands it on: through the
    ''' event args, then clsCommon.
    ''' </summary>
    <Fact>
    Public Sub PushedListBecomesSortedGroupsWithOnlineBuddiesFirst()
        ' Seven buddies: "lone" has an empty group and "nobody" a Nothing group, and the asserts
        ' below expect neither to appear anywhere in the tree.
        Dim pushed As New ObservableCollection(Of uBuddyData) From {
            Buddy("zed", "Work", False), Buddy("amy", "Friends", False), Buddy("bob", "Work", True),
            Buddy("lone", "", True), Buddy("nobody", Nothing, True), Buddy("cat", "Friends", True),
            Buddy("dan", "Friends", False)}
        ' The list goes in as the first result object, which e.BuddyList is expected to hand back.
        Dim e As New BuddyListUpdateReceivedEventArgs(New Object() {pushed}, Nothing, False, Nothing)

        Dim tree = (New clsCommon).ConvertFlatBuddyListToHierarchical(e.BuddyList.ToList)

        ' Groups are expected in name order.
        Assert.Equal({"Friends", "Work"}, tree.Select(Function(g) g.Groupname))
        ' In Friends, online cat comes first, then offline amy and dan by name.
        Assert.Equal({"cat", "amy", "dan"}, tree(0).Children.Select(Function(b) b.Username))
        Assert.Equal({True, False, False}, tree(0).Children.Select(Function(b) b.IsOnline))
        Assert.Equal({"bob", "zed"}, tree(1).Children.Select(Function(b) b.Username))
    End Sub
End Class
