' Stand-in for Silverlight's System.ServiceModel.PollingDuplexHttpBinding: the .NET Framework's own
' HTTP duplex binding under that name.
Namespace Global.System.ServiceModel
    Public Class PollingDuplexHttpBinding
        Inherits WSDualHttpBinding
    End Class
End Namespace
