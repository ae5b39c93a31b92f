Option Strict On
Option Explicit On


'''<summary>
'''LoginBG
'''</summary>
Partial Public Class LoginBG
    Inherits System.Windows.Controls.UserControl
    
    '''<summary>
    '''Group Name Field
    '''</summary>
    Friend WithEvents Group As Global.System.Windows.Controls.Canvas
    
    '''<summary>
    '''Rectangle Name Field
    '''</summary>
    Friend WithEvents Rectangle As Global.System.Windows.Shapes.Rectangle
    
    '''<summary>
    '''Path Name Field
    '''</summary>
    Friend WithEvents Path As Global.System.Windows.Shapes.Path
    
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
        Global.System.Windows.Application.LoadComponent(Me, New Global.System.Uri("/SLYahooDuplex;component/CustomControls/Graphics/LoginBG.xaml", Global.System.UriKind.Relative))
        Me.Group = CType(Me.FindName("Group"),Global.System.Windows.Controls.Canvas)
        Me.Rectangle = CType(Me.FindName("Rectangle"),Global.System.Windows.Shapes.Rectangle)
        Me.Path = CType(Me.FindName("Path"),Global.System.Windows.Shapes.Path)
    End Sub
End Class
