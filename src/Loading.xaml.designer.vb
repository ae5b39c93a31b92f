Option Strict On
Option Explicit On


'''<summary>
'''Loading
'''</summary>
Partial Public Class Loading
    Inherits System.Windows.Controls.UserControl
    
    '''<summary>
    '''sbSearching Name Field
    '''</summary>
    Friend WithEvents sbSearching As Global.System.Windows.Media.Animation.Storyboard
    
    '''<summary>
    '''LayoutRoot Name Field
    '''</summary>
    Friend WithEvents LayoutRoot As Global.System.Windows.Controls.Grid
    
    '''<summary>
    '''searching Name Field
    '''</summary>
    Friend WithEvents searching As Global.System.Windows.Controls.Grid
    
    '''<summary>
    '''path Name Field
    '''</summary>
    Friend WithEvents path As Global.System.Windows.Shapes.Path
    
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
        Global.System.Windows.Application.LoadComponent(Me, New Global.System.Uri("/SLYahooDuplex;component/Loading.xaml", Global.System.UriKind.Relative))
        Me.sbSearching = CType(Me.FindName("sbSearching"),Global.System.Windows.Media.Animation.Storyboard)
        Me.LayoutRoot = CType(Me.FindName("LayoutRoot"),Global.System.Windows.Controls.Grid)
        Me.searching = CType(Me.FindName("searching"),Global.System.Windows.Controls.Grid)
        Me.path = CType(Me.FindName("path"),Global.System.Windows.Shapes.Path)
    End Sub
End Class
