Option Strict On
Option Explicit On


'''<summary>
'''ChatWindow
'''</summary>
Partial Public Class ChatWindow
    Inherits System.Windows.Controls.UserControl
    
    '''<summary>
    '''LayoutRoot Name Field
    '''</summary>
    Friend WithEvents LayoutRoot As Global.System.Windows.Controls.Grid
    
    '''<summary>
    '''txtChatMessage Name Field
    '''</summary>
    Friend WithEvents txtChatMessage As Global.System.Windows.Controls.TextBox
    
    '''<summary>
    '''svContent Name Field
    '''</summary>
    Friend WithEvents svContent As Global.System.Windows.Controls.ScrollViewer
    
    '''<summary>
    '''lblChatHistory Name Field
    '''</summary>
    Friend WithEvents lblChatHistory As Global.System.Windows.Controls.TextBlock
    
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
        Global.System.Windows.Application.LoadComponent(Me, New Global.System.Uri("/SLYahooDuplex;component/ChatWindow.xaml", Global.System.UriKind.Relative))
        Me.LayoutRoot = CType(Me.FindName("LayoutRoot"),Global.System.Windows.Controls.Grid)
        Me.txtChatMessage = CType(Me.FindName("txtChatMessage"),Global.System.Windows.Controls.TextBox)
        Me.svContent = CType(Me.FindName("svContent"),Global.System.Windows.Controls.ScrollViewer)
        Me.lblChatHistory = CType(Me.FindName("lblChatHistory"),Global.System.Windows.Controls.TextBlock)
    End Sub
End Class
