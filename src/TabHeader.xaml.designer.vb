Option Strict On
Option Explicit On


'''<summary>
'''TabHeader
'''</summary>
Partial Public Class TabHeader
    Inherits System.Windows.Controls.UserControl
    
    '''<summary>
    '''sbFlash Name Field
    '''</summary>
    Friend WithEvents sbFlash As Global.System.Windows.Media.Animation.Storyboard
    
    '''<summary>
    '''LayoutRoot Name Field
    '''</summary>
    Friend WithEvents LayoutRoot As Global.System.Windows.Controls.StackPanel
    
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
        Global.System.Windows.Application.LoadComponent(Me, New Global.System.Uri("/SLYahooDuplex;component/TabHeader.xaml", Global.System.UriKind.Relative))
        Me.sbFlash = CType(Me.FindName("sbFlash"),Global.System.Windows.Media.Animation.Storyboard)
        Me.LayoutRoot = CType(Me.FindName("LayoutRoot"),Global.System.Windows.Controls.StackPanel)
    End Sub
End Class
