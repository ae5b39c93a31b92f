''' <summary>
''' Login panel that gathers the user ID, password and invisible choice and hands them to its owner
''' through the DoLogin event. It then plays an animation that collapses the form, while Cancel
''' plays another that shows it again. Login starts from the button or from Enter in either box, and
''' the avatar follows the typed ID.
''' </summary>
Public Class Login
    Public Event DoLogin(ByVal UserInfo As clsUserInfo)
    Public Sub New()
        ' Required to initialize variables
        InitializeComponent()
        AddHandler btnLogin.Click, AddressOf btnLogin_Click
        AddHandler btnCancel.Click, AddressOf btnCancel_Click
        AddHandler txtUserId.LostFocus, AddressOf txtUserId_LostFocus
        ' for testing only!
        If System.Windows.Application.Current.Host.Source.Host.ToLower() = "localhost" Then
            ' Prefills the sign-in fields only when the app is served from localhost.
            txtUserId.Text = "test_user"
            txtPassword.Password = "YOUR_PASSWORD"
        End If
    End Sub

    Private Sub btnLogin_Click(ByVal sender As Object, ByVal e As System.Windows.RoutedEventArgs)
        StartLogin()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.Windows.RoutedEventArgs)
        sbCancelLogin.Begin()
    End Sub

    Private Sub txtUserId_LostFocus(ByVal sender As Object, ByVal e As System.Windows.RoutedEventArgs)
        imgAvatar.Source = txtUserId.Text.Trim
    End Sub
    Private Sub sbDoLogin_Completed(ByVal sender As System.Object, ByVal e As System.EventArgs)
        grid.Visibility = Windows.Visibility.Collapsed
    End Sub

    Private Sub sbCancelLogin_Completed(ByVal sender As System.Object, ByVal e As System.EventArgs)
        grid.Visibility = Windows.Visibility.Visible
    End Sub
    Private Sub KeyUp(ByVal sender As Object, ByVal e As System.Windows.Input.KeyEventArgs) Handles txtUserId.KeyUp, txtPassword.KeyUp
        If e.Key = Input.Key.Enter Then
            StartLogin()
        End If
    End Sub
    Private Sub StartLogin()
        ' Repeats the avatar update because pressing Enter may not move focus out of the ID box.
        imgAvatar.Source = txtUserId.Text.Trim
        Dim uinfo As New clsUserInfo
        uinfo.UserId = txtUserId.Text.Trim
        uinfo.Password = txtPassword.Password
        uinfo.IsInvisible = CType(IIf(chkInvisible.IsChecked, True, False), Boolean)
        ' Listeners run before the collapse animation starts; the ID is trimmed but the password
        ' is sent as typed.
        RaiseEvent DoLogin(uinfo)
        sbDoLogin.Begin()
    End Sub
    Private Sub txt_GotFocus(ByVal sender As Object, ByVal e As System.Windows.RoutedEventArgs) Handles txtUserId.GotFocus, txtPassword.GotFocus
        If TypeOf sender Is PasswordBox Then
            ' Clears the hint text on focus; the password is compared untrimmed, the ID trimmed.
            If txtPassword.Password = "Password...." Then
                txtPassword.Password = ""
            End If
        Else
            If txtUserId.Text.Trim = "Yahoo ID...." Then
                txtUserId.Text = ""
            End If
        End If
    End Sub
End Class
