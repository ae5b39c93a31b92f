Option Strict On
Option Explicit On


'''<summary>
'''App
'''</summary>
Partial Public Class App
    Inherits System.Windows.Application
    
    Private _contentLoaded As Boolean
    
    '''<summary>
    '''InitializeComponent
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Sub InitializeComponent()
        If _contentLoaded Then
            Return
        End If
        _contentLoaded = true
        Global.System.Windows.Application.LoadComponent(Me, New Global.System.Uri("/SLYahooDuplex;component/App.xaml", Global.System.UriKind.Relative))
    End Sub
End Class
