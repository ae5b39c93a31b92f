' Stand-in for Silverlight's System.Windows.Controls.HyperlinkButton, which WPF does not have: a
' button whose Click the client handles.
Namespace Global.System.Windows.Controls
    Public Class HyperlinkButton
        Inherits Primitives.ButtonBase
    End Class
End Namespace
