Partial Public Class App
    Inherits Application

    ''' <summary>
    ''' The host creates App; its Startup shows the client's one page.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub Application_Startup(ByVal sender As Object, ByVal e As StartupEventArgs) Handles Me.Startup
        Me.RootVisual = New MainPage()
    End Sub
End Class
