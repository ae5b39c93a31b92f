' Stand-in for the members of Silverlight's System.Windows.Application that the client calls. The
' Silverlight plug-in is the host: it creates App, sets Host.Source, parses each view's XAML in
' LoadComponent and raises Startup. That plug-in is not on these machines and is not rebuilt here.
Namespace Global.System.Windows
    Public Class Application
        Public Sub New()
            Current = Me
        End Sub

        Public Shared Property Current As Application

        Public ReadOnly Property Host As New Interop.SilverlightHost

        Public Property RootVisual As UIElement

        Public ReadOnly Property Resources As New ResourceDictionary

        Public Event Startup As StartupEventHandler

        Public Shared Sub LoadComponent(ByVal component As Object, ByVal resourceLocator As Uri)
        End Sub
    End Class
End Namespace

Namespace Global.System.Windows.Interop
    Public Class SilverlightHost
        ''' <summary>
        ''' The address that the plug-in loaded the client from.
        ''' </summary>
        Public Property Source As Uri
    End Class
End Namespace
