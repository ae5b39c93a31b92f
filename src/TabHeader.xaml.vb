''' <summary>
''' Tab header for a conversation with one user: its close button reports that user's ID through
''' WindowClosed, and a flash animation runs until the header gets focus or StopFlash is called.
''' </summary>
Public Class TabHeader
    Public Property UserId As String
    Public Event WindowClosed(ByVal UserId As String)
    Public Sub New()
        ' Required to initialize variables
        InitializeComponent()
    End Sub
    Private Sub Button_Click(ByVal sender As Object, ByVal e As System.Windows.RoutedEventArgs)
        RaiseEvent WindowClosed(UserId)
    End Sub

    Private Sub TabHeader_GotFocus(ByVal sender As Object, ByVal e As System.Windows.RoutedEventArgs) Handles Me.GotFocus
        sbFlash.Stop()
    End Sub

    Private Sub TabHeader_Loaded(ByVal sender As Object, ByVal e As System.Windows.RoutedEventArgs) Handles Me.Loaded
        ' Binds to itself so the XAML can show UserId.
        Me.DataContext = Me
    End Sub
    Public Sub StartFlash()
        sbFlash.Begin()
    End Sub
    Public Sub StopFlash()
        sbFlash.Stop()
    End Sub
End Class
