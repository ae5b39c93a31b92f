' Stand-in for Silverlight's System.Windows.Browser.HttpUtility: hands on to the framework's own
' HTML decoding.
Namespace Global.System.Windows.Browser
    Public NotInheritable Class HttpUtility
        Public Shared Function HtmlDecode(ByVal html As String) As String
            Return Net.WebUtility.HtmlDecode(html)
        End Function
    End Class
End Namespace
