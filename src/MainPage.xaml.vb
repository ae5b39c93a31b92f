Imports System.Collections.ObjectModel
Imports System.ServiceModel
Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Media.Animation

Partial Public Class MainPage
    Inherits UserControl

    Public Shared UserInfo As New clsUserInfo()
    Public proxy As YahooService.DuplexYahooServiceClient

    Public IsLoggedIn As Boolean = False

    Private _DoubleClickTimer As New Storyboard

    Private _TreeViewExpander As New Storyboard

    Private _IsDoubleClickValid As Boolean
    Private Shared IsLoginWindowAlreadyOpen As Boolean
    Private _BuddyList As ObservableCollection(Of clsHierarchicalBuddyList)
    ''' <summary>
    ''' This list is Shared, so it is the same across all MainPage instances. DoLogout empties it
    ''' together with the tab control.
    ''' </summary>
    Public Shared lstChatWindow As New List(Of TabItem)

    Public Property BuddyList() As ObservableCollection(Of clsHierarchicalBuddyList)
        Get
            ' While unset, each call returns a new empty collection that is not stored.
            If _BuddyList Is Nothing Then
                Return New ObservableCollection(Of clsHierarchicalBuddyList)
            Else
                Return _BuddyList
            End If
        End Get
        Set(value As ObservableCollection(Of clsHierarchicalBuddyList))
            _BuddyList = value
        End Set
    End Property


    Public Sub New()
        'Initialize Local Variables
        InitializeComponent()

        'Set Duplex Service Client 
        Dim serverName As String = Application.Current.Host.Source.Host
        Dim port As String = CStr(Application.Current.Host.Source.Port)
        If port = "80" Then
            port = ""
        End If

        Dim strEndPointAddress As String = "http://" & serverName & IIf(String.IsNullOrEmpty(port), "", ":" & port) & "/WebService/YahooService.svc"
        Dim objEndpointAddress As New EndpointAddress(strEndPointAddress)
        '(Note: This can also be done using Web.Config as the address of web-service can altered to point to production server)
        Dim binding As New PollingDuplexHttpBinding
        proxy = New YahooService.DuplexYahooServiceClient(binding, objEndpointAddress)
        ' The handlers are attached before any call is made on the proxy, so no callback can
        ' arrive without one.
        AddHandler proxy.LoginFailedReceived, AddressOf LoginFailed
        AddHandler proxy.BuddyListUpdateReceived, AddressOf BuddyListUpdated
        AddHandler proxy.SendMessageToClientReceived, AddressOf NewMessageArrived

        'Do Timer for Detecting a Double Click
        _DoubleClickTimer.Duration = New Duration(New TimeSpan(0, 0, 2))
        ' The Storyboard is used only as a 2-second timer. Its Completed clears the flag, so a
        ' second click counts as a double-click only within that window.
        AddHandler _DoubleClickTimer.Completed, AddressOf DoubleClickExpired

        'Do Timer for Expanding BuddyList
        _TreeViewExpander.Duration = New Duration(New TimeSpan(0, 0, 3))
        ' Completed fires 3 seconds after the first buddy list and reveals the tree.
        AddHandler _TreeViewExpander.Completed, AddressOf TreeViewExpander

        'Initialize a Boolean Variable for Double Click identification
        _IsDoubleClickValid = False

        AddHandler ucEmailPopup.SendEmail, AddressOf SendEmail
        AddHandler ucEmailPopup.ClosePopup, AddressOf CloseEmailPopup

    End Sub

    Private Sub MainPage_Loaded(sender As Object, e As RoutedEventArgs) Handles Me.Loaded
        AddHandler ucLogin.DoLogin, AddressOf DoLogin
        AddHandler btnLogout.Click, AddressOf btnLogout_Click
        AddHandler tvBuddyList.MouseLeftButtonUp, AddressOf tvBuddyList_MouseLeftButtonUp

        'Initialize tvBuddyList visibility
        tvBuddyList.Visibility = Windows.Visibility.Collapsed

    End Sub

    Private Sub DoLogin(_UserInfo As clsUserInfo)
        UserInfo = _UserInfo
        proxy.ConnectAsync(UserInfo.UserId, UserInfo.Password, UserInfo.IsInvisible)
    End Sub

    Private Sub tvBuddyList_MouseLeftButtonUp(sender As Object, e As System.Windows.Input.MouseButtonEventArgs)
        'If Double Click, show chat else start the timer. Timer will automaticaly detect second click
        If _IsDoubleClickValid = True Then
            ' Stopping the timer here keeps Completed from clearing the flag after the chat has
            ' already opened.
            _DoubleClickTimer.Stop()
            _IsDoubleClickValid = False
            'Check if the tvBuddyList is having a valid selected itme
            If tvBuddyList.SelectedItem IsNot Nothing AndAlso TypeOf (tvBuddyList.SelectedItem) Is clsBuddies Then
                Dim objBuddy = CType(tvBuddyList.SelectedItem, clsBuddies)
                Dim tmpMessage As New YahooService.uMessage
                tmpMessage.strFrom = objBuddy.Username
                tmpMessage.strMessage = ""
                ProcessNewChatMessage(tmpMessage)
            End If
        Else
            _IsDoubleClickValid = True
            _DoubleClickTimer.Begin()
        End If
    End Sub

    Private Sub SendMessageTo(message As YahooService.uMessage)
        proxy.SendMessageFromClientAsync(message)
    End Sub

    Private Sub DoubleClickExpired(sender As Object, e As System.EventArgs)
        _IsDoubleClickValid = False
    End Sub

    Private Sub TreeViewExpander(sender As Object, e As System.EventArgs)
        ExpandBuddyListTreeView()
        'Make User Avatar Visible
        If IsLoggedIn = False Then
            pnlAppCover.Visibility = Windows.Visibility.Collapsed
            tvBuddyList.Visibility = Windows.Visibility.Visible
            ' IsLoggedIn becomes True only here, after a buddy list plus the 3-second
            ' delay. Until then, DoLogout sends no logout to the service.
            IsLoggedIn = True
        End If
    End Sub

    Private Sub btnLogout_Click(sender As Object, e As Windows.RoutedEventArgs)
        DoLogout()
    End Sub

    Private Sub TabItem_GotFocus(sender As Object, e As RoutedEventArgs)
        CType(CType(sender, TabItem).Header, TabHeader).StopFlash()
    End Sub

    Private Sub hlkReportBug_Click(sender As Object, e As RoutedEventArgs)
        If pnlAppCover.Visibility = Windows.Visibility.Visible Then
            ' This records whether the login cover was showing, so CloseEmailPopup can return to
            ' the same view.
            IsLoginWindowAlreadyOpen = True
        Else
            IsLoginWindowAlreadyOpen = False
        End If
        ucEmailPopup.Title = "REPORT A BUG"
        ShowHideLoginEmailPopup(False)
    End Sub

    Private Sub hlkContactMe_Click(sender As Object, e As RoutedEventArgs)
        If pnlAppCover.Visibility = Windows.Visibility.Visible Then
            IsLoginWindowAlreadyOpen = True
        Else
            IsLoginWindowAlreadyOpen = False
        End If
        ucEmailPopup.Title = "CONTACT ME"
        ShowHideLoginEmailPopup(False)
    End Sub

    Private Sub SendEmail(email As EmailPopup)
        proxy.SendMailAsync(email.Subject, email.MessageBody, email.UserName & "(" & email.UserEmail & ")")
    End Sub

    Private Sub CloseEmailPopup()
        If IsLoginWindowAlreadyOpen Then
            pnlAppCover.Visibility = Windows.Visibility.Visible
            ShowHideLoginEmailPopup(True)
        Else
            ' ShowHideLoginEmailPopup always makes the cover visible, so the collapse must come
            ' after it.
            ShowHideLoginEmailPopup(True)
            pnlAppCover.Visibility = Windows.Visibility.Collapsed
        End If
    End Sub

#Region "Delegates"

    '-------------------------------------
    'Methods called from Proxy
    '------------------------------------

    Private Sub LoginFailed()
        MessageBox.Show("Login Failed")
        DoLogout()
    End Sub

    Private Sub BuddyListUpdated(sender As Object, e As YahooService.BuddyListUpdateReceivedEventArgs)
        If e.Error Is Nothing Then
            ' An empty list is shown too, so a user with no buddies still gets past the login cover.
            If e.BuddyList IsNot Nothing Then
                userAvatar.Source = UserInfo.UserId
                _TreeViewExpander.Begin()
                BuddyList = (New clsCommon).ConvertFlatBuddyListToHierarchical(e.BuddyList.ToList)
                tvBuddyList.ItemsSource = BuddyList
            End If
        Else
            MessageBox.Show("Error:" & e.Error.Message)
        End If
    End Sub

    Private Sub NewMessageArrived(sender As Object, e As YahooService.SendMessageToClientReceivedEventArgs)
        If e.Error Is Nothing Then
            ProcessNewChatMessage(e.Message)
        Else
            MessageBox.Show("Error:" & e.Error.Message)
        End If
    End Sub

    Private Sub ChatWindowClosed(UserId As String)
        ' Tabs are keyed by the Tag, which holds the user id. Only the first match is removed.
        Dim lstRemoveTabItem = From objTabItem In lstChatWindow Where CStr(objTabItem.Tag) = UserId Select objTabItem
        If lstRemoveTabItem.Count Then
            Dim objTab = lstRemoveTabItem.First
            'Remove from Chat Window List
            lstChatWindow.Remove(objTab)
            'Remove from Tab Control
            tbIMWindowContainer.Items.Remove(objTab)
        End If
    End Sub

#End Region

    Private Sub ProcessNewChatMessage(message As YahooService.uMessage)
        'Check if window for the user exists or not.
        Dim lstChatTabItem = From objTabItem In lstChatWindow Where CStr(objTabItem.Tag) = message.strFrom Select objTabItem
        Dim objChatTabItem As TabItem
        If lstChatTabItem Is Nothing Or lstChatTabItem.Count = Nothing Then
            'Create New Chat Window and set message
            objChatTabItem = CreateNewWindow(message)
            'Make New Chat Window Selected
            objChatTabItem.IsSelected = True
        Else
            'Set Message to the viewer
            Dim objChatWindow = CType(lstChatTabItem.First.Content, ChatWindow)
            objChatWindow.SetMessage(message.strFrom, message.strMessage)

            'Flash window if it is not active
            objChatTabItem = CType(objChatWindow.Parent, TabItem)
            ' A tab flashes only when it is not selected. TabItem_GotFocus stops the flash.
            If objChatTabItem.IsSelected = False Then
                'Flash Tab
                Dim tbhdrMain = CType(objChatTabItem.Header, TabHeader)
                tbhdrMain.StartFlash()
            End If

        End If
    End Sub

    ''' <summary>
    ''' This returns the TabItem typed as Object. The caller relies on implicit conversion, since
    ''' this file does not set Option Strict On.
    ''' </summary>
    Private Function CreateNewWindow(message As YahooService.uMessage) As Object
        Dim objTI As New TabItem()

        'Create Header
        Dim tbChatWindowHeader As New TabHeader
        tbChatWindowHeader.UserId = message.strFrom
        objTI.Tag = message.strFrom
        AddHandler tbChatWindowHeader.WindowClosed, AddressOf ChatWindowClosed
        'When the TabItem receives Focus then call tab's StopFlash
        AddHandler objTI.GotFocus, AddressOf TabItem_GotFocus
        objTI.Header = tbChatWindowHeader

        'Add Tab 
        tbIMWindowContainer.Items.Add(objTI)

        'Create Windows
        Dim objWindow As ChatWindow = CreateChatWindow(message)

        'Add Content to Tab
        objTI.Content = objWindow
        'Set Style for the Tab Control Tab
        objTI.Style = CType(Application.Current.Resources("tbBubble"), Windows.Style)

        'Add Chat Window to the List of chat windows
        lstChatWindow.Add(objTI)

        Return objTI
    End Function

    Private Function CreateChatWindow(message As YahooService.uMessage) As Object
        'Create Windows
        Dim objWindow As New ChatWindow
        objWindow.UserId = message.strFrom
        'Set Message
        objWindow.SetMessage(message.strFrom, message.strMessage)
        AddHandler objWindow.SendMessage, AddressOf SendMessageTo
        Return objWindow
    End Function

    Private Sub ExpandAllTreeViewItems(currentTreeViewItem As TreeViewItem)
        'If the current tree view item is collapsed, expand it
        If Not currentTreeViewItem.IsExpanded Then
            currentTreeViewItem.IsExpanded = True
            ' After expanding, the call re-enters and takes the Else branch to walk the children.
            ExpandAllTreeViewItems(currentTreeViewItem)
        Else
            ExpandChildTreeViewItems(currentTreeViewItem)
        End If
    End Sub

    Private Sub ExpandChildTreeViewItems(parent As ItemsControl)
        For i As Integer = 0 To parent.Items.Count - 1
            Dim otvi As TreeViewItem = CType(parent.ItemContainerGenerator.ContainerFromIndex(i), TreeViewItem)
            ' Containers that are not generated yet come back as Nothing and are skipped.
            If otvi IsNot Nothing Then
                ExpandAllTreeViewItems(otvi)
            End If
        Next
    End Sub

    Private Sub ExpandBuddyListTreeView()
        ExpandChildTreeViewItems(tvBuddyList)
    End Sub

    Private Sub ShowHideLoginEmailPopup(IsLoginVisible As Boolean)
        ' The cover is always made visible here. Only which popup sits on it changes.
        pnlAppCover.Visibility = Windows.Visibility.Visible
        If IsLoginVisible Then
            ucLogin.Visibility = Windows.Visibility.Visible
            ucEmailPopup.Visibility = Windows.Visibility.Collapsed
        Else
            ucLogin.Visibility = Windows.Visibility.Collapsed
            ucEmailPopup.Visibility = Windows.Visibility.Visible
        End If
    End Sub

    Public Sub DoLogout()
        ' A failed login reaches this with IsLoggedIn False, so no logout is sent to the service.
        If IsLoggedIn Then
            proxy.LogoutAsync(UserInfo.UserId)
        End If
        ucLogin.sbCancelLogin.Begin()
        'Clear the Buddy List 
        BuddyList.Clear()
        'Clear All Instances of the Chat window
        lstChatWindow.Clear()
        'Remove All Tabitem
        tbIMWindowContainer.Items.Clear()

        IsLoggedIn = False
        tvBuddyList.Visibility = Windows.Visibility.Collapsed
        ShowHideLoginEmailPopup(True)

    End Sub

End Class
